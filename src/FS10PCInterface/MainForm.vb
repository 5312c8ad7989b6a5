Namespace FS10PCInterface
Public Class MainForm

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "FS10 PC Interface " & Ver
        SerialCommOnOff(1)
        GetMainFormParam()
        LoadFlowRange()
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        UpdateFlow_and_Temp()
    End Sub

    ' The screens come back through MainForm.Show(), so this form is hidden, not disposed.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GenSETUPform.Show()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GENUtilitiesForm.Show()
        Me.Hide()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GenDiagnForm.Show()
        Me.Hide()
    End Sub

    ' The notes' BACK only disposes the notes, so this form stays showing beneath them.
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        QuickSetupNotes.Show()
    End Sub
End Class
End Namespace
