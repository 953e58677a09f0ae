/*
 * Runs a form that links a serial front panel with other windows. A worker thread reads lines from
 * the panel's port and marshals each to the UI thread, where FrontPanel processes it. Private
 * window messages arrive through meltevelMsgWin and are routed to handlers that either write panel
 * commands or post panel state back to one connected client window. Beep, log and backlight
 * settings are static flags shared by both paths. A timer polls change flags and port state to
 * refresh the labels. ShutdownReadThread only clears a flag that the reader polls.
 */
using System;
using System.IO.Ports;
using Microsoft.WindowsCE.Forms;
using System.Windows.Forms;
using FrontPanelInterface;
using System.Threading;
using System.Drawing;
using Message = Microsoft.WindowsCE.Forms.Message;

namespace ScanKeys {
    public partial class KeyScannerUI : System.Windows.Forms.Form {
        /// <summary>
        /// Both values are reset to placeholders before each panel line is handed to FrontPanel,
        /// and whatever they hold after that call is what the log shows.
        /// </summary>
        public static string LastPostedMessage = "Next Message:";
        public static string LastWParam = " ";
        /// <summary>
        /// Counts lines for which ProcessPanelMessages returned 0; Read zeroes it, and the timer
        /// copies it to lblErrCount.
        /// </summary>
        public static int ErrorCount = 0;
        static bool BeepEnabled = true;
        public static FrontPanelInterface.CFrontPanel FrontPanel = new FrontPanelInterface.CFrontPanel();
        /// <summary>
        /// Polled by the reader loop; clearing it is the only stop signal, so the thread ends after
        /// its current ReadLine returns or times out.
        /// </summary>
        static bool ReadContinue = false;
        /// <summary>
        /// Window handle of the connected client, or zero when there is none; SendMsgToClient posts
        /// nothing while it is zero.
        /// </summary>
        public static IntPtr ClientApp = (IntPtr)0;
        /// <summary>
        /// Set from a connect message's LParam; only CLASS_STAGED changes the suffix shown in the
        /// client label.
        /// </summary>
        public static IntPtr ClientAppType = (IntPtr)Win32.CLASS_CURRENT;
        public static IntPtr LastClientApp = (IntPtr)0;
        public static IntPtr LastClientAppType = (IntPtr)Win32.CLASS_CURRENT;
        public static IntPtr LastDisconnectedApp = (IntPtr)0;
        public static IntPtr LastDisconnectedAppType = (IntPtr)Win32.CLASS_CURRENT;
        static bool BackLightEnabled = true;
        static bool LogEnabled = false;

        public static string PortName;
        static Thread readThread;
        public delegate void DLister(string msg);
        private meltevelMsgWin WndHook;

        public static KeyScannerUI CurKeyScannerUI;
        public DLister AddToList;

    /// <summary>
    /// The order matters: AddToList must exist before OpenSerialPort starts the reader that Invokes
    /// it. The designer's fixed port list is replaced by the ports found now, and COM2 becomes the
    /// text whenever at least one port exists, whether or not COM2 is among them.
    /// </summary>
    public KeyScannerUI() {
            CurKeyScannerUI = this;
            InitializeComponent();
            WndHook = new meltevelMsgWin(this);
            AddToList = new DLister(ProcessSerialPortInput);
            cbPortSelect.Items.Clear();
            string[] ports = SerialPort.GetPortNames();
            foreach (string port in ports) {
                cbPortSelect.Items.Add(port);
            }
            if (ports.Length > 0) {
                cbPortSelect.Text = "COM2";
            }
            PortName = cbPortSelect.Text;
            listBox1.Items.Clear();
            try {
                // A registration failure is only logged, and start-up goes on.
                Win32.RegisterPrivateMessages();
            } catch {
                listBox1.Items.Add("Windows Message Registration Failed...");
            }
            // OpenSerialPort catches its own errors, so a missing port leaves the form running
            // with the button showing Open.
            OpenSerialPort(PortName);
            {
                string st;
                if (ClientAppType == (IntPtr)Win32.CLASS_STAGED)
                    st = " S";
                else
                    st = "  ";
                // ClientApp is normally still zero here, so the label reads 00000000 until a
                // client connects.
                LabelClientHWnd.Text = string.Format("{0:X8}:{1}", ClientApp.ToInt32(), st);
                listBox1.Items.Add("FrontPanel server started...");
            }

        }

