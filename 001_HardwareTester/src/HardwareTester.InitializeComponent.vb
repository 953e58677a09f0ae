Option Strict Off
Option Explicit On
Partial Public Class HardwareTester
    Inherits System.Windows.Forms.Form

#Region "Form Designer Code"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.timerHWIO = New System.Windows.Forms.Timer
        Me.txtInputPortData = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Tabs = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabGeneralIO = New System.Windows.Forms.TabControl
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.Label30 = New System.Windows.Forms.Label
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkEstopInput = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.txtEHW = New System.Windows.Forms.TextBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.Label57 = New System.Windows.Forms.Label
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.txtMachineID = New System.Windows.Forms.TextBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.chkSpare5 = New System.Windows.Forms.CheckBox
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.chkNcReady3 = New System.Windows.Forms.CheckBox
        Me.chkEnableBrake = New System.Windows.Forms.CheckBox
        Me.chkATCBackCommand2 = New System.Windows.Forms.CheckBox
        Me.chkATCFrontCommand2 = New System.Windows.Forms.CheckBox
        Me.chkOutputSpare1 = New System.Windows.Forms.CheckBox
        Me.chkTP23 = New System.Windows.Forms.CheckBox
        Me.chkStatusLight = New System.Windows.Forms.CheckBox
        Me.chkToolUnclamp = New System.Windows.Forms.CheckBox
        Me.chkLubePump = New System.Windows.Forms.CheckBox
        Me.chkDoorLock = New System.Windows.Forms.CheckBox
        Me.chkEnabkeBrakeTesting = New System.Windows.Forms.CheckBox
        Me.chkCoolant = New System.Windows.Forms.CheckBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.chkOutputSpare3 = New System.Windows.Forms.CheckBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.chkOutputSpare2 = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabsAxes = New System.Windows.Forms.TabControl
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.pnlXaxis = New System.Windows.Forms.Panel
        Me.btnAxisTestX = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.btnStopX = New System.Windows.Forms.Button
        Me.btnGoToHomeX = New System.Windows.Forms.Button
        Me.Label62 = New System.Windows.Forms.Label
        Me.txtXAxisRpm = New System.Windows.Forms.TextBox
        Me.txtXAxisBias = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.chkXAxisServoReset = New System.Windows.Forms.CheckBox
        Me.chkEnableXAxis = New System.Windows.Forms.CheckBox
        Me.chkServoFaultX = New System.Windows.Forms.CheckBox
        Me.chkXAxisHomeSwitch = New System.Windows.Forms.CheckBox
        Me.txtIndexAngleX = New System.Windows.Forms.TextBox
        Me.updnPulseDurationX = New System.Windows.Forms.NumericUpDown
        Me.updnPulseAmplitudeX = New System.Windows.Forms.NumericUpDown
        Me.btnExecutePwmPulseX = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtEncX = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.sliderXAxisBias = New System.Windows.Forms.TrackBar
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.pnlYaxis = New System.Windows.Forms.Panel
        Me.btnAxisTestY = New System.Windows.Forms.Button
        Me.btnStopY = New System.Windows.Forms.Button
        Me.btnGoToHomeY = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtYAxisRpm = New System.Windows.Forms.TextBox
        Me.txtYAxisBias = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.sliderYAxisBias = New System.Windows.Forms.TrackBar
        Me.chkEnableYAxis = New System.Windows.Forms.CheckBox
        Me.chkYAxisServoReset = New System.Windows.Forms.CheckBox
        Me.chkServoFaultY = New System.Windows.Forms.CheckBox
        Me.chkYAxisHomeSwitch = New System.Windows.Forms.CheckBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtIndexAngleY = New System.Windows.Forms.TextBox
        Me.updnPulseDurationY = New System.Windows.Forms.NumericUpDown
        Me.updnPulseAmplitudeY = New System.Windows.Forms.NumericUpDown
        Me.btnExecutePwmPulseY = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtEncY = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.pnlZaxis = New System.Windows.Forms.Panel
        Me.btnAxisTestZ = New System.Windows.Forms.Button
        Me.btnStopZ = New System.Windows.Forms.Button
        Me.btnGoToHomeZ = New System.Windows.Forms.Button
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.txtZAxisRpm = New System.Windows.Forms.TextBox
        Me.txtZAxisBias = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.sliderZAxisBias = New System.Windows.Forms.TrackBar
        Me.chkEnableZAxis = New System.Windows.Forms.CheckBox
        Me.chkZAxisServoReset = New System.Windows.Forms.CheckBox
        Me.chkServoFaultZ = New System.Windows.Forms.CheckBox
        Me.chkZAxisHomeSwitch = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtIndexAngleZ = New System.Windows.Forms.TextBox
        Me.updnPulseDurationZ = New System.Windows.Forms.NumericUpDown
        Me.updnPulseAmplitudeZ = New System.Windows.Forms.NumericUpDown
        Me.btnExecutePwmPulseZ = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtEncZ = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.pnlAaxis = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCommandedVoltage = New System.Windows.Forms.TextBox
        Me.cmdAnalogTestMinus10V = New System.Windows.Forms.Button
        Me.cmdVoltageDn = New System.Windows.Forms.Button
        Me.cmdAnalogTestBinaryDown = New System.Windows.Forms.Button
        Me.cmdAnalogTestMinus5V = New System.Windows.Forms.Button
        Me.cmdCmdVoltageUp = New System.Windows.Forms.Button
        Me.cmdAnalogTestBinaryUp = New System.Windows.Forms.Button
        Me.cmdAnalogTestPlus0V = New System.Windows.Forms.Button
        Me.cmdAnalogTestPlus5V = New System.Windows.Forms.Button
        Me.cmdEnterVoltage = New System.Windows.Forms.Button
        Me.cmdAnalogTestPlus10V = New System.Windows.Forms.Button
        Me.chkAnalogTestSpindle = New System.Windows.Forms.CheckBox
        Me.chkAnalogTestZ = New System.Windows.Forms.CheckBox
        Me.chkAnalogTestY = New System.Windows.Forms.CheckBox
        Me.chkAnalogTestX = New System.Windows.Forms.CheckBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtAnalogTestCmdDecimal = New System.Windows.Forms.TextBox
        Me.txtAnalogTestCmdBinary = New System.Windows.Forms.TextBox
        Me.chkNcReady1 = New System.Windows.Forms.CheckBox
        Me.chkOpenLoopTestXYZA = New System.Windows.Forms.CheckBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.chkNcReady2 = New System.Windows.Forms.CheckBox
        Me.chkEnableOpenLoopSpindleTest = New System.Windows.Forms.CheckBox
        Me.pnlSpindle = New System.Windows.Forms.Panel
        Me.txtSpindleRPM = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtIndexAngleSpindle = New System.Windows.Forms.TextBox
        Me.chkSpindleTapCmd = New System.Windows.Forms.CheckBox
        Me.chkSpindleResetCmd = New System.Windows.Forms.CheckBox
        Me.chkSpindleOrientCmd = New System.Windows.Forms.CheckBox
        Me.chkSpindleReverseCmd = New System.Windows.Forms.CheckBox
        Me.chkSpindleForwardCmd = New System.Windows.Forms.CheckBox
        Me.updnPWMCommandSpindle = New System.Windows.Forms.NumericUpDown
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtEncSpindle = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.chkNcReady4 = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.chkAtcBackCommand = New System.Windows.Forms.CheckBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.rdbAtcManualControl = New System.Windows.Forms.RadioButton
        Me.chkAtcFrontCommand = New System.Windows.Forms.CheckBox
        Me.rdbAtcAutomaticControl = New System.Windows.Forms.RadioButton
        Me.chkAtcBackLimitSw = New System.Windows.Forms.CheckBox
        Me.btnAtcTimeMove = New System.Windows.Forms.Button
        Me.txtAtcMoveTime = New System.Windows.Forms.TextBox
        Me.btnHomeATC = New System.Windows.Forms.Button
        Me.chkAtcFrontLimitSw = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnWriteRawOutputData = New System.Windows.Forms.Button
        Me.txtOutputRawDataValue = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.cmbOutputRawDataAddress = New System.Windows.Forms.ComboBox
        Me.txtInputPortData2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.btnDivideByZero = New System.Windows.Forms.Button
        Me.chkWatchDogDisabled = New System.Windows.Forms.CheckBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.updnIOTimerInterval = New System.Windows.Forms.NumericUpDown
        Me.btnClearMaxTime = New System.Windows.Forms.Button
        Me.txtTimeBtwnCycles = New System.Windows.Forms.TextBox
        Me.txtMaxTimeBtwnIO = New System.Windows.Forms.TextBox
        Me.chkEnableDisplayUpdate = New System.Windows.Forms.CheckBox
        Me.chkEnableIO = New System.Windows.Forms.CheckBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtFpgaInitStatus = New System.Windows.Forms.TextBox
        Me.txtTimerHWIORunning = New System.Windows.Forms.TextBox
        Me.timerDisplayUpdate = New System.Windows.Forms.Timer
        Me.timerPulse = New System.Windows.Forms.Timer
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.btnBackDoor = New System.Windows.Forms.Button
        Me.Tabs.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabGeneralIO.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabsAxes.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.pnlXaxis.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.pnlYaxis.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.pnlZaxis.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.pnlAaxis.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.pnlSpindle.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.SuspendLayout()
        '
        'timerHWIO
        '
        Me.timerHWIO.Interval = 1
        '
        'txtInputPortData
        '
        Me.txtInputPortData.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtInputPortData.Location = New System.Drawing.Point(8, 27)
        Me.txtInputPortData.Multiline = True
        Me.txtInputPortData.Name = "txtInputPortData"
        Me.txtInputPortData.Size = New System.Drawing.Size(301, 329)
        Me.txtInputPortData.TabIndex = 10
        Me.txtInputPortData.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(8, -2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(262, 28)
        Me.Label6.Text = "Input Data:"
        '
        'Tabs
        '
        Me.Tabs.Controls.Add(Me.TabPage2)
        Me.Tabs.Controls.Add(Me.TabPage3)
        Me.Tabs.Controls.Add(Me.TabPage4)
        Me.Tabs.Controls.Add(Me.TabPage5)
        Me.Tabs.Controls.Add(Me.TabPage1)
        Me.Tabs.Controls.Add(Me.TabPage13)
        Me.Tabs.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Tabs.Location = New System.Drawing.Point(3, 17)
        Me.Tabs.Name = "Tabs"
        Me.Tabs.SelectedIndex = 0
        Me.Tabs.Size = New System.Drawing.Size(635, 435)
        Me.Tabs.TabIndex = 12
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TabGeneralIO)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(627, 397)
        Me.TabPage2.Text = "General I/O  "
        '
        'TabGeneralIO
        '
        Me.TabGeneralIO.Controls.Add(Me.TabPage10)
        Me.TabGeneralIO.Controls.Add(Me.TabPage11)
        Me.TabGeneralIO.Controls.Add(Me.TabPage12)
        Me.TabGeneralIO.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.TabGeneralIO.Location = New System.Drawing.Point(3, 3)
        Me.TabGeneralIO.Name = "TabGeneralIO"
        Me.TabGeneralIO.SelectedIndex = 0
        Me.TabGeneralIO.Size = New System.Drawing.Size(621, 394)
        Me.TabGeneralIO.TabIndex = 66
        '
        'TabPage10
        '
        Me.TabPage10.AutoScrollMargin = New System.Drawing.Size(10, 20)
        Me.TabPage10.Controls.Add(Me.Label30)
        Me.TabPage10.Controls.Add(Me.CheckBox15)
        Me.TabPage10.Controls.Add(Me.CheckBox18)
        Me.TabPage10.Controls.Add(Me.CheckBox14)
        Me.TabPage10.Controls.Add(Me.Label3)
        Me.TabPage10.Controls.Add(Me.chkEstopInput)
        Me.TabPage10.Controls.Add(Me.CheckBox17)
        Me.TabPage10.Controls.Add(Me.CheckBox11)
        Me.TabPage10.Controls.Add(Me.txtEHW)
        Me.TabPage10.Controls.Add(Me.CheckBox16)
        Me.TabPage10.Location = New System.Drawing.Point(4, 34)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(613, 356)
        Me.TabPage10.Text = "Front Panel   "
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label30.Location = New System.Drawing.Point(24, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(243, 29)
        Me.Label30.Text = "INPUTS - Front Panel"
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoCheck = False
        Me.CheckBox15.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox15.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox15.Location = New System.Drawing.Point(402, 144)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(173, 27)
        Me.CheckBox15.TabIndex = 4
        Me.CheckBox15.TabStop = False
        Me.CheckBox15.Tag = "IN,304,7"
        Me.CheckBox15.Text = "Cycle Go Key"
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoCheck = False
        Me.CheckBox18.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox18.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox18.Location = New System.Drawing.Point(247, 169)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(127, 20)
        Me.CheckBox18.TabIndex = 6
        Me.CheckBox18.TabStop = False
        Me.CheckBox18.Tag = "IN,305,2"
        Me.CheckBox18.Text = "Aux Key"
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoCheck = False
        Me.CheckBox14.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox14.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox14.Location = New System.Drawing.Point(402, 192)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(212, 30)
        Me.CheckBox14.TabIndex = 7
        Me.CheckBox14.TabStop = False
        Me.CheckBox14.Tag = "IN,304,6"
        Me.CheckBox14.Text = "Cycle Stop Key"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label3.Location = New System.Drawing.Point(318, 268)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(292, 30)
        Me.Label3.Text = "EHW"
        '
        'chkEstopInput
        '
        Me.chkEstopInput.AutoCheck = False
        Me.chkEstopInput.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkEstopInput.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chkEstopInput.Location = New System.Drawing.Point(121, 91)
        Me.chkEstopInput.Name = "chkEstopInput"
        Me.chkEstopInput.Size = New System.Drawing.Size(169, 20)
        Me.chkEstopInput.TabIndex = 1
        Me.chkEstopInput.TabStop = False
        Me.chkEstopInput.Tag = "IN,303,0"
        Me.chkEstopInput.Text = "(not) E-Stop"
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoCheck = False
        Me.CheckBox17.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox17.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox17.Location = New System.Drawing.Point(24, 192)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(212, 30)
        Me.CheckBox17.TabIndex = 5
        Me.CheckBox17.TabStop = False
        Me.CheckBox17.Tag = "IN,305,0"
        Me.CheckBox17.Text = "Spindle Off Key"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoCheck = False
        Me.CheckBox11.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox11.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox11.Location = New System.Drawing.Point(296, 91)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(242, 20)
        Me.CheckBox11.TabIndex = 2
        Me.CheckBox11.TabStop = False
        Me.CheckBox11.Tag = "IN,304,3"
        Me.CheckBox11.Text = "Servo On Button"
        '
        'txtEHW
        '
        Me.txtEHW.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtEHW.Location = New System.Drawing.Point(210, 268)
        Me.txtEHW.Multiline = True
        Me.txtEHW.Name = "txtEHW"
        Me.txtEHW.Size = New System.Drawing.Size(100, 30)
        Me.txtEHW.TabIndex = 8
        Me.txtEHW.TabStop = False
        Me.txtEHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoCheck = False
        Me.CheckBox16.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox16.Location = New System.Drawing.Point(24, 140)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(195, 38)
        Me.CheckBox16.TabIndex = 3
        Me.CheckBox16.TabStop = False
        Me.CheckBox16.Tag = "IN,305,1"
        Me.CheckBox16.Text = "Spindle On Key"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Label57)
        Me.TabPage11.Controls.Add(Me.CheckBox35)
        Me.TabPage11.Controls.Add(Me.CheckBox34)
        Me.TabPage11.Controls.Add(Me.CheckBox33)
        Me.TabPage11.Controls.Add(Me.CheckBox23)
        Me.TabPage11.Controls.Add(Me.Label31)
        Me.TabPage11.Controls.Add(Me.Label55)
        Me.TabPage11.Controls.Add(Me.CheckBox1)
        Me.TabPage11.Controls.Add(Me.txtMachineID)
        Me.TabPage11.Controls.Add(Me.CheckBox2)
        Me.TabPage11.Controls.Add(Me.CheckBox8)
        Me.TabPage11.Controls.Add(Me.CheckBox3)
        Me.TabPage11.Controls.Add(Me.CheckBox7)
        Me.TabPage11.Controls.Add(Me.CheckBox4)
        Me.TabPage11.Controls.Add(Me.CheckBox5)
        Me.TabPage11.Controls.Add(Me.CheckBox6)
        Me.TabPage11.Controls.Add(Me.CheckBox9)
        Me.TabPage11.Controls.Add(Me.CheckBox10)
        Me.TabPage11.Controls.Add(Me.CheckBox12)
        Me.TabPage11.Controls.Add(Me.CheckBox13)
        Me.TabPage11.Controls.Add(Me.CheckBox19)
        Me.TabPage11.Controls.Add(Me.CheckBox22)
        Me.TabPage11.Controls.Add(Me.chkSpare5)
        Me.TabPage11.Location = New System.Drawing.Point(4, 34)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(613, 356)
        Me.TabPage11.Text = "Inputs   "
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(12, 271)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(589, 3)
        Me.Label57.Text = "Label57"
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoCheck = False
        Me.CheckBox35.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox35.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox35.Location = New System.Drawing.Point(57, 155)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox35.TabIndex = 30
        Me.CheckBox35.TabStop = False
        Me.CheckBox35.Tag = "IN,303,7"
        Me.CheckBox35.Text = "ATC Front"
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoCheck = False
        Me.CheckBox34.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox34.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox34.Location = New System.Drawing.Point(57, 213)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(263, 20)
        Me.CheckBox34.TabIndex = 29
        Me.CheckBox34.TabStop = False
        Me.CheckBox34.Tag = "IN,305,4"
        Me.CheckBox34.Text = "Mill Indexer/Spare 1"
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoCheck = False
        Me.CheckBox33.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox33.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox33.Location = New System.Drawing.Point(326, 184)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox33.TabIndex = 28
        Me.CheckBox33.TabStop = False
        Me.CheckBox33.Tag = "IN,304,3"
        Me.CheckBox33.Text = "Servo On Bt"
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoCheck = False
        Me.CheckBox23.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox23.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox23.Location = New System.Drawing.Point(326, 155)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox23.TabIndex = 25
        Me.CheckBox23.TabStop = False
        Me.CheckBox23.Tag = "IN,304,0"
        Me.CheckBox23.Text = "ATC Back"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label31.Location = New System.Drawing.Point(14, 7)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(183, 23)
        Me.Label31.Text = "INPUTS - General"
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label55.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Label55.Location = New System.Drawing.Point(389, 312)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(95, 30)
        Me.Label55.Text = "ID Key"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoCheck = False
        Me.CheckBox1.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox1.Location = New System.Drawing.Point(326, 39)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Tag = "IN,303,1"
        Me.CheckBox1.Text = "Door Closed"
        '
        'txtMachineID
        '
        Me.txtMachineID.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtMachineID.ForeColor = System.Drawing.SystemColors.GrayText
        Me.txtMachineID.Location = New System.Drawing.Point(326, 312)
        Me.txtMachineID.Multiline = True
        Me.txtMachineID.Name = "txtMachineID"
        Me.txtMachineID.Size = New System.Drawing.Size(57, 30)
        Me.txtMachineID.TabIndex = 24
        Me.txtMachineID.TabStop = False
        Me.txtMachineID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoCheck = False
        Me.CheckBox2.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox2.Location = New System.Drawing.Point(57, 68)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox2.TabIndex = 17
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.Tag = "IN,303,2"
        Me.CheckBox2.Text = "X-Home"
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoCheck = False
        Me.CheckBox8.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox8.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox8.Location = New System.Drawing.Point(57, 285)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox8.TabIndex = 20
        Me.CheckBox8.TabStop = False
        Me.CheckBox8.Tag = "IN,309,0"
        Me.CheckBox8.Text = "NC-Ready - Actual"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoCheck = False
        Me.CheckBox3.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox3.Location = New System.Drawing.Point(326, 68)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox3.TabIndex = 18
        Me.CheckBox3.TabStop = False
        Me.CheckBox3.Tag = "IN,303,3"
        Me.CheckBox3.Text = "Y-Home"
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoCheck = False
        Me.CheckBox7.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox7.Location = New System.Drawing.Point(57, 311)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(253, 29)
        Me.CheckBox7.TabIndex = 12
        Me.CheckBox7.TabStop = False
        Me.CheckBox7.Tag = "IN,309,1"
        Me.CheckBox7.Text = "Watch Dog Tripped"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoCheck = False
        Me.CheckBox4.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox4.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox4.Location = New System.Drawing.Point(57, 97)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox4.TabIndex = 19
        Me.CheckBox4.TabStop = False
        Me.CheckBox4.Tag = "IN,303,4"
        Me.CheckBox4.Text = "Z-Home"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoCheck = False
        Me.CheckBox5.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox5.Location = New System.Drawing.Point(57, 126)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox5.TabIndex = 14
        Me.CheckBox5.TabStop = False
        Me.CheckBox5.Tag = "IN,303,5"
        Me.CheckBox5.Text = "Tool Clamp Limit Sw"
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoCheck = False
        Me.CheckBox6.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox6.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox6.Location = New System.Drawing.Point(326, 126)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(252, 20)
        Me.CheckBox6.TabIndex = 15
        Me.CheckBox6.TabStop = False
        Me.CheckBox6.Tag = "IN,303,6"
        Me.CheckBox6.Text = "Tool Unclamp Limit Sw"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoCheck = False
        Me.CheckBox9.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox9.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox9.Location = New System.Drawing.Point(326, 94)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox9.TabIndex = 16
        Me.CheckBox9.TabStop = False
        Me.CheckBox9.Tag = "IN,304,1"
        Me.CheckBox9.Text = "Air Pressure OK"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoCheck = False
        Me.CheckBox10.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox10.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox10.Location = New System.Drawing.Point(57, 184)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(248, 20)
        Me.CheckBox10.TabIndex = 13
        Me.CheckBox10.TabStop = False
        Me.CheckBox10.Tag = "IN,304,2"
        Me.CheckBox10.Text = "Unclamp Button"
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoCheck = False
        Me.CheckBox12.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox12.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox12.Location = New System.Drawing.Point(326, 213)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(252, 20)
        Me.CheckBox12.TabIndex = 21
        Me.CheckBox12.TabStop = False
        Me.CheckBox12.Tag = "IN,305,5"
        Me.CheckBox12.Text = "Lube Press/Level Low"
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoCheck = False
        Me.CheckBox13.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox13.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox13.Location = New System.Drawing.Point(57, 39)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(229, 20)
        Me.CheckBox13.TabIndex = 10
        Me.CheckBox13.TabStop = False
        Me.CheckBox13.Tag = "IN,303,0"
        Me.CheckBox13.Text = "E-Stop"
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoCheck = False
        Me.CheckBox19.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox19.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox19.Location = New System.Drawing.Point(326, 285)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(248, 20)
        Me.CheckBox19.TabIndex = 11
        Me.CheckBox19.TabStop = False
        Me.CheckBox19.Tag = "IN,305,3"
        Me.CheckBox19.Text = "24 VDC Available"
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoCheck = False
        Me.CheckBox22.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox22.Location = New System.Drawing.Point(326, 242)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(158, 20)
        Me.CheckBox22.TabIndex = 22
        Me.CheckBox22.TabStop = False
        Me.CheckBox22.Tag = "IN,305,7"
        Me.CheckBox22.Text = "Spare 4"
        '
        'chkSpare5
        '
        Me.chkSpare5.AutoCheck = False
        Me.chkSpare5.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkSpare5.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chkSpare5.Location = New System.Drawing.Point(57, 242)
        Me.chkSpare5.Name = "chkSpare5"
        Me.chkSpare5.Size = New System.Drawing.Size(158, 20)
        Me.chkSpare5.TabIndex = 23
        Me.chkSpare5.TabStop = False
        Me.chkSpare5.Tag = "IN,305,6"
        Me.chkSpare5.Text = "Spare 3"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.chkNcReady3)
        Me.TabPage12.Controls.Add(Me.chkEnableBrake)
        Me.TabPage12.Controls.Add(Me.chkATCBackCommand2)
        Me.TabPage12.Controls.Add(Me.chkATCFrontCommand2)
        Me.TabPage12.Controls.Add(Me.chkOutputSpare1)
        Me.TabPage12.Controls.Add(Me.chkTP23)
        Me.TabPage12.Controls.Add(Me.chkStatusLight)
        Me.TabPage12.Controls.Add(Me.chkToolUnclamp)
        Me.TabPage12.Controls.Add(Me.chkLubePump)
        Me.TabPage12.Controls.Add(Me.chkDoorLock)
        Me.TabPage12.Controls.Add(Me.chkEnabkeBrakeTesting)
        Me.TabPage12.Controls.Add(Me.chkCoolant)
        Me.TabPage12.Controls.Add(Me.Label39)
        Me.TabPage12.Controls.Add(Me.chkOutputSpare3)
        Me.TabPage12.Controls.Add(Me.Label32)
        Me.TabPage12.Controls.Add(Me.chkOutputSpare2)
        Me.TabPage12.Location = New System.Drawing.Point(4, 34)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(613, 356)
        Me.TabPage12.Text = "Outputs   "
        '
        'chkNcReady3
        '
        Me.chkNcReady3.AutoCheck = False
        Me.chkNcReady3.BackColor = System.Drawing.Color.LawnGreen
        Me.chkNcReady3.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkNcReady3.Location = New System.Drawing.Point(315, 178)
        Me.chkNcReady3.Name = "chkNcReady3"
        Me.chkNcReady3.Size = New System.Drawing.Size(295, 25)
        Me.chkNcReady3.TabIndex = 56
        Me.chkNcReady3.Text = "NC-Ready(Enable Outputs)"
        '
        'chkEnableBrake
        '
        Me.chkEnableBrake.Enabled = False
        Me.chkEnableBrake.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkEnableBrake.Location = New System.Drawing.Point(5, 178)
        Me.chkEnableBrake.Name = "chkEnableBrake"
        Me.chkEnableBrake.Size = New System.Drawing.Size(323, 25)
        Me.chkEnableBrake.TabIndex = 14
        Me.chkEnableBrake.TabStop = False
        Me.chkEnableBrake.Tag = ""
        Me.chkEnableBrake.Text = "Energize Brake (axis will fall)"
        '
        'chkATCBackCommand2
        '
        Me.chkATCBackCommand2.AutoCheck = False
        Me.chkATCBackCommand2.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkATCBackCommand2.Location = New System.Drawing.Point(315, 209)
        Me.chkATCBackCommand2.Name = "chkATCBackCommand2"
        Me.chkATCBackCommand2.Size = New System.Drawing.Size(260, 25)
        Me.chkATCBackCommand2.TabIndex = 65
        Me.chkATCBackCommand2.Tag = ""
        Me.chkATCBackCommand2.Text = "ATC Back Command"
        '
        'chkATCFrontCommand2
        '
        Me.chkATCFrontCommand2.AutoCheck = False
        Me.chkATCFrontCommand2.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkATCFrontCommand2.Location = New System.Drawing.Point(5, 209)
        Me.chkATCFrontCommand2.Name = "chkATCFrontCommand2"
        Me.chkATCFrontCommand2.Size = New System.Drawing.Size(264, 25)
        Me.chkATCFrontCommand2.TabIndex = 64
        Me.chkATCFrontCommand2.Tag = ""
        Me.chkATCFrontCommand2.Text = "ATC Front Command"
        '
        'chkOutputSpare1
        '
        Me.chkOutputSpare1.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkOutputSpare1.Location = New System.Drawing.Point(315, 269)
        Me.chkOutputSpare1.Name = "chkOutputSpare1"
        Me.chkOutputSpare1.Size = New System.Drawing.Size(156, 25)
        Me.chkOutputSpare1.TabIndex = 63
        Me.chkOutputSpare1.Tag = ""
        Me.chkOutputSpare1.Text = "Spare 1"
        '
        'chkTP23
        '
        Me.chkTP23.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkTP23.Location = New System.Drawing.Point(356, 51)
        Me.chkTP23.Name = "chkTP23"
        Me.chkTP23.Size = New System.Drawing.Size(100, 25)
        Me.chkTP23.TabIndex = 59
        Me.chkTP23.Text = "TP23"
        '
        'chkStatusLight
        '
        Me.chkStatusLight.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkStatusLight.Location = New System.Drawing.Point(315, 239)
        Me.chkStatusLight.Name = "chkStatusLight"
        Me.chkStatusLight.Size = New System.Drawing.Size(183, 25)
        Me.chkStatusLight.TabIndex = 1
        Me.chkStatusLight.Tag = ""
        Me.chkStatusLight.Text = "Status Light"
        '
        'chkToolUnclamp
        '
        Me.chkToolUnclamp.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkToolUnclamp.Location = New System.Drawing.Point(5, 239)
        Me.chkToolUnclamp.Name = "chkToolUnclamp"
        Me.chkToolUnclamp.Size = New System.Drawing.Size(195, 25)
        Me.chkToolUnclamp.TabIndex = 4
        Me.chkToolUnclamp.Tag = ""
        Me.chkToolUnclamp.Text = "Tool Unclamp"
        '
        'chkLubePump
        '
        Me.chkLubePump.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkLubePump.Location = New System.Drawing.Point(356, 111)
        Me.chkLubePump.Name = "chkLubePump"
        Me.chkLubePump.Size = New System.Drawing.Size(156, 25)
        Me.chkLubePump.TabIndex = 2
        Me.chkLubePump.Tag = ""
        Me.chkLubePump.Text = "Lube Pump"
        '
        'chkDoorLock
        '
        Me.chkDoorLock.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkDoorLock.Location = New System.Drawing.Point(5, 269)
        Me.chkDoorLock.Name = "chkDoorLock"
        Me.chkDoorLock.Size = New System.Drawing.Size(195, 25)
        Me.chkDoorLock.TabIndex = 0
        Me.chkDoorLock.Tag = ""
        Me.chkDoorLock.Text = "Door (un)Lock"
        '
        'chkEnabkeBrakeTesting
        '
        Me.chkEnabkeBrakeTesting.AutoCheck = False
        Me.chkEnabkeBrakeTesting.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkEnabkeBrakeTesting.Location = New System.Drawing.Point(5, 141)
        Me.chkEnabkeBrakeTesting.Name = "chkEnabkeBrakeTesting"
        Me.chkEnabkeBrakeTesting.Size = New System.Drawing.Size(319, 25)
        Me.chkEnabkeBrakeTesting.TabIndex = 8
        Me.chkEnabkeBrakeTesting.Text = "Enable Z-axis Brake Testing"
        '
        'chkCoolant
        '
        Me.chkCoolant.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkCoolant.Location = New System.Drawing.Point(356, 81)
        Me.chkCoolant.Name = "chkCoolant"
        Me.chkCoolant.Size = New System.Drawing.Size(195, 25)
        Me.chkCoolant.TabIndex = 3
        Me.chkCoolant.Tag = ""
        Me.chkCoolant.Text = "Coolant"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Yellow
        Me.Label39.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label39.Location = New System.Drawing.Point(5, 46)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(323, 92)
        Me.Label39.Text = "NOTE: before testing the Brake, ensure the Z-axis is supported to avoid having th" & _
            "e head fall."
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkOutputSpare3
        '
        Me.chkOutputSpare3.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkOutputSpare3.Location = New System.Drawing.Point(315, 299)
        Me.chkOutputSpare3.Name = "chkOutputSpare3"
        Me.chkOutputSpare3.Size = New System.Drawing.Size(156, 25)
        Me.chkOutputSpare3.TabIndex = 5
        Me.chkOutputSpare3.Tag = ""
        Me.chkOutputSpare3.Text = "Spare 3a/3b"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label32.Location = New System.Drawing.Point(16, 5)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(227, 25)
        Me.Label32.Text = "OUTPUTS - General"
        '
        'chkOutputSpare2
        '
        Me.chkOutputSpare2.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkOutputSpare2.Location = New System.Drawing.Point(5, 299)
        Me.chkOutputSpare2.Name = "chkOutputSpare2"
        Me.chkOutputSpare2.Size = New System.Drawing.Size(289, 25)
        Me.chkOutputSpare2.TabIndex = 6
        Me.chkOutputSpare2.Tag = ""
        Me.chkOutputSpare2.Text = "Mill Indexer/Spare 2a/2b"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TabsAxes)
        Me.TabPage3.Controls.Add(Me.chkNcReady1)
        Me.TabPage3.Controls.Add(Me.chkOpenLoopTestXYZA)
        Me.TabPage3.Location = New System.Drawing.Point(4, 34)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(627, 397)
        Me.TabPage3.Tag = "LimitedAccess"
        Me.TabPage3.Text = "Axes "
        '
        'TabsAxes
        '
        Me.TabsAxes.Controls.Add(Me.TabPage6)
        Me.TabsAxes.Controls.Add(Me.TabPage7)
        Me.TabsAxes.Controls.Add(Me.TabPage8)
        Me.TabsAxes.Controls.Add(Me.TabPage9)
        Me.TabsAxes.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.TabsAxes.Location = New System.Drawing.Point(3, 30)
        Me.TabsAxes.Name = "TabsAxes"
        Me.TabsAxes.SelectedIndex = 0
        Me.TabsAxes.Size = New System.Drawing.Size(621, 364)
        Me.TabsAxes.TabIndex = 7
        Me.TabsAxes.Tag = ""
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.pnlXaxis)
        Me.TabPage6.Location = New System.Drawing.Point(4, 34)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(613, 326)
        Me.TabPage6.Text = "X-Axis Servo   "
        '
        'pnlXaxis
        '
        Me.pnlXaxis.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlXaxis.Controls.Add(Me.btnAxisTestX)
        Me.pnlXaxis.Controls.Add(Me.Label25)
        Me.pnlXaxis.Controls.Add(Me.btnStopX)
        Me.pnlXaxis.Controls.Add(Me.btnGoToHomeX)
        Me.pnlXaxis.Controls.Add(Me.Label62)
        Me.pnlXaxis.Controls.Add(Me.txtXAxisRpm)
        Me.pnlXaxis.Controls.Add(Me.txtXAxisBias)
        Me.pnlXaxis.Controls.Add(Me.Label58)
        Me.pnlXaxis.Controls.Add(Me.chkXAxisServoReset)
        Me.pnlXaxis.Controls.Add(Me.chkEnableXAxis)
        Me.pnlXaxis.Controls.Add(Me.chkServoFaultX)
        Me.pnlXaxis.Controls.Add(Me.chkXAxisHomeSwitch)
        Me.pnlXaxis.Controls.Add(Me.txtIndexAngleX)
        Me.pnlXaxis.Controls.Add(Me.updnPulseDurationX)
        Me.pnlXaxis.Controls.Add(Me.updnPulseAmplitudeX)
        Me.pnlXaxis.Controls.Add(Me.btnExecutePwmPulseX)
        Me.pnlXaxis.Controls.Add(Me.Label4)
        Me.pnlXaxis.Controls.Add(Me.Label5)
        Me.pnlXaxis.Controls.Add(Me.Label2)
        Me.pnlXaxis.Controls.Add(Me.txtEncX)
        Me.pnlXaxis.Controls.Add(Me.Label1)
        Me.pnlXaxis.Controls.Add(Me.Label41)
        Me.pnlXaxis.Controls.Add(Me.sliderXAxisBias)
        Me.pnlXaxis.Enabled = False
        Me.pnlXaxis.Location = New System.Drawing.Point(3, 12)
        Me.pnlXaxis.Name = "pnlXaxis"
        Me.pnlXaxis.Size = New System.Drawing.Size(607, 311)
        Me.pnlXaxis.Tag = "X-Axis"
        '
        'btnAxisTestX
        '
        Me.btnAxisTestX.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnAxisTestX.Location = New System.Drawing.Point(328, 249)
        Me.btnAxisTestX.Name = "btnAxisTestX"
        Me.btnAxisTestX.Size = New System.Drawing.Size(220, 44)
        Me.btnAxisTestX.TabIndex = 64
        Me.btnAxisTestX.TabStop = False
        Me.btnAxisTestX.Tag = ""
        Me.btnAxisTestX.Text = "Perform Axis Test"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label25.Location = New System.Drawing.Point(467, 210)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(138, 31)
        Me.Label25.Text = "-           +"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnStopX
        '
        Me.btnStopX.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnStopX.Location = New System.Drawing.Point(344, 97)
        Me.btnStopX.Name = "btnStopX"
        Me.btnStopX.Size = New System.Drawing.Size(169, 44)
        Me.btnStopX.TabIndex = 55
        Me.btnStopX.Text = "STOP"
        '
        'btnGoToHomeX
        '
        Me.btnGoToHomeX.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnGoToHomeX.Location = New System.Drawing.Point(145, 97)
        Me.btnGoToHomeX.Name = "btnGoToHomeX"
        Me.btnGoToHomeX.Size = New System.Drawing.Size(169, 44)
        Me.btnGoToHomeX.TabIndex = 55
        Me.btnGoToHomeX.Text = "Go To Home"
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label62.Location = New System.Drawing.Point(525, 57)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(54, 30)
        Me.Label62.Text = "RPM"
        '
        'txtXAxisRpm
        '
        Me.txtXAxisRpm.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtXAxisRpm.Location = New System.Drawing.Point(440, 57)
        Me.txtXAxisRpm.Multiline = True
        Me.txtXAxisRpm.Name = "txtXAxisRpm"
        Me.txtXAxisRpm.Size = New System.Drawing.Size(83, 30)
        Me.txtXAxisRpm.TabIndex = 47
        Me.txtXAxisRpm.TabStop = False
        Me.txtXAxisRpm.Text = "8888.8"
        Me.txtXAxisRpm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtXAxisBias
        '
        Me.txtXAxisBias.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtXAxisBias.Location = New System.Drawing.Point(560, 147)
        Me.txtXAxisBias.Multiline = True
        Me.txtXAxisBias.Name = "txtXAxisBias"
        Me.txtXAxisBias.Size = New System.Drawing.Size(44, 29)
        Me.txtXAxisBias.TabIndex = 39
        Me.txtXAxisBias.Text = "0"
        Me.txtXAxisBias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label58.Location = New System.Drawing.Point(473, 149)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(91, 31)
        Me.Label58.Text = "DAC Bias"
        '
        'chkXAxisServoReset
        '
        Me.chkXAxisServoReset.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkXAxisServoReset.Location = New System.Drawing.Point(325, 18)
        Me.chkXAxisServoReset.Name = "chkXAxisServoReset"
        Me.chkXAxisServoReset.Size = New System.Drawing.Size(279, 20)
        Me.chkXAxisServoReset.TabIndex = 31
        Me.chkXAxisServoReset.Text = "Reset Fault (check and clear)"
        '
        'chkEnableXAxis
        '
        Me.chkEnableXAxis.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkEnableXAxis.Location = New System.Drawing.Point(139, 18)
        Me.chkEnableXAxis.Name = "chkEnableXAxis"
        Me.chkEnableXAxis.Size = New System.Drawing.Size(96, 20)
        Me.chkEnableXAxis.TabIndex = 1
        Me.chkEnableXAxis.Text = "Enable"
        '
        'chkServoFaultX
        '
        Me.chkServoFaultX.AutoCheck = False
        Me.chkServoFaultX.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkServoFaultX.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chkServoFaultX.Location = New System.Drawing.Point(234, 18)
        Me.chkServoFaultX.Name = "chkServoFaultX"
        Me.chkServoFaultX.Size = New System.Drawing.Size(88, 20)
        Me.chkServoFaultX.TabIndex = 25
        Me.chkServoFaultX.TabStop = False
        Me.chkServoFaultX.Tag = "IN,308,0"
        Me.chkServoFaultX.Text = "Fault"
        '
        'chkXAxisHomeSwitch
        '
        Me.chkXAxisHomeSwitch.AutoCheck = False
        Me.chkXAxisHomeSwitch.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkXAxisHomeSwitch.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chkXAxisHomeSwitch.Location = New System.Drawing.Point(22, 102)
        Me.chkXAxisHomeSwitch.Name = "chkXAxisHomeSwitch"
        Me.chkXAxisHomeSwitch.Size = New System.Drawing.Size(112, 33)
        Me.chkXAxisHomeSwitch.TabIndex = 25
        Me.chkXAxisHomeSwitch.TabStop = False
        Me.chkXAxisHomeSwitch.Tag = "IN,303,2"
        Me.chkXAxisHomeSwitch.Text = "X-Home"
        '
        'txtIndexAngleX
        '
        Me.txtIndexAngleX.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtIndexAngleX.Location = New System.Drawing.Point(22, 57)
        Me.txtIndexAngleX.Multiline = True
        Me.txtIndexAngleX.Name = "txtIndexAngleX"
        Me.txtIndexAngleX.Size = New System.Drawing.Size(70, 30)
        Me.txtIndexAngleX.TabIndex = 3
        Me.txtIndexAngleX.TabStop = False
        Me.txtIndexAngleX.Text = "888.8"
        Me.txtIndexAngleX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'updnPulseDurationX
        '
        Me.updnPulseDurationX.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.updnPulseDurationX.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.updnPulseDurationX.Location = New System.Drawing.Point(10, 147)
        Me.updnPulseDurationX.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.updnPulseDurationX.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.updnPulseDurationX.Name = "updnPulseDurationX"
        Me.updnPulseDurationX.Size = New System.Drawing.Size(76, 33)
        Me.updnPulseDurationX.TabIndex = 3
        Me.updnPulseDurationX.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'updnPulseAmplitudeX
        '
        Me.updnPulseAmplitudeX.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.updnPulseAmplitudeX.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.updnPulseAmplitudeX.Location = New System.Drawing.Point(10, 191)
        Me.updnPulseAmplitudeX.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.updnPulseAmplitudeX.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.updnPulseAmplitudeX.Name = "updnPulseAmplitudeX"
        Me.updnPulseAmplitudeX.Size = New System.Drawing.Size(76, 33)
        Me.updnPulseAmplitudeX.TabIndex = 4
        Me.updnPulseAmplitudeX.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'btnExecutePwmPulseX
        '
        Me.btnExecutePwmPulseX.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnExecutePwmPulseX.Location = New System.Drawing.Point(47, 249)
        Me.btnExecutePwmPulseX.Name = "btnExecutePwmPulseX"
        Me.btnExecutePwmPulseX.Size = New System.Drawing.Size(220, 44)
        Me.btnExecutePwmPulseX.TabIndex = 8
        Me.btnExecutePwmPulseX.TabStop = False
        Me.btnExecutePwmPulseX.Tag = ""
        Me.btnExecutePwmPulseX.Text = "Execute  DAC Cmd"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(92, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(406, 33)
        Me.Label4.Text = "DAC Cmd Duration (10 to 2000 mSec)"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(92, 193)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(389, 33)
        Me.Label5.Text = "DAC Cmd Amplitude (-200 to 200 cnts)"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(289, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 30)
        Me.Label2.Text = "Encoder Cnt"
        '
        'txtEncX
        '
        Me.txtEncX.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtEncX.Location = New System.Drawing.Point(214, 57)
        Me.txtEncX.Multiline = True
        Me.txtEncX.Name = "txtEncX"
        Me.txtEncX.Size = New System.Drawing.Size(75, 30)
        Me.txtEncX.TabIndex = 1
        Me.txtEncX.TabStop = False
        Me.txtEncX.Text = "0"
        Me.txtEncX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(22, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 47)
        Me.Label1.Text = "X"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label41.Location = New System.Drawing.Point(92, 59)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(113, 33)
        Me.Label41.Text = "Index Ang"
        '
        'sliderXAxisBias
        '
        Me.sliderXAxisBias.Location = New System.Drawing.Point(479, 183)
        Me.sliderXAxisBias.Maximum = 20
        Me.sliderXAxisBias.Minimum = -20
        Me.sliderXAxisBias.Name = "sliderXAxisBias"
        Me.sliderXAxisBias.Size = New System.Drawing.Size(115, 36)
        Me.sliderXAxisBias.TabIndex = 37
        Me.sliderXAxisBias.TickFrequency = 5
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.pnlYaxis)
        Me.TabPage7.Location = New System.Drawing.Point(4, 34)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(613, 326)
        Me.TabPage7.Text = "Y-Axis Servo   "
        '
        'pnlYaxis
        '
        Me.pnlYaxis.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlYaxis.Controls.Add(Me.btnAxisTestY)
        Me.pnlYaxis.Controls.Add(Me.btnStopY)
        Me.pnlYaxis.Controls.Add(Me.btnGoToHomeY)
        Me.pnlYaxis.Controls.Add(Me.Label67)
        Me.pnlYaxis.Controls.Add(Me.Label64)
        Me.pnlYaxis.Controls.Add(Me.txtYAxisRpm)
        Me.pnlYaxis.Controls.Add(Me.txtYAxisBias)
        Me.pnlYaxis.Controls.Add(Me.Label59)
        Me.pnlYaxis.Controls.Add(Me.sliderYAxisBias)
        Me.pnlYaxis.Controls.Add(Me.chkEnableYAxis)
        Me.pnlYaxis.Controls.Add(Me.chkYAxisServoReset)
        Me.pnlYaxis.Controls.Add(Me.chkServoFaultY)
        Me.pnlYaxis.Controls.Add(Me.chkYAxisHomeSwitch)
        Me.pnlYaxis.Controls.Add(Me.Label43)
        Me.pnlYaxis.Controls.Add(Me.txtIndexAngleY)
        Me.pnlYaxis.Controls.Add(Me.updnPulseDurationY)
        Me.pnlYaxis.Controls.Add(Me.updnPulseAmplitudeY)
        Me.pnlYaxis.Controls.Add(Me.btnExecutePwmPulseY)
        Me.pnlYaxis.Controls.Add(Me.Label10)
        Me.pnlYaxis.Controls.Add(Me.Label11)
        Me.pnlYaxis.Controls.Add(Me.Label12)
        Me.pnlYaxis.Controls.Add(Me.txtEncY)
        Me.pnlYaxis.Controls.Add(Me.Label13)
        Me.pnlYaxis.Enabled = False
        Me.pnlYaxis.Location = New System.Drawing.Point(3, 14)
        Me.pnlYaxis.Name = "pnlYaxis"
        Me.pnlYaxis.Size = New System.Drawing.Size(607, 312)
        Me.pnlYaxis.Tag = "Y-Axis"
        '
        'btnAxisTestY
        '
        Me.btnAxisTestY.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnAxisTestY.Location = New System.Drawing.Point(345, 245)
        Me.btnAxisTestY.Name = "btnAxisTestY"
        Me.btnAxisTestY.Size = New System.Drawing.Size(220, 44)
        Me.btnAxisTestY.TabIndex = 73
        Me.btnAxisTestY.TabStop = False
        Me.btnAxisTestY.Tag = ""
        Me.btnAxisTestY.Text = "Perform Axis Test"
        '
        'btnStopY
        '
        Me.btnStopY.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnStopY.Location = New System.Drawing.Point(345, 97)
        Me.btnStopY.Name = "btnStopY"
        Me.btnStopY.Size = New System.Drawing.Size(169, 44)
        Me.btnStopY.TabIndex = 64
        Me.btnStopY.Text = "STOP"
        '
        'btnGoToHomeY
        '
        Me.btnGoToHomeY.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnGoToHomeY.Location = New System.Drawing.Point(145, 97)
        Me.btnGoToHomeY.Name = "btnGoToHomeY"
        Me.btnGoToHomeY.Size = New System.Drawing.Size(169, 44)
        Me.btnGoToHomeY.TabIndex = 63
        Me.btnGoToHomeY.Text = "Go To Home"
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label67.Location = New System.Drawing.Point(464, 213)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(140, 31)
        Me.Label67.Text = "-           +"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label64.Location = New System.Drawing.Point(540, 52)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(54, 30)
        Me.Label64.Text = "RPM"
        '
        'txtYAxisRpm
        '
        Me.txtYAxisRpm.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtYAxisRpm.Location = New System.Drawing.Point(455, 52)
        Me.txtYAxisRpm.Multiline = True
        Me.txtYAxisRpm.Name = "txtYAxisRpm"
        Me.txtYAxisRpm.Size = New System.Drawing.Size(83, 30)
        Me.txtYAxisRpm.TabIndex = 56
        Me.txtYAxisRpm.TabStop = False
        Me.txtYAxisRpm.Text = "8888.8"
        Me.txtYAxisRpm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtYAxisBias
        '
        Me.txtYAxisBias.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtYAxisBias.Location = New System.Drawing.Point(560, 145)
        Me.txtYAxisBias.Multiline = True
        Me.txtYAxisBias.Name = "txtYAxisBias"
        Me.txtYAxisBias.Size = New System.Drawing.Size(44, 29)
        Me.txtYAxisBias.TabIndex = 48
        Me.txtYAxisBias.Text = "0"
        Me.txtYAxisBias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label59.Location = New System.Drawing.Point(473, 148)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(89, 31)
        Me.Label59.Text = "DAC Bias"
        '
        'sliderYAxisBias
        '
        Me.sliderYAxisBias.Location = New System.Drawing.Point(468, 177)
        Me.sliderYAxisBias.Maximum = 20
        Me.sliderYAxisBias.Minimum = -20
        Me.sliderYAxisBias.Name = "sliderYAxisBias"
        Me.sliderYAxisBias.Size = New System.Drawing.Size(139, 42)
        Me.sliderYAxisBias.TabIndex = 47
        Me.sliderYAxisBias.TickFrequency = 5
        '
        'chkEnableYAxis
        '
        Me.chkEnableYAxis.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkEnableYAxis.Location = New System.Drawing.Point(144, 12)
        Me.chkEnableYAxis.Name = "chkEnableYAxis"
        Me.chkEnableYAxis.Size = New System.Drawing.Size(89, 29)
        Me.chkEnableYAxis.TabIndex = 46
        Me.chkEnableYAxis.Text = "Enable"
        '
        'chkYAxisServoReset
        '
        Me.chkYAxisServoReset.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkYAxisServoReset.Location = New System.Drawing.Point(323, 17)
        Me.chkYAxisServoReset.Name = "chkYAxisServoReset"
        Me.chkYAxisServoReset.Size = New System.Drawing.Size(282, 20)
        Me.chkYAxisServoReset.TabIndex = 39
        Me.chkYAxisServoReset.Text = "Reset Fault (check and clear)"
        '
        'chkServoFaultY
        '
        Me.chkServoFaultY.AutoCheck = False
        Me.chkServoFaultY.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkServoFaultY.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chkServoFaultY.Location = New System.Drawing.Point(239, 10)
        Me.chkServoFaultY.Name = "chkServoFaultY"
        Me.chkServoFaultY.Size = New System.Drawing.Size(78, 33)
        Me.chkServoFaultY.TabIndex = 32
        Me.chkServoFaultY.TabStop = False
        Me.chkServoFaultY.Tag = "IN,308,1"
        Me.chkServoFaultY.Text = "Fault"
        '
        'chkYAxisHomeSwitch
        '
        Me.chkYAxisHomeSwitch.AutoCheck = False
        Me.chkYAxisHomeSwitch.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkYAxisHomeSwitch.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chkYAxisHomeSwitch.Location = New System.Drawing.Point(26, 95)
        Me.chkYAxisHomeSwitch.Name = "chkYAxisHomeSwitch"
        Me.chkYAxisHomeSwitch.Size = New System.Drawing.Size(124, 35)
        Me.chkYAxisHomeSwitch.TabIndex = 26
        Me.chkYAxisHomeSwitch.TabStop = False
        Me.chkYAxisHomeSwitch.Tag = "IN,303,3"
        Me.chkYAxisHomeSwitch.Text = "Y-Home"
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label43.Location = New System.Drawing.Point(99, 53)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(109, 30)
        Me.Label43.Text = "Index Ang"
        '
        'txtIndexAngleY
        '
        Me.txtIndexAngleY.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtIndexAngleY.Location = New System.Drawing.Point(26, 52)
        Me.txtIndexAngleY.Multiline = True
        Me.txtIndexAngleY.Name = "txtIndexAngleY"
        Me.txtIndexAngleY.Size = New System.Drawing.Size(71, 30)
        Me.txtIndexAngleY.TabIndex = 21
        Me.txtIndexAngleY.TabStop = False
        Me.txtIndexAngleY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'updnPulseDurationY
        '
        Me.updnPulseDurationY.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.updnPulseDurationY.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.updnPulseDurationY.Location = New System.Drawing.Point(7, 145)
        Me.updnPulseDurationY.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.updnPulseDurationY.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.updnPulseDurationY.Name = "updnPulseDurationY"
        Me.updnPulseDurationY.Size = New System.Drawing.Size(76, 33)
        Me.updnPulseDurationY.TabIndex = 5
        Me.updnPulseDurationY.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'updnPulseAmplitudeY
        '
        Me.updnPulseAmplitudeY.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.updnPulseAmplitudeY.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.updnPulseAmplitudeY.Location = New System.Drawing.Point(7, 190)
        Me.updnPulseAmplitudeY.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.updnPulseAmplitudeY.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.updnPulseAmplitudeY.Name = "updnPulseAmplitudeY"
        Me.updnPulseAmplitudeY.Size = New System.Drawing.Size(76, 33)
        Me.updnPulseAmplitudeY.TabIndex = 6
        Me.updnPulseAmplitudeY.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'btnExecutePwmPulseY
        '
        Me.btnExecutePwmPulseY.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnExecutePwmPulseY.Location = New System.Drawing.Point(46, 245)
        Me.btnExecutePwmPulseY.Name = "btnExecutePwmPulseY"
        Me.btnExecutePwmPulseY.Size = New System.Drawing.Size(220, 44)
        Me.btnExecutePwmPulseY.TabIndex = 8
        Me.btnExecutePwmPulseY.TabStop = False
        Me.btnExecutePwmPulseY.Tag = ""
        Me.btnExecutePwmPulseY.Text = "Execute Command"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(87, 147)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(382, 33)
        Me.Label10.Text = "DAC Cmd Duration (10 to 2000 mSec)"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(87, 192)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(393, 33)
        Me.Label11.Text = "DAC Cmd Amplitude (-200 to 200 cnts)"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(299, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(187, 30)
        Me.Label12.Text = "Encoder Cnt"
        '
        'txtEncY
        '
        Me.txtEncY.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtEncY.Location = New System.Drawing.Point(221, 52)
        Me.txtEncY.Multiline = True
        Me.txtEncY.Name = "txtEncY"
        Me.txtEncY.Size = New System.Drawing.Size(75, 30)
        Me.txtEncY.TabIndex = 1
        Me.txtEncY.TabStop = False
        Me.txtEncY.Text = "0"
        Me.txtEncY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(50, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 45)
        Me.Label13.Text = "Y"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.pnlZaxis)
        Me.TabPage8.Location = New System.Drawing.Point(4, 34)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(613, 326)
        Me.TabPage8.Text = "Z-Axis Servo   "
        '
        'pnlZaxis
        '
        Me.pnlZaxis.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlZaxis.Controls.Add(Me.btnAxisTestZ)
        Me.pnlZaxis.Controls.Add(Me.btnStopZ)
        Me.pnlZaxis.Controls.Add(Me.btnGoToHomeZ)
        Me.pnlZaxis.Controls.Add(Me.Label68)
        Me.pnlZaxis.Controls.Add(Me.Label65)
        Me.pnlZaxis.Controls.Add(Me.txtZAxisRpm)
        Me.pnlZaxis.Controls.Add(Me.txtZAxisBias)
        Me.pnlZaxis.Controls.Add(Me.Label60)
        Me.pnlZaxis.Controls.Add(Me.sliderZAxisBias)
        Me.pnlZaxis.Controls.Add(Me.chkEnableZAxis)
        Me.pnlZaxis.Controls.Add(Me.chkZAxisServoReset)
        Me.pnlZaxis.Controls.Add(Me.chkServoFaultZ)
        Me.pnlZaxis.Controls.Add(Me.chkZAxisHomeSwitch)
        Me.pnlZaxis.Controls.Add(Me.Label42)
        Me.pnlZaxis.Controls.Add(Me.txtIndexAngleZ)
        Me.pnlZaxis.Controls.Add(Me.updnPulseDurationZ)
        Me.pnlZaxis.Controls.Add(Me.updnPulseAmplitudeZ)
        Me.pnlZaxis.Controls.Add(Me.btnExecutePwmPulseZ)
        Me.pnlZaxis.Controls.Add(Me.Label14)
        Me.pnlZaxis.Controls.Add(Me.Label15)
        Me.pnlZaxis.Controls.Add(Me.Label16)
        Me.pnlZaxis.Controls.Add(Me.txtEncZ)
        Me.pnlZaxis.Controls.Add(Me.Label17)
        Me.pnlZaxis.Enabled = False
        Me.pnlZaxis.Location = New System.Drawing.Point(3, 12)
        Me.pnlZaxis.Name = "pnlZaxis"
        Me.pnlZaxis.Size = New System.Drawing.Size(607, 311)
        Me.pnlZaxis.Tag = "Z-Axis"
        '
        'btnAxisTestZ
        '
        Me.btnAxisTestZ.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnAxisTestZ.Location = New System.Drawing.Point(339, 248)
        Me.btnAxisTestZ.Name = "btnAxisTestZ"
        Me.btnAxisTestZ.Size = New System.Drawing.Size(220, 44)
        Me.btnAxisTestZ.TabIndex = 74
        Me.btnAxisTestZ.TabStop = False
        Me.btnAxisTestZ.Tag = ""
        Me.btnAxisTestZ.Text = "Perform Axis Test"
        '
        'btnStopZ
        '
        Me.btnStopZ.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnStopZ.Location = New System.Drawing.Point(355, 97)
        Me.btnStopZ.Name = "btnStopZ"
        Me.btnStopZ.Size = New System.Drawing.Size(169, 44)
        Me.btnStopZ.TabIndex = 65
        Me.btnStopZ.Text = "STOP"
        '
        'btnGoToHomeZ
        '
        Me.btnGoToHomeZ.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnGoToHomeZ.Location = New System.Drawing.Point(145, 97)
        Me.btnGoToHomeZ.Name = "btnGoToHomeZ"
        Me.btnGoToHomeZ.Size = New System.Drawing.Size(169, 44)
        Me.btnGoToHomeZ.TabIndex = 64
        Me.btnGoToHomeZ.Text = "Go To Home"
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label68.Location = New System.Drawing.Point(464, 214)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(140, 31)
        Me.Label68.Text = "-           +"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label65.Location = New System.Drawing.Point(539, 52)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(54, 30)
        Me.Label65.Text = "RPM"
        '
        'txtZAxisRpm
        '
        Me.txtZAxisRpm.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtZAxisRpm.Location = New System.Drawing.Point(454, 52)
        Me.txtZAxisRpm.Multiline = True
        Me.txtZAxisRpm.Name = "txtZAxisRpm"
        Me.txtZAxisRpm.Size = New System.Drawing.Size(83, 30)
        Me.txtZAxisRpm.TabIndex = 57
        Me.txtZAxisRpm.TabStop = False
        Me.txtZAxisRpm.Text = "8888.8"
        Me.txtZAxisRpm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtZAxisBias
        '
        Me.txtZAxisBias.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtZAxisBias.Location = New System.Drawing.Point(557, 146)
        Me.txtZAxisBias.Multiline = True
        Me.txtZAxisBias.Name = "txtZAxisBias"
        Me.txtZAxisBias.Size = New System.Drawing.Size(44, 29)
        Me.txtZAxisBias.TabIndex = 49
        Me.txtZAxisBias.Text = "0"
        Me.txtZAxisBias.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label60.Location = New System.Drawing.Point(472, 148)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(87, 31)
        Me.Label60.Text = "DAC Bias"
        '
        'sliderZAxisBias
        '
        Me.sliderZAxisBias.Location = New System.Drawing.Point(466, 178)
        Me.sliderZAxisBias.Maximum = 20
        Me.sliderZAxisBias.Minimum = -20
        Me.sliderZAxisBias.Name = "sliderZAxisBias"
        Me.sliderZAxisBias.Size = New System.Drawing.Size(139, 44)
        Me.sliderZAxisBias.TabIndex = 48
        Me.sliderZAxisBias.TickFrequency = 5
        '
        'chkEnableZAxis
        '
        Me.chkEnableZAxis.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkEnableZAxis.Location = New System.Drawing.Point(145, 7)
        Me.chkEnableZAxis.Name = "chkEnableZAxis"
        Me.chkEnableZAxis.Size = New System.Drawing.Size(89, 29)
        Me.chkEnableZAxis.TabIndex = 47
        Me.chkEnableZAxis.Text = "Enable"
        '
        'chkZAxisServoReset
        '
        Me.chkZAxisServoReset.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkZAxisServoReset.Location = New System.Drawing.Point(324, 12)
        Me.chkZAxisServoReset.Name = "chkZAxisServoReset"
        Me.chkZAxisServoReset.Size = New System.Drawing.Size(277, 20)
        Me.chkZAxisServoReset.TabIndex = 40
        Me.chkZAxisServoReset.Text = "Reset Fault (check and clear)"
        '
        'chkServoFaultZ
        '
        Me.chkServoFaultZ.AutoCheck = False
        Me.chkServoFaultZ.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkServoFaultZ.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chkServoFaultZ.Location = New System.Drawing.Point(238, 5)
        Me.chkServoFaultZ.Name = "chkServoFaultZ"
        Me.chkServoFaultZ.Size = New System.Drawing.Size(88, 33)
        Me.chkServoFaultZ.TabIndex = 32
        Me.chkServoFaultZ.TabStop = False
        Me.chkServoFaultZ.Tag = "IN,308,2"
        Me.chkServoFaultZ.Text = "Fault"
        '
        'chkZAxisHomeSwitch
        '
        Me.chkZAxisHomeSwitch.AutoCheck = False
        Me.chkZAxisHomeSwitch.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkZAxisHomeSwitch.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chkZAxisHomeSwitch.Location = New System.Drawing.Point(29, 96)
        Me.chkZAxisHomeSwitch.Name = "chkZAxisHomeSwitch"
        Me.chkZAxisHomeSwitch.Size = New System.Drawing.Size(124, 34)
        Me.chkZAxisHomeSwitch.TabIndex = 26
        Me.chkZAxisHomeSwitch.TabStop = False
        Me.chkZAxisHomeSwitch.Tag = "IN,303,4"
        Me.chkZAxisHomeSwitch.Text = "Z-Home"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label42.Location = New System.Drawing.Point(97, 53)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(108, 30)
        Me.Label42.Text = "Index Ang"
        '
        'txtIndexAngleZ
        '
        Me.txtIndexAngleZ.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtIndexAngleZ.Location = New System.Drawing.Point(27, 52)
        Me.txtIndexAngleZ.Multiline = True
        Me.txtIndexAngleZ.Name = "txtIndexAngleZ"
        Me.txtIndexAngleZ.Size = New System.Drawing.Size(69, 30)
        Me.txtIndexAngleZ.TabIndex = 21
        Me.txtIndexAngleZ.TabStop = False
        Me.txtIndexAngleZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'updnPulseDurationZ
        '
        Me.updnPulseDurationZ.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.updnPulseDurationZ.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.updnPulseDurationZ.Location = New System.Drawing.Point(8, 146)
        Me.updnPulseDurationZ.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.updnPulseDurationZ.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.updnPulseDurationZ.Name = "updnPulseDurationZ"
        Me.updnPulseDurationZ.Size = New System.Drawing.Size(76, 33)
        Me.updnPulseDurationZ.TabIndex = 7
        Me.updnPulseDurationZ.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'updnPulseAmplitudeZ
        '
        Me.updnPulseAmplitudeZ.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.updnPulseAmplitudeZ.Increment = New Decimal(New Integer() {20, 0, 0, 0})
        Me.updnPulseAmplitudeZ.Location = New System.Drawing.Point(8, 191)
        Me.updnPulseAmplitudeZ.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.updnPulseAmplitudeZ.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.updnPulseAmplitudeZ.Name = "updnPulseAmplitudeZ"
        Me.updnPulseAmplitudeZ.Size = New System.Drawing.Size(76, 33)
        Me.updnPulseAmplitudeZ.TabIndex = 8
        Me.updnPulseAmplitudeZ.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'btnExecutePwmPulseZ
        '
        Me.btnExecutePwmPulseZ.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnExecutePwmPulseZ.Location = New System.Drawing.Point(58, 248)
        Me.btnExecutePwmPulseZ.Name = "btnExecutePwmPulseZ"
        Me.btnExecutePwmPulseZ.Size = New System.Drawing.Size(220, 44)
        Me.btnExecutePwmPulseZ.TabIndex = 8
        Me.btnExecutePwmPulseZ.TabStop = False
        Me.btnExecutePwmPulseZ.Tag = ""
        Me.btnExecutePwmPulseZ.Text = "Execute Command"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(85, 149)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(393, 33)
        Me.Label14.Text = "DAC Cmd Duration (10 to 2000 mSec)"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(85, 194)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(410, 33)
        Me.Label15.Text = "DAC Cmd Amplitude (-200 to 200 cnts)"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(306, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(168, 30)
        Me.Label16.Text = "Encoder Cnt"
        '
        'txtEncZ
        '
        Me.txtEncZ.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtEncZ.Location = New System.Drawing.Point(226, 52)
        Me.txtEncZ.Multiline = True
        Me.txtEncZ.Name = "txtEncZ"
        Me.txtEncZ.Size = New System.Drawing.Size(75, 30)
        Me.txtEncZ.TabIndex = 1
        Me.txtEncZ.TabStop = False
        Me.txtEncZ.Text = "0"
        Me.txtEncZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(85, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 45)
        Me.Label17.Text = "Z"
        '
        'TabPage9
        '
        Me.TabPage9.AutoScroll = True
        Me.TabPage9.Controls.Add(Me.pnlAaxis)
        Me.TabPage9.Location = New System.Drawing.Point(4, 34)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(613, 326)
        Me.TabPage9.Text = "Analog Test  "
        '
        'pnlAaxis
        '
        Me.pnlAaxis.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlAaxis.Controls.Add(Me.Label18)
        Me.pnlAaxis.Controls.Add(Me.txtCommandedVoltage)
        Me.pnlAaxis.Controls.Add(Me.cmdAnalogTestMinus10V)
        Me.pnlAaxis.Controls.Add(Me.cmdVoltageDn)
        Me.pnlAaxis.Controls.Add(Me.cmdAnalogTestBinaryDown)
        Me.pnlAaxis.Controls.Add(Me.cmdAnalogTestMinus5V)
        Me.pnlAaxis.Controls.Add(Me.cmdCmdVoltageUp)
        Me.pnlAaxis.Controls.Add(Me.cmdAnalogTestBinaryUp)
        Me.pnlAaxis.Controls.Add(Me.cmdAnalogTestPlus0V)
        Me.pnlAaxis.Controls.Add(Me.cmdAnalogTestPlus5V)
        Me.pnlAaxis.Controls.Add(Me.cmdEnterVoltage)
        Me.pnlAaxis.Controls.Add(Me.cmdAnalogTestPlus10V)
        Me.pnlAaxis.Controls.Add(Me.chkAnalogTestSpindle)
        Me.pnlAaxis.Controls.Add(Me.chkAnalogTestZ)
        Me.pnlAaxis.Controls.Add(Me.chkAnalogTestY)
        Me.pnlAaxis.Controls.Add(Me.chkAnalogTestX)
        Me.pnlAaxis.Controls.Add(Me.Label69)
        Me.pnlAaxis.Controls.Add(Me.Label44)
        Me.pnlAaxis.Controls.Add(Me.txtAnalogTestCmdDecimal)
        Me.pnlAaxis.Controls.Add(Me.txtAnalogTestCmdBinary)
        Me.pnlAaxis.Enabled = False
        Me.pnlAaxis.Location = New System.Drawing.Point(22, 12)
        Me.pnlAaxis.Name = "pnlAaxis"
        Me.pnlAaxis.Size = New System.Drawing.Size(568, 298)
        Me.pnlAaxis.Tag = "A-axis"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(41, 66)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(208, 30)
        Me.Label18.Text = "Commaned Voltage"
        '
        'txtCommandedVoltage
        '
        Me.txtCommandedVoltage.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtCommandedVoltage.Location = New System.Drawing.Point(375, 65)
        Me.txtCommandedVoltage.Name = "txtCommandedVoltage"
        Me.txtCommandedVoltage.Size = New System.Drawing.Size(82, 32)
        Me.txtCommandedVoltage.TabIndex = 65
        Me.txtCommandedVoltage.TabStop = False
        '
        'cmdAnalogTestMinus10V
        '
        Me.cmdAnalogTestMinus10V.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.cmdAnalogTestMinus10V.Location = New System.Drawing.Point(450, 122)
        Me.cmdAnalogTestMinus10V.Name = "cmdAnalogTestMinus10V"
        Me.cmdAnalogTestMinus10V.Size = New System.Drawing.Size(84, 48)
        Me.cmdAnalogTestMinus10V.TabIndex = 62
        Me.cmdAnalogTestMinus10V.Text = "-10 V"
        '
        'cmdVoltageDn
        '
        Me.cmdVoltageDn.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.cmdVoltageDn.Location = New System.Drawing.Point(463, 81)
        Me.cmdVoltageDn.Name = "cmdVoltageDn"
        Me.cmdVoltageDn.Size = New System.Drawing.Size(60, 25)
        Me.cmdVoltageDn.TabIndex = 62
        Me.cmdVoltageDn.Text = "-"
        '
        'cmdAnalogTestBinaryDown
        '
        Me.cmdAnalogTestBinaryDown.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.cmdAnalogTestBinaryDown.Location = New System.Drawing.Point(247, 237)
        Me.cmdAnalogTestBinaryDown.Name = "cmdAnalogTestBinaryDown"
        Me.cmdAnalogTestBinaryDown.Size = New System.Drawing.Size(48, 46)
        Me.cmdAnalogTestBinaryDown.TabIndex = 62
        Me.cmdAnalogTestBinaryDown.Text = "-"
        '
        'cmdAnalogTestMinus5V
        '
        Me.cmdAnalogTestMinus5V.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.cmdAnalogTestMinus5V.Location = New System.Drawing.Point(346, 122)
        Me.cmdAnalogTestMinus5V.Name = "cmdAnalogTestMinus5V"
        Me.cmdAnalogTestMinus5V.Size = New System.Drawing.Size(84, 48)
        Me.cmdAnalogTestMinus5V.TabIndex = 62
        Me.cmdAnalogTestMinus5V.Text = "-5 V"
        '
        'cmdCmdVoltageUp
        '
        Me.cmdCmdVoltageUp.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.cmdCmdVoltageUp.Location = New System.Drawing.Point(463, 53)
        Me.cmdCmdVoltageUp.Name = "cmdCmdVoltageUp"
        Me.cmdCmdVoltageUp.Size = New System.Drawing.Size(60, 25)
        Me.cmdCmdVoltageUp.TabIndex = 62
        Me.cmdCmdVoltageUp.Text = "+"
        '
        'cmdAnalogTestBinaryUp
        '
        Me.cmdAnalogTestBinaryUp.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.cmdAnalogTestBinaryUp.Location = New System.Drawing.Point(13, 237)
        Me.cmdAnalogTestBinaryUp.Name = "cmdAnalogTestBinaryUp"
        Me.cmdAnalogTestBinaryUp.Size = New System.Drawing.Size(48, 46)
        Me.cmdAnalogTestBinaryUp.TabIndex = 62
        Me.cmdAnalogTestBinaryUp.Text = "+"
        '
        'cmdAnalogTestPlus0V
        '
        Me.cmdAnalogTestPlus0V.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.cmdAnalogTestPlus0V.Location = New System.Drawing.Point(242, 122)
        Me.cmdAnalogTestPlus0V.Name = "cmdAnalogTestPlus0V"
        Me.cmdAnalogTestPlus0V.Size = New System.Drawing.Size(84, 48)
        Me.cmdAnalogTestPlus0V.TabIndex = 62
        Me.cmdAnalogTestPlus0V.Text = "0 V"
        '
        'cmdAnalogTestPlus5V
        '
        Me.cmdAnalogTestPlus5V.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.cmdAnalogTestPlus5V.Location = New System.Drawing.Point(138, 122)
        Me.cmdAnalogTestPlus5V.Name = "cmdAnalogTestPlus5V"
        Me.cmdAnalogTestPlus5V.Size = New System.Drawing.Size(84, 48)
        Me.cmdAnalogTestPlus5V.TabIndex = 62
        Me.cmdAnalogTestPlus5V.Text = "5 V"
        '
        'cmdEnterVoltage
        '
        Me.cmdEnterVoltage.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.cmdEnterVoltage.Location = New System.Drawing.Point(271, 59)
        Me.cmdEnterVoltage.Name = "cmdEnterVoltage"
        Me.cmdEnterVoltage.Size = New System.Drawing.Size(95, 44)
        Me.cmdEnterVoltage.TabIndex = 62
        Me.cmdEnterVoltage.Text = "Enter"
        '
        'cmdAnalogTestPlus10V
        '
        Me.cmdAnalogTestPlus10V.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.cmdAnalogTestPlus10V.Location = New System.Drawing.Point(34, 122)
        Me.cmdAnalogTestPlus10V.Name = "cmdAnalogTestPlus10V"
        Me.cmdAnalogTestPlus10V.Size = New System.Drawing.Size(84, 48)
        Me.cmdAnalogTestPlus10V.TabIndex = 62
        Me.cmdAnalogTestPlus10V.Text = "10 V"
        '
        'chkAnalogTestSpindle
        '
        Me.chkAnalogTestSpindle.AutoCheck = False
        Me.chkAnalogTestSpindle.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.chkAnalogTestSpindle.ForeColor = System.Drawing.Color.Red
        Me.chkAnalogTestSpindle.Location = New System.Drawing.Point(321, 2)
        Me.chkAnalogTestSpindle.Name = "chkAnalogTestSpindle"
        Me.chkAnalogTestSpindle.Size = New System.Drawing.Size(173, 54)
        Me.chkAnalogTestSpindle.TabIndex = 61
        Me.chkAnalogTestSpindle.Text = "Spindle"
        '
        'chkAnalogTestZ
        '
        Me.chkAnalogTestZ.AutoCheck = False
        Me.chkAnalogTestZ.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.chkAnalogTestZ.ForeColor = System.Drawing.Color.Red
        Me.chkAnalogTestZ.Location = New System.Drawing.Point(229, 2)
        Me.chkAnalogTestZ.Name = "chkAnalogTestZ"
        Me.chkAnalogTestZ.Size = New System.Drawing.Size(65, 54)
        Me.chkAnalogTestZ.TabIndex = 60
        Me.chkAnalogTestZ.Text = "Z"
        '
        'chkAnalogTestY
        '
        Me.chkAnalogTestY.AutoCheck = False
        Me.chkAnalogTestY.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.chkAnalogTestY.ForeColor = System.Drawing.Color.Red
        Me.chkAnalogTestY.Location = New System.Drawing.Point(145, 2)
        Me.chkAnalogTestY.Name = "chkAnalogTestY"
        Me.chkAnalogTestY.Size = New System.Drawing.Size(66, 54)
        Me.chkAnalogTestY.TabIndex = 59
        Me.chkAnalogTestY.Text = "Y"
        '
        'chkAnalogTestX
        '
        Me.chkAnalogTestX.AutoCheck = False
        Me.chkAnalogTestX.Checked = True
        Me.chkAnalogTestX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAnalogTestX.Font = New System.Drawing.Font("Tahoma", 26.0!, System.Drawing.FontStyle.Bold)
        Me.chkAnalogTestX.ForeColor = System.Drawing.Color.Red
        Me.chkAnalogTestX.Location = New System.Drawing.Point(60, 2)
        Me.chkAnalogTestX.Name = "chkAnalogTestX"
        Me.chkAnalogTestX.Size = New System.Drawing.Size(70, 54)
        Me.chkAnalogTestX.TabIndex = 58
        Me.chkAnalogTestX.Text = "X"
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label69.Location = New System.Drawing.Point(305, 249)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(252, 31)
        Me.Label69.Text = "Command  Register (binary)"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label44.Location = New System.Drawing.Point(202, 199)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(175, 30)
        Me.Label44.Text = "Expected Voltage"
        '
        'txtAnalogTestCmdDecimal
        '
        Me.txtAnalogTestCmdDecimal.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtAnalogTestCmdDecimal.Location = New System.Drawing.Point(114, 199)
        Me.txtAnalogTestCmdDecimal.Multiline = True
        Me.txtAnalogTestCmdDecimal.Name = "txtAnalogTestCmdDecimal"
        Me.txtAnalogTestCmdDecimal.ReadOnly = True
        Me.txtAnalogTestCmdDecimal.Size = New System.Drawing.Size(82, 32)
        Me.txtAnalogTestCmdDecimal.TabIndex = 21
        Me.txtAnalogTestCmdDecimal.TabStop = False
        Me.txtAnalogTestCmdDecimal.Text = "0"
        Me.txtAnalogTestCmdDecimal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAnalogTestCmdBinary
        '
        Me.txtAnalogTestCmdBinary.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtAnalogTestCmdBinary.Location = New System.Drawing.Point(69, 245)
        Me.txtAnalogTestCmdBinary.Multiline = True
        Me.txtAnalogTestCmdBinary.Name = "txtAnalogTestCmdBinary"
        Me.txtAnalogTestCmdBinary.ReadOnly = True
        Me.txtAnalogTestCmdBinary.Size = New System.Drawing.Size(169, 30)
        Me.txtAnalogTestCmdBinary.TabIndex = 21
        Me.txtAnalogTestCmdBinary.TabStop = False
        Me.txtAnalogTestCmdBinary.Text = "0000 0000 0000"
        Me.txtAnalogTestCmdBinary.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkNcReady1
        '
        Me.chkNcReady1.AutoCheck = False
        Me.chkNcReady1.BackColor = System.Drawing.Color.LawnGreen
        Me.chkNcReady1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkNcReady1.Location = New System.Drawing.Point(349, 2)
        Me.chkNcReady1.Name = "chkNcReady1"
        Me.chkNcReady1.Size = New System.Drawing.Size(272, 25)
        Me.chkNcReady1.TabIndex = 2
        Me.chkNcReady1.Text = "NC-ready (Enables Servos)"
        '
        'chkOpenLoopTestXYZA
        '
        Me.chkOpenLoopTestXYZA.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkOpenLoopTestXYZA.Location = New System.Drawing.Point(28, 4)
        Me.chkOpenLoopTestXYZA.Name = "chkOpenLoopTestXYZA"
        Me.chkOpenLoopTestXYZA.Size = New System.Drawing.Size(265, 20)
        Me.chkOpenLoopTestXYZA.TabIndex = 0
        Me.chkOpenLoopTestXYZA.Text = "Enable Axis Motion Testing"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.chkNcReady2)
        Me.TabPage4.Controls.Add(Me.chkEnableOpenLoopSpindleTest)
        Me.TabPage4.Controls.Add(Me.pnlSpindle)
        Me.TabPage4.Location = New System.Drawing.Point(4, 34)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(627, 397)
        Me.TabPage4.Text = "Spindle  "
        '
        'chkNcReady2
        '
        Me.chkNcReady2.BackColor = System.Drawing.Color.LawnGreen
        Me.chkNcReady2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkNcReady2.Location = New System.Drawing.Point(352, 4)
        Me.chkNcReady2.Name = "chkNcReady2"
        Me.chkNcReady2.Size = New System.Drawing.Size(269, 25)
        Me.chkNcReady2.TabIndex = 2
        Me.chkNcReady2.Text = "NC-Ready (Enable Spindle)"
        '
        'chkEnableOpenLoopSpindleTest
        '
        Me.chkEnableOpenLoopSpindleTest.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkEnableOpenLoopSpindleTest.Location = New System.Drawing.Point(10, 6)
        Me.chkEnableOpenLoopSpindleTest.Name = "chkEnableOpenLoopSpindleTest"
        Me.chkEnableOpenLoopSpindleTest.Size = New System.Drawing.Size(238, 20)
        Me.chkEnableOpenLoopSpindleTest.TabIndex = 0
        Me.chkEnableOpenLoopSpindleTest.Text = "Enable Spindle Test"
        '
        'pnlSpindle
        '
        Me.pnlSpindle.BackColor = System.Drawing.SystemColors.ControlLight
        Me.pnlSpindle.Controls.Add(Me.txtSpindleRPM)
        Me.pnlSpindle.Controls.Add(Me.Label63)
        Me.pnlSpindle.Controls.Add(Me.Label48)
        Me.pnlSpindle.Controls.Add(Me.Label47)
        Me.pnlSpindle.Controls.Add(Me.Label46)
        Me.pnlSpindle.Controls.Add(Me.CheckBox21)
        Me.pnlSpindle.Controls.Add(Me.CheckBox20)
        Me.pnlSpindle.Controls.Add(Me.Label45)
        Me.pnlSpindle.Controls.Add(Me.txtIndexAngleSpindle)
        Me.pnlSpindle.Controls.Add(Me.chkSpindleTapCmd)
        Me.pnlSpindle.Controls.Add(Me.chkSpindleResetCmd)
        Me.pnlSpindle.Controls.Add(Me.chkSpindleOrientCmd)
        Me.pnlSpindle.Controls.Add(Me.chkSpindleReverseCmd)
        Me.pnlSpindle.Controls.Add(Me.chkSpindleForwardCmd)
        Me.pnlSpindle.Controls.Add(Me.updnPWMCommandSpindle)
        Me.pnlSpindle.Controls.Add(Me.Label26)
        Me.pnlSpindle.Controls.Add(Me.Label27)
        Me.pnlSpindle.Controls.Add(Me.txtEncSpindle)
        Me.pnlSpindle.Controls.Add(Me.Label28)
        Me.pnlSpindle.Enabled = False
        Me.pnlSpindle.Location = New System.Drawing.Point(3, 32)
        Me.pnlSpindle.Name = "pnlSpindle"
        Me.pnlSpindle.Size = New System.Drawing.Size(620, 362)
        '
        'txtSpindleRPM
        '
        Me.txtSpindleRPM.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtSpindleRPM.Location = New System.Drawing.Point(29, 116)
        Me.txtSpindleRPM.Multiline = True
        Me.txtSpindleRPM.Name = "txtSpindleRPM"
        Me.txtSpindleRPM.Size = New System.Drawing.Size(85, 30)
        Me.txtSpindleRPM.TabIndex = 50
        Me.txtSpindleRPM.TabStop = False
        Me.txtSpindleRPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label63.Location = New System.Drawing.Point(120, 116)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(160, 30)
        Me.Label63.Text = "RPM"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label48.Location = New System.Drawing.Point(349, 150)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(100, 28)
        Me.Label48.Text = "OUTPUTS"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label47.Location = New System.Drawing.Point(349, 37)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(100, 20)
        Me.Label47.Text = "INPUTS"
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(349, 138)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(245, 3)
        Me.Label46.Text = "Label46"
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoCheck = False
        Me.CheckBox21.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox21.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox21.Location = New System.Drawing.Point(349, 64)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(268, 26)
        Me.CheckBox21.TabIndex = 40
        Me.CheckBox21.TabStop = False
        Me.CheckBox21.Tag = "IN,308,7"
        Me.CheckBox21.Text = "Torque Limit Exceeded"
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoCheck = False
        Me.CheckBox20.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.CheckBox20.ForeColor = System.Drawing.SystemColors.GrayText
        Me.CheckBox20.Location = New System.Drawing.Point(349, 96)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(268, 25)
        Me.CheckBox20.TabIndex = 39
        Me.CheckBox20.TabStop = False
        Me.CheckBox20.Tag = "IN,308,3"
        Me.CheckBox20.Text = "Spindle Fault"
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label45.Location = New System.Drawing.Point(120, 78)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(160, 30)
        Me.Label45.Text = "Index Angle"
        '
        'txtIndexAngleSpindle
        '
        Me.txtIndexAngleSpindle.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtIndexAngleSpindle.Location = New System.Drawing.Point(29, 78)
        Me.txtIndexAngleSpindle.Multiline = True
        Me.txtIndexAngleSpindle.Name = "txtIndexAngleSpindle"
        Me.txtIndexAngleSpindle.Size = New System.Drawing.Size(85, 30)
        Me.txtIndexAngleSpindle.TabIndex = 34
        Me.txtIndexAngleSpindle.TabStop = False
        Me.txtIndexAngleSpindle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkSpindleTapCmd
        '
        Me.chkSpindleTapCmd.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkSpindleTapCmd.Location = New System.Drawing.Point(349, 313)
        Me.chkSpindleTapCmd.Name = "chkSpindleTapCmd"
        Me.chkSpindleTapCmd.Size = New System.Drawing.Size(89, 30)
        Me.chkSpindleTapCmd.TabIndex = 9
        Me.chkSpindleTapCmd.Tag = ""
        Me.chkSpindleTapCmd.Text = "Tap"
        '
        'chkSpindleResetCmd
        '
        Me.chkSpindleResetCmd.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkSpindleResetCmd.Location = New System.Drawing.Point(349, 289)
        Me.chkSpindleResetCmd.Name = "chkSpindleResetCmd"
        Me.chkSpindleResetCmd.Size = New System.Drawing.Size(89, 20)
        Me.chkSpindleResetCmd.TabIndex = 8
        Me.chkSpindleResetCmd.Tag = ""
        Me.chkSpindleResetCmd.Text = "Reset"
        '
        'chkSpindleOrientCmd
        '
        Me.chkSpindleOrientCmd.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkSpindleOrientCmd.Location = New System.Drawing.Point(349, 260)
        Me.chkSpindleOrientCmd.Name = "chkSpindleOrientCmd"
        Me.chkSpindleOrientCmd.Size = New System.Drawing.Size(208, 20)
        Me.chkSpindleOrientCmd.TabIndex = 7
        Me.chkSpindleOrientCmd.Tag = ""
        Me.chkSpindleOrientCmd.Text = "Orient Command"
        '
        'chkSpindleReverseCmd
        '
        Me.chkSpindleReverseCmd.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkSpindleReverseCmd.Location = New System.Drawing.Point(349, 208)
        Me.chkSpindleReverseCmd.Name = "chkSpindleReverseCmd"
        Me.chkSpindleReverseCmd.Size = New System.Drawing.Size(219, 20)
        Me.chkSpindleReverseCmd.TabIndex = 6
        Me.chkSpindleReverseCmd.Tag = ""
        Me.chkSpindleReverseCmd.Text = "Reverse Command"
        '
        'chkSpindleForwardCmd
        '
        Me.chkSpindleForwardCmd.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkSpindleForwardCmd.Location = New System.Drawing.Point(349, 179)
        Me.chkSpindleForwardCmd.Name = "chkSpindleForwardCmd"
        Me.chkSpindleForwardCmd.Size = New System.Drawing.Size(245, 20)
        Me.chkSpindleForwardCmd.TabIndex = 5
        Me.chkSpindleForwardCmd.Tag = ""
        Me.chkSpindleForwardCmd.Text = "Forward Command"
        '
        'updnPWMCommandSpindle
        '
        Me.updnPWMCommandSpindle.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.updnPWMCommandSpindle.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.updnPWMCommandSpindle.Location = New System.Drawing.Point(29, 186)
        Me.updnPWMCommandSpindle.Maximum = New Decimal(New Integer() {2047, 0, 0, 0})
        Me.updnPWMCommandSpindle.Name = "updnPWMCommandSpindle"
        Me.updnPWMCommandSpindle.Size = New System.Drawing.Size(85, 33)
        Me.updnPWMCommandSpindle.TabIndex = 4
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label26.Location = New System.Drawing.Point(120, 173)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(223, 60)
        Me.Label26.Text = "Command Amplitude" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(0 to 2047)"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label27.Location = New System.Drawing.Point(120, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(189, 30)
        Me.Label27.Text = "Encoder Count"
        '
        'txtEncSpindle
        '
        Me.txtEncSpindle.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtEncSpindle.Location = New System.Drawing.Point(29, 40)
        Me.txtEncSpindle.Multiline = True
        Me.txtEncSpindle.Name = "txtEncSpindle"
        Me.txtEncSpindle.Size = New System.Drawing.Size(85, 30)
        Me.txtEncSpindle.TabIndex = 20
        Me.txtEncSpindle.TabStop = False
        Me.txtEncSpindle.Text = "0"
        Me.txtEncSpindle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label28.Location = New System.Drawing.Point(6, 4)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(100, 39)
        Me.Label28.Text = "Spindle"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.chkNcReady4)
        Me.TabPage5.Controls.Add(Me.Label34)
        Me.TabPage5.Controls.Add(Me.Label40)
        Me.TabPage5.Controls.Add(Me.Label38)
        Me.TabPage5.Controls.Add(Me.Label37)
        Me.TabPage5.Controls.Add(Me.Label36)
        Me.TabPage5.Controls.Add(Me.chkAtcBackCommand)
        Me.TabPage5.Controls.Add(Me.Label35)
        Me.TabPage5.Controls.Add(Me.rdbAtcManualControl)
        Me.TabPage5.Controls.Add(Me.chkAtcFrontCommand)
        Me.TabPage5.Controls.Add(Me.rdbAtcAutomaticControl)
        Me.TabPage5.Controls.Add(Me.chkAtcBackLimitSw)
        Me.TabPage5.Controls.Add(Me.btnAtcTimeMove)
        Me.TabPage5.Controls.Add(Me.txtAtcMoveTime)
        Me.TabPage5.Controls.Add(Me.btnHomeATC)
        Me.TabPage5.Controls.Add(Me.chkAtcFrontLimitSw)
        Me.TabPage5.Location = New System.Drawing.Point(4, 34)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(627, 397)
        Me.TabPage5.Text = "ATC  "
        '
        'chkNcReady4
        '
        Me.chkNcReady4.BackColor = System.Drawing.Color.LawnGreen
        Me.chkNcReady4.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkNcReady4.Location = New System.Drawing.Point(313, 8)
        Me.chkNcReady4.Name = "chkNcReady4"
        Me.chkNcReady4.Size = New System.Drawing.Size(291, 25)
        Me.chkNcReady4.TabIndex = 20
        Me.chkNcReady4.Text = "NC-Ready (Enable ATC Cmds)"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(15, 260)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(589, 3)
        Me.Label34.Text = "Label34"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Yellow
        Me.Label40.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label40.Location = New System.Drawing.Point(122, 273)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(481, 53)
        Me.Label40.Text = "NOTE: Air pressure should be off when in manual control to avoid slamming the ATC " & _
            "into the hard-stops."
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label38.Location = New System.Drawing.Point(173, 133)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(420, 73)
        Me.Label38.Text = "This button will command the ATC to the opposite end of travel and record the time" & _
            ".  Make sure the table is all the way forward."
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label37.Location = New System.Drawing.Point(173, 48)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(468, 71)
        Me.Label37.Text = "This will move the Y axis forward to the limit switch, then check the ATC is on th" & _
            "e back limit swithc and then actuate the ATC to the back postition." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label36.Location = New System.Drawing.Point(5, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(191, 33)
        Me.Label36.Text = "ATC Control"
        '
        'chkAtcBackCommand
        '
        Me.chkAtcBackCommand.Enabled = False
        Me.chkAtcBackCommand.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkAtcBackCommand.Location = New System.Drawing.Point(31, 360)
        Me.chkAtcBackCommand.Name = "chkAtcBackCommand"
        Me.chkAtcBackCommand.Size = New System.Drawing.Size(247, 20)
        Me.chkAtcBackCommand.TabIndex = 17
        Me.chkAtcBackCommand.TabStop = False
        Me.chkAtcBackCommand.Tag = ""
        Me.chkAtcBackCommand.Text = "ATC Back Command"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label35.Location = New System.Drawing.Point(173, 215)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(214, 32)
        Me.Label35.Text = "Move time (sec)"
        '
        'rdbAtcManualControl
        '
        Me.rdbAtcManualControl.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.rdbAtcManualControl.Location = New System.Drawing.Point(15, 276)
        Me.rdbAtcManualControl.Name = "rdbAtcManualControl"
        Me.rdbAtcManualControl.Size = New System.Drawing.Size(115, 20)
        Me.rdbAtcManualControl.TabIndex = 1
        Me.rdbAtcManualControl.TabStop = False
        Me.rdbAtcManualControl.Text = "Manual"
        '
        'chkAtcFrontCommand
        '
        Me.chkAtcFrontCommand.Enabled = False
        Me.chkAtcFrontCommand.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkAtcFrontCommand.Location = New System.Drawing.Point(31, 333)
        Me.chkAtcFrontCommand.Name = "chkAtcFrontCommand"
        Me.chkAtcFrontCommand.Size = New System.Drawing.Size(238, 20)
        Me.chkAtcFrontCommand.TabIndex = 18
        Me.chkAtcFrontCommand.TabStop = False
        Me.chkAtcFrontCommand.Tag = ""
        Me.chkAtcFrontCommand.Text = "ATC Front Command"
        '
        'rdbAtcAutomaticControl
        '
        Me.rdbAtcAutomaticControl.Checked = True
        Me.rdbAtcAutomaticControl.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.rdbAtcAutomaticControl.Location = New System.Drawing.Point(15, 44)
        Me.rdbAtcAutomaticControl.Name = "rdbAtcAutomaticControl"
        Me.rdbAtcAutomaticControl.Size = New System.Drawing.Size(169, 20)
        Me.rdbAtcAutomaticControl.TabIndex = 0
        Me.rdbAtcAutomaticControl.TabStop = False
        Me.rdbAtcAutomaticControl.Text = "Automatic"
        '
        'chkAtcBackLimitSw
        '
        Me.chkAtcBackLimitSw.AutoCheck = False
        Me.chkAtcBackLimitSw.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkAtcBackLimitSw.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chkAtcBackLimitSw.Location = New System.Drawing.Point(303, 361)
        Me.chkAtcBackLimitSw.Name = "chkAtcBackLimitSw"
        Me.chkAtcBackLimitSw.Size = New System.Drawing.Size(266, 20)
        Me.chkAtcBackLimitSw.TabIndex = 15
        Me.chkAtcBackLimitSw.TabStop = False
        Me.chkAtcBackLimitSw.Tag = "IN,304,0"
        Me.chkAtcBackLimitSw.Text = "ATC Back Limit Switch"
        '
        'btnAtcTimeMove
        '
        Me.btnAtcTimeMove.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnAtcTimeMove.Location = New System.Drawing.Point(24, 141)
        Me.btnAtcTimeMove.Name = "btnAtcTimeMove"
        Me.btnAtcTimeMove.Size = New System.Drawing.Size(143, 46)
        Me.btnAtcTimeMove.TabIndex = 1
        Me.btnAtcTimeMove.Text = "Time ATC "
        '
        'txtAtcMoveTime
        '
        Me.txtAtcMoveTime.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtAtcMoveTime.Location = New System.Drawing.Point(24, 211)
        Me.txtAtcMoveTime.Multiline = True
        Me.txtAtcMoveTime.Name = "txtAtcMoveTime"
        Me.txtAtcMoveTime.Size = New System.Drawing.Size(143, 36)
        Me.txtAtcMoveTime.TabIndex = 19
        Me.txtAtcMoveTime.TabStop = False
        Me.txtAtcMoveTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnHomeATC
        '
        Me.btnHomeATC.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnHomeATC.Location = New System.Drawing.Point(24, 70)
        Me.btnHomeATC.Name = "btnHomeATC"
        Me.btnHomeATC.Size = New System.Drawing.Size(143, 45)
        Me.btnHomeATC.TabIndex = 0
        Me.btnHomeATC.Text = "Home ATC"
        '
        'chkAtcFrontLimitSw
        '
        Me.chkAtcFrontLimitSw.AutoCheck = False
        Me.chkAtcFrontLimitSw.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkAtcFrontLimitSw.ForeColor = System.Drawing.SystemColors.GrayText
        Me.chkAtcFrontLimitSw.Location = New System.Drawing.Point(303, 333)
        Me.chkAtcFrontLimitSw.Name = "chkAtcFrontLimitSw"
        Me.chkAtcFrontLimitSw.Size = New System.Drawing.Size(266, 20)
        Me.chkAtcFrontLimitSw.TabIndex = 16
        Me.chkAtcFrontLimitSw.TabStop = False
        Me.chkAtcFrontLimitSw.Tag = "IN,303,7"
        Me.chkAtcFrontLimitSw.Text = "ATC Front Limit Switch"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnWriteRawOutputData)
        Me.TabPage1.Controls.Add(Me.txtOutputRawDataValue)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.cmbOutputRawDataAddress)
        Me.TabPage1.Controls.Add(Me.txtInputPortData2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtInputPortData)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(627, 397)
        Me.TabPage1.Tag = "LimitedAccess"
        Me.TabPage1.Text = "Low Level Tests  "
        '
        'btnWriteRawOutputData
        '
        Me.btnWriteRawOutputData.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.btnWriteRawOutputData.Location = New System.Drawing.Point(550, 361)
        Me.btnWriteRawOutputData.Name = "btnWriteRawOutputData"
        Me.btnWriteRawOutputData.Size = New System.Drawing.Size(74, 32)
        Me.btnWriteRawOutputData.TabIndex = 17
        Me.btnWriteRawOutputData.Text = "Apply"
        '
        'txtOutputRawDataValue
        '
        Me.txtOutputRawDataValue.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtOutputRawDataValue.Location = New System.Drawing.Point(476, 362)
        Me.txtOutputRawDataValue.Name = "txtOutputRawDataValue"
        Me.txtOutputRawDataValue.Size = New System.Drawing.Size(61, 29)
        Me.txtOutputRawDataValue.TabIndex = 16
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label33.Location = New System.Drawing.Point(311, 363)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(166, 24)
        Me.Label33.Text = "Value (hex or dec)"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label29.Location = New System.Drawing.Point(133, 365)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(81, 24)
        Me.Label29.Text = "Address"
        '
        'cmbOutputRawDataAddress
        '
        Me.cmbOutputRawDataAddress.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cmbOutputRawDataAddress.Location = New System.Drawing.Point(218, 361)
        Me.cmbOutputRawDataAddress.Name = "cmbOutputRawDataAddress"
        Me.cmbOutputRawDataAddress.Size = New System.Drawing.Size(79, 29)
        Me.cmbOutputRawDataAddress.TabIndex = 13
        '
        'txtInputPortData2
        '
        Me.txtInputPortData2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtInputPortData2.Location = New System.Drawing.Point(315, 27)
        Me.txtInputPortData2.Multiline = True
        Me.txtInputPortData2.Name = "txtInputPortData2"
        Me.txtInputPortData2.Size = New System.Drawing.Size(309, 329)
        Me.txtInputPortData2.TabIndex = 11
        Me.txtInputPortData2.TabStop = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(4, 363)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(134, 28)
        Me.Label9.Text = "Output Data:"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.btnDivideByZero)
        Me.TabPage13.Controls.Add(Me.chkWatchDogDisabled)
        Me.TabPage13.Controls.Add(Me.Label54)
        Me.TabPage13.Controls.Add(Me.Label53)
        Me.TabPage13.Controls.Add(Me.Label52)
        Me.TabPage13.Controls.Add(Me.updnIOTimerInterval)
        Me.TabPage13.Controls.Add(Me.btnClearMaxTime)
        Me.TabPage13.Controls.Add(Me.txtTimeBtwnCycles)
        Me.TabPage13.Controls.Add(Me.txtMaxTimeBtwnIO)
        Me.TabPage13.Controls.Add(Me.chkEnableDisplayUpdate)
        Me.TabPage13.Controls.Add(Me.chkEnableIO)
        Me.TabPage13.Controls.Add(Me.Label51)
        Me.TabPage13.Controls.Add(Me.Label50)
        Me.TabPage13.Controls.Add(Me.Label49)
        Me.TabPage13.Controls.Add(Me.Label8)
        Me.TabPage13.Controls.Add(Me.Label56)
        Me.TabPage13.Controls.Add(Me.Label7)
        Me.TabPage13.Controls.Add(Me.txtFpgaInitStatus)
        Me.TabPage13.Controls.Add(Me.txtTimerHWIORunning)
        Me.TabPage13.Location = New System.Drawing.Point(4, 34)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(627, 397)
        Me.TabPage13.Tag = "LimitedAccess"
        Me.TabPage13.Text = "Debug   "
        '
        'btnDivideByZero
        '
        Me.btnDivideByZero.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnDivideByZero.Location = New System.Drawing.Point(15, 333)
        Me.btnDivideByZero.Name = "btnDivideByZero"
        Me.btnDivideByZero.Size = New System.Drawing.Size(275, 39)
        Me.btnDivideByZero.TabIndex = 63
        Me.btnDivideByZero.Text = "Force Divide by Zero Error"
        '
        'chkWatchDogDisabled
        '
        Me.chkWatchDogDisabled.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkWatchDogDisabled.Location = New System.Drawing.Point(21, 96)
        Me.chkWatchDogDisabled.Name = "chkWatchDogDisabled"
        Me.chkWatchDogDisabled.Size = New System.Drawing.Size(230, 34)
        Me.chkWatchDogDisabled.TabIndex = 62
        Me.chkWatchDogDisabled.TabStop = False
        Me.chkWatchDogDisabled.Text = "Disable WatchDog"
        Me.chkWatchDogDisabled.Visible = False
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label54.Location = New System.Drawing.Point(21, 9)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(241, 31)
        Me.Label54.Text = "Debug and Timing Data"
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Black
        Me.Label53.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label53.Location = New System.Drawing.Point(11, 142)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(600, 3)
        Me.Label53.Text = "Label9"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label52.Location = New System.Drawing.Point(102, 238)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(252, 30)
        Me.Label52.Text = "I/O Time Interval (msec)"
        '
        'updnIOTimerInterval
        '
        Me.updnIOTimerInterval.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.updnIOTimerInterval.Location = New System.Drawing.Point(15, 235)
        Me.updnIOTimerInterval.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.updnIOTimerInterval.Name = "updnIOTimerInterval"
        Me.updnIOTimerInterval.Size = New System.Drawing.Size(81, 33)
        Me.updnIOTimerInterval.TabIndex = 61
        Me.updnIOTimerInterval.TabStop = False
        Me.updnIOTimerInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnClearMaxTime
        '
        Me.btnClearMaxTime.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnClearMaxTime.Location = New System.Drawing.Point(377, 287)
        Me.btnClearMaxTime.Name = "btnClearMaxTime"
        Me.btnClearMaxTime.Size = New System.Drawing.Size(234, 43)
        Me.btnClearMaxTime.TabIndex = 60
        Me.btnClearMaxTime.TabStop = False
        Me.btnClearMaxTime.Text = "Clear Max Time"
        '
        'txtTimeBtwnCycles
        '
        Me.txtTimeBtwnCycles.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtTimeBtwnCycles.Location = New System.Drawing.Point(379, 204)
        Me.txtTimeBtwnCycles.Multiline = True
        Me.txtTimeBtwnCycles.Name = "txtTimeBtwnCycles"
        Me.txtTimeBtwnCycles.Size = New System.Drawing.Size(81, 30)
        Me.txtTimeBtwnCycles.TabIndex = 59
        Me.txtTimeBtwnCycles.TabStop = False
        Me.txtTimeBtwnCycles.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMaxTimeBtwnIO
        '
        Me.txtMaxTimeBtwnIO.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtMaxTimeBtwnIO.Location = New System.Drawing.Point(379, 243)
        Me.txtMaxTimeBtwnIO.Multiline = True
        Me.txtMaxTimeBtwnIO.Name = "txtMaxTimeBtwnIO"
        Me.txtMaxTimeBtwnIO.Size = New System.Drawing.Size(81, 30)
        Me.txtMaxTimeBtwnIO.TabIndex = 58
        Me.txtMaxTimeBtwnIO.TabStop = False
        Me.txtMaxTimeBtwnIO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkEnableDisplayUpdate
        '
        Me.chkEnableDisplayUpdate.Checked = True
        Me.chkEnableDisplayUpdate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnableDisplayUpdate.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkEnableDisplayUpdate.Location = New System.Drawing.Point(11, 165)
        Me.chkEnableDisplayUpdate.Name = "chkEnableDisplayUpdate"
        Me.chkEnableDisplayUpdate.Size = New System.Drawing.Size(325, 20)
        Me.chkEnableDisplayUpdate.TabIndex = 57
        Me.chkEnableDisplayUpdate.TabStop = False
        Me.chkEnableDisplayUpdate.Text = "Enable Display Update Timer"
        '
        'chkEnableIO
        '
        Me.chkEnableIO.Checked = True
        Me.chkEnableIO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnableIO.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.chkEnableIO.Location = New System.Drawing.Point(11, 198)
        Me.chkEnableIO.Name = "chkEnableIO"
        Me.chkEnableIO.Size = New System.Drawing.Size(230, 32)
        Me.chkEnableIO.TabIndex = 56
        Me.chkEnableIO.TabStop = False
        Me.chkEnableIO.Text = "Enable I/O Timer"
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label51.Location = New System.Drawing.Point(471, 204)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(127, 30)
        Me.Label51.Text = "Last (msec)"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label50.Location = New System.Drawing.Point(471, 243)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(127, 30)
        Me.Label50.Text = "Max (msec)"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label49.Location = New System.Drawing.Point(377, 165)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(221, 33)
        Me.Label49.Text = "Time Between Cycles"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(133, 283)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 30)
        Me.Label8.Text = "I/O Cycles"
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label56.Location = New System.Drawing.Point(354, 40)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(260, 58)
        Me.Label56.Text = "This version supports the H24 version address map."
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(21, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 31)
        Me.Label7.Text = "FPGA Status"
        '
        'txtFpgaInitStatus
        '
        Me.txtFpgaInitStatus.BackColor = System.Drawing.Color.Yellow
        Me.txtFpgaInitStatus.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtFpgaInitStatus.Location = New System.Drawing.Point(161, 53)
        Me.txtFpgaInitStatus.Multiline = True
        Me.txtFpgaInitStatus.Name = "txtFpgaInitStatus"
        Me.txtFpgaInitStatus.Size = New System.Drawing.Size(182, 31)
        Me.txtFpgaInitStatus.TabIndex = 55
        Me.txtFpgaInitStatus.TabStop = False
        Me.txtFpgaInitStatus.Text = "Unknown"
        Me.txtFpgaInitStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTimerHWIORunning
        '
        Me.txtTimerHWIORunning.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.txtTimerHWIORunning.Location = New System.Drawing.Point(15, 283)
        Me.txtTimerHWIORunning.Multiline = True
        Me.txtTimerHWIORunning.Name = "txtTimerHWIORunning"
        Me.txtTimerHWIORunning.Size = New System.Drawing.Size(112, 30)
        Me.txtTimerHWIORunning.TabIndex = 54
        Me.txtTimerHWIORunning.TabStop = False
        Me.txtTimerHWIORunning.Text = "0"
        Me.txtTimerHWIORunning.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'timerDisplayUpdate
        '
        Me.timerDisplayUpdate.Enabled = True
        Me.timerDisplayUpdate.Interval = 250
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NumericUpDown1.Location = New System.Drawing.Point(7, 63)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(74, 24)
        Me.NumericUpDown1.TabIndex = 15
        Me.NumericUpDown1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown2.Location = New System.Drawing.Point(7, 90)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {511, 0, 0, -2147483648})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(74, 24)
        Me.NumericUpDown2.TabIndex = 14
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(89, 124)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(129, 32)
        Me.Button1.TabIndex = 8
        Me.Button1.Tag = "X-Axis"
        Me.Button1.Text = "Execute PWM Pulse"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(87, 68)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(209, 20)
        Me.Label21.Text = "PWM Duration (mSec 10 to 2000)"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(87, 93)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(202, 20)
        Me.Label22.Text = "PWM Command (+512 to -511)"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(87, 27)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(97, 20)
        Me.Label23.Text = "Encoder Count"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(7, 27)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(74, 23)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = "0"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.Point(4, 4)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(100, 20)
        Me.Label24.Text = "X-axis"
        '
        'btnBackDoor
        '
        Me.btnBackDoor.Location = New System.Drawing.Point(622, 1)
        Me.btnBackDoor.Name = "btnBackDoor"
        Me.btnBackDoor.Size = New System.Drawing.Size(15, 15)
        Me.btnBackDoor.TabIndex = 13
        Me.btnBackDoor.Text = "o"
        '
        'HardwareTester
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(641, 455)
        Me.Controls.Add(Me.btnBackDoor)
        Me.Controls.Add(Me.Tabs)
        Me.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HardwareTester"
        Me.Text = "Hardware Tester"
        Me.Tabs.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabGeneralIO.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabsAxes.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.pnlXaxis.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.pnlYaxis.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.pnlZaxis.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.pnlAaxis.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.pnlSpindle.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
