Namespace FS10PCInterface
Public Class GenSETUPform

    ''' <summary>
    ''' Disposing this menu means ConvFactorForm's BACK button brings up a new instance of it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ConvFactorForm.Show()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MainForm.Show()
        Me.Dispose()
    End Sub
End Class
End Namespace
