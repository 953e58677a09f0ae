Imports HardwareTester

Public Class InputTests
    <Fact>
    Public Sub InputsReachLampsDumpEncodersAndMachineId()
        Using tester As New TesterSession()
            ' WriteInput only sets registers and shows nothing on the form, so all six writes
            ' appear together when the SetInput on 0x303 pumps the timers.
            TesterSession.WriteInput(&H310, &H34)
            ' 0x311 and 0x310 combine into 0x1234, which is the 4660 expected for X; 0x313 and
            ' 0x312 combine into 0x2580, which is 9600 counts and is expected as 90 degrees.
            TesterSession.WriteInput(&H311, &H12)
            TesterSession.WriteInput(&H312, &H80)
            TesterSession.WriteInput(&H313, &H25)
            TesterSession.WriteInput(&H326, &H2)
            ' The expected machine ID 165 is 0xA5, the bitwise complement of the 0x5A written
            ' here.
            TesterSession.WriteInput(&H306, &H5A)
            ' 0x1D sets bits 0, 2, 3 and 4 and clears bit 1, which matches the four boxes expected
            ' checked and CheckBox1 expected clear.
            tester.SetInput(&H303, &H1D)
            Dim form = tester.Form
            Assert.True(form.chkEstopInput.Checked)
            Assert.False(form.CheckBox1.Checked)
            Assert.True(form.chkXAxisHomeSwitch.Checked)
            Assert.True(form.chkYAxisHomeSwitch.Checked)
            Assert.True(form.chkZAxisHomeSwitch.Checked)
            Assert.Contains("0x303 = 0x1D (Dig Input 1)", form.txtInputPortData.Text)
            Assert.Contains("0x327 = 0x00 (EHW Enc H)", form.txtInputPortData2.Text)
            Assert.Equal("4660", form.txtEncX.Text)
            Assert.Equal("90", form.txtIndexAngleX.Text)
            Assert.Equal("2", form.txtEHW.Text)
            Assert.Equal("165", form.txtMachineID.Text)
            Assert.Equal("0.0", form.txtXAxisRpm.Text)
            Assert.NotEqual("0", form.txtTimerHWIORunning.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EStopOffClearsNcReady()
        Using tester As New TesterSession()
            tester.MakeReady()
            Assert.True(tester.Form.chkNcReady4.Checked)
            ' Dropping the E-Stop input alone unchecks every NC-Ready box and clears output 6.
            tester.SetInput(&H303, 0)
            Assert.False(tester.Form.chkNcReady1.Checked)
            Assert.False(tester.Form.chkNcReady4.Checked)
            Assert.Contains("ClearDiscreteOutput 6", tester.Trace())
        End Using
    End Sub
End Class
