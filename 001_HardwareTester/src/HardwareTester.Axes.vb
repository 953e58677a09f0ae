' Runs a hardware test form for a machine's axes, spindle and discrete outputs. On load it builds
' the input-port table from two parallel arrays, links output check boxes to OutSig signals
' through their Tag, and fills the raw output address list. On close it disables the X, Y and Z
' servos and clears NC_READY. Each axis action has one shared handler that picks its axis from the
' Tag of the pressed button's parent panel, and every handler here gives Y the opposite sign.
' Motion goes through AnalogOut or executeOpenLoopMove, and setting an enable check box in code
' runs its CheckedChanged handler, which switches the servo.
Partial Public Class HardwareTester
    Inherits System.Windows.Forms.Form

    ' flag for whether the form is loading -- when the form is loading, 
    ' don't react to check box changed events

    Private Sub HWTester_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hook the cross thread common interface
        Call InitFPGA()

        'Set up to read the inputs
        Dim i As Integer
        ' arrayInAddress and arrayInDescription are read by the same index, so the description
        ' array needs at least as many entries as the address array, and m_dicInputPorts is keyed
        ' by port address.
        For i = 0 To arrayInAddress.GetUpperBound(0)
            'add the parameters to the collection of input ports
            Dim port As New portData
            port.Address = arrayInAddress(i)
            ' Each port starts at 0 until its first read.
            port.Value = 0
            port.PortName = arrayInDescription(i)
            m_dicInputPorts.Add(port.Address, port)
        Next i

        Dim listOutputCheckBoxes As New List(Of Control)
        ' The search starts at the form with GetType(CheckBox), so each result is treated as a
        ' CheckBox; only boxes whose Tag is already non-Nothing when this loop runs are kept in
        ' m_listInputCheckBoxes.
        For Each chk As CheckBox In FindControlRecursive(listOutputCheckBoxes, Me, GetType(CheckBox))
            If Not IsNothing(chk.Tag) Then
                m_listInputCheckBoxes.Add(chk)
            End If
        Next chk

        ' Assign tags to the form controls
        chkStatusLight.Tag = OutSig.STATUS_LIGHT_ON_COMMAND
        ' The Tag is what ties a box to its OutSig output signal, and boxes given the same Tag map
        ' to one signal.
        chkAtcBackCommand.Tag = OutSig.ATC_BACK_COMMAND
        chkAtcFrontCommand.Tag = OutSig.ATC_FRONT_COMMAND
        chkCoolant.Tag = OutSig.COOLANT_PUMP_ON_COMMAND
        chkDoorLock.Tag = OutSig.DOOR_LOCK_LOCKED
        chkEnableBrake.Tag = OutSig.BRAKE_ENABLE
        chkLubePump.Tag = OutSig.LUBE_PUMP_ON_COMMAND
        chkOutputSpare1.Tag = OutSig.SPARE_1
        chkOutputSpare2.Tag = OutSig.SPARE_2
        chkOutputSpare3.Tag = OutSig.SPARE_3
        chkSpindleForwardCmd.Tag = OutSig.SPINDLE_FORWARD_COMMAND
        chkSpindleReverseCmd.Tag = OutSig.SPINDLE_REVERSE_COMMAND
        chkSpindleOrientCmd.Tag = OutSig.SPINDLE_ORIENT_COMMAND
        chkSpindleResetCmd.Tag = OutSig.SPINDLE_RESET_COMMAND
        chkSpindleTapCmd.Tag = OutSig.SPINDLE_TAP_COMMAND
        chkToolUnclamp.Tag = OutSig.TOOL_UNCLAMP_COMMAND

        ' Bits 17-20 of the second output port are manual control of ready signals  to the X, Y, Z, and A-Axis drives.
        chkNcReady1.Tag = OutSig.NC_READY
        ' All four ready boxes carry OutSig.NC_READY, so the Tag alone cannot tell them apart;
        ' only the control itself can.
        chkNcReady2.Tag = OutSig.NC_READY
        chkNcReady3.Tag = OutSig.NC_READY
        chkNcReady4.Tag = OutSig.NC_READY

        'servo reset commands
        chkXAxisServoReset.Tag = OutSig.X_AXIS_SERVO_RESET
        chkYAxisServoReset.Tag = OutSig.Y_AXIS_SERVO_RESET
        chkZAxisServoReset.Tag = OutSig.Z_AXIS_SERVO_RESET

        'TP23 
        chkTP23.Tag = OutSig.TP23

        'Initialize the combo box of raw data output addresses (0x300 - 0x31f)
        For i = 768 To 799
            ' 768 to 799 is 0x300 to 0x31F, 32 entries written with three upper-case hex digits,
            ' e.g. 775 becomes "0x307".
            cmbOutputRawDataAddress.Items.Add(String.Format("0x{0:X3}", i))
        Next i

        ' Cleared only after every control is set up; as the flag's note says, check box change
        ' events are ignored while it is True.
        m_bFormLoading = False
    End Sub

    Private Sub HWTester_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Set every thing to a safe state
        ServoXDisable()
        ServoYDisable()
        ServoZDisable()

        ' Kill the Ready signal
        ClearDiscreteOutput(OutSig.NC_READY)
    End Sub

