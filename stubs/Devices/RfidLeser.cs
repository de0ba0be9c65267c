// Stand-in for the RFID reader on COM8 (not the real device): frames 'S' LL DATA CR BCC CSB (LL = data length,
// BCC = XOR and CSB = byte sum of all before, each two hex digits). Commands V0 (version), P0 (set parameter),
// F0 (get parameter), O01 (LED/beeper), N0 (reset), H0 (alive), M01 (scan UID), X01 (read), W01 (write).
// Each tag UID has its own memory of 8-byte pages, kept while the program runs. Presenting a tag ("tag <uid>")
// sends an unsolicited R frame: the data from the start page/length parameters 0x21/0x22 when parameter 0x1C
// is 0x20, else the UID. "stumm" makes the reader stop answering.
using System;
using System.Collections.Generic;
using System.Text;

namespace Devices
{
    public class RfidLeser
    {
        Anschluss com;
        StringBuilder rx = new StringBuilder();
        Dictionary<string, byte[]> tags = new Dictionary<string, byte[]>();
        byte[] param = new byte[256];
        volatile string uid;
        public volatile bool Stumm;

        public RfidLeser(Anschluss com)
        {
            this.com = com;
            com.Empfang = Empfange;
        }

        static int Hex(string s, int i) { return Convert.ToInt32(s.Substring(i, 2), 16); }

        static string Pruefsumme(string s)
        {
            byte bcc = 0, csb = 0;
            foreach (char c in s) { bcc ^= (byte)c; csb += (byte)c; }
            return bcc.ToString("X2") + csb.ToString("X2");
        }

        void Empfange(byte[] d)
        {
            lock (this)
            {
                foreach (byte b in d) rx.Append((char)b);
                string s = rx.ToString();
                int a;
                while ((a = s.IndexOf('S')) >= 0 && s.Length - a >= 3)
                {
                    int len = Hex(s, a + 1);
                    if (s.Length - a < len + 8) break;
                    string rahmen = s.Substring(a, len + 4);
                    if (Pruefsumme(rahmen) == s.Substring(a + len + 4, 4)) Befehl(rahmen.Substring(3, len));
                    s = s.Substring(a + len + 8);
                }
                rx.Clear().Append(s);
            }
        }

        void Antwort(string data)
        {
            string s = "S" + data.Length.ToString("X2") + data + "\r";
            if (!Stumm) com.Sende(s + Pruefsumme(s));
        }

        void Befehl(string c)
        {
            byte[] mem = uid != null ? tags[uid] : null;
            switch (c.Substring(0, 2))
            {
                case "V0": Antwort("v0" + HexText(Encoding.ASCII.GetBytes("HF40 1.00"), 0, 9)); break;
                case "P0": param[Hex(c, 2)] = (byte)Hex(c, 4); Antwort("p0" + c.Substring(2)); break;
                case "F0": Antwort("f0" + c.Substring(2, 2) + param[Hex(c, 2)].ToString("X2")); break;
                case "O0": Antwort("o0" + c.Substring(2)); break;
                case "N0": param = new byte[256]; Antwort("n0"); break;
                case "H0": Antwort("h0"); break;
                case "M0": Antwort(mem == null ? "m0100" : "m0101" + uid); break;
                case "X0":
                case "W0":
                    int pos = Hex(c, 3) * 8, len = c[0] == 'X' ? Hex(c, 5) : (c.Length - 7) / 2;
                    if (mem == null || pos + len > mem.Length) { Antwort("EF1"); break; }
                    if (c[0] == 'X') { Antwort("x01" + c.Substring(3, 4) + HexText(mem, pos, len)); break; }
                    for (int i = 7; i + 1 < c.Length; i += 2) mem[pos++] = (byte)Hex(c, i);
                    Antwort("w01" + c.Substring(3, 4));
                    break;
                default: Antwort("E01"); break;
            }
        }

        static string HexText(byte[] mem, int pos, int len)
        {
            StringBuilder sb = new StringBuilder();
            for (int i = 0; i < len; i++) sb.Append(mem[pos + i].ToString("X2"));
            return sb.ToString();
        }

        /// <summary>A tag is held to the reader.</summary>
        public void Zeige(string neu)
        {
            lock (this)
            {
                if (!tags.ContainsKey(neu)) tags[neu] = new byte[256 * 8];
                uid = neu;
                if (param[0x1C] == 0x20)
                {
                    string daten = HexText(tags[neu], param[0x21] * 8, Math.Min((int)param[0x22], 100));
                    Antwort("R0101D" + param[0x21].ToString("X2") + daten.Length.ToString("X2") + daten);
                }
                else
                {
                    Antwort("R0101U" + neu);
                }
            }
        }

        public void Entferne() { uid = null; }
    }
}
