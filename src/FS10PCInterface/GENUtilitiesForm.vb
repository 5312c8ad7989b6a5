Namespace FS10PCInterface
Public Class GENUtilitiesForm

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        KFactorsForm.Show()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CalcKFactorsForm.Show()
        Me.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button.Show()
        Me.Dispose()
    End Sub

    ' UploadForm writes the report to SaveFileDialog1.FileName and UploadedCalFile shows
    ' FiletoSaveLocation, so both are set before the modal progress window opens.
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FiletoSaveLocation = SaveFileDialog1.FileName
            UploadForm.ShowDialog()
            ' Mono leaves the other forms disabled when a modal form disposes itself, as UploadForm
            ' and UploadedCalFile do.
            MainForm.Enabled = True
            Me.Enabled = True
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        MainForm.Show()
        Me.Dispose()
    End Sub
End Class
End Namespace
