' Reads the settings and calibration values of a connected FS10 unit over the serial link, stores
' them in the shared myFS10 object and the CalMinFlow and CalMaxFlow variables, then writes them
' as a text report to the path chosen in GENUtilitiesForm's save dialog. Loading the form starts
' the whole upload at once, and the progress bar steps after most reads. When the report has been
' closed, the label changes and Button1 appears. Clicking Button1 opens UploadedCalFile as a modal
' dialog and disposes this form once that dialog closes. The save dialog must already hold a file
' name before this form is loaded.
Namespace FS10PCInterface
Public Class UploadForm

    ''' <summary>
    ''' This only runs after GetValueFromUnit has finished, because the button is made visible at
    ''' the end of that method.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ShowDialog blocks here until UploadedCalFile is closed, so the Dispose call below
        ' removes this form only after the user is done with that dialog.
        UploadedCalFile.ShowDialog()
        Dispose()

    End Sub

    ''' <summary>
    ''' The upload runs synchronously inside Load, so nothing else on this form responds until the
    ''' report has been written.
    ''' </summary>
    Private Sub UploadForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "UPLOADING..."
        ' Showing the form before the upload puts the label and progress bar on screen. Without
        ' this call the form would first appear when Load returns, after the whole upload.
        Me.Show()
        GetValueFromUnit()

    End Sub
    ''' <summary>
    ''' Each read passes a parameter number as text and copies the reply from RxBuf into a field.
    ''' The same number is printed in parentheses beside that value in the report, so a read and its
    ''' report line are matched by number, not by position. Reads and report lines follow different
    ''' orders, so a new parameter needs both a read here and a WriteLine below.
    ''' </summary>
    Public Sub GetValueFromUnit()
        ' One buffer is reused for every read, and its content is copied out straight after each
        ' call, before the next call uses it.
        Dim RxBuf As String = ""
        ' Value is raised 56 times in this method from whatever it starts at. Setting Value above
        ' the bar's Maximum throws, so Maximum must leave room for every step.
        ProgressBar1.Value = ProgressBar1.Value + 1
        ' Refresh repaints now, because no window messages are handled while this method runs on
        ' the UI thread.
        Refresh()
        ' Serial communication is switched on once, before the first read, and this form does not
        ' call SerialCommOnOff again.
        SerialCommOnOff(1)
        ' Every read uses the same first, second, fifth and sixth arguments; only the parameter
        ' number changes from call to call.
        FlowMeterComm("UNIVERSAL", "FS10", "32", RxBuf, "", "READ")
        myFS10.SerialNum = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "33", RxBuf, "", "READ")
        myFS10.SOnum = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "35", RxBuf, "", "READ")
        myFS10.TAG = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "36", RxBuf, "", "READ")
        myFS10.FlowFactor = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "112", RxBuf, "", "READ")
        myFS10.SwitchPt = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "37", RxBuf, "", "READ")
        myFS10.UnitCustUnits = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "107", RxBuf, "", "READ")
        myFS10.UnitCustMinFlow = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "108", RxBuf, "", "READ")
        myFS10.UnitCustMaxFlow = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "38", RxBuf, "", "READ")
        myFS10.LineSize = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "126", RxBuf, "", "READ")
        myFS10.CustMinTemp = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "127", RxBuf, "", "READ")
        myFS10.CustMaxTemp = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "49", RxBuf, "", "READ")
        myFS10.CustTempUnits = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "105", RxBuf, "", "READ")
        ' Unlike the other values, the calibration flow limits are stored as numbers. Val reads
        ' the leading numeric part with a period as decimal point, so "12.5 GPM" gives 12.5 and an
        ' empty reply gives 0.
        CalMinFlow = Val(RxBuf)
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "106", RxBuf, "", "READ")
        CalMaxFlow = Val(RxBuf)
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "95", RxBuf, "", "READ")
        myFS10.C1_1 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "96", RxBuf, "", "READ")
        myFS10.C2_1 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "97", RxBuf, "", "READ")
        myFS10.C3_1 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "98", RxBuf, "", "READ")
        myFS10.C4_1 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "99", RxBuf, "", "READ")
        myFS10.C5_1 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "94", RxBuf, "", "READ")
        myFS10.BreakPt = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "100", RxBuf, "", "READ")
        myFS10.C1_2 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "101", RxBuf, "", "READ")
        myFS10.C2_2 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "102", RxBuf, "", "READ")
        myFS10.C3_2 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "103", RxBuf, "", "READ")
        myFS10.C4_2 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "104", RxBuf, "", "READ")
        myFS10.C5_2 = RxBuf
        FlowMeterComm("UNIVERSAL", "FS10", "92", RxBuf, "", "READ")
        myFS10.drMin = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "93", RxBuf, "", "READ")
        myFS10.drMax = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "89", RxBuf, "", "READ")
        myFS10.CalRef = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "90", RxBuf, "", "READ")
        myFS10.Tcslp = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "91", RxBuf, "", "READ")
        myFS10.Tcslp0 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "110", RxBuf, "", "READ")
        myFS10.MinDAC = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "111", RxBuf, "", "READ")
        myFS10.MaxDac = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "131", RxBuf, "", "READ")
        myFS10.IREF = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "132", RxBuf, "", "READ")
        myFS10.IACT = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "2", RxBuf, "", "READ")
        myFS10.EpromVer = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "80", RxBuf, "", "READ")
        myFS10.Bank = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "81", RxBuf, "", "READ")
        myFS10.BankID = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "122", RxBuf, "", "READ")
        myFS10.K1 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "123", RxBuf, "", "READ")
        myFS10.K2 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "124", RxBuf, "", "READ")
        myFS10.K3 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "125", RxBuf, "", "READ")
        myFS10.K4 = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "119", RxBuf, "", "READ")
        myFS10.Filter = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "10", RxBuf, "", "READ")
        myFS10.OutputMode = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "11", RxBuf, "", "READ")
        myFS10.FreqMaxOut = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "45", RxBuf, "", "READ")
        myFS10.RTDType = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "115", RxBuf, "", "READ")
        myFS10.FailSafe = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "113", RxBuf, "", "READ")
        myFS10.Hysteresis = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "114", RxBuf, "", "READ")
        myFS10.HysterEffect = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "120", RxBuf, "", "READ")
        myFS10.MaxHysteresis = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "116", RxBuf, "", "READ")
        myFS10.DelayOn = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "117", RxBuf, "", "READ")
        myFS10.DelayOff = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "121", RxBuf, "", "READ")
        myFS10.MaxDelay = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "46", RxBuf, "", "READ")
        myFS10.NamurEnable = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "47", RxBuf, "", "READ")
        myFS10.NamurLow = RxBuf
        ProgressBar1.Value = ProgressBar1.Value + 1
        FlowMeterComm("UNIVERSAL", "FS10", "48", RxBuf, "", "READ")
        myFS10.NamurHigh = RxBuf

        ' From here on the report is written, and all values are already held in myFS10 and the
        ' two Cal flow variables.
        ProgressBar1.Value = ProgressBar1.Value + 1
        Refresh()
        ' File number 12 must not be open elsewhere when this runs. OpenMode.Output creates the
        ' file or replaces an existing one, so an earlier report at the same path is lost.
        FileOpen(12, GENUtilitiesForm.SaveFileDialog1.FileName, OpenMode.Output)
        ' FileSystem.WriteLine encloses string data in double quotes, so every line of the report
        ' is written as a quoted string followed by a line break.
        WriteLine(12, "EXAMPLE INSTRUMENTS CORPORATION")
        WriteLine(12, " ")
        WriteLine(12, "NOTE: The difference between Customer Max flow and Customer Min Flow")
        WriteLine(12, "equals the field set span and represents 0 to 100% of flow.")
        WriteLine(12, " ")
        WriteLine(12, "Eprom Version = " & myFS10.EpromVer & " (*2)")
        WriteLine(12, "Active Bank = " & myFS10.Bank & " (*80)")
        ' An empty bank description is replaced in myFS10 itself, not only in the report, so code
        ' reading myFS10.BankID after the upload sees "N/A".
        If myFS10.BankID = "" Then myFS10.BankID = "N/A"
        WriteLine(12, "Active Bank Description = " & myFS10.BankID & " (*81)")
        WriteLine(12, "Serial Number = " & myFS10.SerialNum & " (*32)")
        WriteLine(12, "CO Number = " & myFS10.SOnum & " (*33)")
        ' The same replacement applies to the tag. All other fields are printed as received, even
        ' when they are empty.
        If myFS10.TAG = "" Then myFS10.TAG = "N/A"
        WriteLine(12, "Tag Number = " & myFS10.TAG & " (*35)")
        WriteLine(12, "Flow Factor = " & myFS10.FlowFactor & " (*36)")
        WriteLine(12, "Intern. Switch Point = " & myFS10.SwitchPt & " (*112)")
        WriteLine(12, "Customer Flow Units = " & myFS10.UnitCustUnits & " (*37)")
        WriteLine(12, "Customer Min Flow = " & myFS10.UnitCustMinFlow & " (*107)")
        WriteLine(12, "Customer Max Flow = " & myFS10.UnitCustMaxFlow & " (*108)")
        WriteLine(12, "Customer Temp Units = " & myFS10.CustTempUnits & " (*49)")
        WriteLine(12, "Customer Min Temp = " & myFS10.CustMinTemp & " (*126)")
        WriteLine(12, "Customer Max Temp = " & myFS10.CustMaxTemp & " (*127)")
        WriteLine(12, "Line Size = " & myFS10.LineSize & " (*38)")
        WriteLine(12, "KFactor 1 = " & myFS10.K1 & " (*122)")
        WriteLine(12, "KFactor 2 = " & myFS10.K2 & " (*123)")
        WriteLine(12, "KFactor 3 = " & myFS10.K3 & " (*124)")
        WriteLine(12, "KFactor 4 = " & myFS10.K4 & " (*125)")
        WriteLine(12, "Filter = " & myFS10.Filter & " (*119)")
        WriteLine(12, "Output Mode = " & myFS10.OutputMode & " (*10)")
        WriteLine(12, "Freq Max Out = " & myFS10.FreqMaxOut & " (*11)")
        WriteLine(12, "Failsafe = " & myFS10.FailSafe & " (*115)")
        WriteLine(12, "Hysteresis = " & myFS10.Hysteresis & " (*113)")
        WriteLine(12, "Hysteresis Effect = " & myFS10.HysterEffect & " (*114)")
        WriteLine(12, "Max Hysteresis = " & myFS10.MaxHysteresis & " (*120)")
        WriteLine(12, "Delay On = " & myFS10.DelayOn & " (*116)")
        WriteLine(12, "Delay Off = " & myFS10.DelayOff & " (*117)")
        WriteLine(12, "Max Delay = " & myFS10.MaxDelay & " (*121)")
        WriteLine(12, "NAMUR Enabled = " & myFS10.NamurEnable & " (*46)")
        WriteLine(12, "NAMUR Low = " & myFS10.NamurLow & " (*47)")
        WriteLine(12, "NAMUR High = " & myFS10.NamurHigh & " (*48)")
        ' The numeric limits are turned back into text by the & operator, so a reply of "12.50" is
        ' printed as 12.5.
        WriteLine(12, "Cal Min Flow = " & CalMinFlow & " (*105)")
        WriteLine(12, "Cal Max Flow = " & CalMaxFlow & " (*106)")
        WriteLine(12, "Cal Parameter 1,1 = " & myFS10.C1_1 & " (*95)")
        WriteLine(12, "Cal Parameter 2,1 = " & myFS10.C2_1 & " (*96)")
        WriteLine(12, "Cal Parameter 3,1 = " & myFS10.C3_1 & " (*97)")
        WriteLine(12, "Cal Parameter 4,1 = " & myFS10.C4_1 & " (*98)")
        WriteLine(12, "Cal Parameter 5,1 = " & myFS10.C5_1 & " (*99)")
        WriteLine(12, "Cal Parameter 1,2 = " & myFS10.C1_2 & " (*100)")
        WriteLine(12, "Cal Parameter 2,2 = " & myFS10.C2_2 & " (*101)")
        WriteLine(12, "Cal Parameter 3,2 = " & myFS10.C3_2 & " (*102)")
        WriteLine(12, "Cal Parameter 4,2 = " & myFS10.C4_2 & " (*103)")
        WriteLine(12, "Cal Parameter 5,2 = " & myFS10.C5_2 & " (*104)")
        WriteLine(12, "Dr Min = " & myFS10.drMin & " (*92)")
        WriteLine(12, "Dr Max = " & myFS10.drMax & " (*93)")
        WriteLine(12, "Cal Ref = " & myFS10.CalRef & " (*89)")
        WriteLine(12, "Tcslp = " & myFS10.Tcslp & " (*90)")
        WriteLine(12, "Tcslp0 = " & myFS10.Tcslp0 & " (*91)")
        WriteLine(12, "Min DAC = " & myFS10.MinDAC & " (*110)")
        WriteLine(12, "Max DAC = " & myFS10.MaxDac & " (*111)")
        WriteLine(12, "IREF = " & myFS10.IREF & " (*131)")
        WriteLine(12, "IACT = " & myFS10.IACT & " (*132)")
        WriteLine(12, "RTD Type = " & myFS10.RTDType & " (*45)")
        ' Closing file 12 flushes the report, so the file is only complete after this call.
        FileClose(12)
        ProgressBar1.Refresh()
        Refresh()
        ' The final progress step comes after the file is closed, so it marks that the report was
        ' written.
        ProgressBar1.Value = ProgressBar1.Value + 1
        ProgressBar1.Refresh()
        Refresh()
        Label1.Text = "UPLOAD COMPLETE"
        ' Button1 is the only way this form moves on to UploadedCalFile, and it appears only once
        ' the report exists.
        Button1.Visible = True

    End Sub
End Class
End Namespace
