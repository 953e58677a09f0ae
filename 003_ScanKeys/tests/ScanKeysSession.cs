using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using Microsoft.WindowsCE.Forms;
using ScanKeys;
using Message = Microsoft.WindowsCE.Forms.Message;

namespace ScanKeys.Tests {
    /// <summary>
    /// The key scanner form as Program starts it, a socat pseudo-terminal pair playing the scan-keys
    /// board, and a MessageWindow playing the client program.
    /// </summary>
    public sealed class ScanKeysSession : IDisposable {
        static readonly string Folder = Path.Combine(Path.GetTempPath(), "scankeys-tests");
        public static readonly string PanelPort = Path.Combine(Folder, "ttyPanel");
        static readonly string BoardEnd = Path.Combine(Folder, "board");

        readonly Process socat;
        readonly FileStream board;
        readonly Thread reader;
        readonly StringBuilder received = new StringBuilder();
        public readonly KeyScannerUI Form;
        public readonly Client Client;

        public ScanKeysSession() {
            Directory.CreateDirectory(Folder);
            RemoveLinks();
            socat = Process.Start(new ProcessStartInfo("socat",
                $"pty,raw,echo=0,link={BoardEnd} pty,raw,echo=0,link={PanelPort}") { UseShellExecute = false });
            while (!File.Exists(BoardEnd) || !File.Exists(PanelPort)) Thread.Sleep(20);
            board = new FileStream(BoardEnd, FileMode.Open, FileAccess.ReadWrite);
            reader = new Thread(ReadBoard) { IsBackground = true };
            reader.Start();

            Form = new KeyScannerUI();
            Form.Show();
            Client = new Client();
            Pump(100);
        }

        void ReadBoard() {
            var buffer = new byte[256];
            try {
                int n;
                while ((n = board.Read(buffer, 0, buffer.Length)) > 0)
                    lock (received) received.Append(Encoding.ASCII.GetString(buffer, 0, n));
            } catch (Exception) {
                // socat has gone: the board is unplugged.
            }
        }

        /// <summary>Types the socat port into the port box and clicks Open.</summary>
        public void OpenPanelPort() {
            Get<ComboBox>("cbPortSelect").Text = PanelPort;
            Click(Get<Button>("btnCommOpenClose"));
            Pump(300);
            TakeReceived();
        }

        /// <summary>The board sends a line, then the program has time to handle it.</summary>
        public void BoardSends(string line) {
            byte[] bytes = Encoding.ASCII.GetBytes(line + "\r");
            board.Write(bytes, 0, bytes.Length);
            board.Flush();
            Pump(300);
        }

        /// <summary>What the board received since the last call.</summary>
        public string TakeReceived() {
            lock (received) {
                string text = received.ToString();
                received.Clear();
                return text;
            }
        }

        /// <summary>The client posts a private message to the server, as a broadcast.</summary>
        public void ClientPosts(uint msg, int wParam, int lParam) {
            Win32.PostMessage(Win32.HWND_BROADCAST, msg, (IntPtr)wParam, (IntPtr)lParam);
            Pump(200);
        }

        public void ConnectClient() {
            ClientPosts(Win32.SWI_CONNECT, Client.Hwnd.ToInt32(), Win32.CLASS_CURRENT);
        }

        public void SetLog(bool on) {
            if (KeyScannerUI.IsLogEnabled() != on) Click(Get<Button>("btnLogEnable"));
        }

        public void SetBeep(bool on) {
            if (KeyScannerUI.IsBeepEnabled() != on) Click(Get<Button>("btnBeepEnable"));
        }

        /// <summary>One of the form's controls or components, by its field name.</summary>
        public T Get<T>(string name) {
            return (T)typeof(KeyScannerUI).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(Form);
        }

        public string[] ListLines() {
            return Get<ListBox>("listBox1").Items.Cast<object>().Select(o => o.ToString()).ToArray();
        }

        public static void Click(Control control) {
            typeof(Control).GetMethod("OnClick", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(control, new object[] { EventArgs.Empty });
        }

        public static void Pump(int milliseconds) {
            DateTime stopAt = DateTime.Now.AddMilliseconds(milliseconds);
            do {
                Application.DoEvents();
                Thread.Sleep(5);
            } while (DateTime.Now < stopAt);
        }

        public void Dispose() {
            // The program ends with its window; here the next session's form follows, so this
            // form's timer, which no container disposes, and its message window go with it.
            Get<System.Windows.Forms.Timer>("timer1").Dispose();
            Get<MessageWindow>("WndHook").Dispose();
            Client.Dispose();
            if (!Form.IsDisposed) Form.Close();
            Form.Dispose();
            Pump(600);
            if (!socat.HasExited) socat.Kill();
            socat.WaitForExit();
            reader.Join(1000);
            board.Dispose();
            RemoveLinks();
        }

        static void RemoveLinks() {
            File.Delete(BoardEnd);
            File.Delete(PanelPort);
        }
    }

    /// <summary>The client program: records every message that reaches its window.</summary>
    public sealed class Client : MessageWindow {
        public readonly List<Message> Received = new List<Message>();

        protected override void WndProc(ref Message m) {
            Received.Add(m);
        }

        public Message[] Take(uint msg) {
            Message[] found = Received.Where(m => (uint)m.Msg == msg).ToArray();
            Received.Clear();
            return found;
        }
    }
}