#Region "Controls for automatic tests"

    ' Settings on the Automatic Cycle Tests panel for the Input/Output Panel
    '******************************************************************
#Region "Automatic Cycle Tests"

    Private Sub chkOpenLoopTestXYZA_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOpenLoopTestXYZA.CheckedChanged

        ' Checking opens all four axis panels; unchecking closes them and clears the X, Y and Z
        ' enable boxes, which runs their CheckedChanged handlers and so calls the ServoDisable
        ' routines.
        If Me.chkOpenLoopTestXYZA.Checked Then
            Me.pnlXaxis.Enabled = True
            Me.pnlYaxis.Enabled = True
            Me.pnlZaxis.Enabled = True
            Me.pnlAaxis.Enabled = True
        Else
            Me.pnlXaxis.Enabled = False
            Me.pnlYaxis.Enabled = False
            Me.pnlZaxis.Enabled = False
            Me.pnlAaxis.Enabled = False

            Me.chkEnableXAxis.Checked = False
            Me.chkEnableYAxis.Checked = False
            Me.chkEnableZAxis.Checked = False
        End If

    End Sub

    Private Sub btnStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStopX.Click, btnStopY.Click, btnStopZ.Click
        ' shut off the motor (should leave the servo enable status alone.)
        AnalogOut(0, sliderXAxisBias.Value)
        AnalogOut(1, -sliderYAxisBias.Value)
        AnalogOut(2, sliderZAxisBias.Value)
    End Sub

    Private Sub btnGoToHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGoToHomeX.Click, btnGoToHomeY.Click, btnGoToHomeZ.Click
        'Move to machine coord of Z max
        'Change sign as appropriate

        Dim axis As Integer
        ' Homing speed is a fixed 60 analog units signed by axis, e.g. Y gets 60 * -1 = -60.
        Dim velocity As Integer = 60
        Dim theDirection As Integer
        Dim evalZBrake As Boolean
        Dim chkEnable As CheckBox
        Dim chkFault As CheckBox

        ' chkEnable and chkFault start as the X boxes, so they are not Nothing if the parent Tag
        ' matches none of the cases.
        Dim theControl As Button
        chkEnable = chkEnableXAxis
        chkFault = chkServoFaultX
        evalZBrake = True

        theControl = sender

        ' The axis comes from the Tag of the button's parent, so each button must sit directly in
        ' a container tagged exactly "X-Axis", "Y-Axis" or "Z-Axis".
        Select Case theControl.Parent.Tag
            Case "X-Axis"
                theDirection = 1
                axis = 0
                chkEnable = chkEnableXAxis
                chkFault = chkServoFaultX
                m_bHomingXInProgress = True
            Case "Y-Axis"
                theDirection = -1
                axis = 1
                chkEnable = chkEnableYAxis
                chkFault = chkServoFaultY
                m_bHomingYInProgress = True
            Case "Z-Axis"
                theDirection = 1
                axis = 2
                chkEnable = chkEnableZAxis
                chkFault = chkServoFaultZ
                m_bHomingZInProgress = True
        End Select

        'First make sure that the machine is enabled and that we are not faulted
        If Me.chkNcReady1.Checked = False Or chkEnable.Checked = False Or chkFault.Checked = True Then
            m_bHomingXInProgress = False
            m_bHomingYInProgress = False
            m_bHomingZInProgress = False
            MsgBox("The axis is not enabled or has an active fault. " & vbCrLf & _
                   "Make sure E-Stop is out then click the green NC READY check box to enable the machine." & _
                   vbCrLf & "Enable the axis and reset any fault conditions.", MsgBoxStyle.Information, "Axis is not ready")
            Exit Sub
        End If


        ' For Z, OK checks chkEnableBrake before the motion command is sent; Cancel leaves the
        ' brake box as it is and sends no command.
        If theControl.Parent.Tag = "Z-Axis" Then
            Dim res As DialogResult = MsgBox("Press OK to release the Z-Brake and continue homing Z.  " & _
                                             "Or press Cancel to abort.", _
                                             MsgBoxStyle.OkCancel, "Release Z-Brake to continue")
            If res = Windows.Forms.DialogResult.OK Then
                evalZBrake = True
                chkEnableBrake.Checked = True
            Else
                evalZBrake = False
            End If
        End If

        If evalZBrake = True Then
            ' This call only starts motion at constant speed and returns; the Stop handler above
            ' is what writes the bias back.
            AnalogOut(axis, velocity * theDirection)
        End If

    End Sub

    Private Sub btnExecutePwmPulse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExecutePwmPulseZ.Click, btnExecutePwmPulseX.Click, btnExecutePwmPulseY.Click
        Dim OpenLoopMoveAxis As Integer
        Dim theDirection As Integer
        Dim OpenLoopMoveAmp As Integer
        Dim OpenLoopMoveDur As Integer
        Dim theControl As Button
        Dim evalZBrake As Boolean
        Dim chkEnable As CheckBox = chkEnableXAxis
        Dim chkFault As CheckBox = chkServoFaultX

        evalZBrake = True

        theControl = sender

        ' Same axis selection and readiness gate as homing, including setting the per-axis homing
        ' flag.
        Select Case theControl.Parent.Tag
            Case "X-Axis"
                theDirection = 1
                OpenLoopMoveAxis = 0
                chkEnable = chkEnableXAxis
                chkFault = chkServoFaultX
                m_bHomingXInProgress = True
            Case "Y-Axis"
                theDirection = -1
                OpenLoopMoveAxis = 1
                chkEnable = chkEnableYAxis
                chkFault = chkServoFaultY
                m_bHomingYInProgress = True
            Case "Z-Axis"
                theDirection = 1
                OpenLoopMoveAxis = 2
                chkEnable = chkEnableZAxis
                chkFault = chkServoFaultZ
                m_bHomingZInProgress = True
        End Select

        'First make sure that the machine is enabled and that we are not faulted
        If Me.chkNcReady1.Checked = False Or chkEnable.Checked = False Or chkFault.Checked = True Then
            m_bHomingXInProgress = False
            m_bHomingYInProgress = False
            m_bHomingZInProgress = False
            MsgBox("The axis is not enabled or has an active fault. " & vbCrLf & _
                  "Make sure E-Stop is out then click the green NC READY check box to enable the machine." & _
                  vbCrLf & "Enable the axis and reset any fault conditions.", MsgBoxStyle.Information, "Axis is not ready")
            Exit Sub
        End If


        If theControl.Parent.Tag = "Z-Axis" Then
            Dim res As DialogResult = MsgBox("Press OK to release the Z-Brake and continue.  " & _
                                             "Or press Cancel to abort.", _
                                             MsgBoxStyle.OkCancel, "Release Z-Brake to continue")
            If res = Windows.Forms.DialogResult.OK Then
                evalZBrake = True
                chkEnableBrake.Checked = True
            Else
                evalZBrake = False
            End If
        End If

        ' Duration and amplitude come from the axis's own up/down controls, with the amplitude
        ' signed by axis, e.g. Y with amplitude 40 becomes -40; executeOpenLoopMove takes
        ' duration, amplitude, axis in that order.
        If evalZBrake = True Then
            Select Case theControl.Parent.Tag
                Case "X-Axis"
                    OpenLoopMoveDur = updnPulseDurationX.Value
                    OpenLoopMoveAmp = updnPulseAmplitudeX.Value * theDirection
                    OpenLoopMoveAxis = 0
                Case "Y-Axis"
                    OpenLoopMoveDur = updnPulseDurationY.Value
                    OpenLoopMoveAmp = updnPulseAmplitudeY.Value * theDirection
                    OpenLoopMoveAxis = 1
                Case "Z-Axis"
                    OpenLoopMoveDur = updnPulseDurationZ.Value
                    OpenLoopMoveAmp = updnPulseAmplitudeZ.Value * theDirection
                    OpenLoopMoveAxis = 2
            End Select

            executeOpenLoopMove(OpenLoopMoveDur, OpenLoopMoveAmp, OpenLoopMoveAxis)
        End If

    End Sub

    Private Sub btnAxisTestX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAxisTestX.Click, btnAxisTestY.Click, btnAxisTestZ.Click
        Dim theControl As Button = sender
        Dim iOpenLoopMoveAxis As Integer
        Dim calibrationDirection As Integer
        ' Fixed test timing: the move command gets AxisTestDur, and the sampling wait further down
        ' uses AxisTestDur + 1000 ms.
        Dim AxisTestDur As Integer = 3000
        Dim AxisTestSampleTime As Integer = 50
        Dim AxisTestOpenLoopAmp As Integer = 0
        Dim sMoveDescription As String
        Dim theDirection As Integer
        Dim dTach As Double
        Dim chkEnable As CheckBox = chkEnableXAxis
        Dim chkFault As CheckBox = chkServoFaultX
        Dim chkServoReset As CheckBox = chkXAxisServoReset

        ' Init
        iOpenLoopMoveAxis = 0
        calibrationDirection = 1

        sMoveDescription = theControl.Parent.Tag

        ' Note: calibrationDirection is a calibration item -- this is a q & d method
        ' X-axis moves in positive direction with positive voltage
        ' Y-axis moves in negative direction with positive voltage
        ' Z-axis moves in positive direction with positive voltage
        Select Case theControl.Parent.Tag
            Case "X-Axis"
                iOpenLoopMoveAxis = 0
                calibrationDirection = 1
                chkEnable = chkEnableXAxis
                chkFault = chkServoFaultX
                chkServoReset = chkXAxisServoReset
            Case "Y-Axis"
                iOpenLoopMoveAxis = 1
                calibrationDirection = -1
                chkEnable = chkEnableYAxis
                chkFault = chkServoFaultY
                chkServoReset = chkYAxisServoReset
            Case "Z-Axis"
                iOpenLoopMoveAxis = 2
                calibrationDirection = 1
                chkEnable = chkEnableZAxis
                chkFault = chkServoFaultZ
                chkServoReset = chkZAxisServoReset
        End Select

        'First make sure that the machine is enabled and that we are not faulted
        If Me.chkNcReady1.Checked = False Then
            MsgBox("The machine is not enabled." & vbCrLf & _
                " Make sure E-Stop is out then click the " & vbCrLf & _
                 "green NC READY check box to enable the machine.", MsgBoxStyle.Information, "Machine is not enabled")
            Exit Sub
        End If

        Dim frmAxisTest As New DialogBox
        frmAxisTest.Left = 75
        frmAxisTest.Top = 25
        frmAxisTest.TopMost = True
        frmAxisTest.setTitle("Automatic Axis Test")
        frmAxisTest.setButtonVisibility(False, True, True, True, False, False)
        ' The modal show blocks until the user picks; getResults then tells CANCEL from the two
        ' directions.
        frmAxisTest.ShowDialog()

        Dim retVal As DialogBox.Results = frmAxisTest.getResults()

        If retVal = DialogBox.Results.CANCEL Then
            frmAxisTest.Close()
            Exit Sub
        End If

        ' If the result is neither CANCEL nor a direction, theDirection stays 0, so the amplitude
        ' is 0 and the text keeps " direction not set ".
        Dim strDirection As String = " direction not set "
        If retVal = DialogBox.Results.GO_POSITIVE Then
            ' Direction is the user's choice times the calibration sign, e.g. Y with GO_POSITIVE
            ' gives 1 * -1 = -1.
            theDirection = 1 * calibrationDirection
            strDirection = " in the positive direction"
        ElseIf retVal = DialogBox.Results.GO_NEGATIVE Then
            theDirection = -1 * calibrationDirection
            strDirection = " in the negative direction"
        End If
        ' The drive amplitude is derived from AxisTestSampleTime: 50 times the direction, e.g. -50
        ' for Y positive, so changing that constant changes the drive strength.
        AxisTestOpenLoopAmp = AxisTestSampleTime * theDirection

        frmAxisTest.setButtonVisibility(False, False, False, False, False, True)
        ' A non-modal Show lets this method keep running while the dialog displays progress and
        ' offers its abort button.
        frmAxisTest.Show()

        Dim msg As String = "Starting " & sMoveDescription & " test" & strDirection & " ..." & vbCrLf
        ' Every step goes through the helper, which waits and then reports an abort request; a
        ' True result jumps to AbortTest, which engages the Z brake and disables the servo.
        If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000) Then
            GoTo AbortTest
        End If

        ' First turn on the axis enable
        msg += "Enabling servo ..." & vbCrLf
        If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 200) Then
            GoTo AbortTest
        End If
        ' Setting CheckState runs chkEnable's CheckedChanged handler, which writes the bias and
        ' enables the servo; the 1000 ms wait follows before faults are cleared.
        chkEnable.CheckState = CheckState.Checked
        If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000) Then
            GoTo AbortTest
        End If

        ' Do a first pass clear any fault conditions
        msg += "Clearing faults ..." & vbCrLf
        ' Reset is driven low, high, then low again, with waits of 200, 1000 and 2000 ms, before
        ' the fault box is read.
        chkServoReset.CheckState = CheckState.Unchecked
        If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 200) Then
            GoTo AbortTest
        End If
        chkServoReset.CheckState = CheckState.Checked
        If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000) Then
            GoTo AbortTest
        End If
        chkServoReset.CheckState = CheckState.Unchecked
        If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 2000) Then
            GoTo AbortTest
        End If

        ' Check the status of faults
        If chkFault.Checked Then
            ' A fault light is on -- this is bad, abort now
            msg += "   FAIL - " & "servo amp fault active!" & vbCrLf
            msg += "   Check " + theControl.Parent.Tag + " for loose " + vbCrLf + _
                   "   cables.  Also check servo LED " + vbCrLf + _
                   "   display for fault status in upper" + vbCrLf + _
                   "   drive electronics cabinet." + vbCrLf

            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 100) Then
                GoTo AbortTest
            End If
            ' Turn off the servo
            msg += "Disabling servo ..." & vbCrLf
            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 200) Then GoTo AbortTest
            ' Unchecking runs the enable box's handler, which disables the servo for this axis.
            chkEnable.CheckState = CheckState.Unchecked
            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000) Then
                GoTo AbortTest
            End If

            msg += "Test Complete." & vbCrLf
            UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000)

        Else
            ' no faults active
            ' OK now die safe so we can command the axis offline
            msg += "   PASS - No active faults" & vbCrLf
            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000) Then
                GoTo AbortTest
            End If

            ' For Z the brake box is checked before the move and unchecked again after it, and
            ' also on abort.
            If theControl.Parent.Tag = "Z-Axis" Then
                chkEnableBrake.Checked = True
                msg += "Releaseing Z-axis brake ..." & vbCrLf
                If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 200) Then
                    GoTo AbortTest
                End If
            End If

            msg += "Commanding axis ..." & vbCrLf
            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000) Then
                GoTo AbortTest
            End If

            ' After this call the method waits 2000 ms more before it reads the tach field.
            executeOpenLoopMove(AxisTestDur, AxisTestOpenLoopAmp, iOpenLoopMoveAxis)
            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000) Then
                GoTo AbortTest
            End If

            ' Sample the ports and verify tach responding
            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000) Then
                GoTo AbortTest
            End If

            ' dTach is copied from the axis's tach field once, here; the waits below do not
            ' refresh it, so the pass check uses this reading.
            Select Case theControl.Parent.Tag
                Case "X-Axis"
                    dTach = m_XAxisTach
                Case "Y-Axis"
                    dTach = m_YAxisTach
                Case "Z-Axis"
                    dTach = m_ZAxisTach
            End Select

            msg += "Sampling RPM ..." & vbCrLf
            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 100) Then
                GoTo AbortTest
            End If

            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, AxisTestDur + 1000) Then
                GoTo AbortTest
            End If

            ' Pass needs more than 20 RPM in the signed direction: with direction -1, a dTach of
            ' -35 passes, while 0 or +35 fails.
            If (theDirection > 0 And dTach > 20) Or (theDirection < 0 And dTach < -20) Then
                msg += "   PASS - Motion detected in correct direction." & vbCrLf
                ' "#.0" keeps one decimal and drops a leading zero, e.g. 120 shows "120.0" and 0.5
                ' shows ".5".
                msg += "   Axis turned at " & Format(dTach, "#.0") & " RPM." & vbCrLf
                If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 100) Then
                    GoTo AbortTest
                End If

            Else
                msg += "   FAIL  - Motion detected was less that expected" & vbCrLf & _
                "   or in wrong direction." & vbCrLf
                msg += "   Axis turned at " & Format(dTach, "#.0") & " RPM." & vbCrLf
                msg += "   Check the cable to the motor and also " & vbCrLf & _
                "   verify the shaft is not jammed." & vbCrLf

                If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 100) Then
                    GoTo AbortTest
                End If
            End If

            ' Now die safe so that the motor stops spinning
            If theControl.Parent.Tag = "Z-Axis" Then
                chkEnableBrake.Checked = False
                msg += "Engaging Z-axis brake ..." & vbCrLf
                If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 200) Then
                    GoTo AbortTest
                End If
            End If

            msg += "Disabling servo ..." & vbCrLf
            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 200) Then
                GoTo AbortTest
            End If
            chkEnable.CheckState = CheckState.Unchecked
            If UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000) Then
                GoTo AbortTest
            End If

            msg += "Test complete." & vbCrLf
            UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 1000)

        End If

        ' Displaying the results within the status region when done
        frmAxisTest.setButtonVisibility(False, False, False, False, True, False)
        ' The final modal show lets the user read the finished log before the dialog is disposed;
        ' Exit Sub then keeps the normal path out of AbortTest.
        frmAxisTest.ShowDialog()
        frmAxisTest.Dispose()
        Exit Sub

        ' Abort the test
