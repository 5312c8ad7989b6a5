' Reads and writes the settings and live readings of an FS10 flow meter over MainForm.SerialPort1,
' and copies the replies into module fields and onto the program's forms. All serial traffic in
' this module goes through FlowMeterComm, which maps an action name to a star-prefixed command,
' sends it with Stalk, retries with a reopened port when no '>' prompt arrives, and hands back
' either the whole reply or the value after its '='. The Get, Update and Load routines call
' FlowMeterComm, cut keyed fields such as "032=" out of the reply in a fixed order, store or
' format them and write them to labels. FlowMeter.DataType is the shared handshake flag: each
' action sets it to 3, Stalk lowers it to 0 on a timeout, and FlowMeterComm clears it after
' parsing. Stalk uses SerialPort1 directly, so the port has to be opened with SerialCommOnOff(1)
' before any exchange.
Imports System.IO
Imports System.IO.Ports
Imports System.Globalization

Namespace FS10PCInterface
Module Main

    ''' <summary>
    ''' When True, GetMEASparams, GetMainFormParam, UpdateFlow_and_Temp and GetCalParameters skip
    ''' all device traffic and label updates; LoadFlowRange and FlowMeterComm do not check it.
    ''' </summary>
    Public Development As Boolean = False

    Public USculture As CultureInfo = New CultureInfo("en-US")

    Public Ver As String = "1.27"


    ''' <summary>
    ''' DataType holds the handshake state of the current exchange: each FlowMeterComm action sets
    ''' it to 3, Stalk lowers it to 0 on a timeout, and SerialCommOnOff(0) and a finished parse put
    ''' it back to 0.
    ''' </summary>
    Structure UnitInfo
        Dim DataType As Integer
        Dim Model As String
        Dim EpromVersion As String
    End Structure
    ''' <summary>
    ''' The single shared UnitInfo; because its DataType carries the state of the exchange in
    ''' progress, one FlowMeterComm call must finish before the next starts.
    ''' </summary>
    Public FlowMeter As UnitInfo

    ''' <summary>
    ''' Set False by GetMainFormParam once the GETINFO reply is non-empty; an empty reply leaves it
    ''' unchanged.
    ''' </summary>
    Public JustStarted As Boolean
    Public myFS10 As New FS10
    Public TmpStr As String
    ''' <summary>
    ''' CustMaxFlow and CustMinFlow hold the replies to *108 and *107, loaded by GetMainFormParam
    ''' and LoadFlowRange. In PTG-only mode their difference is the span for the switch-point
    ''' percentage, and a CustMaxFlow of 0 makes GetMainFormParam's error handler close the program.
    ''' </summary>
    Public CustMaxFlow As Double
    Public CustMinFlow As Double
    ''' <summary>
    ''' Calibrated range from *105 and *106; LoadFlowRange is the routine here that fills these two.
    ''' </summary>
    Public CalMinFlow As Double
    Public CalMaxFlow As Double
    Public CustUnits As String
    Public CustMaxFlowChanged As Boolean
    Public SerialNum As String
    Public COrder As String
    Public Tag As String
    Public TagChanged As Boolean
    Public PartNum As String
    ''' <summary>
    ''' Threshold read from *112 through the RELAY_LIMIT action; GetMainFormParam shows it either as
    ''' a percent of the custom span or multiplied by ConvFactor.
    ''' </summary>
    Public SwitchPt As Double
    Public SwitchPtChanged As Boolean
    Public NotFirstTime As Boolean
    Public Temperature As String
    ''' <summary>
    ''' Field 036 of the INFO reply, passed through CSng, so it carries single precision although
    ''' stored as a Double; a value of 0 is one of the two cases that end the program in
    ''' GetMainFormParam's error handler.
    ''' </summary>
    Public ConvFactor As Double
    Public SwitchPtPerc As Integer
    Public FilterValue As Integer
    Public FirmwVer As String
    ''' <summary>
    ''' GetMainFormParam sets this to 0 when Val of the firmware reply is below 4 and to 1
    ''' otherwise.
    ''' </summary>
    Public MyFirmwVer As Short  'Used to identify old vs. new firmware.  0= pre 2.xx
    Public Norm1 As String
    Public Norm2 As String
    Public Norm3 As String
    Public Norm4 As String
    ''' <summary>
    ''' Bar count from 1 to 10 derived from the *235 reply in steps of ten, e.g. a reading of 47
    ''' gives 5.
    ''' </summary>
    Public LEDs As Short
    Public ActiveBankID As String
    ''' <summary>
    ''' Holds just the last character of the *80 reply, so a two-digit value such as "12" keeps only
    ''' "2".
    ''' </summary>
    Public ActiveBankNum As String
    ''' <summary>
    ''' True when the last character of the *49 reply converts to True through CBool, e.g. "1"; it
    ''' also sets MainForm.CheckBox1.
    ''' </summary>
    Public TempUnitsF As Boolean
    ''' <summary>
    ''' Set by GetMainFormParam when the reply to universal number 95 exactly matches one of three
    ''' fixed strings; when True, the main value shows the LED reading as a percent instead of a
    ''' flow in CustUnits, and RawValuesForm shows N/A for flow.
    ''' </summary>
    Public PTGonly As Boolean

    'Flags
    Public TESTING As Boolean
    ''' <summary>
    ''' Raw text of the *10 reply, stored without conversion.
    ''' </summary>
    Public OutputMode As String
    Public FiletoSaveLocation As String



    ''' <summary>
    ''' Set by UpdateFlow_and_Temp when the reply to universal number 236 equals 2047 and cleared
    ''' for any other numeric reply; a non-numeric reply leaves it as it was.
    ''' </summary>
    Public AllLEDsFlashing As Boolean
    Public AllLEDsFlashingON As Boolean

    ''' <summary>
    ''' Builds the factor that turns a velocity reading into the unit chosen on ConvFactorForm: it
    ''' finds the duct's cross-section in square feet, takes the checked radio button's text as the
    ''' unit code, then scales by that unit's constant and by 60 or 3600. If no unit code matches,
    ''' the function returns the Double default of 0.
    ''' </summary>
    Function CalculatedConversionFactor() As Double
        'Calculate my conversion factor

        Dim CuFtPerMin As Double
        Dim IDSpecificGravity As String = ""
        Dim PipeCrossSec As Double
        Dim Width As Double
        Dim Height As Double
        Dim MySpecGrav As Double
        Dim ctl As RadioButton
        Dim OutputType As String

        'Get Pipe size
        If ConvFactorForm.optRoundPipe.Checked Then
            ' CSng of non-numeric text throws, and nothing in this function catches it, so the
            ' exception reaches the caller.
            Width = CSng(ConvFactorForm.txtIDWidth.Text) 'In inches or mm
            If ConvFactorForm.optmillimeters.Checked = True Then
                ' Example: 50.8 mm becomes 50.8 × 0.03937 ≈ 2.000 inches.
                Width = Width * 0.03937 'Convert to inches
            Else
                Width = Width
            End If
            ' Dividing the diameter in inches by 24 gives the radius in feet, so a 2-inch pipe
            ' gives (2/24)^2 × π ≈ 0.02182 square feet.
            PipeCrossSec = (Width / 24) ^ 2 * Math.PI 'In square feet
        ElseIf ConvFactorForm.optSquareDuct.Checked Then
            Width = CSng(ConvFactorForm.txtIDWidth.Text) 'In inches or mm
            Height = CSng(ConvFactorForm.txtHeight.Text) 'In inches or mm
            If ConvFactorForm.optmillimeters.Checked = True Then
                Width = Width * 0.03937 'Convert to inches
                Height = Height * 0.03937 'Convert to inches
            End If
            ' Square inches over 144 gives square feet, e.g. a 12 × 6 inch duct gives 72/144 =
            ' 0.5. If neither shape option is checked, PipeCrossSec stays 0 and every area-based
            ' unit below yields 0.
            PipeCrossSec = Width * Height / 144
        End If

        'Get output type
        For Each ctl In ConvFactorForm.GroupBox1.Controls
            ' Each checked button overwrites the earlier one, so the last checked button in the
            ' group's control order decides the unit; with none checked the code stays empty and
            ' no Case below matches.
            If ctl.Checked Then
                IDSpecificGravity = ctl.Text
            End If
        Next

        'Get converion factor associated with OutputType selected
        MySpecGrav = 1 'Change this to fix the spec gravity at another value
        CuFtPerMin = 1 'Change this to fix c # at another value
        OutputType = IDSpecificGravity
        ' Matching is exact and case-sensitive on the button text.
        Select Case OutputType
            Case "SFPS"
                ' A velocity unit needs no area, so the factor is just MySpecGrav, which is 1.
                CalculatedConversionFactor = MySpecGrav
            Case "NMPS"
                ' With MySpecGrav at 1 this is 1 / 3.2808 ≈ 0.3048.
                CalculatedConversionFactor = MySpecGrav / 3.2808
            Case "GPM"
                ' Per-minute units multiply the area by 60 and per-hour units by 3600. For the
                ' 2-inch pipe, 0.02182 × 60 / 0.13368 ≈ 9.79.
                CalculatedConversionFactor = MySpecGrav / 0.13368 * (PipeCrossSec * 60)
            Case "GPH"
                CalculatedConversionFactor = MySpecGrav / 0.13368 * (PipeCrossSec * 3600)
            Case "CCM"
                CalculatedConversionFactor = MySpecGrav / 0.00003531 * (PipeCrossSec * 60)
            Case "LPH"
                CalculatedConversionFactor = MySpecGrav / 0.03532 * (PipeCrossSec * 3600)
            Case "LPM"
                CalculatedConversionFactor = MySpecGrav / 0.03532 * (PipeCrossSec * 60)
            Case "SCFM"
                ' No divisor here, so the 12 × 6 duct gives 0.5 × 60 = 30.
                CalculatedConversionFactor = MySpecGrav * (PipeCrossSec * 60)
            Case "SCFH"
                CalculatedConversionFactor = MySpecGrav * (PipeCrossSec * 3600)
            Case "NCMM"
                CalculatedConversionFactor = MySpecGrav / 35.3134 * (PipeCrossSec * 60)
            Case "NCMH"
                CalculatedConversionFactor = MySpecGrav / 35.3134 * (PipeCrossSec * 3600)
            Case "LBPH"
                ' With MySpecGrav and CuFtPerMin both 1 this equals the SCFH result, and KGPH
                ' below is that same value divided by 2.2046.
                CalculatedConversionFactor = MySpecGrav * (CuFtPerMin * PipeCrossSec * 3600)
            Case "KGPH"
                CalculatedConversionFactor = MySpecGrav / 2.2046 * (CuFtPerMin * PipeCrossSec * 3600)
        End Select

    End Function


    ''' <summary>
    ''' Sends MEAS and fills RawValuesForm with eleven values cut from the reply, each formatted by
    ''' FormatOut, then pauses half a second.
    ''' </summary>
    Sub GetMEASparams()
        Dim ImpVolt As String
        Dim RefVoltage As String
        Dim AdjFilterdVltg As String
        Dim Temp As String
        Dim TC As String
        Dim Flow As String
        Dim Flow2 As String
        Dim Temperature As String
        Dim Slope As String
        Dim mVBuffer As String
        Dim PCEDdR As String
        Dim TmpStr As String = ""

        ' Any runtime error, such as a key missing from the reply, jumps to LastError, which can
        ' restart the whole read from LoopHere.
        On Error GoTo LastError
        Dim Count As Short

