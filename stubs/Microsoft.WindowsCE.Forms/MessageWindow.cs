// Stand-in for Windows CE's Microsoft.WindowsCE.Forms (a host that is not here): window messages
// between the MessageWindows of this process. A message goes to the window whose Hwnd is its
// HWnd, or to every window for HWND_BROADCAST. PostMessage delivers later on the thread the window
// was made on (its SynchronizationContext), SendMessage at once.
using System;
using System.Collections.Generic;
using System.Threading;

namespace Microsoft.WindowsCE.Forms {
    public struct Message {
        public IntPtr HWnd { get; set; }
        public int Msg { get; set; }
        public IntPtr WParam { get; set; }
        public IntPtr LParam { get; set; }
        public IntPtr Result { get; set; }

        public static Message Create(IntPtr hWnd, int msg, IntPtr wparam, IntPtr lparam) {
            Message m = new Message();
            m.HWnd = hWnd;
            m.Msg = msg;
            m.WParam = wparam;
            m.LParam = lparam;
            return m;
        }
    }

    public class MessageWindow : IDisposable {
        static readonly IntPtr HWND_BROADCAST = (IntPtr)0xFFFF;
        static readonly List<MessageWindow> windows = new List<MessageWindow>();
        static int lastHwnd = 0x10000;

        readonly SynchronizationContext context;

        public MessageWindow() {
            context = SynchronizationContext.Current ?? new SynchronizationContext();
            Hwnd = (IntPtr)Interlocked.Increment(ref lastHwnd);
            lock (windows) windows.Add(this);
        }

        public IntPtr Hwnd { get; private set; }

        public void Dispose() {
            lock (windows) windows.Remove(this);
        }

        protected virtual void WndProc(ref Message m) {
        }

        static List<MessageWindow> Receivers(IntPtr hWnd) {
            lock (windows) return windows.FindAll(w => hWnd == HWND_BROADCAST || w.Hwnd == hWnd);
        }

        public static void PostMessage(ref Message m) {
            Message posted = m;
            foreach (MessageWindow w in Receivers(m.HWnd)) {
                MessageWindow receiver = w;
                receiver.context.Post(delegate { Message copy = posted; receiver.WndProc(ref copy); }, null);
            }
        }

        public static void SendMessage(ref Message m) {
            foreach (MessageWindow w in Receivers(m.HWnd)) w.WndProc(ref m);
        }
    }
}
