' The rules and branches the jobs rest on.
Public Class RuleTests

    ''' <summary>
    ''' Writes each value and keeps the one it replaced, keyed by parameter number, for Restore.
    ''' </summary>
    Private Shared Function Saving(ByVal values As Dictionary(Of Integer, String)) As Dictionary(Of Integer, String)
        Dim saved As New Dictionary(Of Integer, String)
        For Each v In values : saved(v.Key) = Write(v.Key, v.Value) : Next
        Return saved
    End Function

    ''' <summary>
    ''' Writes the kept values back and turns the link off, so a test using Saving ends with the
    ''' meter as it found it.
    ''' </summary>
    Private Shared Sub Restore(ByVal saved As Dictionary(Of Integer, String))
        For Each v In saved : Write(v.Key, v.Value) : Next
        SerialCommOnOff(0)
    End Sub

    <Fact>
    Public Sub PtgOnlyUnitsShowPercentages()
        Dim main = Connect()
        Dim saved = Saving(New Dictionary(Of Integer, String) From {{95, "7.153421E-02"}, {107, "0"}, {108, "200"}, {112, "50"}, {235, "42"}})
        Try
            ' With switch point 50 and customer flow 0 to 200, Label16 shows the switch point as a
            ' percent of the span: 50 / 200 = 25.
            GetMainFormParam()
            Assert.Equal("25", main.Label16.Text)
            ' A negative switch point of -10 shows as 0, not -5.
            Write(112, "-10")
            GetMainFormParam()
            Assert.Equal("0", main.Label16.Text)
            ' Flow is shown as the percent in reading 235, 42, both unit labels read %, and
            ' RawValuesForm has no SFPS or customer-unit flow to show.
            UpdateFlow_and_Temp()
            Assert.Equal({"42", "%", "%"}, {main.Label3.Text, main.Label17.Text, main.Label19.Text})
            GetMEASparams()
            Dim raw = Global.My.MyProject.Forms.RawValuesForm
            Assert.Equal({"N/A", "N/A"}, {raw.lblFlowSFPS.Text, raw.lblFlowCustUnits.Text})
        Finally
            ' PTGonly is shared state these readings can turn on, so it is cleared before the
            ' parameters go back.
            PTGonly = False
            Restore(saved)
        End Try
    End Sub

    <Fact>
    Public Sub LedLevelsAndOverRangeFollowTheReadings()
        Connect()
        ' Reading 236 at 2047 sets AllLEDsFlashing with one LED lit.
        Dim saved = Saving(New Dictionary(Of Integer, String) From {{235, "005"}, {236, "2047"}})
        Try
            UpdateFlow_and_Temp()
            Assert.Equal(1S, LEDs)
            Assert.True(AllLEDsFlashing)
            Write(236, "0")
            ' With 236 at 0, the LED count follows reading 235 as a percent: 45 lights 5, 95
            ' lights 10, and -3 still lights 1.
            For Each level In {("045", 5S), ("095", 10S), ("-3", 1S)}
                Write(235, level.Item1)
                UpdateFlow_and_Temp()
                Assert.Equal(level.Item2, LEDs)
            Next
            Assert.False(AllLEDsFlashing)
        Finally
            Restore(saved)
        End Try
    End Sub

    <Fact>
    Public Sub FormatsFollowTheMagnitude()
        ' FormatOut gives fewer decimals as magnitude grows: 0.0005 gets five, 5 three, 12.3456
        ' two, 1234.4 none; negatives format like positives.
        For Each c In {(0.0005, "0.00050"), (0.005, "0.0050"), (0.05, "0.050"), (0.5, "0.500"), (5.0, "5.000"),
                       (12.3456, "12.35"), (123.44, "123.4"), (1234.4, "1234"), (123456.0, "123456"), (-0.0005, "-0.00050")}
            Dim v = c.Item1
            Assert.Equal(c.Item2, Format(v, FormatOut(v)))
        Next
        ' KfactFormatOut keeps eight significant digits and writes 123456789 as 1234568E+02.
        For Each c In {(3.0, "3.0000000"), (12.5, "12.500000"), (123456789.0, "1234568E+02"), (-3.0, "-3.0000000")}
            Dim v = c.Item1
            Assert.Equal(c.Item2, Format(v, KfactFormatOut(v)))
        Next
        ' TempFormatOut gives two decimals below 10, one at 23.46 and none at 1500.
        For Each c In {(0.456, "0.46"), (5.5, "5.50"), (23.46, "23.5"), (1500.0, "1500"), (-23.46, "-23.5")}
            Dim v = c.Item1
            Assert.Equal(c.Item2, Format(v, TempFormatOut(v)))
        Next
    End Sub

    <Fact>
    Public Sub ConversionFactorCoversShapesLengthsAndUnits()
        Connect()
        Dim form = Global.My.MyProject.Forms.ConvFactorForm
        Try
            form.Show()
            ' CalculatedConversionFactor reads the options and text boxes directly, so no button
            ' is clicked; a 12 by 6 inch duct is 0.5 ft², and SCFM gives 0.5 × 60 = 30.
            form.optSquareDuct.Checked = True
            form.optInches.Checked = True
            form.txtIDWidth.Text = "12" : form.txtHeight.Text = "6"
            form.optSCFM.Checked = True
            Assert.Equal(30, CalculatedConversionFactor(), 6)
            form.optmillimeters.Checked = True
            ' The same duct given in millimetres, 304.8 by 152.4, also gives 30.
            form.txtIDWidth.Text = "304.8" : form.txtHeight.Text = "152.4"
            Assert.Equal(30, CalculatedConversionFactor(), 3)
            form.optNCMH.Checked = True
            ' NCMH takes the 30 times 60 and divides by 35.3134; SFPS is 1 whatever the duct, and
            ' SMPS is 1 / 3.2808.
            Assert.Equal(30 * 60 / 35.3134, CalculatedConversionFactor(), 3)
            form.optSFPS.Checked = True
            Assert.Equal(1, CalculatedConversionFactor(), 6)
            form.optSMPS.Checked = True
            Assert.Equal(1 / 3.2808, CalculatedConversionFactor(), 6)
            form.optRoundPipe.Checked = True
            form.optInches.Checked = True
            form.txtIDWidth.Text = "12"
            form.optLPM.Checked = True
            ' A 12 inch round pipe is π/4 ft², so LPM gives π/4 × 60 / 0.03532, and CCM divides by
            ' 0.00003531 instead.
            Assert.Equal(Math.PI / 4 * 60 / 0.03532, CalculatedConversionFactor(), 6)
            form.optCCM.Checked = True
            Assert.Equal(Math.PI / 4 * 60 / 0.00003531, CalculatedConversionFactor(), 3)
        Finally
            form.Dispose()
            SerialCommOnOff(0)
        End Try
    End Sub

    <Fact>
    Public Sub FlowMeterCommCutsSingleValuesAndKeepsBlocksWhole()
        Connect()
        Dim saved = Saving(New Dictionary(Of Integer, String) From {{36, "2.5"}, {85, "1.25"}, {88, "-0.5"}})
        Try
            Dim io = ""
            ' A single-parameter command returns only the value cut from its N=value reply, so
            ' 36=2.5 gives 2.5.
            FlowMeterComm("CONVERSFACTOR", "FS10", io, io)
            Assert.Equal("2.5", io)
            ' Block commands return their whole reply with tags and carriage returns:
            ' CALPARAMETERS spans 089 to 108, and GET_NORMALZ_PARAMETERS has unpadded lines such
            ' as 85=1.25.
            For Each block In {("GETINFO", {"032=", "036=2.5" & vbCr}), ("MEAS", {"220=", "238="}), ("CALPARAMETERS", {"089=", "108="}),
                               ("GET_NORMALZ_PARAMETERS", {"85=1.25" & vbCr, "88=-0.5" & vbCr})}
                io = ""
                FlowMeterComm(block.Item1, "FS10", io, io)
                For Each part In block.Item2 : Assert.Contains(part, io) : Next
            Next
        Finally
            Restore(saved)
        End Try
        ' CLOSE shuts the port and returns, in this module and in the older one.
        Dim closed As Boolean() = {}
        ' Runs on its own thread with a 10 second limit, so a CLOSE that hangs fails instead of
        ' blocking; closed stays empty if the thread never ends.
        Assert.True(EndsWithin(10, Sub()
                                       Dim form = Connect(), io = ""
                                       FlowMeterComm("CLOSE", "FS10", io, io)
                                       Dim first = Not form.SerialPort1.IsOpen
                                       ' The port is reopened so the second module's CLOSE has an
                                       ' open port to shut.
                                       SerialCommOnOff(1)
                                       WindowsApplication1.Main.FlowMeterComm("CLOSE", "FS10", io, io)
                                       closed = {first, Not form.SerialPort1.IsOpen}
                                       form.Dispose()
                                   End Sub))
        Assert.Equal({True, True}, closed)
    End Sub

    <Fact>
    Public Sub VerifyShowsSquareMillimetreDuctsAndClearsWithoutDimensions()
        Connect()
        ' Line size S,300,150,mm loads as a square duct in millimetres, 300.0 wide and 150.0 high,
        ' with Label2 reading Width.
        Dim saved = Saving(New Dictionary(Of Integer, String) From {{38, "S,300,150,mm"}})
        Dim form = Global.My.MyProject.Forms.ConvFactorForm
        Try
            form.Show()
            Assert.True(form.optSquareDuct.Checked)
            Assert.True(form.optmillimeters.Checked)
            Assert.Equal({"300.0", "150.0", "Width"}, {form.txtIDWidth.Text, form.txtHeight.Text, form.Label2.Text})
            Write(38, "")
            ' With parameter 38 empty, Button7 blanks both dimensions and the factor box and
            ' unchecks every shape and length option.
            form.Button7.PerformClick()
            Assert.Equal({"", "", ""}, {form.txtIDWidth.Text, form.txtHeight.Text, form.TextBox1.Text})
            Assert.False(form.optSquareDuct.Checked Or form.optRoundPipe.Checked Or form.optmillimeters.Checked Or form.optInches.Checked)
        Finally
            form.Dispose()
            Restore(saved)
        End Try
    End Sub

    <Fact>
    Public Sub KFactorFitSkipsOrdersBeyondItsPairsAndBlankRows()
        Dim form = Global.My.MyProject.Forms.CalcKFactorsForm
        Try
            form.Show()
            ' Before Calculate an order label has no pairs to fit.
            Assert.True(EndsWithin(10, Sub() JobTests.ClickOrder(form, form.Label3)))
            Assert.Equal("N/A", form.Label11.Text)
            form.txtX1.Text = "1" : form.txtY1.Text = "3"
            form.txtX2.Text = "2" : form.txtY2.Text = "6"
            form.txtX3.Text = "3" : form.txtY3.Text = "7"
            form.txtX4.Text = "4" : form.txtY4.Text = "11"
            form.Button1.PerformClick()
            form.txtX2.Text = "" : form.txtY2.Text = ""
            form.txtX4.Text = "" : form.txtY4.Text = ""
            form.Button1.PerformClick()
            Assert.Equal({"1.0000000000", "2.0000000000"}, {form.lbl1K1.Text, form.lbl1K2.Text})
            Assert.Equal({"N/A", "N/A"}, {form.lbl2K1.Text, form.lbl3K1.Text})
            JobTests.ClickOrder(form, form.Label3)
            ' The fitted values fill Label11 and Label12 for the two pairs kept, and Label13 reads
            ' N/A.
            Assert.Equal({3.0, 7.0}, {Val(form.Label11.Text), Val(form.Label12.Text)}, New Near())
            Assert.Equal("N/A", form.Label13.Text)
        Finally
            form.Dispose()
        End Try
    End Sub

End Class
