/*
 * Wraps front-panel values in structs whose setters raise a public changed flag and whose getters
 * clear it, so any read marks the value as seen. A consumer can test changed and then read to pick
 * up only new data. Because these are structs, the flag lives in whichever copy is written or
 * read.
 */
using System;
using System.IO.Ports;

namespace FrontPanelInterface {
    public struct sKeyState {
        bool m_updown;
        char m_panel;
        int m_val;
        Int16 m_row;
        Int16 m_col;
        public bool changed;
        public bool UpDown {
            get {
                // Reading any one property clears the single shared flag, even if other fields set
                // since the last check have not been read yet.
                changed = false;
                return m_updown;
            }
            set {
                m_updown = value;
                changed = true;
            }
        }
        public char Panel {
            get {
                changed = false;
                return m_panel;
            }
            set {
                m_panel = value;
                changed = true;
            }
        }
        public int val {
            get {
                changed = false;
                return m_val;
            }
            set {
                m_val = value;
                changed = true;
            }
        }
        public Int16 row {
            get {
                changed = false;
                return m_row;
            }
            set {
                m_row = value;
                changed = true;
            }
        }
        public Int16 col {
            get {
                changed = false;
                return m_col;
            }
            set {
                m_col = value;
                changed = true;
            }
        }
    }

    public struct sStringVal {
        string m_str;
        public bool changed;
        public string str {
            get {
                changed = false;
                // An empty stored string is returned as a single space, so a display bound to it
                // never gets an empty text.
                if (m_str.Length > 0) {
                    return (m_str);
                } else {
                    return (" ");
                }
            }
            set {
                m_str = value;
                changed = true;
            }
        }
    }

    public struct sIntVal {
        int m_val;
        public bool changed;
        public int val {
            get {
                changed = false; 
                return m_val;
            }
            set {
                m_val = value;
                changed = true;
            }
        }
    }
}
