/*
 * Runs the key scanner form on an STA thread until it closes.
 */
using System;
using System.Windows.Forms;

namespace ScanKeys {
    static class Program {
        [STAThread]
        static void Main() {
            Application.Run(new KeyScannerUI());
        }
    }
}
