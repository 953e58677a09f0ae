/*
 * Reads carriage-return-terminated messages from a key-scanning board over a serial port and turns
 * them into posted Windows key messages for a client window. ProcessPanelMessages dispatches on
 * the first character to a parser that fills shared static state and returns a nonzero code on
 * success, and only then does the matching Send method post to the client. Key positions become
 * wParam values through 8x8 lookup tables. Digital in, digital out and LED values travel in lParam
 * under fixed wParam codes. The constructor opens or creates a named event that SendKeyToClient
 * signals for one program-panel key, and SetupSerialPort must run before ReadLine or WriteLine.
 */
using System;
using ScanKeys;

namespace FrontPanelInterface
{
    public class CFrontPanel
    {
        // Event handle for Mode key state changes

        public IntPtr g_hModeKeyStateEvent;


        #region Constants
        /// <summary>
        /// High flag bits ORed onto a low-byte key code so table entries carry extra bits, e.g.
        /// RSTR = 0x08 | 0x100 = 0x108.
        /// </summary>
        const ushort RB = 0x200;
        const ushort SB = 0x100;
        const ushort FP = 0x400;

        /// <summary>
        /// VK_F1 to VK_F10 hold the standard Windows virtual-key codes 0x70 to 0x79.
        /// </summary>
        static ushort VK_F1 = 0x70;
        static ushort VK_F2 = 0x71;
        static ushort VK_F3 = 0x72;
        static ushort VK_F4 = 0x73;
        static ushort VK_F5 = 0x74;
        static ushort VK_F6 = 0x75;
        static ushort VK_F7 = 0x76;
        static ushort VK_F8 = 0x77;
        static ushort VK_F9 = 0x78;
        static ushort VK_F10 = 0x79;
        static ushort RSTR = (0x08 | SB);
        static ushort VK_IA = (0xDB | SB);
        static ushort VK_IM = (0xDD | SB);
        static ushort PLMI = (0xBD | SB);
        static ushort VK_UP = (0x26 | SB);
        static ushort VK_DN = (0x28 | SB);
        static ushort VK_LF = (0x25 | SB);
        static ushort VK_RI = (0x27 | SB);
        public static ushort CUST = (0x2F | SB);
        static ushort LOGO = (0x2A | SB);
        static ushort TEST = (0x21 | SB);
        /// <summary>
        /// These FP-flagged codes are the fixed wParam values for digital-in, digital-out and LED
        /// notifications, whose data goes in lParam.
        /// </summary>
        static ushort VK_DI = (0x49 | FP);
        static ushort VK_DO = (0x4F | FP);
        static ushort VK_LED = (0x4C | FP);
        #endregion Constants

        // keymaps indexed by [row][col]
        public static ushort[,] ProgKeyMap = new ushort[,]
        {
            { VK_F5,         VK_F4,         VK_F3,         VK_F2,         0, 0, 0, 0 },
            { (0x41 | SB),   0x39,          0x38,          VK_F1,         0, 0, 0, 0 },
            { (0x49 | SB),   0x36,          0x35,          0x37,          0, 0, 0, 0 },
            { (0x4D | SB),   0x33,          0x32,          0x34,          0, 0, 0, 0 },
            { RSTR,          0xBE,          0x30,          0x31,          0, 0, 0, 0 },
            { 0x58,          (0x31 | SB),   0xBE,          PLMI,          0, 0, 0, 0 },
            { 0x59,          (0x32 | SB),   0,             0,             0, 0, 0, 0 },
            { 0x5A,          (0x33 | SB),   0,             0,             0, 0, 0, 0 }
        };
        /// <summary>
        /// Indexed [row, col] like ProgKeyMap, with each entry carrying the RB bit; a 0 entry means
        /// no key code is mapped at that position.
        /// </summary>
        public static ushort[,] RunKeyMap = new ushort[,]
        {
            { (0x58 | RB),   (0x31 | RB),   0,             0, 0, 0, 0, 0 },
            { (0x59 | RB),   (0x32 | RB),   (0x43 | RB),   0, 0, 0, 0, 0 },
            { (0x5A | RB),   (0x33 | RB),   0,             0, 0, 0, 0, 0 },
            { (0x2E | RB),   (0x34 | RB),   (0x41 | RB),   0, 0, 0, 0, 0 },
            { 0,             (0x26 | RB),   0,             0, 0, 0, 0, 0 },
            { (0x53 | RB),   (0x28 | RB),   (0x57 | RB),   0, 0, 0, 0, 0 },
            { (0x46 | RB),   (0x25 | RB),   0,             0, 0, 0, 0, 0 },
            { (0x48 | RB),   (0x27 | RB),   (0x4C | RB),   0, 0, 0, 0, 0 }
        };

