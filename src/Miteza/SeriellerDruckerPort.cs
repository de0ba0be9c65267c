/*
 * Drives a printer serial port. InitDruckerPort builds the SerialPort from IniConfig settings and
 * hooks its events, OpenDruckerPort opens it, and WriteString sends text byte by byte. Sending
 * clears the shared t_ready flag in the static mySerDatDruckerPort record, and the DataReceived
 * handler sets it again when the first byte of a reply has bits 0x06 clear. Port operations
 * swallow their exceptions, so callers learn about failures only through IsOpen. InitDruckerPort
 * must run before the port members are used, because the port object does not exist until then.
 */
using System;
using System.IO.Ports;
using System.Threading;
using System.Windows.Forms;

using Microsoft.WindowsCE.Forms;

using InTheHand.Net.Sockets;
using System.Net.Sockets;
using InTheHand.Net;
using InTheHand.Net.Bluetooth;

namespace Miteza 
{
    public class SeriellerDruckerPort : IDisposable 
    {
        bool disposed = false;
        /// <summary>
        /// Static, so every instance shares the same receive and transmit buffers and ready flags;
        /// each constructor call gives them new arrays and resets the flags.
        /// </summary>
        private static SerDatDruckerPort mySerDatDruckerPort;
        public MainForm myMainForm;
        public PrueflingsAuswahl myPrueflingsAuswahlForm;
        public AutoForm myAutoForm;
        public SetupForm mySetupForm;

        System.IO.Ports.SerialPort SerDruckerPort;
        /// <summary>
        /// Created with every instance, on the fixed name "COM7:" and with the configured Bluetooth
        /// device settings.
        /// </summary>
        BluetoothPort myBluetoothPort = new BluetoothPort("COM7:", IniConfig.BTDeviceAdresseDruckerPort, IniConfig.BTDevicePinCodeDruckerPort);


        /// <summary>
        /// Sets up 512-byte buffers and starts in the sendable state (t_ready true, r_ready false);
        /// the serial port itself is created only by InitDruckerPort.
        /// </summary>
        public SeriellerDruckerPort()
        {
            Program.frmSplash.IncProgressBar();

            mySerDatDruckerPort.r_buf = new byte[512];
            mySerDatDruckerPort.t_buf = new byte[512];
            mySerDatDruckerPort.t_ready = true;
            mySerDatDruckerPort.r_ready = false;
        }

        /// <summary>
        /// The disposed flag makes whichever of the finalizer or an explicit Dispose comes second
        /// do nothing.
        /// </summary>
        ~SeriellerDruckerPort()
        {
            this.Dispose();
        }

        public void Dispose()
        {
            if (!this.disposed)
            {
                // Close on a SerialPort also releases it, so both branches free the port before
                // the extra Dispose; nulling the field keeps later calls from touching it.
                if (SerDruckerPort != null)
                {
                    if (SerDruckerPort.IsOpen)
                        SerDruckerPort.Close();
                    else
                        SerDruckerPort.Dispose();

                    SerDruckerPort.Dispose();
                    SerDruckerPort = null;
                }
                this.disposed = true;
            }
        }

        /// <summary>
        /// Throws NullReferenceException until InitDruckerPort has created the port, and again
        /// after Dispose has nulled it.
        /// </summary>
        public bool IsOpen              // Public BOOL
        {
            get
            {
                return SerDruckerPort.IsOpen;
            }
        }
        public string PortName          // Public string
        {
            get
            {
                return SerDruckerPort.PortName;
            }
            set
            {
                SerDruckerPort.PortName = value;
            }
        }

        void OnSerialDataReceived(object sender, SerialDataReceivedEventArgs e)
        {
            try
            {
                // Reads at most 512 bytes: with 600 bytes waiting, 512 land in r_buf and
                // DiscardInBuffer below drops the other 88.
                int len = Math.Min(SerDruckerPort.BytesToRead, mySerDatDruckerPort.r_buf.Length);
                for(int i = 0; i < len; i++)
                {
                    mySerDatDruckerPort.r_buf[i] = (byte)SerDruckerPort.ReadByte();
                }
                // Zero-fills the tail so bytes from a longer earlier reply do not linger; with
                // nothing to read, len is 0, the whole buffer is cleared and the 0x06 test below
                // passes.
                for (int i = len; i < mySerDatDruckerPort.r_buf.Length; i++)
                {
                    mySerDatDruckerPort.r_buf[i] = 0;
                }
                SerDruckerPort.DiscardInBuffer();
                string massage = MainForm.ByteArrayToString(mySerDatDruckerPort.r_buf, mySerDatDruckerPort.r_buf.Length);
                // Marks the port ready to send when bits 0x02 and 0x04 of the first byte are both
                // clear: a first byte of 0x10 sets t_ready, 0x04 or 0x06 leaves it unchanged.
                if ((mySerDatDruckerPort.r_buf[0] & 0x06) == 0)
                {
                    mySerDatDruckerPort.t_ready = true;
                }
            }
            catch (System.Exception)
            {
            }
        }

