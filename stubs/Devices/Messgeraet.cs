// Stand-in for the measuring unit on COM3 (not the real device). Frames: id, length (2 bytes, high first), payload,
// 16-bit sum of all bytes before (high first). A read is the block id with no payload and is answered with the
// block; a write is id|0x80 with the block, a command id|0x80 with no payload; both are acknowledged by an empty
// frame with the same id. Blocks (layouts of Miteza's Daten.Write*) are kept while the program runs. A test step
// starts when SteuerDat (id 1) is written with mess_status bit 0x01 clear: the block of its test_kenner gets the
// value that the appliance file gives for that kenner ("RSL = 0.12"; "<block>.<float index> = value" sets any
// float), ist_test_zeit counts the seconds and mess_status bit 0x01 is set again after soll_test_zeit.
// The firmware version in the version block (id 16) is the file's "Version = x.yy" at each read, else 1.05.
// Command 125 switches to firmware update: each Intel-HEX line is answered "OK" until the closing record.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;

namespace Devices
{
    public class Messgeraet
    {
        Anschluss com;
        string pruefling;
        List<byte> rx = new List<byte>();
        Dictionary<int, byte[]> bloecke = new Dictionary<int, byte[]>();
        bool flash, misst;
        DateTime start;
        static readonly int[] MwBloecke = { 1, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13 };
        static readonly int[] GwBloecke = { 14, 19, 20, 21, 22, 23, 24, 25, 26 };
        static readonly int[] Laengen = { 1, 30, 3, 40, 4, 64, 5, 32, 6, 44, 7, 40, 8, 56, 9, 28, 10, 40, 11, 28, 12, 28, 13, 20, 16, 36, 47, 156 };
        // test_kenner: block, float index of the value, of its peak, of the limit (-1: none)
        static readonly Dictionary<string, int[]> Schritte = new Dictionary<string, int[]>
        {
            { "RSL", new[] { 3, 2, 3, 4 } }, { "RIso", new[] { 4, 2, 3, 7 } }, { "IPE", new[] { 6, 0, 1, 5 } },
            { "IABL", new[] { 6, 0, 1, 5 } }, { "PABL", new[] { 6, 2, 3, 6 } }, { "IBer", new[] { 7, 0, 1, 5 } },
            { "Funkt", new[] { 8, 6, 7, 9 } }, { "PELV", new[] { 9, 0, 1, 2 } }, { "Kabel", new[] { 10, 1, 2, 5 } },
            { "Durchg", new[] { 11, 2, 2, -1 } },
        };

        public Messgeraet(Anschluss com, string pruefling)
        {
            this.com = com;
            this.pruefling = pruefling;
            for (int i = 0; i < Laengen.Length; i += 2) bloecke[Laengen[i]] = new byte[Laengen[i + 1]];
            Werkseinstellung();
            bloecke[1][23] = 1; bloecke[1][25] = 1; bloecke[1][26] = 1;
            Encoding.ASCII.GetBytes("Messteil").CopyTo(bloecke[16], 0);
            Encoding.ASCII.GetBytes("000001").CopyTo(bloecke[16], 16);
            bloecke[47][0] = 1;
            for (int i = 0; i < 21; i++) SetzeFloat(bloecke[47], 1 + 4 * i, 1f);
            com.Empfang = Empfange;
        }

