' Drives a machine's analog outputs from a test form. Bias text boxes send clamped values to axis
' channels. The analog test page lets the user pick one of four channels and command it by fixed
' voltages, typed voltages, 0.1 V steps or a single walking bit. Those test-page paths end in
' UpdateAnalogTestDisplay, which stores each channel's 12-bit count in
' AnalogTestCmdBinaryRegister, sends it through HWServerLiteImport.AnalogOut and shows it in
' binary and volts, on whichever channel CurrentTestAxis holds. A back-door button reveals hidden
' tab pages, and a nested tach class turns successive 16-bit encoder readings into rpm.
Partial Public Class HardwareTester

    Inherits System.Windows.Forms.Form


#Region "Analog Test Module"

    ' Analog test

    ' Set the axis bias.
    Private Sub txtAxisBias_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles txtXAxisBias.TextChanged, txtYAxisBias.TextChanged, txtZAxisBias.TextChanged
        Dim txtText As TextBox, iNewTxtVal As Short

        txtText = CType(sender, TextBox)
        ' Non-numeric text, including an empty box, is ignored, so a partly typed entry leaves the
        ' slider and output unchanged.
        If IsNumeric(txtText.Text) Then
            ' IsNumeric accepts fractions, which CShort rounds to nearest even ("2.5" gives 2). Text
            ' outside the Short range is held at its ends, then clamped to the slider below.
            iNewTxtVal = CShort(Math.Max(Short.MinValue, Math.Min(Short.MaxValue, CDbl(txtText.Text))))
            ' Every box is clamped to the X slider's Minimum and Maximum, whichever axis it
            ' belongs to.
            If (iNewTxtVal > sliderXAxisBias.Maximum) Then
                iNewTxtVal = CShort(sliderXAxisBias.Maximum)
            ElseIf (iNewTxtVal < sliderXAxisBias.Minimum) Then
                iNewTxtVal = CShort(sliderXAxisBias.Minimum)
            End If
            ' The parent control's Tag picks the axis; the slider is set first and its Value is
            ' what gets sent, on channels 0 to 2.
            Select Case txtText.Parent.Tag
                Case "X-Axis"
                    sliderXAxisBias.Value = iNewTxtVal
                    HWServerLiteImport.AnalogOut(0, sliderXAxisBias.Value)
                Case "Y-Axis"
                    sliderYAxisBias.Value = iNewTxtVal
                    ' The Y channel receives the negated slider value, so a bias of 100 outputs
                    ' -100.
                    HWServerLiteImport.AnalogOut(1, -sliderYAxisBias.Value)
                Case "Z-Axis"
                    sliderZAxisBias.Value = iNewTxtVal
                    HWServerLiteImport.AnalogOut(2, sliderZAxisBias.Value)
                ' A Spindle tag, or any unmatched tag, sets no slider and sends nothing.
                Case "Spindle"
            End Select
        End If
    End Sub

    Private Sub btnBackDoor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackDoor.Click
        ' The flag is read by HideChildControls, so later hide requests keep the selected page
        ' visible.
        m_bBackDoorIsOpen = True
        HideChildControls(False)
    End Sub

    ' Fix the control layout.
    Private Sub HideChildControls(ByVal bHide As Boolean)
        Dim ctrlChild As Control

        ' Once the back door is open, a request to hide shows the selected page instead.
        If bHide And Not m_bBackDoorIsOpen Then
            ' Hides every tab page and offers the back-door button as the only way shown here to
            ' reveal them.
            For Each ctrlChild In Tabs.TabPages
                ctrlChild.Visible = False
            Next
            btnBackDoor.Visible = True
        Else
            For Each ctrlChild In Tabs.TabPages
                ' Only the selected tab page is made visible; the others stay hidden.
                ctrlChild.Visible = ctrlChild Is Tabs.SelectedTab
            Next
            btnBackDoor.Visible = False
        End If
    End Sub

    Private Sub TabsAxes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabsAxes.SelectedIndexChanged

        'TURN OFF THE OPEN LOOP VEL CMD BUTTONS WHENEVER ANALOG TEST PAGE IS SELECTED
        If TabsAxes.TabPages(TabsAxes.SelectedIndex).Text.Trim = "Analog Test" Then

            ' Matching is on the trimmed caption text, so a page captioned differently never
            ' triggers this reset of the four enable boxes.
            chkEnableXAxis.Checked = False
            chkEnableYAxis.Checked = False
            chkEnableZAxis.Checked = False
            chkEnableOpenLoopSpindleTest.Checked = False

        End If

    End Sub

    Private Sub chkAnalogTestX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAnalogTestX.Click
        ' The four channel boxes act as a radio group: a click on an unchecked box makes it the
        ' sole checked one and sets CurrentTestAxis.
        If Not chkAnalogTestX.Checked Then
            CurrentTestAxis = AnalogTestAxis.AxisX
            chkAnalogTestX.Checked = True
            chkAnalogTestY.Checked = False
            chkAnalogTestZ.Checked = False
            chkAnalogTestSpindle.Checked = False
        End If
        ' Runs on every click, checked or not, and resends the channel's last stored count so the
        ' output and readouts match the selected channel.
        UpdateAnalogTestDisplay(AnalogTestCmdBinaryRegister(CurrentTestAxis))
    End Sub

    Private Sub chkAnalogTestY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAnalogTestY.Click
        ' Same pattern as the X box, for channel 1.
        If Not chkAnalogTestY.Checked Then
            CurrentTestAxis = AnalogTestAxis.AxisY
            chkAnalogTestX.Checked = False
            chkAnalogTestY.Checked = True
            chkAnalogTestZ.Checked = False
            chkAnalogTestSpindle.Checked = False
        End If
        UpdateAnalogTestDisplay(AnalogTestCmdBinaryRegister(CurrentTestAxis))
    End Sub


    Private Sub chkAnalogTestZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAnalogTestZ.Click
        If Not chkAnalogTestZ.Checked Then
            CurrentTestAxis = AnalogTestAxis.AxisZ
            chkAnalogTestX.Checked = False
            chkAnalogTestY.Checked = False
            chkAnalogTestZ.Checked = True
            chkAnalogTestSpindle.Checked = False
        End If
        UpdateAnalogTestDisplay(AnalogTestCmdBinaryRegister(CurrentTestAxis))
    End Sub

    Private Sub chkAnalogTestSpindle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAnalogTestSpindle.Click
        If Not chkAnalogTestSpindle.Checked Then
            CurrentTestAxis = AnalogTestAxis.Spindle
            chkAnalogTestX.Checked = False
            chkAnalogTestY.Checked = False
            chkAnalogTestZ.Checked = False
            chkAnalogTestSpindle.Checked = True
        End If
        UpdateAnalogTestDisplay(AnalogTestCmdBinaryRegister(CurrentTestAxis))
    End Sub



    Private Sub cmdAnalogTestPlus10V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalogTestPlus10V.Click
        ' ConvertVoltsToBinary drives the output; the text box is set afterward so later 0.1 V
        ' steps start from this value.
        ConvertVoltsToBinary(DAC_MAX_VOLTS)
        txtCommandedVoltage.Text = "10.0"

    End Sub

    Private Sub cmdAnalogTestPlus5V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalogTestPlus5V.Click
        ConvertVoltsToBinary(5)
        txtCommandedVoltage.Text = "5.0"

    End Sub

    Private Sub cmdAnalogTestPlus0V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalogTestPlus0V.Click
        ConvertVoltsToBinary(0)
        txtCommandedVoltage.Text = "0.0"

    End Sub

    Private Sub cmdAnalogTestMinus5V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalogTestMinus5V.Click
        ConvertVoltsToBinary(-5)
        txtCommandedVoltage.Text = "-5.0"

    End Sub

    Private Sub cmdAnalogTestMinus10V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalogTestMinus10V.Click
        ConvertVoltsToBinary(-10)
        txtCommandedVoltage.Text = "-10.0"


    End Sub


    Private Sub cmdAnalogTestBinaryUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalogTestBinaryUp.Click

        BinaryBitTestBit += 1
        ' Bits run 1 to 11 going up. Bit 0 is reached only by stepping down. 2 ^ n is a Double, so
        ' CShort converts it; 2 ^ 11 = 2048 is past the DAC range, so LimitOutput gives 2047.
        BinaryBitTestBit = CShort(Math.Min(BinaryBitTestBit, 11))
        UpdateAnalogTestDisplay(LimitOutput(CShort((2 ^ BinaryBitTestBit))))
        ' Copies the resulting voltage text so the voltage up and down buttons continue from the
        ' bit's value.
        txtCommandedVoltage.Text = txtAnalogTestCmdDecimal.Text
    End Sub

    Private Sub cmdAnalogTestBinaryDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalogTestBinaryDown.Click
        BinaryBitTestBit -= 1
        ' -1 is the floor and stands for all bits clear: one step below bit 0 outputs 0, and the
        ' next Up click returns to bit 0, value 1.
        BinaryBitTestBit = CShort(Math.Max(BinaryBitTestBit, -1))
        If BinaryBitTestBit = -1 Then
            UpdateAnalogTestDisplay(0)

        Else
            ' No LimitOutput call is needed here because the highest bit reachable going down is
            ' 10, which is 1024 counts.
            UpdateAnalogTestDisplay(CShort((2 ^ BinaryBitTestBit)))
        End If

        txtCommandedVoltage.Text = txtAnalogTestCmdDecimal.Text

    End Sub

    Private Sub ConvertVoltsToBinary(ByVal Volts As Double)


        ' Input is held to -20..20 V, then scaled so DAC_MAX_VOLTS volts maps to 2048 counts;
        ' CShort rounds to the nearest count, halves to even.
        Volts = Math.Min(20, Math.Max(-20, Volts))

        Dim iTempVal As Short, retVal As Short

        iTempVal = CShort(2048 * Volts / DAC_MAX_VOLTS)

        ' A full-scale positive voltage gives 2048, which LimitOutput trims to 2047; the negative
        ' full scale gives -2048, which passes unchanged.
        retVal = LimitOutput(iTempVal)
        UpdateAnalogTestDisplay(retVal)

    End Sub


    Private Sub UpdateAnalogTestDisplay(ByVal IntVal As Short)

        Dim Str As String, Volts As Double

        ' For a negative Short, base-2 Convert.ToString gives the 16-bit two's-complement form, so
        ' keeping the last 12 characters yields the 12-bit code: -1 becomes 1111 1111 1111, and 5
        ' becomes 0000 0000 0101.
        Str = Convert.ToString(IntVal, 2).PadLeft(12, "0"c)
        Str = Str.Substring(Str.Length - 12, 12)
        Str = Str.Substring(0, 4) & " " & Str.Substring(4, 4) & " " & Str.Substring(8, 4)
        ' Displayed volts use the inverse of ConvertVoltsToBinary's scale, so 2047 shows just
        ' under DAC_MAX_VOLTS.
        Volts = IntVal * DAC_MAX_VOLTS / 2048

        ' This stored count is what the channel checkboxes replay when a channel is reselected.
        AnalogTestCmdBinaryRegister(CInt(CurrentTestAxis)) = IntVal

        ' Unlike the bias handler, no sign change is applied on any channel here.
        HWServerLiteImport.AnalogOut(CInt(CurrentTestAxis), IntVal)
        txtAnalogTestCmdBinary.Text = Str
        txtAnalogTestCmdDecimal.Text = String.Format("{0:0.000}", Volts)

    End Sub

    Private Function LimitOutput(ByVal val As Short) As Short
        Dim uplimit As Short, lolimit As Short, retval As Short

        ' -2048 to 2047 is the signed 12-bit range, matching the 12 bits shown in binary.
        uplimit = 2047
        lolimit = -2048
        retval = Math.Min(uplimit, Math.Max(lolimit, val))
        Return retval

    End Function

    Private Sub cmdEnterVoltage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnterVoltage.Click
        ' IsNumeric gates CDbl, so text such as an empty box shows a message instead of throwing.
        If IsNumeric(txtCommandedVoltage.Text) Then
            ConvertVoltsToBinary(CDbl(txtCommandedVoltage.Text))

        Else
            MsgBox("Enter a numeric value!")
        End If
    End Sub


    Private Sub cmdCmdVoltageUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCmdVoltageUp.Click
        If IsNumeric(txtCommandedVoltage.Text) Then
            ' The step is applied to the text first, then the Enter handler converts it, so the
            ' box value itself is not clamped even though the output is limited to the DAC range.
            txtCommandedVoltage.Text = CStr(CDbl(txtCommandedVoltage.Text) + 0.1)
            cmdEnterVoltage_Click(New Object(), New EventArgs())

        End If

    End Sub

    Private Sub cmdVoltageDn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoltageDn.Click
        If IsNumeric(txtCommandedVoltage.Text) Then
            txtCommandedVoltage.Text = CStr(CDbl(txtCommandedVoltage.Text) - 0.1)
            cmdEnterVoltage_Click(New Object(), New EventArgs())

        End If

    End Sub

