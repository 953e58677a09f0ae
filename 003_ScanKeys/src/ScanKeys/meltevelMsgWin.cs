/*
 * Receives window messages and passes each one to the owning form's CheckPrivateMessages before
 * default handling, so the form can act on private messages.
 */
using Microsoft.WindowsCE.Forms;
using System.Windows.Forms;
using Message = Microsoft.WindowsCE.Forms.Message;

namespace ScanKeys {
    public class meltevelMsgWin : MessageWindow {
        KeyScannerUI HookedForm;

        public meltevelMsgWin(KeyScannerUI hform) {
            HookedForm = hform;
        }

        protected override void WndProc(ref Message m) {
            HookedForm.CheckPrivateMessages(ref m);
            base.WndProc(ref m);
        }
    }
}