AbortTest:
        ' Reached only by GoTo; from here on the helper's return value is ignored, so the cleanup
        ' steps all run.
        msg += "   TEST ABORTED!" & vbCrLf
        UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 100)

        ' The Z brake is engaged before the servo is disabled, the same order as on the normal
        ' path.
        If theControl.Parent.Tag = "Z-Axis" Then
            chkEnableBrake.Checked = False
            msg += "Engaging Z-axis brake ..." & vbCrLf
            UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 200)
        End If

        chkEnable.CheckState = CheckState.Unchecked
        msg += "Disabling Servo. " & vbCrLf
        UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 100)

        msg += "Done. " & vbCrLf
        UpdateStatus_DoEvents_CheckAbort(msg, frmAxisTest, 100)

        frmAxisTest.setButtonVisibility(False, False, False, False, True, False)
        frmAxisTest.ShowDialog()
        frmAxisTest.Dispose()

    End Sub

    ''' <summary>
    ''' Shows the log, pumps messages, blocks for sleepTime ms, then returns whether the dialog has
    ''' an abort request.
    ''' </summary>
    Private Function UpdateStatus_DoEvents_CheckAbort(ByVal sDisplayText As String, _
                                                      ByRef frm As DialogBox, _
                                                      ByVal sleepTime As Integer) _
                                                      As Boolean
        ' The whole accumulated msg is passed each time, so the dialog shows the full running log.
        frm.updateTestResults(sDisplayText)
        ' DoEvents lets the dialog repaint and handle clicks such as abort; Sleep then blocks the
        ' UI thread, so a click made during the sleep is only processed on the next call.
        Application.DoEvents()
        frm.Show()
        System.Threading.Thread.Sleep(sleepTime)

        ' The abort flag is read after the sleep, so an abort takes effect at the end of the
        ' current wait.
        UpdateStatus_DoEvents_CheckAbort = frm.checkAbortRequest
    End Function


