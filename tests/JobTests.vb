Imports System.IO
Imports System.Reflection

' One test a job, through the program's own default forms and the stand-in meter.
Public Class JobTests

    ''' <summary>
    ''' Drives ConvFactorForm through calculate, save and verify: Button6 puts the factor in
    ''' TextBox1, Button3 writes it to parameter 36 along with the line size in 38, and Button7
    ''' reloads the form from the meter.
    ''' </summary>
    <Fact>
    Public Sub ConversionFactorCalculatesSavesAndVerifies()
        Connect()
        ' These are the factor, flow units and line size that saving can change; their old text is
        ' written back in Finally.
        Dim saved = {Read(36), Read(37), Read(38)}
        Dim form = Global.My.MyProject.Forms.ConvFactorForm
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            form.Show()
            form.optGPM.Checked = True
            form.optRoundPipe.Checked = True
            form.optInches.Checked = True
            form.txtIDWidth.Text = "12"
            form.Button6.PerformClick()
            ' A 12 inch round pipe with GPM selected gives 352.5.
            Assert.Equal("352.5", form.TextBox1.Text)
            form.Button3.PerformClick()
            Assert.Equal("352.5", Read(36))
            ' These changes are never saved, so Button7 must undo them all from the meter: GPM,
            ' round pipe, inches and the 12 width come back, the width as 12.00.
            form.optSFPS.Checked = True
            form.optSquareDuct.Checked = True
            form.optmillimeters.Checked = True
            form.Button7.PerformClick()
            Assert.Equal("352.5", form.TextBox2.Text)
            Assert.True(form.optGPM.Checked)
            Assert.True(form.optRoundPipe.Checked)
            Assert.True(form.optInches.Checked)
            Assert.Equal("12.00", form.txtIDWidth.Text)
            ' Where the PC writes 2,5 for 2.5, the meter still gets and gives back dots.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            ' Typed with a comma under de-DE, the width still reaches parameter 38 with a dot, as
            ' R,2.5,0,in, and ConvFactor equals the dotted value read back through Val.
            form.txtIDWidth.Text = "2,5"
            form.Button6.PerformClick()
            form.Button3.PerformClick()
            Assert.Equal("R,2.5,0,in", Read(38))
            Assert.Equal(Val(Read(36)), ConvFactor)
            ' Reloaded, the width is shown in the current culture, so 2.5 appears as 2,500.
            form.Button7.PerformClick()
            Assert.Equal("2,500", form.txtIDWidth.Text)
        Finally
            ' The culture, the three parameters and the link are put back even when an assertion
            ' above has failed.
            Threading.Thread.CurrentThread.CurrentCulture = culture
            form.Dispose()
            Write(36, saved(0)) : Write(37, saved(1)) : Write(38, saved(2))
            SerialCommOnOff(0)
        End Try
    End Sub

    ''' <summary>
    ''' ConvFactor scales the K factors between meter and screen: with ConvFactor 2, the raw 0.5, 3,
    ''' 4 and 8 for K1 to K4 show as 1, 3, 2 and 2, that is times 2, 1, 1/2 and 1/4.
    ''' </summary>
    <Fact>
    Public Sub KFactorsGetSetAndReset()
        Connect()
        Dim savedFactor = ConvFactor
        Dim form = Global.My.MyProject.Forms.KFactorsForm
        Try
            ConvFactor = 2
            For Each k In {"1=0.5", "2=3", "3=4", "4=8"}
                ' k(0) is the factor's digit and Mid(k, 3) the text after the equals sign, so
                ' "3=4" sends KFACTOR3 with 4.
                FlowMeterComm("KFACTOR" & k(0), "FS10", Mid(k, 3), "", "", "WRITE")
            Next
            form.Show()
            Assert.Equal("1.0000000", form.TextBox1.Text)
            Assert.Equal("3.0000000", form.TextBox2.Text)
            Assert.Equal("2.0000000", form.TextBox3.Text)
            Assert.Equal("2.0000000", form.TextBox4.Text)
            Assert.Equal("0.5", form.Label10.Text)
            ' The scaling runs backwards on save: 10 typed for K3 with ConvFactor 2 is stored as
            ' 20 in parameter 124, and Button5 reads it back as 10.
            form.TextBox3.Text = "10"
            form.Button3.PerformClick()
            Assert.Equal("20", Read(124))
            form.Button5.PerformClick()
            Assert.Equal("10.000000", form.TextBox3.Text)
            ' Button8 writes 0, 1, 0, 0 to parameters 122 to 125, the values the FS10Meter table
            ' starts with, which is why Finally does not restore them.
            form.Button8.PerformClick()
            Assert.Equal({"0", "1", "0", "0"}, {Read(122), Read(123), Read(124), Read(125)})
        Finally
            form.Dispose()
            ' ConvFactor is shared with the rest of the program, so its old value is put back.
            ConvFactor = savedFactor
            SerialCommOnOff(0)
        End Try
    End Sub

    ''' <summary>
    ''' Three pairs lying on y = 1 + 2x give first-order coefficients 1 and 2, and once the order
    ''' label is clicked each fitted y equals its measured y, so every error is 0.
    ''' </summary>
    <Fact>
    Public Sub KFactorFitGivesCoefficientsAdjustedValuesAndErrors()
        Dim form = Global.My.MyProject.Forms.CalcKFactorsForm
        Try
            form.Show()
            form.txtX1.Text = "1" : form.txtY1.Text = "3"
            form.txtX2.Text = "2" : form.txtY2.Text = "5"
            form.txtX3.Text = "3" : form.txtY3.Text = "7"
            form.Button1.PerformClick()
            Assert.Equal("1.0000000000", form.lbl1K1.Text)
            Assert.Equal("2.0000000000", form.lbl1K2.Text)
            ClickOrder(form, form.Label3)
            ' Val parses the label text, so the comparison allows a small tolerance through Near.
            Assert.Equal({3.0, 5.0, 7.0}, {Val(form.Label11.Text), Val(form.Label12.Text), Val(form.Label13.Text)}, New Near())
            Assert.Equal({0.0, 0.0, 0.0}, {Val(form.Label21.Text), Val(form.Label22.Text), Val(form.Label23.Text)}, New Near())
            ' Only three pairs were entered, so the labels past them read N/A.
            Assert.Equal({"N/A", "N/A", "N/A", "N/A"}, {form.Label14.Text, form.Label15.Text, form.Label24.Text, form.Label25.Text})
        Finally
            form.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Parameters 12 and 14 drive the lockout radio buttons, and what RadioButton2 writes to 14
    ''' depends on MyFirmwVer: 10 when it is 1, 10000 when it is 0.
    ''' </summary>
    <Fact>
    Public Sub KeypadLockoutReadsAndSetsTheMeter()
        Connect()
        Dim savedVersion = MyFirmwVer
        Try
            Write(12, "0") : Write(14, "10")
            MyFirmwVer = 1
            Dim form = Global.My.MyProject.Forms.Button
            form.Show()
            ' With 12 at 0 and 14 at 10 the form opens with RadioButton2 checked; RadioButton1
            ' then writes 3 to 14, and RadioButton2 puts back 0 and 10.
            Assert.True(form.RadioButton2.Checked)
            form.RadioButton1.Checked = True
            Assert.Equal("3", Read(14))
            form.RadioButton2.Checked = True
            Assert.Equal({"0", "10"}, {Read(12), Read(14)})
            MyFirmwVer = 0
            ' RadioButton2 is already checked, so RadioButton1 is checked first; setting Checked
            ' to a value it already has raises no CheckedChanged, and nothing would be written.
            form.RadioButton1.Checked = True
            form.RadioButton2.Checked = True
            Assert.Equal("10000", Read(14))
            form.RadioButton3.Checked = True
            Assert.Equal("1", Read(12))
            form.Dispose()
            ' The disposed form is replaced by a new default instance, which opens with
            ' RadioButton3 checked after 12 was set to 1, so the form takes its state from the
            ' meter.
            Dim again = Global.My.MyProject.Forms.Button
            again.Show()
            Assert.True(again.RadioButton3.Checked)
            again.Dispose()
        Finally
            ' 0 and 3 are the FS10Meter table's starting values for 12 and 14.
            Write(12, "0") : Write(14, "3")
            MyFirmwVer = savedVersion
            SerialCommOnOff(0)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the calibration report as GENUtilitiesForm's Button4 does, then checks the file and
    ''' the summary window under de-DE.
    ''' </summary>
    <Fact>
    Public Sub CalibrationReportIsWrittenAndShown()
        Connect()
        Dim file = Path.GetTempFileName()
        Dim saved As New Dictionary(Of Integer, String)
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' A PC whose culture writes 1,5 for 1.5 reads the meter's dots all the same.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            For Each v In New Dictionary(Of Integer, String) From {{32, "SN-REPORT"}, {122, "0.25"}, {105, "1.5"}, {106, "75"}}
                ' Write returns the value it replaced, so saved holds what Finally writes back.
                saved(v.Key) = Write(v.Key, v.Value)
            Next
            Global.My.MyProject.Forms.GENUtilitiesForm.SaveFileDialog1.FileName = file
            FiletoSaveLocation = file
            ' Show rather than ShowDialog, so no modal window holds this thread.
            Global.My.MyProject.Forms.UploadForm.Show()
            Dim lines = IO.File.ReadAllLines(file)
            ' File lines are quoted with one space before the tag; K1 keeps the meter's 0.25 as
            ' text, while Cal Min Flow is written in the thread's culture, so 1.5 becomes 1,5.
            Assert.Contains("""Serial Number = SN-REPORT (*32)""", lines)
            Assert.Contains("""KFactor 1 = 0.25 (*122)""", lines)
            Assert.Contains("""Cal Min Flow = 1,5 (*105)""", lines)
            Assert.Contains("""Cal Max Flow = 75 (*106)""", lines)
            Dim shown = Global.My.MyProject.Forms.UploadedCalFile
            shown.Show()
            ' The window's text has no quotes and two spaces before each tag.
            Assert.Contains("saved in: " & file, shown.TextBox1.Text)
            Assert.Contains("Cal Max Flow = 75  (*106)", shown.TextBox1.Text)
            Assert.Contains("Serial Number = SN-REPORT  (*32)", shown.TextBox1.Text)
        Finally
            ' Culture, both forms and the four parameters are restored and the temp file deleted
            ' even if an assertion fails.
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Global.My.MyProject.Forms.UploadedCalFile.Dispose()
            Global.My.MyProject.Forms.UploadForm.Dispose()
            For Each v In saved : Write(v.Key, v.Value) : Next
            IO.File.Delete(file)
            SerialCommOnOff(0)
        End Try
    End Sub

    ''' <summary>
    ''' The raw and calibration screens format readings by size: 0.0005 shows as 0.00050, 1250 as
    ''' 1250, 0.85 as 0.850, 12.5 as 12.50 and 21.4 as 21.40.
    ''' </summary>
    <Fact>
    Public Sub RawValuesAndCalibrationParametersShowTheirTags()
        Connect()
        Dim saved As New Dictionary(Of Integer, String)
        Try
            For Each v In New Dictionary(Of Integer, String) From {
                    {220, "0.0005"}, {221, "1250"}, {232, "0.85"}, {233, "12.5"}, {238, "21.4"},
                    {89, "123"}, {95, "7.5E-01"}, {105, "0.25"}, {108, "-4"}}
                saved(v.Key) = Write(v.Key, v.Value)
            Next
            GetMEASparams()
            Dim raw = Global.My.MyProject.Forms.RawValuesForm
            Assert.Equal({"0.00050", "1250", "0.850", "12.50", "21.40"},
                         {raw.lblRawADC.Text, raw.lblRefADC.Text, raw.lblFlowSFPS.Text, raw.lblFlowCustUnits.Text, raw.lblTemp.Text})
            GetCalParameters()
            Dim cal = Global.My.MyProject.Forms.CalParamForm
            ' 123 shows as 123.0 and -4 as -4.000, while parameter 95 keeps the exponent form
            ' 7.5E-01 as read.
            Assert.Equal({"123.0", "7.5E-01", "0.250", "-4.000"}, {cal.Label32.Text, cal.Label21.Text, cal.Label35.Text, cal.Label38.Text})
            ' A reading that fails to convert on every retry is shown as it came.
            Write(238, "1E999")
            ' 1E999 lies beyond Double's range, so converting it never succeeds.
            GetMEASparams()
            Assert.Equal("1E999", raw.lblTemp.Text)
        Finally
            For Each v In saved : Write(v.Key, v.Value) : Next
            SerialCommOnOff(0)
        End Try
    End Sub

    ''' <summary>
    ''' Each fitting class gets data lying exactly on its model, so coefficients must come back
    ''' within 1e-6; the vectors are indexed from 1.
    ''' </summary>
    <Fact>
    Public Sub FitClassesRecoverExactData()
        Dim poly As New PolyRegression
        For i = 1 To 4
            poly.xVec(i) = i : poly.yVec(i) = 2 + 3 * i + 0.5 * i ^ 2
        Next
        ' Four points on y = 2 + 3x + 0.5x² with degree 2 give bVec(1) to bVec(3) as 2, 3 and 0.5,
        ' constant term first.
        poly.NumData = 4 : poly.DegreePoly = 2
        poly.Regr()
        Assert.Equal({2.0, 3.0, 0.5}, {CDbl(poly.bVec(1)), CDbl(poly.bVec(2)), CDbl(poly.bVec(3))}, New Near())

        Dim expo As New ExpRegression
        For i = 1 To 3
            expo.xVec(i) = i : expo.yVec(i) = 2 * Math.Exp(0.5 * i)
        Next
        expo.NumData = 3
        expo.Regr()
        ' y = 2e^(0.5x) yields ln 2 and 0.5, the log of the multiplier and then the rate.
        Assert.Equal({Math.Log(2), 0.5}, {CDbl(expo.bVec(1)), CDbl(expo.bVec(2))}, New Near())

        Dim power As New PowerRegression
        For i = 1 To 3
            power.xVec(i) = i : power.yVec(i) = 3 * i ^ 1.5
        Next
        power.NumData = 3
        power.Regr()
        ' y = 3x^1.5 yields ln 3 and 1.5 in the same way.
        Assert.Equal({Math.Log(3), 1.5}, {CDbl(power.bVec(1)), CDbl(power.bVec(2))}, New Near())

        Dim a(50, 50) As Double, b(50) As Double
        a(1, 1) = 2 : a(1, 2) = 1 : a(1, 3) = -1 : b(1) = 8
        a(2, 1) = -3 : a(2, 2) = -1 : a(2, 3) = 2 : b(2) = -11
        a(3, 1) = -2 : a(3, 2) = 1 : a(3, 3) = 2 : b(3) = -3
        ' aMat and bVec hold these same arrays, so gaussj's results are read from a and b: b
        ' becomes the solution 2, 3, -1 (2·2 + 3 + 1 = 8) and a the inverse.
        Dim gauss As New GaussJordan With {.NumEq = 3, .aMat = a, .bVec = b}
        gauss.gaussj()
        Assert.Equal({2.0, 3.0, -1.0}, {b(1), b(2), b(3)}, New Near())
        ' The first row of the inverse times the first column of the matrix gives 1.
        Assert.Equal(1.0, a(1, 1) * 2 + a(1, 2) * -3 + a(1, 3) * -2, 6)

        ' More points than coefficients, fitted twice on one object.
        Dim line As New Regression With {.NumData = 60}
        For i = 1 To 60
            line.xVec(i) = i : line.yVec(i) = 1 + 2 * i
        Next
        ' Running Regr twice on one object must give the same line, so a second run may not carry
        ' sums from the first.
        line.Regr() : line.Regr()
        Assert.Equal({1.0, 2.0}, {CDbl(line.bVec(1)), CDbl(line.bVec(2))}, New Near())

        Dim cubic As New Bairstow With {.degree = 3}
        Dim p(100) As Double
        ' Coefficients go from the constant up: -6 + 11x - 6x² + x³ = (x - 1)(x - 2)(x - 3).
        p(0) = -6 : p(1) = 11 : p(2) = -6 : p(3) = 1
        cubic.poly = p
        cubic.brstow()
        Dim roots = cubic.roots
        Dim found = {CDbl(roots(0, 1)), CDbl(roots(1, 1)), CDbl(roots(2, 1))}
        ' Sorted before comparing, so the order in which roots are found does not matter.
        Array.Sort(found)
        Assert.Equal(3, cubic.NumRoots)
        Assert.Equal({1.0, 2.0, 3.0}, found, New Near())
    End Sub

    ' Raises the click of an order label, as a user's click on "1st Order" does.
    Friend Shared Sub ClickOrder(ByVal form As CalcKFactorsForm, ByVal label As System.Windows.Forms.Label)
        ' Labels_Click is private, so it is found by reflection and invoked with the label as
        ' sender, as its Click event would pass it.
        form.GetType().GetMethod("Labels_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {label, EventArgs.Empty})
    End Sub

End Class

''' <summary>
''' Treats doubles within 1e-6 as equal; GetHashCode returns 0 for every value, so two values Equals
''' calls equal never hash apart.
''' </summary>
Public Class Near
    Implements IEqualityComparer(Of Double)
    Public Overloads Function Equals(ByVal x As Double, ByVal y As Double) As Boolean Implements IEqualityComparer(Of Double).Equals
        Return Math.Abs(x - y) < 0.000001
    End Function
    Public Overloads Function GetHashCode(ByVal value As Double) As Integer Implements IEqualityComparer(Of Double).GetHashCode
        Return 0
    End Function
End Class
