Imports HardwareTester

Public Class PageTests
    <Fact>
    Public Sub SpindlePwmOutputsAndReadouts()
        Using tester As New TesterSession()
            Dim form = tester.Form
            ' Turning on the spindle test enables pnlSpindle, and turning it off again unchecks
            ' the forward command.
            Click(form.chkEnableOpenLoopSpindleTest)
            Assert.True(form.pnlSpindle.Enabled)
            tester.ClearTrace()
            form.updnPWMCommandSpindle.Value = 300
            Click(form.chkSpindleForwardCmd)
            ' The PWM value goes out on analog channel 3 before forward output 22 is set.
            Assert.Equal(New String() {"AnalogOut 3 300", "SetDiscreteOutput 22"}, tester.Trace())
            ' 0x323 stays 0, so the spindle count is 0x10, which is 16; 0x325 and 0x324 combine
            ' into 0x2580, which is 9600 counts and is expected as 90 degrees.
            TesterSession.WriteInput(&H322, &H10)
            TesterSession.WriteInput(&H324, &H80)
            tester.SetInput(&H325, &H25)
            Assert.Equal("16", form.txtEncSpindle.Text)
            Assert.Equal("90", form.txtIndexAngleSpindle.Text)
            Click(form.chkEnableOpenLoopSpindleTest)
            Assert.False(form.chkSpindleForwardCmd.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub HomeAtcThenTimeAtcMeasuresTheMoveBetweenTheLimits()
        Using tester As New TesterSession()
            Dim form = tester.Form
            ' Timing a move before homing raises two boxes, and the second says the ATC is not
            ' homed.
            Dim shown = Answering(Sub() Click(form.btnAtcTimeMove), Reply(DialogResult.OK), Reply(DialogResult.OK))
            Assert.Contains("ATC is not homed", shown(1))

            ' Choosing manual control raises one box, and switching back to automatic must uncheck
            ' the back command that manual control allowed.
            Answering(Sub() form.rdbAtcManualControl.Checked = True, Reply(DialogResult.OK))
            Click(form.chkAtcBackCommand)
            form.rdbAtcAutomaticControl.Checked = True
            Assert.False(form.chkAtcBackCommand.Checked)

            ' Homing runs with NC-Ready set, 0x304 at 1, and 0x303 at 0x9, which keeps bit 0
            ' (E-Stop) and sets bit 3.
            tester.MakeReady()
            TesterSession.WriteInput(&H304, 1)
            tester.SetInput(&H303, &H9)
            tester.ClearTrace()
            shown = Answering(Sub() Click(form.btnHomeATC), Press("btnGO"), Press("btnOk"))
            Assert.StartsWith("Home Y Axis and ATC", shown(0))
            Assert.Contains("Homing complete.", shown(1))
            ' Only these four steps are picked out of the trace, and they must appear in this
            ' order: Y servo on, drive at -100, servo off, then output 15 set.
            Dim steps = {"ServoYEnable", "AnalogOut 1 -100", "ServoYDisable", "SetDiscreteOutput 15"}
            Assert.Equal(steps, tester.Trace().Where(Function(l) steps.Contains(l)).ToArray())

            tester.ClearTrace()
            Answering(Sub() Click(form.btnAtcTimeMove), Reply(DialogResult.OK))
            ' Starting the timed move sets output 16 and clears output 15, and the readout holds a
            ' placeholder text until the inputs change.
            Assert.Equal(New String() {"SetDiscreteOutput 16", "ClearDiscreteOutput 15"}, tester.Trace())
            Assert.Equal("Timing move... ", form.txtAtcMoveTime.Text)
            TesterSession.WriteInput(&H304, 0)
            ' After 0x304 drops and bit 7 of 0x303 is added, the readout must be a number below 1
            ' with two decimals.
            tester.SetInput(&H303, &H81)
            Assert.Matches("^0\.[0-9]{2}$", form.txtAtcMoveTime.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BrakeTestingAsksThenEnablesTheBrakeBox()
        Using tester As New TesterSession()
            Dim form = tester.Form
            ' Cancelling the warning leaves the brake box disabled.
            Answering(Sub() Click(form.chkEnabkeBrakeTesting), Reply(DialogResult.Cancel))
            Assert.False(form.chkEnableBrake.Enabled)
            Dim shown = Answering(Sub() Click(form.chkEnabkeBrakeTesting), Reply(DialogResult.OK))
            Assert.StartsWith("This will enable testing the Z-Axis brake.", Assert.Single(shown))
            Assert.True(form.chkEnableBrake.Enabled)
            Assert.True(form.chkEnabkeBrakeTesting.Checked)
            tester.ClearTrace()
            Click(form.chkEnableBrake)
            Assert.Equal(New String() {"SetDiscreteOutput 14"}, tester.Trace())
            ' Turning brake testing off disables the brake box and clears output 14 as its last
            ' step.
            Click(form.chkEnabkeBrakeTesting)
            Assert.False(form.chkEnableBrake.Enabled)
            Assert.Equal("ClearDiscreteOutput 14", tester.Trace().Last())
        End Using
    End Sub

    <Fact>
    Public Sub DebugTabTimerAndTimings()
        Using tester As New TesterSession()
            Dim form = tester.Form
            ' The spinner value goes straight into timerHWIO.Interval.
            form.updnIOTimerInterval.Value = 20
            Assert.Equal(20, form.timerHWIO.Interval)
            Assert.NotEqual("", form.txtMaxTimeBtwnIO.Text)
            ' The form does not catch the debug button's exception, so it reaches the test as
            ' OverflowException.
            Assert.Throws(Of OverflowException)(Sub() Click(form.btnDivideByZero))
        End Using
    End Sub

    <Fact>
    Public Sub OnlyTheSelectedPageShowsAndLimitedAccessPagesHideUntilSpare3OrTheBackDoor()
        Using tester As New TesterSession()
            Dim form = tester.Form
            ' Lists the pages that are visible; the form keeps only the selected page visible, or
            ' none.
            Dim shownPages = Function() form.Tabs.TabPages.Cast(Of TabPage)().Where(Function(p) p.Visible).ToArray()
            form.Tabs.SelectedTab = form.TabPage4
            Assert.Equal({form.TabPage4}, shownPages())
            form.Tabs.SelectedTab = form.TabPage13
            ' Without access, the limited page stays hidden along with its debug button, and only
            ' the back-door button is offered.
            Assert.Empty(shownPages())
            Assert.False(form.btnDivideByZero.Visible)
            Assert.True(form.btnBackDoor.Visible)
            ' Bit 6 of 0x305 grants access, but it is checked when a page is selected, so the test
            ' selects another page first and then page 13.
            tester.SetInput(&H305, &H40)
            form.Tabs.SelectedTab = form.TabPage2
            Assert.Equal({form.TabPage2}, shownPages())
            form.Tabs.SelectedTab = form.TabPage13
            Assert.Equal({form.TabPage13}, shownPages())
            Assert.True(form.btnDivideByZero.Visible)
            Assert.False(form.chkWatchDogDisabled.Visible)
            ' Access is checked again on every selection, so after clearing the input, selecting
            ' page 13 hides it again.
            tester.SetInput(&H305, 0)
            form.Tabs.SelectedTab = form.TabPage2
            form.Tabs.SelectedTab = form.TabPage13
            Assert.Empty(shownPages())
            ' The back door grants access without the input and then hides itself, and ordinary
            ' pages still show normally afterwards.
            Click(form.btnBackDoor)
            Assert.Equal({form.TabPage13}, shownPages())
            Assert.False(form.btnBackDoor.Visible)
            form.Tabs.SelectedTab = form.TabPage1
            Assert.Equal({form.TabPage1}, shownPages())
        End Using
    End Sub
End Class
