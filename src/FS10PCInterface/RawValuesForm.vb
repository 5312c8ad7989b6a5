Namespace FS10PCInterface
Public Class RawValuesForm

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick polls the values again and repaints the form, so the display refreshes about
        ' every 500 ms.
        GetMEASparams()
        Me.Refresh()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The timer is stopped before the form is disposed, so no further tick polls on a closing
        ' form.
        Me.Timer1.Stop()
        MainForm.Show()
        Me.Dispose()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Timer1.Stop()
        GenDiagnForm.Show()
        Dispose()
    End Sub

    Private Sub RawValuesForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In development mode no reading is taken at load, so the first reading comes with the
        ' first tick.
        If Not Development Then GetMEASparams()

        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        Timer1.Start()
    End Sub
End Class
End Namespace
