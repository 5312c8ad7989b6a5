' Stand-in for the FS10 meter, a device that is not rebuilt here. It opens the meter's end of the
' serial line (path as its argument) and answers the commands FlowMeterComm sends from a table of
' parameter values keyed by number; a value written is what the next read returns.
Imports System.Collections.Generic
Imports System.IO.Ports
Imports System.Linq
Imports System.Text

Module FS10Meter

    ReadOnly Values As New Dictionary(Of Integer, String) From {
        {2, "4.02"}, {10, "0"}, {11, "1000"}, {12, "0"}, {14, "3"},
        {32, "F10-0042"}, {33, "CO-7781"}, {34, "PN-1001"}, {35, "TAG-1"}, {36, "9.792"}, {37, "GPM"}, {38, "R,2,0,in"},
        {45, "1"}, {46, "0"}, {47, "3.6"}, {48, "21"}, {49, "0"}, {80, "1"}, {81, "GAS"},
        {85, "1.0"}, {86, "0.0"}, {87, "1.0"}, {88, "0.0"},
        {89, "12345"}, {90, "1"}, {91, "2.5"}, {92, "0.5"}, {93, "4.5"}, {94, "2.0"},
        {95, "1.000000E+00"}, {96, "2.000000E-01"}, {97, "3.000000E-02"}, {98, "4.000000E-03"}, {99, "5.000000E-04"},
        {100, "1.100000E+00"}, {101, "2.100000E-01"}, {102, "3.100000E-02"}, {103, "4.100000E-03"}, {104, "5.100000E-04"},
        {105, "0.25"}, {106, "50"}, {107, "0"}, {108, "20"}, {109, "0"}, {110, "400"}, {111, "3600"},
        {112, "1.5"}, {113, "5"}, {114, "1"}, {115, "1"}, {116, "0"}, {117, "0"}, {118, "0"}, {119, "4"}, {120, "20"}, {121, "60"},
        {122, "0"}, {123, "1"}, {124, "0"}, {125, "0"}, {126, "-40"}, {127, "100"}, {131, "1.25"}, {132, "1.24"},
        {220, "2.512"}, {221, "1.250"}, {223, "1.875"}, {224, "0.930"}, {227, "0.0412"}, {228, "1.2"}, {229, "0.35"},
        {230, "0.012"}, {232, "0.85"}, {233, "8.32"}, {235, "045"}, {236, "0"}, {238, "21.4"}}

    Sub Main(ByVal args As String())
        Dim port As New SerialPort(args(0))
        Dim command As New StringBuilder
        port.Open()
        Do
            Dim c As Integer = port.ReadChar()
            If c = 13 Then
                port.Write(Answer(command.ToString().Trim()) & ">")
                command.Clear()
            ElseIf c <> 10 Then
                command.Append(ChrW(c))
            End If
        Loop
    End Sub

    ' The reply before the closing ">": "N=value" CR for a parameter, tagged lines for the blocks,
    ' nothing for password, exit and save.
    Function Answer(ByVal command As String) As String
        If Not command.StartsWith("*") Then Return ""
        command = command.Substring(1)
        Select Case command.ToUpperInvariant()
            Case "INFO" : Return Tags(32, 33, 34, 35, 36)
            Case "MEAS" : Return Tags(220, 221, 223, 224, 227, 228, 229, 230, 232, 233, 238)
            Case "RCFG 0" : Return Tags(Enumerable.Range(89, 20).ToArray())
        End Select
        Dim equals As Integer = command.IndexOf("="c)
        Dim number As Integer
        If Not Integer.TryParse(If(equals < 0, command, command.Substring(0, equals)), number) Then Return ""
        If equals >= 0 Then Values(number) = command.Substring(equals + 1)
        Return number & "=" & Value(number) & vbCr
    End Function

    Function Tags(ByVal ParamArray numbers As Integer()) As String
        Return String.Concat(numbers.Select(Function(n) n.ToString("000") & "=" & Value(n) & vbCr))
    End Function

    Function Value(ByVal number As Integer) As String
        Dim text As String = ""
        Values.TryGetValue(number, text)
        Return text
    End Function

End Module
