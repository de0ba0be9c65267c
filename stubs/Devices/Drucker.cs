// Stand-in for the printer on COM2 (wired) or COM7 (Bluetooth) (not the real device): decodes the ESC/GS commands
// that Miteza's DruckerAP1300 sends, renders the printed text (tab stops, umlauts from the printer's code page,
// barcodes as "[Barcode ...]") line by line into a text file, and answers the status request GS ENQ with 0x00 (ready).
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace Devices
{
    public class Drucker
    {
        Anschluss com;
        string datei;
        List<byte> rest = new List<byte>();
        StringBuilder zeile = new StringBuilder();
        List<int> tabs = new List<int>();
        const string Codepage = "\x8E\u00C4\x84\u00E4\x99\u00D6\x94\u00F6\x9A\u00DC\x81\u00FC\xE1\u00DF\xEA\u03A9";

        public Drucker(Anschluss com, string datei)
        {
            this.com = com;
            this.datei = datei;
            com.Empfang = Empfange;
        }

        void Empfange(byte[] d)
        {
            lock (this)
            {
                rest.AddRange(d);
                int i = 0, n;
                while (i < rest.Count && (n = Befehl(i)) > 0) i += n;
                rest.RemoveRange(0, i);
            }
        }

        /// <summary>Handles the command or character at i; returns the bytes used, 0 while incomplete.</summary>
        int Befehl(int i)
        {
            byte b = rest[i];
            int frei = rest.Count - i;
            if (b == 0x1B || b == 0x1D)
            {
                if (frei < 2) return 0;
                char c = (char)rest[i + 1];
                if (b == 0x1D && c == '\x05') { com.Sende(new byte[] { 0 }); return 2; }
                if (b == 0x1B && c == '@') { tabs.Clear(); return 2; }
                if (c == 'D' || c == 'k')
                {
                    // ESC D n1 .. NUL: tab stops; GS k m data NUL: barcode
                    int start = i + (c == 'k' ? 3 : 2);
                    int ende = rest.IndexOf(0, Math.Min(start, rest.Count));
                    if (ende < 0) return 0;
                    List<byte> teil = rest.GetRange(start, ende - start);
                    if (c == 'D') tabs = teil.ConvertAll(x => (int)x);
                    else { zeile.Append("[Barcode " + Encoding.ASCII.GetString(teil.ToArray()) + "]"); Zeile(); }
                    return ende - i + 1;
                }
                if (c == 'X')
                {
                    // ESC X 4 "9600,N,8,1": serial settings; ESC X n a b: other settings
                    if (frei < 3) return 0;
                    if (rest[i + 2] != 4) return frei < 5 ? 0 : 5;
                    int j = i + 3;
                    while (j < rest.Count && "0123456789,NEO".IndexOf((char)rest[j]) >= 0) j++;
                    return j - i;
                }
                // ESC ! n, ESC - n, GS h n, GS w n, GS H n
                return frei < 3 ? 0 : 3;
            }
            if (b == 0x09)
            {
                int tab = tabs.Find(t => t > zeile.Length);
                if (tab > 0) zeile.Append(' ', tab - zeile.Length);
            }
            else if (b == 0x0A) Zeile();
            else if (b >= 0x20)
            {
                int k = Codepage.IndexOf((char)b);
                zeile.Append(k >= 0 && k % 2 == 0 ? Codepage[k + 1] : (char)b);
            }
            return 1;
        }

        void Zeile()
        {
            File.AppendAllText(datei, zeile + "\n", new UTF8Encoding(false));
            zeile.Clear();
        }
    }
}
