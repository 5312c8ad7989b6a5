' Helpers that reach the program's own default forms and the stand-in meter on FS10_PORT.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Meter

    ' MainForm of this thread, its port pointed at the stand-in and open.
    Function Connect() As MainForm
        Dim form As MainForm = Global.My.MyProject.Forms.MainForm
        If Not form.SerialPort1.IsOpen Then form.SerialPort1.PortName = Environment.GetEnvironmentVariable("FS10_PORT")
        SerialCommOnOff(1)
        Return form
    End Function

    Function Read(ByVal number As Integer) As String
        Dim io As String = CStr(number)
        FlowMeterComm("UNIVERSAL", "FS10", io, io)
        Return io
    End Function

    ' Runs the call on a thread of its own and tells whether it ended in time, so that a call that
    ' hangs, or waits on a message box, fails its test instead of blocking the run.
    Function EndsWithin(ByVal seconds As Integer, ByVal run As Action) As Boolean
        Dim worker As New Threading.Thread(Sub() run()) With {.IsBackground = True}
        worker.Start()
        Return worker.Join(seconds * 1000)
    End Function

    ' Writes the value and returns the one it replaced.
    Function Write(ByVal number As Integer, ByVal value As String) As String
        Dim old As String = Read(number)
        Dim io As String = number & "=" & value
        FlowMeterComm("UNIVERSAL", "FS10", io, io)
        Return old
    End Function

End Module
