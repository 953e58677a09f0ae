Imports HardwareTester

Public Class AnalogTests
    <Fact>
    Public Sub VoltagesBitsAndSteps()
        Using tester As New TesterSession()
            Dim form = tester.Form
            ' Checking the Y box routes the analog test output to channel 1, as every AnalogOut
            ' line in the trace below shows.
            Click(form.chkAnalogTestY)
            tester.ClearTrace()
            Click(form.cmdAnalogTestPlus5V)
            ' The scale is 1024 counts for 5 V in a 12-bit two's-complement code, so +10 V, which
            ' would need 2048, stops at 2047, and −10 V is −2048 (1000 0000 0000).
            Assert.Equal("0100 0000 0000", form.txtAnalogTestCmdBinary.Text)
            Assert.Equal("5.000", form.txtAnalogTestCmdDecimal.Text)
            Click(form.cmdAnalogTestPlus10V)
            Assert.Equal("0111 1111 1111", form.txtAnalogTestCmdBinary.Text)
            Click(form.cmdAnalogTestMinus10V)
            Assert.Equal("1000 0000 0000", form.txtAnalogTestCmdBinary.Text)
            Assert.Equal(New String() {"AnalogOut 1 1024", "AnalogOut 1 2047", "AnalogOut 1 -2048"}, tester.Trace())

            Click(form.cmdAnalogTestBinaryUp)
            Assert.Equal("0000 0000 0010", form.txtAnalogTestCmdBinary.Text)
            Click(form.cmdAnalogTestBinaryDown)
            Click(form.cmdAnalogTestBinaryDown)
            Assert.Equal("0000 0000 0000", form.txtAnalogTestCmdBinary.Text)
            ' Thirteen presses, one more than the code has bits, must end at the largest positive
            ' code, 2047, rather than wrapping.
            For bit As Integer = 0 To 12
                Click(form.cmdAnalogTestBinaryUp)
            Next
            Assert.Equal("0111 1111 1111", form.txtAnalogTestCmdBinary.Text)
            Assert.Equal("AnalogOut 1 2047", tester.Trace().Last())

            ' The decimal box shows the voltage the counts really give: 1.1 V is 225.28 counts,
            ' kept as 225, which is 225 × 5 / 1024 = 1.099 V; 0.9 V gives 184 counts, shown as
            ' 0.898.
            form.txtCommandedVoltage.Text = "1"
            Click(form.cmdCmdVoltageUp)
            Assert.Equal("1.099", form.txtAnalogTestCmdDecimal.Text)
            Click(form.cmdVoltageDn)
            Click(form.cmdVoltageDn)
            Assert.Equal("0.898", form.txtAnalogTestCmdDecimal.Text)

            Click(form.chkAnalogTestSpindle)
            Assert.Equal("AnalogOut 3 0", tester.Trace().Last())

            form.txtCommandedVoltage.Text = "abc"
            Dim shown = Answering(Sub() Click(form.cmdEnterVoltage), Reply(DialogResult.OK))
            Assert.Equal("Enter a numeric value!", Assert.Single(shown))
        End Using
    End Sub
End Class
