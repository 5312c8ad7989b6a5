' Reads, edits and resets the four K-factors of an FS10 module through FlowMeterComm. Loading the
' form triggers the read button, which fills labels with the raw module values and text boxes with
' values converted to display units. Each write button reverses that conversion before sending its
' own factor. The navigation buttons show another form and dispose this one.
Imports System.Math
Namespace FS10PCInterface
Public Class KFactorsForm
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Call MainForm.Show()
        Me.Dispose()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Call GENUtilitiesForm.Show()
        Me.Dispose()
    End Sub

    Private Sub ButtonClickEvent(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
        'this is valid for both PTG v1.53 and FS10 v1.08

        Dim InObj As Control
        Dim TypIn As Double
        Dim arg As String = ""
        Dim kfact As String

        'find actual caller
        For Each InObj In Me.Controls
            ' Pairs the clicked button with its text box by the last character of the name, so
            ' Button3 uses a text box whose name ends in 3.
            If TypeOf (InObj) Is System.Windows.Forms.TextBox And InObj.Name.EndsWith(Microsoft.VisualBasic.Right(sender.name, 1)) Then
                If IsNumeric(InObj.Text) Then
                    TypIn = Double.Parse(InObj.Text, System.Globalization.CultureInfo.CurrentCulture)
                Else
                    MsgBox("No numeric value has been entered")
                    Exit Sub
                End If
                'convert to internal value
                kfact = Microsoft.VisualBasic.Right(sender.name, 1)
                ' The scaling is the inverse of the read scaling in Button5_Click. For example,
                ' with ConvFactor 2, entering 10 for factor 1 writes 5, and entering 10 for factor
                ' 4 writes 40.
                Select Case kfact
                    Case 1
                        TypIn = TypIn / ConvFactor
                    Case 2
                        TypIn = TypIn
                    Case 3
                        TypIn = TypIn * ConvFactor
                    Case 4
                        TypIn = TypIn * ConvFactor ^ 2
                End Select
            End If
        Next
        ' The command name is built from the same digit, and the value is formatted with USculture
        ' rather than the current culture used for parsing.
        FlowMeterComm("KFACTOR" & Microsoft.VisualBasic.Right(sender.name, 1), "FS10", TypIn.ToString(USculture), arg, "", "WRITE")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim arg1 As String = ""
        Dim arg2 As String = ""
        Dim kfactinternal As Double

        'Get K-factor 1 from module
        Call FlowMeterComm("KFACTOR1", "FS10", arg1, arg1, "", "READ") 'always in LPS at LSB
        Label10.Text = arg1
        ' Val parses with a period as the decimal separator whatever the current culture, and
        ' returns 0 for text it cannot parse.
        kfactinternal = Val(arg1) * ConvFactor
        arg1 = Format(kfactinternal, KfactFormatOut(kfactinternal)) 'always displayed in display units at LSB
        TextBox1.Text = arg1

        'Get K-factor 2 from module
        Call FlowMeterComm("KFACTOR2", "FS10", arg1, arg2, "", "READ")
        Label11.Text = arg1
        ' Factor 2 is shown unscaled because it takes no ConvFactor scaling in either direction.
        arg1 = Format(Val(arg1), KfactFormatOut(Val(arg1)))
        TextBox2.Text = arg1

        'Get K-factor 3 from module
        Call FlowMeterComm("KFACTOR3", "FS10", arg1, arg1, "", "READ")
        Label12.Text = arg1
        kfactinternal = Val(arg1) / ConvFactor
        arg1 = Format(kfactinternal, KfactFormatOut(kfactinternal))
        TextBox3.Text = arg1

        'Get K-factor 4 from module
        Call FlowMeterComm("KFACTOR4", "FS10", arg1, arg1, "", "READ")
        Label13.Text = arg1
        kfactinternal = Val(arg1) / ConvFactor ^ 2
        arg1 = Format(kfactinternal, KfactFormatOut(kfactinternal))
        TextBox4.Text = arg1
    End Sub

    Private Sub KFactorsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reading the module on load means the text boxes show the current values before any edit.
        Call Button5.PerformClick()

        'some additional display only, for FS10 only
        If Not PTGonly Then
            ' Raw module values in Label10 to Label13 are shown only when not in PTG-only mode.
            Label1.Visible = True : Label2.Visible = True : Label3.Visible = True : Label4.Visible = True : Label9.Visible = True
            Label10.Visible = True : Label11.Visible = True : Label12.Visible = True : Label13.Visible = True
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        'implements reset of k-factors to factory defaults
        Dim x As String = ""
        'reset kfact1 to 0 (LSB)
        Call FlowMeterComm("KFACTOR1", "FS10", "0", x, "", "WRITE")
        'reset kfact2 to 1 (LSB)
        Call FlowMeterComm("KFACTOR2", "FS10", "1", x, "", "WRITE")
        'reset kfact3 to 0 (LSB)
        Call FlowMeterComm("KFACTOR3", "FS10", "0", x, "", "WRITE")
        'reset kfact4 to 0 (LSB)
        Call FlowMeterComm("KFACTOR4", "FS10", "0", x, "", "WRITE")
    End Sub
End Class
End Namespace
