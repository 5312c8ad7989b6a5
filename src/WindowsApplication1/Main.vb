' Holds the shared state and serial-port routines that read settings and live measurements from a
' connected meter and show them on the program's forms. FlowMeterComm maps each named action to a
' command string and hands it to Stalk. Stalk drains old input, writes the command, then collects
' text until the '>' prompt appears or a timeout passes; FlowMeterComm then parses that text into
' its ByRef IO argument. FlowMeter.DataType is the shared status flag: each action sets it to 3,
' Stalk drops it to 0 on timeout, and FlowMeterComm then reopens the port through SerialCommOnOff
' and retries. The Get and Update subs call FlowMeterComm, cut replies apart by numbered keys,
' store values in the module fields and write them to form labels; UpdateFlow_and_Temp relies on
' ConvFactor, the custom flow range, CustUnits and PTGonly, which GetMainFormParam sets.
Namespace WindowsApplication1
Module Main

    Public Version As String = "1.19"
    ''' <summary>
    ''' Cleared by GetMainFormParam as soon as the GETINFO reply is non-empty.
    ''' </summary>
    Public JustStarted As Boolean
    Public FlowMeter As UnitInfo                ' Defined unit type and Eprom version number. Used by FlowMeterComm.
    ''' <summary>
    ''' GetMainFormParam fills SerialNum, COrder, PartNum, Tag, CustUnits, OutputMode, ActiveBankID,
    ''' ActiveBankNum and FirmwVer from the meter, and UpdateFlow_and_Temp refreshes Temperature on
    ''' each call.
    ''' </summary>
    Public TmpStr, CustUnits, SerialNum, COrder, Tag, PartNum, Temperature, FirmwVer, Norm1, Norm2, Norm3, Norm4, ActiveBankID, ActiveBankNum, OutputMode As String
    ''' <summary>
    ''' Step count derived from the LEDS reply; see the mapping in GetMainFormParam.
    ''' </summary>
    Public LEDs As Integer
    Public CustMaxFlowChanged, SwitchPtChanged, TagChanged, NotFirstTime, TempUnitsF As Boolean
    ''' <summary>
    ''' CustMinFlow, CustMaxFlow and ConvFactor divide and scale the readings shown on MainForm, so
    ''' a range of zero width, as when both limits read 0, makes the percent formulas divide by
    ''' zero.
    ''' </summary>
    Public CustMaxFlow, CustMinFlow, CalMinFlow, CalMaxFlow, SwitchPt, ConvFactor As Single
    Public SwitchPtPerc, FilterValue As Integer
    ''' <summary>
    ''' 0 when the firmware reply reads below 4 through Val, otherwise 1.
    ''' </summary>
    Public MyFirmwVer As Short
    ''' <summary>
    ''' PTGonly switches the flow and switch-point displays to percent of the custom range;
    ''' GetMainFormParam sets it from the UNIVERSAL reply.
    ''' </summary>
    Public PTGonly, TESTING As Boolean
    ''' <summary>
    ''' When True, GetMEASparams, GetMainFormParam, UpdateFlow_and_Temp and GetCalParameters return
    ''' at once without talking to the meter; LoadFlowRange and FlowMeterComm do not check it.
    ''' </summary>
    Public Development As Boolean = False

    ''' <summary>
    ''' Only DataType of this structure is read or written in this module.
    ''' </summary>
    Public Structure UnitInfo
        ''' <summary>
        ''' Exchange status shared by FlowMeterComm and Stalk: 3 while an action's exchange runs or
        ''' after it succeeded, 0 after a timeout, after the port is closed and after every
        ''' completed FlowMeterComm call.
        ''' </summary>
        Public DataType As Integer
        Public Model As String
        Public EpromVersion As String
    End Structure

    ' Calculates the Conversion factor whenever the ID, Units, Height or Shape change
    Function CalculatedConversionFactor() As Single
        ' Both duct branches convert the entered sizes to inches and then to square feet; if
        ' neither duct option is checked Area stays 0 and every volumetric and mass factor comes
        ' out 0, while SFPS and NMPS do not use Area.
        Dim Rad, Area, Base, AreaFactor, Side1, Side2 As Double
        Dim ConvFact As Single
        Dim Units As String
        If (ConvFactorForm.optRoundPipe.Checked = True) Then
            Side1 = Val(ConvFactorForm.txtIDWidth.Text)              ' Calculates the area if the duct is round
            ' 0.03937 inches per millimetre, so 150 mm becomes about 5.91 inches.
            If (ConvFactorForm.optmillimeters.Checked = True) Then Side1 = Side1 * 0.03937 Else Side1 = Side1
            ' Dividing the inch diameter by 24 gives the radius in feet: a 6-inch pipe gives Rad
            ' 0.25 and Area about 0.19635 square feet.
            Rad = Side1 / 24.0
            Area = (Math.Pow(Rad, 2) * Math.PI)
        ElseIf (ConvFactorForm.optSquareDuct.Checked = True) Then                 ' Calculates the area if the duct is square
            Side1 = Val(ConvFactorForm.txtIDWidth.Text)
            Side2 = Val(ConvFactorForm.txtHeight.Text)
            If (ConvFactorForm.optmillimeters.Checked = True) Then
                Side1 = (Side1 * 0.03937)
                Side2 = (Side2 * 0.03937)
            End If
            ' 144 square inches per square foot, so a 12 by 6 inch duct gives Area 0.5.
            Area = Side1 * Side2 / 144.0
        End If

        ' Each control in GroupBox1 is cast to RadioButton, so the group must hold only radio
        ' buttons; the checked button's Text picks the unit, and if none is checked Units stays
        ' Nothing, no case matches and the function returns 0.
        For Each ctl As RadioButton In ConvFactorForm.GroupBox1.Controls
            If ctl.Checked = True Then Units = ctl.Text
        Next

        ' Base and AreaFactor are both fixed at 1, so each factor reduces to a unit constant times
        ' Area times 60 for per-minute units or 3600 for per-hour units.
        Base = 1.0
        AreaFactor = 1.0
        Select Case Units                                   'Calculates the conversion factor according the selected Units and the Area calculated above.
            Case "SFPS"                                     ' Normal Velocity Units
                ConvFact = Base / 1.0
            Case "NMPS"
                ' NMPS is 1 / 3.2808, about 0.3048, and does not depend on Area.
                ConvFact = Base / 3.2808
            Case "GPM"
                ' For the 6-inch pipe, 1 / 0.13368 * (0.19635 * 60) gives a factor of about 88.13.
                ConvFact = Base / 0.13368 * (Area * 60)
            Case "GPH"
                ConvFact = Base / 0.13368 * (Area * 60 * 60)
            Case "CCM"
                ConvFact = Base / 0.00003531 * (Area * 60)
            Case "LPH"
                ConvFact = Base / 0.03532 * (Area * 60 * 60)
            Case "LPM"                                      ' Volumetric units
                ConvFact = Base / 0.03532 * (Area * 60)
            Case "SCFM"
                ConvFact = Base * (Area * 60)
            Case "SCFH"
                ConvFact = Base * (Area * 60 * 60)
            Case "NCMM"
                ConvFact = Base / 35.3134 * (Area * 60)
            Case "NCMH"
                ConvFact = Base / 35.3134 * (Area * 60 * 60)
            Case "LBPH"                                     ' Mass Flow Units
                ConvFact = Base * (AreaFactor * Area * 60.0 * 60.0)
            Case "KGPH"
                ConvFact = Base / 2.2046 * (AreaFactor * Area * 60.0 * 60.0)
        End Select

        Return ConvFact
    End Function

    'Updates the normalization parameters and the Raw reading
    Sub GetMEASparams()
        ' Every value is cut from the one MEAS reply by finding its numbered key and taking the
        ' text after "key=" up to the next carriage return; each search runs on the remainder left
        ' after the previous key, so the keys must appear in the reply in this ascending order.
        Dim R, dR, ADCrawCnt, TcdR, PCEDdR, RefR, Temp, Press, AFC, FlowFPS, FlowCust, MeasTemp As String
        If Development = True Then Exit Sub
        ' MEAS is one of the actions for which FlowMeterComm returns the whole multi-line reply in
        ' R instead of a single value.
        FlowMeterComm("MEAS", "FS10", R, R, , "READ")
        R = Mid(R, InStr(R, "220=") + 4)
        ADCrawCnt = Left(R, InStr(R, vbCr) - 1)
        ' Val then FormatOut choose decimals by magnitude: 0.05 shows as 0.05000 and 1234.5 as
        ' 1234.50.
        ADCrawCnt = Format(Val(ADCrawCnt), FormatOut(Val(ADCrawCnt)))
        R = Mid(R, InStr(R, "221=") + 4)
        Press = Left(R, InStr(R, vbCr) - 1)
        Press = Format(Val(Press), FormatOut(Val(Press)))
        R = Mid(R, InStr(R, "223=") + 4)
        AFC = Left(R, InStr(R, vbCr) - 1)
        AFC = Format(Val(AFC), FormatOut(Val(AFC)))
        R = Mid(R, InStr(R, "224=") + 4)
        TcdR = Left(R, InStr(R, vbCr) - 1)
        TcdR = Format(Val(TcdR), FormatOut(Val(TcdR)))
        R = Mid(R, InStr(R, "227=") + 4)
        dR = Left(R, InStr(R, vbCr) - 1)
        dR = Format(Val(dR), FormatOut(Val(dR)))
        R = Mid(R, InStr(R, "228=") + 4)
        RefR = Left(R, InStr(R, vbCr) - 1)
        RefR = Format(Val(RefR), FormatOut(Val(RefR)))
        R = Mid(R, InStr(R, "229=") + 4)
        PCEDdR = Left(R, InStr(R, vbCr) - 1)
        PCEDdR = Format(Val(PCEDdR), FormatOut(Val(PCEDdR)))
        R = Mid(R, InStr(R, "230=") + 4)
        Temp = Left(R, InStr(R, vbCr) - 1)
        Temp = Format(Val(Temp), FormatOut(Val(Temp)))
        R = Mid(R, InStr(R, "232=") + 4)
        FlowFPS = Left(R, InStr(R, vbCr) - 1)
        FlowFPS = Format(Val(FlowFPS), FormatOut(Val(FlowFPS)))
        R = Mid(R, InStr(R, "233=") + 4)
        FlowCust = Left(R, InStr(R, vbCr) - 1)
        FlowCust = Format(Val(FlowCust), FormatOut(Val(FlowCust)))
        R = Mid(R, InStr(R, "238=") + 4)
        MeasTemp = Left(R, InStr(R, vbCr) - 1)
        MeasTemp = Format(Val(MeasTemp), FormatOut(Val(MeasTemp)))

        ' Each parsed value goes to a fixed RawValuesForm label; the two flow values are held back
        ' below because what they show depends on PTGonly.
        RawValuesForm.lblRefADC.Text = Press
        RawValuesForm.lblRawADC.Text = ADCrawCnt
        RawValuesForm.lblAdjFiltADC.Text = AFC
        RawValuesForm.Label1.Text = TcdR
        RawValuesForm.lblPCEDdR.Text = PCEDdR
        RawValuesForm.lbldR.Text = dR
        RawValuesForm.lblRefR.Text = RefR
        RawValuesForm.lblTCdR.Text = Temp

        ' In PTGonly mode both flow labels are disabled and show N/A; the other branch re-enables
        ' them on every call, so leaving the mode restores them on the next refresh.
        If PTGonly = True Then
            RawValuesForm.lblFlowSFPS.Enabled = False
            RawValuesForm.lblFlowSFPS.Text = "N/A"
            RawValuesForm.lblFlowCustUnits.Enabled = False
            RawValuesForm.lblFlowCustUnits.Text = "N/A"
        Else
            RawValuesForm.lblFlowSFPS.Enabled = True
            RawValuesForm.lblFlowCustUnits.Enabled = True
            RawValuesForm.lblFlowSFPS.Text = FlowFPS
            RawValuesForm.lblFlowCustUnits.Text = FlowCust
        End If
        RawValuesForm.lblTemp.Text = MeasTemp

    End Sub

    Sub GetMainFormParam()    'Sub ran when Main Form is opening for the first time
        ' Any runtime error, such as a non-numeric reply reaching CSng, CDbl or CBool, jumps to
        ' EndApp; there the program ends only if CustMaxFlow or ConvFactor is still zero,
        ' otherwise the sub returns with only the fields read so far.
        On Error GoTo EndApp
        Dim R As String
        If Development = True Then Exit Sub
        ' GETINFO returns the whole multi-line reply; keys 032 to 036 are cut from it in order, in
        ' the same way as the MEAS keys.
        FlowMeterComm("GETINFO", "FS10", R, R, , "READ")
        If R <> "" Then JustStarted = False ' This code is run only the first time the subroutine runs
        R = Mid(R, InStr(R, "032=") + 4)
        SerialNum = Left(R, InStr(R, vbCr) - 1)
        R = Mid(R, InStr(R, "033=") + 4)
        COrder = Left(R, InStr(R, vbCr) - 1)
        R = Mid(R, InStr(R, "034=") + 4)
        PartNum = Left(R, InStr(R, vbCr) - 1)
        R = Mid(R, InStr(R, "035=") + 4)
        Tag = Left(R, InStr(R, vbCr) - 1)
        R = Mid(R, InStr(R, "036=") + 4)
        ' CSng raises an error on non-numeric text, sending control to EndApp before CustMaxFlow
        ' has been read on this pass.
        ConvFactor = CSng(Left(R, InStr(R, vbCr) - 1))
        ' Each later read is a separate single-value exchange; FlowMeterComm has already reduced
        ' the reply to its value text, and Val turns it into a number.
        FlowMeterComm("CUSTUNITS", "FS10", R, R, , "READ")
        CustUnits = R
        FlowMeterComm("RELAY_LIMIT", "FS10", R, R, , "READ")
        SwitchPt = Val(R)

        FlowMeterComm("CUSTMAXFLOW", "FS10", R, R, , "READ")
        ' On the first run CustMaxFlow holds 0 until this line, which is what the EndApp check
        ' relies on to detect a failed start.
        CustMaxFlow = Val(R)
        FlowMeterComm("CUSTMINFLOW", "FS10", R, R, , "READ")
        CustMinFlow = Val(R)
        FlowMeterComm("LEDS", "FS10", R, R, , "READ")
        ' Exact multiples of ten from 010 to 090 map one step higher than the general rule: "010"
        ' gives 2 where Ceiling(10 / 10) would give 1, while "015" falls to Case Else and gives
        ' Ceiling(1.5) = 2, and "100" gives 10.
        Select Case R
            Case "010" : LEDs = 2
            Case "020" : LEDs = 3
            Case "030" : LEDs = 4
            Case "040" : LEDs = 5
            Case "050" : LEDs = 6
            Case "060" : LEDs = 7
            Case "070" : LEDs = 8
            Case "080" : LEDs = 9
            Case "090" : LEDs = 10
            Case Else
                LEDs = CInt(Math.Ceiling(CDbl(R) / 10))
        End Select
        FlowMeterComm("OUTPUT_CONFIG", "FS10", R, R, , "READ")
        OutputMode = R

        FlowMeterComm("ACTIVEBANKID", "FS10", R, R, , "READ")
        ActiveBankID = R
        FlowMeterComm("ACTIVEBANKNUM", "FS10", R, R, , "READ")
        ' Only the last character of the reply is kept, so a reply ending in 2 gives ActiveBankNum
        ' "2".
        ActiveBankNum = Right(R, 1)
        FlowMeterComm("TEMP_UNITS", "FS10", R, R, , "READ")
        ' The last character must be a digit for CBool: "0" gives False, any other digit gives
        ' True, and a non-numeric character raises an error that jumps to EndApp.
        TempUnitsF = CBool(Right(R, 1))
        FlowMeterComm("FIRMWARE", "FS10", R, R, , "READ")
        FirmwVer = R

        ' Val reads only the leading number, so "3.9" gives 0 and "4.01" gives 1.
        If Val(FirmwVer) < 4 Then
            MyFirmwVer = 0
        Else
            MyFirmwVer = 1
        End If

        If TempUnitsF = False Then MainForm.CheckBox1.Checked = False Else MainForm.CheckBox1.Checked = True

        ' For UNIVERSAL the IO argument carries the parameter number on the way in; FlowMeterComm
        ' sends "*95" and overwrites R with the reply value.
        R = "95"
        FlowMeterComm("UNIVERSAL", "FS10", R, R, , "READ")
        ' The reply is compared as text, so it must match one of the three strings character for
        ' character, exponent form included; any other reply clears PTGonly.
        If R = "7.153421E-02" Or R = "-1.262331E+01" Or R = "2.579344E+00" Then
            PTGonly = True
        Else
            PTGonly = False
        End If

        If PTGonly = True Then
            ' The switch point is shown as a percent of the custom range, clamped at 0 but not at
            ' 100: with CustMinFlow 0, CustMaxFlow 200 and SwitchPt 50 this gives 25; a SwitchPt
            ' below CustMinFlow shows 0.
            If ((SwitchPt - CustMinFlow) / (CustMaxFlow - CustMinFlow) * 100) > 0 Then
                MainForm.Label16.Text = Math.Round((SwitchPt - CustMinFlow) / (CustMaxFlow - CustMinFlow) * 100, 1)
            Else
                MainForm.Label16.Text = 0
            End If
        Else
            ' Otherwise the switch point is scaled by ConvFactor: SwitchPt 2 with ConvFactor 10
            ' gives 20, which FormatOut shows as "20.00".
            MainForm.Label16.Text = Format(SwitchPt * ConvFactor, FormatOut(SwitchPt * ConvFactor))
        End If

        MainForm.Label6.Text = SerialNum
        MainForm.Label10.Text = ActiveBankNum
        MainForm.Label12.Text = ActiveBankID
        MainForm.Label8.Text = COrder
        MainForm.Label13.Text = FirmwVer
        MainForm.Label21.Text = Tag
        Exit Sub
' Reached only through On Error; when both checked values are non-zero the sub ends here without
' the steps that follow the failing one.
EndApp:
        If Val(CustMaxFlow) = 0 Then
            MsgBox("The value of the Customer Max Flow is zero." & Chr(13) & "This could be a communication problem." & Chr(13) & "The program will close.", vbCritical)
            End
        ElseIf Val(ConvFactor) = 0 Then
            MsgBox("The value of the Conversion Factor is zero." & Chr(13) & "This could be a communication problem." & Chr(13) & "The program will close.", vbCritical)
            End
        End If
    End Sub
    'Updates Flow and Temperature
    Sub UpdateFlow_and_Temp()
        Dim R As String
        If Development = True Then Exit Sub
        ' FLOW reads the flow in custom units; R is formatted before the PTGonly branch, so that
        ' branch divides the formatted text, which VB converts back to a number.
        FlowMeterComm("FLOW", "FS10", R, R, , "READ")
        R = Format(Val(R), FormatOut(Val(R)))
        If PTGonly = True Then
            ' The percent is clamped to 0..100: with ConvFactor 1, CustMinFlow 0 and CustMaxFlow
            ' 200, a reading of 60 shows 30.0, 250 shows 100 and -5 shows 0.
            If R / ConvFactor <= CustMinFlow Then
                MainForm.Label3.Text = "0"
            ElseIf R / ConvFactor >= CustMaxFlow Then
                MainForm.Label3.Text = "100"
            Else
                MainForm.Label3.Text = Format(((R / ConvFactor - CustMinFlow) / (CustMaxFlow - CustMinFlow)) * 100, "#0.0")
            End If
        Else : MainForm.Label3.Text = R
        End If
        FlowMeterComm("TEMPERATURE", "FS10", R, R, , "READ")
        ' TempFormatOut keeps two decimals below 10 and one decimal up to 10000, so 72.345 shows
        ' as 72.3.
        Temperature = Format(Val(R), TempFormatOut(Val(R)))
        MainForm.Label4.Text = Temperature

        ' Same LEDS mapping as in GetMainFormParam; the two copies must change together.
        FlowMeterComm("LEDS", "FS10", R, R, , "READ")
        Select Case R
            Case "010" : LEDs = 2
            Case "020" : LEDs = 3
            Case "030" : LEDs = 4
            Case "040" : LEDs = 5
            Case "050" : LEDs = 6
            Case "060" : LEDs = 7
            Case "070" : LEDs = 8
            Case "080" : LEDs = 9
            Case "090" : LEDs = 10
            Case Else
                LEDs = CInt(Math.Ceiling(CDbl(R) / 10))
        End Select

        ' Both unit labels follow PTGonly: a percent sign in PTGonly mode, otherwise the CustUnits
        ' text read in GetMainFormParam.
        If PTGonly = True Then
            MainForm.Label17.Text = "%"
        Else
            MainForm.Label17.Text = CustUnits
        End If

        If PTGonly = True Then
            MainForm.Label19.Text = "%"
        Else
            MainForm.Label19.Text = CustUnits
        End If

    End Sub
    ' Displays Calibration Parameters
    Sub GetCalParameters()      'Sub ran when Calibration Parameters Form opens
        ' CALPARAMETERS returns the whole configuration dump; keys 089 to 108 are cut from it in
        ' ascending order, each search continuing after the previous key, so the reply must list
        ' them in that order.
        Dim R, TypeCurve, R1, R2, R3, R4, R5, R6, R7, R8, R9, R10, R11, R12, R13, R14, R15, R16, R17 As String
        If Development = True Then Exit Sub
        FlowMeterComm("CALPARAMETERS", "FS10", R, R, , "READ")
        R = Mid(R, InStr(R, "089=") + 4)
        TypeCurve = Left(R, InStr(R, vbCr) - 1)
        ' Keys 089 to 094 and 105 to 108 go through FormatOut; keys 095 to 104 are shown exactly
        ' as the meter sent them.
        TypeCurve = Format(Val(TypeCurve), FormatOut(Val(TypeCurve)))
        CalParamForm.Label32.Text = TypeCurve

        R = Mid(R, InStr(R, "090=") + 4)
        R1 = Left(R, InStr(R, vbCr) - 1)
        R1 = Format(Val(R1), FormatOut(Val(R1)))
        CalParamForm.Label39.Text = R1

        R = Mid(R, InStr(R, "091=") + 4)
        R2 = Left(R, InStr(R, vbCr) - 1)
        R2 = Format(Val(R2), FormatOut(Val(R2)))
        CalParamForm.Label40.Text = R2

        R = Mid(R, InStr(R, "092=") + 4)
        R3 = Left(R, InStr(R, vbCr) - 1)
        R3 = Format(Val(R3), FormatOut(Val(R3)))
        CalParamForm.Label33.Text = R3

        R = Mid(R, InStr(R, "093=") + 4)
        R4 = Left(R, InStr(R, vbCr) - 1)
        R4 = Format(Val(R4), FormatOut(Val(R4)))
        CalParamForm.Label34.Text = R4

        R = Mid(R, InStr(R, "094=") + 4)
        R5 = Left(R, InStr(R, vbCr) - 1)
        R5 = Format(Val(R5), FormatOut(Val(R5)))
        CalParamForm.Label31.Text = R5

        R = Mid(R, InStr(R, "095=") + 4)
        R6 = Left(R, InStr(R, vbCr) - 1)
        CalParamForm.Label21.Text = R6

        R = Mid(R, InStr(R, "096=") + 4)
        R7 = Left(R, InStr(R, vbCr) - 1)
        CalParamForm.Label22.Text = R7

        R = Mid(R, InStr(R, "097=") + 4)
        R8 = Left(R, InStr(R, vbCr) - 1)
        CalParamForm.Label23.Text = R8

        R = Mid(R, InStr(R, "098=") + 4)
        R9 = Left(R, InStr(R, vbCr) - 1)
        CalParamForm.Label24.Text = R9

        R = Mid(R, InStr(R, "099=") + 4)
        R10 = Left(R, InStr(R, vbCr) - 1)
        CalParamForm.Label25.Text = R10

        R = Mid(R, InStr(R, "100=") + 4)
        R11 = Left(R, InStr(R, vbCr) - 1)
        CalParamForm.Label26.Text = R11

        R = Mid(R, InStr(R, "101=") + 4)
        R12 = Left(R, InStr(R, vbCr) - 1)
        CalParamForm.Label27.Text = R12

        R = Mid(R, InStr(R, "102=") + 4)
        R13 = Left(R, InStr(R, vbCr) - 1)
        CalParamForm.Label28.Text = R13

        R = Mid(R, InStr(R, "103=") + 4)
        R14 = Left(R, InStr(R, vbCr) - 1)
        CalParamForm.Label29.Text = R14

        R = Mid(R, InStr(R, "104=") + 4)
        R15 = Left(R, InStr(R, vbCr) - 1)
        CalParamForm.Label30.Text = R15

        R = Mid(R, InStr(R, "105=") + 4)
        R16 = Left(R, InStr(R, vbCr) - 1)
        R16 = Format(Val(R16), FormatOut(Val(R16)))
        CalParamForm.Label35.Text = R16

        R = Mid(R, InStr(R, "106=") + 4)
        R17 = Left(R, InStr(R, vbCr) - 1)
        R17 = Format(Val(R17), FormatOut(Val(R17)))
        CalParamForm.Label36.Text = R17

        R = Mid(R, InStr(R, "107=") + 4)
        ' R8 and R9 are reused for keys 107 and 108; Label23 and Label24 already hold the earlier
        ' values, so the reuse leaves them unchanged.
        R8 = Left(R, InStr(R, vbCr) - 1)
        R8 = Format(Val(R8), FormatOut(Val(R8)))
        CalParamForm.Label37.Text = R8

        R = Mid(R, InStr(R, "108=") + 4)
        R9 = Left(R, InStr(R, vbCr) - 1)
        R9 = Format(Val(R9), FormatOut(Val(R9)))
        CalParamForm.Label38.Text = R9
    End Sub
    'Updates the meter flow range for units entered
    Sub LoadFlowRange()
        ' This sub talks to the meter without a Development check; each reply goes through Val, so
        ' non-numeric text yields 0 instead of an error.
        Dim R As String
        FlowMeterComm("CALMINFLOW", "FS10", R, R, , "READ")
        CalMinFlow = CSng(Val(R))
        FlowMeterComm("CALMAXFLOW", "FS10", R, R, , "READ")
        CalMaxFlow = CSng(Val(R))
        FlowMeterComm("CUSTMINFLOW", "FS10", R, R, , "READ")
        CustMinFlow = CSng(Val(R))
        FlowMeterComm("CUSTMAXFLOW", "FS10", R, R, , "READ")
        CustMaxFlow = CSng(Val(R))
    End Sub
    ' Connects to serial port
    Sub SerialCommOnOff(ByVal OnOff As Short)

        ' 1 opens the port if it is closed and 0 closes it; any other value does nothing. Each
        ' caught open failure shows a message and ends the program with End.
        If OnOff = 1 Then
            If MainForm.SerialPort1.IsOpen = False Then 'checks to see if port is open
                Try
                    MainForm.SerialPort1.Open()
                Catch UnauthEx As System.UnauthorizedAccessException
                    MessageBox.Show(UnauthEx.Message)
                    MessageBox.Show("Serial port " & MainForm.SerialPort1.PortName & " may be in use by another application", "Serial Port Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End ' Ends app if unauthorized exceptions.
                Catch InvOpEx As System.InvalidOperationException
                    MessageBox.Show(InvOpEx.Message)
                    End ' Ends app if Invalid Operation exceptions.
                Catch IOEx As System.IO.IOException
                    MainForm.Timer1.Stop() ' Stops serial coms timer.
                    MessageBox.Show(IOEx.Message)
                    MessageBox.Show("The connection to the computer may be lost.") ' Displays a message informing the user how to avoid this error.
                    End ' Ends app if IOExceptions occur
                End Try

            End If
        ElseIf OnOff = 0 Then
            If MainForm.SerialPort1.IsOpen Then                 'checks to see if port is open.
                MainForm.SerialPort1.Close() 'closes serial port1
            End If
            ' Resetting DataType to 0 marks that no exchange is in progress; FlowMeterComm reads
            ' this flag to decide whether to retry.
            FlowMeter.DataType = 0
        End If
    End Sub

#Region " Data Acquisition "
    ''' <summary>
    ''' Runs one named action against the meter and leaves the parsed reply in IO. IO also carries
    ''' the value to write when ReadWrite is anything other than "READ", the SAVE argument, and the
    ''' parameter number for UNIVERSAL. A command is sent only when UnitType matches FS10 in any
    ''' letter case.
    ''' </summary>
    Sub FlowMeterComm(ByVal ThisAction As String, ByVal UnitType As String, ByRef IO As String, ByVal IOerr As String, Optional ByVal CmdLineArgument As String = "", Optional ByVal ReadWrite As String = "READ")
        Dim x, select1, pos1, pos2 As Integer
        Dim Y As String
        Dim TryCounter As Integer = 0
        ' Each pass sends the command once; a timeout in Stalk leaves DataType at 0, which closes
        ' and reopens the port and repeats the pass. After four failed passes TryCounter is 4, and
        ' the fifth pass asks the user: Yes restarts Timer1 and the count, No ends the program.
        Do
            If TryCounter > 3 Then
                MainForm.Timer1.Stop()
                x = MsgBox("Communication failed." & Chr(13) & "Make sure data cable is connected to the computer and to the unit." & Chr(13) & "Plug-in or cycle power as necessary." & Chr(13) & "Do you want to try again?" + Chr(13) & "If NO is pressed the program will close.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
                If x = vbYes Then
                    MainForm.Timer1.Start()
                    TryCounter = 0
                Else
                    End
                End If
            End If
            ' Each case sets DataType to 3 before calling Stalk. An action name not listed here
            ' sends nothing and leaves DataType at the 0 left by the previous call, so it goes
            ' through the same close, reopen and retry path as a failed exchange.
            Select Case UCase(ThisAction)               'This function sends commands and/or loads the reply value into the variable IO.

                Case "SAVE TO"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' IO supplies the text that follows the SAVE command.
                            Y = Stalk("*SAVE " + IO + Chr(13), ">", 0.5)
                    End Select
                Case "FACTORY_PASSWORD"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' The password and EXIT actions only send their command; the reply is
                            ' parsed below like any single-value reply.
                            Y = Stalk("*PASSWD <FACTORY_PASSWORD>" + Chr(13), ">", 0.5)
                    End Select
                Case "FIELD_PASSWORD"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*PASSWD <FIELD_PASSWORD>" + Chr(13), ">", 0.5)
                    End Select
                Case "EXIT_PASSWORD"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*EXIT" + Chr(13), ">", 0.5)
                    End Select
                Case "ACTIVEBANKID"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' Any ReadWrite other than "READ" writes IO as "*81=" + IO; the same
                            ' read-or-write pattern repeats for the numbered parameters below.
                            If ReadWrite = "READ" Then Y = Stalk("*81" + Chr(13), ">", 0.5) Else Y = Stalk("*81=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "ACTIVEBANKNUM"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' No write form exists for this action; it always reads, whatever
                            ' ReadWrite says.
                            Y = Stalk("*80" + Chr(13), ">", 0.5)
                    End Select
                Case "LEDS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*235" + Chr(13), ">", 0.5)
                    End Select
                Case "CALPARAMETERS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' The configuration and info dumps get a 1.5-second timeout instead of
                            ' 0.5 because their replies are longer.
                            Y = Stalk("*RCFG 0" + Chr(13), ">", 1.5)
                    End Select
                Case "CALMINFLOW"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*105" + Chr(13), ">", 0.5) Else Y = Stalk("*105=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "CALMAXFLOW"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*106" + Chr(13), ">", 0.5) Else Y = Stalk("*106=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "TEMP_UNITS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' The write passes DelayTime 0.0, the same as the default, so no extra
                            ' wait follows it.
                            If ReadWrite = "READ" Then Y = Stalk("*49" + Chr(13), ">", 0.5) Else Y = Stalk("*49=" + IO + Chr(13), ">", 0.5, 0.0)
                    End Select

                Case "CONVERSFACTOR"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*36" + Chr(13), ">", 0.5) Else Y = Stalk("*36=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "DIMENSIONS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*38" + Chr(13), ">", 0.5) Else Y = Stalk("*38=" + IO + Chr(13), ">", 0.5)
                    End Select

                Case "CUSTMINFLOW"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*107" + Chr(13), ">", 0.5) Else Y = Stalk("*107=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "CUSTMAXFLOW"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*108" + Chr(13), ">", 0.5) Else Y = Stalk("*108=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "CUSTUNITS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*37" + Chr(13), ">", 0.5) Else Y = Stalk("*37=" + IO + Chr(13), ">", 0.5)
                    End Select

                Case "CUSTMINTEMP"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*126" + Chr(13), ">", 0.5) Else Y = Stalk("*126=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "CUSTMAXTEMP"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*127" + Chr(13), ">", 0.5) Else Y = Stalk("*127=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "GETINFO"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*INFO" + Chr(13), ">", 1.5)
                    End Select
                Case "GET_NORMALZ_PARAMETERS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' Four reads are concatenated, and IO later receives all four raw
                            ' replies in one unparsed string.
                            Y = Stalk("*85" + Chr(13), ">", 0.5) + Stalk("*86" + Chr(13), ">", 0.5) + Stalk("*87" + Chr(13), ">", 0.5) + Stalk("*88" + Chr(13), ">", 0.5)
                    End Select
                Case "FIRMWARE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*2" + Chr(13), ">", 1.5)
                    End Select

                Case "KFACTOR1"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' In a single-line If, everything after Else up to the end of the line
                            ' belongs to the Else branch, so a write sends the password command,
                            ' sets the value and exits; Y ends as the EXIT reply, and that reply
                            ' is what gets parsed into IO.
                            If ReadWrite = "READ" Then Y = Stalk("*122" + Chr(13), ">", 0.5) Else Y = Stalk("*PASSWD <FIELD_PASSWORD>" + Chr(13), ">", 0.5) : Y = Stalk("*122=" + IO + Chr(13), ">", 0.5) : Y = Stalk("*EXIT" + Chr(13), ">", 0.5)
                    End Select
                Case "KFACTOR2"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*123" + Chr(13), ">", 0.5) Else Y = Stalk("*PASSWD <FIELD_PASSWORD>" + Chr(13), ">", 0.5) : Y = Stalk("*123=" + IO + Chr(13), ">", 0.5) : Y = Stalk("*EXIT" + Chr(13), ">", 0.5)
                    End Select
                Case "KFACTOR3"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*124" + Chr(13), ">", 0.5) Else Y = Stalk("*PASSWD <FIELD_PASSWORD>" + Chr(13), ">", 0.5) : Y = Stalk("*124=" + IO + Chr(13), ">", 0.5) : Y = Stalk("*EXIT" + Chr(13), ">", 0.5)
                    End Select
                Case "KFACTOR4"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*125" + Chr(13), ">", 0.5) Else Y = Stalk("*PASSWD <FIELD_PASSWORD>" + Chr(13), ">", 0.5) : Y = Stalk("*125=" + IO + Chr(13), ">", 0.5) : Y = Stalk("*EXIT" + Chr(13), ">", 0.5)
                    End Select


                Case "MEAS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*MEAS" + Chr(13), ">", 1.5)
                    End Select
                Case "DR_NORM_SLOPE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*85" + Chr(13), ">", 0.5) Else Y = Stalk("*85=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "DR_NORM_OFFSET"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*86" + Chr(13), ">", 0.5) Else Y = Stalk("*86=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "REF_NORM_SLOPE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*87" + Chr(13), ">", 0.5) Else Y = Stalk("*87=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "REF_NORM_OFFSET"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*88" + Chr(13), ">", 0.5) Else Y = Stalk("*88=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "RAW_DR"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*223" + Chr(13), ">", 0.5)
                    End Select
                Case "RAW_REF"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*224" + Chr(13), ">", 0.5)
                    End Select

                Case "DR"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*227" + Chr(13), ">", 0.5)
                    End Select
                Case "REF"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*228" + Chr(13), ">", 0.5)
                    End Select
                Case "FLOW"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*233" + Chr(13), ">", 0.5)
                    End Select
                Case "FLOWFPS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*232" + Chr(13), ">", 0.5)
                    End Select
                Case "TEMPERATURE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*238" + Chr(13), ">", 0.5)
                    End Select


                Case "RELAY_LIMIT"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*112" + Chr(13), ">", 0.5) Else Y = Stalk("*112=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "RELAY_POLAR"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*115" + Chr(13), ">", 0.5) Else Y = Stalk("*115=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "RELAY_HYSTERESIS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*113" + Chr(13), ">", 0.5) Else Y = Stalk("*113=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "RELAY_HYSTERESIS_EFFECT"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*114" + Chr(13), ">", 0.5) Else Y = Stalk("*114=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "RELAY_TURN_ON_DELAY"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*116" + Chr(13), ">", 0.5) Else Y = Stalk("*116=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "RELAY_TURN_OFF_DELAY"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*117" + Chr(13), ">", 0.5) Else Y = Stalk("*117=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "MAX_HYSTERESIS"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*120" + Chr(13), ">", 0.5) Else Y = Stalk("*120=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "MAX_DELAY"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*121" + Chr(13), ">", 0.5) Else Y = Stalk("*121=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "FILTER"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*119" + Chr(13), ">", 0.5) Else Y = Stalk("*119=" + IO + Chr(13), ">", 0.5)
                    End Select

                Case "FIRMWARE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*2" + Chr(13), ">", 0.5)
                    End Select
                Case "SERIALNUMBER"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*32" + Chr(13), ">", 0.5)
                    End Select
                Case "CUSTOMERORDER"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*33" + Chr(13), ">", 0.5)
                    End Select
                Case "MODEL"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*34" + Chr(13), ">", 0.5)
                    End Select
                Case "OUTPUT_CONFIG"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*10" + Chr(13), ">", 0.5) Else Y = Stalk("*10=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "TAG"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            Y = Stalk("*35" + Chr(13), ">", 0.5)
                    End Select
                Case "RANGE_MODE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*118" + Chr(13), ">", 0.5) Else Y = Stalk("*118=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "BUTTON_TIMEOUT"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*14" + Chr(13), ">", 0.5) Else Y = Stalk("*14=" + IO + Chr(13), ">", 0.5)
                    End Select
                Case "UI_ENABLE"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            If ReadWrite = "READ" Then Y = Stalk("*12" + Chr(13), ">", 0.5) Else Y = Stalk("*12=" + IO + Chr(13), ">", 0.5)
                    End Select

                Case "UNIVERSAL"
                    FlowMeter.DataType = 3
                    Select Case UCase(UnitType)
                        Case "FS10"
                            ' IO holds the parameter number on entry, so "95" sends "*95"; IO is
                            ' overwritten with the reply after the loop.
                            Y = Stalk("*" + IO + Chr(13), ">", 0.5)
                    End Select

                Case "CLOSE"
                    ' Closing is not an exchange, so it returns at once instead of entering the retry below.
                    SerialCommOnOff(0)
                    Exit Sub

            End Select

            ' The port is closed and reopened before the next pass so that the retry starts on a
            ' fresh connection.
            If FlowMeter.DataType = 0 Then
                SerialCommOnOff(0)
                TryCounter = TryCounter + 1
                Call SerialCommOnOff(1)
            End If
        Loop While FlowMeter.DataType = 0


        If FlowMeter.DataType = 3 Then
            ' These four actions return the raw reply for the caller to split by key. This
            ' comparison is case sensitive, unlike the UCase match above, so a lower-case action
            ' name is parsed as a single value.
            If ThisAction = "MEAS" Or ThisAction = "CALPARAMETERS" Or ThisAction = "GETINFO" Or ThisAction = "GET_NORMALZ_PARAMETERS" Then
                IO = Y
            Else
                ' With an '=' in the reply, IO is the text after the first '=' up to the next
                ' carriage return: "*107=0.000000E+00" & Chr(13) & ">" gives "0.000000E+00".
                ' Otherwise the text after the first '>' is cut three characters past its first
                ' 'E': ">1.234E+01 ..." gives "1.234E+01".
                If InStr(Y, "=") > 0 Then
                    select1 = InStr(Y, "=")
                    Y = Mid(Y, select1 + 1)
                    pos1 = InStr(Y, Chr(13))
                    IO = Left(Y, pos1 - 1)
                Else
                    pos2 = InStr(Y, ">")
                    Y = Mid(Y, pos2 + 1)
                    select1 = InStr(Y, "E")
                    IO = Left(Y, select1 + 3)
                End If
            End If
            ' Reset so that the next call starts from 0 and only a case that sends a command can
            ' set the flag to 3.
            FlowMeter.DataType = 0
        End If
    End Sub

    ''' <summary>
    ''' Sends one command and returns everything read back until the REPLY text appears or the
    ''' timeout passes, so the result may be partial after a timeout. MaxWaitTime counts from the
    ''' end of the fixed pre-wait, so a *MEAS exchange can take 0.4 + 1.5 seconds before giving up.
    ''' </summary>
    Function Stalk(ByVal Send As String, ByVal REPLY As String, ByVal MaxWaitTime As Single, Optional ByVal DelayTime As Single = 0) As String
        'This function writes data to the serial port
        'and then reads the reply from the meter.
        Dim state, iLoop, iReply As Integer
        Dim Serial_Port_Input(999) As Char
        Dim Seconds As Single
        Dim Msg As String
        ' Text already waiting in the input buffer is read and then dropped when Msg is reset, so
        ' stale output from an earlier command cannot satisfy this command's REPLY search.
        iReply = MainForm.SerialPort1.BytesToRead
        iLoop = MainForm.SerialPort1.Read(Serial_Port_Input, state, iReply)
        Msg = Format(Serial_Port_Input)
        MainForm.SerialPort1.Write(Send)
        Msg = ""

        ' Fixed pre-waits give longer replies time to arrive: 0.9 s for *RCFG 0, 0.4 s for *MEAS,
        ' 0.5 s for *INFO and 0.1 s for everything else; the match is on the upper-cased command
        ' including its carriage return.
        If UCase(Send) = "*RCFG 0" & Chr(13) Then
            Wait(0.9)
        ElseIf UCase(Send) = "*MEAS" & Chr(13) Then
            Wait(0.4)
        ElseIf UCase(Send) = "*INFO" & Chr(13) Then
            Wait(0.5)
        Else
            Wait(0.1)
        End If
        Seconds = Microsoft.VisualBasic.Timer

        ' The loop polls without pausing between reads, so it keeps the calling thread busy until
        ' the reply text appears or the timeout passes.
        Do Until InStr(Msg, REPLY) > 0
            iReply = MainForm.SerialPort1.BytesToRead
            iLoop = MainForm.SerialPort1.Read(Serial_Port_Input, state, iReply)
            ' Only the first iLoop characters of the buffer are new for this read, so characters
            ' left over from earlier reads are not appended again.
            Msg = Msg & Left(Format(Serial_Port_Input), iLoop)
            ' Timer wraps to zero at midnight; moving the start back a day, as Wait does, keeps
            ' the timeout reachable.
            If Microsoft.VisualBasic.Timer < Seconds Then Seconds = Seconds - 86400
            If Microsoft.VisualBasic.Timer - Seconds > MaxWaitTime Then
                ' A timeout counts as a failure unless REPLY is one of the two marker strings
                ' named here; in that case DataType keeps its value and the partial text is
                ' returned as a result.
                If UCase(REPLY) <> "(GET INCOMING)" And UCase(REPLY) <> "(GET CALPARAMS)" Then FlowMeter.DataType = 0
                Debug.Print(Msg)                            'Errors appear on the Immediate Window with the tipping of a failed string
                Exit Do
            End If
            Debug.Print(Msg)                                'This allows the successful exchanged messages to be tracked on the Immediate Window
        Loop

        ' The optional extra delay applies only after a successful exchange.
        If DelayTime > 0 And FlowMeter.DataType <> 0 Then Wait(DelayTime)
        Return Msg
    End Function