        /// <summary>
        /// Static fields, so every CFrontPanel instance shares one copy; the parsers write them and
        /// AnyChange reads their changed flags.
        /// </summary>
        public static sStringVal LastPanelMessage;
        public static sStringVal LastKeyMessage;
        public static sKeyState 	KeyState;
        public static sIntVal 		DigitalInState;
        public static sIntVal 		DigitalOutState;
        public static sIntVal 		LEDState;


        // comm port to scan keys board
        public System.IO.Ports.SerialPort ComPort;


        // constructor
        public CFrontPanel()
        {
            ComPort = new System.IO.Ports.SerialPort();

            // Opening first lets an event of this name that already exists be shared; otherwise a
            // manual-reset event is created unsignaled, so once set it stays signaled until
            // something resets it.
            g_hModeKeyStateEvent = Win32.OpenEvent(Win32.EVENT_ALL_ACCESS, false, "ModeKeyStateEvent");
            if (g_hModeKeyStateEvent.Equals(IntPtr.Zero))
            {
                g_hModeKeyStateEvent = Win32.CreateEvent(IntPtr.Zero, true, false, "ModeKeyStateEvent");
            }

            // Clears the panel message and key state before any serial traffic arrives.
            Reset();
            InitKeyMaps();
        }


        public void Reset()
        {
            // Only the message text and key state are cleared; digital in/out and LED values keep
            // their last values.
            LastPanelMessage.str = "";
            KeyState.Panel = '\0';
            KeyState.UpDown = false;
        }


        public void InitKeyMaps()
        {
        }
        #region status and mgmt
        public bool AnyChange()
        {
            // The non-short-circuit | evaluates every flag; LastPanelMessage is not part of this
            // check.
            return (LastKeyMessage.changed | KeyState.changed | DigitalInState.changed | DigitalOutState.changed | LEDState.changed);
        }
        #endregion status and mgmt


        #region comm port functions
        public string ReadLine()
        {
            // Blocks until a "\r"-terminated line arrives; after the 500 ms ReadTimeout set in
            // SetupSerialPort, SerialPort throws TimeoutException.
            return (ComPort.ReadLine());
        }
        public void WriteLine(string msg)
        {
            ComPort.WriteLine(msg);
        }

        public void PostAndShow(uint msg, IntPtr wp, IntPtr lp)
        {
            // Records the target handle, message, wParam and lParam in hex for display, e.g.
            // WM_KEYDOWN (0x100) shows as "0100".
            KeyScannerUI.LastPostedMessage = string.Format("{0:X8} {1:X4} {2:X8} {3:X8}",
                (int)KeyScannerUI.ClientApp, msg, (int)wp, (int)lp);

            // PostMessage queues the message and returns without waiting for the client to handle
            // it.
            Win32.PostMessage(KeyScannerUI.ClientApp, msg, wp, lp);
        }

        
        #endregion comm port functions



        // Send a Mode Key (Program mode keys only) or Expansion Board key (DigitalIn) to the Client 
        public void SendKeyToClient(sKeyState k)
        {
            IntPtr wParam = (IntPtr)(0);
            IntPtr lParam = (IntPtr)(0);
            uint uMsg = 0;

            // UpDown true means the key was released.
            if (k.UpDown) uMsg = Win32.WM_KEYUP;
            else uMsg = Win32.WM_KEYDOWN;

            // Any other panel value leaves wParam at 0, and a 0 is still posted to the client.
            if (k.Panel == 'R')
                wParam = (IntPtr)RunKeyMap[k.row, k.col];
            else if (k.Panel == 'P')
                wParam = (IntPtr)ProgKeyMap[k.row, k.col];
            
            // E.g. program panel row 3, col 0 maps to 0x4D | 0x100 = 0x14D and is shown as "014D".
            KeyScannerUI.LastWParam = wParam.ToInt32().ToString("X4");

            // The beep command goes back to the board only on a press of a mapped key, and is sent
            // even when no client handle is set.
            if ((uMsg == Win32.WM_KEYDOWN) && (wParam.ToInt32() != 0) && (KeyScannerUI.IsBeepEnabled()))
                WriteLine("B");   // make the BZ beep        

            if (KeyScannerUI.ClientApp.ToInt32() != 0) // if we have client app handle, send message
            {
                // 0x14D is ProgKeyMap[3,0]; the event is set before the post, so a waiter sees the
                // signal no later than the key message.
                if ((uMsg == Win32.WM_KEYDOWN) && (wParam.ToInt32() == (0x4D | SB)))
                    Win32.SetEvent(g_hModeKeyStateEvent);  // signal that run mode key was pressed

                PostAndShow(uMsg, wParam, lParam);
            }
        }

