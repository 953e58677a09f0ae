/*
 * Checks start-up and the port controls on the form: which port is chosen by default, what is
 * logged when it cannot be opened, and that the private messages are registered. Opening a typed
 * port sends the version query. Closing and reopening quickly must leave exactly one live reader
 * thread. The drop-down rebuilds its list from the system's ports, Enter on the command line sends
 * the typed text, and Quit closes both the port and the window.
 */
using System;
using System.IO;
using System.IO.Ports;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;

namespace ScanKeys.Tests {
    public class ProgramTests {
        [Fact]
        public void StartPrefersCom2AndSaysWhenThePortCannotOpen() {
            using (var session = new ScanKeysSession()) {
                // COM2 is chosen only when the system lists any ports at all. With no board behind
                // it, opening fails, and the log shows the failure before the start-up line.
                Assert.Equal(SerialPort.GetPortNames().Length > 0 ? "COM2" : "", session.Get<ComboBox>("cbPortSelect").Text);
                Assert.Equal(new[] { "Open: Port unavailable.", "FrontPanel server started..." }, session.ListLines());
                Assert.Equal("Open", session.Get<Button>("btnCommOpenClose").Text);
                // Registration has happened by the time the form is shown: the ids are nonzero and
                // distinct.
                Assert.NotEqual(0u, Win32.SWI_IDENT);
                Assert.NotEqual(Win32.SWI_IDENT, Win32.SWI_BACKLIGHT_OFF);
            }
        }

        [Fact]
        public void ATypedPortOpensSendsTheVersionQueryAndCloses() {
            using (var session = new ScanKeysSession()) {
                // Any path can be typed into the box, not just COM names. Opening it sends
                // "\rV\r\r" to the board.
                session.Get<ComboBox>("cbPortSelect").Text = ScanKeysSession.PanelPort;
                ScanKeysSession.Click(session.Get<Button>("btnCommOpenClose"));
                ScanKeysSession.Pump(300);
                Assert.True(KeyScannerUI.FrontPanel.ComPort.IsOpen);
                Assert.Equal("Close", session.Get<Button>("btnCommOpenClose").Text);
                Assert.Equal("\rV\r\r", session.TakeReceived());

                ScanKeysSession.Click(session.Get<Button>("btnCommOpenClose"));
                ScanKeysSession.Pump(300);
                Assert.False(KeyScannerUI.FrontPanel.ComPort.IsOpen);
                Assert.Equal("Open", session.Get<Button>("btnCommOpenClose").Text);

                // Closed and opened again at once: the reader still in its read ends, one is left.
                ScanKeysSession.Click(session.Get<Button>("btnCommOpenClose"));
                ScanKeysSession.Pump(300);
                // readThread is a private static field, so it is read by reflection and outlives
                // any single form. The old reader is captured, then the port is closed and
                // reopened with no pumping in between. After that, the old thread must have ended
                // and its replacement must be running.
                var readThread = typeof(KeyScannerUI).GetField("readThread", BindingFlags.NonPublic | BindingFlags.Static);
                var oldReader = (Thread)readThread.GetValue(null);
                ScanKeysSession.Click(session.Get<Button>("btnCommOpenClose"));
                ScanKeysSession.Click(session.Get<Button>("btnCommOpenClose"));
                ScanKeysSession.Pump(1000);
                Assert.False(oldReader.IsAlive);
                Assert.True(((Thread)readThread.GetValue(null)).IsAlive);
            }
        }

        [Fact]
        public void TheDropDownListsThePortsTheSystemHas() {
            using (var session = new ScanKeysSession()) {
                var box = session.Get<ComboBox>("cbPortSelect");
                // The stale entry shows that dropping the list down replaces the items with
                // GetPortNames rather than adding to them.
                box.Items.Add("stale");
                box.DroppedDown = true;
                ScanKeysSession.Pump(100);
                box.DroppedDown = false;
                Assert.Equal(SerialPort.GetPortNames(), box.Items.Cast<string>().ToArray());
            }
        }

        [Fact]
        public void TheCommandLineSendsTheTypedTextOnEnter() {
            using (var session = new ScanKeysSession()) {
                session.OpenPanelPort();
                var line = session.Get<TextBox>("tbCommandLine");
                line.Text = "V";
                // OnKeyPress is protected, so it is invoked by reflection with a carriage return
                // to simulate Enter. The typed text goes out with a trailing CR and the box is
                // cleared.
                typeof(Control).GetMethod("OnKeyPress", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance)
                    .Invoke(line, new object[] { new KeyPressEventArgs('\r') });
                ScanKeysSession.Pump(200);
                Assert.Equal("V\r", session.TakeReceived());
                Assert.Equal("", line.Text);
            }
        }

        [Fact]
        public void QuitClosesThePortAndTheWindow() {
            using (var session = new ScanKeysSession()) {
                session.OpenPanelPort();
                // Quit must close the serial port as well as the window.
                ScanKeysSession.Click(session.Get<Button>("QuitButton"));
                ScanKeysSession.Pump(100);
                Assert.True(session.Form.IsDisposed || !session.Form.Visible);
                Assert.False(KeyScannerUI.FrontPanel.ComPort.IsOpen);
            }
        }
    }
}
