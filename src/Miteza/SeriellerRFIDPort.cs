/*
 * Talks to an RFID reader on COM8 and parses its checksummed replies into the static
 * mySerDatRFIDPort record, whose fields the properties expose under thisLock. WriteString waits
 * until the previous exchange is over (t_ready false), sends a command, resets r_ready and
 * r_timeout and arms a 3 s receive timer. The receive handler validates each frame; with t_ready
 * true it stores the reply and raises r_ready, otherwise it dispatches on the reply letter and may
 * send a follow-up through MainForm.myRfid. WaitEmpfang pumps UI events until r_ready, a timer-set
 * r_timeout or a 6 s deadline.
 */
using System;
using System.IO;
using System.IO.Ports;
using System.Threading;
using System.Windows.Forms;

using Microsoft.WindowsCE.Forms;


namespace Miteza
{   
    public class SeriellerRFIDPort : IDisposable 
    {
        bool disposed = false;
        private object thisLock = new object();
        /// <summary>
        /// Static and public, so all instances and other classes share one set of buffers, flags
        /// and parsed reply fields.
        /// </summary>
        public static SerDatRFIDPort mySerDatRFIDPort;
        delegate void ControlUpdater(string text);
        System.IO.Ports.SerialPort SerRFIDPort;
        /// <summary>
        /// Receive timeout timer; its callback runs on a thread-pool thread, and only WriteString
        /// arms it.
        /// </summary>
        System.Threading.Timer EmpfTimer;

