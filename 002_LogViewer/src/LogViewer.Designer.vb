<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogViewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.chkMode_Status = New System.Windows.Forms.CheckBox()
        Me.cmsContextMenuFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miCheckAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.miClearAllToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.miClearAllButThis = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgLogData = New System.Windows.Forms.DataGridView()
        Me.chkCritDebug = New System.Windows.Forms.CheckBox()
        Me.chkCritInfo = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnClearMsgFilter = New System.Windows.Forms.Button()
        Me.chkExecute_Command = New System.Windows.Forms.CheckBox()
        Me.txtMachineSerialNumber = New System.Windows.Forms.TextBox()
        Me.chkScreen_Message = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkCritErrors = New System.Windows.Forms.CheckBox()
        Me.grpCriticalityFilter = New System.Windows.Forms.GroupBox()
        Me.grpMessageTypeFilter = New System.Windows.Forms.GroupBox()
        Me.chkServo_Motion = New System.Windows.Forms.CheckBox()
        Me.chkLoad_Command = New System.Windows.Forms.CheckBox()
        Me.chkHardwire_Key = New System.Windows.Forms.CheckBox()
        Me.chkG_Code_Processing = New System.Windows.Forms.CheckBox()
        Me.chkFile_IO = New System.Windows.Forms.CheckBox()
        Me.chkPLC = New System.Windows.Forms.CheckBox()
        Me.chkEHW = New System.Windows.Forms.CheckBox()
        Me.chkScreen_State = New System.Windows.Forms.CheckBox()
        Me.chkMachine_IO = New System.Windows.Forms.CheckBox()
        Me.chkRun_Status = New System.Windows.Forms.CheckBox()
        Me.chkFront_Panel_Key = New System.Windows.Forms.CheckBox()
        Me.btnApplyMsgFilter = New System.Windows.Forms.Button()
        Me.btnLoadLogFile = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMachineType = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLogEndDate = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLogStartDate = New System.Windows.Forms.TextBox()
        Me.txtComputerModSerialNumber = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbMsgFilterExclude = New System.Windows.Forms.ComboBox()
        Me.cmbMsgFilterInclude = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.ssAppState = New System.Windows.Forms.StatusStrip()
        Me.txtStatusStripOpenFileName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtStatusStripSpacer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtStatusStripRowCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmsContextMenuDataGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miTextFilterIncludesSelection = New System.Windows.Forms.ToolStripMenuItem()
        Me.miTextFilterExcludesSelection = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsContextMenuFilter.SuspendLayout()
        CType(Me.dgLogData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCriticalityFilter.SuspendLayout()
        Me.grpMessageTypeFilter.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ssAppState.SuspendLayout()
        Me.cmsContextMenuDataGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkMode_Status
        '
        Me.chkMode_Status.AutoSize = True
        Me.chkMode_Status.Checked = True
        Me.chkMode_Status.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMode_Status.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkMode_Status.Location = New System.Drawing.Point(371, 24)
        Me.chkMode_Status.Name = "chkMode_Status"
        Me.chkMode_Status.Size = New System.Drawing.Size(86, 17)
        Me.chkMode_Status.TabIndex = 0
        Me.chkMode_Status.Tag = "Mode Status"
        Me.chkMode_Status.Text = "Mode Status"
        Me.chkMode_Status.UseVisualStyleBackColor = True
        '
        'cmsContextMenuFilter
        '
        Me.cmsContextMenuFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miCheckAll, Me.miClearAllToolStrip, Me.miClearAllButThis})
        Me.cmsContextMenuFilter.Name = "ContextMenuStrip1"
        Me.cmsContextMenuFilter.ShowImageMargin = False
        Me.cmsContextMenuFilter.Size = New System.Drawing.Size(140, 70)
        '
        'miCheckAll
        '
        Me.miCheckAll.Name = "miCheckAll"
        Me.miCheckAll.Size = New System.Drawing.Size(139, 22)
        Me.miCheckAll.Text = "Check All"
        '
        'miClearAllToolStrip
        '
        Me.miClearAllToolStrip.Name = "miClearAllToolStrip"
        Me.miClearAllToolStrip.Size = New System.Drawing.Size(139, 22)
        Me.miClearAllToolStrip.Text = "Clear All"
        '
        'miClearAllButThis
        '
        Me.miClearAllButThis.Name = "miClearAllButThis"
        Me.miClearAllButThis.Size = New System.Drawing.Size(139, 22)
        Me.miClearAllButThis.Text = "Clear All But This"
        '
        'dgLogData
        '
        Me.dgLogData.AllowUserToAddRows = False
        Me.dgLogData.AllowUserToDeleteRows = False
        Me.dgLogData.AllowUserToResizeRows = False
        Me.dgLogData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgLogData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgLogData.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.dgLogData.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgLogData.Location = New System.Drawing.Point(8, 110)
        Me.dgLogData.Name = "dgLogData"
        Me.dgLogData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgLogData.Size = New System.Drawing.Size(1259, 558)
        Me.dgLogData.TabIndex = 59
        '
        'chkCritDebug
        '
        Me.chkCritDebug.AutoSize = True
        Me.chkCritDebug.Location = New System.Drawing.Point(33, 70)
        Me.chkCritDebug.Name = "chkCritDebug"
        Me.chkCritDebug.Size = New System.Drawing.Size(58, 17)
        Me.chkCritDebug.TabIndex = 0
        Me.chkCritDebug.Tag = "Debug"
        Me.chkCritDebug.Text = "Debug"
        Me.chkCritDebug.UseVisualStyleBackColor = True
        '
        'chkCritInfo
        '
        Me.chkCritInfo.AutoSize = True
        Me.chkCritInfo.Checked = True
        Me.chkCritInfo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCritInfo.Location = New System.Drawing.Point(33, 47)
        Me.chkCritInfo.Name = "chkCritInfo"
        Me.chkCritInfo.Size = New System.Drawing.Size(44, 17)
        Me.chkCritInfo.TabIndex = 0
        Me.chkCritInfo.Tag = "Info"
        Me.chkCritInfo.Text = "Info"
        Me.chkCritInfo.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(260, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Machine S/N"
        '
        'btnClearMsgFilter
        '
        Me.btnClearMsgFilter.Location = New System.Drawing.Point(134, 56)
        Me.btnClearMsgFilter.Name = "btnClearMsgFilter"
        Me.btnClearMsgFilter.Size = New System.Drawing.Size(89, 34)
        Me.btnClearMsgFilter.TabIndex = 58
        Me.btnClearMsgFilter.Text = "Clear Msg Filter"
        Me.btnClearMsgFilter.UseVisualStyleBackColor = True
        '
        'chkExecute_Command
        '
        Me.chkExecute_Command.AutoSize = True
        Me.chkExecute_Command.Checked = True
        Me.chkExecute_Command.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExecute_Command.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkExecute_Command.Location = New System.Drawing.Point(245, 70)
        Me.chkExecute_Command.Name = "chkExecute_Command"
        Me.chkExecute_Command.Size = New System.Drawing.Size(120, 17)
        Me.chkExecute_Command.TabIndex = 0
        Me.chkExecute_Command.Tag = "Execute Command"
        Me.chkExecute_Command.Text = "Execute Commands"
        Me.chkExecute_Command.UseVisualStyleBackColor = True
        '
        'txtMachineSerialNumber
        '
        Me.txtMachineSerialNumber.Enabled = False
        Me.txtMachineSerialNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMachineSerialNumber.Location = New System.Drawing.Point(198, 84)
        Me.txtMachineSerialNumber.Name = "txtMachineSerialNumber"
        Me.txtMachineSerialNumber.ReadOnly = True
        Me.txtMachineSerialNumber.Size = New System.Drawing.Size(56, 20)
        Me.txtMachineSerialNumber.TabIndex = 49
        Me.txtMachineSerialNumber.Text = "Not Available"
        Me.txtMachineSerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkScreen_Message
        '
        Me.chkScreen_Message.AutoSize = True
        Me.chkScreen_Message.Checked = True
        Me.chkScreen_Message.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScreen_Message.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkScreen_Message.Location = New System.Drawing.Point(127, 47)
        Me.chkScreen_Message.Name = "chkScreen_Message"
        Me.chkScreen_Message.Size = New System.Drawing.Size(111, 17)
        Me.chkScreen_Message.TabIndex = 0
        Me.chkScreen_Message.Tag = "Screen Message"
        Me.chkScreen_Message.Text = "Screen Messages"
        Me.chkScreen_Message.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(260, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Comp Mod S/N"
        '
        'chkCritErrors
        '
        Me.chkCritErrors.AutoSize = True
        Me.chkCritErrors.Checked = True
        Me.chkCritErrors.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCritErrors.Location = New System.Drawing.Point(33, 24)
        Me.chkCritErrors.Name = "chkCritErrors"
        Me.chkCritErrors.Size = New System.Drawing.Size(57, 17)
        Me.chkCritErrors.TabIndex = 0
        Me.chkCritErrors.Tag = "Critical"
        Me.chkCritErrors.Text = "Critical"
        Me.chkCritErrors.UseVisualStyleBackColor = True
        '
        'grpCriticalityFilter
        '
        Me.grpCriticalityFilter.Controls.Add(Me.chkCritDebug)
        Me.grpCriticalityFilter.Controls.Add(Me.chkCritInfo)
        Me.grpCriticalityFilter.Controls.Add(Me.chkCritErrors)
        Me.grpCriticalityFilter.Location = New System.Drawing.Point(343, 8)
        Me.grpCriticalityFilter.Name = "grpCriticalityFilter"
        Me.grpCriticalityFilter.Size = New System.Drawing.Size(125, 96)
        Me.grpCriticalityFilter.TabIndex = 42
        Me.grpCriticalityFilter.TabStop = False
        Me.grpCriticalityFilter.Text = "Filter - Criticality Level"
        '
        'grpMessageTypeFilter
        '
        Me.grpMessageTypeFilter.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.grpMessageTypeFilter.Controls.Add(Me.chkScreen_Message)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkExecute_Command)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkMode_Status)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkServo_Motion)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkLoad_Command)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkHardwire_Key)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkG_Code_Processing)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkFile_IO)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkPLC)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkEHW)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkScreen_State)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkMachine_IO)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkRun_Status)
        Me.grpMessageTypeFilter.Controls.Add(Me.chkFront_Panel_Key)
        Me.grpMessageTypeFilter.Location = New System.Drawing.Point(474, 8)
        Me.grpMessageTypeFilter.Name = "grpMessageTypeFilter"
        Me.grpMessageTypeFilter.Size = New System.Drawing.Size(557, 96)
        Me.grpMessageTypeFilter.TabIndex = 43
        Me.grpMessageTypeFilter.TabStop = False
        Me.grpMessageTypeFilter.Text = "Filter - Message Type"
        '
        'chkServo_Motion
        '
        Me.chkServo_Motion.AutoSize = True
        Me.chkServo_Motion.Checked = True
        Me.chkServo_Motion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkServo_Motion.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkServo_Motion.Location = New System.Drawing.Point(371, 47)
        Me.chkServo_Motion.Name = "chkServo_Motion"
        Me.chkServo_Motion.Size = New System.Drawing.Size(89, 17)
        Me.chkServo_Motion.TabIndex = 0
        Me.chkServo_Motion.Tag = "Servo Motion"
        Me.chkServo_Motion.Text = "Servo Motion"
        Me.chkServo_Motion.UseVisualStyleBackColor = True
        '
        'chkLoad_Command
        '
        Me.chkLoad_Command.AutoSize = True
        Me.chkLoad_Command.Checked = True
        Me.chkLoad_Command.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLoad_Command.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkLoad_Command.Location = New System.Drawing.Point(245, 47)
        Me.chkLoad_Command.Name = "chkLoad_Command"
        Me.chkLoad_Command.Size = New System.Drawing.Size(105, 17)
        Me.chkLoad_Command.TabIndex = 0
        Me.chkLoad_Command.Tag = "Load Command"
        Me.chkLoad_Command.Text = "Load Commands"
        Me.chkLoad_Command.UseVisualStyleBackColor = True
        '
        'chkHardwire_Key
        '
        Me.chkHardwire_Key.AutoSize = True
        Me.chkHardwire_Key.Checked = True
        Me.chkHardwire_Key.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHardwire_Key.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkHardwire_Key.Location = New System.Drawing.Point(15, 47)
        Me.chkHardwire_Key.Name = "chkHardwire_Key"
        Me.chkHardwire_Key.Size = New System.Drawing.Size(100, 17)
        Me.chkHardwire_Key.TabIndex = 0
        Me.chkHardwire_Key.Tag = "Hardwire Key"
        Me.chkHardwire_Key.Text = "Hardwired Keys"
        Me.chkHardwire_Key.UseVisualStyleBackColor = True
        '
        'chkG_Code_Processing
        '
        Me.chkG_Code_Processing.AutoSize = True
        Me.chkG_Code_Processing.Checked = True
        Me.chkG_Code_Processing.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkG_Code_Processing.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkG_Code_Processing.Location = New System.Drawing.Point(245, 24)
        Me.chkG_Code_Processing.Name = "chkG_Code_Processing"
        Me.chkG_Code_Processing.Size = New System.Drawing.Size(117, 17)
        Me.chkG_Code_Processing.TabIndex = 0
        Me.chkG_Code_Processing.Tag = "G-Code Processing"
        Me.chkG_Code_Processing.Text = "G-Code Processing"
        Me.chkG_Code_Processing.UseVisualStyleBackColor = True
        '
        'chkFile_IO
        '
        Me.chkFile_IO.AutoSize = True
        Me.chkFile_IO.Checked = True
        Me.chkFile_IO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFile_IO.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkFile_IO.Location = New System.Drawing.Point(467, 70)
        Me.chkFile_IO.Name = "chkFile_IO"
        Me.chkFile_IO.Size = New System.Drawing.Size(56, 17)
        Me.chkFile_IO.TabIndex = 0
        Me.chkFile_IO.Tag = "File IO"
        Me.chkFile_IO.Text = "File IO"
        Me.chkFile_IO.UseVisualStyleBackColor = True
        '
        'chkPLC
        '
        Me.chkPLC.AutoSize = True
        Me.chkPLC.Checked = True
        Me.chkPLC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPLC.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkPLC.Location = New System.Drawing.Point(467, 47)
        Me.chkPLC.Name = "chkPLC"
        Me.chkPLC.Size = New System.Drawing.Size(46, 17)
        Me.chkPLC.TabIndex = 0
        Me.chkPLC.Tag = "PLC"
        Me.chkPLC.Text = "PLC"
        Me.chkPLC.UseVisualStyleBackColor = True
        '
        'chkEHW
        '
        Me.chkEHW.AutoSize = True
        Me.chkEHW.Checked = True
        Me.chkEHW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEHW.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkEHW.Location = New System.Drawing.Point(15, 70)
        Me.chkEHW.Name = "chkEHW"
        Me.chkEHW.Size = New System.Drawing.Size(52, 17)
        Me.chkEHW.TabIndex = 0
        Me.chkEHW.Tag = "EHW"
        Me.chkEHW.Text = "EHW"
        Me.chkEHW.UseVisualStyleBackColor = True
        '
        'chkScreen_State
        '
        Me.chkScreen_State.AutoSize = True
        Me.chkScreen_State.Checked = True
        Me.chkScreen_State.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScreen_State.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkScreen_State.Location = New System.Drawing.Point(127, 24)
        Me.chkScreen_State.Name = "chkScreen_State"
        Me.chkScreen_State.Size = New System.Drawing.Size(88, 17)
        Me.chkScreen_State.TabIndex = 0
        Me.chkScreen_State.Tag = "Screen State"
        Me.chkScreen_State.Text = "Screen State"
        Me.chkScreen_State.UseVisualStyleBackColor = True
        '
        'chkMachine_IO
        '
        Me.chkMachine_IO.AutoSize = True
        Me.chkMachine_IO.Checked = True
        Me.chkMachine_IO.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMachine_IO.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkMachine_IO.Location = New System.Drawing.Point(467, 24)
        Me.chkMachine_IO.Name = "chkMachine_IO"
        Me.chkMachine_IO.Size = New System.Drawing.Size(81, 17)
        Me.chkMachine_IO.TabIndex = 0
        Me.chkMachine_IO.Tag = "Machine IO"
        Me.chkMachine_IO.Text = "Machine IO"
        Me.chkMachine_IO.UseVisualStyleBackColor = True
        '
        'chkRun_Status
        '
        Me.chkRun_Status.AutoSize = True
        Me.chkRun_Status.Checked = True
        Me.chkRun_Status.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRun_Status.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkRun_Status.Location = New System.Drawing.Point(127, 70)
        Me.chkRun_Status.Name = "chkRun_Status"
        Me.chkRun_Status.Size = New System.Drawing.Size(79, 17)
        Me.chkRun_Status.TabIndex = 0
        Me.chkRun_Status.Tag = "Run Status"
        Me.chkRun_Status.Text = "Run Status"
        Me.chkRun_Status.UseVisualStyleBackColor = True
        '
        'chkFront_Panel_Key
        '
        Me.chkFront_Panel_Key.AutoSize = True
        Me.chkFront_Panel_Key.Checked = True
        Me.chkFront_Panel_Key.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFront_Panel_Key.ContextMenuStrip = Me.cmsContextMenuFilter
        Me.chkFront_Panel_Key.Location = New System.Drawing.Point(15, 24)
        Me.chkFront_Panel_Key.Name = "chkFront_Panel_Key"
        Me.chkFront_Panel_Key.Size = New System.Drawing.Size(106, 17)
        Me.chkFront_Panel_Key.TabIndex = 0
        Me.chkFront_Panel_Key.Tag = "Front Panel Key"
        Me.chkFront_Panel_Key.Text = "Front Panel Keys"
        Me.chkFront_Panel_Key.UseVisualStyleBackColor = True
        '
        'btnApplyMsgFilter
        '
        Me.btnApplyMsgFilter.Location = New System.Drawing.Point(134, 16)
        Me.btnApplyMsgFilter.Name = "btnApplyMsgFilter"
        Me.btnApplyMsgFilter.Size = New System.Drawing.Size(89, 34)
        Me.btnApplyMsgFilter.TabIndex = 57
        Me.btnApplyMsgFilter.Text = "Apply Msg Filter"
        Me.btnApplyMsgFilter.UseVisualStyleBackColor = True
        '
        'btnLoadLogFile
        '
        Me.btnLoadLogFile.Location = New System.Drawing.Point(8, 3)
        Me.btnLoadLogFile.Name = "btnLoadLogFile"
        Me.btnLoadLogFile.Size = New System.Drawing.Size(327, 23)
        Me.btnLoadLogFile.TabIndex = 56
        Me.btnLoadLogFile.Text = "Load File ..."
        Me.btnLoadLogFile.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(284, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "Machine"
        '
        'txtMachineType
        '
        Me.txtMachineType.Enabled = False
        Me.txtMachineType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtMachineType.Location = New System.Drawing.Point(8, 31)
        Me.txtMachineType.Name = "txtMachineType"
        Me.txtMachineType.ReadOnly = True
        Me.txtMachineType.Size = New System.Drawing.Size(270, 20)
        Me.txtMachineType.TabIndex = 44
        Me.txtMachineType.Text = "Not Available"
        Me.txtMachineType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(132, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Log End"
        '
        'txtLogEndDate
        '
        Me.txtLogEndDate.Enabled = False
        Me.txtLogEndDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLogEndDate.Location = New System.Drawing.Point(8, 84)
        Me.txtLogEndDate.Name = "txtLogEndDate"
        Me.txtLogEndDate.ReadOnly = True
        Me.txtLogEndDate.Size = New System.Drawing.Size(118, 20)
        Me.txtLogEndDate.TabIndex = 45
        Me.txtLogEndDate.Text = "Not Available"
        Me.txtLogEndDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(115, 13)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Exclude Message Text"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(132, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Log Start"
        '
        'txtLogStartDate
        '
        Me.txtLogStartDate.Enabled = False
        Me.txtLogStartDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLogStartDate.Location = New System.Drawing.Point(8, 58)
        Me.txtLogStartDate.Name = "txtLogStartDate"
        Me.txtLogStartDate.ReadOnly = True
        Me.txtLogStartDate.Size = New System.Drawing.Size(118, 20)
        Me.txtLogStartDate.TabIndex = 46
        Me.txtLogStartDate.Text = "Not Available"
        Me.txtLogStartDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtComputerModSerialNumber
        '
        Me.txtComputerModSerialNumber.Enabled = False
        Me.txtComputerModSerialNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtComputerModSerialNumber.Location = New System.Drawing.Point(198, 58)
        Me.txtComputerModSerialNumber.Name = "txtComputerModSerialNumber"
        Me.txtComputerModSerialNumber.ReadOnly = True
        Me.txtComputerModSerialNumber.Size = New System.Drawing.Size(56, 20)
        Me.txtComputerModSerialNumber.TabIndex = 47
        Me.txtComputerModSerialNumber.Text = "Not Available"
        Me.txtComputerModSerialNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbMsgFilterExclude)
        Me.GroupBox1.Controls.Add(Me.cmbMsgFilterInclude)
        Me.GroupBox1.Controls.Add(Me.btnApplyMsgFilter)
        Me.GroupBox1.Controls.Add(Me.btnClearMsgFilter)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(1037, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(229, 96)
        Me.GroupBox1.TabIndex = 60
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter - Message Text"
        '
        'cmbMsgFilterExclude
        '
        Me.cmbMsgFilterExclude.DropDownWidth = 220
        Me.cmbMsgFilterExclude.FormattingEnabled = True
        Me.cmbMsgFilterExclude.Location = New System.Drawing.Point(12, 68)
        Me.cmbMsgFilterExclude.Name = "cmbMsgFilterExclude"
        Me.cmbMsgFilterExclude.Size = New System.Drawing.Size(116, 21)
        Me.cmbMsgFilterExclude.TabIndex = 60
        '
        'cmbMsgFilterInclude
        '
        Me.cmbMsgFilterInclude.DropDownWidth = 220
        Me.cmbMsgFilterInclude.FormattingEnabled = True
        Me.cmbMsgFilterInclude.Location = New System.Drawing.Point(12, 30)
        Me.cmbMsgFilterInclude.Name = "cmbMsgFilterInclude"
        Me.cmbMsgFilterInclude.Size = New System.Drawing.Size(116, 21)
        Me.cmbMsgFilterInclude.TabIndex = 59
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(9, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 13)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Include Message Text"
        '
        'ssAppState
        '
        Me.ssAppState.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtStatusStripOpenFileName, Me.txtStatusStripSpacer, Me.txtStatusStripRowCount})
        Me.ssAppState.Location = New System.Drawing.Point(0, 677)
        Me.ssAppState.Name = "ssAppState"
        Me.ssAppState.Size = New System.Drawing.Size(1274, 22)
        Me.ssAppState.TabIndex = 61
        Me.ssAppState.Text = "StatusStrip1"
        '
        'txtStatusStripOpenFileName
        '
        Me.txtStatusStripOpenFileName.Name = "txtStatusStripOpenFileName"
        Me.txtStatusStripOpenFileName.Size = New System.Drawing.Size(63, 17)
        Me.txtStatusStripOpenFileName.Text = "File Name:"
        '
        'txtStatusStripSpacer
        '
        Me.txtStatusStripSpacer.Name = "txtStatusStripSpacer"
        Me.txtStatusStripSpacer.Size = New System.Drawing.Size(166, 17)
        Me.txtStatusStripSpacer.Text = "                                                     "
        '
        'txtStatusStripRowCount
        '
        Me.txtStatusStripRowCount.Name = "txtStatusStripRowCount"
        Me.txtStatusStripRowCount.Size = New System.Drawing.Size(123, 17)
        Me.txtStatusStripRowCount.Text = "Displayed Row Count:"
        '
        'cmsContextMenuDataGrid
        '
        Me.cmsContextMenuDataGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miTextFilterIncludesSelection, Me.miTextFilterExcludesSelection})
        Me.cmsContextMenuDataGrid.Name = "cmsContextMenuDataGrid"
        Me.cmsContextMenuDataGrid.Size = New System.Drawing.Size(225, 48)
        '
        'miTextFilterIncludesSelection
        '
        Me.miTextFilterIncludesSelection.Name = "miTextFilterIncludesSelection"
        Me.miTextFilterIncludesSelection.Size = New System.Drawing.Size(224, 22)
        Me.miTextFilterIncludesSelection.Text = "Text Filter Includes Selection"
        '
        'miTextFilterExcludesSelection
        '
        Me.miTextFilterExcludesSelection.Name = "miTextFilterExcludesSelection"
        Me.miTextFilterExcludesSelection.Size = New System.Drawing.Size(224, 22)
        Me.miTextFilterExcludesSelection.Text = "Text Filter Excludes Selection"
        '
        'LogViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1274, 699)
        Me.Controls.Add(Me.ssAppState)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMachineSerialNumber)
        Me.Controls.Add(Me.dgLogData)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grpCriticalityFilter)
        Me.Controls.Add(Me.grpMessageTypeFilter)
        Me.Controls.Add(Me.btnLoadLogFile)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtMachineType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLogEndDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtLogStartDate)
        Me.Controls.Add(Me.txtComputerModSerialNumber)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(400, 200)
        Me.Name = "LogViewer"
        Me.Text = "LogViewer"
        Me.cmsContextMenuFilter.ResumeLayout(False)
        CType(Me.dgLogData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCriticalityFilter.ResumeLayout(False)
        Me.grpCriticalityFilter.PerformLayout()
        Me.grpMessageTypeFilter.ResumeLayout(False)
        Me.grpMessageTypeFilter.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ssAppState.ResumeLayout(False)
        Me.ssAppState.PerformLayout()
        Me.cmsContextMenuDataGrid.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkMode_Status As System.Windows.Forms.CheckBox
    Friend WithEvents dgLogData As System.Windows.Forms.DataGridView
    Friend WithEvents chkCritDebug As System.Windows.Forms.CheckBox
    Friend WithEvents chkCritInfo As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClearMsgFilter As System.Windows.Forms.Button
    Friend WithEvents chkExecute_Command As System.Windows.Forms.CheckBox
    Friend WithEvents txtMachineSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents chkScreen_Message As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkCritErrors As System.Windows.Forms.CheckBox
    Friend WithEvents grpCriticalityFilter As System.Windows.Forms.GroupBox
    Friend WithEvents grpMessageTypeFilter As System.Windows.Forms.GroupBox
    Friend WithEvents chkServo_Motion As System.Windows.Forms.CheckBox
    Friend WithEvents chkLoad_Command As System.Windows.Forms.CheckBox
    Friend WithEvents chkHardwire_Key As System.Windows.Forms.CheckBox
    Friend WithEvents chkMachine_IO As System.Windows.Forms.CheckBox
    Friend WithEvents chkRun_Status As System.Windows.Forms.CheckBox
    Friend WithEvents chkFront_Panel_Key As System.Windows.Forms.CheckBox
    Friend WithEvents btnApplyMsgFilter As System.Windows.Forms.Button
    Friend WithEvents btnLoadLogFile As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMachineType As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLogEndDate As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLogStartDate As System.Windows.Forms.TextBox
    Friend WithEvents txtComputerModSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ssAppState As System.Windows.Forms.StatusStrip
    Friend WithEvents txtStatusStripRowCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtStatusStripOpenFileName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtStatusStripSpacer As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents chkG_Code_Processing As System.Windows.Forms.CheckBox
    Friend WithEvents chkFile_IO As System.Windows.Forms.CheckBox
    Friend WithEvents chkPLC As System.Windows.Forms.CheckBox
    Friend WithEvents chkEHW As System.Windows.Forms.CheckBox
    Friend WithEvents chkScreen_State As System.Windows.Forms.CheckBox
    Friend WithEvents cmsContextMenuFilter As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miCheckAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miClearAllToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miClearAllButThis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsContextMenuDataGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miTextFilterIncludesSelection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miTextFilterExcludesSelection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbMsgFilterInclude As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbMsgFilterExclude As System.Windows.Forms.ComboBox

End Class
