/*
 * Keeps an on/off flag for each watched device (serial ports COM1 to COM3, COM7 and COM8,
 * Bluetooth, two memory sticks, the SD card, keyboard and mouse) and reacts to changes reported
 * through the events of DeviceNotificationsThread. The static constructor runs once, the first
 * time the type is used. It subscribes one private handler to each event, and only after that does
 * it start the notification thread. Every handler compares the reported state with its stored flag
 * and ignores a repeat; most handlers just store the new value. The COM8, Bluetooth and SD card
 * handlers also open or close the RFID or printer ports, reselect the database on the card and
 * show a short non-modal message, while the mouse handler shows or hides the cursor. The instance
 * properties all read the same static flags, so every instance sees one shared state.
 */
using System;
using System.Threading;
using System.Windows.Forms;
using Microsoft.WindowsCE.Forms;
using System.IO;


namespace Miteza
{
	public class DeviceNotifications
	{
		
		//--------------------------------------------------
		private static bool m_bCom1;
		/// <summary>
		/// These are static and shared by every instance, and each is written only by its matching
		/// handler below.
		/// </summary>
		private static bool m_bCom2;
		private static bool m_bCom3;
		private static bool m_bCom7;
		private static bool m_bCom8;
		private static bool m_bBt;
		private static bool m_bMemStick1;
		private static bool m_bMemStick2;
		private static bool m_bSDCard;
		private static bool m_bKeyBoard;
		private static bool m_bMouse;

		//--------------------------------------------------
		public bool Com1
		{
			get { return m_bCom1; }
		}
		public bool Com2
		{
			get { return m_bCom2; }
		}
		public bool Com3
		{
			get { return m_bCom3; }
		}
		public bool Com7
		{
			get { return m_bCom7; }
		}
		public bool Com8
		{
			get { return m_bCom8; }
		}
		public bool Bt
		{
			get { return m_bBt; }
		}
		public bool MemStick1
		{
			get { return m_bMemStick1; }
		}
		public bool MemStick2
		{
			get { return m_bMemStick2; }
		}
		public bool SDCard
		{
			get { return m_bSDCard; }
		}
		public bool KeyBoard
		{
			get { return m_bKeyBoard; }
		}
		public bool Mouse
		{
			get { return m_bMouse; }
		}

		//--------------------------------------------------
		static DeviceNotifications()
		{
			// Advances the splash progress bar, so Program.frmSplash must already exist when this
			// type is first touched; a failure here would abort the type's initialisation.
			Program.frmSplash.IncProgressBar();

			// COM1 to COM3 are not reset here, but as static bools they already start false.
			m_bCom7 = false;
			m_bCom8 = false;
			m_bBt = false;
			m_bMemStick1 = false;
			m_bMemStick2 = false;
			m_bSDCard = false;
			m_bKeyBoard = false;
			m_bMouse = false;

			// Each event gets exactly one handler, and because this runs once per type, none is
			// added twice.
			DeviceNotificationsThread.Com1StateChanged += new DeviceNotificationsThread.Com1StateChangeEventHandler(Com1StateChanged);
			DeviceNotificationsThread.Com2StateChanged += new DeviceNotificationsThread.Com2StateChangeEventHandler(Com2StateChanged);
			DeviceNotificationsThread.Com3StateChanged += new DeviceNotificationsThread.Com3StateChangeEventHandler(Com3StateChanged);
			DeviceNotificationsThread.Com7StateChanged += new DeviceNotificationsThread.Com7StateChangeEventHandler(Com7StateChanged);
			DeviceNotificationsThread.Com8StateChanged += new DeviceNotificationsThread.Com8StateChangeEventHandler(Com8StateChanged);
			DeviceNotificationsThread.BTStateChanged += new DeviceNotificationsThread.BTStateChangeEventHandler(BTStateChanged);
			DeviceNotificationsThread.MemStick1StateChanged += new DeviceNotificationsThread.MemStick1StateChangeEventHandler(MemStick1StateChanged);
			DeviceNotificationsThread.MemStick2StateChanged += new DeviceNotificationsThread.MemStick2StateChangeEventHandler(MemStick2StateChanged);
			DeviceNotificationsThread.SDCardStateChanged += new DeviceNotificationsThread.SDCardStateChangeEventHandler(SDCardStateChanged);
			DeviceNotificationsThread.KeyBoardStatechanged += new DeviceNotificationsThread.KeyBoardStatechangeEventHandler(KeyBoardStatechanged);
			DeviceNotificationsThread.MouseStateChanged += new DeviceNotificationsThread.MouseStateChangeEventHandler(MouseStateChanged);

			// Called last, so every handler above is already attached when the thread begins.
			DeviceNotificationsThread.StartThread();
		}
		//--------------------------------------------------
		public DeviceNotifications()
		{
		}
		//--------------------------------------------------