        public SeriellerRFIDPort()
        {
            try
            {
                Program.frmSplash.IncProgressBar();

                // The receive handler fills r_buf and clears its unused tail on every read.
                mySerDatRFIDPort.r_buf = new byte[512];
                mySerDatRFIDPort.t_buf = new byte[512];

                try
                {
                    // Copies the driver DLL from the flash disk into \Windows, overwriting any
                    // copy there; if the file is absent or the copy fails, startup continues
                    // without it.
                    if (System.IO.File.Exists("\\FFSDISK\\CP210xVCP.DLL"))
                    {
                        System.IO.File.Copy("\\FFSDISK\\CP210xVCP.DLL", "\\Windows\\CP210xVCP.DLL", true);
                    }
                }
                catch (System.Exception)
                {
                }

                CreateRFIDPort();

                // Created disarmed (Timeout.Infinite for both times), so no timeout fires before
                // the first command is sent.
                EmpfTimer = new System.Threading.Timer(OnEmpfTimerTick, this, Timeout.Infinite, Timeout.Infinite);
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Creates the port only when none exists, so repeated calls do nothing and a call after
        /// SerRFIDPortDispose builds a fresh one. The settings are fixed at 19200 baud, 8 data
        /// bits, no parity and one stop bit rather than read from IniConfig, and the port is left
        /// closed.
        /// </summary>
        public void CreateRFIDPort()
        {
            try
            {
                if (SerRFIDPort == null)
                {

                    SerRFIDPort = new System.IO.Ports.SerialPort("COM8", 19200, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One);

                    SerRFIDPort.DataReceived += new SerialDataReceivedEventHandler(OnSerialDataReceived);
                    SerRFIDPort.PinChanged += new SerialPinChangedEventHandler(OnSerialPinChanged);
                    SerRFIDPort.ErrorReceived += new SerialErrorReceivedEventHandler(OnSerialErrorReceived);

                }
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Reports false instead of throwing when no port object exists.
        /// </summary>
        public bool IsOpen              // Public BOOL
        {
            get
            {
                lock (thisLock)
                {
                    if (SerRFIDPort != null)
                        return SerRFIDPort.IsOpen;
                    else
                        return false;
                }
            }
        }
        /// <summary>
        /// Unlike IsOpen, throws NullReferenceException when the port was never created or has been
        /// released.
        /// </summary>
        public string PortName          // Public string
        {
            get
            {
                lock (thisLock)
                {
                    return SerRFIDPort.PortName;
                }
            }
            set
            {
                lock (thisLock)
                {
                    SerRFIDPort.PortName = value;
                }
            }
        }

        ~SeriellerRFIDPort()
        {
            this.Dispose();
        }

        /// <summary>
        /// Only the first call acts; SerRFIDPortDispose releases the port without setting the
        /// disposed flag.
        /// </summary>
        public void Dispose()
        {
            if (!this.disposed)
            {
                if (SerRFIDPort != null)
                {
                    if (SerRFIDPort.IsOpen)
                        SerRFIDPort.Close();

                    SerRFIDPort.Dispose();
                    SerRFIDPort = null;
                }
                this.disposed = true;
            }
        }

        /// <summary>
        /// Releases the port and nulls the field while leaving disposed false, so CreateRFIDPort
        /// can build a new port later and Dispose still runs in full.
        /// </summary>
        public void SerRFIDPortDispose()
        {
            try
            {
                if (SerRFIDPort != null)
                {
                    SerRFIDPort.Close();
                    SerRFIDPort.Dispose();
                    SerRFIDPort = null;
                }
            }
            catch (System.Exception)
            {
            }
        }

        void OnSerialDataReceived(object sender, SerialDataReceivedEventArgs e)
        {
            string massage = null;

            try
            {
                // Reads every waiting byte into r_buf, then clears the rest so bytes from a longer
                // earlier frame are not taken as part of this one.
                int len = SerRFIDPort.BytesToRead;
                for (int i = 0; i < len; i++)
                {
                    mySerDatRFIDPort.r_buf[i] = (byte)SerRFIDPort.ReadByte();
                }
                for (int i = len; i < mySerDatRFIDPort.r_buf.Length; i++)
                {
                    mySerDatRFIDPort.r_buf[i] = 0;
                }
                massage = MainForm.ByteArrayToString(mySerDatRFIDPort.r_buf, mySerDatRFIDPort.r_buf.Length);

                // A frame starts with 'S' and two hex digits N, and the checksum over its first
                // N+4 characters follows as 4 characters. With "S05..." N is 5, so the checksum
                // covers characters 0 to 8 and is compared with characters 9 to 12. Frames without
                // a leading 'S', with non-hex length digits or with a wrong checksum are ignored,
                // and the receive timer keeps running.
                if (massage.IndexOf('S') == 0)
                {
                    mySerDatRFIDPort.data_len = Convert.ToInt32(massage.Substring(1, 2), 16);
                    string check_sum = MainForm.myRfid.BuildChecksum(massage.Substring(0, mySerDatRFIDPort.data_len + 4));

                    if (massage.Substring(mySerDatRFIDPort.data_len + 4, 4) == check_sum)
                    {
                        // A valid frame stops the timer before it can set r_timeout. Removing the
                        // 'S' and the length digits puts the reply letter at index 0.
                        StopEmpfTimer();
                        MainForm.myRfid.rfid_ready = true;
                        massage = massage.Remove(0, 3);

                        // t_ready is true when the last WriteString asked for the active path;
                        // here the reply is stored and r_ready is raised for WaitEmpfang.
                        if (mySerDatRFIDPort.t_ready)
                        {
                            try
                            {
                                switch (massage.Substring(0, 1))
                                {
                                    case "m":
                                        // For an 'm' reply the UID is the 16 characters from index
                                        // 5, and the transponder type is the hex pair at index 7
                                        // and 8, which is the third and fourth character of that
                                        // UID.
                                        mySerDatRFIDPort.uid = massage.Substring(5, 16);
                                        mySerDatRFIDPort.trp_type = Convert.ToByte(massage.Substring(7, 2), 16);
                                        break;

                                    default:
                                        break;
                                }
                                // Keeps everything before the last carriage return. A reply
                                // without '\r' makes Remove throw, and the catch clears t_ready
                                // without raising r_ready; because the timer is already stopped,
                                // WaitEmpfang then returns false only at its 6 s deadline.
                                mySerDatRFIDPort.empf_message = massage.Remove(massage.LastIndexOf('\r'), (massage.Length - massage.LastIndexOf('\r')));
                                // Clearing t_ready also releases a WriteString that is spinning on
                                // the previous exchange.
                                mySerDatRFIDPort.t_ready = false;
                                mySerDatRFIDPort.r_ready = true;
                            }
                            catch (System.Exception)
                            {
                                mySerDatRFIDPort.t_ready = false;
                                return;
                            }
                        }
                        else    // passive Abfrage
                        {
                            // This branch never raises r_ready; it only updates the shared fields,
                            // and a parse error inside any case is swallowed.
                            switch (massage.Substring(0, 1))
                            {
                                case "m":
                                    try
                                    {
                                        // In this branch the 'm' fields sit three characters
                                        // further right than in the active case: UID from index 8,
                                        // type at 10 and 11, and a message of data_len characters
                                        // from index 7.
                                        mySerDatRFIDPort.uid = massage.Substring(8, 16);
                                        mySerDatRFIDPort.trp_type = Convert.ToByte(massage.Substring(10, 2), 16);
                                        mySerDatRFIDPort.empf_message = massage.Substring(7, mySerDatRFIDPort.data_len);
                                    }
                                    catch (System.Exception)
                                    {
                                    }
                                    break;

                                case "p":
                                    try
                                    {
                                        // A 'p' reply to "P01C" is followed by passing "F01C" to
                                        // myRfid.SendCmd from the receive thread and recording it
                                        // as SendeMessage, so the next 'f' reply is matched to it;
                                        // a reply to any other command gets no follow-up.
                                        switch (mySerDatRFIDPort.send_message.Substring(0, 4))
                                        {
                                            case "P01C":
                                                MainForm.myRFIDPort.SendeMessage = "F01C";
                                                MainForm.myRfid.SendCmd(MainForm.myRFIDPort.SendeMessage, false, true);
                                                mySerDatRFIDPort.empf_message = null;
                                                break;
                                        }
                                    }
                                    catch (System.Exception)
                                    {
                                    }
                                    break;

                                case "f":
                                    try
                                    {
                                        switch (mySerDatRFIDPort.send_message.Substring(0, 4))
                                        {
                                            case "F01C":
                                                // Drops four more characters and reads the next two
                                                // hex digits as scan_typ, which decides how later
                                                // 'R' frames are parsed.
                                                massage = massage.Remove(0, 4);
                                                MainForm.myRfid.myRfidDat.scan_typ = (byte)(Convert.ToUInt16(massage.Substring(0, 2), 16)); // RFID- Typ (0x10 = passive/0x20 aktive)
                                                mySerDatRFIDPort.empf_message = null;
                                                break;
                                        }
                                    }
                                    catch (System.Exception)
                                    {
                                    }
                                    break;

                                case "R":
                                    try
                                    {
                                        // After six characters are dropped, the layout depends on
                                        // scan_typ; for any value other than 0x10 or 0x20 the
                                        // frame changes nothing.
                                        massage = massage.Remove(0, 6);
                                        if (MainForm.myRfid.myRfidDat.scan_typ == 0x10)     //passive Messung
                                        {
                                            // The first 16 characters serve as both message and
                                            // UID, and the type comes from characters 2 and 3 of
                                            // that UID.
                                            mySerDatRFIDPort.empf_message = massage.Substring(0, 16);    // TRP_ID ohne "0x"
                                            mySerDatRFIDPort.uid = massage.Substring(0, 16);
                                            mySerDatRFIDPort.trp_type = Convert.ToByte(massage.Substring(2, 2), 16);

                                            MainForm.myRfid.StartRfidTimer();
                                        }
                                        else if (MainForm.myRfid.myRfidDat.scan_typ == 0x20)   // aktive Messung
                                        {
                                            // Two hex digits give the page and two the length,
                                            // followed by that many data characters: "0304ABCD"
                                            // yields page 3, length 4 and data "ABCD".
                                            mySerDatRFIDPort.read_page = Convert.ToInt32(massage.Substring(0, 2), 16);
                                            mySerDatRFIDPort.data_len = Convert.ToInt32(massage.Substring(2, 2), 16);
                                            massage = massage.Remove(0, 4);
                                            mySerDatRFIDPort.empf_message = massage.Substring(0, mySerDatRFIDPort.data_len);
                                        }
                                    }
                                    catch (System.Exception)
                                    {
                                    }
                                    break;

                                default:
                                    // An unknown reply letter leaves an empty message in place of
                                    // the previous one.
                                    mySerDatRFIDPort.empf_message = "";
                                    break;
                            }
                        }
                    }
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
                // Any pin change discards pending input, including bytes of a frame that is still
                // arriving.
                SerRFIDPort.DiscardInBuffer();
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
                // Every error type discards pending input, so a partial frame is lost and the
                // receive timer decides the timeout.
                SerRFIDPort.DiscardInBuffer();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Fires 3 s after WriteString: the timer is stopped so it does not repeat, t_ready is
        /// cleared so a waiting WriteString can go on, and r_timeout ends WaitEmpfang with false.
        /// </summary>
        private void OnEmpfTimerTick(object sender)
        {
            StopEmpfTimer();
            mySerDatRFIDPort.t_ready = false;
            mySerDatRFIDPort.r_timeout = true;
        }

        private void StartEmpfTimer()
        {
            // Both the due time and the period are 3000 ms, but OnEmpfTimerTick stops the timer on
            // its first tick.
            EmpfTimer.Change(3000, 3000);       // Ticks in Milliseconds
        }

        private void StopEmpfTimer()
        {
            EmpfTimer.Change(Timeout.Infinite, Timeout.Infinite);
        }

        /// <summary>
        /// Busy-waits on the calling thread, pumping UI messages and refreshing the watchdog on
        /// each pass. Returns true only when a reply raised r_ready; the timer usually ends the
        /// loop after about 3 s, and the 6 s deadline covers waits where the timer was already
        /// stopped.
        /// </summary>
        public bool WaitEmpfang()
        {
            long endTicks;

            DateTime now = System.DateTime.Now;
            endTicks = now.Ticks + 60000000;        //60000000 Ticks = 6s

            MainForm.RefreshWatchDog();
            while (mySerDatRFIDPort.r_ready == false && mySerDatRFIDPort.r_timeout == false && endTicks > System.DateTime.Now.Ticks)
            {
                MainForm.RefreshWatchDog();
                System.Windows.Forms.Application.DoEvents();
            }
            return mySerDatRFIDPort.r_ready;
        }
        
        /// <summary>
        /// Raised by the receive handler for a valid reply on the active path, and cleared by
        /// WriteString before each command.
        /// </summary>
        public bool R_Ready
        {
            get
            {
                lock (thisLock)
                {
                    return mySerDatRFIDPort.r_ready;
                }
            }
            set
            {
                lock (thisLock)
                {
                    if (mySerDatRFIDPort.r_ready != value)
                    {
                        mySerDatRFIDPort.r_ready = value;
                    }
                }
            }
        }
        /// <summary>
        /// Filled from 'm' replies and from 'R' replies with scan_typ 0x10; each matching frame
        /// overwrites it.
        /// </summary>
        public string UID
        {
            get
            {
                lock (thisLock)
                {
                    return mySerDatRFIDPort.uid;
                }
            }
            set
            {
                lock (thisLock)
                {
                    if (mySerDatRFIDPort.uid != value)
                    {
                        mySerDatRFIDPort.uid = value;
                    }
                }
            }
        }
        public byte TranspTyp
        {
            get
            {
                lock (thisLock)
                {
                    return mySerDatRFIDPort.trp_type;
                }
            }
            set
            {
                lock (thisLock)
                {
                    if (mySerDatRFIDPort.trp_type != value)
                    {
                        mySerDatRFIDPort.trp_type = value;
                    }
                }
            }
        }
        /// <summary>
        /// Holds the length digits of the last valid frame, unless a later 'R' reply with scan_typ
        /// 0x20 replaced it with its own data length.
        /// </summary>
        public int DataLaenge
        {
            get
            {
                lock (thisLock)
                {
                    return mySerDatRFIDPort.data_len;
                }
            }
        }
        public string EmpfMessage
        {
            get
            {
                lock (thisLock)
                {
                    return mySerDatRFIDPort.empf_message;
                }
            }
        }
        /// <summary>
        /// The receive handler matches 'p' and 'f' replies on the first four characters of this
        /// value; a null value or one shorter than four characters makes that match throw, and the
        /// reply is ignored.
        /// </summary>
        public string SendeMessage
        {
            get
            {
                lock (thisLock)
                {
                    return mySerDatRFIDPort.send_message;
                }
            }
            set
            {
                lock (thisLock)
                {
                    if (mySerDatRFIDPort.send_message != value)
                    {
                        mySerDatRFIDPort.send_message = value;
                    }
                }
            }
        }

        /// <summary>
        /// Spins without yielding while t_ready is true, that is until the previous active exchange
        /// got its reply or its timer ran out. The t_ready argument selects how the reply is
        /// parsed: true for the path that raises r_ready, false for the letter dispatch. Flags are
        /// reset and the timer armed only after the text is written.
        /// </summary>
        public void WriteString(string text, bool t_ready)
        {
            try
            {
                if (SerRFIDPort.IsOpen)
                {
                    while (mySerDatRFIDPort.t_ready) ;
                    if (mySerDatRFIDPort.t_ready == false)
                    {
                        SerRFIDPort.Write(text);
                        mySerDatRFIDPort.t_ready = t_ready;
                        mySerDatRFIDPort.r_ready = false;
                        mySerDatRFIDPort.r_timeout = false;
                        StartEmpfTimer();
                    }
                }
            }
            catch (System.Exception)
            {
            }
        }

        private void SerRFIDParse(string massage)
        {
        }
        
        /// <summary>
        /// Opens only when closed and returns the resulting state; open failures are swallowed, but
        /// with no port object the final IsOpen check throws out of this method.
        /// </summary>
        public bool OpenRFIDPort()
        {
            try
            {
                if (SerRFIDPort.IsOpen == false)
                    SerRFIDPort.Open();
            }
            catch (System.Exception)
            {
            }
            return SerRFIDPort.IsOpen;
        }

        public void CloseRFIDPort()
        {
            try
            {
                // Stops myRfid's supervision timeout before closing the port; any failure,
                // including a missing port, is ignored.
                MainForm.myRfid.StopUeberwachungsTimeOut();
                SerRFIDPort.Close();
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// After a successful open, both flags are cleared so the first WriteString does not spin
        /// on a stale t_ready and WaitEmpfang does not see an old r_ready.
        /// </summary>
        public void InitRFIDPort()
        {
            try
            {
                if (OpenRFIDPort())
                {
                    mySerDatRFIDPort.t_ready = false;
                    mySerDatRFIDPort.r_ready = false;
                }
            }
            catch (System.Exception)
            {
            }
        }
    }
}