        /// <summary>Factory limits (active and default set).</summary>
        void Werkseinstellung()
        {
            float[][] gw =
            {
                new float[] { 0.3f, 0.3f, 0.1f, 0.2f, 5f, 1.5f, 0, 0, 0, 0 },
                new float[] { 1f, 0.3f, 2f, 0.25f, 2f, 7f, 70f, 500f, 250f, 500f, 0, 0, 0, 0 },
                new float[] { 3.5f, 0.5f, 1f, 0.5f, 5f, 10f, 5f, 2f, 5f, 0.05f, 0.1f, 0, 0, 0, 0 },
                new float[] { 3.5f, 0.5f, 0.5f, 0.1f, 2.5f, 5f, 0.1f, 0.01f, 0.01f, 0.01f, 0, 0, 0, 0 },
                new float[] { 3.5f, 0.5f, 0.5f, 0, 0, 0, 0 },
                new float[] { 3.5f, 0.5f, 0.5f, 0.1f, 0, 0, 0, 0 },
                new float[] { 25f, 0, 0, 0, 0 },
                new float[] { 0.179f, 5f, 1.5f, 3f, 0, 0, 0, 0 },
            };
            for (int b = 0; b < gw.Length; b++)
            {
                byte[] d = new byte[gw[b].Length * 4];
                for (int i = 0; i < gw[b].Length; i++) SetzeFloat(d, 4 * i, gw[b][i]);
                bloecke[GwBloecke[b + 1]] = d;
            }
            // SysGwDat: test time 5 s, switch-off time 30 s (2-byte fields), then the plug resistance
            bloecke[14] = new byte[24];
            bloecke[14][0] = 5; bloecke[14][2] = 30;
            SetzeFloat(bloecke[14], 4, 5f);
            bloecke[31] = Verbinde(GwBloecke);
        }

        static void SetzeFloat(byte[] d, int i, float v) { BitConverter.GetBytes(v).CopyTo(d, i); }

        byte[] Verbinde(int[] ids)
        {
            List<byte> l = new List<byte>();
            foreach (int id in ids) l.AddRange(bloecke[id]);
            return l.ToArray();
        }

        void Teile(int[] ids, byte[] p)
        {
            int i = 0;
            foreach (int id in ids) { Array.Copy(p, i, bloecke[id], 0, Math.Min(bloecke[id].Length, p.Length - i)); i += bloecke[id].Length; }
        }

        void Empfange(byte[] d)
        {
            lock (this)
            {
                rx.AddRange(d);
                if (flash) { Flash(); return; }
                while (rx.Count >= 3 && rx.Count >= rx[1] * 256 + rx[2] + 5)
                {
                    int len = rx[1] * 256 + rx[2], summe = 0;
                    for (int i = 0; i < len + 3; i++) summe += rx[i];
                    byte[] p = rx.GetRange(3, len).ToArray();
                    int id = rx[0];
                    bool gut = (summe & 0xFFFF) == rx[len + 3] * 256 + rx[len + 4];
                    rx.RemoveRange(0, len + 5);
                    if (!gut) { rx.Clear(); return; }
                    Rahmen(id, (id & 0x80) == 0 ? Lesen(id) : Schreiben(id & 0x7F, p));
                }
            }
        }

        void Rahmen(int id, byte[] p)
        {
            byte[] f = new byte[p.Length + 5];
            f[0] = (byte)id; f[1] = (byte)(p.Length >> 8); f[2] = (byte)p.Length;
            p.CopyTo(f, 3);
            int summe = 0;
            for (int i = 0; i < p.Length + 3; i++) summe += f[i];
            f[p.Length + 3] = (byte)(summe >> 8); f[p.Length + 4] = (byte)summe;
            com.Sende(f);
        }

        byte[] Lesen(int id)
        {
            if (misst)
            {
                byte[] s = bloecke[1];
                double t = (DateTime.Now - start).TotalSeconds;
                int soll = BitConverter.ToUInt16(s, 10);
                BitConverter.GetBytes((ushort)Math.Min(t, soll)).CopyTo(s, 12);
                if (t >= Math.Max(soll, 1)) { misst = false; s[25] |= 1; }
            }
            if (id == 2) return Verbinde(MwBloecke);
            if (id == 15) return Verbinde(GwBloecke);
            if (id == 16)
            {
                string version;
                if (!Datei().TryGetValue("Version", out version)) version = "1.05";
                Array.Clear(bloecke[16], 10, 6);
                Encoding.ASCII.GetBytes(version).CopyTo(bloecke[16], 10);
            }
            return bloecke.ContainsKey(id) ? bloecke[id] : new byte[0];
        }