		//--------------------------------------------------
		private static void Com1StateChanged(bool state)
		{
			// Stores the new state only, and no other action follows a change on COM1.
			if (m_bCom1 != state)
			{
				m_bCom1 = state;
			}
		}
		//--------------------------------------------------
		//--------------------------------------------------
		private static void Com2StateChanged(bool state)
		{
			if (m_bCom2 != state)
			{
				m_bCom2 = state;
			}
		}
		//--------------------------------------------------
		//--------------------------------------------------
		private static void Com3StateChanged(bool state)
		{
			if (m_bCom3 != state)
			{
				m_bCom3 = state;
			}
		}
		//--------------------------------------------------
		//--------------------------------------------------
		private static void Com7StateChanged(bool state)
		{
			if (m_bCom7 != state)
			{
				m_bCom7 = state;
			}
		}
		//--------------------------------------------------
		//--------------------------------------------------
		private static void Com8StateChanged(bool state)
		{
			// Only a real change gets through, so the first report of true after start-up (the
			// flag starts false) runs the insert path.
			if (m_bCom8 != state)
			{
				m_bCom8 = state;

        // Created before the try so the finally block can hide it whatever path ran; Show is
        // skipped while a test is running, but Hide is still called.
        MessageBoxNoModal mb = new MessageBoxNoModal();
        try
        {
          if (state)
          {
            // When the main form is not active nothing is done, yet the flag above is already
            // updated, so a later report of the same state will not retry.
            if (MainForm.main_form_aktive)
            {
                if (!MainForm.TestFrm.GetTestGestartet())
                {
                  mb.Show("RFID-Scanner wird initialisiert!");
                }
                // Initialises the RFID port and reader only if the port is not already open; COM8
                // is also the PORT_NAME in Konstanten.ConstRFIDPort.
                if (!MainForm.myRFIDPort.IsOpen)
                {
                  MainForm.myRFIDPort.InitRFIDPort();
                  MainForm.myRfid.Init();
                }

              // Blocks this thread for 500 ms so the message stays visible before the finally
              // block hides it.
              System.Threading.Thread.Sleep(500);
            }
          }
          else
          {
            if (MainForm.main_form_aktive)
            {
                if (!MainForm.TestFrm.GetTestGestartet())
                {
                  mb.Show("RFID-Scanner wurde entfernt!");
                }
                // The RFID timeout is stopped before its port is closed.
                MainForm.myRfid.StopUeberwachungsTimeOut();

                MainForm.myRFIDPort.CloseRFIDPort();

              System.Threading.Thread.Sleep(3000);
            }
          }
        }
        catch (Exception ex)
        {
          // Any exception on either path ends in the removal teardown: stop the timeout, close the
          // port, show the removal message (unless a test runs) and wait 3000 ms.
          MainForm.myRfid.StopUeberwachungsTimeOut();

          MainForm.myRFIDPort.CloseRFIDPort();
          if (!MainForm.TestFrm.GetTestGestartet())
          {
            mb.Show("RFID-Scanner wurde entfernt!");
          }
          System.Threading.Thread.Sleep(3000);
        }
        finally
        {
          if (mb != null) mb.Hide();
        }
			}

		}
		//--------------------------------------------------
		//--------------------------------------------------
		private static void BTStateChanged(bool state)
		{
			// Same pattern as COM8: the flag is updated first, then the printer port is set up or
			// torn down.
			if (m_bBt != state)
			{
				m_bBt = state;

        MessageBoxNoModal mb = new MessageBoxNoModal();
        try
        {
          if (state)
          {
              // Acts only when a Bluetooth printer address is configured (non-empty) and the main
              // form is active; otherwise only the flag changes.
              if (IniConfig.BTDeviceAdresseDruckerPort != "" && MainForm.main_form_aktive)
              {
                  if (!MainForm.TestFrm.GetTestGestartet())
                  {
                    mb.Show("Bluetooth wird initialisiert!");
                  }
                  if ((!MainForm.batterie_betrieb_on && Program.m_myDigitalIOPort1.DigitalIOLine5) || !MainForm.neue_steuerkarte)
                  {
                      // Binds the configured device and PIN to COM7 and then opens the printer on
                      // that name, the same name as Konstanten.ConstDruckerPort.PORT_NAME.
                      BluetoothPort.CreateVitualPort("COM7", IniConfig.BTDeviceAdresseDruckerPort, IniConfig.BTDevicePinCodeDruckerPort);
                      MainForm.myDruckerPort.InitDruckerPort("COM7");
                  }

                  System.Threading.Thread.Sleep(500);
              }
          }
          else
          {
              if (IniConfig.BTDeviceAdresseDruckerPort != "" && MainForm.main_form_aktive)
              {
                  if (!MainForm.TestFrm.GetTestGestartet())
                  {
                    mb.Show("Bluetooth wurde entfernt!");
                  }
                  // The printer port is closed before the virtual Bluetooth port beneath it.
                  MainForm.myDruckerPort.CloseDruckerPort();
                  // This test has no battery-mode term, unlike the one used when the port was
                  // created.
                  if (Program.m_myDigitalIOPort1.DigitalIOLine5 || !MainForm.neue_steuerkarte)
                  {
                      if (BluetoothPort.m_bthVirtualPort != null)
                      {
                          BluetoothPort.Close();
                      }
                  }
                  // When CheckSysEinstellung(2048) is true, the printer port is cleared and
                  // reopened on COM2 instead.
                  if (MainForm.myDaten.CheckSysEinstellung(2048))
                  {
                      MainForm.myDruckerPort.ClearDruckerPort();
                      MainForm.myDruckerPort.InitDruckerPort("COM2");
                  }

                  System.Threading.Thread.Sleep(1000);
              }
          }
        }
        catch (Exception ex)
        {
          // An exception takes the removal teardown, but without the COM2 reopen and without a
          // wait.
          if (!MainForm.TestFrm.GetTestGestartet())
          {
            mb.Show("Bluetooth wurde entfernt!");
          }
          MainForm.myDruckerPort.CloseDruckerPort();
          if (Program.m_myDigitalIOPort1.DigitalIOLine5 || !MainForm.neue_steuerkarte)
          {
              if (BluetoothPort.m_bthVirtualPort != null)
              {
                  BluetoothPort.Close();
              }
          }
        }
        finally
        {
          if (mb != null) mb.Hide();
        }
			}
		}
		//--------------------------------------------------
		//--------------------------------------------------
		private static void MemStick1StateChanged(bool state)
		{
			if (m_bMemStick1 != state)
			{
				m_bMemStick1 = state;
			}
		}
		//--------------------------------------------------
		//--------------------------------------------------
		private static void MemStick2StateChanged(bool state)
		{
			if (m_bMemStick2 != state)
			{
				m_bMemStick2 = state;
			}
		}
		//--------------------------------------------------
		//--------------------------------------------------
		private static void SDCardStateChanged(bool state)
		{
			// A change is stored first; when the main form is not active, nothing else happens.
			if (m_bSDCard != state)
			{
				m_bSDCard = state;
        // There is no try block in this handler, so an exception, for example from GetFiles,
        // leaves the method.
        MessageBoxNoModal mb = new MessageBoxNoModal();
        if (MainForm.main_form_aktive)
        {
          if (state)
          {
              // The card counts as present only if its folder below the program path exists; if
              // not, the database selection is cleared and no message is shown.
              if (Directory.Exists(Konstanten.LW_StorageCard))
              {
                  if (!MainForm.TestFrm.GetTestGestartet())
                  {
                    mb.Show("SD-Karte wird initialisiert!");
                  }

                  if (System.IO.Path.HasExtension(Konstanten.DB_PathName + Konstanten.DB_Ext))
                  {
                      string[] ss = null;
                      // Lists every .sdf file in the card folder; DB_PathName already ends with
                      // "/".
                      ss = System.IO.Directory.GetFiles(Konstanten.DB_PathName, "*" + Konstanten.DB_Ext);
                      String DBName;
                      foreach (String Dbs in ss)
                      {
                          // Dateiname, ohne Extension ausgeben
                          DBName = System.IO.Path.GetFileNameWithoutExtension(Dbs);
                          // Skips the files named DB_PR_FestName and DB_PR_VarName. Every other
                          // file is taken in turn, and the loop stops at IniConfig.DatenbankName;
                          // if none matches, the last one GetFiles returned stays. Example: A.sdf,
                          // B.sdf and a configured name C give B.
                          if (DBName.CompareTo(Konstanten.DB_PR_FestName) != 0 &&
                              DBName.CompareTo(Konstanten.DB_PR_VarName) != 0)
                          {
                              MainForm.akt_db_name = DBName;
                              if (MainForm.akt_db_name == IniConfig.DatenbankName)
                              {
                                  break;
                              }
                          }
                      }

                      // akt_db_name is not cleared before the loop, so with no other .sdf on the
                      // card it keeps its earlier value; only if that is null are the configured
                      // path and name reset.
                      if (MainForm.akt_db_name != null)
                      {
                          AutoForm.change_db_daten = true;
                          SetupForm.change_db_daten = true;
                          PrueflingsAuswahl.change_db_daten = true;
                      }
                      else
                      {
                          IniConfig.DatebbankPath = Konstanten.DB_PathName;
                          IniConfig.DatenbankName = "";
                      }
                    }


                  MainForm.msg_sdcard_out = false;//002
                  System.Threading.Thread.Sleep(500);

                  if (mb != null) mb.Hide();
              }
              else
              {
                AutoForm.change_db_daten = true;
                SetupForm.change_db_daten = true;
                PrueflingsAuswahl.change_db_daten = true;
                MainForm.akt_db_name = null;
              }
            }
            else
            {
                // On removal, all three change_db_daten flags are set and the current database
                // name is cleared, with a 1000 ms message.
                if (!MainForm.TestFrm.GetTestGestartet())
                {
                  mb.Show("SD-Karte wurde entfernt!");
                }
                AutoForm.change_db_daten = true;
                SetupForm.change_db_daten = true;
                PrueflingsAuswahl.change_db_daten = true;
                MainForm.akt_db_name = null;
                System.Threading.Thread.Sleep(1000);
                if (mb != null) mb.Hide();
            }
        }
			}
		}
		//--------------------------------------------------
		//--------------------------------------------------
		private static void KeyBoardStatechanged(bool state)
		{
			if (m_bKeyBoard != state)
			{
				m_bKeyBoard = state;
			}
		}
		//--------------------------------------------------
		//--------------------------------------------------
		private static void MouseStateChanged(bool state)
		{
			// The cursor is switched on with the first true report and off when the mouse goes
			// away.
			if (m_bMouse != state)
			{
				m_bMouse = state;
				if(m_bMouse==true)
				{
					MainForm.CursorOn();
				}
				else
				{
					MainForm.CursorOff();
				}
			}
		}
		//--------------------------------------------------
	}
}
