/*
 * A single test that walks one client through every private request in turn: identify, connect,
 * beeper, hardware test, LEDs and digital outputs, reading back state, backlight, disconnect and
 * shutdown. Each step relies on the state the earlier ones left behind. For example, the board
 * must report its LED and digital values before the client asks for them.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using FrontPanelInterface;
using Xunit;

namespace ScanKeys.Tests {
    public class ClientTests {
        [Fact]
        public void ClientRequestsAreServed() {
            using (var session = new ScanKeysSession()) {
                session.OpenPanelPort();
                var client = session.Client;

                // The broadcast also reaches the client window itself, so the client records its
                // own SWI_IDENT too; that is why the test uses Contains and not Single to find the
                // server's reply carrying the form handle.
                session.ClientPosts(Win32.SWI_IDENT, client.Hwnd.ToInt32(), 0);
                Assert.Contains(session.Form.Handle, client.Take(Win32.SWI_IDENT).Select(m => m.WParam));

                session.ConnectClient();
                // The handle is shown as eight hex digits and two spaces, so a handle of 0x10005
                // reads "00010005  ".
                Assert.Equal($"{client.Hwnd.ToInt32():X8}  ", session.Get<Label>("LabelClientHWnd").Text);

                // wParam 0 turns the beeper off, so the beep request that follows sends nothing to
                // the board. wParam 1 turns it back on and relabels the button.
                session.ClientPosts(Win32.SWI_BEEPER, 0, 0);
                Assert.False(KeyScannerUI.IsBeepEnabled());
                session.ClientPosts(Win32.SWI_BEEP, 0, 0);
                Assert.Equal("", session.TakeReceived());
                session.ClientPosts(Win32.SWI_BEEPER, 1, 0);
                Assert.Equal("Beep ON", session.Get<Button>("btnBeepEnable").Text);
                session.ClientPosts(Win32.SWI_BEEP, 0, 0);
                Assert.Equal("B\r", session.TakeReceived());

                session.ClientPosts(Win32.SWI_TEST_HARDWARE, 0, 0);
                Assert.Equal(session.Form.Handle, client.Take(Win32.SWI_HARDWARE_OK).Single().WParam);

                // The LED bits arrive in lParam and go out as eight hex digits; the test expects a
                // beep command to follow while the beeper is on.
                session.ClientPosts(Win32.SWI_SETLEDS, 0, 0x13);
                Assert.Equal("L 00000013\rB\r", session.TakeReceived());
                // Digital outputs go out unpadded, unlike the eight-digit LED command.
                session.ClientPosts(Win32.SWI_SETDIGITALOUT, 0, 0x1FF);
                Assert.Equal("DO 1FF\r", session.TakeReceived());

                // Each of these reports also posts a WM_KEYDOWN to the connected client, and Clear
                // drops those. Then only the replies to the GET requests remain.
                session.BoardSends("L 0000002A");
                session.BoardSends("DI 11");
                session.BoardSends("DO 22");
                client.Received.Clear();
                session.ClientPosts(Win32.SWI_GETLEDS, 0, 0);
                // The GETDIGITALIN and GETDIGITALOUT replies reuse the request's id, and the
                // client also receives its own broadcast request. Filtering on the form handle in
                // wParam picks out the server's reply.
                Assert.Equal(0x2A, client.Take(Win32.SWI_LEDSTATE).Single(m => m.WParam == session.Form.Handle).LParam.ToInt32());
                session.ClientPosts(Win32.SWI_GETDIGITALIN, 0, 0);
                Assert.Equal(0x11, client.Take(Win32.SWI_GETDIGITALIN).Single(m => m.WParam == session.Form.Handle).LParam.ToInt32());
                session.ClientPosts(Win32.SWI_GETDIGITALOUT, 0, 0);
                Assert.Equal(0x22, client.Take(Win32.SWI_GETDIGITALOUT).Single(m => m.WParam == session.Form.Handle).LParam.ToInt32());

                // With logging on, the line count shows whether a key was handled: it stays the
                // same while the backlight is off and grows by one once it is on again.
                session.SetLog(true);
                session.ClientPosts(Win32.SWI_BACKLIGHT_OFF, 0, 0);
                int lines = session.ListLines().Length;
                session.BoardSends("KD23");
                Assert.Equal(lines, session.ListLines().Length);
                session.ClientPosts(Win32.SWI_BACKLIGHT_ON, 0, 0);
                session.BoardSends("KD23");
                Assert.Equal(lines + 1, session.ListLines().Length);

                // After disconnecting, keys stop reaching the client and the label falls back to
                // "0".
                session.ClientPosts(Win32.SWI_DISCONNECT, 0, 0);
                client.Received.Clear();
                session.BoardSends("KD23");
                Assert.Empty(client.Take(Win32.WM_KEYDOWN));
                Assert.Equal("0", session.Get<Label>("LabelClientHWnd").Text);

                session.ClientPosts(Win32.SWI_SHUTDOWN, 0, 0);
                Assert.True(session.Form.IsDisposed || !session.Form.Visible);
            }
        }
    }
}
