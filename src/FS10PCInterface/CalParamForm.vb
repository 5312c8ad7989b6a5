Namespace FS10PCInterface
Public Class CalParamForm

    ''' <summary>
    ''' GetCalParameters writes the meter's calibration values into this form's labels, so they are
    ''' read once each time a new instance loads.
    ''' </summary>
    Private Sub CalParamForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetCalParameters()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MainForm.Show()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' BACK shows the diagnostics menu; because this form is disposed, reopening it builds a new
    ''' instance that reads the meter again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GenDiagnForm.Show()
        Me.Dispose()
    End Sub
End Class
End Namespace
