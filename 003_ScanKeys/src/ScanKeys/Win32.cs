/*
 * Holds the Windows message ids and coredll calls that the key scanner uses to talk to client
 * programs and to signal events. The SWI_ ids are not constants: each is looked up by name at run
 * time, so they stay zero until RegisterPrivateMessages has run, and any code that compares
 * incoming messages against them must come after that call. SetEvent and PostMessage are thin
 * wrappers that add nothing beyond the call they forward to.
 */
using System;
using System.Runtime.InteropServices;
using Microsoft.WindowsCE.Forms;

namespace ScanKeys {
    /// <summary>
    /// The Windows CE calls and message ids that the key scanner server uses.
    /// </summary>
    public static class Win32 {
        public const uint WM_KEYDOWN = 0x0100;
        public const uint WM_KEYUP = 0x0101;
        public const uint EVENT_ALL_ACCESS = 0x1F0003;
        const uint EVENT_SET = 3;
        /// <summary>
        /// A message posted to this handle goes to every window rather than to one.
        /// </summary>
        public static readonly IntPtr HWND_BROADCAST = (IntPtr)0xFFFF;
        public const int CLASS_CURRENT = 0;
        public const int CLASS_STAGED = 1;

        /// <summary>
        /// RegisterWindowMessage gives the same id for the same name in every process that asks, so
        /// the server and its clients agree on these numbers without sharing them.
        /// </summary>
        public static uint SWI_IDENT, SWI_CONNECT, SWI_DISCONNECT, SWI_SHUTDOWN, SWI_BEEPER, SWI_BEEP,
            SWI_TEST_HARDWARE, SWI_HARDWARE_OK, SWI_SETLEDS, SWI_SETDIGITALOUT, SWI_GETLEDS, SWI_LEDSTATE,
            SWI_GETDIGITALIN, SWI_GETDIGITALOUT, SWI_BACKLIGHT_ON, SWI_BACKLIGHT_OFF;

        [DllImport("coredll.dll", CharSet = CharSet.Unicode)]
        static extern uint RegisterWindowMessage(string name);

        [DllImport("coredll.dll", CharSet = CharSet.Unicode)]
        public static extern IntPtr CreateEvent(IntPtr eventAttributes, bool manualReset, bool initialState, string name);

        [DllImport("coredll.dll", CharSet = CharSet.Unicode)]
        public static extern IntPtr OpenEvent(uint desiredAccess, bool inheritHandle, string name);

        /// <summary>
        /// SetEvent below is built on this call with EVENT_SET.
        /// </summary>
        [DllImport("coredll.dll")]
        static extern bool EventModify(IntPtr hEvent, uint func);

        /// <summary>
        /// Returns whatever EventModify reports; nothing is thrown on failure.
        /// </summary>
        public static bool SetEvent(IntPtr hEvent) {
            return EventModify(hEvent, EVENT_SET);
        }

        /// <summary>
        /// Asking again for a name already registered returns the same id, so calling this more
        /// than once is harmless.
        /// </summary>
        public static void RegisterPrivateMessages() {
            SWI_IDENT = RegisterWindowMessage("SWI_IDENT");
            SWI_CONNECT = RegisterWindowMessage("SWI_CONNECT");
            SWI_DISCONNECT = RegisterWindowMessage("SWI_DISCONNECT");
            SWI_SHUTDOWN = RegisterWindowMessage("SWI_SHUTDOWN");
            SWI_BEEPER = RegisterWindowMessage("SWI_BEEPER");
            SWI_BEEP = RegisterWindowMessage("SWI_BEEP");
            SWI_TEST_HARDWARE = RegisterWindowMessage("SWI_TEST_HARDWARE");
            SWI_HARDWARE_OK = RegisterWindowMessage("SWI_HARDWARE_OK");
            SWI_SETLEDS = RegisterWindowMessage("SWI_SETLEDS");
            SWI_SETDIGITALOUT = RegisterWindowMessage("SWI_SETDIGITALOUT");
            SWI_GETLEDS = RegisterWindowMessage("SWI_GETLEDS");
            SWI_LEDSTATE = RegisterWindowMessage("SWI_LEDSTATE");
            SWI_GETDIGITALIN = RegisterWindowMessage("SWI_GETDIGITALIN");
            SWI_GETDIGITALOUT = RegisterWindowMessage("SWI_GETDIGITALOUT");
            SWI_BACKLIGHT_ON = RegisterWindowMessage("SWI_BACKLIGHT_ON");
            SWI_BACKLIGHT_OFF = RegisterWindowMessage("SWI_BACKLIGHT_OFF");
        }

        /// <summary>
        /// The message is queued and this returns at once, before any window has handled it;
        /// failures are not reported.
        /// </summary>
        public static void PostMessage(IntPtr hWnd, uint msg, IntPtr wParam, IntPtr lParam) {
            Message m = Message.Create(hWnd, (int)msg, wParam, lParam);
            MessageWindow.PostMessage(ref m);
        }
    }
}
