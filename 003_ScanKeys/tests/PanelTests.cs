/*
 * Drives the panel side by writing board lines to the pseudo-terminal and checking where each one
 * lands: the client's key messages, the beep sent back, the form's boxes and the log. The tests
 * also check that the Beep and Log buttons toggle those effects. They cover the return codes of
 * ProcessPanelMessages for well-formed, malformed and status lines, and what an init notice does
 * to the static key state. That key state and the error count are static, so they carry over
 * between sessions unless a test resets them.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using FrontPanelInterface;
using Xunit;

namespace ScanKeys.Tests {
    public class PanelTests {
        [Fact]
        public void PanelLinesReachTheClientAndTheBoxes() {
            using (var session = new ScanKeysSession()) {
                session.OpenPanelPort();
                session.ConnectClient();
                session.SetBeep(true);
                session.SetLog(true);

                // A key-down line posts WM_KEYDOWN with the key's code, beeps and fills KeyBox. It
                // also logs the raw line followed by the code as four hex digits: KD23 gives 0x37,
                // logged as "KD23 0037".
                session.BoardSends("KD23");
                var down = session.Client.Take(Win32.WM_KEYDOWN).Single();
                Assert.Equal(0x37, down.WParam.ToInt32());
                Assert.Equal("B\r", session.TakeReceived());
                Assert.Equal("P D 23", session.Get<Label>("KeyBox").Text);
                Assert.Equal("KD23 0037", session.ListLines().Last());

                // Key-up posts the same code as WM_KEYUP but does not beep.
                session.BoardSends("KU23");
                Assert.Equal(0x37, session.Client.Take(Win32.WM_KEYUP).Single().WParam.ToInt32());
                Assert.Equal("", session.TakeReceived());

                // Each key number has its own code: 30 gives 0x14D, which follows no fixed offset
                // from the code for 23.
                session.BoardSends("KD30");
                Assert.Equal(0x14D, session.Client.Take(Win32.WM_KEYDOWN).Single().WParam.ToInt32());

                // DI, DO and L reports also arrive as WM_KEYDOWN, with a fixed wParam for each
                // kind (0x449, 0x44F, 0x44C) and the parsed hex value in lParam. The boxes show
                // the hex text exactly as the board sent it.
                session.BoardSends("DI A5");
                var din = session.Client.Take(Win32.WM_KEYDOWN).Single();
                Assert.Equal(new[] { 0x449, 0xA5 }, new[] { din.WParam.ToInt32(), din.LParam.ToInt32() });
                session.BoardSends("DO 3C");
                var dout = session.Client.Take(Win32.WM_KEYDOWN).Single();
                Assert.Equal(new[] { 0x44F, 0x3C }, new[] { dout.WParam.ToInt32(), dout.LParam.ToInt32() });
                session.BoardSends("L 0000001F");
                var led = session.Client.Take(Win32.WM_KEYDOWN).Single();
                Assert.Equal(new[] { 0x44C, 0x1F }, new[] { led.WParam.ToInt32(), led.LParam.ToInt32() });
                Assert.Equal(new[] { "A5", "3C", "0000001F" },
                    new[] { session.Get<Label>("DIBox").Text, session.Get<Label>("DOBox").Text, session.Get<Label>("LEDBox").Text });

                // An unknown letter after K counts one error, and no message is posted.
                session.BoardSends("KX23");
                Assert.Equal("1", session.Get<Label>("lblErrCount").Text);
                Assert.Equal("NO MSG POSTED", session.Get<TextBox>("tbLastMsg").Text);
            }
        }

        /// <summary>
        /// The buttons toggle on each click, so the test first forces a known state. With beep and
        /// log both off, a key line sends nothing and adds no line.
        /// </summary>
        [Fact]
        public void BeepAndLogButtonsSwitchBeepsAndTheLog() {
            using (var session = new ScanKeysSession()) {
                session.OpenPanelPort();
                session.SetBeep(true);
                session.SetLog(false);
                ScanKeysSession.Click(session.Get<Button>("btnBeepEnable"));
                Assert.Equal("Beep OFF", session.Get<Button>("btnBeepEnable").Text);
                int lines = session.ListLines().Length;
                session.BoardSends("KD23");
                Assert.Equal("", session.TakeReceived());
                Assert.Equal(lines, session.ListLines().Length);

                ScanKeysSession.Click(session.Get<Button>("btnBeepEnable"));
                ScanKeysSession.Click(session.Get<Button>("btnLogEnable"));
                Assert.Equal("Log ON", session.Get<Button>("btnLogEnable").Text);
                session.BoardSends("KD23");
                Assert.Equal("B\r", session.TakeReceived());
                Assert.Equal("KD23 0037", session.ListLines().Last());
            }
        }

        [Fact]
        public void MalformedLinesAreErrorsAndOtherLinesAreNot() {
            using (var session = new ScanKeysSession()) {
                session.OpenPanelPort();
                var panel = KeyScannerUI.FrontPanel;
                // The test expects 0 for each malformed line: empty, a key number that is too
                // short or has a hex letter, a key number of 83, a wrong kind letter, a value of
                // the wrong length, a missing space, or a digit above F.
                Assert.Equal(0, panel.ProcessPanelMessages(""));
                Assert.Equal(0, panel.ProcessPanelMessages("KD2"));
                Assert.Equal(0, panel.ProcessPanelMessages("KX23"));
                Assert.Equal(0, panel.ProcessPanelMessages("KD83"));
                Assert.Equal(0, panel.ProcessPanelMessages("KD2A"));
                Assert.Equal(0, panel.ProcessPanelMessages("DI A"));
                Assert.Equal(0, panel.ProcessPanelMessages("DX A5"));
                Assert.Equal(0, panel.ProcessPanelMessages("DI-A5"));
                Assert.Equal(0, panel.ProcessPanelMessages("DI G5"));
                Assert.Equal(0, panel.ProcessPanelMessages("L 0000001"));
                Assert.Equal(0, panel.ProcessPanelMessages("L 0000001G"));
                Assert.Equal(0, panel.ProcessPanelMessages("L-0000001F"));
                // Lines that are not key or value reports give other codes: "X" gives 7, and a
                // line starting with a colon gives 8. The exceptions are init notices: "!" gives 0
                // and "." gives 1.
                Assert.Equal(7, panel.ProcessPanelMessages("X"));
                Assert.Equal(8, panel.ProcessPanelMessages(": Ready"));
                Assert.Equal(8, panel.ProcessPanelMessages(":"));
                Assert.Equal(0, panel.ProcessPanelMessages(": Init called!"));

                // ErrorCount is static, so it is zeroed here. Of the five lines, the test expects
                // only KX23 and DI G5 to be counted; the line with a leading newline, X and ":
                // Ready" are not errors.
                KeyScannerUI.ErrorCount = 0;
                foreach (string line in new[] { "\nKD23", "KX23", "X", ": Ready", "DI G5" })
                    session.Form.ProcessSerialPortInput(line);
                Assert.Equal(2, KeyScannerUI.ErrorCount);
            }
        }

        [Fact]
        public void InitCalledResetsTheKeyState() {
            using (var session = new ScanKeysSession()) {
                session.OpenPanelPort();
                var panel = KeyScannerUI.FrontPanel;
                // A key line sets the panel letter in the static KeyState. The "." init notice
                // then clears it to '\0', clears UpDown and sets the last message to a single
                // space.
                Assert.Equal(1, panel.ProcessPanelMessages("KU23"));
                Assert.Equal('P', CFrontPanel.KeyState.Panel);
                Assert.Equal(1, panel.ProcessPanelMessages(": Init called."));
                Assert.Equal('\0', CFrontPanel.KeyState.Panel);
                Assert.False(CFrontPanel.KeyState.UpDown);
                Assert.Equal(" ", CFrontPanel.LastPanelMessage.str);
            }
        }
    }
}