LoopHere:

        If Development = False Then

            ''MEAS: Displays measured and calculated values 
            ''-Command MEAS: Reads: 
            ''-Command MEAS: Writes: 
            FlowMeterComm("MEAS", "FS10", TmpStr, TmpStr, , "READ")
            ' Each key is searched only in the text left after the previous field, so the reply
            ' must list keys in this order. A missing key makes InStr return 0, so Mid keeps the
            ' text from its fourth character on; a field with no following carriage return gives
            ' Left a length of -1, which throws.
            TmpStr = Mid(TmpStr, InStr(TmpStr, "220=") + 4)
            ImpVolt = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            ImpVolt = Format(Val(ImpVolt), FormatOut(Val(ImpVolt)))
            TmpStr = Mid(TmpStr, InStr(TmpStr, "221=") + 4)
            RefVoltage = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            RefVoltage = Format(Val(RefVoltage), FormatOut(Val(RefVoltage)))
            TmpStr = Mid(TmpStr, InStr(TmpStr, "223=") + 4)
            AdjFilterdVltg = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            AdjFilterdVltg = Format(Val(AdjFilterdVltg), FormatOut(Val(AdjFilterdVltg)))
            TmpStr = Mid(TmpStr, InStr(TmpStr, "224=") + 4)
            Temp = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            Temp = Format(Val(Temp), FormatOut(Val(Temp)))
            TmpStr = Mid(TmpStr, InStr(TmpStr, "227=") + 4)
            Slope = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            Slope = Format(Val(Slope), FormatOut(Val(Slope)))
            TmpStr = Mid(TmpStr, InStr(TmpStr, "228=") + 4)
            mVBuffer = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            mVBuffer = Format(Val(mVBuffer), FormatOut(Val(mVBuffer)))
            TmpStr = Mid(TmpStr, InStr(TmpStr, "229=") + 4)
            PCEDdR = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            PCEDdR = Format(Val(PCEDdR), FormatOut(Val(PCEDdR)))
            TmpStr = Mid(TmpStr, InStr(TmpStr, "230=") + 4)
            TC = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            TC = Format(Val(TC), FormatOut(Val(TC)))
            TmpStr = Mid(TmpStr, InStr(TmpStr, "232=") + 4)
            Flow = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            Flow = Format(Val(Flow), FormatOut(Val(Flow)))
            TmpStr = Mid(TmpStr, InStr(TmpStr, "233=") + 4)
            Flow2 = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            Flow2 = Format(Val(Flow2), FormatOut(Val(Flow2)))
            TmpStr = Mid(TmpStr, InStr(TmpStr, "238=") + 4)
            Temperature = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            ' This local Temperature, like the local TmpStr, shadows the module field, so the
            ' module-level Temperature keeps the value UpdateFlow_and_Temp last set.
            Temperature = Format(Val(Temperature), FormatOut(Val(Temperature)))

            'Display information
            RawValuesForm.lblRefADC.Text = RefVoltage
            RawValuesForm.lblRawADC.Text = ImpVolt
            RawValuesForm.lblAdjFiltADC.Text = AdjFilterdVltg
            RawValuesForm.Label1.Text = Temp
            RawValuesForm.lblPCEDdR.Text = PCEDdR
            RawValuesForm.lbldR.Text = Slope
            RawValuesForm.lblRefR.Text = mVBuffer
            RawValuesForm.lblTCdR.Text = TC
            ' In PTG-only mode the two flow labels are disabled and read N/A; otherwise they are
            ' re-enabled and show Flow (field 232) and Flow2 (field 233).
            If PTGonly = True Then
                RawValuesForm.lblFlowSFPS.Enabled = False
                RawValuesForm.lblFlowSFPS.Text = "N/A"
                RawValuesForm.lblFlowCustUnits.Enabled = False
                RawValuesForm.lblFlowCustUnits.Text = "N/A"
            Else
                RawValuesForm.lblFlowSFPS.Enabled = True
                RawValuesForm.lblFlowCustUnits.Enabled = True
                RawValuesForm.lblFlowSFPS.Text = Flow
                RawValuesForm.lblFlowCustUnits.Text = Flow2
            End If
            RawValuesForm.lblTemp.Text = Temperature

        End If  'Development mode 
        ' Runs on every call, Development mode included, so each call holds the calling thread for
        ' at least half a second.
        Threading.Thread.Sleep(500)

        Exit Sub
