' Reads and writes a flow meter's conversion factor, custom flow units and pipe or duct dimensions
' through FlowMeterComm. On load, Button7 is clicked from code so that the meter's current values
' fill the private fields and the form's controls. Button6 checks the dimension inputs, puts
' CalculatedConversionFactor into TextBox1 and enables Button3. Button3 then writes the factor,
' the units and the dimensions, between a FIELD_PASSWORD read and an EXIT_PASSWORD read. Any
' change to shape, length units, dimension text or flow units disables Button3 again, so a fresh
' calculation must come before each write.
Namespace FS10PCInterface
Public Class ConvFactorForm
    ''' <summary>
    ''' Shape code for the meter: "R" for a round pipe, "S" for a square duct, or "0" when no
    ''' dimensions could be parsed.
    ''' </summary>
    Private PipeShape As String
    ''' <summary>
    ''' Length units, either "in" or "mm", or "0" when the units are unknown.
    ''' </summary>
    Private UnitsLength As String
    Private ID_DuctWidth As Double
    Private DuctHeight As Double

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim b As RadioButton
        Dim tempstring As String = ""
        Dim a As Single

        ' IsNumeric is checked before CSng so that non-numeric text shows a message instead of
        ' raising an exception, and a zero factor is rejected.
        If Not IsNumeric(TextBox1.Text) Then
            MsgBox("An error occured during this opration", MsgBoxStyle.Critical)
            Exit Sub
        Else
            If CSng(TextBox1.Text) = 0 Then
                MsgBox("The Conversion Factor cannot be equal to zero", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        If Not Development Then
            FlowMeterComm("FIELD_PASSWORD", "FS10", tempstring, tempstring, "", "READ")
            a = CSng(TextBox1.Text)
            ' The typed value is parsed to Single and then formatted with USculture, and that text
            ' is what gets written. ConvFactor comes from Val, which always reads a period as the
            ' decimal point.
            tempstring = a.ToString(USculture)
            FlowMeterComm("ConversFactor", "FS10", tempstring, tempstring, "", "WRITE")
            ConvFactor = Val(tempstring)

            ' TextBox2 holds the value read back from the meter by Button7, so it is blanked once
            ' a new value has been written.
            TextBox2.Text = ""

            ' Find out Custom Units
            For Each b In GroupBox1.Controls
                If b.Checked Then
                    CustUnits = b.Text
                End If
            Next
            tempstring = CustUnits
            FlowMeterComm("CUSTUNITS", "FS10", tempstring, tempstring, "", "WRITE")

            ' Find out duct size
            If txtIDWidth.Text = "" Then
                ' An empty box is sent as 0. For a round pipe the height box is hidden and
                ' cleared, so a round pipe always sends a height of 0.
                ID_DuctWidth = 0
            Else
                a = CSng(txtIDWidth.Text)
                ID_DuctWidth = Val(a.ToString(USculture))
            End If
            If txtHeight.Text = "" Then
                DuctHeight = 0
            Else
                a = CSng(txtHeight.Text)
                DuctHeight = Val(a.ToString(USculture))
            End If

            ' The meter stores the dimensions as shape,width,height,units. For example, a 2.5 inch
            ' round pipe with an empty height box is sent as "R,2.5,0,in", whatever the PC's culture.
            tempstring = PipeShape & "," & ID_DuctWidth.ToString(USculture) & "," & DuctHeight.ToString(USculture) & "," & UnitsLength
            FlowMeterComm("DIMENSIONS", "FS10", tempstring, tempstring, "", "WRITE")

            FlowMeterComm("EXIT_PASSWORD", "FS10", tempstring, tempstring, "", "READ")
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MainForm.Show()
        Dispose()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim tempstring As String = ""
        Dim b As RadioButton


        If Not Development Then
            ' Custom Units
            FlowMeterComm("CUSTUNITS", "FS10", tempstring, tempstring, "", "READ")
            CustUnits = tempstring

            ' Duct size
            FlowMeterComm("DIMENSIONS", "FS10", tempstring, tempstring, "", "READ")

            ' The reply is split one comma at a time. For example, "R,2.5,0,in" gives PipeShape
            ' "R" and leaves "2.5,0,in", then width 2.5 and "0,in", then height 0 and "in". InStr
            ' returns a position, and any nonzero position counts as True.
            If InStr(tempstring, ",") Then
                PipeShape = Microsoft.VisualBasic.Left(tempstring, InStr(tempstring, ",") - 1)
                ' If the comma is the last character, tempstring is not shortened, so the next
                ' step sees the same text again.
                If Len(tempstring) > InStr(tempstring, ",") Then
                    tempstring = Mid(tempstring, InStr(tempstring, ",") + 1)
                End If
            Else
                PipeShape = "0"
                ID_DuctWidth = "0"
                DuctHeight = "0"
                UnitsLength = "0"
            End If

            If PipeShape <> "0" And InStr(tempstring, ",") Then
                ID_DuctWidth = Val(Microsoft.VisualBasic.Left(tempstring, InStr(tempstring, ",") - 1))
                If Len(tempstring) > InStr(tempstring, ",") Then
                    tempstring = Mid(tempstring, InStr(tempstring, ",") + 1)
                End If

            Else
                ID_DuctWidth = "0"
                DuctHeight = "0"
                UnitsLength = "0"
            End If

            ' Comparing the Double with "0" converts the string to a number. A width of 0 resets
            ' height and units, just as a reply without enough commas does.
            If Not ID_DuctWidth = "0" And InStr(tempstring, ",") Then
                DuctHeight = Val(Microsoft.VisualBasic.Left(tempstring, InStr(tempstring, ",") - 1))
                If Len(tempstring) > InStr(tempstring, ",") Then
                    tempstring = Mid(tempstring, InStr(tempstring, ",") + 1)
                End If
            Else
                DuctHeight = "0"
                UnitsLength = "0"
            End If

            ' The units come from a substring search of whatever text is left, so any "in" in it
            ' selects inches, even after an earlier step has set UnitsLength to "0".
            If InStr(tempstring, "in") Then
                UnitsLength = "in"
            ElseIf InStr(tempstring, "mm") Then
                UnitsLength = "mm"
            Else
                UnitsLength = "0"
            End If

            ' Select Custom Units in form 
            For Each b In GroupBox1.Controls
                ' Only a radio button whose caption exactly matches the meter's text is checked.
                ' If none matches, the group is left unchanged.
                If (b.Text = CustUnits) Then
                    b.Checked = True
                End If
            Next

            If PipeShape = "R" Then
                ' Checking a shape option here fires the shape CheckedChanged handler, but only if
                ' the state actually changes. That handler clears both size boxes, which is why
                ' the sizes are written into them after it runs.
                optRoundPipe.Checked = True
                Label2.Text = "PipeID"
                txtIDWidth.Text = Format(ID_DuctWidth, FormatOut(ID_DuctWidth))
                txtHeight.Text = ""
                txtHeight.Visible = False
                Label3.Visible = False
            ElseIf PipeShape = "S" Then
                optSquareDuct.Checked = True
                Label2.Text = "Width"
                txtIDWidth.Text = Format(ID_DuctWidth, FormatOut(ID_DuctWidth))
                Label3.Visible = True
                txtHeight.Visible = True
                txtHeight.Text = Format(DuctHeight, FormatOut(DuctHeight))
            End If

            If UnitsLength = "mm" Then
                ' Checking a units option fires optLineSize_CheckedChanged, which empties the size
                ' boxes. The "Retrieve dimension" block below fills them again for that reason.
                optmillimeters.Checked = True
            ElseIf UnitsLength = "in" Then
                optInches.Checked = True
            End If

            'Conversion factor 
            FlowMeterComm("CONVERSFACTOR", "FS10", tempstring, tempstring, "", "READ")
            ConvFactor = Val(tempstring)
            TextBox2.Text = Format(ConvFactor, FormatOut(ConvFactor))
        Else
            ' In development mode no meter is contacted, and the current factor text is simply
            ' mirrored.
            TextBox2.Text = TextBox1.Text
        End If

        ' Retrieve dimension
        If ID_DuctWidth = "0" Then
            txtIDWidth.Text = ""
            TextBox1.Text = ""
            optRoundPipe.Checked = False
            optSquareDuct.Checked = False
            optInches.Checked = False
            optmillimeters.Checked = False
        Else
            txtIDWidth.Text = Format(ID_DuctWidth, FormatOut(ID_DuctWidth))
        End If
        If DuctHeight = "0" Then
            txtHeight.Text = ""
        Else
            txtHeight.Text = Format(DuctHeight, FormatOut(DuctHeight))
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' OrElse stops CSng from running on non-numeric text, and a round pipe needs a nonzero ID.
        If optRoundPipe.Checked = True AndAlso (Not IsNumeric(txtIDWidth.Text) OrElse CSng(txtIDWidth.Text) = 0) Then
            MsgBox("Please, enter pipe ID")
        ElseIf optSquareDuct.Checked Then
            If Not IsNumeric(txtHeight.Text) Or Not IsNumeric(txtIDWidth.Text) Then
                MsgBox("Please, enter duct dimension(s)")
            ElseIf (txtHeight.Text <> "" And CSng(txtHeight.Text) = 0) Or (txtIDWidth.Text <> "" And CSng(txtIDWidth.Text) = 0) Then
                MsgBox("Please, enter duct dimension(s)")
            Else
                TextBox1.Text = Microsoft.VisualBasic.Left(CalculatedConversionFactor, 8)
                ' The calculated factor is shown formatted with FormatOut, and only then is
                ' Button3 enabled, so a write always follows a calculation.
                TextBox1.Text = Format(CalculatedConversionFactor, FormatOut(CalculatedConversionFactor))
                Button3.Enabled = True
            End If
        Else
            ' Calculate the conversion factor 
            TextBox1.Text = Microsoft.VisualBasic.Left(CalculatedConversionFactor, 8)
            TextBox1.Text = Format(CalculatedConversionFactor, FormatOut(CalculatedConversionFactor))
            Button3.Enabled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GenSETUPform.Show()
        Dispose()
    End Sub

    Private Sub ConvFactorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens showing the meter's stored settings, because the read handler runs at
        ' load.
        Button7.PerformClick()
    End Sub

    Private Sub optRoundPipeORoptSquareDuct_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRoundPipe.CheckedChanged, optSquareDuct.CheckedChanged
        If optSquareDuct.Checked Then
            PipeShape = "S"
            Label2.Text = "Width"
            Label3.Visible = True
            txtHeight.Visible = True
            txtHeight.Text = ""
            txtIDWidth.Text = ""
            Button3.Enabled = False
        ElseIf optRoundPipe.Checked Then
            PipeShape = "R"
            Label2.Text = "Pipe ID"
            Label3.Visible = False
            txtHeight.Visible = False
            txtHeight.Text = ""
            txtIDWidth.Text = ""
            Button3.Enabled = False
        End If
    End Sub

    Private Sub optLineSize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInches.CheckedChanged, optmillimeters.CheckedChanged
        If optInches.Checked Then
            UnitsLength = "in"
            txtHeight.Text = ""
            txtIDWidth.Text = ""
            Button3.Enabled = False
        ElseIf optmillimeters.Checked Then
            UnitsLength = "mm"
            txtHeight.Text = ""
            txtIDWidth.Text = ""
            Button3.Enabled = False
        End If
    End Sub

    Private Sub txtIDWidth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIDWidth.TextChanged
        ' Editing a dimension makes the shown factor stale, so writing is blocked until Button6
        ' runs again.
        Button3.Enabled = False
    End Sub

    Private Sub txtHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHeight.TextChanged
        Button3.Enabled = False
    End Sub

    Private Sub Units_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSFPS.CheckedChanged, optSMPS.CheckedChanged, optSCFH.CheckedChanged, optGPM.CheckedChanged, optNCMH.CheckedChanged, optGPH.CheckedChanged, optCCM.CheckedChanged, optLPM.CheckedChanged, optLPH.CheckedChanged, optNCMM.CheckedChanged, optSCFM.CheckedChanged, optSFPS.CheckedChanged
        ' Changing the flow units also blocks writing until the factor has been recalculated.
        Button3.Enabled = False
    End Sub
End Class
End Namespace
