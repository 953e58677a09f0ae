Imports HardwareTester

Public Class OutputTests
    <Fact>
    Public Sub EveryOutputBoxSetsAndClearsItsSignal()
        Using tester As New TesterSession()
            Dim form = tester.Form
            ' Turns on the open-loop spindle test first, which enables pnlSpindle, so the spindle
            ' command boxes in the list respond to clicks.
            Click(form.chkEnableOpenLoopSpindleTest)
            For Each box As CheckBox In {form.chkCoolant, form.chkDoorLock, form.chkLubePump, form.chkToolUnclamp,
                                         form.chkStatusLight, form.chkOutputSpare1, form.chkOutputSpare2, form.chkOutputSpare3,
                                         form.chkTP23, form.chkXAxisServoReset, form.chkYAxisServoReset, form.chkZAxisServoReset,
                                         form.chkSpindleForwardCmd, form.chkSpindleReverseCmd, form.chkSpindleOrientCmd,
                                         form.chkSpindleResetCmd, form.chkSpindleTapCmd}
                ' Clearing the trace for each box leaves only that box's set and clear pair to
                ' compare.
                tester.ClearTrace()
                Click(box)
                Click(box)
                ' Each box keeps its output number in Tag, and two clicks must trace set and then
                ' clear for that number and nothing else.
                Dim signal As Integer = CInt(box.Tag)
                Assert.Equal(New String() {"SetDiscreteOutput " & signal, "ClearDiscreteOutput " & signal}, tester.Trace())
            Next
            Assert.Equal(27, CInt(form.chkCoolant.Tag))
        End Using
    End Sub

    <Fact>
    Public Sub OneClickOnAnNcReadyBoxTogglesAllFour()
        Using tester As New TesterSession()
            ' NC-Ready can be set only with the E-Stop input on, and one click on any of the four
            ' boxes checks all of them and sets output 6.
            tester.SetInput(&H303, 1)
            tester.ClearTrace()
            Click(tester.Form.chkNcReady2)
            Pump(100)
            Dim form = tester.Form
            Assert.True(form.chkNcReady1.Checked AndAlso form.chkNcReady2.Checked AndAlso form.chkNcReady3.Checked AndAlso form.chkNcReady4.Checked)
            Assert.Contains("SetDiscreteOutput 6", tester.Trace())
            ' A click on a different one of the four boxes clears them all, and clearing output 6
            ' is the last traced step.
            Click(form.chkNcReady3)
            Assert.False(form.chkNcReady1.Checked OrElse form.chkNcReady2.Checked OrElse form.chkNcReady3.Checked OrElse form.chkNcReady4.Checked)
            Assert.Equal("ClearDiscreteOutput 6", tester.Trace().Last())
        End Using
    End Sub

    <Fact>
    Public Sub RawWriteTakesDecimalOrHexUpTo255()
        Using tester As New TesterSession()
            Dim form = tester.Form
            ' Index 5 of the address list writes to port 773, which is 0x305.
            form.cmbOutputRawDataAddress.SelectedIndex = 5
            Dim writes As New List(Of String)
            ' Hex with 0x and decimal are accepted; 300 does not fit in a byte and abc is not a
            ' number, so both raise the refusal box and trace no OutPort line.
            For Each value As String In {"0x1A", "200", "300", "abc"}
                tester.ClearTrace()
                form.txtOutputRawDataValue.Text = value
                Dim shown = Answering(Sub() Click(form.btnWriteRawOutputData), Reply(DialogResult.OK))
                ' Joining trace and shown texts means an accepted value yields only its OutPort
                ' line and a refused one only the message.
                writes.Add(String.Join(",", tester.Trace().Concat(shown)))
            Next
            Dim refused As String = "Enter a value between 0 and 255 decimal or 0x0 to 0xFF hex."
            Assert.Equal(New String() {"OutPort 773 26", "OutPort 773 200", refused, refused}, writes)
        End Using
    End Sub
End Class