        public void SendDigiInToClient(sIntVal din)
        {
            IntPtr wParam = (IntPtr)(0);
            uint uMsg = 0;

            // Each notification is a key-down with a fixed wParam, so the client tells them apart
            // by wParam and reads the value from lParam, e.g. "DI 3F" posts lParam 0x3F.
            uMsg = Win32.WM_KEYDOWN;
            wParam = (IntPtr)VK_DI;

            if (KeyScannerUI.ClientApp.ToInt32() != 0) // if we have client app handle, send message
            {
                PostAndShow(uMsg, wParam, (IntPtr)(din.val));
            }
        }

        public void SendDigiOutToClient(sIntVal dout)
        {
            IntPtr wParam = (IntPtr)(0);
            uint uMsg = 0;

            uMsg = Win32.WM_KEYDOWN;
            wParam = (IntPtr)VK_DO;

            if (KeyScannerUI.ClientApp.ToInt32() != 0) // if we have client app handle, send message
            {
                PostAndShow(uMsg, wParam, (IntPtr)(dout.val));
            }
        }

        public void SendLedChangedToClient(sIntVal ledstate)
        {
            IntPtr wParam = (IntPtr)(0);
            uint uMsg = 0;

            uMsg = Win32.WM_KEYDOWN;
            wParam = (IntPtr)VK_LED;

            if (KeyScannerUI.ClientApp.ToInt32() != 0) // if we have client app handle, send message
            {
                PostAndShow(uMsg, wParam, (IntPtr)(ledstate.val));
            }
        }


        // PANEL MSSAGE PROCESSING

        // Parse panel messages, update state if needed, send to client

        public int ProcessPanelMessages(string msg)
        {
            // Return codes: 0 for an empty or unparsed message, the parser's code on success, 7
            // for an unknown prefix, 8 for a ':' message that is not an init.
            int ret = 0;

            if (msg.Length > 0)
            {
                // Only non-empty messages are saved; an empty one leaves the previous text in
                // place.
                LastPanelMessage.str = msg;  // save for status

                char prefix = msg[0];

                switch (prefix)
                {
                    case 'K':  // Key message from panel to PC
                        ret = KeyMsgProc(msg);  // processed key msg, now send msg to client

                        if (ret > 0) SendKeyToClient(KeyState);
                        break;

                    case 'D':
                        ret = DigitalIOMsgProc(msg);

                        if (ret == 1) SendDigiInToClient(DigitalInState);
                        else if (ret == 2) SendDigiOutToClient(DigitalOutState);

                        break;

                    case 'L':
                        ret = LedMsgProc(msg);

                        if (ret > 0) SendLedChangedToClient(LEDState);

                        break;

                    case ':':  // Scan Keys init message, not used except status info
                        // Index 2 of ": Init called." is 'I'; the length check guards that index
                        // before InitMsgProc matches the full text.
                        if ((msg.Length > 4) && (msg[2] == 'I'))
                            ret = InitMsgProc(msg);
                        else ret = 8;
                        break;

                    default:  // Message that we did not know how to handle
                        ret = 7;
                        break;
                }
            }

            return (ret);
        }


        private int KeyMsgProc(string msg)
        {
            int ret = 0;

            // Expected form is "K<U|D><row digit><col digit>", e.g. "KD30" is a press at row 3,
            // col 0; characters after the fourth are ignored.
            if (msg.Length >= 4)
            {
                int i = 0;
                char prefix = msg[i++];
                // Panel is fixed to 'P' here, so the panel check below always passes and the key
                // resolves through ProgKeyMap.
                char panel = 'P';  // default to program mode panel
                          
                char updown = msg[i++];
                char ch_row = msg[i++];
                char ch_col = msg[i++];

                int row = 0;
                int col = 0;


                if (prefix == 'K')
                {
                    if ((updown == 'U') || (updown == 'D'))
                    {
                        if ((panel == 'P') || (panel == 'R'))
                        {
                            // Subtracting '0' turns a digit into 0 to 9; a non-digit gives a value
                            // that the 0 to 7 range check rejects.
                            row = ch_row - '0';
                            col = ch_col - '0';

                            if ((row >= 0) && (row < 8) && (col >= 0) && (col < 8))
                            {
                                KeyState.row = (short)row;
                                KeyState.col = (short)col;
                                // Packs row into the high nibble and column into the low one, e.g.
                                // row 3, col 0 gives 0x30.
                                KeyState.val = row << 4;
                                KeyState.val += col;
                                KeyState.UpDown = (updown == 'U');
                                KeyState.Panel = panel;

                                LastKeyMessage.str = msg;

                                KeyState.changed = true;

                                ret = 1;  // key message processed
                            }
                        }
                    }
                }
            }

            return (ret);
        }