#End Region

#Region "Controls for Spindle Cycle Tests"
    Private Sub updnPWMCommandSpindle_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updnPWMCommandSpindle.ValueChanged
        ' this part of the spindle settings -- spindle speed value settings
        ' The spindle PWM command is Analog Output 3.
        Dim aoSpindle As Integer = 3
        ' CInt rounds the up/down value to the nearest whole number, ties going to the even value,
        ' before it is sent to analog output 3.
        AnalogOut(aoSpindle, CInt(updnPWMCommandSpindle.Value))
    End Sub

#End Region

#Region "Slider Bar controls in input output panel"
    ' Make sure the slider from hw config is set to match these controls
    ' to avoid confusion
    Private Sub chkEnableXAxis_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableXAxis.CheckedChanged

        If chkEnableXAxis.Checked Then
            'Shift the bias back to zero and enable the servo
            AnalogOut(0, sliderXAxisBias.Value)
            ServoXEnable()
        Else
            'Disable the servo system
            ServoXDisable()
        End If
    End Sub

    Private Sub chkEnableYAxis_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableYAxis.CheckedChanged

        If chkEnableYAxis.Checked Then
            'Shift the bias back to zero and enable the servo
            AnalogOut(1, -sliderYAxisBias.Value)
            ServoYEnable()
        Else
            'Disable the servo system
            ServoYDisable()
        End If
    End Sub

    Private Sub chkEnableZAxis_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableZAxis.CheckedChanged

        If chkEnableZAxis.Checked Then
            'Shift the bias back to zero and enable the servo
            AnalogOut(2, sliderZAxisBias.Value)
            ' Z uses its bias unsigned, like X.
            ServoZEnable()
        Else
            'Disable the servo system
            ServoZDisable()
        End If
    End Sub

    Private Sub chkEnableOpenLoopSpindleTest_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableOpenLoopSpindleTest.CheckedChanged
        ' Unchecking disables the spindle panel and clears the forward, orient and reverse boxes,
        ' which runs their own change handlers.
        If chkEnableOpenLoopSpindleTest.Checked Then
            pnlSpindle.Enabled = True
        Else
            pnlSpindle.Enabled = False
            chkSpindleForwardCmd.Checked = False
            chkSpindleOrientCmd.Checked = False
            chkSpindleReverseCmd.Checked = False
        End If


    End Sub

#End Region

#End Region

#Region "Voltage Down Up Enter Commands"

#End Region

End Class