        private void QuitButton_Click(object sender, EventArgs e) {
            this.Close();
        }

        /// <summary>
        /// Closing clears the reader flag and shuts the panel down; the reader thread is not
        /// joined.
        /// </summary>
        private void Form1_FormClosing(object sender, System.ComponentModel.CancelEventArgs e) {

            ShutdownReadThread();
            FrontPanel.Shutdown();
        }

        public static bool IsBeepEnabled() {
            return BeepEnabled;
        }

        public static bool IsBackLightEnabled() {
            return BackLightEnabled;
        }

        public static bool IsLogEnabled() {
            return LogEnabled;
        }

        /// <summary>
        /// Sets up the port, replaces any running reader with a fresh thread, writes the fixed line
        /// "\rV\r" and starts the display timer. Any exception skips the remaining steps, and in
        /// either case the finally block sets the button text from the port's actual state.
        /// </summary>
        public void OpenSerialPort(string name) {
            try {
                FrontPanel.SetupSerialPort(name);
                // A reader already running is told to stop before a new one starts. The new thread
                // sets the shared flag again at once, so an old thread blocked in ReadLine ends
                // when it sees that it is no longer readThread.
                if (ReadContinue) {
                    ShutdownReadThread();
                }
                ReadContinue = true;
                readThread = new Thread(new ThreadStart(Read));
                readThread.Start();
                FrontPanel.WriteLine("\rV\r");
                timer1.Enabled = true;

            } catch {
                listBox1.Items.Add("Open: Port unavailable.");
            } finally {
                if (FrontPanel.ComPort.IsOpen) {
                    btnCommOpenClose.Text = "Close";
                }
                else {
                    btnCommOpenClose.Text = "Open";
                }
            }
        }

        /// <summary>
        /// The reader flag is cleared before the port closes, so the loop has already been told to
        /// end if its ReadLine then fails on the closed port.
        /// </summary>
        public void CloseSerialPort() {
            try {
                ShutdownReadThread();
                FrontPanel.CloseComPort();
            } catch {
                listBox1.Items.Add("Close: Port unavailable.");
            } finally {
                if (FrontPanel.ComPort.IsOpen) {
                    btnCommOpenClose.Text = "Close";
                }
                else {
                    btnCommOpenClose.Text = "Open";
                }
            }
        }

        /// <summary>
        /// Runs on the UI thread. A single leading newline is dropped, so "\nK12" is processed as
        /// "K12"; a line that is only "\n" becomes empty and is ignored.
        /// </summary>
        public void ProcessSerialPortInput(string msg) {
            if ((msg.Length > 0) && (msg[0] == '\n')) {
                msg = msg.Substring(1);
            }
            if (msg.Length > 0) {
                LastPostedMessage = "NO MSG POSTED";
                LastWParam = " ";
                // A return of 0 counts as an error, but the line is still logged below.
                if (FrontPanel.ProcessPanelMessages(msg) == 0) {
                    ErrorCount++;
                }

                // The display is updated only when both backlight and log are on; with either one
                // off, the line is still processed but not shown.
                if (BackLightEnabled) {
                    if (LogEnabled) {
                        tbLastMsg.Text = LastPostedMessage;
                        // When more than 20 items are listed, the oldest is removed before the
                        // add, so adds made here alone keep the list at no more than 21 lines.
                        if (listBox1.Items.Count > 20) {
                            listBox1.Items.RemoveAt(0);
                        }
                        listBox1.Items.Add(msg + " " + LastWParam);
                        listBox1.SelectedIndex = listBox1.Items.Count - 1;
                    }
                }
            }
        }

