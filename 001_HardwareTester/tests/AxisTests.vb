Imports HardwareTester

Public Class AxisTests
    <Fact>
    Public Sub GoToHomeIsRefusedUntilReadyThenStopsAtTheHomeSwitch()
        Using tester As New TesterSession()
            Dim form = tester.Form
            ' Before MakeReady the form refuses to home and shows a message, and it must not have
            ' driven channel 0 at the homing value 60.
            Dim shown = Answering(Sub() Click(form.btnGoToHomeX), Reply(DialogResult.OK))
            Assert.StartsWith("The axis is not enabled", Assert.Single(shown))
            Assert.DoesNotContain("AnalogOut 0 60", tester.Trace())

            tester.MakeReady()
            Click(form.chkOpenLoopTestXYZA)
            Click(form.chkEnableXAxis)
            tester.ClearTrace()
            Click(form.btnGoToHomeX)
            Assert.Equal(New String() {"AnalogOut 0 60"}, tester.Trace())
            ' Once this input is set, the form must zero channel 0, disable the X servo and
            ' uncheck its enable box, in that order.
            tester.SetInput(&H303, &H5)
            Assert.Equal(New String() {"AnalogOut 0 60", "AnalogOut 0 0", "ServoXDisable"}, tester.Trace().Take(3).ToArray())
            Assert.False(form.chkEnableXAxis.Checked)

            Click(form.chkEnableZAxis)
            tester.ClearTrace()
            ' Homing Z first asks for the brake to be released, and discrete output 14 comes on
            ' ahead of the drive on channel 2.
            shown = Answering(Sub() Click(form.btnGoToHomeZ), Reply(DialogResult.OK))
            Assert.StartsWith("Press OK to release the Z-Brake", Assert.Single(shown))
            Assert.Equal(New String() {"SetDiscreteOutput 14", "AnalogOut 2 60"}, tester.Trace())
        End Using
    End Sub

    <Fact>
    Public Sub EnableBiasStopAndDacPulse()
        Using tester As New TesterSession()
            Dim form = tester.Form
            tester.MakeReady()
            Click(form.chkOpenLoopTestXYZA)
            tester.ClearTrace()
            Click(form.chkEnableYAxis)
            ' Enabling an axis writes zero to its channel before the servo is switched on.
            Assert.Equal(New String() {"AnalogOut 1 0", "ServoYEnable"}, tester.Trace())

            tester.ClearTrace()
            form.txtYAxisBias.Text = "7"
            ' The text box drives the slider, and the Y output is the negated bias, so 7 gives −7;
            ' an X bias of 40000 is held at 20.
            Assert.Equal(7, form.sliderYAxisBias.Value)
            Assert.Equal("AnalogOut 1 -7", tester.Trace().Last())
            form.txtXAxisBias.Text = "40000"
            Assert.Equal(20, form.sliderXAxisBias.Value)

            tester.ClearTrace()
            Click(form.btnStopY)
            ' Stopping Y rewrites all three channels with their biases (X 20, Y −7, Z 0), not only
            ' Y's.
            Assert.Equal(New String() {"AnalogOut 0 20", "AnalogOut 1 -7", "AnalogOut 2 0"}, tester.Trace())

            form.updnPulseDurationY.Value = 50
            tester.ClearTrace()
            Click(form.btnExecutePwmPulseY)
            Assert.Equal(New String() {"AnalogOut 1 -40"}, tester.Trace())
            ' When the pulse time has passed, the form sends the same three bias writes as Stop,
            ' so 300 ms of pumping must be enough to end the pulse.
            Pump(300)
            Assert.Equal(New String() {"AnalogOut 1 -40", "AnalogOut 0 20", "AnalogOut 1 -7", "AnalogOut 2 0"}, tester.Trace())
        End Using
    End Sub

    <Fact>
    Public Sub PerformAxisTestRunsTheSequenceAndReportsTheTach()
        Using tester As New TesterSession()
            Dim form = tester.Form
            tester.MakeReady()
            tester.ClearTrace()
            ' The first box picks the direction and the second is the running log, closed with OK;
            ' the motion check is expected to fail here.
            Dim shown = Answering(Sub() Click(form.btnAxisTestX), Press("btnGoPlus"), Press("btnOk"))
            Assert.Equal(2, shown.Count)
            Assert.Contains("Starting X-Axis test in the positive direction", shown(1))
            Assert.Contains("PASS - No active faults", shown(1))
            Assert.Contains("FAIL  - Motion detected was less that expected", shown(1))
            Assert.EndsWith("Test complete." & vbCrLf, shown(1))
            Dim trace = tester.Trace()
            Dim steps = {"ServoXEnable", "SetDiscreteOutput 3", "ClearDiscreteOutput 3", "AnalogOut 0 50", "ServoXDisable"}
            ' Only the order of these five hardware steps is checked, so other trace lines may
            ' fall between them.
            Assert.Equal(steps, trace.Where(Function(l) steps.Contains(l)).ToArray())

            tester.ClearTrace()
            ' Cancelling the direction box must leave the hardware untouched.
            shown = Answering(Sub() Click(form.btnAxisTestX), Press("btnCancel"))
            Assert.Single(shown)
            Assert.Empty(tester.Trace())

            ' Abort, pressed on the running log once the servo is on, disables it and holds the log.
            Dim aborter As New Timer With {.Interval = 50}
            AddHandler aborter.Tick,
                Sub()
                    For Each box As DialogBox In Application.OpenForms.OfType(Of DialogBox)().ToArray()
                        If box.btnAbort.Visible AndAlso box.lblText.Text.Contains("Clearing faults") Then Press("btnAbort")(box)
                    Next
                End Sub
            aborter.Start()
            shown = Answering(Sub() Click(form.btnAxisTestX), Press("btnGoMinus"), Press("btnOk"))
            aborter.Dispose()
            Assert.Contains("TEST ABORTED!", shown(1))
            Assert.DoesNotContain("Test complete.", shown(1))
            ' The last servo command must be a disable, so an abort does not leave the X servo on.
            Assert.Equal("ServoXDisable", tester.Trace().Where(Function(l) l.StartsWith("Servo")).Last())
        End Using
    End Sub
End Class