        byte[] Schreiben(int id, byte[] p)
        {
            if (p.Length == 0) Kommando(id);
            else if (id == 2) Teile(MwBloecke, p);
            else if (id == 15) Teile(GwBloecke, p);
            else bloecke[id] = p;
            if (id == 1 && p.Length >= 30)
            {
                misst = (p[25] & 1) == 0;
                start = DateTime.Now;
                p[12] = p[13] = 0;
                if (misst) Messwerte(Encoding.ASCII.GetString(p, 0, 10).TrimEnd('\0'), p[26], BitConverter.ToSingle(p, 14));
            }
            return new byte[0];
        }

        void Kommando(int k)
        {
            if (k == 0x30) bloecke[1][22] |= 64;                                 // zero calibration done (sys_status)
            else if (k == 0x31) bloecke[1][22] |= 128;                           // probe calibration done
            else if (k == 0x3E) { bloecke[1][29] |= 0x10; bloecke[47][153] |= 1; }  // cable calibration done
            else if (k == 0x7D) flash = true;                                    // firmware update
            else if (k == 0x7E) Werkseinstellung();                              // factory limits
        }

        /// <summary>The lines "key = value" of the appliance file.</summary>
        Dictionary<string, string> Datei()
        {
            Dictionary<string, string> werte = new Dictionary<string, string>();
            if (File.Exists(pruefling))
            {
                foreach (string zeile in File.ReadAllLines(pruefling))
                {
                    string[] kv = zeile.Split('#')[0].Split('=');
                    if (kv.Length == 2) werte[kv[0].Trim()] = kv[1].Trim();
                }
            }
            return werte;
        }

        /// <summary>Puts the appliance's values for this test step into its block.</summary>
        void Messwerte(string kenner, byte riso_status, float grenzwert)
        {
            Dictionary<string, float> werte = new Dictionary<string, float>();
            foreach (KeyValuePair<string, string> w in Datei())
                werte[w.Key] = float.Parse(w.Value, CultureInfo.InvariantCulture);
            int[] s;
            if (Schritte.TryGetValue(kenner, out s))
            {
                float v;
                werte.TryGetValue(kenner, out v);
                // insulation steps 1/2/3 (riso_status 1/2/4) keep their own peak and limit
                int stufe = kenner == "RIso" ? (riso_status == 4 ? 2 : riso_status == 2 ? 1 : 0) : 0;
                byte[] b = bloecke[s[0]];
                SetzeFloat(b, 4 * s[1], v);
                SetzeFloat(b, 4 * (s[2] + stufe), v);
                if (s[3] >= 0) SetzeFloat(b, 4 * (s[3] + 2 * stufe), grenzwert);
            }
            foreach (KeyValuePair<string, float> w in werte)
            {
                string[] bi = w.Key.Split('.');
                if (bi.Length == 2) SetzeFloat(bloecke[int.Parse(bi[0])], 4 * int.Parse(bi[1]), w.Value);
            }
        }

        void Flash()
        {
            int n;
            while ((n = rx.IndexOf((byte)'\n')) >= 0)
            {
                string zeile = Encoding.ASCII.GetString(rx.GetRange(0, n).ToArray()).Trim();
                rx.RemoveRange(0, n + 1);
                if (zeile.Length == 0) continue;
                int summe = 0;
                for (int i = 1; i + 1 < zeile.Length; i += 2) summe += Convert.ToInt32(zeile.Substring(i, 2), 16);
                bool gut = zeile[0] == ':' && zeile.Length % 2 == 1 && (summe & 0xFF) == 0;
                com.Sende(gut ? "OK" : "ER");
                if (zeile == ":00000004FC") flash = false;
            }
        }
    }
}
