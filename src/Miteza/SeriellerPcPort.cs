/*
 * Receives identification numbers from a PC over a serial port configured from IniConfig and hands
 * each one to whichever form is registered. Each received line loses its first and last character
 * and is passed through Invoke onto the UI thread of the first non-null form among
 * myPrueflingsAuswahlForm, myAutoForm and mySetupForm. The constructor creates and wires the port
 * but leaves it closed; OpenPcPort or InitPcPort opens it. Port operations swallow exceptions, so
 * a missing or busy port shows only through IsOpen.
 */
using System;
using System.IO.Ports;
using System.Windows.Forms;

using Microsoft.WindowsCE.Forms;


namespace Miteza
{
    public class SeriellerPcPort : IDisposable
    {
        bool disposed = false;
        /// <summary>
        /// Signature of the forms' SetIdentNr methods, so they can be called through
        /// Control.Invoke.
        /// </summary>
        delegate void ControlUpdater(string text);
        System.IO.Ports.SerialPort SerPcPort;
        /// <summary>
        /// Set from outside; the receive handler checks these in order to decide which form gets an
        /// incoming ID.
        /// </summary>
        public MainForm myMainForm;
        public PrueflingsAuswahl myPrueflingsAuswahlForm;
        public AutoForm myAutoForm;
        public SetupForm mySetupForm;

        /// <summary>
        /// If the port cannot be created, the exception is swallowed and SerPcPort stays null, so
        /// later IsOpen and PortName calls throw NullReferenceException.
        /// </summary>
        public SeriellerPcPort()
        {
            try
            {
                Program.frmSplash.IncProgressBar();
                SerPcPort = new System.IO.Ports.SerialPort(IniConfig.PortNamePcPort, IniConfig.BaudratePcPort, IniConfig.ParityPcPort, IniConfig.DatenBitsPcPort, IniConfig.StopBitsPcPort);

                SerPcPort.DataReceived += new SerialDataReceivedEventHandler(OnSerialDataReceived);
                SerPcPort.PinChanged += new SerialPinChangedEventHandler(OnSerialPinChanged);
                SerPcPort.ErrorReceived += new SerialErrorReceivedEventHandler(OnSerialErrorReceived);
            }
            catch (System.Exception)
            {
            }
        }

        ~SeriellerPcPort()
        {
            this.Dispose();
        }

        public void Dispose()
        {
            if (!this.disposed)
            {
                if (SerPcPort != null)
                {
                    // Close on a SerialPort also releases it, so either branch frees the port; the
                    // field is then nulled so a second Dispose skips it.
                    if (SerPcPort.IsOpen)
                        SerPcPort.Close();
                    else
                        SerPcPort.Dispose();
                    
                    SerPcPort = null;
                }
                this.disposed = true;
            }
        }

        public bool IsOpen              // Public BOOL
        {
            get
            {
                return SerPcPort.IsOpen;
            }
        }

        public string PortName          // Public string
        {
            get
            {
                return SerPcPort.PortName;
            }
            set
            {
                SerPcPort.PortName = value;
            }
        }

        void OnSerialDataReceived(object sender, SerialDataReceivedEventArgs e)
        {
            try
            {
                // ReadLine blocks until the port's newline arrives; a timeout or any other
                // exception is caught and the line is dropped.
                string PackMsg = SerPcPort.ReadLine();
                // Strips one framing character from each end: "#4711$" becomes "4711". A line of
                // one or no characters makes Remove throw, and the catch drops that line.
                PackMsg = PackMsg.Remove(0, 1);
                PackMsg = PackMsg.Remove(PackMsg.Length - 1, 1);

                // DataReceived runs on a worker thread, so SetIdentNr is called through Invoke on
                // the form's UI thread and this handler blocks until it returns. Only the first
                // registered form in this order receives the ID, even if several are set.
                if (myPrueflingsAuswahlForm != null)
                {
                    ControlUpdater d = new ControlUpdater(myPrueflingsAuswahlForm.SetIdentNr);
                    myPrueflingsAuswahlForm.Invoke(d, new object[] { PackMsg });
                }
                else if (myAutoForm != null)
                {
                    ControlUpdater d = new ControlUpdater(myAutoForm.SetIdentNr);
                    myAutoForm.Invoke(d, new object[] { PackMsg });
                }
                else if (mySetupForm != null)
                {
                    ControlUpdater d = new ControlUpdater(mySetupForm.SetIdentNr);
                    mySetupForm.Invoke(d, new object[] { PackMsg });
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
                // Every reported error type discards all pending input.
                SerPcPort.DiscardInBuffer();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Sends the text as is, encoded with the port's Encoding and without appending NewLine.
        /// </summary>
        private void WriteString(string text)
        {
            SerPcPort.Write(text);
        }

        private void SerPcParse(string massage)
        {

        }

        /// <summary>
        /// Open failures such as a busy or missing port are swallowed; check IsOpen afterwards.
        /// </summary>
        public void OpenPcPort()
        {
            try
            {
                SerPcPort.Open();
            }
            catch (System.Exception)
            {
            }
        }

        public void ClosePcPort()
        {
            try
            {
                SerPcPort.Close();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Closes first because SerialPort refuses a PortName change while open, then reapplies
        /// every IniConfig setting and reopens. Any failure stops the sequence silently, which can
        /// leave the port closed.
        /// </summary>
        public void InitPcPort()
        {
            try
            {
                SerPcPort.Close();

                SerPcPort.PortName = IniConfig.PortNamePcPort;
                SerPcPort.BaudRate = IniConfig.BaudratePcPort;
                SerPcPort.Parity = IniConfig.ParityPcPort;
                SerPcPort.DataBits = IniConfig.DatenBitsPcPort;
                SerPcPort.StopBits = IniConfig.StopBitsPcPort;

                SerPcPort.Open();
            }
            catch (System.Exception)
            {
            }
        }
    }
}