        /// <summary>
        /// Called by meltevelMsgWin for every message it receives. A message whose WParam is this
        /// form's own handle is ignored, so the form does not react to its own broadcasts such as
        /// SWI_IDENT. Any exception from a handler is swallowed and never reaches the message loop.
        /// </summary>
        public void CheckPrivateMessages(ref Message m) {
            try {
                if (m.WParam != this.Handle) {
                    uint msg = (uint)m.Msg;
                    if (msg == Win32.SWI_IDENT) {
                        DoIdent(ref m);
                    }
                    else if (msg == Win32.SWI_CONNECT) {
                        DoConnect(ref m);
                    }
                    else if (msg == Win32.SWI_DISCONNECT) {
                        DoDisconnect(ref m);
                    }
                    else if (msg == Win32.SWI_SHUTDOWN) {
                        DoShutdown(ref m);
                    }
                    else if (msg == Win32.SWI_BEEPER) {
                        DoBeepControl(ref m);
                    }
                    else if (msg == Win32.SWI_BEEP) {
                        DoOneBeep(ref m);
                    }
                    else if (msg == Win32.SWI_TEST_HARDWARE) {
                        DoTestHardware(ref m);
                    }
                    else if (msg == Win32.SWI_SETLEDS) {
                        DoSetLeds(ref m);
                    }
                    else if (msg == Win32.SWI_SETDIGITALOUT) {
                        DoSetDigitalOut(ref m);
                    }
                    else if (msg == Win32.SWI_GETLEDS) {
                        DoGetLeds(ref m);
                    }
                    else if (msg == Win32.SWI_GETDIGITALIN) {
                        DoGetDigitalIn(ref m);
                    }
                    else if (msg == Win32.SWI_GETDIGITALOUT) {
                        DoGetDigitalOut(ref m);
                    }
                    else if (msg == Win32.SWI_BACKLIGHT_ON) {
                        BackLightEnabled = true;
                    }
                    else if (msg == Win32.SWI_BACKLIGHT_OFF) {
                        BackLightEnabled = false;
                    }
                    else {
                        // Only unmatched messages get Result zero; base.WndProc still runs
                        // afterwards in meltevelMsgWin.
                        m.Result = (IntPtr)0;
                    }
                }
            } catch {
            }
        }

        private void DoIdent(ref Message msg) {
            // Replies with a broadcast that carries this handle in WParam; the same test has
            // already run in CheckPrivateMessages.
            if (msg.WParam != this.Handle) {
                Win32.PostMessage(Win32.HWND_BROADCAST, Win32.SWI_IDENT, this.Handle, (IntPtr)0);
            }
            listBox1.Items.Add("Ident called.");
        }

        /// <summary>
        /// WParam is the client's window handle and LParam its type; a later connect simply
        /// replaces the earlier client.
        /// </summary>
        private void DoConnect(ref Message msg) {
            ClientApp = msg.WParam;
            ClientAppType = msg.LParam;
            LastClientApp = ClientApp;
            LastClientAppType = ClientAppType;
            string appType;
            if (ClientAppType == (IntPtr)Win32.CLASS_STAGED) {
                appType = ":S";
            }
            else {
                appType = "  ";
            }
            LabelClientHWnd.Text = string.Format("{0:X8}{1}", ClientApp.ToInt32(), appType);
            listBox1.Items.Add("Connect called.");
        }

        /// <summary>
        /// The old client is kept in the LastDisconnected fields and ClientApp is cleared, so later
        /// replies post nothing; ClientAppType is left unchanged.
        /// </summary>
        private void DoDisconnect(ref Message msg) {
            LastDisconnectedApp = ClientApp;
            LastDisconnectedAppType = ClientAppType;
            ClientApp = (IntPtr)0;
            LabelClientHWnd.Text = ClientApp.ToString();
            listBox1.Items.Add("Disconnect requested.");
        }

        /// <summary>
        /// Closing the form runs Form1_FormClosing, which stops the reader and shuts the panel
        /// down.
        /// </summary>
        private void DoShutdown(ref Message msg) {
            ClientApp = (IntPtr)0;
            LabelClientHWnd.Text = ClientApp.ToString();
            listBox1.Items.Add("Shutdown requested.");
            this.Close();
        }

        /// <summary>
        /// WParam 1 turns beeping on and any other value turns it off; the button handler builds a
        /// Message so it can reuse this path.
        /// </summary>
        private void DoBeepControl(ref Message msg) {
            if (((int)msg.WParam) == 1) {
                BeepEnabled = true;
                listBox1.Items.Add("Beeper is ON.");
                btnBeepEnable.Text = "Beep ON";
                btnBeepEnable.BackColor = Color.Green;
            }
            else {
                BeepEnabled = false;
                listBox1.Items.Add("Beeper is OFF.");
                btnBeepEnable.Text = "Beep OFF";
                btnBeepEnable.BackColor = Color.Orange;
            }
        }

