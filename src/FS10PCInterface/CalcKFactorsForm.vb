' Fits polynomials of order 1 to 3 to up to five (x, y) pairs typed into the txtX and txtY boxes,
' and shows the coefficients as K factors. Calculate (Button1) collects the pairs, fits each order
' the pair count allows and stores the regression object in PolyReg2. Clicking an order label
' refits that order on PolyReg2 and fills the labels ending 11 to 15 with fitted values and those
' ending 21 to 25 with percent errors, so Calculate must run first. The other two buttons show
' another form and dispose this one.
Namespace FS10PCInterface
Public Class CalcKFactorsForm
    ''' <summary>
    ''' Holds the regression from the last Calculate. The order-label handler refits it in place by
    ''' changing DegreePoly, so its bVec follows the last order clicked.
    ''' </summary>
    Public PolyReg2 As New PolyRegression

    Public Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim PolyReg As New PolyRegression
        Dim ctrl As Control
        Dim tTextbox As Control
        Dim tTextboxY As Control
        Dim TextBoxVal As String
        Dim TextBoxValY As String
        Dim OrderRegress As Integer
        Dim ctrlCount As Integer
        Dim ctrlIndex As Integer
        'Set the text of the order labels to blue
        Label3.ForeColor = Drawing.Color.Blue
        Label4.ForeColor = Drawing.Color.Blue
        Label5.ForeColor = Drawing.Color.Blue
        'Set label fields to default values
        For ctrlIndex = 1 To 5
            For Each ctrl In Controls
                If TypeOf ctrl Is Label And ctrl.Name.EndsWith((10 + ctrlIndex)) Then
                    ctrl.Text = "N/A"
                    For Each ctrl2 As Control In Controls
                        If TypeOf ctrl2 Is Label And ctrl2.Name.EndsWith((20 + ctrlIndex)) Then
                            ctrl2.Text = "N/A"
                            Exit For
                        End If
                    Next
                    Exit For
                End If
            Next
        Next
        ' Counts accepted pairs and gives the next free slot in xVec and yVec.
        ctrlCount = 0
        'build X vector and Y vector from the input
        For ctrlIndex = 1 To 5
            For Each tTextbox In Controls
                ' Finds box number ctrlIndex by name, for example txtX3 for index 3. A blank box
                ' becomes "0", which the later nonzero test rejects.
                If TypeOf tTextbox Is TextBox And tTextbox.Name.EndsWith(ctrlIndex) And tTextbox.Name.StartsWith("txtX") Then
                    If Not tTextbox.Text = "" Then
                        TextBoxVal = tTextbox.Text
                    Else
                        TextBoxVal = "0"
                    End If
                    Exit For
                End If
            Next
            For Each tTextboxY In Controls
                If TypeOf tTextboxY Is TextBox And tTextboxY.Name.EndsWith(ctrlIndex) And tTextboxY.Name.StartsWith("txtY") Then
                    If Not tTextboxY.Text = "" Then
                        TextBoxValY = tTextboxY.Text
                    Else
                        TextBoxValY = "0"
                    End If
                    Exit For
                End If
            Next
            ' A pair is used only when both values are numeric and nonzero (also when written
            ' "0.0"), so blank boxes, already mapped to "0", are skipped. A zero actual value
            ' would make the later percentage error divide by zero.
            If IsNumeric(TextBoxVal) AndAlso IsNumeric(TextBoxValY) AndAlso CDbl(TextBoxVal) <> 0 AndAlso CDbl(TextBoxValY) <> 0 Then
                ' Accepted pairs are packed from index 1, so the first NumData entries are the
                ' accepted pairs.
                ctrlCount = ctrlCount + 1
                PolyReg.xVec(ctrlCount) = CDbl(TextBoxVal)
                PolyReg.yVec(ctrlCount) = CDbl(TextBoxValY)
            End If
        Next
        'set the number of data point
        PolyReg.NumData = ctrlCount
        'do regression for different order
        For OrderRegress = 1 To 3
            ' An order is fitted only when the pair count exceeds the order, so two pairs give
            ' order 1 only. Coefficient labels of an order not fitted show N/A.
            If OrderRegress < PolyReg.NumData Then
                ' One object is refitted for each order. Each order's coefficients are read right
                ' after its own Regr call, before the next order overwrites the fit.
                PolyReg.DegreePoly = OrderRegress
                PolyReg.Regr()
                Select Case OrderRegress
                    Case 1
                        'display values
                        lbl1K1.Text = Format(PolyReg.bVec(1), "0.0000000000")
                        lbl1K2.Text = Format(PolyReg.bVec(2), "0.0000000000")
                    Case 2
                        'display values
                        lbl2K1.Text = Format(PolyReg.bVec(1), "0.0000000000")
                        lbl2K2.Text = Format(PolyReg.bVec(2), "0.0000000000")
                        lbl2K3.Text = Format(PolyReg.bVec(3), "0.0000000000")
                    Case 3
                        'display values
                        lbl3K1.Text = Format(PolyReg.bVec(1), "0.0000000000")
                        lbl3K2.Text = Format(PolyReg.bVec(2), "0.0000000000")
                        lbl3K3.Text = Format(PolyReg.bVec(3), "0.0000000000")
                        lbl3K4.Text = Format(PolyReg.bVec(4), "0.0000000000")
                End Select
            Else
                For Each ctrl In Controls
                    ' Blanks every control whose name starts with the order's prefix. For example,
                    ' three pairs make order 3 fail 3 < 3, so lbl3K1 to lbl3K4 show N/A.
                    If ctrl.Name.StartsWith("lbl" & OrderRegress & "K") Then ctrl.Text = "N/A"
                Next
            End If
        Next
        ' Keeps this data set for the order-label clicks.
        PolyReg2 = PolyReg
    End Sub

    Private Sub Labels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click, Label4.Click, Label5.Click
        Dim CtrlIndex As Int16
        Dim ctrl As Control
        Dim ctrl1 As Control
        Dim ctrl2 As Control
        ' The order comes from the first character of the clicked label, so its text must keep the
        ' leading digit of "1st", "2nd" or "3rd". As on Calculate, an order needs more pairs than
        ' its number.
        If Val(Strings.Left(sender.text, 1)) >= PolyReg2.NumData Then Exit Sub
        Select Case Strings.Left(sender.text, 1)
            Case "1"
                ' Red marks the order whose fit is shown in the value and error columns. The other
                ' two labels go back to the blue that Calculate sets.
                Label3.ForeColor = Drawing.Color.Red
                Label4.ForeColor = Drawing.Color.Blue
                Label5.ForeColor = Drawing.Color.Blue
                PolyReg2.DegreePoly = 1.0#
                PolyReg2.Regr()
                ' Walks only the accepted pairs. Because they are packed, label 12 shows the
                ' second accepted pair: if box 2 was blank and boxes 1 and 3 were filled, it shows
                ' box 3's pair.
                For CtrlIndex = 1 To PolyReg2.NumData
                    For Each ctrl In Controls
                        If TypeOf ctrl Is Label And ctrl.Name.EndsWith(10 + CtrlIndex) Then
                            ' Evaluates b1 + b2·x for this pair. The Double result is turned into
                            ' the label's text.
                            ctrl.Text = PolyReg2.bVec(1) + PolyReg2.bVec(2) * PolyReg2.xVec(CtrlIndex)
                            For Each ctrl2 In Controls
                                If TypeOf ctrl2 Is Label And ctrl2.Name.EndsWith(20 + CtrlIndex) Then
                                    ' Percent error of the fit against the actual y, read back
                                    ' from the label text. For example, a fit of 10.2 against y =
                                    ' 10 gives (10.2/10 − 1)·100 = 2, so the error is positive
                                    ' when the fit is above the actual value. The nonzero rule on
                                    ' Calculate keeps yVec from being zero here.
                                    ctrl2.Text = (Val(ctrl.Text) / PolyReg2.yVec(CtrlIndex) - 1) * 100
                                    Exit For
                                End If
                            Next
                            Exit For
                        End If
                    Next
                Next
            Case "2"
                Label3.ForeColor = Drawing.Color.Blue
                Label4.ForeColor = Drawing.Color.Red
                Label5.ForeColor = Drawing.Color.Blue
                PolyReg2.DegreePoly = 2.0#
                PolyReg2.Regr()
                For CtrlIndex = 1 To PolyReg2.NumData
                    For Each ctrl1 In Controls
                        If TypeOf ctrl1 Is Label And ctrl1.Name.EndsWith(10 + CtrlIndex) Then
                            ' Quadratic fit b1 + b2·x + b3·x², with coefficients in rising powers
                            ' of x.
                            ctrl1.Text = PolyReg2.bVec(1) + PolyReg2.bVec(2) * PolyReg2.xVec(CtrlIndex) + PolyReg2.bVec(3) * PolyReg2.xVec(CtrlIndex) ^ 2
                            For Each ctrl2 In Controls
                                If TypeOf ctrl2 Is Label And ctrl2.Name.EndsWith(20 + CtrlIndex) Then
                                    ctrl2.Text = (Val(ctrl1.Text) / PolyReg2.yVec(CtrlIndex) - 1) * 100
                                    Exit For
                                End If
                            Next
                            Exit For
                        End If
                    Next
                Next
            Case "3"
                Label3.ForeColor = Drawing.Color.Blue
                Label4.ForeColor = Drawing.Color.Blue
                Label5.ForeColor = Drawing.Color.Red
                PolyReg2.DegreePoly = 3.0#
                PolyReg2.Regr()
                For CtrlIndex = 1 To PolyReg2.NumData
                    For Each ctrl In Controls
                        If TypeOf ctrl Is Label And ctrl.Name.EndsWith(10 + CtrlIndex) Then
                            ' Cubic fit b1 + b2·x + b3·x² + b4·x³.
                            ctrl.Text = PolyReg2.bVec(1) + PolyReg2.bVec(2) * PolyReg2.xVec(CtrlIndex) + PolyReg2.bVec(3) * PolyReg2.xVec(CtrlIndex) ^ 2 + PolyReg2.bVec(4) * PolyReg2.xVec(CtrlIndex) ^ 3
                            For Each ctrl2 In Controls
                                If TypeOf ctrl2 Is Label And ctrl2.Name.EndsWith(20 + CtrlIndex) Then
                                    ctrl2.Text = (Val(ctrl.Text) / PolyReg2.yVec(CtrlIndex) - 1) * 100
                                    Exit For
                                End If
                            Next
                            Exit For
                        End If
                    Next
                Next
        End Select
        'Set the label to default for sweeping PolyReg.NumData to 5
        For CtrlIndex = PolyReg2.NumData + 1 To 5
            For Each ctrl In Controls
                If TypeOf ctrl Is Label And ctrl.Name.EndsWith(10 + CtrlIndex) Then
                    ctrl.Text = "N/A"
                    For Each ctrl2 In Controls
                        If TypeOf ctrl2 Is Label And ctrl2.Name.EndsWith(20 + CtrlIndex) Then
                            ctrl2.Text = "N/A"
                            Exit For
                        End If
                    Next
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Shows the main form and disposes this one, so the entered pairs and PolyReg2 go with it.
        MainForm.Show()
        Me.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same as Button2, but opens the utilities form.
        GENUtilitiesForm.Show()
        Me.Dispose()
    End Sub
End Class
End Namespace
