Namespace FS10PCInterface
''' <summary>
''' Diagnostics menu: each button shows its target and disposes this menu, so the target's BACK
''' button brings up a new instance of it.
''' </summary>
Public Class GenDiagnForm

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RawValuesForm.Show()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CalParamForm.Show()
        Me.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' HOME shows MainForm, which the main menu buttons only hide.
        MainForm.Show()
        Me.Dispose()
    End Sub
End Class
End Namespace