        /// <summary>
        /// Reached only from the log button, because CheckPrivateMessages has no branch for it.
        /// </summary>
        private void DoLogControl(ref Message msg) {
            if (((int)msg.WParam) == 1) {
                LogEnabled = true;
                listBox1.Items.Add("Log is ON.");
                btnLogEnable.Text = "Log ON";
                btnLogEnable.BackColor = Color.Green;
            }
            else {
                LogEnabled = false;
                listBox1.Items.Add("Log is OFF.");
                btnLogEnable.Text = "Log OFF";
                btnLogEnable.BackColor = Color.Orange;
            }
        }

        private void DoOneBeep(ref Message msg) {
            if (IsBeepEnabled()) {
                FrontPanel.WriteLine("B");
            }
        }

        private void DoTestHardware(ref Message msg) {
            Win32.PostMessage(Win32.HWND_BROADCAST, Win32.SWI_HARDWARE_OK, this.Handle, (IntPtr)0);
        }

        private void DoSetLeds(ref Message msg) {
            // Bit 0x10 of LParam also asks for a beep, and the whole LParam, that bit included, is
            // sent as eight hex digits. For example, LParam 0x13 sends "L 00000013" and then "B"
            // if beeping is on.
            int lparam = ((int)msg.LParam);
            int doBeep = lparam & 0x10;
            string cmd = string.Format("L {0:X8}", lparam);
            FrontPanel.WriteLine(cmd);
            // This 70 ms pause between the LED command and the beep blocks the UI thread for that
            // time.
            Thread.Sleep(70);
            if (doBeep > 0) {
                if (IsBeepEnabled()) {
                    FrontPanel.WriteLine("B");                    
                }
            }
        }

        /// <summary>
        /// Posts the value now held in CFrontPanel.LEDState, without writing to the panel.
        /// </summary>
        private void DoGetLeds(ref Message msg) {
            SendMsgToClient(Win32.SWI_LEDSTATE, (uint)CFrontPanel.LEDState.val);
        }

        /// <summary>
        /// The reply reuses SWI_GETDIGITALIN as its message id, unlike the LED reply, which uses
        /// SWI_LEDSTATE.
        /// </summary>
        private void DoGetDigitalIn(ref Message msg) {
            SendMsgToClient(Win32.SWI_GETDIGITALIN, (uint)CFrontPanel.DigitalInState.val);
        }

        private void DoSetDigitalOut(ref Message msg) {
            // LParam is sent as at least two hex digits, so 5 becomes "DO 05"; larger values print
            // more digits.
            string cmd = string.Format("DO {0:X2}", ((int)msg.LParam));
            FrontPanel.WriteLine(cmd);
        }

        private void DoGetDigitalOut(ref Message msg) {
            SendMsgToClient(Win32.SWI_GETDIGITALOUT, (uint)CFrontPanel.DigitalOutState.val);
        }

        /// <summary>
        /// Posts without waiting, with this form's handle in WParam; nothing is sent while no
        /// client is connected.
        /// </summary>
        public void SendMsgToClient(uint msg, uint lp) {
            if(((int)ClientApp) != 0) {
                Win32.PostMessage(ClientApp, msg, this.Handle, (IntPtr)lp);
            }
        }

        /// <summary>
        /// This method runs on the worker thread. Each line is handed to the UI thread through
        /// Invoke, because ProcessSerialPortInput touches controls. Timeouts and every other
        /// exception are swallowed so that only ReadContinue, or a newer reader, can end the loop.
        /// The error count is reset each time the port is opened.
        /// </summary>
        public void Read() {
            ErrorCount = 0;
            while (ReadContinue && readThread == Thread.CurrentThread) {
                try {
                    string message = FrontPanel.ReadLine();
                    // ReadContinue is checked again because it may have been cleared while
                    // ReadLine was blocked; a line read after that is dropped.
                    if ( ReadContinue && message.Length > 0) {
                        if (this.InvokeRequired) {
                            // this is worker thread
                            this.Invoke(AddToList, new Object[] { message });
                        }
                        else {
                            // this is UI thread
                            ProcessSerialPortInput(message);
                        }
                    }
                }
                catch (System.TimeoutException) { }
                catch {
                }
                // The 10 ms sleep also runs after a timeout or error, so a failing port does not
                // make the loop spin.
                Thread.Sleep(10);

            }
        }

