/*
 * Drives a RFID reader through MainForm.myRFIDPort. Every command gets a length prefix and two
 * check bytes, and most replies are checked for an error code and the expected lowercase echo.
 * Device data, test results and measurement values are packed into fixed-size binary records,
 * hex-encoded and written to tag pages, then read back and decoded field by field.
 * SetReadWriteKennung with timer start selects an operation code. The one-shot RfidTimer then runs
 * OnRfidTimerTick, which performs the operation, stores the result and resets the code to 0, the
 * change WaitReadWriteChange polls for. A second timer repeatedly runs CheckRfidReader to probe,
 * close or reopen the port.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Threading;
using System.Text;

namespace Miteza
{
    public class RfidHF40
    {
        private const int cRBUFFLEN = 1024;
        /// <summary>
        /// Set by the first Dispose call. Repeated calls, including the one from the finalizer,
        /// find it set and do nothing further.
        /// </summary>
        bool disposed = false;
        
        /// <summary>
        /// Monitor for the methods that change the pending operation code, parse the last reply or
        /// swap the cached records. Monitor locks are re-entrant on the same thread, so
        /// SetRfidReturn can call SetReadWriteKennung while already holding it.
        /// </summary>
        object thisLock = new object();

        // timer
        System.Threading.Timer RfidTimer;  
        /// <summary>
        /// Monitoring timer: UeberwachungsTimeOutTick runs CheckRfidReader on it every 500 ms after
        /// a start delay. RfidTimer above is a one-shot that runs the pending operation 100 ms
        /// after StartRfidTimer. Both are System.Threading timers, so their callbacks run on
        /// thread-pool threads, not on the UI thread.
        /// </summary>
        System.Threading.Timer UeberwachungsTimer;

        // Daten
        public RfidHF40Dat myRfidDat = new RfidHF40Dat();
        /// <summary>
        /// Cached records: read codes fill them and write codes take their contents through the Get
        /// methods. The field names equal their type names, so inside this class GeraeteDat,
        /// Ergebnisse and MwDat mean the fields.
        /// </summary>
        GeraeteDat GeraeteDat = new GeraeteDat();
        Ergebnisse Ergebnisse = new Ergebnisse();
        MwDat MwDat = new MwDat();

        /// <summary>
        /// Liveness flag for CheckRfidReader. That method clears it whenever it finds it true and
        /// counts a miss whenever it finds it false. No method in this class sets it to true.
        /// </summary>
        public bool rfid_ready;
        /// <summary>
        /// Consecutive misses seen by CheckRfidReader. It is reset to 0 after a check that finds
        /// rfid_ready true, or after the port is closed.
        /// </summary>
        int rfid_ready_count = 0;
      
        // Verweise auf weitere Forms
        public PrueflingsAuswahl myPrueflingsAuswahlForm;
        /// <summary>
        /// Targets for Ausgabe_Ident_Nr. They are checked in the order myPrueflingsAuswahlForm,
        /// myAutoForm, mySetupForm, and only the first non-null one receives an ident number.
        /// </summary>
        public AutoForm myAutoForm;
        public SetupForm mySetupForm;

        /// <summary>
        /// Matches the SetIdentNr(string) methods of the target forms, so they can be run through
        /// Control.Invoke. Invoke marshals the call from the timer thread onto the form's UI
        /// thread.
        /// </summary>
        private delegate void ControlUpdater(string text);

        // constructor
        public RfidHF40()
        {
            // Advances the splash screen's progress bar during application start-up.
            Program.frmSplash.IncProgressBar();
           
            // Both timers are created disarmed (due time and period infinite). Nothing runs until
            // StartRfidTimer or StartUeberwachungsTimeOut arms them.
            RfidTimer = new System.Threading.Timer(new TimerCallback(OnRfidTimerTick), null, Timeout.Infinite, Timeout.Infinite);
            UeberwachungsTimer = new System.Threading.Timer(new TimerCallback(UeberwachungsTimeOutTick),null,Timeout.Infinite,Timeout.Infinite);
        }
 
        // destructor
        ~RfidHF40()
        {
            // Finalizer path. Dispose only sets the disposed flag.
            this.Dispose();
        }

        /// <summary>
        /// Only records that disposal happened. The second and later calls find the flag set and
        /// skip the assignment.
        /// </summary>
        public void Dispose()
        {
            if (!this.disposed)
            {
                this.disposed = true; // protect against multiple calls
            }
        }

        /// <summary>
        /// Configures the reader if the port is open, then sets default tag state either way. Each
        /// reader setting sends its own command and waits for the reply before the next one. The
        /// return values are ignored, so a failed setting does not stop the sequence.
        /// </summary>
        public void Init()
        {
            // Without an open port no command is sent and the reader version stays empty.
            if (MainForm.myRFIDPort.IsOpen)
            {
                // LED and horn are switched off first, so the reader starts in a quiet state
                // before parameters are changed.
                this.SetLED_Off();
                this.SetHupe_Off();
                // Page 3 with length 100 writes parameters 33 and 34, sent as "P02103" then
                // "P02264".
                this.SetStartPage(3, 100);
                // Parameters 4, 12, 20 and 23 go out as "P00432", "P00C00", "P01404" and "P01702",
                // since SetParameter formats number and value as two hex digits each.
                this.SetParameter(4, 50, true);
                this.SetParameter(12, 0, true);
                this.SetParameter(20, 4, true);
                this.SetParameter(23, 2, true);
                // Sets parameter 0x1C to 0x10. AutoDatenReading would set the same parameter to
                // 0x20 instead.
                this.UIDScanning(true);
                // Stores the firmware version text, or an empty string if the reply was missing,
                // carried an error code or did not start with "v0".
                myRfidDat.reader_version = GetReaderVersion(true); 
                // Clears any pending operation code without arming RfidTimer. With code 0 no LED
                // command is sent, but the watchdog is still stopped and restarted.
                this.SetReadWriteKennung(0, false);
                // First monitoring check after 5000 ms, then every 500 ms.
                this.StartUeberwachungsTimeOut(5000);
            }
            else
            {
                // With no open port the version is explicitly empty, so callers can tell that no
                // reader answered.
                myRfidDat.reader_version = string.Empty;
            }
            
            // These defaults are set whether or not the port is open. OnRfidTimerTick overwrites
            // uid and trp_type from the port on every tick.
            myRfidDat.uid = string.Empty;
            myRfidDat.trp_type = 0x05;
            myRfidDat.scan_typ = 0x10; 
        }
        
        /********************************************************************************************
        * Rückgabeparameter:   true, false;
        *                      true Reader in Ordnung, false Reader nicht vorhanden; 
        * Erklärung:           Prüft anhand von Paramtern, ob der Reader noch vorhanden ist; 
        *                      installiert ihn ggf. neu; 
        ********************************************************************************************/
        public bool CheckRfidReader()
        {
            // Any exception from the port calls makes the result false instead of propagating to
            // the timer thread.
            try
            {
                // The probe, close and reopen logic runs only while no operation is pending
                // (read_write 0) and the Com8 notification is set. Otherwise the method just
                // reports the port state, so monitoring never interferes with a running read or
                // write.
                if ((myRfidDat.read_write == 0)
                    && MainForm.myDeviceNotifications.Com8)
                {
                    if (MainForm.myRFIDPort.IsOpen)
                    {
                        // Prüfen, ob der Reader noch antwortet:
                        // wenn nicht, Reader reseten:
                        if (!rfid_ready)
                        {
                            // Pre-increment: with rfid_ready staying false, calls 1 and 2 of a
                            // miss streak send "H0" (count 1, 2). Call 3 (count 3) closes the port
                            // instead, and the next call reopens it. The H0 probe is sent without
                            // waiting for a reply.
                            if (++rfid_ready_count <= 2)
                            {
                                MainForm.myRFIDPort.SendeMessage = "H0";
                                SendCmd(MainForm.myRFIDPort.SendeMessage, false, true);
                            }
                            else
                            {
                                // Closing here with the count reset means the next monitoring tick
                                // takes the reopen branch below.
                                MainForm.myRFIDPort.CloseRFIDPort();
                                rfid_ready_count = 0;
                            }
                        }
                        else
                        {
                            // A true value is consumed here, so the next check needs a fresh true
                            // to count as alive.
                            rfid_ready = false;
                            rfid_ready_count = 0;
                        }
                    }
                    else
                    {
                        // A closed port is reopened on the next check. Together with the close
                        // above, this acts as a reader reset.
                        MainForm.myRFIDPort.OpenRFIDPort();
                    }
                }
                // Reflects the port state after any close or open done above.
                return MainForm.myRFIDPort.IsOpen;
            }
            catch (Exception)
            {
                return false;
            }
        }

        public void SetRfidReturn()
        {
            // Runs under thisLock so it cannot interleave with SetReadWriteKennung calls from
            // other threads.
            lock (thisLock)
            {
                // Only when Com8 is reported is the operation code cleared and the LED switched
                // off. Otherwise nothing is sent.
                if (MainForm.myDeviceNotifications.Com8)
                {
                    SetReadWriteKennung(0, false);
                    SetLED_Off();
                } 
            }
        }
    
        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung:           Merker gemäß der Rfid Operation;
        *                      Rfid_LED on;
        ********************************************************************************************/
        public void SetReadWriteKennung(int kennung, bool timer_start)
        {
            // The whole update runs under thisLock, so two callers cannot interleave code change,
            // LED command and timer start.
            lock (thisLock)
            {
                // The watchdog is paused around the serial exchange for the LED and resumed at the
                // end.
                MainForm.StopWatchDog();

                // This is the value OnRfidTimerTick dispatches on and WaitReadWriteChange watches.
                // Codes 1–8 are reads, 9–16 are writes, and 0 means nothing pending.
                myRfidDat.read_write = kennung;
                switch (myRfidDat.read_write)
                {
                    case 1:
                    case 2:
                    case 3:
                    case 4:
                    case 5:
                    case 6:
                    case 7:
                    case 8:
                        // Read codes flash the LED when the SDCard notification is set and light
                        // it steadily otherwise.
                        if (MainForm.myDeviceNotifications.SDCard)  
                        {
                            SetLED_Flash();
                        }
                        else
                        {
                            SetLED_On();
                        }
                        break;
                    case 9:
                    case 10:
                    case 11:
                    case 12:
                    case 13:
                    case 14:
                    case 15:
                    case 16:
                        // Write codes flash the LED regardless of notifications.
                        SetLED_Flash();
                        break;

                    // Code 0, and any value outside 0–16, sends no LED command.
                    case 0:
                        break;
                }
                // Only with timer_start does the operation actually run. Setting a code without it
                // just marks state and the LED.
                if (timer_start)
                {
                    // Arms the one-shot RfidTimer through the shared MainForm.myRfid reference, so
                    // the operation starts 100 ms later on a timer thread.
                    MainForm.myRfid.StartRfidTimer();
                }
                MainForm.StartWatchDog();
                // Lets queued window messages run before returning.
                System.Windows.Forms.Application.DoEvents(); 
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   myRfidDat.result;
        * Erklärung:           Wartet auf das Ende der RFID Operation;
        ********************************************************************************************/
        public bool WaitReadWriteChange(int kennung, bool msg)
        {
            // Blocks the caller, while still pumping window messages, until read_write no longer
            // equals kennung or 20 seconds pass. The returned value is whatever OnRfidTimerTick
            // stored last. On a timeout it is whatever was stored before.
            long stop_zeit;
            DateTime dt;

            MainForm.StopWatchDog();
            // The wait cursor and the optional message box cover the whole wait and are removed on
            // both exit paths below.
            MainForm.WaitCursorOn();

            if (msg)
            {
                MainForm.myMessageBoxNoModal.Show(Program.Texte.GetString("rfid_msg_str1"));
            }
           
            dt = DateTime.Now;
            // DateTime ticks are 100 ns each, so 200,000,000 ticks equal 20 s.
            stop_zeit = dt.Ticks + 200000000;  // 20 sek;
            // Busy-wait loop: each pass processes window messages so the UI keeps updating while
            // the timer thread talks to the reader.
            while ((myRfidDat.read_write == kennung) && (stop_zeit > DateTime.Now.Ticks))
            {
                System.Windows.Forms.Application.DoEvents(); 
            }
            // An unchanged code here means a timeout. Only the LED is switched off, and the code
            // stays set.
            if (myRfidDat.read_write == kennung)
            {   
                SetLED_Off();
            }

            if (MainForm.myMessageBoxNoModal != null)
            {
                MainForm.myMessageBoxNoModal.Hide();
            }
            MainForm.WaitCursorClr();
            MainForm.StartWatchDog();

            // Returns the result stored by OnRfidTimerTick before it reset the code, so the value
            // belongs to the operation just finished unless the wait timed out.
            return myRfidDat.result; 
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung:           Tue gewünschte RFID Operation;
        *                      Sende Erg. Merker an gewünschtem Owner zurück
        ********************************************************************************************/
        public void OnRfidTimerTick(object sender)
        {
            // Timer callback on a thread-pool thread that performs the operation chosen by
            // read_write.
            bool result = false;

            // Both timers are stopped first, so neither a second operation tick nor a monitoring
            // check runs during the serial exchanges below.
            StopRfidTimer();
            StopUeberwachungsTimeOut();

            // UID and transponder type come from the port's latest values. The type is written
            // back to the reader as parameter 32 before any page access.
            myRfidDat.uid = MainForm.myRFIDPort.UID; // eine Illegale Überlappung der Ident Nr wird von "scan_uid()" abgeprüft;
            myRfidDat.trp_type = MainForm.myRFIDPort.TranspTyp;
            this.SetTranspTyp(myRfidDat.trp_type);

            // Codes 1–7 and 9–15 handle a single block, each with its own OK or error beep. Codes
            // 8 and 16 chain three blocks with signal off and beep once for the chain. &&
            // short-circuits, so the first failing block skips the rest. Values above 16 match no
            // case and leave result false.
            switch (myRfidDat.read_write)
            {
                // Code 0 reads the ident block with the LED lit for the duration and passes the
                // ident number to the active form.
                case 0: // RFID lesen/schreiben abgeschlossen;
                    SetLED_On();
                    ClrGeraeteDat();
                    if (ReadGerID(ref GeraeteDat, true))
                    {
                        Ausgabe_Ident_Nr(GeraeteDat.ident_nr);
                        result = true;
                    }
                    SetLED_Off();
                    break;
                // Unlike code 0, the record is not cleared first. Fields the read does not touch
                // keep their earlier values.
                case 1:
                    if (ReadGerID(ref GeraeteDat, true))
                    {
                        Ausgabe_Ident_Nr(GeraeteDat.ident_nr);
                        result = true;
                    }
                    break;
                case 2:
                    // Codes 2–4 read one part of the device record into the cached GeraeteDat
                    // without clearing it.
                    if (ReadPruefDatum(ref GeraeteDat, true))
                    {
                        result = true;
                    }
                    break;
                case 3:
                    if (ReadPruefAblauf(ref GeraeteDat, true))
                    {
                        result = true;
                    }
                    break;
                case 4:
                    if (ReadInventarDaten(ref GeraeteDat, true))
                    {
                        result = true;
                    }
                    break;
                case 5:
                    // Codes 5–7 clear their cached record first, so a failed read leaves defaults
                    // rather than old data.
                    ClrGeraeteDat();
                    if (ReadGerDat(ref GeraeteDat, true))
                    {
                        result = true;
                    }
                    break;
                case 6:
                    ClrErgebnissDat();
                    if (ReadErgebnissDat(ref Ergebnisse, true))
                    {
                        result = true;
                    }
                    break;
                case 7:
                    ClrMessWerte();
                    if (ReadMessDat(ref MwDat, true))
                    {
                        result = true;
                    }
                    break;
                case 8:
                    ClrGeraeteDat();
                    ClrErgebnissDat();
                    ClrMessWerte();
                    // Device data, results and measurements are read into the three cached records
                    // in that order.
                    if (ReadGerDat(ref GeraeteDat, false) 
                        && ReadErgebnissDat(ref Ergebnisse, false)
                        && ReadMessDat(ref MwDat, false))
                    {
                        result = true;
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                    break;
                case 9:
                    // Write codes take their data from the cached records through the Get methods.
                    // The records must hold the data to write before the code is set.
                    if (WriteGerID(GetGeraeteDat(), true))
                    {
                        result = true;
                    }
                    break;
                case 10:
                    if (WritePruefDatum(GetGeraeteDat(), true))
                    {
                        result = true;
                    }
                    break;
                case 11:
                    if (WritePruefAblauf(GetGeraeteDat(), true))
                    {
                        result = true;
                    }
                    break; 
                case 12:
                    if (WriteInventarDaten(GetGeraeteDat(), true))
                    {
                        result = true;
                    }
                    break;
                case 13:
                    if (WriteGerDat(GetGeraeteDat(), true))
                    {
                        result = true;
                    }
                    break;
                case 14:
                    if (WriteErgebnissDat(GetErgebnisse(), true))
                    {
                        result = true;
                    }
                    break;
                case 15:
                    if (WriteMessDat(GetMwDat(), true))
                    {
                        result = true;
                    }
                    break;
                case 16:
                    // Code 16 writes only the test-date part of the device record, then results
                    // and measurements.
                    if (WritePruefDatum(GetGeraeteDat(), false)
                        && WriteErgebnissDat(GetErgebnisse(), false)
                        && WriteMessDat(GetMwDat(), false))
                    {
                        result = true;
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                    break;
            }
            // LED off regardless of the outcome.
            SetLED_Off(); 
            // The result is stored before read_write is reset at the end. A WaitReadWriteChange
            // that sees the code change therefore already reads the new result.
            myRfidDat.result = result;
            if (!myRfidDat.result)
            {
                MyMessageBox messageBox = new MyMessageBox();
                // Code 0 fails silently. Codes 1–8 show the read text msg_str_76, and 9 and above
                // show the write text msg_str_27.
                if (myRfidDat.read_write > 0)
                {
                    if (myRfidDat.read_write < 9)   // Lesen
                    {
                        messageBox.Show(Program.Texte.GetString("msg_str_76"),
                            Program.Texte.GetString("msg_str_caption_3"), 
                            MessageBoxButtons.OK, 
                            MessageBoxIcon.Information, 
                            MessageBoxDefaultButton.Button1);
                    }
                    else                            // Schreiben
                    {
                        messageBox.Show(Program.Texte.GetString("msg_str_27"),
                            Program.Texte.GetString("msg_str_caption_3"), 
                            MessageBoxButtons.OK, 
                            MessageBoxIcon.Information, 
                            MessageBoxDefaultButton.Button1);
                    }
                }
            }
            // Resetting to 0 is what ends the wait in WaitReadWriteChange.
            SetReadWriteKennung(0, false);
            System.Windows.Forms.Application.DoEvents(); 
            // Monitoring resumes 500 ms after the operation and then runs every 500 ms.
            StartUeberwachungsTimeOut(500); 
        }

        // Anzeige der Fehlermeldung
        public void Fehlermeldung(string text)
        {
            // Shows the same text and caption that a failed read shows in OnRfidTimerTick, through
            // the shared MainForm.myMessageBox.
            MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_76"),
                Program.Texte.GetString("msg_str_caption_3"),
                MessageBoxButtons.OK,
                MessageBoxIcon.Information,
                MessageBoxDefaultButton.Button1);
        }
        
        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung:           Prüft anhand von Paramtern, ob der Reader noch vorhanden ist;
        *                      installiert ihn ggf. neu;    
        ********************************************************************************************/
        private void UeberwachungsTimeOutTick(object sender)
        {
            // Stopped while CheckRfidReader runs, so a slow check cannot overlap the next 500 ms
            // tick. It is restarted afterwards with the same delay.
            StopUeberwachungsTimeOut();
            CheckRfidReader();
            StartUeberwachungsTimeOut(500); 
        }

        public void StartRfidTimer()
        {
            // One-shot: due in 100 ms, with no period.
            RfidTimer.Change(100, Timeout.Infinite);
        }

        public void StopRfidTimer()
        {
            // Disarms the timer. A tick already in progress is not affected.
            RfidTimer.Change(Timeout.Infinite, Timeout.Infinite);
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung:           Startet den Überwachungs-Timer;
        ********************************************************************************************/
        public void StartUeberwachungsTimeOut(int start_zeit)
        {
            // First tick after start_zeit ms, then every 500 ms until stopped.
            UeberwachungsTimer.Change(start_zeit, 500); 
            System.Windows.Forms.Application.DoEvents(); 
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung:           Stopt den Überwachungs-Timer;
        ********************************************************************************************/
        public void StopUeberwachungsTimeOut()
        {
            // Disarms both due time and period.
            UeberwachungsTimer.Change(Timeout.Infinite, Timeout.Infinite); 
            System.Windows.Forms.Application.DoEvents(); 
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung:           Gibt den Lesewert der Ident_Nr an den   ;
        *                      entsprechenden Owner zurück.;
        ********************************************************************************************/
        public bool Ausgabe_Ident_Nr(string ident_nr)
        {
            // Returns true only when a target form exists and its SetIdentNr ran. A null ident
            // number, no form, or an exception from Invoke gives false.
            bool result = false;

            try
            {
                if (ident_nr != null)
                {
                    if (myPrueflingsAuswahlForm != null)
                    {
                        ControlUpdater c = new ControlUpdater(myPrueflingsAuswahlForm.SetIdentNr);
                        // Invoke waits until the form's UI thread has run SetIdentNr, so the timer
                        // thread continues only after the form is updated.
                        myPrueflingsAuswahlForm.Invoke(c, new object[] { ident_nr });
                        result = true;
                    }
                    else if (myAutoForm != null)
                    {
                        ControlUpdater c = new ControlUpdater(myAutoForm.SetIdentNr);
                        myAutoForm.Invoke(c, new object[] { ident_nr });
                        result = true;
                    }
                    else if (mySetupForm != null)
                    {
                        ControlUpdater c = new ControlUpdater(mySetupForm.SetIdentNr);
                        mySetupForm.Invoke(c, new object[] { ident_nr });
                        result = true;
                    }
                }
                return result;
            }
            catch
            {
                return result;
            }
        }
   
        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung:           UID Scanning aktivieren RC Reader, nachfolgend H0 senden ident_nr '0';
        *                      t_report = 1; Ident_Nr an Presse übertragen;
        *                      t_report = 0, Ident_Nr nicht an Presse übertragen;
        ********************************************************************************************/
        public bool UIDScanning(bool t_ready)
        {
            // Sends "P01C10" through SetParameter. t_ready is passed on to the port's WriteString.
            return SetParameter(0x1c, 0x10, t_ready);
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung:           UID Scanning aktivieren RC Reader, nachfolgend T0 senden ident_nr '0';
        *                      t_report = 1; Ident_Nr an Presse übertragen;
        *                      t_report = 0, Ident_Nr nicht an Presse übertragen;
        ********************************************************************************************/
        public bool AutoDatenReading(bool t_ready)
        {
            // Sends "P01C20", the same parameter as UIDScanning with another value.
            return SetParameter(0x1c, 0x20, t_ready);
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: Transpondertyp auswählen;
        ********************************************************************************************/
        public bool SetTranspTyp(int transp_typ)
        {
            // Parameter 32 is "20" in hex, so type 5 is sent as "P02005".
            return SetParameter(32, transp_typ, true);
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: Starbyte von Lesen/Schreiben; Anzahl zu lesender/schreibender Pages;
        ********************************************************************************************/
        public bool SetStartPage(int page, int length)
        {
            // The page goes to parameter 33 and the length to parameter 34. If the first fails,
            // the second is not sent and the result is false.
            if (SetParameter(33, page, true)
                && SetParameter(34, length, true))
            {
                return true;
            }
            return false;
        }
       
        /********************************************************************************************
        * Rückgabeparameter:   Fehlerkode F1 .. FB;
        * Erklärung: Fehlerkode der MW_RFID_DLL zurückgeben;
        ********************************************************************************************/
        public int CeckError()
        {
            // Reads the shared last reply under thisLock. A reply starting with "E" carries its
            // error code as the next two hex characters: "E0A..." gives 10. Any other reply gives
            // 0, so 0 means no error.
            lock (thisLock)
            {
                if (MainForm.myRFIDPort.EmpfMessage.Substring(0, 1) == "E")
                {
                    return System.Convert.ToByte(MainForm.myRFIDPort.EmpfMessage.Substring(MainForm.myRFIDPort.EmpfMessage.IndexOf('E') + 1, 2), 16);
                }
                return 0; 
            } 
        }

        /********************************************************************************************
        * Rückgabeparameter:   Versions-String, leerer String wenn Fehler;
        * Erklärung:           Firmware Version des RFID-Reader auslesen;
        ********************************************************************************************/
        public string GetReaderVersion(bool sync_timeout)
        {  
            // Command "V0". A good reply starts with "v0", and its remaining DataLaenge − 2
            // characters are hex pairs decoded to text.
            MainForm.myRFIDPort.SendeMessage = "V0";
                        
            // sync_timeout is forwarded to SendCmd.
            SendCmd(MainForm.myRFIDPort.SendeMessage, true, sync_timeout);
            // Waits for the reply to the command just sent. Without one the version is empty.
            if (MainForm.myRFIDPort.WaitEmpfang())
            {
                if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 2) == "v0")
                {
                    return HexStringToASCIIString(MainForm.myRFIDPort.EmpfMessage.Substring(2, MainForm.myRFIDPort.DataLaenge - 2));
                }
                return string.Empty;
            }
            return string.Empty; 
        }

        /********************************************************************************************
        * Rückgabeparameter:   leer wenn falsch, keine Transponder UID wenn richtig;
        * Erklärung: Transponder UID abfragen;
        ********************************************************************************************/
        public string ScanTag()
        {
            // Command "M01". A reply starting "m0100" is treated as no tag and yields an empty
            // string. Otherwise the 16 characters from index 5 are the UID, stored in
            // MainForm.myRfid.myRfidDat and returned.
            MainForm.myRFIDPort.SendeMessage = "M01";
                        
            SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
            if (MainForm.myRFIDPort.WaitEmpfang())
            {
                if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 5) != "m0100")
                {
                    MainForm.myRfid.myRfidDat.uid = MainForm.myRFIDPort.EmpfMessage.Substring(5, 16);
                    // The transponder type is the hex byte at characters 7–8. This lies inside the
                    // UID taken above, as its second byte.
                    MainForm.myRfid.myRfidDat.trp_type = System.Convert.ToByte(MainForm.myRFIDPort.EmpfMessage.Substring(7, 2), 16);
                    return MainForm.myRFIDPort.EmpfMessage.Substring(5, 16);
                }
                return string.Empty;
            }
            return string.Empty; 
        }

        /********************************************************************************************
        * Rückgabeparameter:   leer wenn falsch, Inhalt der Page wenn richtig;
        * Erklärung: Inhalt der Page auslesen ohne UID-Überprüfung;
        ********************************************************************************************/
        public string ReadRfidDat(int page, int length)
        {
            // Command "X01" plus page and length, two hex digits each. Page 3 with length 24 gives
            // "X010318".
            MainForm.myRFIDPort.SendeMessage = "X0" + '1' + page.ToString("X2") + length.ToString("X2");
            
            SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
            // The reply must echo the first seven characters with a lowercase x, here "x010318".
            string referenz = MainForm.myRFIDPort.SendeMessage.Replace('X', 'x');
            if (MainForm.myRFIDPort.WaitEmpfang())
            {
                if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 7) == referenz)
                {
                    // Takes the byte count from reply characters 5–6 as hex; each byte is two hex
                    // characters after the 7-character header.
                    int laenge = System.Convert.ToInt32(MainForm.myRFIDPort.EmpfMessage.Substring(5, 2), 16) * 2; 
                    // With a length of 24 bytes this returns 48 hex characters starting after the
                    // echo.
                    return MainForm.myRFIDPort.EmpfMessage.Substring(7, laenge);
                }
                return string.Empty;
            }
            return string.Empty;
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr bei gültigen Daten, sonst falsch. Ergebnis unter formatierten Daten.
        * Erklärung:           schreibt die PRFID0 Geräte IdentDaten der Daten-Struktur ab Page 3
        *                      Inhalt GerDat.IdentNummer ist auf 19 Zeichen beschränkt
        *                      [bei falschem Laden z.Bsp Fehldaten, kann das Programm Abstürzen]
        ********************************************************************************************/
        public bool WriteGerID(GeraeteDat ger_daten, bool signal)
        {
            // Record layout at page 3: 20 bytes of ident number, NUL-padded or truncated, then
            // geraete_index as 4 bytes. That is 24 bytes in total, matching ReadGerID.
            bool result = false;
            try
            {
                string str = StringToHex(ger_daten.ident_nr, 20);
                str += Int32ToHex((int)ger_daten.geraete_index);
                // 24 bytes fit in one write command. At 8 bytes per page the record covers pages
                // 3–5 and ends before page 6, where the test date starts.
                result = WriteHexString(str, 3);
                // With signal set, the horn gives one beep on success and two on failure. Combined
                // operations pass false and beep once themselves.
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch
            {
                // An exception returns false without any beep.
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch. Buffer: geladene Daten
        * Erklärung:           liest die PRFID0 Geräte IdentDaten ab Page 3
        *                      Inhalt GerDat.IdentNummer ist auf 19 Zeichen beschränkt
        *                      [bei falschem Laden z.Bsp Fehldaten, kann das Programm Abstürzen]
        ********************************************************************************************/
        public bool ReadGerID(ref GeraeteDat ger_daten, bool signal)
        {
            // Reads 24 bytes from page 3 and decodes the hex so that each character holds one tag
            // byte, the form the Read* helpers expect.
            bool result = false;
            try
            {
                string str = HexStringToASCIIString(ReadHexString(24, 3));
                // An empty string means the page read or the hex decoding failed.
                if ((str != null) && (str != ""))
                {
                    // The ident number ends at the first NUL inside the 20-byte field, or takes
                    // all 20 characters if there is none.
                    ger_daten.ident_nr = ReadString(str, 0, 20);
                    ger_daten.geraete_index = (uint)ReadInt32(str, 20);
                    result = true;
                }
                if (signal)
                {
                    if (result == true)
                    {
                        // On success the OK beep is given only when the SDCard notification is
                        // set. Failure beeps whenever signal is true.
                        if (MainForm.myDeviceNotifications.SDCard)
                        {
                            OK_Signal();
                        }
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch
            {
                // The error beep here ignores signal.
                Not_OK_Signal();
                return result;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch; formatierte Daten unter ger_daten
        * Erklärung:           schreibt die GeraetIdent    ab Page 3;
        ********************************************************************************************/
        public bool WriteGerIdent(GeraeteDat ger_daten, bool signal)
        {
            // Same 24-byte layout at page 3 as WriteGerID. This version also beeps on an
            // exception.
            bool result = false;
            string str = "";

            try
            {
                str = StringToHex(ger_daten.ident_nr, 20);
                str += Int32ToHex((int)ger_daten.geraete_index);
                result = WriteHexString(str, 3);
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           schreibt das PrüfDatum  ab Page 6;
        ********************************************************************************************/
        public bool WritePruefDatum(GeraeteDat ger_daten, bool signal)
        {
            bool result = false;
            string str = "";

            try
            {
                // Test date and next test date as raw DateTime tick counts, 8 bytes each. That is
                // 16 bytes at page 6, covering pages 6–7.
                str += Int64ToHex(ger_daten.pr_datum.Ticks);
                str += Int64ToHex(ger_daten.next_pruefung.Ticks);
                result = WriteHexString(str, 6);
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           schreibt den Prüfablauf    ab Page 8;
        ********************************************************************************************/
        public bool WritePruefAblauf(GeraeteDat ger_daten, bool signal)
        {
            bool result = false;
            string str = "";

            try
            {
                // Layout at page 8: name in 50 bytes, then pr_ablauf_index and pr_ablauf as 8
                // bytes each. The 66 bytes need 9 pages (8–16) at 8 bytes per page, ending before
                // the page-17 block.
                str += StringToHex(ger_daten.pr_ablauf_name, 50);
                str += Int64ToHex((long)ger_daten.pr_ablauf_index);
                str += Int64ToHex((long)ger_daten.pr_ablauf);
                result = WriteHexString(str, 8);
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           schreibt die GeraeteSettings    ab Page 17;
        ********************************************************************************************/
        public bool WriteGerGwDaten(GeraeteDat ger_daten, bool signal)
        {
            bool result = false;
            string str = "";

            try
            {
                // Two 32-bit values and five floats make 28 bytes at page 17, spanning pages 17–20
                // before the inventory data at 21.
                str += Int32ToHex((int)ger_daten.pr_optionen);                                        //4 byte
                str += Int32ToHex((int)ger_daten.pruefintervall);                                     //4 byte
                str += FloatToHex(ger_daten.p_nenn);                                                    //4 byte
                str += FloatToHex(ger_daten.leit_laenge);                                               //4 byte
                str += FloatToHex(ger_daten.anz_leiter);                                                //4 byte
                str += FloatToHex(ger_daten.leit_quersch);                                              //4 byte
                str += FloatToHex(ger_daten.u_ausg);                                                    //4 byte
                result = WriteHexString(str, 17);
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           schreibt die Inventar Daten    ab Page 21;
        ********************************************************************************************/
        public bool WriteInventarDaten(GeraeteDat ger_daten, bool signal)
        {
            bool result = false;
            string str = "";

            try
            {
                // Five 50-byte text fields, 250 bytes at page 21. WriteHexString sends them as 96,
                // 96 and 58 bytes at pages 21, 33 and 45.
                str += StringToHex(ger_daten.hersteller, 50);                                      //50 byte
                str += StringToHex(ger_daten.serien_nr, 50);                                       //50 byte
                str += StringToHex(ger_daten.abteilung, 50);                                      //50 byte
                str += StringToHex(ger_daten.bezeichnung, 50);                                      //50 byte
                str += StringToHex(ger_daten.bemerkung, 50);                                         //50 byte
                result = WriteHexString(str, 21);
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }


        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           schreibt alle Geräte Daten    ab Page 3;
        ********************************************************************************************/
        public bool WriteGerDat(GeraeteDat ger_daten, bool signal)
        {
            bool result = false;

            try
            {
                // Writes the five device blocks in page order. The first failure stops the chain
                // and skips the remaining blocks, which can leave earlier blocks already written.
                if (WriteGerID(ger_daten, false)
                    && WritePruefDatum(ger_daten, false)
                    && WritePruefAblauf(ger_daten, false)
                    && WriteGerGwDaten(ger_daten, false)
                    && WriteInventarDaten(ger_daten, false))
                {
                    result = true;
                }
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           liest die PRFID0 Geräte IdentDaten ab Page 3
        *                      Inhalt GerDat.IdentNummer ist auf 19 Zeichen beschränkt
        *                      [bei falschem Laden z.Bsp Fehldaten, kann das Programm Abstürzen]
        ********************************************************************************************/
        public bool ReadGerIdent(ref GeraeteDat ger_daten, bool signal)
        {
            bool result = false;
            try
            {
                // Same block as ReadGerID. The OK beep here does not depend on the SDCard
                // notification.
                string str = HexStringToASCIIString(ReadHexString(24, 3));
                if ((str != null) && (str != ""))
                {
                    int pos = 0;
                    ger_daten.ident_nr = ReadString(str, pos,20);
                    pos += 20;
                    ger_daten.geraete_index = (uint)ReadInt32(str, pos);
                    // pos ends at 24, the block length.
                    pos += 4;
                    result = true;
                }
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           liest den PrüfDatum  ab Page 6;
        ********************************************************************************************/
        public bool ReadPruefDatum(ref GeraeteDat ger_daten, bool signal)
        {
            bool result = false;

            try
            {
                // 16 bytes from page 6: two tick counts of 8 bytes each.
                string str = HexStringToASCIIString(ReadHexString(16, 6));
                if ((str != null) && (str != ""))
                {
                    int pos = 0;
                    try
                    {
                        // A tick count outside DateTime's range makes the constructor throw. That
                        // field then falls back to the current time instead of failing the whole
                        // read.
                        ger_daten.pr_datum = new DateTime(ReadInt64(str, pos));
                    }
                    catch
                    {
                        ger_daten.pr_datum = DateTime.Now;
                    }
                    pos += 8;
                    try
                    {
                        ger_daten.next_pruefung = new DateTime(ReadInt64(str, pos));
                    }
                    catch
                    {
                        ger_daten.next_pruefung = DateTime.Now;
                    }
                    pos += 8;
                    result = true;
                }
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           liest den Prüfablauf    ab Page 8;
        ********************************************************************************************/
        public bool ReadPruefAblauf(ref GeraeteDat ger_daten, bool signal)
        {
            bool result = false;

            try
            {
                // 66 bytes from page 8, read back in the write order: the 50-byte name, then two
                // 8-byte values cast to unsigned.
                string str = HexStringToASCIIString(ReadHexString(66, 8));
                if ((str != null) && (str != ""))
                {
                    int pos = 0;
                    ger_daten.pr_ablauf_name = ReadString(str, pos, 50);
                    pos += 50;
                    ger_daten.pr_ablauf_index = (ulong)ReadInt64(str, pos);
                    pos += 8;

                    ger_daten.pr_ablauf = (ulong)ReadInt64(str, pos);
                    pos += 8;

                    result = true;
                }
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           liest die GeraeteSettings    ab Page 17;
        ********************************************************************************************/
        public bool ReadGerGwDaten(ref GeraeteDat ger_daten, bool signal)
        {
            bool result = false;
            try
            {
                // 28 bytes from page 17: two 32-bit values, then five floats, each at a 4-byte
                // step.
                string str = HexStringToASCIIString(ReadHexString(28,17));
                if ((str != null) && (str != ""))
                {
                    int pos = 0;
                    ger_daten.pr_optionen = (uint)ReadInt32(str, pos);
                    pos += 4;
                    ger_daten.pruefintervall = (uint)ReadInt32(str, pos);
                    pos += 4;
                    ger_daten.p_nenn = ReadFloat(str, pos);
                    pos += 4;
                    ger_daten.leit_laenge = ReadFloat(str, pos);
                    pos += 4;
                    ger_daten.anz_leiter = ReadFloat(str, pos);
                    pos += 4;
                    ger_daten.leit_quersch = ReadFloat(str, pos);
                    pos += 4;
                    ger_daten.u_ausg = ReadFloat(str, pos);
                    pos += 4;
                    result = true;
                }
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           liest die InventarDaten    ab Page 21;
        ********************************************************************************************/
        public bool ReadInventarDaten(ref GeraeteDat ger_daten, bool signal)
        {
            bool result = false;

            try
            {
                // 250 bytes from page 21, fetched by ReadHexString in three commands. Each field
                // ends at its first NUL or after 50 bytes.
                string str = HexStringToASCIIString(ReadHexString(250, 21));
                if ((str != null) && (str != ""))
                {
                    int pos = 0;
                    ger_daten.hersteller = ReadString(str, pos, 50);
                    pos += 50;
                    ger_daten.serien_nr = ReadString(str, pos, 50);
                    pos += 50;
                    ger_daten.abteilung = ReadString(str, pos, 50);
                    pos += 50;
                    ger_daten.bezeichnung = ReadString(str, pos, 50);
                    pos += 50;
                    ger_daten.bemerkung = ReadString(str, pos, 50);
                    pos += 50;
                    result = true;
                }
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           liest die GeraeteDaten  ab Page 3
        *
        ********************************************************************************************/
        public bool ReadGerDat(ref GeraeteDat ger_daten, bool signal)
        {
            bool result = false;
            try
            {
                // Reads the five device blocks in page order into the same record. The first
                // failed block stops the chain, so earlier fields are updated and later ones keep
                // their values.
                if (ReadGerIdent(ref ger_daten, false)
                    && ReadPruefDatum(ref ger_daten, false)
                    && ReadPruefAblauf(ref ger_daten, false)
                    && ReadGerGwDaten(ref ger_daten, false)
                    && ReadInventarDaten(ref ger_daten, false))
                {
                    result = true;
                }
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return result;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           schreibt die Ergebnisdaten    ab Page 60;
        ********************************************************************************************/
        public bool WriteErgebnissDat(Ergebnisse ergebnisse, bool signal)
        {
            bool result = false;
            string str = "";

            try
            {
                // 382-byte record at page 60, with field sizes in the trailing comments. The two
                // 32-bit test values and landeskenner add 4 bytes each. It goes out as 96, 96, 96
                // and 94 bytes at pages 60, 72, 84 and 96, ending at page 107 before the
                // measurements at 109.
                str = Int64ToHex(ergebnisse.pr_datum.Ticks);                                        //8 byte
                str += StringToHex(ergebnisse.pr_ablauf_name, 50);                                  //50 byte
                str += Int64ToHex((long)ergebnisse.pr_ablauf_index);                               //8 byte
                str += Int64ToHex((long)ergebnisse.pr_ablauf);                                     //8 byte
                str += Int64ToHex((long)ergebnisse.pr_ablauf_gestestet);                           //8 byte
                str += Int64ToHex((long)ergebnisse.pr_ablauf_ok);                                  //8 byte
                str += Int32ToHex((int)ergebnisse.pruefung);
                str += Int32ToHex((int)ergebnisse.zusatz_pruefung);
                str += StringToHex(ergebnisse.auftrags_nr, 50);                                    //50 byte
                str += StringToHex(ergebnisse.messgeraet, 20);                                     //20 byte
                str += StringToHex(ergebnisse.sn_messgeraet, 20);                                     //20 byte
                str += StringToHex(ergebnisse.soft_version, 20);                                   //20 byte          
                str += StringToHex(ergebnisse.pruef_firma, 50);                                    //50 byte
                str += StringToHex(ergebnisse.pruefer_name, 50);                                    //50 byte
                str += StringToHex(ergebnisse.ort_datum, 20);
                str += StringToHex(ergebnisse.bemerkung, 50);
                str += Int32ToHex((int)ergebnisse.landeskenner);
                // A failure in any of the four write commands returns false. Chunks sent before it
                // stay on the tag.
                result = WriteHexString(str, 60);
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }
     
        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           liest die Ergebnisdaten   ab Page 60
        ********************************************************************************************/
        public bool ReadErgebnissDat(ref Ergebnisse ergebnisse, bool signal)
        {
            bool result = false;
            
            try
            {
                // Reads 382 bytes from page 60 and decodes them in exactly the order
                // WriteErgebnissDat wrote them. pos ends at 382.
                string str = HexStringToASCIIString(ReadHexString(382, 60));
                if ((str != null) && (str != ""))
                {
                    int pos = 0;
   
                    // Unlike ReadPruefDatum, there is no fallback here. An out-of-range tick count
                    // throws and the catch returns false with an error beep.
                    ergebnisse.pr_datum = new DateTime(ReadInt64(str, pos));
                    pos += 8;

                    ergebnisse.pr_ablauf_name = ReadString(str, pos, 50);
                    pos += 50;

                    ergebnisse.pr_ablauf_index = (ulong)ReadInt64(str, pos);
                    pos += 8;

                    ergebnisse.pr_ablauf = (ulong)ReadInt64(str, pos);
                    pos += 8;

                    ergebnisse.pr_ablauf_gestestet = (ulong)ReadInt64(str, pos);
                    pos += 8;

                    ergebnisse.pr_ablauf_ok = (ulong)ReadInt64(str, pos);
                    pos += 8;

                    ergebnisse.pruefung = (uint)ReadInt32(str, pos);
                    pos += 4;

                    ergebnisse.zusatz_pruefung = (uint)ReadInt32(str, pos);
                    pos += 4;

                    ergebnisse.auftrags_nr = ReadString(str, pos, 50);
                    pos += 50;

                    ergebnisse.messgeraet = ReadString(str, pos, 20);
                    pos += 20;

                    ergebnisse.sn_messgeraet = ReadString(str, pos, 20);
                    pos += 20;

                    ergebnisse.soft_version = ReadString(str, pos,20);
                    pos += 20;

                    ergebnisse.pruef_firma = ReadString(str, pos, 50);
                    pos += 50;

                    ergebnisse.pruefer_name = ReadString(str, pos, 50);
                    pos += 50;

                    ergebnisse.ort_datum = ReadString(str, pos, 20);
                    pos += 20;

                    ergebnisse.bemerkung = ReadString(str, pos, 50);
                    pos += 50;

                    // landeskenner is the last field, read from offset 378.
                    ergebnisse.landeskenner = (uint)ReadInt32(str, pos);
                    pos += 4;

                    result = true;
                }
               
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return result;
            }
        }
        
        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           schreibt die Messwerte    ab Page 109;
        ********************************************************************************************/
        public bool WriteMessDat(MwDat mwdat, bool signal)
        {
            bool result = false;
            string str = "";
            
            try
            {
                // 32 floats of 4 bytes each make 128 bytes at page 109, written as 96 + 32 bytes
                // at pages 109 and 121. The Kabel and Pelv fields at the end alternate, and
                // ReadMessDat reads them back in exactly this sequence.
                str = FloatToHex(mwdat.RSLMwDat.mw_rsl_peak);                                       //4 byte
                str += FloatToHex(mwdat.RSLMwDat.mw_rsl_leit_laenge);                               //4 byte
                str += FloatToHex(mwdat.RSLMwDat.gw_rsl);                                           //4 byte
                str += FloatToHex(mwdat.RIsoMwDat.mw_riso_peak_prim_pe);                            //4 byte
                str += FloatToHex(mwdat.RIsoMwDat.mw_riso_peak_sek_pe);                             //4 byte
                str += FloatToHex(mwdat.RIsoMwDat.mw_riso_peak_prim_sek);                           //4 byte
                str += FloatToHex(mwdat.RIsoMwDat.mw_uiso);
                str += FloatToHex(mwdat.RIsoMwDat.gw_riso_prim_pe);                                 //4 byte
                str += FloatToHex(mwdat.RIsoMwDat.gw_riso_sek_pe);                                  //4 byte
                str += FloatToHex(mwdat.RIsoMwDat.gw_riso_prim_sek);                                //4 byte
                str += FloatToHex(mwdat.IABLMwDat.mw_iabl_peak);                                    //4 byte
                str += FloatToHex(mwdat.IABLMwDat.mw_pabl_peak);                                    //4 byte
                str += FloatToHex(mwdat.IABLMwDat.gw_iabl);                                         //4 byte
                str += FloatToHex(mwdat.IABLMwDat.gw_pabl);                                         //4 byte
                str += FloatToHex(mwdat.IBMwDat.mw_ib_peak);                                        //4 byte
                str += FloatToHex(mwdat.IBMwDat.mw_ifehler_peak);                                   //4 byte
                str += FloatToHex(mwdat.IBMwDat.gw_ib);                                             //4 byte
                str += FloatToHex(mwdat.FunktMwDat.mw_funkt_ifehler_peak);                          //4 byte
                str += FloatToHex(mwdat.FunktMwDat.mw_funkt_u_l1);                                  //4 byte
                str += FloatToHex(mwdat.FunktMwDat.mw_funkt_i_l1);                                  //4 byte
                str += FloatToHex(mwdat.FunktMwDat.mw_funkt_p);                                     //4 byte
                str += FloatToHex(mwdat.FunktMwDat.gw_funkt_ifehler);                               //4 byte
                str += FloatToHex(mwdat.KabelMwDat.mw_kabel_rleitung_peak);                         //4 byte
                str += FloatToHex(mwdat.KabelMwDat.kabel_leit_laenge);                              //4 byte
                str += FloatToHex(mwdat.KabelMwDat.gw_kabel_rleitung);                              //4 byte
                str += FloatToHex(mwdat.PelvMwDat.mw_pelv_upe_peak);                                //4 byte
                str += FloatToHex(mwdat.PelvMwDat.gw_pelv_upe);                                     //4 byte
                str += FloatToHex(mwdat.KabelMwDat.mw_kabel_u_verpolt);                             //4 byte
                str += FloatToHex(mwdat.PelvMwDat.mw_pelv_reserve4);                                //4 byte
                str += FloatToHex(mwdat.KabelMwDat.mw_kabel_r_l);                                   //4 byte
                str += FloatToHex(mwdat.KabelMwDat.mw_kabel_r_n);                                   //4 byte
                str += FloatToHex(mwdat.KabelMwDat.mw_kabel_r_pe);                                  //4 byte
                result = WriteHexString(str, 109);
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return false;
            }
        }
   
        /********************************************************************************************
        * Rückgabeparameter:   wahr wenn ok, sonst falsch.
        * Erklärung:           liest die Messdaten   ab Page 109
        *
        ********************************************************************************************/
        public bool ReadMessDat(ref MwDat mwdat, bool signal)
        {
            bool result = false;

            try
            {
                // 128 bytes from page 109 in two read commands. Each float is 4 tag bytes in
                // BitConverter order.
                string str = HexStringToASCIIString(ReadHexString(128, 109));
                if ((str != null) && (str != ""))
                {
                    int pos = 0;
                    // Each field advances pos by 4, so field n starts at byte 4·n. mw_kabel_r_pe,
                    // the 32nd, starts at 124.
                    mwdat.RSLMwDat.mw_rsl_peak = ReadFloat(str, pos);
                    pos += 4;
                    mwdat.RSLMwDat.mw_rsl_leit_laenge = ReadFloat(str, pos);
                    pos += 4;
                    mwdat.RSLMwDat.gw_rsl = ReadFloat(str, pos);
                    pos += 4;

                    mwdat.RIsoMwDat.mw_riso_peak_prim_pe = ReadFloat(str, pos);
                    pos += 4;
                    mwdat.RIsoMwDat.mw_riso_peak_sek_pe = ReadFloat(str, pos);
                    pos += 4;
                    mwdat.RIsoMwDat.mw_riso_peak_prim_sek = ReadFloat(str, pos);
                    pos += 4;
                    mwdat.RIsoMwDat.mw_uiso = ReadFloat(str, pos);
                    pos += 4;
                    mwdat.RIsoMwDat.gw_riso_prim_pe = ReadFloat(str, pos);
                    pos += 4;
                    mwdat.RIsoMwDat.gw_riso_sek_pe = ReadFloat(str, pos);
                    pos += 4;
                    mwdat.RIsoMwDat.gw_riso_prim_sek = ReadFloat(str, pos);
                    pos += 4;
                    mwdat.IABLMwDat.mw_iabl_peak = ReadFloat(str, pos);                                    //4 byte
                    pos += 4;
                    mwdat.IABLMwDat.mw_pabl_peak = ReadFloat(str, pos);                                    //4 byte
                    pos += 4;
                    mwdat.IABLMwDat.gw_iabl = ReadFloat(str, pos);                                         //4 byte
                    pos += 4;
                    mwdat.IABLMwDat.gw_pabl = ReadFloat(str, pos);                                         //4 byte
                    pos += 4;
                    mwdat.IBMwDat.mw_ib_peak = ReadFloat(str, pos);                                        //4 byte
                    pos += 4;
                    mwdat.IBMwDat.mw_ifehler_peak = ReadFloat(str, pos);                                   //4 byte
                    pos += 4;
                    mwdat.IBMwDat.gw_ib = ReadFloat(str, pos);                                             //4 byte
                    pos += 4;
                    mwdat.FunktMwDat.mw_funkt_ifehler_peak = ReadFloat(str, pos);                          //4 byte
                    pos += 4;
                    mwdat.FunktMwDat.mw_funkt_u_l1 = ReadFloat(str, pos);                                  //4 byte
                    pos += 4;
                    mwdat.FunktMwDat.mw_funkt_i_l1 = ReadFloat(str, pos);                                  //4 byte
                    pos += 4;
                    mwdat.FunktMwDat.mw_funkt_p = ReadFloat(str, pos);                                     //4 byte
                    pos += 4;
                    mwdat.FunktMwDat.gw_funkt_ifehler = ReadFloat(str, pos);                               //4 byte
                    pos += 4;
                    mwdat.KabelMwDat.mw_kabel_rleitung_peak = ReadFloat(str, pos);                         //4 byte
                    pos += 4;
                    mwdat.KabelMwDat.kabel_leit_laenge = ReadFloat(str, pos);                              //4 byte
                    pos += 4;
                    mwdat.KabelMwDat.gw_kabel_rleitung = ReadFloat(str, pos);                              //4 byte
                    pos += 4;
                    mwdat.PelvMwDat.mw_pelv_upe_peak = ReadFloat(str, pos);                                //4 byte
                    pos += 4;
                    mwdat.PelvMwDat.gw_pelv_upe = ReadFloat(str, pos);                                     //4 byte
                    pos += 4;
                    mwdat.KabelMwDat.mw_kabel_u_verpolt = ReadFloat(str, pos);                             //4 byte
                    pos += 4;
                    mwdat.PelvMwDat.mw_pelv_reserve4 = ReadFloat(str, pos);                                //4 byte
                    pos += 4;
                    mwdat.KabelMwDat.mw_kabel_r_l = ReadFloat(str, pos);                                   //4 byte
                    pos += 4;
                    mwdat.KabelMwDat.mw_kabel_r_n = ReadFloat(str, pos);                                   //4 byte
                    pos += 4;
                    mwdat.KabelMwDat.mw_kabel_r_pe = ReadFloat(str, pos);                                  //4 byte
                    pos += 4;
                    result = true;
                }
                
                if (signal)
                {
                    if (result == true)
                    {
                        OK_Signal();
                    }
                    else
                    {
                        Not_OK_Signal();
                    }
                }
                return result;
            }
            catch (Exception)
            {
                Not_OK_Signal();
                return result;
            }
        }

        /********************************************************************************************
        * Hilfsroutine: Wandelt einen 4 byte Wert in einen 8-Zeichen Hexstring um);
        ********************************************************************************************/
        private string FloatToHex(float value)
        {
            // Bytes in BitConverter order, little-endian on common Windows hardware, each written
            // as two uppercase hex digits. For example, 1.0f gives "0000803F".
            string str = "";
            byte[] b = (BitConverter.GetBytes(value));
            foreach (byte v in b)
            {
                str += v.ToString("X2");
            }
            return str;
        }

        /********************************************************************************************
        * Hilfsroutine: Wandelt einen 8 byte Wert in einen 16-Zeichen Hexstring um);
        ********************************************************************************************/
        private string DoubleToHex(double value)
        {
            // Same scheme for 8 bytes, giving 16 hex characters.
            string str = "";
            byte[] b = (BitConverter.GetBytes(value));
            foreach (byte v in b)
            {
                str += v.ToString("X2");
            }
            return str;
        }

         /********************************************************************************************
        * Hilfsroutine: Wandelt einen 8 byte Wert in einen 16-Zeichen Hexstring um);
        ********************************************************************************************/
        private string Int64ToHex(Int64 value)
        {
            // For example, 1 gives "0100000000000000" on a little-endian machine. DateTime ticks
            // are stored this way.
            string str = "";
            byte[] b = (BitConverter.GetBytes(value));
            foreach (byte v in b)
            {
                str += v.ToString("X2");
            }
            return str;
        }


        /********************************************************************************************
        * Hilfsroutine: Wandelt einen 4 byte Wert in einen 8-Zeichen Hexstring um);
        ********************************************************************************************/
        private string Int32ToHex(Int32 value)
        {
            // For example, 258 gives "02010000" on a little-endian machine.
            string str = "";
            byte[] b = (BitConverter.GetBytes(value));
            foreach (byte v in b)
            {
                str += v.ToString("X2");
            }
            return str;
        }

        /********************************************************************************************
        * Hilfsroutine: Wandelt einen byte Wert in einen float-Wert um);
        ********************************************************************************************/
        private float ReadFloat(string str, int pos)
        {
            // str holds one tag byte per character (from HexStringToASCIIString). The character
            // codes at pos..pos+3 are the float's bytes in the order FloatToHex wrote them. A
            // string shorter than pos + 4 throws, which the calling Read* method catches.
            byte[] data = new byte[4];
            int i;

            for (i = pos; i < pos + 4; i++)
            {
                data[i - pos] = (byte)str[i];
            }
            return BitConverter.ToSingle(data, 0);
        }

        /********************************************************************************************
        * Hilfsroutine: Wandelt einen byte Wert in einen Int64-Wert um);
        ********************************************************************************************/
        private Int64 ReadInt64(string str, int pos)
        {
            // Same as ReadFloat for 8 bytes. It is the inverse of Int64ToHex.
            byte[] data = new byte[8];
            int i;

            for (i = pos; i < (pos + 8); i++)
            {
                data[i - pos] = (byte)str[i];
            }
            return BitConverter.ToInt64(data, 0);
        }

        /********************************************************************************************
        * Hilfsroutine: Wandelt einen byte Wert in einen Int32-Wert um);
        ********************************************************************************************/
        private Int32 ReadInt32(string str, int pos)
        {
            // Reads 4 bytes. It is the inverse of Int32ToHex.
            byte[] data = new byte[4];
            int i;

            for (i = pos; i < (pos + 4); i++)
            {
                data[i - pos] = (byte)str[i];
            }
            return BitConverter.ToInt32(data, 0);
        }

        /********************************************************************************************
        * Hilfsroutine: Liest einen '\0'-terminierten String der max. Länge str_laenge ab pos aus);
        ********************************************************************************************/
        private string ReadString(string str, int pos, int str_laenge)
        {
            // Looks for a NUL only inside the field. For "ABC" followed by NULs in a 20-byte field
            // at pos 0, posi is 3 and "ABC" is returned. If str is shorter than pos + str_laenge,
            // IndexOf throws.
            int posi = str.IndexOf('\0', pos, str_laenge);
            if (posi < 0)
            {
                // No NUL means the field is full, so all str_laenge characters are returned.
                posi = pos + str_laenge;
            }
            return str.Substring(pos, posi - pos);
        }

        /********************************************************************************************
        * Hilfsroutine: Wandelt einen String in einen Hexstring um, mit '\0' auf buf_len Zeichen aufgefüllt);
        * Rückgabe: Hexstring
        ********************************************************************************************/
        private string StringToHex(string Hexstring, int buf_len)
        {
            try
            {
                // Truncates to buf_len characters and pads with "00" pairs up to buf_len. For
                // example, ("AB", 5) gives "4142000000". A null input ends in the catch and
                // returns an empty string.
                StringBuilder sb = new StringBuilder();

                int len;
                if (Hexstring.Length > buf_len)
                {
                    len = buf_len;
                }
                else
                {
                    len = Hexstring.Length;
                }

                for (int i = 0; i < len; i++)
                {
                    // Each character becomes its code in hex. Only codes up to 0xFF yield exactly
                    // two digits, so the fixed record layout relies on such characters.
                    sb.Append(Convert.ToInt16(Hexstring[i]).ToString("X2"));
                }

                // Starts at the original length, so a truncated string gets no padding.
                for (int i = Hexstring.Length; i < buf_len; i++)
                {
                    sb.Append(Convert.ToInt16('\0').ToString("X2"));
                }
                return sb.ToString();

            }
            catch
            {
                return string.Empty;
            }
        }

        /********************************************************************************************
        * Hilfsroutine: Wandelt einen Hexstring mit ASCII-Zeichen in ASCII-Zeichen um
        * Rückgabe: String
        ********************************************************************************************/
        private string HexStringToASCIIString(string Hexstring)
        {
            try
            {
                StringBuilder sb = new StringBuilder();
                // Each hex pair becomes one character with that code. For example, "414200" gives
                // "AB\0".
                for (int i = 0; i < Hexstring.Length / 2; i++)
                {
                    // A trailing odd character is skipped by the integer division. A non-hex pair
                    // throws, and the catch returns an empty string for the whole input.
                    sb.Append(Convert.ToChar(Convert.ToInt16(Hexstring.Substring(i * 2, 2), 16)));
                }
                return sb.ToString();
            }
            catch
            {
                return string.Empty; 
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   gesetzten Wert des gewünschten Parameters;
        * Erklärung: einen Parameter des RFID-Reader ermitteln
        ********************************************************************************************/
        public int GetParameter(int p_nr)
        {  
            try
            {
                // Command "F0" plus the parameter in two hex digits; parameter 32 gives "F020".
                // The first four reply characters must equal the command with every F lowercased.
                // The value is the hex byte at characters 7–8. -1 means no reply, an error code, a
                // mismatch or an exception.
                MainForm.myRFIDPort.SendeMessage = "F0" + p_nr.ToString("X2");
                          
                SendCmd(MainForm.myRFIDPort.SendeMessage, true, true); 
                string referenz = MainForm.myRFIDPort.SendeMessage.Replace('F', 'f'); 
                if (MainForm.myRFIDPort.WaitEmpfang())
                {
                    if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 4) == referenz)
                    {
                        return Convert.ToUInt16(MainForm.myRFIDPort.EmpfMessage.Substring(7, 2),16);
                    }
                    return -1;
                }
                return -1;
            }
            catch
            {
                return -1;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: einen Parameter des RFID-Reader setzen
        ********************************************************************************************/
        public bool SetParameter(int p_nr, int p_value, bool t_ready)
        {
            try
            {
                // Command "P0" plus number and value, two hex digits each; (0x1C, 0x10) gives
                // "P01C10". Success needs a reply starting with "p0" and no error code.
                MainForm.myRFIDPort.SendeMessage = "P0" + p_nr.ToString("X2") + p_value.ToString("X2");
                                          
                SendCmd(MainForm.myRFIDPort.SendeMessage, t_ready, true);
                if (MainForm.myRFIDPort.WaitEmpfang())
                {
                    if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 2) == "p0")
                    {
                        return true;
                    }
                    return false;
                }
                return false;
            }
            catch
            {
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   true wenn ok, false bei Fehler
        * Erklärung: Reset auf Reader
        ********************************************************************************************/
        public bool SetReset()
        {
            lock (thisLock)
            {
                try
                {
                    // Command "N0", sent under thisLock. Success needs a reply starting with "n0".
                    MainForm.myRFIDPort.SendeMessage = "N0";
                        
                    SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
                    if (MainForm.myRFIDPort.WaitEmpfang())
                    {
                        if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 2) == "n0")
                        {
                            return true;
                        }
                        return false;
                    }
                    return false;
                }
                catch (Exception)
                {
                    return false;
                }
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: einen Parameter des RFID-Reader setzen
        ********************************************************************************************/
        private bool SetLED_On()
        {
            try
            {
                // Output command "O0" + "1" + "1" + state. The LED methods use "1" as the third
                // character and the horn methods "5". The last character is 0, 1 or 2 in the Off,
                // On and Flash variants. Every variant expects a reply starting with "o01".
                MainForm.myRFIDPort.SendeMessage = "O0" + "1" + "1" + "1";
                                            
                SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
                if (MainForm.myRFIDPort.WaitEmpfang())
                {
                    if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 3) == "o01")
                    {
                        return true;
                    }
                    return false;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: einen Parameter des RFID-Reader setzen
        ********************************************************************************************/
        private bool SetLED_Flash()
        {
            try
            {
                // Same output command with state 2.
                MainForm.myRFIDPort.SendeMessage = "O0" + "1" + "1" + "2";
                                       
                SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
                if (MainForm.myRFIDPort.WaitEmpfang())
                {
                    if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 3) == "o01")
                    {
                        return true;
                    }
                    return false;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: einen Parameter des RFID-Reader setzen
        ********************************************************************************************/
        private bool SetLED_Off()
        {
            try
            {
                // Same output command with state 0.
                MainForm.myRFIDPort.SendeMessage = "O0" + "1" + "1" + "0";

                SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
                if (MainForm.myRFIDPort.WaitEmpfang())
                {
                    if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 3) == "o01")
                    {
                        return true;
                    }
                    return false;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: einen Parameter des RFID-Reader setzen
        ********************************************************************************************/
        private bool SetHupe_On()
        {
            try
            {
                // Horn variant: third character "5", state 1.
                MainForm.myRFIDPort.SendeMessage = "O0" + "1" + "5" + "1";

                SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
                if (MainForm.myRFIDPort.WaitEmpfang())
                {
                    if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 3) == "o01")
                    {
                        return true;
                    }
                    return false;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: einen Parameter des RFID-Reader setzen
        ********************************************************************************************/
        private bool SetHupe_Flash()
        {
            try
            {
                // Horn variant with state 2.
                MainForm.myRFIDPort.SendeMessage = "O0" + "1" + "5" + "2";

                SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
                if (MainForm.myRFIDPort.WaitEmpfang())
                {
                    if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 3) == "o01")
                    {
                        return true;
                    }
                    return false;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: einen Parameter des RFID-Reader setzen
        ********************************************************************************************/
        private bool SetHupe_Off()
        {
            try
            {
                // Horn variant with state 0.
                MainForm.myRFIDPort.SendeMessage = "O0" + "1" + "5" + "0";
                 
                SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
                if (MainForm.myRFIDPort.WaitEmpfang())
                {
                    if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 3) == "o01")
                    {
                        return true;
                    }
                    return false;
                }
                return false;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: OK_Signalisierung
        ********************************************************************************************/
        private void OK_Signal()
        {
            // One short beep: horn on, then off as soon as the on command's reply has arrived, so
            // the beep lasts about one command round trip.
            SetHupe_On();
            SetHupe_Off();
        }

        /********************************************************************************************
        * Rückgabeparameter:   keine;
        * Erklärung: Not_OK_Signalisierung
        ********************************************************************************************/
        private void Not_OK_Signal()
        {
            // Two short beeps, each an on/off pair as in OK_Signal.
            SetHupe_On();
            SetHupe_Off();
            SetHupe_On();
            SetHupe_Off();
        }

        public GeraeteDat GetGeraeteDat()
        {
            // Reads the field under thisLock. OnRfidTimerTick uses it as the source for write
            // codes 9–13 and 16.
            lock (thisLock)
            {
                return GeraeteDat;
            }
        }

        public void SetGeraeteDat(GeraeteDat daten)
        {
            // Replaces the record that write codes 9–13 and 16 take their data from.
            lock (thisLock)
            {
                GeraeteDat = daten;
            }
        }
        /// <summary>
        /// Resets the cached record before a read fills it: empty text, zero indices, current date,
        /// pruefintervall 12, leit_laenge 5, leit_quersch 1.5f, anz_leiter 3. Runs without
        /// thisLock.
        /// </summary>
        public void ClrGeraeteDat()
        {
            GeraeteDat.ident_nr = "";
            GeraeteDat.hersteller = "";
            GeraeteDat.serien_nr = "";
            GeraeteDat.abteilung = "";
            GeraeteDat.bezeichnung = "";
            GeraeteDat.bemerkung = "";
            GeraeteDat.pr_ablauf_name = "";
            GeraeteDat.pr_ablauf_index = 0;
            GeraeteDat.pr_ablauf = 0;
            GeraeteDat.geraete_index = 0;
            GeraeteDat.pr_optionen = 00;
            GeraeteDat.pr_datum = DateTime.Now;
            GeraeteDat.next_pruefung = DateTime.Now;
            GeraeteDat.pruefintervall = 12;
            GeraeteDat.p_nenn = 0;
            GeraeteDat.leit_laenge = 5;
            GeraeteDat.leit_quersch = 1.5f;
            GeraeteDat.anz_leiter = 3;
        }

        public Ergebnisse GetErgebnisse()
        {
            // Source for write codes 14 and 16.
            lock (thisLock)
            {
                return Ergebnisse;
            }
        }

        public void SetErgebnisse(Ergebnisse daten)
        {
            // Replaces the record that write codes 14 and 16 take their data from.
            lock (thisLock)
            {
                this.Ergebnisse = daten;
            }
        }

        /// <summary>
        /// Empties the cached results before codes 6 or 8 read them. pruefung is reset to 1, not 0.
        /// </summary>
        public void ClrErgebnissDat()
        {
            Ergebnisse.ger_ident_nr = "";
            Ergebnisse.pr_datum = DateTime.Now;
            Ergebnisse.landeskenner = 0;
            Ergebnisse.pr_ablauf_index = 0;
            Ergebnisse.pr_ablauf_name = "";
            Ergebnisse.pr_ablauf = 0;
            Ergebnisse.pr_ablauf_gestestet = 0;
            Ergebnisse.pr_ablauf_ok = 0;
            Ergebnisse.zusatz_pruefung = 0;
            Ergebnisse.auftrags_nr = "";
            Ergebnisse.ort_datum = "";
            Ergebnisse.messgeraet = "";
            Ergebnisse.sn_messgeraet = "";
            Ergebnisse.soft_version = "";
            Ergebnisse.pruef_firma = "";
            Ergebnisse.pruefer_name = "";
            Ergebnisse.pruefung = 1;
            Ergebnisse.bemerkung = "";
        }

        public MwDat GetMwDat()
        {
            // Source for write codes 15 and 16.
            lock (thisLock)
            {
                return MwDat;
            }
        }

        public void SetMwDat(MwDat daten)
        {
            // Replaces the record that write codes 15 and 16 take their data from.
            lock (thisLock)
            {
                this.MwDat = daten;
            }
        }
        public void ClrMessWerte()
        {
            // Clears every measurement group. ClrMessWerteIABL and ClrMessWerteIPABL both reset
            // the shared IABLMwDat fields mw_uvers, mw_pabl_dc, mw_pabl_dc_peak, gw_pabl_dc and
            // mw_iabl_reserve4.
            ClrMessWerteRSL();
            ClrMessWerteRISO();
            ClrMessWerteIEA();
            ClrMessWerteIABL();
            ClrMessWerteIPABL();
            ClrMessWerteIBER();
            ClrMessWerteFUNKT();
            ClrMessWertePELV();
            ClrMessWerteKABEL();
        }

        public void ClrMessWerteRSL()
        {
            MwDat.RSLMwDat.mw_usl = 0;
            MwDat.RSLMwDat.mw_isl = 0;
            MwDat.RSLMwDat.mw_rsl = 0;
            MwDat.RSLMwDat.mw_rsl_peak = 0;
            MwDat.RSLMwDat.gw_rsl = 0;
            MwDat.RSLMwDat.mw_rsl_leit_laenge = 0;
            MwDat.RSLMwDat.mw_rsl_reserve1 = 0;
            MwDat.RSLMwDat.mw_rsl_reserve2 = 0;
            MwDat.RSLMwDat.mw_rsl_reserve3 = 0;
            MwDat.RSLMwDat.mw_rsl_reserve4 = 0;
        }

        public void ClrMessWerteRISO()
        {
            MwDat.RIsoMwDat.mw_uiso = 0;
            MwDat.RIsoMwDat.mw_iiso = 0;
            MwDat.RIsoMwDat.mw_riso = 0;
            // The three peak values start at 100.0f, not 0 like the rest.
            MwDat.RIsoMwDat.mw_riso_peak_prim_pe = 100.0f;
            MwDat.RIsoMwDat.mw_riso_peak_sek_pe = 100.0f;
            MwDat.RIsoMwDat.mw_riso_peak_prim_sek = 100.0f;
            MwDat.RIsoMwDat.gw_uiso_prim_pe = 0;
            MwDat.RIsoMwDat.gw_riso_prim_pe = 0;
            MwDat.RIsoMwDat.gw_uiso_sek_pe = 0;
            MwDat.RIsoMwDat.gw_riso_sek_pe = 0;
            MwDat.RIsoMwDat.gw_uiso_prim_sek = 0;
            MwDat.RIsoMwDat.gw_riso_prim_sek = 0;
            MwDat.RIsoMwDat.mw_riso_reserve1 = 0;
            MwDat.RIsoMwDat.mw_riso_reserve2 = 0;
            MwDat.RIsoMwDat.mw_riso_reserve3 = 0;
            MwDat.RIsoMwDat.mw_riso_reserve4 = 0;
        }
        public void ClrMessWerteIEA()
        {
            MwDat.IEAMwDat.mw_uea = 0;
            MwDat.IEAMwDat.mw_iea = 0;
            MwDat.IEAMwDat.mw_iea_peak = 0;
            MwDat.IEAMwDat.gw_iea = 0;
            MwDat.IEAMwDat.mw_iea_reserve1 = 0;
            MwDat.IEAMwDat.mw_iea_reserve2 = 0;
            MwDat.IEAMwDat.mw_iea_reserve3 = 0;
            MwDat.IEAMwDat.mw_iea_reserve4 = 0;
        }

        public void ClrMessWerteIABL()
        {
            MwDat.IABLMwDat.mw_iabl = 0;
            MwDat.IABLMwDat.mw_iabl_peak = 0;
            MwDat.IABLMwDat.mw_uvers = 0;
            MwDat.IABLMwDat.gw_iabl = 0;
            MwDat.IABLMwDat.mw_pabl_dc = 0;
            MwDat.IABLMwDat.mw_pabl_dc_peak = 0;
            MwDat.IABLMwDat.gw_pabl_dc = 0;
            MwDat.IABLMwDat.mw_iabl_reserve4 = 0;
        }

        public void ClrMessWerteIPABL()
        {
            MwDat.IABLMwDat.mw_pabl = 0;
            MwDat.IABLMwDat.mw_pabl_peak = 0;
            MwDat.IABLMwDat.mw_uvers = 0;
            MwDat.IABLMwDat.gw_pabl = 0;
            MwDat.IABLMwDat.mw_pabl_dc = 0;
            MwDat.IABLMwDat.mw_pabl_dc_peak = 0;
            MwDat.IABLMwDat.gw_pabl_dc = 0;
            MwDat.IABLMwDat.mw_iabl_reserve4 = 0;
        }

        public void ClrMessWerteIBER()
        {
            MwDat.IBMwDat.mw_ib = 0;
            MwDat.IBMwDat.mw_ib_peak = 0;
            MwDat.IBMwDat.mw_ifehler = 0;
            MwDat.IBMwDat.mw_ifehler_peak = 0;
            MwDat.IBMwDat.mw_uvers = 0;
            MwDat.IBMwDat.gw_ib = 0;
            MwDat.IBMwDat.mw_ib_reserve1 = 0;
            MwDat.IBMwDat.mw_ib_reserve2 = 0;
            MwDat.IBMwDat.mw_ib_reserve3 = 0;
            MwDat.IBMwDat.mw_ib_reserve4 = 0;
        }

        public void ClrMessWerteFUNKT()
        {
            MwDat.FunktMwDat.mw_funkt_u_l1 = 0;
            MwDat.FunktMwDat.mw_funkt_u_l2 = 0;
            MwDat.FunktMwDat.mw_funkt_u_l3 = 0;
            MwDat.FunktMwDat.mw_funkt_i_l1 = 0;
            MwDat.FunktMwDat.mw_funkt_i_l2 = 0;
            MwDat.FunktMwDat.mw_funkt_i_l3 = 0;
            MwDat.FunktMwDat.mw_funkt_ifehler = 0;
            MwDat.FunktMwDat.mw_funkt_ifehler_peak = 0;
            MwDat.FunktMwDat.mw_funkt_p = 0;
            MwDat.FunktMwDat.gw_funkt_ifehler = 0;
            MwDat.FunktMwDat.mw_funkt_test_ok = 0;
            MwDat.FunktMwDat.mw_funkt_reserve2 = 0;
            MwDat.FunktMwDat.mw_funkt_reserve3 = 0;
            MwDat.FunktMwDat.mw_funkt_reserve4 = 0;
        }

        public void ClrMessWertePELV()
        {
            MwDat.PelvMwDat.mw_pelv_upe = 0;
            MwDat.PelvMwDat.mw_pelv_upe_peak = 0;
            MwDat.PelvMwDat.gw_pelv_upe = 0;
            MwDat.PelvMwDat.mw_pelv_reserve1 = 0;
            MwDat.PelvMwDat.mw_pelv_reserve2 = 0;
            MwDat.PelvMwDat.mw_pelv_reserve3 = 0;
            MwDat.PelvMwDat.mw_pelv_reserve4 = 0;
        }

        public void ClrMessWerteKABEL()
        {
            MwDat.KabelMwDat.mw_kabel_ileitung = 0;
            MwDat.KabelMwDat.mw_kabel_rleitung = 0;
            MwDat.KabelMwDat.mw_kabel_rleitung_peak = 0;
            MwDat.KabelMwDat.mw_kabel_uleitung = 0;
            MwDat.KabelMwDat.kabel_leit_laenge = 0;
            MwDat.KabelMwDat.gw_kabel_rleitung = 0;
            MwDat.KabelMwDat.mw_kabel_u_verpolt = 0;
            MwDat.KabelMwDat.mw_kabel_r_l = 0;
            MwDat.KabelMwDat.mw_kabel_r_n = 0;
            MwDat.KabelMwDat.mw_kabel_r_pe = 0;
        }

        public bool WriteHexString(string hex_str, int start_page)
        {
            // Splits hex_str into commands of at most 96 bytes (192 hex characters), advancing 12
            // pages per command, so a page holds 8 bytes. For 382 bytes at page 60 it sends 96 at
            // 60, 96 at 72, 96 at 84 and 94 at 96. The first failed command returns false, and
            // earlier chunks stay written.
            int page = start_page;
            int i = 0;
            int wr_len = 0;
            // Byte count at two hex characters per byte. An odd trailing character is dropped.
            int hex_len = hex_str.Length / 2;
            // do-while: an empty string still sends one command of length 0, which WriteDaten pads
            // with 8 zero bytes.
            do
            {
                // A 96-byte chunk makes a 199-character command ("W01" + page + length + 192 data
                // characters). That keeps BuildCmdString's length field at two hex digits.
                if (hex_len > 96)
                {
                    wr_len = 96;
                    hex_len -= 96;
                }
                else
                {
                    wr_len = hex_len;
                    hex_len = 0;
                }
                // Passes the rest of the string. WriteDaten takes the first wr_len bytes from it.
                if (!WriteDaten(hex_str.Substring(i), page, wr_len))
                {
                    return false;
                }
                page += 12;
                // Advances by the hex characters just sent, 192 for a full chunk.
                i += 2 * wr_len;
            } while (hex_len > 0);
            return true;
        }

        public string ReadHexString(int dat_len, int start_page)
        {
            // Reads dat_len bytes in chunks of at most 96 from start_page, stepping 12 pages per
            // chunk like WriteHexString, and joins the hex replies. Any empty chunk makes the
            // whole result empty, which the Read* callers treat as failure.
            string hex_str = string.Empty;
            string rd_str = string.Empty;
            int page = start_page;

            int rd_len = 0;

            do
            {
                if ((int)dat_len > 96)
                {
                    rd_len = 96;
                    dat_len -= 96;
                }
                else
                {
                    rd_len = dat_len;
                    dat_len = 0;
                }
                rd_str = ReadDaten(page, (int)rd_len);
                if (rd_str == string.Empty)
                {
                    return string.Empty;
                }
                hex_str += rd_str;
                page += 12;
            } while (dat_len > 0);
            return hex_str;
        }

        public bool WritePage(string dat_str, int page, int page_len)
        {
            // Pads with "00" up to page_len bytes or cuts the data to page_len bytes. The header
            // carries page_len.
            MainForm.myRFIDPort.SendeMessage = "W01" + page.ToString("X2") + page_len.ToString("X2");

            int anzahl = dat_str.Length / 2;
            if (anzahl < page_len)
            {
                MainForm.myRFIDPort.SendeMessage += dat_str;
                while (anzahl++ < page_len)
                {
                    MainForm.myRFIDPort.SendeMessage += Convert.ToByte(0).ToString("X2");
                }
            }
            else
            {
                MainForm.myRFIDPort.SendeMessage += dat_str.Substring(0, page_len*2);
            }
            SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
            if (MainForm.myRFIDPort.WaitEmpfang())
            {
                if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 3) == "w01")
                {
                    return true;
                }
                return false;
            }
            return false;
        }

        public bool WriteDaten(string dat_str, int page, int laenge)
        {
            // The header length is laenge as passed. Data below 8 bytes is followed by zero bytes
            // up to 8, so laenge 3 with 6 hex characters sends header length "03", those 3 bytes
            // and 5 zero bytes. For 8 or more, exactly laenge bytes are taken from dat_str.
            MainForm.myRFIDPort.SendeMessage = "W01" + page.ToString("X2") + laenge.ToString("X2");
            
            if (laenge < 8)
            {
                // dat_str is appended uncut here, so it must hold exactly laenge bytes.
                // WriteHexString's last chunk does.
                MainForm.myRFIDPort.SendeMessage += dat_str;
                while (laenge++ < 8)
                {
                    MainForm.myRFIDPort.SendeMessage += Convert.ToByte(0).ToString("X2");
                }
            }
            else
            {
                MainForm.myRFIDPort.SendeMessage += dat_str.Substring(0, laenge * 2);
            }
            SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
            if (MainForm.myRFIDPort.WaitEmpfang())
            {
                // Success needs a reply starting with "w01" and no error code. Page and length in
                // the reply are not compared.
                if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 3) == "w01")
                {
                    return true;
                }
                return false;
            }
            return false;
        }

        public string ReadPage(int page, int page_len)
        {
            // Returns page_len bytes as hex from index 7 of a reply starting with "x01". Only that
            // prefix is checked, not the page and length fields.
            MainForm.myRFIDPort.SendeMessage = "X01" + page.ToString("X2") + page_len.ToString("X2");
            SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
            if (MainForm.myRFIDPort.WaitEmpfang())
            {
                if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 3) == "x01")
                {
                    return MainForm.myRFIDPort.EmpfMessage.Substring(7, page_len * 2);
                }
                return string.Empty;
            }
            return string.Empty;
        }

        public string ReadDaten(int page, int laenge)
        {
            // Same exchange as ReadPage. ReadHexString uses this one, and a missing or wrong reply
            // gives an empty string.
            MainForm.myRFIDPort.SendeMessage = "X01" + page.ToString("X2") + laenge.ToString("X2");
            SendCmd(MainForm.myRFIDPort.SendeMessage, true, true);
            if (MainForm.myRFIDPort.WaitEmpfang())
            {
                if (CeckError() == 0 && MainForm.myRFIDPort.EmpfMessage.Substring(0, 3) == "x01")
                {
                    return MainForm.myRFIDPort.EmpfMessage.Substring(7, laenge * 2);
                }
                return string.Empty;
            }
            return string.Empty;
        }

        // Umwandeln des scan_buf in einen String 

        public static string ByteArrayToString(byte[] arr,int laenge)
        {
            // Copies bytes as characters up to the first zero byte or the end of the array. For
            // example, {0x41, 0x42, 0, 0x43} gives "AB".
            string str = "";
            int pos = 0;
            while ((pos < arr.Length) && (arr[pos] != 0x00))
            {
                str += Convert.ToChar(arr[pos++]);
            }
            return str;
        }

        public static void StringToByteArray(ref byte[] arr,string str)
        {
            // Copies each character's low byte and zero-fills the rest of arr. str must not be
            // longer than arr, or indexing throws.
            int str_len = str.Length;

            int i = 0;
            for (i = 0; i < str_len; i++)
            {
                arr[i] = (byte)str[i];
            }

            for (i = str_len; i < arr.Length; i++)
            {
                arr[i] = 0;
            }
        }
    
        
       
        // Senden des Kommandostrings an die Appilkation 
        public bool SendCmd(string cmd, bool t_ready,  bool sync_timeout)
        {
            // Frames and writes cmd only when the port is open, and returns whether it was sent.
            // It does not wait for the reply; callers follow with WaitEmpfang and read
            // EmpfMessage.
            if (MainForm.myRFIDPort.IsOpen)
            {
                // The checksum is computed over the finished frame, including the leading S and
                // the trailing carriage return.
                string cmdStr = AddChecksum(BuildCmdString(cmd));  
                MainForm.myRFIDPort.WriteString(cmdStr, t_ready);
                return true;
            }
            return false; 
        }

        private string BuildCmdString(string cmd)
        {
            try
            {
                string cmdStr;

                // Length in hex after "S". Below 16 it gets a leading 0, so "V0" becomes "S02V0\r"
                // and a 199-character write becomes "SC7" + command + "\r".
                if (cmd.Length < 16)
                {
                    cmdStr = "S0";
                }
                else
                {
                    cmdStr = "S";
                }
                cmdStr = cmdStr + Convert.ToString(cmd.Length, 16).ToUpper() + cmd + '\r';
                return cmdStr;
            }
            catch
            {
                return string.Empty;   
            }
        }

        private string AddChecksum(string cmdStr)
        {
            try
            {
                // Appends the XOR (bcc) and the 8-bit wrapping sum (csb) of all frame characters,
                // two hex digits each. For "S02V0\r" the XOR is 0x3A and the sum 0x148 wraps to
                // 0x48, giving "S02V0\r3A48".
                byte tmp;
                byte bcc = 0;
                byte csb = 0;
                for (int i = 0; i < cmdStr.Length; i++)
                {
                    // Characters above 0xFF keep only their low byte.
                    tmp = (byte)(cmdStr[i]);
                    csb += tmp;
                    bcc ^= tmp;
                }

                string str = cmdStr;
                str += bcc.ToString("X2");
                str += csb.ToString("X2");
                return str;
            }
            catch
            {
                return string.Empty;   
            }
        }

        public string BuildChecksum(string cmdStr)
        {
            // Computes the same two check bytes as AddChecksum and returns them alone as four hex
            // characters, for example "3A48" for "S02V0\r".
            string str = string.Empty;
            try
            {
                byte tmp;
                byte bcc = 0;
                byte csb = 0;
                for (int i = 0; i < cmdStr.Length; i++)
                {
                    tmp = (byte)(cmdStr[i]);
                    csb += tmp;
                    bcc ^= tmp;
                }

                str += bcc.ToString("X2");
                str += csb.ToString("X2");
                return str;
            }
            catch
            {
                return string.Empty;   
            }
           
        }
    }
}
