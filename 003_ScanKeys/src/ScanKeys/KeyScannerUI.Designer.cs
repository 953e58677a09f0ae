namespace ScanKeys {
    partial class KeyScannerUI
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing) {
            if (disposing && (components != null)) {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

    #region Windows Form Designer generated code

    /// <summary>
    /// Required method for Designer support - do not modify
    /// the contents of this method with the code editor.
    /// </summary>
    private void InitializeComponent() {
        this.QuitButton = new System.Windows.Forms.Button();
        this.listBox1 = new System.Windows.Forms.ListBox();
        this.timer1 = new System.Windows.Forms.Timer();
        this.KeyBox = new System.Windows.Forms.Label();
        this.DOBox = new System.Windows.Forms.Label();
        this.DIBox = new System.Windows.Forms.Label();
        this.LEDBox = new System.Windows.Forms.Label();
        this.label1 = new System.Windows.Forms.Label();
        this.label2 = new System.Windows.Forms.Label();
        this.label3 = new System.Windows.Forms.Label();
        this.label4 = new System.Windows.Forms.Label();
        this.btnBeepEnable = new System.Windows.Forms.Button();
        this.label6 = new System.Windows.Forms.Label();
        this.label5 = new System.Windows.Forms.Label();
        this.LabelClientHWnd = new System.Windows.Forms.Label();
        this.cbPortSelect = new System.Windows.Forms.ComboBox();
        this.tbLastMsg = new System.Windows.Forms.TextBox();
        this.lblErrCount = new System.Windows.Forms.Label();
        this.btnCommOpenClose = new System.Windows.Forms.Button();
        this.tbCommandLine = new System.Windows.Forms.TextBox();
        this.btnLogEnable = new System.Windows.Forms.Button();
        this.SuspendLayout();
        // 
        // QuitButton
        // 
        this.QuitButton.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
        this.QuitButton.Location = new System.Drawing.Point(6, 292);
        this.QuitButton.Name = "QuitButton";
        this.QuitButton.Size = new System.Drawing.Size(38, 22);
        this.QuitButton.TabIndex = 4;
        this.QuitButton.Text = "Quit";
        this.QuitButton.Click += new System.EventHandler(this.QuitButton_Click);
        // 
        // listBox1
        // 
        this.listBox1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
        this.listBox1.Location = new System.Drawing.Point(6, 122);
        this.listBox1.Name = "listBox1";
        this.listBox1.Size = new System.Drawing.Size(242, 162);
        this.listBox1.TabIndex = 5;
        // 
        // timer1
        // 
        this.timer1.Tick += new System.EventHandler(this.timer1_Tick);
        // 
        // KeyBox
        // 
        this.KeyBox.BackColor = System.Drawing.SystemColors.ControlLightLight;
        this.KeyBox.Location = new System.Drawing.Point(35, 74);
        this.KeyBox.Name = "KeyBox";
        this.KeyBox.Size = new System.Drawing.Size(49, 19);
        this.KeyBox.Text = "KeyBox";
        // 
        // DOBox
        // 
        this.DOBox.BackColor = System.Drawing.SystemColors.ControlLightLight;
        this.DOBox.Location = new System.Drawing.Point(170, 55);
        this.DOBox.Name = "DOBox";
        this.DOBox.Size = new System.Drawing.Size(23, 17);
        this.DOBox.Text = "DOBox";
        // 
        // DIBox
        // 
        this.DIBox.BackColor = System.Drawing.SystemColors.ControlLightLight;
        this.DIBox.Location = new System.Drawing.Point(225, 55);
        this.DIBox.Name = "DIBox";
        this.DIBox.Size = new System.Drawing.Size(23, 17);
        this.DIBox.Text = "DIBox";
        // 
        // LEDBox
        // 
        this.LEDBox.BackColor = System.Drawing.SystemColors.ControlLightLight;
        this.LEDBox.Location = new System.Drawing.Point(167, 76);
        this.LEDBox.Name = "LEDBox";
        this.LEDBox.Size = new System.Drawing.Size(81, 17);
        this.LEDBox.Text = "LEDBox";
        // 
        // label1
        // 
        this.label1.Location = new System.Drawing.Point(132, 56);
        this.label1.Name = "label1";
        this.label1.Size = new System.Drawing.Size(24, 18);
        this.label1.Text = "DO";
        // 
        // label2
        // 
        this.label2.Location = new System.Drawing.Point(201, 55);
        this.label2.Name = "label2";
        this.label2.Size = new System.Drawing.Size(19, 13);
        this.label2.Text = "DI";
        // 
        // label3
        // 
        this.label3.Location = new System.Drawing.Point(132, 77);
        this.label3.Name = "label3";
        this.label3.Size = new System.Drawing.Size(36, 14);
        this.label3.Text = "LEDs";
        // 
        // label4
        // 
        this.label4.Location = new System.Drawing.Point(6, 76);
        this.label4.Name = "label4";
        this.label4.Size = new System.Drawing.Size(29, 17);
        this.label4.Text = "Key";
        // 
        // btnBeepEnable
        // 
        this.btnBeepEnable.BackColor = System.Drawing.Color.LimeGreen;
        this.btnBeepEnable.Location = new System.Drawing.Point(8, 32);
        this.btnBeepEnable.Name = "btnBeepEnable";
        this.btnBeepEnable.Size = new System.Drawing.Size(64, 20);
        this.btnBeepEnable.TabIndex = 17;
        this.btnBeepEnable.Text = "Beep ON";
        this.btnBeepEnable.Click += new System.EventHandler(this.btnBeepEnable_Click);
        // 
        // label6
        // 
        this.label6.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
        this.label6.Location = new System.Drawing.Point(181, 19);
        this.label6.Name = "label6";
        this.label6.Size = new System.Drawing.Size(29, 13);
        this.label6.Text = "Port:";
        // 
        // label5
        // 
        this.label5.Location = new System.Drawing.Point(5, 19);
        this.label5.Name = "label5";
        this.label5.Size = new System.Drawing.Size(33, 13);
        this.label5.Text = "Client";
        // 
        // LabelClientHWnd
        // 
        this.LabelClientHWnd.BackColor = System.Drawing.SystemColors.ControlLightLight;
        this.LabelClientHWnd.Location = new System.Drawing.Point(40, 18);
        this.LabelClientHWnd.Name = "LabelClientHWnd";
        this.LabelClientHWnd.Size = new System.Drawing.Size(69, 17);
        // 
        // cbPortSelect
        // 
        this.cbPortSelect.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
        this.cbPortSelect.Items.Add("COM1");
        this.cbPortSelect.Items.Add("COM2");
        this.cbPortSelect.Items.Add("COM3");
        this.cbPortSelect.Items.Add("COM4");
        this.cbPortSelect.Location = new System.Drawing.Point(167, 3);
        this.cbPortSelect.Name = "cbPortSelect";
        this.cbPortSelect.Size = new System.Drawing.Size(81, 23);
        this.cbPortSelect.TabIndex = 1;
        this.cbPortSelect.DropDown += new System.EventHandler(this.cbPortSelect_DropDown);
        // 
        // tbLastMsg
        // 
        this.tbLastMsg.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
        this.tbLastMsg.Location = new System.Drawing.Point(6, 96);
        this.tbLastMsg.Name = "tbLastMsg";
        this.tbLastMsg.Size = new System.Drawing.Size(242, 23);
        this.tbLastMsg.TabIndex = 14;
        // 
        // lblErrCount
        // 
        this.lblErrCount.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
        this.lblErrCount.BackColor = System.Drawing.SystemColors.Window;
        this.lblErrCount.Location = new System.Drawing.Point(102, 6);
        this.lblErrCount.Name = "lblErrCount";
        this.lblErrCount.Size = new System.Drawing.Size(59, 18);
        this.lblErrCount.Text = "000000";
        this.lblErrCount.TextAlign = System.Drawing.ContentAlignment.TopRight;
        // 
        // btnCommOpenClose
        // 
        this.btnCommOpenClose.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
        this.btnCommOpenClose.Location = new System.Drawing.Point(167, 32);
        this.btnCommOpenClose.Name = "btnCommOpenClose";
        this.btnCommOpenClose.Size = new System.Drawing.Size(81, 20);
        this.btnCommOpenClose.TabIndex = 2;
        this.btnCommOpenClose.Text = "Open";
        this.btnCommOpenClose.Click += new System.EventHandler(this.btnCommOpenClose_Click);
        // 
        // tbCommandLine
        // 
        this.tbCommandLine.Location = new System.Drawing.Point(102, 290);
        this.tbCommandLine.Name = "tbCommandLine";
        this.tbCommandLine.Size = new System.Drawing.Size(146, 23);
        this.tbCommandLine.TabIndex = 3;
        this.tbCommandLine.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.tbCommandLine_KeyPress);
        // 
        // btnLogEnable
        // 
        this.btnLogEnable.BackColor = System.Drawing.Color.Orange;
        this.btnLogEnable.Location = new System.Drawing.Point(82, 32);
        this.btnLogEnable.Name = "btnLogEnable";
        this.btnLogEnable.Size = new System.Drawing.Size(64, 20);
        this.btnLogEnable.TabIndex = 17;
        this.btnLogEnable.Text = "Log OFF";
        this.btnLogEnable.Click += new System.EventHandler(this.btnLogEnable_Click);
        // 
        // KeyScannerUI
        // 
        this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit;
        this.ClientSize = new System.Drawing.Size(254, 321);
        this.Controls.Add(this.tbCommandLine);
        this.Controls.Add(this.btnCommOpenClose);
        this.Controls.Add(this.lblErrCount);
        this.Controls.Add(this.tbLastMsg);
        this.Controls.Add(this.cbPortSelect);
        this.Controls.Add(this.label1);
        this.Controls.Add(this.label2);
        this.Controls.Add(this.listBox1);
        this.Controls.Add(this.QuitButton);
        this.Controls.Add(this.btnBeepEnable);
        this.Controls.Add(this.DIBox);
        this.Controls.Add(this.DOBox);
        this.Controls.Add(this.KeyBox);
        this.Controls.Add(this.LEDBox);
        this.Controls.Add(this.label3);
        this.Controls.Add(this.label4);
        this.Controls.Add(this.btnLogEnable);
        this.Name = "KeyScannerUI";
        this.Text = "Panel Scanner";
        this.Closing += new System.ComponentModel.CancelEventHandler(this.Form1_FormClosing);
        this.ResumeLayout(false);
    }
    #endregion

    private System.Windows.Forms.Button QuitButton;
    private System.Windows.Forms.ListBox listBox1;
    private System.Windows.Forms.Timer timer1;
    private System.Windows.Forms.Label KeyBox;
    private System.Windows.Forms.Label DOBox;
    private System.Windows.Forms.Label DIBox;
    private System.Windows.Forms.Label LEDBox;
    private System.Windows.Forms.Label label1;
    private System.Windows.Forms.Label label2;
    private System.Windows.Forms.Label label3;
    private System.Windows.Forms.Label label4;
    private System.Windows.Forms.Label label5;
    private System.Windows.Forms.Label LabelClientHWnd;
    private System.Windows.Forms.ComboBox cbPortSelect;
    private System.Windows.Forms.Label label6;
    private System.Windows.Forms.TextBox tbLastMsg;
    private System.Windows.Forms.Button btnBeepEnable;
    private System.Windows.Forms.Label lblErrCount;
    private System.Windows.Forms.Button btnCommOpenClose;
    private System.Windows.Forms.TextBox tbCommandLine;
    private System.Windows.Forms.Button btnLogEnable;
}
}
