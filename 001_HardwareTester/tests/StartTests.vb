Imports HardwareTester

Public Class StartTests
    <Fact>
    Public Sub StartFindsTheBoardAndClosingMakesTheMachineSafe()
        ' The session is not in a Using block because the trace is read after Dispose.
        Dim tester As New TesterSession()
        Assert.Equal("FPGA Found", tester.Form.txtFpgaInitStatus.Text)
        Assert.Equal(Drawing.Color.LawnGreen, tester.Form.txtFpgaInitStatus.BackColor)
        Assert.True(tester.Form.timerHWIO.Enabled)
        Assert.Contains("FPGA_Initialize", tester.Trace())
        Assert.Contains("WatchDogDisable", tester.Trace())

        tester.ClearTrace()
        tester.Dispose()
        ' Closing disables the three servos in order and then clears NC-Ready output 6, and
        ' nothing else is traced.
        Assert.Equal(New String() {"ServoXDisable", "ServoYDisable", "ServoZDisable", "ClearDiscreteOutput 6"}, tester.Trace())
    End Sub
End Class
