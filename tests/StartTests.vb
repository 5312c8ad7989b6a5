''' <summary>
''' Writes test values into numbered parameter slots, refreshes the main form and its flow and
''' temperature readouts, then checks the labels and check box they feed. Whatever Write returns for
''' each key is kept and written back in the Finally block, whether or not an assertion fails.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainFormShowsIdentitySettingsFlowAndTemperature()
        Dim form = Connect()
        Dim saved As New Dictionary(Of Integer, String)
        Dim values As New Dictionary(Of Integer, String) From {
            {32, "SN-77"}, {33, "ORD-5"}, {35, "LINE-3"}, {36, "2.5"}, {37, "LPM"}, {112, "10"},
            {80, "2"}, {81, "LIQUID"}, {2, "4.10"}, {233, "12.5"}, {238, "23.46"}, {49, "1"}}
        Try
            For Each v In values : saved(v.Key) = Write(v.Key, v.Value) : Next
            GetMainFormParam()
            UpdateFlow_and_Temp()
            Assert.Equal("SN-77", form.Label6.Text)
            Assert.Equal("ORD-5", form.Label8.Text)
            Assert.Equal("LINE-3", form.Label21.Text)
            Assert.Equal("4.10", form.Label13.Text)
            Assert.Equal("2", form.Label10.Text)
            Assert.Equal("LIQUID", form.Label12.Text)
            Assert.Equal("25.00", form.Label16.Text)
            Assert.Equal("12.50", form.Label3.Text)
            ' Key 238 holds 23.46 but is expected back as 23.5, rounded to one decimal place.
            Assert.Equal("23.5", form.Label4.Text)
            Assert.Equal("LPM", form.Label17.Text)
            Assert.Equal("LPM", form.Label19.Text)
            Assert.True(form.CheckBox1.Checked)
        Finally
            For Each v In saved : Write(v.Key, v.Value) : Next
            SerialCommOnOff(0)
        End Try
    End Sub

End Class