#End Region




#Region "New Stuff"



    Private Structure AddDesc
        Public Address As Integer
        Public Desciption As String

    End Structure
    Public Class portData
        Public Value As Byte
        Public Address As Short
        Public PortName As String
    End Class



    ''' <summary>
    ''' Values double as the index into AnalogTestCmdBinaryRegister and the channel number passed to
    ''' AnalogOut.
    ''' </summary>
    Public Enum AnalogTestAxis
        AxisX = 0
        AxisY = 1
        AxisZ = 2
        Spindle = 3
    End Enum
    ''' <summary>
    ''' Estimates rpm from successive encoder readings, keeping the last reading and its time
    ''' between calls.
    ''' </summary>
    Private Class tach
        Dim lastEncoderVal As Long


        ''' <summary>
        ''' Set at construction, so the first getCurrentRpm call measures from when the object was
        ''' built, against a starting count of 0.
        ''' </summary>
        Dim lastTime As Date = Now()
        Dim portAdd As Integer
        Dim countsPerRev As ULong

        Sub New(ByVal portAddress As Integer, ByVal cntsPerRev As ULong)
            lastEncoderVal = 0
            portAdd = portAddress
            countsPerRev = cntsPerRev
        End Sub
        Function getCurrentRpm(ByVal CurrentEncoderVal As UInteger) As Double
            Dim encoderVal As Long
            Dim timeNow As Date
            Dim delPos As Long
            Dim delTime As TimeSpan

            encoderVal = CurrentEncoderVal
            timeNow = Now()
            delPos = encoderVal - Me.lastEncoderVal
            ' Readings are treated as a wrapping 16-bit counter: going from 65530 to 4, the raw
            ' difference -65526 becomes 10, and any jump of more than half the range is read as
            ' the shorter move the other way.
            If delPos > 32767 Then
                delPos = delPos - 65536

            ElseIf delPos < -32767 Then
                delPos = delPos + 65536
            End If
            delTime = timeNow - Me.lastTime


            ' Counts per revolution over elapsed seconds, times 60: 100 counts in 0.5 s with 1000
            ' counts per revolution gives 12 rpm. The / operator works in Double, so a zero
            ' elapsed time gives infinity or NaN rather than an exception.
            getCurrentRpm = ((delPos / Me.countsPerRev) / delTime.TotalSeconds) * 60
            ' The reading and time are saved only after the rate is computed, so each call
            ' measures from the previous one.
            Me.lastEncoderVal = encoderVal
            Me.lastTime = timeNow
        End Function

    End Class


#End Region

End Class
