// Device stand-ins for Miteza (not the real devices): one small program that plays the measuring unit (COM3),
// the RFID reader (COM8), the barcode scanner / PC link and the wired printer (COM2) and the Bluetooth printer (COM7).
// Each COMx is a TCP listener on 127.0.0.1 as stubs/SerialPort/SerialPort.cs describes (port MITEZA_COM<n>, else 50000+n).
// Start: mono Devices.exe [appliance file, default Pruefling.txt beside the exe] [print file, default Ausdruck.txt]
// Commands on stdin: "scan <ident>", "tag <uid>", "notag", "stumm" (reader stops answering), "laut".
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace Devices
{
    /// <summary>One serial port end on the device side: serves one connection at a time.</summary>
    public class Anschluss
    {
        TcpListener listener;
        volatile NetworkStream stream;
        public Action<byte[]> Empfang = d => { };

        public Anschluss(int com)
        {
            string p = Environment.GetEnvironmentVariable("MITEZA_COM" + com);
            listener = new TcpListener(IPAddress.Loopback, p != null ? int.Parse(p) : 50000 + com);
            listener.Start();
            new Thread(Bedienen) { IsBackground = true }.Start();
        }

        void Bedienen()
        {
            byte[] buf = new byte[4096];
            while (true)
            {
                TcpClient client;
                try { client = listener.AcceptTcpClient(); } catch (Exception) { return; }
                stream = client.GetStream();
                try
                {
                    int n;
                    while ((n = stream.Read(buf, 0, buf.Length)) > 0)
                    {
                        byte[] d = new byte[n];
                        Array.Copy(buf, d, n);
                        Empfang(d);
                    }
                }
                catch (Exception) { }
                stream = null;
                client.Close();
            }
        }

        public void Sende(byte[] d)
        {
            NetworkStream s = stream;
            try { if (s != null) lock (this) s.Write(d, 0, d.Length); } catch (Exception) { }
        }

        public void Sende(string text)
        {
            byte[] d = new byte[text.Length];
            for (int i = 0; i < d.Length; i++) d[i] = (byte)text[i];
            Sende(d);
        }

        public void Stop() { listener.Stop(); }
    }

    public static class Programm
    {
        public static void Main(string[] args)
        {
            string pruefling = args.Length > 0 ? args[0] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Pruefling.txt");
            string ausdruck = args.Length > 1 ? args[1] : "Ausdruck.txt";
            new Messgeraet(new Anschluss(3), pruefling);
            RfidLeser rfid = new RfidLeser(new Anschluss(8));
            Anschluss com2 = new Anschluss(2);
            new Drucker(com2, ausdruck);
            new Drucker(new Anschluss(7), ausdruck);
            Scanner scanner = new Scanner(com2);
            Console.WriteLine("Geraete bereit: COM2 COM3 COM7 COM8; Druck nach " + Path.GetFullPath(ausdruck));
            string zeile;
            while ((zeile = Console.ReadLine()) != null)
            {
                string[] w = zeile.Trim().Split(new[] { ' ' }, 2);
                string arg = w.Length > 1 ? w[1].Trim() : "";
                switch (w[0])
                {
                    case "scan": scanner.Scanne(arg); break;
                    case "tag": rfid.Zeige(arg); break;
                    case "notag": rfid.Entferne(); break;
                    case "stumm": rfid.Stumm = true; break;
                    case "laut": rfid.Stumm = false; break;
                    case "": break;
                    default: Console.WriteLine("? scan <ident> | tag <uid> | notag | stumm | laut"); break;
                }
            }
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