        void OnSerialPinChanged(object sender, SerialPinChangedEventArgs e)
        {
            try
            {
                SerialPinChange SerialPinChangeEvent = e.EventType;
                switch (SerialPinChangeEvent)
                {
                    case SerialPinChange.CtsChanged:
                    case SerialPinChange.DsrChanged:
                    case SerialPinChange.CDChanged:
                    case SerialPinChange.Break:
                        break;
                }
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Whatever the error type, pending input is discarded so the next DataReceived starts on
        /// fresh bytes.
        /// </summary>
        void OnSerialErrorReceived(object sender, SerialErrorReceivedEventArgs e)
        {
            try
            {
                SerialError SerialErrorReceived = e.EventType;
                switch (SerialErrorReceived)
                {
                    case SerialError.RXOver:
                    case SerialError.Overrun:
                    case SerialError.RXParity:
                    case SerialError.Frame:
                        break;
                }
                SerDruckerPort.DiscardInBuffer();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Sends only when the port is open; a missing port, a closed port or a write failure all
        /// end silently with nothing sent.
        /// </summary>
        public void WriteString(string text)
        {
            try
            {
                if (SerDruckerPort.IsOpen)
                {
                    byte[] buffer = new byte[text.Length];
                    // Keeps only the low byte of each char: 'A' (0x41) goes out as 0x41, while a
                    // char such as U+20AC goes out as 0xAC.
                    for (int i = 0; i < text.Length; i++)
                    {
                        buffer[i] = (byte)text[i];
                    }
                    // Cleared before writing so that only a reply seen by OnSerialDataReceived
                    // reports the port ready again; nothing in this method waits for that.
                    mySerDatDruckerPort.t_ready = false;
                    SerDruckerPort.Write(buffer, 0, text.Length);
                    // The 100 ms pause follows every write and blocks the calling thread before
                    // the watchdog is refreshed.
                    Thread.Sleep(100);
                    MainForm.RefreshWatchDog();
                }
            }
            catch (System.Exception)
            {
            }
        }

        private void SerDruckerParse(string massage)
        {

        }

        /// <summary>
        /// Does nothing before InitDruckerPort; an open failure such as a busy port is swallowed,
        /// so check IsOpen afterwards.
        /// </summary>
        public void OpenDruckerPort()
        {
            try
            {
                if(SerDruckerPort != null)
                    SerDruckerPort.Open();
            }
            catch (System.Exception)
            {
            }
        }
        public void CloseDruckerPort()
        {
            try
            {
                if (SerDruckerPort != null)
                    SerDruckerPort.Close();
            }
            catch (System.Exception)
            {
            }
        }
        /// <summary>
        /// An empty name falls back to the configured port name, and a different name is written
        /// back to IniConfig so it becomes the configured one. The port is created closed;
        /// OpenDruckerPort opens it.
        /// </summary>
        public void InitDruckerPort(string port_name)
        {
            try
            {
                if (port_name == "")
                    port_name = IniConfig.PortNameDruckerPort;

                SerDruckerPort = new System.IO.Ports.SerialPort(port_name, IniConfig.BaudrateDruckerPort, IniConfig.ParityDruckerPort, IniConfig.DatenBitsDruckerPort, IniConfig.StopBitsDruckerPort);

                SerDruckerPort.DataReceived += new SerialDataReceivedEventHandler(OnSerialDataReceived);
                SerDruckerPort.PinChanged += new SerialPinChangedEventHandler(OnSerialPinChanged);
                SerDruckerPort.ErrorReceived += new SerialErrorReceivedEventHandler(OnSerialErrorReceived);

                if (port_name != IniConfig.PortNameDruckerPort)
                    IniConfig.PortNameDruckerPort = port_name;
            }
            catch (System.Exception)
            {
                // If the port object was created before the failure, it is closed again.
                if (SerDruckerPort != null)
                    SerDruckerPort.Close();
            }
        }
        /// <summary>
        /// Closes and releases the port; any failure, including a port that was never created, is
        /// ignored.
        /// </summary>
        public void ClearDruckerPort()
        {
            try
            {
                SerDruckerPort.Close();
                SerDruckerPort.Dispose();
            }
            catch (System.Exception)
            {
            }
        }
    }
}