#End Region

    ''' <summary>
    ''' Busy-waits until wait_time seconds have passed by Microsoft.VisualBasic.Timer, without
    ''' yielding, so the calling thread is blocked for the whole wait.
    ''' </summary>
    Sub Wait(ByVal wait_time As Single)
        Dim Seconds, NewTime As Single
        Seconds = Microsoft.VisualBasic.Timer
        Do
            NewTime = Microsoft.VisualBasic.Timer
            ' Timer counts seconds since midnight and restarts at 0; shifting the start back 86400
            ' keeps elapsed time positive across midnight: a start of 86399.9 becomes -0.1, so a
            ' reading of 0.2 just after midnight counts as 0.3 seconds elapsed.
            If NewTime < Seconds Then Seconds = Seconds - 86400
        Loop Until NewTime >= wait_time + Seconds
    End Sub

    ''' <summary>
    ''' Picks a format by magnitude so that small values keep significant digits and large ones drop
    ''' decimals: 0.0004 gives "0.0004000", 0.05 gives "0.05000", 0.5 gives "0.5000", 5 gives
    ''' "5.000", 123.456 gives "123.46" and 25000 gives "25000". Numin is only read, never changed.
    ''' </summary>
    Public Function FormatOut(ByRef Numin As Double) As String
        Dim AbsVal As Double
        AbsVal = Math.Abs(Numin)
        If AbsVal < 0.001 Then
            Return "0.0000000"
        Else
            If AbsVal < 0.01 Then
                Return "0.000000"
            Else
                If AbsVal < 0.1 Then
                    Return "0.00000"
                Else
                    If AbsVal < 1.0 Then
                        Return "#0.0000"
                    Else
                        If AbsVal < 10.0 Then
                            Return "##0.000"
                        Else
                            If AbsVal < 10000.0 Then
                                Return "####0.00"
                            Else
                                Return "########"
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Keeps eight digits in total, moving the decimal point as the value grows: 5 gives
    ''' "5.0000000", 12.5 gives "12.500000" and 1234.5 gives "1234.5000"; values of 100000000 or
    ''' more switch to exponent form.
    ''' </summary>
    Public Function KfactFormatOut(ByRef Numin As Double) As String
        Dim AbsVal As Double
        AbsVal = Math.Abs(Numin)
        If AbsVal < 10.0 Then
            Return "0.0000000"
        Else
            If AbsVal < 100.0 Then
                Return "00.000000"
            Else
                If AbsVal < 1000.0 Then
                    Return "000.00000"
                Else
                    If AbsVal < 10000.0 Then
                        Return "0000.0000"
                    Else
                        If AbsVal < 100000.0 Then
                            Return "00000.000"
                        Else
                            If AbsVal < 1000000.0 Then
                                Return "000000.00"
                            Else
                                If AbsVal < 10000000.0 Then
                                    Return "0000000.0"
                                Else
                                    If AbsVal < 100000000.0 Then
                                        Return "00000000"
                                    Else
                                        Return "0000000E+00"
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Two decimals below 10, one decimal below 10000 and none above: 0.5 gives "0.50", 5 gives
    ''' "5.00", 72.345 gives "72.3" and 12345 gives "12345".
    ''' </summary>
    Public Function TempFormatOut(ByRef Numin As Double) As String
        Dim AbsVal As Double
        AbsVal = Math.Abs(Numin)
        If AbsVal < 1 Then
            Return "#0.00"
        Else
            If AbsVal < 10 Then
                Return "##0.00"
            Else
                If AbsVal < 10000 Then
                    Return "####0.0"
                Else
                    Return "########"
                End If
            End If
        End If
    End Function
End Module
End Namespace
