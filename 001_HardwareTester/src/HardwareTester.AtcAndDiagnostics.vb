' Runs the machine hardware test form's axis-homing, ATC and diagnostics features by reading and
' writing I/O ports through HWServerLiteImport. timerHWIO polls every input port into
' m_dicInputPorts, drops NC READY when the E-stop input is off, and stops any axis whose homing
' flag is set once its home switch shows. timerDisplayUpdate turns those stored bytes into text,
' checkbox states, encoder counts and angles. The Y/ATC homing handler starts an open-loop move
' with timerPulse and then waits for timerHWIO to clear m_bHomingYInProgress. The ATC limit-switch
' handlers end the timing that startAtcMoveTime begins. InitFPGA must succeed before timerHWIO is
' enabled, so no polling runs without it.
Partial Public Class HardwareTester
    Inherits System.Windows.Forms.Form

    '-----------------------------------------------------------------------------------------------------------------
    'ATC
    Private Sub btnHomeATC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHomeATC.Click
        ' The sender's parent Tag is quoted in the servo-fault message, so the Home button's
        ' container must carry a Tag.
        Dim selectedButton As Button = CType(sender, Button)
        Dim machine_axis_enable As CheckBox
        Const LOOP_INTERVAL As Integer = 40000
        Const COUNT_PER_LOOP As Integer = 100
        Dim machine_axis As Integer = 0
        Dim Direction As Integer = 1
        Dim CCW_Multiplier As Integer = 1
        Dim servo_fault As CheckBox
        Dim servo_reset As CheckBox
        Dim actualCommand As Integer = 0

        machine_axis_enable = chkEnableXAxis
        servo_fault = chkServoFaultX
        servo_reset = chkXAxisServoReset

        ' get Y axis control from user interface
        machine_axis = 1
        ' For Y the multiplier is -1, so the command sent at the move step is 100 * -1 = -100 on
        ' analog channel 1.
        CCW_Multiplier = -1
        machine_axis_enable = chkEnableYAxis
        servo_fault = chkServoFaultY
        servo_reset = chkYAxisServoReset

        ' Precondition: NC READY must be on. chkNcReady_Click keeps chkNcReady1 in step with the
        ' other three, and timerHWIO clears all four whenever the E-stop input is unchecked.
        If Not chkNcReady1.Checked Then
            MsgBox("The machine is not enabled." & ControlChars.CrLf & _
             " Make sure E-Stop is out then click the " & ControlChars.CrLf & _
             "green NC READY check box to enable the machine.", _
               MsgBoxStyle.Information, "Machine is not enabled")
            Return
        End If

        ' frmHoming is first shown modally to get the GO/CANCEL choice, then shown modelessly as a
        ' running status log, and finally shown modally again with only DONE visible.
        Dim frmHoming As New DialogBox
        Dim results As DialogBox.Results
        ' 75 pixels inset from upper left corner of screen
        frmHoming.Left = 75
        frmHoming.Top = 25

        ' always on top
        frmHoming.TopMost = True
        ' set the title of the message form
        frmHoming.setTitle("Home Y Axis and ATC")
        Dim feedbackMessage As String = "This will home the Y-axis and ATC with the following steps:" & vbCrLf & _
            "1.  Enable servo amp " & vbCrLf & _
            "2.  Reset any servo faults" & vbCrLf & _
            "3.  Confirm all faults are cleared" & vbCrLf & _
            "4.  Command Y Axis to home" & vbCrLf & _
            "5.  Wait for Y to complete homing move" & vbCrLf & _
            "6.  Command ATC to back postion" & vbCrLf & _
            "6.  Disable servo amp" & vbCrLf & vbCrLf & _
            "Click GO to start the homing process " & vbCrLf & _
            "or press Cancel to exit homing."
        ' process events and check if Abort has been pressed
        ' wait 10 ms so the user has a chance to click the abort button
        If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 10) Then GoTo AbortHoming
        frmHoming.setButtonVisibility(True, False, False, True, False, False) ' visible GO and CANCEL
        ' ShowDialog blocks until the user picks a button, and getResults then reports which one
        ' it was.
        frmHoming.ShowDialog()
        results = frmHoming.getResults()
        ' CANCEL closes the dialog and leaves before any output is touched. Every other result
        ' falls through to the homing sequence.
        Select Case results
            Case DialogBox.Results.CANCEL
                frmHoming.Close()
                Exit Sub
            Case Else
        End Select

        Dim message As String = " direction not set "
        ' Worked case: GO_POSITIVE gives 1 * -1 = -1, and GO_NEGATIVE gives (-1 * 1) * -1 = 1.
        Select Case results
            Case DialogBox.Results.GO_POSITIVE
                ' CCW_Multiplier is used here because some of the homing jumpers are CW on the cable. 
                ' see iflt_Z adjustments in the HOA task setup.
                Direction = Direction * CCW_Multiplier

                message = " in the positive direction"
            Case DialogBox.Results.GO_NEGATIVE
                Direction = (-1 * Direction) * CCW_Multiplier
                message = " in the negative direction"
            Case Else
        End Select
        actualCommand = COUNT_PER_LOOP * Direction
        ' make all the buttons inVisible except disabled. 
        frmHoming.setButtonVisibility(False, False, False, False, False, True)
        ' show to refresh the buttons.
        frmHoming.Show()

        ' The log is restarted here. Each UpdateStatus_DoEvents_CheckAbort call redraws it, waits
        ' the given milliseconds while pumping events, and returns True if Abort was pressed,
        ' which jumps to AbortHoming.
        feedbackMessage = "Starting Y-Axis and ATC Homing..." & vbCrLf
        If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 1000) Then GoTo AbortHoming

        feedbackMessage &= "Enabling servo ..." & vbCrLf
        If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 200) Then GoTo AbortHoming
        ' Changing the enable checkbox's state is what enables the amplifier. The one-second wait
        ' after it gives the amp time before faults are reset.
        machine_axis_enable.CheckState = System.Windows.Forms.CheckState.Checked
        If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 1000) Then GoTo AbortHoming

        feedbackMessage &= "Clearing faults ..." & vbCrLf
        ' The reset checkbox is one of the discrete outputs in
        ' chkOutputDiscrete_CheckStateChanged. Going low, high for 1 s, then low again drives a
        ' clean reset pulse on the hardware line.
        servo_reset.CheckState = System.Windows.Forms.CheckState.Unchecked
        If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 200) Then GoTo AbortHoming

        servo_reset.CheckState = System.Windows.Forms.CheckState.Checked
        If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 1000) Then GoTo AbortHoming
        servo_reset.CheckState = System.Windows.Forms.CheckState.Unchecked
        If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 2000) Then GoTo AbortHoming
        ' The fault checkbox is read only after the 2 s settle, so a fault that clears with the
        ' reset pulse is not reported.
        If servo_fault.Checked Then
            feedbackMessage &= "   FAIL - servo amp fault active!" & vbCrLf
            feedbackMessage += "   Check " + selectedButton.Parent.Tag + " for loose " + vbCrLf + _
                "   cables.  Also check servo LED " + vbCrLf + _
                "   display for fault status in upper" + vbCrLf + _
                "   drive electronics cabinet." + vbCrLf
            If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 100) Then GoTo AbortHoming
            feedbackMessage &= "Disabling servo ..." & vbCrLf
            If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 200) Then GoTo AbortHoming

            machine_axis_enable.CheckState = System.Windows.Forms.CheckState.Unchecked
            If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 1000) Then GoTo AbortHoming

            ' A fault ends the sequence here without commanding any motion. The final wait ignores
            ' Abort because nothing is left to undo.
            feedbackMessage &= "Home failed." & vbCrLf
            'allow this to fail
            UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 1000)
        Else
            feedbackMessage &= "No active faults" & vbCrLf
            If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 1000) Then GoTo AbortHoming
            feedbackMessage &= "Commanding axis ..." & vbCrLf
            If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 1000) Then GoTo AbortHoming

            ' The command is fixed by CCW_Multiplier at this point: 100 * -1 = -100 counts for Y.
            actualCommand = COUNT_PER_LOOP * CCW_Multiplier

            ' This writes the command to the analog output and arms timerPulse for LOOP_INTERVAL
            ' (40000 ms). When the timer fires, timerPwmPulse_Tick restores every axis bias, which
            ' ends the move even if the home switch never trips.
            executeOpenLoopMove(LOOP_INTERVAL, actualCommand, machine_axis)
            'Home the y axis
            m_bHomingYInProgress = True
            ' timerHWIO clears m_bHomingYInProgress once the Y home switch checkbox is set. It
            ' also restores the Y bias and disables the axis. The only ways out of this loop are
            ' that switch or Abort, and one dot is added per second of waiting.
            Do While m_bHomingYInProgress
                feedbackMessage &= "."
                If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 1000) Then GoTo AbortHoming
            Loop
            feedbackMessage &= vbCrLf

            ' The ATC is only commanded back if it already sits on the back limit switch. The
            ' front command is cleared before the back command is set, so both outputs are never
            ' on together.
            If chkAtcBackLimitSw.Checked Then
                feedbackMessage &= "Commanding ATC to back postion ..." & vbCrLf
                If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 100) Then GoTo AbortHoming
                Me.chkAtcFrontCommand.Checked = False
                Me.chkAtcBackCommand.Checked = True
            Else
                feedbackMessage &= "The ATC is not on the back limit switch. " & vbCrLf & _
                    "Move it all back ""Home ATC"" again." & vbCrLf
                UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 100)
                ' Not being on the back switch is handled through the abort path, which disables
                ' the servo and leaves the DONE button as the only way out.
                GoTo AbortHoming
            End If

            'disable the axis
            feedbackMessage &= "Disabling servo ..." & vbCrLf
            If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 200) Then GoTo AbortHoming

            machine_axis_enable.CheckState = System.Windows.Forms.CheckState.Unchecked
            If UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 1000) Then GoTo AbortHoming

            feedbackMessage &= "Homing complete." & vbCrLf
            'allow this to fail
            UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 1000)
            'show the done button and wait for user to click done or close button (X).
            frmHoming.setButtonVisibility(False, False, False, False, True, False)
            frmHoming.ShowDialog()
            frmHoming.Dispose()
            Exit Sub
        End If