LastError:
        ' Count starts at 0 on each call: the first three errors resume at LoopHere and repeat the
        ' MEAS exchange from scratch; the fourth and any later ones resume at the statement after
        ' the failing one, so parsing carries on with whatever TmpStr holds.
        Count += 1
        If Count < 4 Then
            Resume LoopHere
        Else
            Resume Next
        End If

    End Sub

    ''' <summary>
    ''' Reads the identity and settings the main window shows (INFO fields, custom units, switch
    ''' point, flow span, LEDs, output mode, bank, temperature units, firmware, PTG mode), stores
    ''' them in the module fields and fills MainForm's labels. PTGonly, CustMinFlow, CustMaxFlow,
    ''' SwitchPt and ConvFactor are all read before the switch-point label is computed, so that
    ''' order must be kept.
    ''' </summary>
    Sub GetMainFormParam()
        Dim TmpStr As String = ""
        Dim TmpStr2 As String = ""

        'Get specific parameters from Flow Meter
        On Error GoTo LastError

        If Development = False Then

            ''GETINFO: Reads: Serial #, COrder#, PartNumber #, Tag, Conversion factor 
            ''-Command GETINFO: Reads: Serial #, COrder#, PartNumber #, Tag, Conversion factor 
            ''-Command GETINFO: Writes: 

            'Get Flow Meter Serail #, Customer Order # and Tag
            FlowMeterComm("GETINFO", "FS10", TmpStr, TmpStr)
            ' Any non-empty GETINFO reply is taken as proof that the meter answered.
            If TmpStr <> "" Then
                JustStarted = False
            End If

            ' Fields 032 to 036 are cut in order, each search starting after the previous field,
            ' so the INFO reply must list them in that sequence; a failure here jumps to LastError
            ' before any label is updated.
            TmpStr = Mid(TmpStr, InStr(TmpStr, "032=") + 4)
            SerialNum = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            TmpStr = Mid(TmpStr, InStr(TmpStr, "033=") + 4)
            COrder = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            TmpStr = Mid(TmpStr, InStr(TmpStr, "034=") + 4)
            PartNum = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            TmpStr = Mid(TmpStr, InStr(TmpStr, "035=") + 4)
            Tag = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            TmpStr = Mid(TmpStr, InStr(TmpStr, "036=") + 4)
            ConvFactor = CSng(Val(Left(TmpStr, InStr(TmpStr, vbCr) - 1)))

            'Get Arbitrary Unit Name
            FlowMeterComm("CUSTUNITS", "FS10", TmpStr, TmpStr)
            CustUnits = TmpStr

            'Get Switch Point
            FlowMeterComm("RELAY_LIMIT", "FS10", TmpStr, TmpStr)
            ' Val reads the leading number and gives 0 for text with none, so a non-numeric reply
            ' becomes 0 instead of raising an error; the two span reads below behave the same way.
            SwitchPt = Val(TmpStr)

            'Get LCD CustMaxFlow (Actually this is FMAX in flow meter)
            FlowMeterComm("CUSTMAXFLOW", "FS10", TmpStr, TmpStr)
            CustMaxFlow = Val(TmpStr)

            'Get Custom Min Flow (Actually this is FMIN in flow meter)
            FlowMeterComm("CUSTMINFLOW", "FS10", TmpStr, TmpStr)
            CustMinFlow = Val(TmpStr)

            'Get LED values
            FlowMeterComm("LEDS", "FS10", TmpStr, TmpStr2)
            ' Tens buckets: below 10 gives 1, 10 to 19 gives 2, and so on up to 90 or more giving
            ' 10; negative readings land in the first bucket. IsNumeric keeps text away from
            ' CShort, and a non-numeric reply leaves LEDs unchanged.
            If IsNumeric(TmpStr2) Then
                If CShort(TmpStr2) < 10 Then
                    LEDs = 1
                ElseIf CShort(TmpStr2) < 20 Then
                    LEDs = 2
                ElseIf CShort(TmpStr2) < 30 Then
                    LEDs = 3
                ElseIf CShort(TmpStr2) < 40 Then
                    LEDs = 4
                ElseIf CShort(TmpStr2) < 50 Then
                    LEDs = 5
                ElseIf CShort(TmpStr2) < 60 Then
                    LEDs = 6
                ElseIf CShort(TmpStr2) < 70 Then
                    LEDs = 7
                ElseIf CShort(TmpStr2) < 80 Then
                    LEDs = 8
                ElseIf CShort(TmpStr2) < 90 Then
                    LEDs = 9
                ElseIf CShort(TmpStr2) >= 90 Then
                    LEDs = 10
                Else
                    LEDs = Math.Ceiling(CDbl(TmpStr2) / 10)
                End If
            End If


            'Linear, Alarm (old firmware) or Frequency
            FlowMeterComm("OUTPUT_CONFIG", "FS10", TmpStr, TmpStr)
            OutputMode = TmpStr

            'Get Active Bank ID
            FlowMeterComm("ACTIVEBANKID", "FS10", TmpStr, TmpStr)
            ActiveBankID = TmpStr

            'Get Active Bank NUM
            FlowMeterComm("ACTIVEBANKNUM", "FS10", TmpStr, TmpStr)
            ' Right(…, 1) keeps only the final character, e.g. "12" gives "2".
            ActiveBankNum = Right(TmpStr, 1)

            'Get Temp units
            FlowMeterComm("TEMP_UNITS", "FS10", TmpStr, TmpStr)
            ' CBool of "0" is False and of "1" is True; a non-numeric final character throws and
            ' sends control to LastError.
            TempUnitsF = CBool(Right(TmpStr, 1))

            'Get Firmware Version
            FlowMeterComm("FIRMWARE", "FS10", TmpStr, TmpStr)
            FirmwVer = TmpStr
            ' Val reads the leading number, so "3.10" gives 3.1 and maps to 0 while "4.02" maps to
            ' 1; text with no leading digits gives 0.
            If Val(FirmwVer) < 4 Then
                MyFirmwVer = 0
            Else
                MyFirmwVer = 1
            End If


            ' Mirrors TempUnitsF onto MainForm.CheckBox1.
            If TempUnitsF = False Then
                MainForm.CheckBox1.Checked = False
            Else
                MainForm.CheckBox1.Checked = True
            End If

            'Get PTG only or mL per minute units

            TmpStr = "95" 'Temperature coefficients not used in PTG version
            ' UNIVERSAL sends "*" plus whatever IO holds, so TmpStr is loaded with the number
            ' first and is then replaced by the parsed reply.
            FlowMeterComm("UNIVERSAL", "FS10", TmpStr, TmpStr)
            ' The comparison is on text, so the reply must match character for character; the same
            ' value printed with other digits or another exponent style would not set PTGonly.
            If TmpStr = "7.153421E-02" Or TmpStr = "-1.262331E+01" Or TmpStr = "2.579344E+00" Then
                PTGonly = True
            Else
                PTGonly = False
            End If

            'Calculate switch point percentage based on mL/min Custom units
            If PTGonly = True Then
                ' Percent of the custom span, floored at 0. Example: SwitchPt 30, CustMinFlow 10,
                ' CustMaxFlow 60 gives 20 / 50 × 100 = 40, shown as 40; a switch point below the
                ' minimum shows 0.
                If ((SwitchPt - CustMinFlow) / (CustMaxFlow - CustMinFlow) * 100) > 0 Then
                    MainForm.Label16.Text = Math.Round(((SwitchPt - CustMinFlow) / (CustMaxFlow - CustMinFlow) * 100), 1)
                Else
                    MainForm.Label16.Text = 0
                End If
            Else
                ' Otherwise the switch point is scaled by ConvFactor, e.g. 2.5 × 4 = 10, which
                ' FormatOut renders as "10.00".
                MainForm.Label16.Text = Format(SwitchPt * ConvFactor, FormatOut(SwitchPt * ConvFactor))
            End If

            'Display all pertinent information
            MainForm.Label6.Text = SerialNum
            MainForm.Label10.Text = ActiveBankNum
            MainForm.Label12.Text = ActiveBankID
            MainForm.Label8.Text = COrder
            MainForm.Label13.Text = FirmwVer
            MainForm.Label21.Text = Tag
        End If

        Exit Sub
LastError:
        ' Reached on any runtime error in this sub. The program ends only when CustMaxFlow or
        ' ConvFactor is still 0; otherwise the sub returns quietly, and every step after the
        ' failing one, label updates included, is skipped.
        If Val(CustMaxFlow) = 0 Then
            MsgBox("The value of the Customer Max Flow is zero." & Chr(13) & "This could be a communication problem." & Chr(13) & "The program will close.", MsgBoxStyle.Critical)
            End
        ElseIf Val(ConvFactor) = 0 Then
            MsgBox("The value of the Conversion Factor is zero." & Chr(13) & "This could be a communication problem." & Chr(13) & "The program will close.", MsgBoxStyle.Critical)
            End
        End If

    End Sub

    ''' <summary>
    ''' Refreshes MainForm: checks the over-range reading, reads the LED level, shows flow (or the
    ''' LED percentage in PTG-only mode) and temperature. There is no error handler, so each
    ''' conversion is guarded by IsNumeric, and a non-numeric flow or temperature reply blanks its
    ''' label.
    ''' </summary>
    Sub UpdateFlow_and_Temp()
        Dim tmpstr As String = ""
        Dim TmpStr2 As String = ""

        If Development = False Then

            'Check for over Range bit flag (# 11)
            tmpstr = "236"
            ' The number goes into tmpstr before the call because UNIVERSAL sends "*" followed by
            ' IO.
            FlowMeterComm("UNIVERSAL", "FS10", tmpstr, tmpstr)
            If IsNumeric(tmpstr) Then
                ' Only an exact value of 2047 sets the flag; every other numeric reply clears it.
                If CDbl(tmpstr) = 2047 Then 'Turn on LED display
                    AllLEDsFlashing = True
                Else
                    AllLEDsFlashing = False
                End If
            End If

            'Get LED values
            FlowMeterComm("LEDS", "FS10", tmpstr, TmpStr2)

            ' Same tens buckets as in GetMainFormParam: a reading below 10 gives 1 LED and 90 or
            ' more gives 10.
            If IsNumeric(TmpStr2) Then
                If CShort(TmpStr2) < 10 Then
                    LEDs = 1
                ElseIf CShort(TmpStr2) < 20 Then
                    LEDs = 2
                ElseIf CShort(TmpStr2) < 30 Then
                    LEDs = 3
                ElseIf CShort(TmpStr2) < 40 Then
                    LEDs = 4
                ElseIf CShort(TmpStr2) < 50 Then
                    LEDs = 5
                ElseIf CShort(TmpStr2) < 60 Then
                    LEDs = 6
                ElseIf CShort(TmpStr2) < 70 Then
                    LEDs = 7
                ElseIf CShort(TmpStr2) < 80 Then
                    LEDs = 8
                ElseIf CShort(TmpStr2) < 90 Then
                    LEDs = 9
                ElseIf CShort(TmpStr2) >= 90 Then
                    LEDs = 10
                Else
                    LEDs = Math.Ceiling(CDbl(TmpStr2) / 10)
                    MainForm.Label3.Text = "Err" 'If out of manitude range display Err
                End If
                ' In PTG-only mode the LED reading itself, rounded by CInt, becomes the main value
                ' and both unit labels read "%"; the flow read below is then skipped.
                If PTGonly = True Then
                    MainForm.Label3.Text = CInt(TmpStr2).ToString
                    MainForm.Label17.Text = "%"
                    MainForm.Label19.Text = "%"
                End If
            End If
            ' Flow in customer units from *233, formatted by FormatOut; both unit labels take
            ' CustUnits.
            If PTGonly = False Then
                'Get Flow based on customer calibration
                FlowMeterComm("FLOW", "FS10", tmpstr, tmpstr)
                If IsNumeric(tmpstr) Then
                    tmpstr = Format(Val(tmpstr), FormatOut(Val(tmpstr)))
                    MainForm.Label3.Text = tmpstr
                Else
                    MainForm.Label3.Text = ""
                End If
                MainForm.Label17.Text = CustUnits
                MainForm.Label19.Text = CustUnits
            End If

            'Display Temperature
            FlowMeterComm("TEMPERATURE", "FS10", tmpstr, tmpstr)
            If IsNumeric(tmpstr) Then
                ' Stores the formatted reading in the module-level Temperature, e.g. 23.46 becomes
                ' "23.5" through TempFormatOut.
                Temperature = Format(Val(tmpstr), TempFormatOut(Val(tmpstr)))
                MainForm.Label4.Text = Temperature
            Else
                MainForm.Label4.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends *RCFG 0 and copies twenty fields, keys 089 to 108, onto CalParamForm labels. Fields
    ''' 089 to 094 and the coefficients 105 to 108 go through Val and FormatOut; 095 to 104 are
    ''' shown as the meter sent them.
    ''' </summary>
    Sub GetCalParameters()
        Dim tmpstr As String = ""
        Dim ISFullFlowVoltThsPnt, ISFullFlowFreqInBank, ISMidFlowVoltThsPnt, ISMidFlowFreqInBank As String
        Dim ISZeroFlowVoltThsPnt, ISZeroFlowFreqInBank, ISActiveBankNum, ISCalProceedureNum, LinearOutput4mA As String
        Dim LinearOutput20mA, MinFlow, MaxFlow, RangeMode, TempUnit, CoefA, CoefB, CoefC, CoefD As String
        Dim SlaveAddress, SerialNumber As String

        If Development = False Then

            ''GET CALPARAMETERS:Reads :
            ''-Command GET CALPARAMETERS: Writes: 

            FlowMeterComm("CALPARAMETERS", "FS10", tmpstr, tmpstr)

            ' tmpstr and TmpStr name the same local, since Visual Basic names are not
            ' case-sensitive. Keys must appear in ascending order because each search runs on the
            ' remainder after the last field; a field with no trailing carriage return throws in
            ' Left, and with no handler here the exception reaches the caller.
            TmpStr = Mid(TmpStr, InStr(TmpStr, "089=") + 4)
            SerialNumber = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            ' Passing the serial number through Val and FormatOut turns it into a formatted
            ' number, e.g. text "00123" becomes "123.0".
            SerialNumber = Format(Val(SerialNumber), FormatOut(Val(SerialNumber)))
            CalParamForm.Label32.Text = SerialNumber


            TmpStr = Mid(TmpStr, InStr(TmpStr, "090=") + 4)
            SlaveAddress = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            SlaveAddress = Format(Val(SlaveAddress), FormatOut(Val(SlaveAddress)))
            CalParamForm.Label39.Text = SlaveAddress


            TmpStr = Mid(TmpStr, InStr(TmpStr, "091=") + 4)
            ISFullFlowVoltThsPnt = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            ISFullFlowVoltThsPnt = Format(Val(ISFullFlowVoltThsPnt), FormatOut(Val(ISFullFlowVoltThsPnt)))
            CalParamForm.Label40.Text = ISFullFlowVoltThsPnt


            TmpStr = Mid(TmpStr, InStr(TmpStr, "092=") + 4)
            ISFullFlowFreqInBank = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            ISFullFlowFreqInBank = Format(Val(ISFullFlowFreqInBank), FormatOut(Val(ISFullFlowFreqInBank)))
            CalParamForm.Label33.Text = ISFullFlowFreqInBank


            TmpStr = Mid(TmpStr, InStr(TmpStr, "093=") + 4)
            ISMidFlowVoltThsPnt = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            ISMidFlowVoltThsPnt = Format(Val(ISMidFlowVoltThsPnt), FormatOut(Val(ISMidFlowVoltThsPnt)))
            CalParamForm.Label34.Text = ISMidFlowVoltThsPnt


            TmpStr = Mid(TmpStr, InStr(TmpStr, "094=") + 4)
            ISMidFlowFreqInBank = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            ISMidFlowFreqInBank = Format(Val(ISMidFlowFreqInBank), FormatOut(Val(ISMidFlowFreqInBank)))
            CalParamForm.Label31.Text = ISMidFlowFreqInBank

            ' From here through field 104 the raw reply text is shown unformatted.
            TmpStr = Mid(TmpStr, InStr(TmpStr, "095=") + 4)
            ISZeroFlowVoltThsPnt = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CalParamForm.Label21.Text = ISZeroFlowVoltThsPnt

            TmpStr = Mid(TmpStr, InStr(TmpStr, "096=") + 4)
            ISZeroFlowFreqInBank = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CalParamForm.Label22.Text = ISZeroFlowFreqInBank

            TmpStr = Mid(TmpStr, InStr(TmpStr, "097=") + 4)
            ISActiveBankNum = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CalParamForm.Label23.Text = ISActiveBankNum

            TmpStr = Mid(TmpStr, InStr(TmpStr, "098=") + 4)
            ISCalProceedureNum = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CalParamForm.Label24.Text = ISCalProceedureNum

            TmpStr = Mid(TmpStr, InStr(TmpStr, "099=") + 4)
            LinearOutput4mA = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CalParamForm.Label25.Text = LinearOutput4mA

            TmpStr = Mid(TmpStr, InStr(TmpStr, "100=") + 4)
            LinearOutput20mA = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CalParamForm.Label26.Text = LinearOutput20mA

            TmpStr = Mid(TmpStr, InStr(TmpStr, "101=") + 4)
            MinFlow = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CalParamForm.Label27.Text = MinFlow

            TmpStr = Mid(TmpStr, InStr(TmpStr, "102=") + 4)
            MaxFlow = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CalParamForm.Label28.Text = MaxFlow

            TmpStr = Mid(TmpStr, InStr(TmpStr, "103=") + 4)
            RangeMode = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CalParamForm.Label29.Text = RangeMode

            TmpStr = Mid(TmpStr, InStr(TmpStr, "104=") + 4)
            TempUnit = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CalParamForm.Label30.Text = TempUnit

            TmpStr = Mid(TmpStr, InStr(TmpStr, "105=") + 4)
            CoefA = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CoefA = Format(Val(CoefA), FormatOut(Val(CoefA)))
            CalParamForm.Label35.Text = CoefA

            TmpStr = Mid(TmpStr, InStr(TmpStr, "106=") + 4)
            CoefB = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CoefB = Format(Val(CoefB), FormatOut(Val(CoefB)))
            CalParamForm.Label36.Text = CoefB

            TmpStr = Mid(TmpStr, InStr(TmpStr, "107=") + 4)
            CoefC = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CoefC = Format(Val(CoefC), FormatOut(Val(CoefC)))
            CalParamForm.Label37.Text = CoefC

            TmpStr = Mid(TmpStr, InStr(TmpStr, "108=") + 4)
            CoefD = Left(TmpStr, InStr(TmpStr, vbCr) - 1)
            CoefD = Format(Val(CoefD), FormatOut(Val(CoefD)))
            CalParamForm.Label38.Text = CoefD

        End If  'Development
    End Sub

    ''' <summary>
    ''' Refreshes the four range fields from *105, *106, *107 and *108. Unlike the other readers it
    ''' does not check the Development flag, and Val turns any non-numeric reply into 0.
    ''' </summary>
    Sub LoadFlowRange()
        Dim TmpStr As String = ""

        'Get current calibrated min flow (includes CalDelta if calibrated)
        FlowMeterComm("CALMINFLOW", "FS10", TmpStr, TmpStr)
        CalMinFlow = Val(TmpStr)

        'Get current calibrated max flow (includes CalDelta if calibrated)
        FlowMeterComm("CALMAXFLOW", "FS10", TmpStr, TmpStr)
        CalMaxFlow = Val(TmpStr)

        'Get current calibrated MinFlow (includes CalDelta if calibrated)
        FlowMeterComm("CUSTMINFLOW", "FS10", TmpStr, TmpStr)
        CustMinFlow = Val(TmpStr)

        'Get current calibrated MaxFlow (includes CalDelta if calibrated)
        FlowMeterComm("CUSTMAXFLOW", "FS10", TmpStr, TmpStr)
        CustMaxFlow = Val(TmpStr)


    End Sub

    ''' <summary>
    ''' OnOff 1 opens SerialPort1 if it is closed and ends the program on any of the three caught
    ''' open failures; OnOff 0 closes it if open and resets FlowMeter.DataType. Any other value does
    ''' nothing.
    ''' </summary>
    Sub SerialCommOnOff(ByVal OnOff As Short)

        If OnOff = 1 Then
            If Not MainForm.SerialPort1.IsOpen Then
                Try
                    MainForm.SerialPort1.Open()
                Catch ex As UnauthorizedAccessException
                    MessageBox.Show(ex.Message)
                    MessageBox.Show("Serial port " & MainForm.SerialPort1.PortName & " may be in use by another application", "Serial Port Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                Catch ex As InvalidOperationException
                    MessageBox.Show(ex.Message)
                    End
                Catch ex As System.IO.IOException
                    ' Timer1 is stopped before the message boxes, as FlowMeterComm also does
                    ' before its failure prompt, and End then terminates the program.
                    MainForm.Timer1.Stop()
                    MessageBox.Show(ex.Message)
                    MessageBox.Show("The connection to the computer may be lost.")
                    End
                End Try
            End If
        ElseIf OnOff = 0 Then
            If MainForm.SerialPort1.IsOpen Then
                MainForm.SerialPort1.Close()
            End If
            ' Clearing DataType marks no exchange in progress; FlowMeterComm's retry path closes
            ' the port through here, so a reopened port starts from 0.
            FlowMeter.DataType = 0
        End If

    End Sub

    ''' <summary>
    ''' Runs one named action against the meter: picks the command text, sends it through Stalk,
    ''' retries on timeout, then writes the result into IO and IO2. IO is both input and output: for
    ''' writes, SAVE TO and UNIVERSAL it holds the value or number to send, and on success it is
    ''' overwritten with the parsed reply. ReadWrite must be exactly "READ" for a read; any other
    ''' text selects the write form where one exists.
    ''' </summary>
    Sub FlowMeterComm(ByVal ThisAction As String, ByVal UnitType As String, ByRef IO As String, ByRef IO2 As String, Optional ByVal CmdLineArgument As String = "", Optional ByVal ReadWrite As String = "READ")
        '1. All reads/writes occur here; therefore, all compatability is configured here.

        Dim ret As Integer 'Return value of message box asking user to cycle power on Flow meter
        Dim TmpStr As String = ""
        Dim Count As Integer = 0
        Dim Var1 As Integer
        Dim Var2 As Integer
        Dim Var3 As Integer


        ' Each pass sends the command once; a pass whose exchange timed out closes and reopens the
        ' port and goes round again.
        Do
            ' Count grows once per timed-out pass, so the prompt appears at the start of the fifth
            ' pass, after four failures. Timer1 is stopped while the box is open.
            If Count > 3 Then
                MainForm.Timer1.Stop()
                ret = MsgBox("Communication failed." & Chr(13) & "Make sure data cable is connected to the computer and to the unit." & Chr(13) & "Plug-in or cycle power as necessary." & Chr(13) & _
                 "Do you want to try again?" & Chr(13) & "If NO is pressed the program will close.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical)

                ' Yes restarts Timer1, zeroes Count and lets this same pass try again; No ends the
                ' program at once.
                If ret = MsgBoxResult.Yes Then
                    MainForm.Timer1.Start()
                    Count = 0
                Else
                    End
                End If

            End If


            ' Action names match regardless of case. Each branch sets DataType to 3 before calling
            ' Stalk so that a timeout in Stalk can lower it to 0. A name with no Case sends
            ' nothing and leaves DataType as it was, which is 0 after any completed call, so that
            ' pass counts as a timeout.
            Select Case UCase(ThisAction)


                Case "SAVE TO"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' IO supplies the text placed after the SAVE keyword.
                            TmpStr = Stalk("*SAVE " & IO & vbCr, ">", 0.5) 'Save to Eprom
                    End Select
                Case "FACTORY_PASSWORD"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' The password command is sent on its own; its reply is parsed like
                            ' any other and returned in IO.
                            TmpStr = Stalk("*PASSWD <FACTORY_PASSWORD>" & vbCr, ">", 0.5)

                    End Select
                Case "FIELD_PASSWORD"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*PASSWD <FIELD_PASSWORD>" & vbCr, ">", 0.5)
                    End Select
                Case "EXIT_PASSWORD"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*EXIT" & vbCr, ">", 0.5)
                    End Select
                Case "ACTIVEBANKID"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' Read and write share one command number; the write form appends "="
                            ' and IO, e.g. IO "2" sends *81=2.
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*81" & vbCr, ">", 0.5) 'Get active bank
                            Else
                                TmpStr = Stalk("*81=" & IO & vbCr, ">", 0.5) 'Set active bank
                            End If
                    End Select
                Case "ACTIVEBANKNUM"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*80" & vbCr, ">", 0.5) 'Get active bank
                    End Select
                Case "LEDS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*235" & vbCr, ">", 0.5) 'Get LED value
                    End Select
                Case "CALPARAMETERS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' The larger replies (RCFG, INFO, MEAS, the first FIRMWARE case) get
                            ' 1.5 or 1.75 seconds of MaxWaitTime instead of 0.5, on top of the
                            ' fixed pause Stalk adds for RCFG, MEAS and INFO.
                            TmpStr = Stalk("*RCFG 0" & vbCr, ">", 1.5) 'Get calibration parameters
                    End Select
                Case "CALMINFLOW"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*105" & vbCr, ">", 0.5) 'Get CalMinFlow.
                            Else
                                TmpStr = Stalk("*105=" & IO & vbCr, ">", 0.5) 'Set CalMinFlow
                            End If
                    End Select
                Case "CALMAXFLOW"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*106" & vbCr, ">", 0.5) 'Get CalMaxFlow.
                            Else
                                TmpStr = Stalk("*106=" & IO & vbCr, ">", 0.5) 'Set CalMaxFlow
                            End If
                    End Select
                Case "TEMP_UNITS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*49" & vbCr, ">", 0.5) 'Get Temperature Units
                            Else
                                TmpStr = Stalk("*49=" & IO & vbCr, ">", 0.5) 'Set Temperature Units
                            End If
                    End Select
                Case "CONVERSFACTOR"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*36" & vbCr, ">", 0.5) 'Get conversion factor
                            Else
                                TmpStr = Stalk("*36=" & IO & vbCr, ">", 0.5) 'Set conversion factor
                            End If
                    End Select
                Case "DIMENSIONS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*38" & vbCr, ">", 0.5) 'Get Dimensions and Custom Conversion Factor
                            Else
                                TmpStr = Stalk("*38=" & IO & vbCr, ">", 0.5) 'Set Dimensions and Custom Conversion Factor
                            End If
                    End Select
                Case "CUSTMINFLOW"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*107" & vbCr, ">", 0.5) 'Get CustMinFlow.
                            Else
                                TmpStr = Stalk("*107=" & IO & vbCr, ">", 0.5) 'Set CustMinFlow
                            End If
                    End Select
                Case "CUSTMAXFLOW"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*108" & vbCr, ">", 0.5) 'Get CustMaxFlow.
                            Else
                                TmpStr = Stalk("*108=" & IO & vbCr, ">", 0.5) 'Set CustMaxFlow
                            End If
                    End Select
                Case "CUSTUNITS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*37" & vbCr, ">", 0.5) 'Get CustomerUnits.
                            Else
                                TmpStr = Stalk("*37=" & IO & vbCr, ">", 0.5) 'Set CustomerUnits
                            End If
                    End Select
                Case "CUSTMINTEMP"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*126" & vbCr, ">", 0.5) 'Get CustMinTemp
                            Else
                                TmpStr = Stalk("*126=" & IO & vbCr, ">", 0.5) 'Set CustMinTemp
                            End If
                    End Select
                Case "CUSTMAXTEMP"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*127" & vbCr, ">", 0.5) 'Get CustMaxTemp
                            Else
                                TmpStr = Stalk("*127=" & IO & vbCr, ">", 0.5) 'Set CustMaxTemp
                            End If
                    End Select
                Case "GETINFO" 'Serial number, Cs order, part number, tag, conversion factor at a minimum
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*INFO" & vbCr, ">", 1.5)
                    End Select
                Case "GET_NORMALZ_PARAMETERS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' Four replies are joined into one string. Stalk only ever lowers
                            ' DataType, so a timeout on any of the four leaves it at 0 and the
                            ' whole group is sent again.
                            TmpStr = Stalk("*85" & vbCr, ">", 0.5)
                            TmpStr = TmpStr & Stalk("*86" & vbCr, ">", 0.5)
                            TmpStr = TmpStr & Stalk("*87" & vbCr, ">", 0.5)
                            TmpStr = TmpStr & Stalk("*88" & vbCr, ">", 0.5)
                    End Select
                Case "FIRMWARE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*2" & vbCr, ">", 1.5) 'Get Firmware Verison
                    End Select
                Case "KFACTOR1"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*122" & vbCr, ">", 0.5) 'Minimum kfactor
                            Else
                                ' A write is wrapped in the password command and EXIT; TmpStr
                                ' keeps only the last reply, so the value parsed into IO comes
                                ' from EXIT's reply, and a timeout on any of the three repeats all
                                ' three.
                                TmpStr = Stalk("*PASSWD <FIELD_PASSWORD>" & vbCr, ">", 0.5)
                                TmpStr = Stalk("*122=" & IO & vbCr, ">", 0.5) 'Set kfactor
                                TmpStr = Stalk("*EXIT" & vbCr, ">", 0.5)
                            End If
                    End Select
                Case "KFACTOR2"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*123" & vbCr, ">", 0.5)  'default kfactor
                            Else
                                TmpStr = Stalk("*PASSWD <FIELD_PASSWORD>" & vbCr, ">", 0.5)
                                TmpStr = Stalk("*123=" & IO & vbCr, ">", 0.5) 'Set kfactor
                                TmpStr = Stalk("*EXIT" & vbCr, ">", 0.5)
                            End If
                    End Select
                Case "KFACTOR3"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*124" & vbCr, ">", 0.5) 'default kfactor
                            Else
                                TmpStr = Stalk("*PASSWD <FIELD_PASSWORD>" & vbCr, ">", 0.5)
                                TmpStr = Stalk("*124=" & IO & vbCr, ">", 0.5) 'Set kfactor
                                TmpStr = Stalk("*EXIT" & vbCr, ">", 0.5)
                            End If
                    End Select
                Case "KFACTOR4"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*125" & vbCr, ">", 0.5) 'maximum kfactor
                            Else
                                TmpStr = Stalk("*PASSWD <FIELD_PASSWORD>" & vbCr, ">", 0.5)
                                TmpStr = Stalk("*125=" & IO & vbCr, ">", 0.5) 'Set kfactor
                                TmpStr = Stalk("*EXIT" & vbCr, ">", 0.5)
                            End If
                    End Select
                Case "MEAS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*MEAS" & vbCr, ">", 1.75)
                    End Select

                Case "DR_NORM_SLOPE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*85" & vbCr, ">", 0.5) 'Get DR norm slope
                            Else
                                TmpStr = Stalk("*85=" & IO & vbCr, ">", 0.5) 'Set DR norm slope
                            End If
                    End Select
                Case "DR_NORM_OFFSET"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*86" & vbCr, ">", 0.5) 'Get DR norm offset
                            Else
                                TmpStr = Stalk("*86=" & IO & vbCr, ">", 0.5) 'Set DR norm offset
                            End If
                    End Select

                Case "REF_NORM_SLOPE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*87" & vbCr, ">", 0.5) 'Get REF norm slope
                            Else
                                TmpStr = Stalk("*87=" & IO & vbCr, ">", 0.5) 'Set REF norm slope
                            End If
                    End Select
                Case "REF_NORM_OFFSET"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*88" & vbCr, ">", 0.5) 'Get REF norm offset
                            Else
                                TmpStr = Stalk("*88=" & IO & vbCr, ">", 0.5) 'Set REF norm offset
                            End If
                    End Select

                Case "RAW_DR"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*223" & vbCr, ">", 0.5) 'Get raw DR
                    End Select
                Case "RAW_REF"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*224" & vbCr, ">", 0.5) 'Get raw REF
                    End Select
                Case "DR"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*227" & vbCr, ">", 0.5) 'Get DR
                    End Select
                Case "REF"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*228" & vbCr, ">", 0.5) 'Get REF
                    End Select
                Case "FLOW"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*233" & vbCr, ">", 0.5) 'Get flow
                    End Select
                Case "FLOWFPS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*232" & vbCr, ">", 0.5) 'Get flow
                    End Select
                Case "TEMPERATURE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*238" & vbCr, ">", 0.5) 'Get temperature
                    End Select
                Case "RELAY_LIMIT"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*112" & vbCr, ">", 0.5) 'Get RelayThreshPer
                            Else
                                TmpStr = Stalk("*112=" & IO & vbCr, ">", 0.5) 'Set RelayThreshPer
                            End If
                    End Select
                Case "RELAY_POLAR"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*115" & vbCr, ">", 0.5) 'Get RelayPolarity
                            Else
                                TmpStr = Stalk("*115=" & IO & vbCr, ">", 0.5) 'Set RelayPolarity
                            End If
                    End Select
                Case "RELAY_HYSTERESIS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*113" & vbCr, ">", 0.5) 'Get RelayHysteresis
                            Else
                                TmpStr = Stalk("*113=" & IO & vbCr, ">", 0.5) 'Set RelayHysteresis
                            End If
                    End Select
                Case "RELAY_HYSTERESIS_EFFECT"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*114" & vbCr, ">", 0.5) 'Get RelayHysteresisEffect
                            Else
                                TmpStr = Stalk("*114=" & IO & vbCr, ">", 0.5) 'Set RelayHysteresisEffect
                            End If
                    End Select
                Case "RELAY_TURN_ON_DELAY"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*116" & vbCr, ">", 0.5) 'Get relay_turn_on_delay
                            Else
                                TmpStr = Stalk("*116=" & IO & vbCr, ">", 0.5) 'Set relay_turn_on_delay
                            End If
                    End Select
                Case "RELAY_TURN_OFF_DELAY"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*117" & vbCr, ">", 0.5) 'Get relay_turn_off_delay
                            Else
                                TmpStr = Stalk("*117=" & IO & vbCr, ">", 0.5) 'Set relay_turn_off_delay
                            End If
                    End Select
                Case "MAX_HYSTERESIS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*120" & vbCr, ">", 0.5) 'Get max_hysteresis
                            Else
                                TmpStr = Stalk("*120=" & IO & vbCr, ">", 0.5) 'Set max_hysteresis
                            End If
                    End Select
                Case "MAX_DELAY"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*121" & vbCr, ">", 0.5) 'Get max_delay
                            Else
                                TmpStr = Stalk("*121=" & IO & vbCr, ">", 0.5) 'Set max_dealy
                            End If
                    End Select
                Case "FILTER"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*119" & vbCr, ">", 0.5) 'Get filter setting
                            Else
                                TmpStr = Stalk("*119=" & IO & vbCr, ">", 0.5) 'Set filter setting
                            End If
                    End Select
                Case "FIRMWARE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*2" & vbCr, ">", 0.5) 'Get firmware version
                    End Select
                Case "SERIALNUMBER"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*32" & vbCr, ">", 0.5) 'Get serial number
                    End Select
                Case "CUSTOMERORDER"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*33" & vbCr, ">", 0.5) 'Get customer order
                    End Select
                Case "MODEL"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*34" & vbCr, ">", 0.5) 'Get part number
                    End Select
                Case "OUTPUT_CONFIG"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*10" & vbCr, ">", 0.5) 'Get analog output mode
                            Else
                                TmpStr = Stalk("*10=" & IO & vbCr, ">", 0.5) 'Set analog output mode
                            End If
                    End Select
                Case "TAG"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            TmpStr = Stalk("*35" & vbCr, ">", 0.5) 'Get Tag
                    End Select
                Case "RANGE_MODE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*118" & vbCr, ">", 0.5) 'Get range mode  (overwrites calmax and calmin)
                            Else
                                TmpStr = Stalk("*118=" & IO & vbCr, ">", 0.5) 'Set range mode
                            End If
                    End Select
                Case "BUTTON_TIMEOUT" '#29
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*14" & vbCr, ">", 0.5) 'Reads minutes that number of minutes enabled before timing out (CID #29)
                            Else
                                TmpStr = Stalk("*14=" & IO & vbCr, ">", 0.5) 'sets number of minutes enabled before timing out
                            End If
                    End Select
                Case "UI_ENABLE" 'Reads: Button timeout minutes and flag for enabling buttons
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*12" & vbCr, ">", 0.5) 'Reads minutes that buttons on then times out (Flag #8)
                            Else
                                TmpStr = Stalk("*12=" & IO & vbCr, ">", 0.5) 'sets minutes before button timeout
                            End If
                    End Select
                Case "MAXFREQ"    'Max frequency for frequency or alarm mode (#60) and KEYS, BUTTONS AND MORE UI
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*11" & vbCr, ">", 0.5) 'maximum frequency output
                            Else
                                TmpStr = Stalk("*11=" & IO & vbCr, ">", 0.5) 'sets maximum
                            End If
                    End Select
                Case "SET4-20COUNTS"    'User calibrates 4 and 20 mA functions
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then
                                TmpStr = Stalk("*109" & vbCr, ">", 0.5) 'Reads out of cal (flag) bit#1
                            Else
                                TmpStr = Stalk("*109=" & IO & vbCr, ">", 0.5) 'Write out of cal
                            End If
                    End Select

                Case "UNIVERSAL"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' IO holds the parameter number, e.g. "236" sends *236.
                            TmpStr = Stalk("*" & IO & vbCr, ">", 0.5) 'Reads any universal number

                    End Select
                Case "CLOSE"
                    ' Closing is not an exchange, so it returns at once instead of entering the retry below.
                    Call SerialCommOnOff(0)
                    Exit Sub
            End Select
            ' DataType 0 here means Stalk timed out or no branch ran: the port is closed, which
            ' also clears DataType, then reopened, and the same action is tried again.
            If FlowMeter.DataType = 0 Then
                Call SerialCommOnOff(0)
                Count = Count + 1
                Call SerialCommOnOff(1)
            End If
            If FlowMeter.DataType <> 0 Then
                Exit Do
            End If
        Loop

        ' Only a finished exchange reaches here with DataType 3; the flag is cleared at the end so
        ' the next call starts from 0.
        If FlowMeter.DataType = 3 Then
            ' This test compares ThisAction exactly, unlike the Select above, so these four names
            ' must be passed in upper case to get the whole reply back; a lower-case "meas" still
            ' sends *MEAS but is parsed by the rules below.
            If ThisAction = "MEAS" Or ThisAction = "CALPARAMETERS" Or ThisAction = "GETINFO" Or ThisAction = "GET_NORMALZ_PARAMETERS" Then 'Return Entire String
                IO = TmpStr
                IO2 = IO
            ElseIf InStr(TmpStr, "=") > 0 Then 'This returns what is between the '=' and the '<cr>' in the flowmeter response.
                Var1 = InStr(TmpStr, "=")
                TmpStr = Mid(TmpStr, Var1 + 1)
                Var2 = InStr(TmpStr, vbCr)
                IO = Left(TmpStr, Var2 - 1)
                IO2 = IO
            Else
                ' Without "=", the value runs from after the first ">" to three characters past
                ' the first "E", which fits exponent notation: "1.5E+01" followed by more text
                ' gives "1.5E+01". With no "E" only the first three characters are kept.
                Var1 = InStr(TmpStr, ">")
                TmpStr = Mid(TmpStr, Var1 + 1)
                Var3 = InStr(TmpStr, "E")
                IO = Left(TmpStr, Var3 + 3)
                IO2 = IO
            End If

            FlowMeter.DataType = 0
        End If

    End Sub

    ''' <summary>
    ''' Sends one command and gathers the reply until the REPLY text appears or MaxWaitTime seconds
    ''' pass. It first drains bytes already waiting, writes Send, pauses a fixed time chosen by the
    ''' command, then polls the port. On timeout it sets FlowMeter.DataType to 0, which
    ''' FlowMeterComm treats as a failed exchange. The return value is everything received, prompt
    ''' included.
    ''' </summary>
    Function Stalk(ByVal Send As String, ByVal REPLY As String, ByVal MaxWaitTime As Double, Optional ByVal DelayTime As Double = 0) As String
        Dim Discardptr As Integer
        Dim DiscardBuffer As Integer
        Dim BytesRead As Integer
        Dim COMBuffer(999) As Char
        Dim COMBufferStr As String

        ' Whatever is already waiting is read and then dropped when COMBufferStr is reset after
        ' the write, so stale bytes do not mix into this reply. Discardptr is never assigned, so
        ' reads start at index 0 of the 1000-character buffer.
        DiscardBuffer = MainForm.SerialPort1.BytesToRead()
        BytesRead = MainForm.SerialPort1.Read(COMBuffer, Discardptr, DiscardBuffer)

        COMBufferStr = Format(COMBuffer, "")

        MainForm.SerialPort1.Write(Send) 'Send command to Flow meter

        COMBufferStr = ""
        ' Fixed pause before reading: 0.9 s for *RCFG 0, 0.4 s for *MEAS, 0.5 s for *INFO and 0.1
        ' s otherwise. The timeout clock starts only after it, so *INFO can take up to 0.5 + 1.5 =
        ' 2 seconds before failing.
        If UCase(Send) = "*RCFG 0" & vbCr Then
            Wait(0.9)
        ElseIf UCase(Send) = "*MEAS" & vbCr Then
            Wait(0.4)
        ElseIf UCase(Send) = "*INFO" & vbCr Then
            Wait(0.5)
        Else
            Wait(0.1)
        End If

        Dim start_time As Double
        ' Timer is seconds since midnight; elapsed time is its difference from start_time,
        ' which moves back a day when Timer wraps at midnight, as in Wait.
        start_time = Microsoft.VisualBasic.Timer

        ' Stops as soon as the prompt text appears anywhere in the text gathered so far; with ">"
        ' that is the first ">" received.
        Do Until InStr(COMBufferStr, REPLY) > 0
            DiscardBuffer = MainForm.SerialPort1.BytesToRead()
            BytesRead = MainForm.SerialPort1.Read(COMBuffer, Discardptr, DiscardBuffer)
            ' Only the first BytesRead characters are new from this read; later slots hold
            ' leftovers from earlier reads.
            COMBufferStr = COMBufferStr & Microsoft.VisualBasic.Left(Format(COMBuffer, ""), BytesRead)

            Stalk = COMBufferStr

            If Microsoft.VisualBasic.Timer < start_time Then start_time = start_time - 86400#
            ' Example: with MaxWaitTime 0.5 and start_time 100.0, the loop gives up on the first
            ' pass after Timer passes 100.5.
            If Microsoft.VisualBasic.Timer - start_time > MaxWaitTime Then
                ' Every call in FlowMeterComm passes ">" as REPLY, so a timeout there always
                ' clears DataType; only the two bracketed markers would leave it unchanged.
                If UCase(REPLY) <> "(GET INCOMING)" And UCase(REPLY) <> "(GET CALPARAMS)" Then
                    FlowMeter.DataType = 0
                End If
                Debug.Print(COMBufferStr)

                Exit Do
            End If

            Debug.Print(COMBufferStr)

        Loop

        ' The optional trailing pause runs only when the exchange did not time out; no call in
        ' this module passes DelayTime, so it stays 0 here.
        If DelayTime > 0 And FlowMeter.DataType <> 0 Then
            Wait(DelayTime)
        End If

        Stalk = COMBufferStr
    End Function

    ''' <summary>
    ''' Busy-waits for wait_time seconds by polling Timer without sleeping, which blocks the calling
    ''' thread and keeps a CPU core busy for the whole pause.
    ''' </summary>
    Sub Wait(ByVal wait_time As Double)
        Dim start_time As Double
        Dim end_time As Double
        start_time = Microsoft.VisualBasic.Timer
        Do
            end_time = Microsoft.VisualBasic.Timer
            ' Timer restarts at 0 at midnight; moving start_time back 86400 seconds keeps the
            ' difference right. Example: start 86399.9, wait 0.5 and Timer now 0.2 gives start
            ' -0.1, so the loop ends once Timer reaches 0.4.
            If end_time < start_time Then
                start_time = start_time - 86400#
            End If

        Loop Until end_time >= wait_time + start_time

    End Sub

    ''' <summary>
    ''' Picks a format string from the magnitude so small readings keep more decimals and large ones
    ''' fewer. Examples: 0.00042 uses "0.00000" and prints "0.00042"; 3.14159 uses "#0.000" and
    ''' prints "3.142"; 12345.6 uses "########" and prints "12346". Numin is only read, never
    ''' changed.
    ''' </summary>
    Function FormatOut(ByRef Numin As Double) As String
        'Different ranges need to be displayed with different # of significant figures

        Dim absvalue As Double

        ''Takes a double as input and determines output format.
        absvalue = Math.Abs(Numin)
        ' Math.Abs makes the bands symmetric, so -0.05 gets the same "0.000" pattern as 0.05 and
        ' prints "-0.050".
        If absvalue < 1.0E-03 Then
            FormatOut = "0.00000"
        ElseIf absvalue < 1.0E-02 Then
            FormatOut = "0.0000"
        ElseIf absvalue < 0.1 Then
            FormatOut = "0.000"
        ElseIf absvalue < 1 Then
            FormatOut = "#0.000"
        ElseIf absvalue < 10 Then
            FormatOut = "#0.000"
        ElseIf absvalue < 100 Then
            FormatOut = "##0.00"
        ElseIf absvalue < 1.0E+03 Then
            ' Example: 500.26 falls here and prints "500.3"; 5000.7 in the next band prints
            ' "5001".
            FormatOut = "####0.0"
        ElseIf absvalue < 1.0E+04 Then
            FormatOut = "####0"
        Else
            FormatOut = "########"
        End If


    End Function

    ''' <summary>
    ''' Formats Kfactors with eight significant digits in every band below 1E+08, padding the
    ''' integer part with leading zeros only as far as each band needs: 5.5 gives "5.5000000", 42.1
    ''' gives "42.100000" and 1234.5678 gives "1234.5678".
    ''' </summary>
    Function KfactFormatOut(ByRef Numin As Double) As String
        'This function formats the Kfactors

        Dim absvalue As Double

        ''Takes a double as input and determines output format.
        absvalue = Math.Abs(Numin)
        If absvalue < 1.0E+01 Then
            KfactFormatOut = "0.0000000"
        ElseIf absvalue < 1.0E+02 Then
            KfactFormatOut = "00.000000"
        ElseIf absvalue < 1.0E+03 Then
            KfactFormatOut = "000.00000"
        ElseIf absvalue < 1.0E+04 Then
            KfactFormatOut = "0000.0000"
        ElseIf absvalue < 1.0E+05 Then
            KfactFormatOut = "00000.000"
        ElseIf absvalue < 1.0E+06 Then
            KfactFormatOut = "000000.00"
        ElseIf absvalue < 1.0E+07 Then
            KfactFormatOut = "0000000.0"
        ElseIf absvalue < 1.0E+08 Then
            KfactFormatOut = "00000000"
        Else
            ' From 1E+08 upward an exponent pattern keeps seven integer digits, so 123456789
            ' prints as "1234568E+02".
            KfactFormatOut = "0000000E+00" 'This is G13.7
        End If


    End Function

    ''' <summary>
    ''' Temperature bands: below 1 gives two decimals ("0.50" for 0.5), below 10 also two ("5.68"
    ''' for 5.678), below 1000 one decimal ("23.5" for 23.46), and 1000 or more no decimals
    ''' ("1500").
    ''' </summary>
    Function TempFormatOut(ByRef Numin As Double) As String
        'Different ranges need to be displayed with different # of significant figures
        'This function formats the Temperature

        Dim absvalue As Double

        ''Takes a double as input and determines output format.
        absvalue = Math.Abs(Numin)
        If absvalue < 1.0E+00 Then
            TempFormatOut = "#0.00"
        ElseIf absvalue < 1.0E+01 Then
            TempFormatOut = "##0.00"
        ElseIf absvalue < 1.0E+03 Then
            TempFormatOut = "####0.0"
        Else
            TempFormatOut = "########"
        End If

    End Function


End Module
End Namespace
