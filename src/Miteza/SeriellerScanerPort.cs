/*
 * Wraps a serial port whose settings come from IniConfig and passes each received line to one of
 * the forms. The constructor creates the port and attaches the receive handler but does not open
 * it, so OpenScanerPort or InitScanerPort must run before any data arrives. Each received line
 * loses its first and last character and goes to the first form reference that is not null,
 * checked in a fixed order. Every port operation drops its exceptions, so callers never see a
 * failure.
 */
using System;
using System.IO.Ports;

namespace Miteza
{
    /// <summary>
    /// Barcode scanner on COM2: receives ident numbers as text lines and hands them to the first
    /// open form that is set, on that form's UI thread (same line format as SeriellerPcPort).
    /// </summary>
    public class SeriellerScanerPort : IDisposable
    {
        bool disposed = false;
        /// <summary>
        /// Matches the one-string signature of each form's SetIdentNr, so the handler can wrap that
        /// method for Invoke.
        /// </summary>
        delegate void ControlUpdater(string text);
        System.IO.Ports.SerialPort SerScanerPort;
        public MainForm myMainForm;
        public PrueflingsAuswahl myPrueflingsAuswahlForm;
        public AutoForm myAutoForm;
        /// <summary>
        /// SetupForm sets this reference in Load and Activated and clears it in Deactivate; while
        /// it is null, that form receives no scans.
        /// </summary>
        public SetupForm mySetupForm;

        public SeriellerScanerPort()
        {
            try
            {
                // If anything here throws, the exception is dropped and SerScanerPort stays null,
                // so later Open, Close and Init calls fail inside their own catch blocks.
                Program.frmSplash.IncProgressBar();
                SerScanerPort = new System.IO.Ports.SerialPort(Konstanten.ConstScanerPort.PORT_NAME, IniConfig.BaudrateScanerPort, IniConfig.ParityScanerPort, IniConfig.DatenBitsScanerPort, IniConfig.StopBitsScanerPort);
                SerScanerPort.DataReceived += new SerialDataReceivedEventHandler(OnSerialDataReceived);
            }
            catch (System.Exception)
            {
            }
        }

        ~SeriellerScanerPort()
        {
            this.Dispose();
        }

        public void Dispose()
        {
            // The flag makes a second call, for example from the finalizer after an explicit
            // Dispose, do nothing.
            if (!this.disposed)
            {
                if (SerScanerPort != null)
                {
                    if (SerScanerPort.IsOpen)
                        SerScanerPort.Close();
                    SerScanerPort.Dispose();
                    SerScanerPort = null;
                }
                this.disposed = true;
            }
        }

        public string PortName
        {
            get { return SerScanerPort.PortName; }
            set { SerScanerPort.PortName = value; }
        }

        void OnSerialDataReceived(object sender, SerialDataReceivedEventArgs e)
        {
            try
            {
                // A line is framed by one character at each end (e.g. STX ... CR); both are removed.
                string PackMsg = SerScanerPort.ReadLine();
                // For example "XAB123Y" becomes "AB123". A line shorter than two characters makes
                // Remove throw, and the catch below drops that scan.
                PackMsg = PackMsg.Remove(0, 1);
                PackMsg = PackMsg.Remove(PackMsg.Length - 1, 1);

                // PrueflingsAuswahl wins over AutoForm, and AutoForm over SetupForm, when more
                // than one reference is set.
                if (myPrueflingsAuswahlForm != null)
                {
                    myPrueflingsAuswahlForm.Invoke(new ControlUpdater(myPrueflingsAuswahlForm.SetIdentNr), new object[] { PackMsg });
                }
                else if (myAutoForm != null)
                {
                    myAutoForm.Invoke(new ControlUpdater(myAutoForm.SetIdentNr), new object[] { PackMsg });
                }
                else if (mySetupForm != null)
                {
                    mySetupForm.Invoke(new ControlUpdater(mySetupForm.SetIdentNr), new object[] { PackMsg });
                }
            }
            catch (System.Exception)
            {
            }
        }

        public void OpenScanerPort()
        {
            try
            {
                SerScanerPort.Open();
            }
            catch (System.Exception)
            {
            }
        }

        public void CloseScanerPort()
        {
            try
            {
                SerScanerPort.Close();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Closes, applies the current IniConfig settings, then reopens.
        /// </summary>
        public void InitScanerPort()
        {
            try
            {
                // If any step throws, the remaining steps are skipped and the port can stay
                // closed.
                SerScanerPort.Close();
                SerScanerPort.BaudRate = IniConfig.BaudrateScanerPort;
                SerScanerPort.Parity = IniConfig.ParityScanerPort;
                SerScanerPort.DataBits = IniConfig.DatenBitsScanerPort;
                SerScanerPort.StopBits = IniConfig.StopBitsScanerPort;
                SerScanerPort.Open();
            }
            catch (System.Exception)
            {
            }
        }
    }
}
