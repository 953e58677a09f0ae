<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogBox
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DialogBox))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.lblText = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.btnGoPlus = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnGoMinus = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnAbort = New System.Windows.Forms.Button
        Me.btnGO = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblText.Location = New System.Drawing.Point(17, 36)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(459, 346)
        Me.lblText.Text = resources.GetString("lblText.Text")
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(141, 7)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(249, 34)
        Me.lblTitle.Text = "Automatic Axis Test "
        '
        'btnGoPlus
        '
        Me.btnGoPlus.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnGoPlus.Location = New System.Drawing.Point(151, 339)
        Me.btnGoPlus.Name = "btnGoPlus"
        Me.btnGoPlus.Size = New System.Drawing.Size(122, 43)
        Me.btnGoPlus.TabIndex = 2
        Me.btnGoPlus.Text = "GO (+)"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Location = New System.Drawing.Point(356, 339)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(121, 43)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnGoMinus
        '
        Me.btnGoMinus.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnGoMinus.Location = New System.Drawing.Point(22, 338)
        Me.btnGoMinus.Name = "btnGoMinus"
        Me.btnGoMinus.Size = New System.Drawing.Size(121, 43)
        Me.btnGoMinus.TabIndex = 2
        Me.btnGoMinus.Text = "GO (-)"
        '
        'btnOk
        '
        Me.btnOk.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnOk.Location = New System.Drawing.Point(341, 338)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(121, 44)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "Ok"
        '
        'btnAbort
        '
        Me.btnAbort.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnAbort.Location = New System.Drawing.Point(178, 339)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(138, 43)
        Me.btnAbort.TabIndex = 5
        Me.btnAbort.Text = "Abort"
        '
        'btnGO
        '
        Me.btnGO.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Regular)
        Me.btnGO.Location = New System.Drawing.Point(121, 337)
        Me.btnGO.Name = "btnGO"
        Me.btnGO.Size = New System.Drawing.Size(116, 45)
        Me.btnGO.TabIndex = 8
        Me.btnGO.Text = "GO"
        '
        'DialogBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(501, 396)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnGO)
        Me.Controls.Add(Me.btnAbort)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnGoMinus)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnGoPlus)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblText)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogBox"
        Me.Text = "Perform Axis Test"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

#End Region
    Private components As System.ComponentModel.IContainer
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnGoPlus As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnGoMinus As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents btnGO As System.Windows.Forms.Button
End Class