        /// <summary>
        /// Reads whatever bytes are waiting into a scratch buffer and returns the count read,
        /// discarding the data; it returns 0 when nothing is waiting.
        /// </summary>
        public static int GetRS232Data() {
            int ch = 0;
            int len = FrontPanel.ComPort.BytesToRead;
            if (len > 0) {
                char[] buffer = new char[FrontPanel.ComPort.BytesToRead + 2];
                ch = FrontPanel.ComPort.Read(buffer, 0, len);
            }
            return ch;
        }

        /// <summary>
        /// Only clears the flag and does not wait, so the thread may still be inside ReadLine when
        /// this returns.
        /// </summary>
        private void ShutdownReadThread() {
            ReadContinue = false;
        }

        /// <summary>
        /// Enter sends the typed text to the panel as one line and clears the box; other keys are
        /// left to the text box.
        /// </summary>
        private void tbCommandLine_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e) {
            if (e.KeyChar == '\r') {
                FrontPanel.WriteLine(tbCommandLine.Text);
                tbCommandLine.Text = "";
            }
        }

        private void timer1_Tick(object sender, EventArgs e) {
            // The panel labels refresh only when something has changed and both backlight and log
            // are on. Three flags are cleared directly here, including LastKeyMessage's, which is
            // not displayed.
            if(FrontPanel.AnyChange() && IsBackLightEnabled() && IsLogEnabled()) {
                CFrontPanel.LastKeyMessage.changed = false;
                CFrontPanel.DigitalInState.changed = false;
                CFrontPanel.DigitalOutState.changed = false;
                KeyBox.Text = string.Concat(CFrontPanel.KeyState.Panel.ToString(), CFrontPanel.KeyState.UpDown ? " U ": " D ", CFrontPanel.KeyState.val.ToString("X2"));
                DIBox.Text = CFrontPanel.DigitalInState.val.ToString("X2");
                DOBox.Text = CFrontPanel.DigitalOutState.val.ToString("X2");
                LEDBox.Text = CFrontPanel.LEDState.val.ToString("X8");
            }
            // The button text is rewritten only when its first letter disagrees with the port
            // state, which also catches a port that closed without the button being used.
            if (FrontPanel.ComPort.IsOpen) {
                if (btnCommOpenClose.Text[0] != 'C')
                    btnCommOpenClose.Text = "Close";
            }
            else {
                if (btnCommOpenClose.Text[0] != 'O')
                    btnCommOpenClose.Text = "Open";
            }
            // The label is parsed on each tick; the designer's "000000" parses as 0, so the first
            // nonzero count replaces it.
            if (ErrorCount != int.Parse(lblErrCount.Text)) {
                lblErrCount.Text = ErrorCount.ToString();
            }
        }

        /// <summary>
        /// The port state is read again after the open or close, so the text is correct even if the
        /// call failed.
        /// </summary>
        private void btnCommOpenClose_Click(object sender, EventArgs e) {
            if (FrontPanel.ComPort.IsOpen) {
                CloseSerialPort();
                btnCommOpenClose.Text = FrontPanel.ComPort.IsOpen ? "Close" : "Open";
            }
            else {
                PortName= cbPortSelect.Text;
                OpenSerialPort(PortName);
                btnCommOpenClose.Text = FrontPanel.ComPort.IsOpen ? "Close" : "Open";
            }
        }

        /// <summary>
        /// Rebuilds the list each time it drops down, so ports that appear after start-up can be
        /// chosen.
        /// </summary>
        private void cbPortSelect_DropDown(object sender, EventArgs e) {
            cbPortSelect.Items.Clear();
            string[] ports = SerialPort.GetPortNames();
            foreach (string port in ports) {
                cbPortSelect.Items.Add(port);
            }
        }

        /// <summary>
        /// Flips the setting by sending the opposite WParam through DoBeepControl, so a click and a
        /// message update the same flag, text and colour.
        /// </summary>
        private void btnBeepEnable_Click(object sender, EventArgs e) {
            Message msg = new Message();
            if (BeepEnabled) {
                msg.WParam = (IntPtr)0;
            }
            else {
                msg.WParam = (IntPtr)1;
            }
            DoBeepControl(ref msg);
        }

        private void btnLogEnable_Click(object sender, EventArgs e) {
            Message msg = new Message();
            if (LogEnabled) {
                msg.WParam = (IntPtr)0;
            }
            else {
                msg.WParam = (IntPtr)1;
            }
            DoLogControl(ref msg);
        
        }
    }
}
