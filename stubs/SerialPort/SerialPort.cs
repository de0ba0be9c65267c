// Stand-in for System.IO.Ports.SerialPort (System.dll), compiled into Miteza so that it replaces
// Mono's class (warning CS0436 is expected): Mono's port never raises DataReceived and cannot open a pty.
// Only the members that Miteza's port classes call.
//
// Mapping: COM<n> is a TCP connection to 127.0.0.1:<port>,
// <port> = environment variable MITEZA_COM<n> if set, else 50000 + n (COM3 -> 50003, COM8 -> 50008).
// The program is the client; the device stand-in listens. Bytes go raw both ways; baud rate, parity,
// data and stop bits are kept but not used. Open() waits up to 300 ms for the device and succeeds with nothing listening (a cable
// without a device): the port retries every 500 ms and drops bytes written meanwhile. DataReceived is raised on
// a background thread once a burst has arrived (no further byte for 20 ms).
using System.Collections.Generic;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace System.IO.Ports
{
    public class SerialDataReceivedEventArgs : EventArgs
    {
    }

    public delegate void SerialDataReceivedEventHandler(object sender, SerialDataReceivedEventArgs e);

    public class SerialPort : IDisposable
    {
        const int RuheMs = 20;
        const int WiederholMs = 500;

        readonly object sync = new object();
        readonly List<byte> eingang = new List<byte>();
        long empfangen;          // bytes received since Open, counts bursts
        int sitzung;             // each Open starts a new session; old threads end
        bool offen;
        TcpClient client;
        NetworkStream strom;

        public SerialPort(string portName, int baudRate, Parity parity, int dataBits, StopBits stopBits)
        {
            PortName = portName;
            BaudRate = baudRate;
            Parity = parity;
            DataBits = dataBits;
            StopBits = stopBits;
        }

        public string PortName { get; set; }
        public int BaudRate { get; set; }
        public Parity Parity { get; set; }
        public int DataBits { get; set; }
        public StopBits StopBits { get; set; }

        public event SerialDataReceivedEventHandler DataReceived;
#pragma warning disable 67 // a TCP link has no pins and no line errors
        public event SerialPinChangedEventHandler PinChanged;
        public event SerialErrorReceivedEventHandler ErrorReceived;
#pragma warning restore 67

        public bool IsOpen
        {
            get { lock (sync) return offen; }
        }

        public int BytesToRead
        {
            get { lock (sync) { PruefeOffen(); return eingang.Count; } }
        }

        /// <summary>TCP port of 127.0.0.1 that this COM name stands for.</summary>
        public static int TcpPort(string portName)
        {
            string nr = "";
            foreach (char c in portName ?? "")
                if (char.IsDigit(c)) nr += c;
            if (nr == "")
                throw new IOException("Kein COM-Port: " + portName);
            string wert = Environment.GetEnvironmentVariable("MITEZA_COM" + nr);
            return string.IsNullOrEmpty(wert) ? 50000 + int.Parse(nr) : int.Parse(wert);
        }

        public void Open()
        {
            int port = TcpPort(PortName);
            int id;
            lock (sync)
            {
                if (offen)
                    throw new InvalidOperationException("Port ist schon offen: " + PortName);
                offen = true;
                eingang.Clear();
                empfangen = 0;
                id = ++sitzung;
            }
            Thread leser = new Thread(() => Lesen(id, port));
            leser.IsBackground = true;
            leser.Start();
            Thread melder = new Thread(() => Melden(id));
            melder.IsBackground = true;
            melder.Start();
            lock (sync)
            {
                // A device that listens is reached before Open returns, so the first bytes written arrive.
                if (strom == null)
                    Monitor.Wait(sync, 300);
            }
        }

        public void Close()
        {
            lock (sync)
            {
                if (!offen)
                    return;
                offen = false;
                sitzung++;
                eingang.Clear();
                Trennen();
                Monitor.PulseAll(sync);
            }
        }

        public void Dispose()
        {
            Close();
        }

        // Called under sync.
        void Trennen()
        {
            if (client != null)
                client.Close();
            client = null;
            strom = null;
        }

        bool Aktuell(int id)
        {
            return offen && sitzung == id;
        }

        void Lesen(int id, int port)
        {
            byte[] puffer = new byte[4096];
            while (true)
            {
                NetworkStream s;
                lock (sync)
                {
                    if (!Aktuell(id))
                        return;
                    s = strom;
                }
                if (s == null)
                {
                    TcpClient neu = new TcpClient();
                    try
                    {
                        neu.Connect("127.0.0.1", port);
                        neu.NoDelay = true;
                    }
                    catch (SocketException)
                    {
                        neu.Close();
                        Thread.Sleep(WiederholMs);
                        continue;
                    }
                    lock (sync)
                    {
                        if (!Aktuell(id))
                        {
                            neu.Close();
                            return;
                        }
                        client = neu;
                        strom = neu.GetStream();
                        Monitor.PulseAll(sync);
                    }
                    continue;
                }
                int n;
                try
                {
                    n = s.Read(puffer, 0, puffer.Length);
                }
                catch (Exception)
                {
                    n = 0;
                }
                lock (sync)
                {
                    if (!Aktuell(id))
                        return;
                    if (n <= 0)
                    {
                        // The device went away: reconnect when it comes back.
                        Trennen();
                        continue;
                    }
                    for (int i = 0; i < n; i++)
                        eingang.Add(puffer[i]);
                    empfangen += n;
                    Monitor.PulseAll(sync);
                }
            }
        }

        void Melden(int id)
        {
            long gemeldet = 0;
            while (true)
            {
                lock (sync)
                {
                    while (Aktuell(id) && empfangen == gemeldet)
                        Monitor.Wait(sync);
                    // Wait for the end of the burst.
                    long vorher = -1;
                    while (Aktuell(id) && empfangen != vorher)
                    {
                        vorher = empfangen;
                        Monitor.Wait(sync, RuheMs);
                    }
                    if (!Aktuell(id))
                        return;
                    gemeldet = empfangen;
                    // Bytes that the last handler already read count as reported.
                    if (eingang.Count == 0)
                        continue;
                }
                SerialDataReceivedEventHandler h = DataReceived;
                try
                {
                    if (h != null)
                        h(this, new SerialDataReceivedEventArgs());
                }
                catch (InvalidOperationException) when (!IsOpen)
                {
                    return;   // the port was closed while the handler waited for bytes
                }
            }
        }

        // Called under sync.
        void PruefeOffen()
        {
            if (!offen)
                throw new InvalidOperationException("Port ist nicht offen: " + PortName);
        }

        // Waits under sync until count bytes are there.
        void WarteAuf(int count)
        {
            PruefeOffen();
            while (eingang.Count < count)
            {
                Monitor.Wait(sync);
                PruefeOffen();
            }
        }

        public int ReadByte()
        {
            lock (sync)
            {
                WarteAuf(1);
                byte b = eingang[0];
                eingang.RemoveAt(0);
                return b;
            }
        }

        /// <summary>Reads up to the next "\n" (ASCII), which is not returned.</summary>
        public string ReadLine()
        {
            lock (sync)
            {
                int ende;
                PruefeOffen();
                while ((ende = eingang.IndexOf((byte)'\n')) < 0)
                    WarteAuf(eingang.Count + 1);
                string zeile = Encoding.ASCII.GetString(eingang.GetRange(0, ende).ToArray());
                eingang.RemoveRange(0, ende + 1);
                return zeile;
            }
        }

        public void DiscardInBuffer()
        {
            lock (sync)
            {
                PruefeOffen();
                eingang.Clear();
            }
        }

        // Writes go straight to the socket; nothing waits in an output buffer.
        public void DiscardOutBuffer()
        {
            lock (sync) PruefeOffen();
        }

        public void Write(byte[] buffer, int offset, int count)
        {
            NetworkStream s;
            lock (sync)
            {
                PruefeOffen();
                s = strom;
            }
            if (s == null)
                return;   // no device on the line: the bytes are lost
            try
            {
                s.Write(buffer, offset, count);
            }
            catch (Exception)
            {
                lock (sync)
                    if (strom == s)
                        Trennen();
            }
        }

        public void Write(string text)
        {
            byte[] b = Encoding.ASCII.GetBytes(text);
            Write(b, 0, b.Length);
        }

        public void WriteLine(string text)
        {
            Write(text + "\n");
        }
    }
}
