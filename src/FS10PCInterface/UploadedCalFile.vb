' Fills a read-only style report in TextBox1 when the form loads, then hands control back to
' GENUtilitiesForm when Button1 is clicked. The report draws on shared state set elsewhere: most
' values come from myFS10, while FiletoSaveLocation, CalMinFlow and CalMaxFlow are read directly.
' Each value gets its own labelled line followed by a bracketed code. The only writes back to that
' state are two blank-to-"N/A" substitutions on myFS10.
Namespace FS10PCInterface
Public Class UploadedCalFile
    ''' <summary>
    ''' The report is built by appending to TextBox1.Text one statement at a time, so the order of
    ''' lines in the box is exactly the order of these statements. Every line ends with vbNewLine,
    ''' which leaves an empty line after the last entry. Values are converted to text by the &amp;
    ''' operator under the current culture, so decimal separators and number formats follow the
    ''' machine's regional settings.
    ''' </summary>
    Private Sub UploadedCalFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = "CONTOSO FLOW SYSTEMS" & vbNewLine
        TextBox1.Text = TextBox1.Text & " " & vbNewLine
        ' The path is shown exactly as held. If FiletoSaveLocation is empty, the note still
        ' appears, with nothing after "saved in:".
        TextBox1.Text = TextBox1.Text & "NOTE: the file has been saved in: " & FiletoSaveLocation & vbNewLine & "The difference between Customer Max flow and Customer Min Flow equals the field set span and represents 0 to 100% of flow." & vbNewLine
        TextBox1.Text = TextBox1.Text & " " & vbNewLine

        TextBox1.Text = TextBox1.Text & "Eprom Version = " & myFS10.EpromVer & "  (*2)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Active Bank = " & myFS10.Bank & "  (*80)" & vbNewLine
        ' The "N/A" replacement is written into myFS10 itself, not only into the text, so later
        ' code that reads BankID sees "N/A" instead of a blank. In VB, the = comparison treats
        ' Nothing as equal to "", so a BankID of Nothing is replaced too.
        If myFS10.BankID = "" Then
            myFS10.BankID = "N/A"
        End If
        TextBox1.Text = TextBox1.Text & "Active Bank Description = " & myFS10.BankID & "  (*81)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Serial Number = " & myFS10.SerialNum & "  (*32)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "CO Number = " & myFS10.SOnum & "  (*33)" & vbNewLine
        ' TAG gets the same substitution, and it changes myFS10 in the same lasting way.
        If myFS10.TAG = "" Then
            myFS10.TAG = "N/A"
        End If
        TextBox1.Text = TextBox1.Text & "Tag Number = " & myFS10.TAG & "  (*35)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Flow Factor = " & myFS10.FlowFactor & "  (*36)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Intern. Switch Point = " & myFS10.SwitchPt & "  (*112)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Customer Flow Units = " & myFS10.UnitCustUnits & "  (*37)" & vbNewLine
        ' These two lines go with the span note written above. For example, with a Min of 2 and a
        ' Max of 12 the span is 10, so a flow of 7 is 50% of span.
        TextBox1.Text = TextBox1.Text & "Customer Min Flow = " & myFS10.UnitCustMinFlow & "  (*107)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Customer Max Flow = " & myFS10.UnitCustMaxFlow & "  (*108)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Customer Temp Units = " & myFS10.CustTempUnits & "  (*49)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Customer Min Temp = " & myFS10.CustMinTemp & "  (*126)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Customer Max Temp = " & myFS10.CustMaxTemp & "  (*127)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Line Size = " & myFS10.LineSize & "  (*38)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "KFactor 1 = " & myFS10.K1 & "  (*122)" & vbNewLine 'numbers come out as PCB numbers 
        TextBox1.Text = TextBox1.Text & "KFactor 2 = " & myFS10.K2 & "  (*123)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "KFactor 3 = " & myFS10.K3 & "  (*124)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "KFactor 4 = " & myFS10.K4 & "  (*125)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Filter = " & myFS10.Filter & "  (*119)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Output Mode = " & myFS10.OutputMode & "  (*10)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Freq Max Out = " & myFS10.FreqMaxOut & "  (*11)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Failsafe = " & myFS10.FailSafe & "  (*115)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Hysteresis = " & myFS10.Hysteresis & "  (*113)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Hysteresis Effect = " & myFS10.HysterEffect & "  (*114)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Max Hysteresis = " & myFS10.MaxHysteresis & "  (*120)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Delay On = " & myFS10.DelayOn & "  (*116)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Delay Off = " & myFS10.DelayOff & "  (*117)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Max Delay = " & myFS10.MaxDelay & "  (*121)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "NAMUR Enabled = " & myFS10.NamurEnable & "  (*46)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "NAMUR Low = " & myFS10.NamurLow & "  (*47)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "NAMUR High = " & myFS10.NamurHigh & "  (*48)" & vbNewLine
        ' Cal Min Flow and Cal Max Flow are taken from the shared CalMinFlow and CalMaxFlow values
        ' rather than from myFS10, unlike the lines around them.
        TextBox1.Text = TextBox1.Text & "Cal Min Flow = " & CalMinFlow & "  (*105)" & vbNewLine 'copy the Cal values over as the derived constants are not clearly defined as Pressure = a + bv2 + ....
        TextBox1.Text = TextBox1.Text & "Cal Max Flow = " & CalMaxFlow & "  (*106)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Parameter 1,1 = " & myFS10.C1_1 & "  (*95)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Parameter 2,1 = " & myFS10.C2_1 & "  (*96)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Parameter 3,1 = " & myFS10.C3_1 & "  (*97)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Parameter 4,1 = " & myFS10.C4_1 & "  (*98)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Parameter 5,1 = " & myFS10.C5_1 & "  (*99)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Parameter 1,2 = " & myFS10.C1_2 & "  (*100)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Parameter 2,2 = " & myFS10.C2_2 & "  (*101)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Parameter 3,2 = " & myFS10.C3_2 & "  (*102)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Parameter 4,2 = " & myFS10.C4_2 & "  (*103)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Parameter 5,2 = " & myFS10.C5_2 & "  (*104)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Dr Min = " & myFS10.drMin & "  (*92)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Dr Max = " & myFS10.drMax & "  (*93)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Cal Ref = " & myFS10.CalRef & "  (*89)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Tcslp = " & myFS10.Tcslp & "  (*90)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Tcslp0 = " & myFS10.Tcslp0 & "  (*91)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Min DAC = " & myFS10.MinDAC & "  (*110)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "Max DAC = " & myFS10.MaxDac & "  (*111)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "IREF = " & myFS10.IREF & "  (*131)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "IACT = " & myFS10.IACT & "  (*132)" & vbNewLine
        TextBox1.Text = TextBox1.Text & "RTD Type = " & myFS10.RTDType & "  (*45)" & vbNewLine
    End Sub

    ''' <summary>
    ''' GENUtilitiesForm is shown before this form is disposed, so a form stays on screen
    ''' throughout. Once disposed, this instance cannot be shown again, so showing the report again
    ''' needs a new instance, and its Load handler rebuilds the text from whatever the shared values
    ''' hold at that moment.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GENUtilitiesForm.Show()   'restore access to the program
        Me.Dispose()
    End Sub
End Class
End Namespace