        private int DigitalIOMsgProc(string msg)
        {
            int ret = 0;

            // Expected form is "D<I|O> hh" with two hex digits, e.g. "DO A5" stores 165 in
            // DigitalOutState and returns 2; length above 4 keeps Substring(3, 2) in range.
            if (msg.Length > 4)
            {
                int i = 0;
                char prefix = msg[i++];

                char direction = msg[i++];
                char separator = msg[i++];
                string valstr = msg.Substring(i, 2);


                if (prefix == 'D')
                {
                    if ((direction == 'I') || (direction == 'O'))
                    {
                        if ((separator == ' ') && (Uri.IsHexDigit(valstr[0])) && (Uri.IsHexDigit(valstr[1])))
                        {
                            // The two hex digits were checked above, so Parse here receives only
                            // hex characters, giving a value from 0 to 255.
                            int v = int.Parse(valstr, System.Globalization.NumberStyles.HexNumber);

                            if (direction == 'I')
                            {
                                DigitalInState.val = v;
                                DigitalInState.changed = true;
                                ret = 1;
                            }
                            else
                            {
                                DigitalOutState.val = v;
                                DigitalOutState.changed = true;
                                ret = 2;
                            }
                        }
                    }
                }

            }

            return (ret);
        }


        private int LedMsgProc(string msg)
        {
            int ret = 0;

            // Expected form is "L " followed by eight hex digits, so at least 10 characters are
            // needed for Substring(2, 8).
            if (msg.Length > 9)
            {
                int i = 0;

                char prefix = msg[i++];
                char separator = msg[i++];
                string valstr = msg.Substring(i, 8);

                if ((prefix == 'L') && (separator == ' '))
                {
                    int bad = 0;
                    // One non-hex character rejects the whole message and leaves LEDState
                    // unchanged.
                    for (i = 0; i < 8; i++)
                    {
                        if (!Uri.IsHexDigit(valstr[i]))
                        {
                            bad = 1;
                            break;
                        }
                    }
                    if (bad == 0)
                    {
                        // HexNumber parsing covers the full 32 bits, so "FFFFFFFF" parses to -1.
                        int v = int.Parse(valstr, System.Globalization.NumberStyles.HexNumber);
                        
			LEDState.val = v;

			ret = 1;
                    }
                }

            }

            return (ret);
        }


        private int InitMsgProc(string msg)
        {
            int ret = 0;

            // Only this exact text counts as an init; on a match the key and message state is
            // cleared through Reset.
            if (msg.CompareTo(": Init called.") == 0)
            {
                ret = 1;

                Reset();
            }

            return (ret);
        }



        public void CloseComPort()
        {
            // The null and IsOpen checks make repeated calls harmless, including before the port
            // was ever opened.
            if ((ComPort != null) && (ComPort.IsOpen))
                ComPort.Close();
        }


        public void SetupSerialPort(string portname)
        {
            // The port is closed first so its name and settings can be changed; Open then throws
            // if the named port cannot be opened.
            CloseComPort();

            ComPort.PortName = portname;
            ComPort.BaudRate = 38400;
            ComPort.Parity = System.IO.Ports.Parity.None;
            ComPort.DataBits = 8;
            ComPort.StopBits = System.IO.Ports.StopBits.One;
            ComPort.Handshake = System.IO.Ports.Handshake.None;
            // "\r" is the line terminator for both ReadLine and WriteLine, so the "B" beep command
            // goes out as "B\r".
            ComPort.NewLine = "\r";
            ComPort.ReadTimeout = 500;
            ComPort.WriteTimeout = 500;

            ComPort.Open();
        }


        public void Shutdown()
        {
            // Closes the serial port.
            CloseComPort();
        }
    }
}