' Reached by Abort at any step or by the ATC not being on its back switch. In every case the axis
' enable is cleared before the user can dismiss the dialog.
AbortHoming:
        feedbackMessage &= "   HOMING ABORTED!" & vbCrLf
        UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 100)
        'disable the axis
        machine_axis_enable.CheckState = System.Windows.Forms.CheckState.Unchecked
        feedbackMessage &= "Disabling Servo. " & vbCrLf
        UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 100)
        feedbackMessage &= "Done. " & vbCrLf
        UpdateStatus_DoEvents_CheckAbort(feedbackMessage, frmHoming, 100)
        'show the done button and wait for user to click done or close button (X).
        frmHoming.setButtonVisibility(False, False, False, False, True, False)
        frmHoming.ShowDialog()
        frmHoming.Dispose()
    End Sub

    ''' <summary>
    ''' When the ATC reaches the front switch, the move timing is ended. computeAtcMoveTime ignores
    ''' the event if no timing is running.
    ''' </summary>
    Private Sub chkAtcFrontLimitSw_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAtcFrontLimitSw.CheckedChanged
        If chkAtcFrontLimitSw.Checked Then
            computeAtcMoveTime()
        End If
    End Sub


    ''' <summary>
    ''' This is the same as the front switch: arriving on the back switch ends a timed move that was
    ''' started toward it.
    ''' </summary>
    Private Sub chkAtcBackLimitSw_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAtcBackLimitSw.CheckedChanged
        If chkAtcBackLimitSw.Checked Then
            computeAtcMoveTime()
        End If
    End Sub

    ''' <summary>
    ''' The timing test needs the ATC both sitting on a limit switch and commanded to that end, that
    ''' is, homed. It flips the command toward the other end, and startAtcMoveTime records the
    ''' start. The opposite limit-switch handler stops the clock.
    ''' </summary>
    Private Sub btnAtcTimeMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtcTimeMove.Click
        Dim ans As MsgBoxResult = MsgBox("Press OK to start ATC motion or " & ControlChars.CrLf & _
                                         "press ""X"" to Cancel. " & ControlChars.CrLf & ControlChars.CrLf & _
                                         "STAY CLEAR OF ATC!  " _
                                         , MsgBoxStyle.OkCancel, "STAY CLEAR OF ATC!")
        If ans = MsgBoxResult.Ok Then
            'if the ATC is on the back limit switch, move it foward
            If chkAtcBackLimitSw.Checked And chkAtcBackCommand.Checked Then
                chkAtcFrontCommand.Checked = True
                chkAtcBackCommand.Checked = False
                startAtcMoveTime()
            ElseIf chkAtcFrontLimitSw.Checked And chkAtcFrontCommand.Checked Then
                chkAtcFrontCommand.Checked = False
                chkAtcBackCommand.Checked = True
                startAtcMoveTime()
            Else
                MsgBox("ATC is not homed.  The ATC must be homed before " & ControlChars.CrLf & _
                       "the timing test is performed.  Press ""Home ATC"" button." _
                               , MsgBoxStyle.Information, "ATC Not Homed")
            End If
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck, so the air warning appears only when manual
    ''' is chosen. The command boxes are enabled and the automated buttons disabled whichever way
    ''' the radio moved.
    ''' </summary>
    Private Sub rdbAtcManualControl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbAtcManualControl.CheckedChanged
        If rdbAtcManualControl.Checked Then
            MsgBox("Disconnect the air line before commanding the ATC to move!", MsgBoxStyle.Exclamation, "Warning! Disconnect Air Pressure")
        End If
        chkAtcBackCommand.Enabled = True
        chkAtcFrontCommand.Enabled = True
        btnAtcTimeMove.Enabled = False
        btnHomeATC.Enabled = False
    End Sub

    ''' <summary>
    ''' This is the reverse of manual mode. Both ATC commands are also cleared, which turns their
    ''' outputs off, except during form load when no outputs should be written.
    ''' </summary>
    Private Sub rdbAtcAutomaticControl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbAtcAutomaticControl.CheckedChanged
        chkAtcBackCommand.Enabled = False
        chkAtcFrontCommand.Enabled = False
        btnAtcTimeMove.Enabled = True
        btnHomeATC.Enabled = True
        If Not m_bFormLoading Then
            chkAtcBackCommand.Checked = False
            chkAtcFrontCommand.Checked = False
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------------------
    'DIAGNOSTICS Tab
    '-----------------------------------------------------------------------------------------------------------------
    Private Sub chkOutputDiscrete_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCoolant.CheckedChanged, _
                      chkSpindleForwardCmd.CheckedChanged, chkSpindleOrientCmd.CheckedChanged, _
                      chkSpindleReverseCmd.CheckedChanged, chkToolUnclamp.CheckedChanged, _
                      chkDoorLock.CheckedChanged, chkLubePump.CheckedChanged, _
                      chkEnableBrake.CheckedChanged, chkStatusLight.CheckedChanged, _
                      chkTP23.CheckedChanged, chkSpindleResetCmd.CheckedChanged, _
                      chkSpindleTapCmd.CheckedChanged, _
                      chkAtcFrontCommand.CheckedChanged, chkAtcBackCommand.CheckedChanged, _
                      chkOutputSpare1.CheckedChanged, chkOutputSpare2.CheckedChanged, chkOutputSpare3.CheckedChanged, _
                      chkXAxisServoReset.CheckedChanged, chkYAxisServoReset.CheckedChanged, chkZAxisServoReset.CheckedChanged, _
                      chkNcReady1.CheckedChanged, chkNcReady2.CheckedChanged, chkNcReady3.CheckedChanged, chkNcReady4.CheckedChanged


        ' This one handler drives every listed discrete output. The checkbox Tag identifies the
        ' output, checking sets it and unchecking clears it. Changes made in code, such as homing
        ' steps, NC READY mirroring or E-stop, reach the hardware the same way.
        If TypeOf (sender) Is CheckBox Then
            Dim chk As CheckBox = CType(sender, CheckBox)
            If chk.Checked Then
                HWServerLiteImport.SetDiscreteOutput(chk.Tag)
            Else
                HWServerLiteImport.ClearDiscreteOutput(chk.Tag)
            End If
        End If
    End Sub

    Private Sub btnWriteRawOutputData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteRawOutputData.Click
        Dim portAddress As String = ""
        Dim portData As String = ""
        Dim intPortAddress As Integer = 0
        Dim intPortData As Integer = 0

        'get data from form controls
        If Not IsNothing(cmbOutputRawDataAddress.SelectedItem) Then
            portAddress = cmbOutputRawDataAddress.SelectedItem.ToString
        End If
        portData = txtOutputRawDataValue.Text.ToUpper

        'exit if there is no data
        If portAddress.Trim = "" Or portData.Trim = "" Then Exit Sub

        ' Address items are expected in "0x..." form. Substring(2) drops the prefix and the rest
        ' is parsed as hex, so "0x378" gives 888.
        intPortAddress = Convert.ToInt32(portAddress.Substring(2), 16)

        Try
            ' portData was upper-cased, so a "0x" prefix is searched for as "0X". Worked cases:
            ' "0x1F" parses as hex to 31, "200" as decimal to 200, and "abc" becomes -1 and fails
            ' the range check. A value such as "1.5" passes IsNumeric but throws in ToInt32, which
            ' ends in the Catch.
            If portData.IndexOf("0X") = -1 Then
                If IsNumeric(portData) Then
                    intPortData = Convert.ToInt32(portData, 10)
                Else
                    intPortData = -1
                End If
            Else
                intPortData = Convert.ToInt32(portData, 16)
            End If

            ' Only a single byte (0 to 255) is written to the port. Anything else gets the same
            ' message as a parse failure.
            If intPortData >= 0 And intPortData <= 255 Then
                HWServerLiteImport.OutPort(intPortAddress, intPortData)
            Else
                MsgBox("Enter a value between 0 and 255 decimal or 0x0 to 0xFF hex.", MsgBoxStyle.Exclamation, "Invalid Entry")
            End If
        Catch ex As Exception
            MsgBox("Enter a value between 0 and 255 decimal or 0x0 to 0xFF hex.", MsgBoxStyle.Exclamation, "Invalid Entry")
        End Try

    End Sub

    Private Sub Tabs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tabs.SelectedIndexChanged

        ' A tab whose Tag is "LimitedAccess" calls HideChildControls(True) unless chkSpare5 is
        ' checked. Every other tab calls it with False.
        If Not chkSpare5.Checked And (Tabs.TabPages(Tabs.SelectedIndex).Tag = "LimitedAccess") Then
            'disable the controls
            HideChildControls(True)
        Else
            'enable the controls
            HideChildControls(False)
        End If

    End Sub

    ''' <summary>
    ''' Any of the four NC READY boxes toggles one shared flag, and all four are then forced to
    ''' match it. Each Checked change runs the discrete output handler, so all four ready outputs
    ''' follow together.
    ''' </summary>
    Private Sub chkNcReady_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNcReady1.Click, _
                                                                    chkNcReady2.Click, _
                                                                    chkNcReady3.Click, _
                                                                    chkNcReady4.Click

        ' toggle the ready flag
        m_bNC_Ready = Not m_bNC_Ready

        If m_bNC_Ready Then
            chkNcReady1.Checked = True
            chkNcReady2.Checked = True
            chkNcReady3.Checked = True
            chkNcReady4.Checked = True
        Else
            chkNcReady1.Checked = False
            chkNcReady2.Checked = False
            chkNcReady3.Checked = False
            chkNcReady4.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Brake output control is gated behind a confirmation. Cancelling or turning testing off also
    ''' unchecks chkEnableBrake, which clears that output through the discrete handler.
    ''' </summary>
    Private Sub chkEnabkeBrakeTesting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnabkeBrakeTesting.Click
        'Since it is not checked  now, enable it and make it checked.
        If Not chkEnabkeBrakeTesting.Checked Then
            Dim ans As MsgBoxResult = MsgBox("This will enable testing the Z-Axis brake." & ControlChars.CrLf & _
                                         "When the brake is energized, the head will fall." & ControlChars.CrLf & _
                                         "Make sure it is supported.  Press OK to enable testing or " & ControlChars.CrLf & _
                                         "Press ""X"" to cancel" _
                                           , MsgBoxStyle.OkCancel, "Enable Brake Testing")
            If ans = MsgBoxResult.Ok Then
                chkEnableBrake.Enabled = True
                chkEnabkeBrakeTesting.Checked = True
            Else
                chkEnableBrake.Enabled = False
                chkEnabkeBrakeTesting.Checked = False
                chkEnableBrake.Checked = False
            End If
        Else 'it is currently checked, disable it 
            chkEnableBrake.Enabled = False
            chkEnabkeBrakeTesting.Checked = False
            chkEnableBrake.Checked = False
        End If


    End Sub

    ''' <summary>
    ''' This only formats data. It reads the values that timerHWIO stored and never touches the
    ''' ports itself.
    ''' </summary>
    Private Sub timerDisplayUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerDisplayUpdate.Tick
        If chkEnableDisplayUpdate.Checked Then
            'update diagnostic data
            txtTimerHWIORunning.Text = Me.m_iIOCount.ToString

            'Update Discrete Inputs 
            Dim inport As KeyValuePair(Of Integer, portData)
            Dim port As Integer
            Dim data As Integer
            Dim Desc As String
            Dim dataText As String = ""
            Dim dataText2 As String = ""
            Dim i As Integer = 0
            Try
                For Each inport In m_dicInputPorts
                    i = i + 1
                    data = Convert.ToInt32(inport.Value.Value)
                    port = Convert.ToInt32(inport.Value.Address)
                    Desc = inport.Value.PortName
                    ' Count / 2 is a floating division. With 5 ports the limit is 2.5, so ports 1
                    ' and 2 go to the first box and ports 3 to 5 to the second.
                    If i <= (m_dicInputPorts.Count / 2) Then
                        ' Worked case: address 888 with value 5 shows as "0x378 = 0x05 (name)".
                        dataText += String.Format("0x{0:X3} = 0x{1:X2} ({2})" & vbCrLf, port, data, Desc)
                    Else
                        dataText2 += String.Format("0x{0:X3} = 0x{1:X2} ({2})" & vbCrLf, port, data, Desc)
                    End If
                Next inport
            Catch
            End Try
            txtInputPortData.Text = dataText
            txtInputPortData2.Text = dataText2

            ' TimeBtwnIO is in tenths of a millisecond, so 125 shows as "12.50" ms.
            txtTimeBtwnCycles.Text = String.Format("{0:F}", TimeBtwnIO / 10)

            'Update Inputs in top grey box
            Dim cb As CheckBox
            Dim ctrl As Control
            Dim cHWVal As Byte
            Dim bitNumber As Integer
            Dim inPortAddress As Short

            For Each ctrl In m_listInputCheckBoxes
                cb = ctrl
                If Not IsNothing(cb.Tag) Then
                    ' Worked case: Tag "IN,378,3" reads address 0x378 (hex) from the polled ports
                    ' and checks bit 3 (mask 8). Tags that don't have exactly three parts, or that
                    ' are OUT entries, are left unchanged.
                    Dim arr() As String = cb.Tag.ToString.Split(",")
                    ' Tag = abbr, Port, Bit 
                    ' IN, 378, byte 1 - 8 used as bit mask
                    ' OUT, 37a, byte1- 8 used as bit mask

                    If arr.Length = 3 Then
                        If arr(0) = "IN" Then
                            inPortAddress = Convert.ToInt16(arr(1), 16)
                            bitNumber = Convert.ToInt16(arr(2))
                            ' The address must be a key of m_dicInputPorts, otherwise the
                            ' dictionary lookup throws.
                            cHWVal = m_dicInputPorts(inPortAddress).Value

                            cb.Checked = ExamineBit(cHWVal, bitNumber)
                        ElseIf arr(0) = "OUT" Then
                            ' do nothing
                        End If

                    End If
                End If
            Next

            'update Encoder Data
            txtEncX.Text = computeEncoderValue(xEncPortVal).ToString
            txtEncY.Text = computeEncoderValue(yEncPortVal).ToString
            txtEncZ.Text = computeEncoderValue(zEncPortVal).ToString
            txtEncSpindle.Text = computeEncoderValue(SpindleEncPortVal).ToString

            'update rpm values
            txtXAxisRpm.Text = m_XAxisTach.ToString("0.0")
            txtYAxisRpm.Text = m_YAxisTach.ToString("0.0")
            txtZAxisRpm.Text = m_ZAxisTach.ToString("0.0")
            txtSpindleRPM.Text = m_SpindleTach.ToString("0.0")

            ' Each angle comes from a 16-bit encoder value that encoderCountsToDegress reads as
            ' signed counts.
            txtIndexAngleX.Text = encoderCountsToDegress(computeEncoderValue(xIndexAnglePortVal)).ToString
            txtIndexAngleY.Text = encoderCountsToDegress(computeEncoderValue(yIndexAnglePortVal)).ToString
            txtIndexAngleZ.Text = encoderCountsToDegress(computeEncoderValue(zIndexAnglePortVal)).ToString
            txtIndexAngleSpindle.Text = encoderCountsToDegress(computeEncoderValue(SpindleIndexAnglePortVal)).ToString
            txtEHW.Text = computeEncoderValue(EhwEncPortVal).ToString
            txtMachineID.Text = (Not m_dicInputPorts(MachineIDKeyPortNum).Value).ToString()

        End If
    End Sub

    ''' <summary>
    ''' The homing checks run before this tick's port reads, so they see the switch checkboxes as
    ''' last updated on screen. Each stop restores that axis's bias, with Y negated, clears its
    ''' enable and drops its flag. That flag is what ends the wait loop in btnHomeATC_Click.
    ''' </summary>
    Private Sub timerHWIO_Tick(sender As Object, e As EventArgs) Handles timerHWIO.Tick
        If m_bHomingXInProgress AndAlso chkXAxisHomeSwitch.Checked Then
            HWServerLiteImport.AnalogOut(0, Me.sliderXAxisBias.Value)
            chkEnableXAxis.CheckState = System.Windows.Forms.CheckState.Unchecked
            m_bHomingXInProgress = False
        End If
        If m_bHomingYInProgress AndAlso chkYAxisHomeSwitch.Checked Then
            HWServerLiteImport.AnalogOut(1, -Me.sliderYAxisBias.Value)
            chkEnableYAxis.CheckState = System.Windows.Forms.CheckState.Unchecked
            m_bHomingYInProgress = False
        End If
        If m_bHomingZInProgress AndAlso chkZAxisHomeSwitch.Checked Then
            HWServerLiteImport.AnalogOut(2, Me.sliderZAxisBias.Value)
            m_bHomingZInProgress = False
            ' For Z the brake output is cleared before the axis is disabled.
            chkEnableBrake.Checked = False
            chkEnableZAxis.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If chkEnableIO.Checked Then
            ' The stopwatch runs from the end of the previous polling pass to now, so it measures
            ' the real period between I/O cycles. The worst value is kept and shown until
            ' btnClearMaxTime resets it.
            timer.EndTimer()
            TimeBtwnIO = timer.GetElapsedTimeInTenthsOfMilliseconds

            If TimeBtwnIO > i64MaxTimeBtwnIO Then
                i64MaxTimeBtwnIO = TimeBtwnIO
                txtMaxTimeBtwnIO.Text = String.Format("{0:F}", i64MaxTimeBtwnIO / 10)
            End If

            timer.StartTimer()

            ' Ports are read in arrayInAddress order, which needs at least Count entries whose
            ' addresses are keys of m_dicInputPorts.
            For i As Integer = 0 To m_dicInputPorts.Count - 1
                Dim port As portData = m_dicInputPorts(arrayInAddress(i))
                port.Value = HWServerLiteImport.InPort(port.Address)

            Next i

            m_iIOCount += 1

            ' If E-stop is not made, NC READY is dropped on all four boxes. Through the discrete
            ' output handler this clears the ready outputs on every poll until E-stop is restored.
            If Not chkEstopInput.Checked Then
                chkNcReady1.Checked = False
                chkNcReady2.Checked = False
                chkNcReady3.Checked = False
                chkNcReady4.Checked = False
                m_bNC_Ready = False
            End If

            'update tach data
            m_XAxisTach = XAxisTach.getCurrentRpm(computeEncoderValue(xEncPortVal))
            m_YAxisTach = YAxisTach.getCurrentRpm(computeEncoderValue(yEncPortVal))
            m_ZAxisTach = ZAxisTach.getCurrentRpm(computeEncoderValue(zEncPortVal))
            m_SpindleTach = SpindleTach.getCurrentRpm(computeEncoderValue(SpindleEncPortVal))
        End If
    End Sub

    ''' <summary>
    ''' This acts as a one-shot: it disables itself first, so one open-loop move gives one tick. It
    ''' restores all three axis biases, Y negated as everywhere else, which ends the move, and it
    ''' clears the spindle commands.
    ''' </summary>
    Private Sub timerPwmPulse_Tick(sender As Object, e As EventArgs) Handles timerPulse.Tick
        timerPulse.Enabled = False

        HWServerLiteImport.AnalogOut(0, Me.sliderXAxisBias.Value)
        HWServerLiteImport.AnalogOut(1, -Me.sliderYAxisBias.Value)
        HWServerLiteImport.AnalogOut(2, Me.sliderZAxisBias.Value)
        chkSpindleForwardCmd.Checked = False
        chkSpindleReverseCmd.Checked = False
        chkSpindleOrientCmd.Checked = False

    End Sub

#Region "FPGA"
    ''' <summary>
    ''' Polling is enabled only when the FPGA is found. The max-time reset and the watchdog disable
    ''' run either way.
    ''' </summary>
    Private Sub InitFPGA()
        Dim FPGA_FOUND As Boolean = HWServerLiteImport.FPGA_Initialize()

        If FPGA_FOUND Then
            txtFpgaInitStatus.Text = "FPGA Found"
            timerHWIO.Enabled = True
            m_bFpgaInitComplete = True
            txtFpgaInitStatus.BackColor = Color.LawnGreen
        Else
            txtFpgaInitStatus.Text = "No FPGA!!"
            txtFpgaInitStatus.BackColor = Color.Red
        End If

        i64MaxTimeBtwnIO = 0
        HWServerLiteImport.WatchDogDisable()
        chkWatchDogDisabled.Checked = True
    End Sub


    ''' <summary>
    ''' Encoder values span two consecutive port keys, with the low byte at the key and the high
    ''' byte at key + 1. Worked case: low 0x34 (52) and high 0x12 (18) give 18 * 256 + 52 = 4660 =
    ''' 0x1234.
    ''' </summary>
    Private Function computeEncoderValue(ByVal portLowOrderByteKeyName As String) As UInt32
        Dim lowOrderByte, highOrderByte As Integer
        lowOrderByte = m_dicInputPorts(portLowOrderByteKeyName).Value
        highOrderByte = m_dicInputPorts(portLowOrderByteKeyName + 1).Value
        computeEncoderValue = CUInt(highOrderByte * 256 + lowOrderByte)
    End Function

    ''' <summary>
    ''' Returns a bit that tests true in the byte.
    ''' If starting with bit zero as the first bit, say ZAxisHomeBit = 5; and 
    ''' ZAxisHome = byte << (ZAxisHomeBit)
    ''' </summary>
    Private Function ExamineBit(ByVal MyByte As Integer, ByVal MyBit As Byte) As Boolean
        ' 2 ^ MyBit is a Double converted to Byte, so only bits 0 to 7 fit. Bit 3 gives mask 8,
        ' and 8 or higher overflows the conversion.
        Dim myTestBit As Byte = 2 ^ MyBit
        ExamineBit = ((MyByte And myTestBit) > 0)
    End Function

    ''' <summary>
    ''' Only a running timing is completed. Worked case: a stop 2.345 s after the start shows
    ''' "2.35", and a second switch event finds the flag already cleared.
    ''' </summary>
    Private Sub computeAtcMoveTime()
        If m_bAtcTimerIsRunning Then
            m_dAtcMoveStopTime = Now()
            m_bAtcTimerIsRunning = False

            txtAtcMoveTime.Text = (m_dAtcMoveStopTime - m_dAtcMoveStartTime).TotalSeconds.ToString("0.00")
        End If
    End Sub

    Private Sub AtcHomedMessage()
        MsgBox("The ATC is now commanded to the current end postion.", _
             MsgBoxStyle.Information, "ATC Homed Sucessfully")
    End Sub

    Private Sub AtcNotHomedMessage()
        MsgBox("Neither ATC limit switch is active.  The ATC must be " & ControlChars.CrLf & _
               "on a limit switch to Home.  Move it all the way forward or " & ControlChars.CrLf & _
               "backward and then ""Home ATC"" again.", _
                MsgBoxStyle.Information, "ATC Not On Either Limit Switch")
    End Sub

    ''' <summary>
    ''' Timing starts only when the command points away from the switch the ATC is currently on.
    ''' Otherwise there is no limit-switch arrival to stop it.
    ''' </summary>
    Private Sub startAtcMoveTime()
        If (chkAtcBackCommand.Checked And chkAtcFrontLimitSw.Checked) Or _
            (chkAtcFrontCommand.Checked And chkAtcBackLimitSw.Checked) Then
            txtAtcMoveTime.Text = "Timing move... "
            m_bAtcTimerIsRunning = True
            m_dAtcMoveStartTime = Now()
        End If
    End Sub


#End Region
    ''' <summary>
    ''' While timerPulse is running, a new move is ignored entirely. The command is not written, so
    ''' only one open-loop move can be active at a time.
    ''' </summary>
    Private Sub executeOpenLoopMove(ByVal interval As Integer, ByVal command As Integer, ByVal axis As Integer)
        If Not timerPulse.Enabled Then
            timerPulse.Interval = interval
            HWServerLiteImport.AnalogOut(axis, command)
            timerPulse.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The lower 16 bits are read as a signed two's complement count, and 38400 counts are taken as
    ''' one full 360 degree turn.
    ''' </summary>
    Private Function encoderCountsToDegress(ByVal encoderCnts As Integer) As Double
        Dim retValue_16bit As Int16
        Dim mask_16bit As Int16 = &H7FFF 'only use the lower 16bits

        'Get the encoder counts lower 16bits only
        'Is the high order bit = 0 then I have a positive number
        If (encoderCnts And &H8000) = 0 Then  ' use the lower 16bits 
            ' Worked case: 0x2580 (9600) is positive, and 9600 / 38400 * 360 = 90 degrees.
            retValue_16bit = encoderCnts And &H7FFF
        Else
            'this number is negative

            'Two's complement! Trick to recover a negative number
            'invert all the bits. Flips the sign and actually subtracts 1. so we have to add 1 
            Dim value_16bit As Integer = Not encoderCnts
            'reset the sign bit and keep only the lower 16 bits
            value_16bit = value_16bit And mask_16bit
            ' Worked case: 0xFFFF inverts to 0 in the low 15 bits, so the result is -(0 + 1) = -1,
            ' which is about -0.009 degrees. 0x8000 gives -(0x7FFF + 1) = -32768.
            retValue_16bit = -(value_16bit + 1)
        End If

        ' encoder_counts = counts_per_rev * revolutions = counts per rev * ( degrees / degrees_per_rev)
        ' encoder_counts = counts_per_rev * ( degrees / degrees_per_rev)
        ' degrees = encoder_counts * ( degrees_per_rev / counts_per_rev)
        encoderCountsToDegress = retValue_16bit / 38400 * 360
    End Function

    ''' <summary>
    ''' The search is depth-first and matches only the exact type, not subclasses. Matches are
    ''' appended to the list passed in, and that same list is returned.
    ''' </summary>
    Public Shared Function FindControlRecursive(ByVal list As List(Of Control), ByVal parent As Control, ByVal ctrlType As System.Type) As List(Of Control)
        If parent Is Nothing Then Return list
        If parent.GetType Is ctrlType Then
            list.Add(parent)
        End If
        For Each ctl As Control In parent.Controls
            FindControlRecursive(list, ctl, ctrlType)
        Next
        Return list
    End Function

    Private Sub chkEnableDisplayUpdate_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableDisplayUpdate.CheckedChanged
        ' The screen refresh can be paused without stopping the I/O polling done by timerHWIO.
        timerDisplayUpdate.Enabled = chkEnableDisplayUpdate.Checked
    End Sub

    Private Sub updnIOTimerInterval_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updnIOTimerInterval.ValueChanged
        ' The polling period in milliseconds comes from the up-down control. A timer interval
        ' below 1 is rejected by WinForms with an exception.
        timerHWIO.Interval = Convert.ToInt32(updnIOTimerInterval.Value)
    End Sub

    Private Sub btnClearMaxTime_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearMaxTime.Click
        ' Only the stored maximum is reset. The text box keeps its old value until a new pass
        ' exceeds the new maximum.
        i64MaxTimeBtwnIO = 0
    End Sub

    Private Sub btnDivideByZero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDivideByZero.Click
        Dim objDivider As Integer = 10
        Dim objDividing As Integer = -10
        Do
            ' Worked trace: 10 / -10 = -1, then -1 / -9 rounds to 0, and 0 stays 0. When
            ' objDividing reaches 0, the Double division 0 / 0 gives NaN and CInt throws
            ' OverflowException.
            objDivider = CInt(objDivider / objDividing)
            objDividing += 1
        Loop Until objDividing > 10
    End Sub

    Private Sub chkATCBackCommand2_Click(sender As Object, e As EventArgs) Handles chkATCFrontCommand2.Click, _
                                                                                 chkATCBackCommand2.Click
        ' These diagnostic ATC boxes only show this notice. The real commands are made from the
        ' ATC tab.
        Dim ans As MsgBoxResult = MsgBox("For safety reasons, use the ""ATC"" tab " & ControlChars.CrLf & _
                                         "to test the ATC commands.  " _
                                         , MsgBoxStyle.Information, "Use ATC Tab to Test ATC Commands.")
    End Sub


    ''' <summary>
    ''' Each slider writes its axis bias at once and mirrors the value in its text box. Y is sent
    ''' negated, like every other Y bias write, and the "Spindle" case does nothing.
    ''' </summary>
    Private Sub sliderAxisBias_ValueChanged(sender As Object, e As EventArgs) Handles sliderZAxisBias.ValueChanged, _
                                                                                    sliderXAxisBias.ValueChanged, _
                                                                                    sliderYAxisBias.ValueChanged
        'get the control that changed
        Dim trackbarControl As TrackBar = CType(sender, TrackBar)
        'get the Control's parent tag
        Select Case trackbarControl.Parent.Tag
            Case "X-Axis"
                txtXAxisBias.Text = sliderXAxisBias.Value.ToString
                HWServerLiteImport.AnalogOut(0, Me.sliderXAxisBias.Value)
            Case "Y-Axis"
                txtYAxisBias.Text = sliderYAxisBias.Value.ToString
                HWServerLiteImport.AnalogOut(1, -Me.sliderYAxisBias.Value)
            Case "Z-Axis"
                txtZAxisBias.Text = sliderZAxisBias.Value.ToString
                HWServerLiteImport.AnalogOut(2, Me.sliderZAxisBias.Value)
            Case "Spindle"
        End Select
    End Sub

    ''' <summary>
    ''' VB evaluates And and AndAlso left to right at equal precedence, so a key is rejected only
    ''' when it is neither backspace (8) nor minus (45) and lies outside '0' to '9'. Minus is
    ''' accepted at any position, and pasted text is not filtered.
    ''' </summary>
    Private Sub txtAxisBias_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYAxisBias.KeyPress, _
                                                                                     txtXAxisBias.KeyPress, _
                                                                                     txtZAxisBias.KeyPress
        ' allow only digits, minus and backspace in the text boxes
        If Not Asc(e.KeyChar) = 8 And _
           Not Asc(e.KeyChar) = 45 AndAlso _
            (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.Handled = True
        End If
    End Sub
End Class
