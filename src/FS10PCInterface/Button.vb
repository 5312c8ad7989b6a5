' Reads and sets how the FS10 meter's front-panel buttons behave. Load reads UI_ENABLE and, when
' it is not 1, BUTTON_TIMEOUT, then checks the matching radio button. Each radio handler then
' sends a fixed sequence of calls: FACTORY_PASSWORD, the UI_ENABLE and timeout writes, then
' EXIT_PASSWORD. MyFirmwVer picks the timeout units, 0 for the larger values and 1 for the
' smaller.
Namespace FS10PCInterface
Public Class Button
    ''' <summary>
    ''' Stays False until Load has finished, so any Checked changes made during Load send nothing.
    ''' </summary>
    Dim JustLoaded As Boolean

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The next form is shown before this one is disposed.
        MainForm.Show()
        Me.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GENUtilitiesForm.Show()
        Me.Dispose()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        ' Only the user's new choice is written: not the form's own setting on Load, nor the
        ' choice being unchecked.
        If Not JustLoaded Or Not RadioButton1.Checked Then Exit Sub
        Dim FacPass As String
        Dim ButtonTimeout As String
        ' For example, "3000" when MyFirmwVer is 0 or "3" when it is 1; any other version matches
        ' no case.
        Select Case MyFirmwVer
            Case 0 : ButtonTimeout = "3000"
            Case 1 : ButtonTimeout = "3"
        End Select

        FlowMeterComm("FACTORY_PASSWORD", "FS10", FacPass, FacPass, "", "READ")
        ' The timeout choices write UI_ENABLE as "0", the opposite of the RadioButton3 handler.
        FlowMeterComm("UI_ENABLE", "FS10", "0", FacPass, "", "WRITE")
        FlowMeterComm("BUTTON_TIMEOUT", "FS10", ButtonTimeout, FacPass, "", "WRITE")
        FlowMeterComm("EXIT_PASSWORD", "FS10", FacPass, FacPass, "", "READ")

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        If Not JustLoaded Or Not RadioButton2.Checked Then Exit Sub
        Dim FacPass As String
        Dim ButtonTimeout As String
        Select Case MyFirmwVer
            Case 0 : ButtonTimeout = "10000"
            Case 1 : ButtonTimeout = "10"
        End Select

        FlowMeterComm("FACTORY_PASSWORD", "FS10", FacPass, FacPass, "", "READ")
        FlowMeterComm("UI_ENABLE", "FS10", "0", FacPass, "", "WRITE")
        FlowMeterComm("BUTTON_TIMEOUT", "FS10", ButtonTimeout, FacPass, "", "WRITE")
        FlowMeterComm("EXIT_PASSWORD", "FS10", FacPass, FacPass, "", "READ")

    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged

        If Not JustLoaded Or Not RadioButton3.Checked Then Exit Sub
        Dim FacPass As String
        ' This choice writes UI_ENABLE as "1" and sends no BUTTON_TIMEOUT.
        FlowMeterComm("FACTORY_PASSWORD", "FS10", FacPass, FacPass, "", "READ")
        FlowMeterComm("UI_ENABLE", "FS10", "1", FacPass, "", "WRITE")
        FlowMeterComm("EXIT_PASSWORD", "FS10", FacPass, FacPass, "", "READ")

    End Sub

    Private Sub ButtonTimeout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ButtonTimeout As String
        FlowMeterComm("UI_ENABLE", "FS10", ButtonTimeout, ButtonTimeout, "", "READ")
        ' A "1" here means the setting of RadioButton3, so the timeout is not read.
        If ButtonTimeout = 1 Then
            RadioButton3.Checked = True
        Else
            FlowMeterComm("BUTTON_TIMEOUT", "FS10", ButtonTimeout, ButtonTimeout, "", "READ")
            ' Both firmware forms are accepted, so "3000" and "3" both check RadioButton1; an
            ' unknown value leaves no button checked.
            If ButtonTimeout = "3000" Or ButtonTimeout = "3" Then
                RadioButton1.Checked = True
            ElseIf ButtonTimeout = "10000" Or ButtonTimeout = "10" Then
                RadioButton2.Checked = True
            End If
        End If
        ' Set only after the Checked assignments above.
        JustLoaded = True
        Me.Refresh()

    End Sub

End Class
End Namespace
