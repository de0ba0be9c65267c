/*
 * Holds the program-wide fixed values: version numbers, a watchdog switch, measurement limits,
 * screen sizes, file paths, serial port settings per device, start and end colour pairs for
 * buttons, and short test keys. Nearly everything is const or static, so members are used through
 * the class name, and the instance part is only an empty IDisposable. The static path strings are
 * built from one another in the order written. A field read in an initializer above its own
 * declaration would still be null, so a new path must come below the fields it uses.
 */
using System;


using InTheHand.Net;
using System.IO.Ports;
using System.Xml.Serialization;
using System.Drawing;


namespace Miteza
{
	partial class Konstanten:IDisposable
	{
		/// <summary>
		/// No resources are held; the flag only makes Dispose act once.
		/// </summary>
		private bool disposed = false;

		public Konstanten()
		{
		}

		/// <summary>
		/// Reached only if Dispose was not called first, since Dispose suppresses finalization.
		/// </summary>
		~Konstanten()
		{
			Dispose();
		}

		public void Dispose()
		{
			if (disposed) return;
			disposed = true;
			System.GC.SuppressFinalize(this);
		}
		//****************************************
		// Allgemeine Daten
		//****************************************
		public const string DefaultNamespace = "Miteza";
		public const string Pruefgeraete_Name  = "TELVEREN ST 750";
		/// <summary>
		/// 130 matches the text "Version 1.30" on the next line, so both must change together.
		/// </summary>
		public const short SOFTWARE_VERSION = 130;
		public const string Pruefgeraete_Version  = "Version 1.30";
		public const short DB_MINDESTVERSION_GERAET = 100;
		public const string DB_DATENBANKVERSION = "Datenbankversion";

		public const string DELIM_IDENT_NR = " <>?:*;,!#~&|@";
		public const int ISDATENBANKVERSION = 7;

		public const ushort GerEinstellungen = 1;


		public const string GeheimPasswort = "<GEHEIMPASSWORT>";
		public const string DefaultPasswort = "Telveren";
		//****************************************
		// WachDog
		//****************************************

		private static bool bWatchDog = true;
		public const int Watch_Dog_Wait = 30000;
		public const int Watch_Dog_Periode = 15000;

		/// <summary>
		/// Starts as true, but nothing here starts the timer; only a change made through the setter
		/// calls into the watchdog.
		/// </summary>
		public static bool WatchDog
		{
			get
			{
				return bWatchDog;
			}

			set
			{

				// Assigning the current value does nothing.
				if (value != bWatchDog)
				{
					// Stored before the native call, so the flag shows the requested state even
					// when the call throws and the empty catch hides the error.
					bWatchDog = value;
					try
					{
						if (value)
						{
							Win32ApiPInvoke.StartWatchDogTimer(MainForm.WatchDog, 0);
						}
						else
						{
							Win32ApiPInvoke.StopWatchDogTimer(MainForm.WatchDog, 0);
						}
					}
					catch(Exception ex)
					{}
				}
			}
		}
		
		//****************************************
		// Verzeichnis Daten
		// und Dateien
		//****************************************

		public static DateTime MYNULLDATE = new DateTime(1900, 1, 1);

		
		public const ushort TestIntervall = 0;
		public const bool AlleAnzeigen = true;
		public const ushort Einstellung = 351;

		public const float P_NENN = 3.5f;
		public const float KAPPA = 56;
		public const float RSL_MAX_LAENGE = 50f;
		public const float RSL_MAX_SONDE = 10f;
		public const float RSL_RES_UEBERG = 0.2f;
		public const float GW_EING_RES = 100f;
		public const float GW_SHORT = 0.01f;
		public const float GW_BER_SPG = 50;
		public const float GW_SPG_PE_LN = 5f;
		public const float KALIBR_KONST = 0.005f;
		public const int m_Sek = 10000;
		/// <summary>
		/// 10,000,000 is the number of 100-nanosecond ticks per second used by DateTime and
		/// TimeSpan.
		/// </summary>
		public const int Sek_Ticks = 10000000;
		public const int TIME_WARNSCHWELLE1 = 120000;
		/// <summary>
		/// Evaluates to 10000, so TIME_WARNSCHWELLE1 at 120000 is twelve times this value.
		/// </summary>
		public const int TIME_WARNSCHWELLE2 = 1 * m_Sek;
		
		public const int SREEN_WIDTH = 320;//320
		public const int SREEN_HIGHT = 240;//240
		
		/// <summary>
		/// With a screen height of 240, a panel 180 high leaves 60.
		/// </summary>
		public const int PANEL_HIGHT = 180;

		
		/// <summary>
		/// Location is the full path of the running assembly, so this is the folder holding the
		/// program.
		/// </summary>
		public static string ApplicationPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location);


		/// <summary>
		/// Written with backslashes, while the paths below append "/" to ApplicationPath.
		/// </summary>
		public static string LW_FFSDISK = "\\FFSDISK\\";
		/// <summary>
		/// Example: "&lt;ApplicationPath&gt;/SDCard". DeviceNotifications tests whether this folder
		/// exists when a card is reported.
		/// </summary>
		public static string LW_StorageCard = ApplicationPath + "/SDCard";
		
		/// <summary>
		/// DB_LW and HEX_LW both equal LW_StorageCard, so user databases and hex files are expected
		/// on the card.
		/// </summary>
		public static string DB_LW = LW_StorageCard;
		public static string DB_Ext = ".sdf";
		public static string DB_FileName = "Datenbank";
		public static string DB_PR_FestName = "Pruefablauf_fest";
		public static string DB_PR_VarName = "Pruefablauf_var";
		//---------------------
		public static string DB_LeerPathName = ApplicationPath + "/";
		/// <summary>
		/// Example: with LW_StorageCard "<ApplicationPath>/SDCard" this gives "<ApplicationPath>/SDCard/".
		/// </summary>
		public static string DB_PathName = DB_LW + "/";
		public static int DB_BACKUPCOUNT = 5;

		public static string AppPathName = ApplicationPath + "/";
		/// <summary>
		/// Example: "&lt;ApplicationPath&gt;/Pruefablauf_fest.sdf"; both fixed databases live
		/// beside the program, not on the card.
		/// </summary>
		public static string DB_PruefablaufFest = ApplicationPath + "/" + DB_PR_FestName + DB_Ext;
		public static string DB_PruefablaufVar = ApplicationPath + "/" + DB_PR_VarName + DB_Ext;

		public static string HEX_LW = LW_StorageCard;
		public static string HEX_Ext = ".hex";
		public static string HEX_FileName_1 = "Telveren750";
		public static string HEX_FileName_TN_1 = "607636";
		public static string HEX_FileName_2 = "Telveren750_V200";
		public static string HEX_FileName_TN_2 = "10027932";
		
		public static string Log_FileName = "Update";
		public static string Log_Ext = ".log";
		//------------------
		public static string HEX_Path = HEX_LW + "/";
		/// <summary>
		/// Example: "&lt;ApplicationPath&gt;/SDCard/" + HEX_FileName_1 + ".hex"; each of these four
		/// joins a name with HEX_Path and HEX_Ext.
		/// </summary>
		public static string HEX_File_1 = HEX_Path + HEX_FileName_1 + HEX_Ext;
		public static string HEX_File_TN_1 = HEX_Path + HEX_FileName_TN_1 + HEX_Ext;
		public static string HEX_File_2 = HEX_Path + HEX_FileName_2 + HEX_Ext;
		public static string HEX_File_TN_2 = HEX_Path + HEX_FileName_TN_2 + HEX_Ext;
		
		//----------------------
		public static string PathXSDSchemaIniST750 = ApplicationPath + "/IniST750.xsd";
		/// <summary>
		/// The XML settings files sit beside the program, each with its XSD schema.
		/// </summary>
		public static string PathXMLIniST750 = ApplicationPath + "/IniST750.xml";

		public static string PathXSDSchemaIniConfig = ApplicationPath + "/IniConfig.xsd";
		public static string PathXMLIniConfig = ApplicationPath + "/IniConfig.xml";

		//******************************************************
		// Parameter für Port (PC)
		//******************************************************	
		public struct ConstPcPort
		{
			/// <summary>
			/// The PC link and the scanner below both name COM2 with the same 9600 baud, 8 data
			/// bits, no parity and one stop bit.
			/// </summary>
			public const string PORT_NAME = "COM2";
			public const int BAUD_RATE = 9600;
			public const int DATA_BIT = 8;
			public const Parity PARITY_BIT = Parity.None;
			public const StopBits STOP_BIT = StopBits.One;

		}

		
		//******************************************************
		// Parameter für Port (Drucker)
		//******************************************************	
		public struct ConstDruckerPort
		{
			/// <summary>
			/// COM7 is the name DeviceNotifications gives the Bluetooth virtual port before it
			/// opens the printer on it.
			/// </summary>
			public const string PORT_NAME = "COM7";
			public const int BAUD_RATE = 9600;
			public const int DATA_BIT = 8;
			public const Parity PARITY_BIT = Parity.None;
			public const StopBits STOP_BIT = StopBits.One;

			public const string BT_DEVICE_NAME = "";
			public const string BT_DEVICE_ADRESSE = "";
			public const string BT_DEVICE_PIN_CODE = "";
		}

		
		//******************************************************
		// Parameter für Port (Scaner)
		//******************************************************	
		public struct ConstScanerPort
		{
			public const string PORT_NAME = "COM2";
			public const int BAUD_RATE = 9600;
			public const int DATA_BIT = 8;
			public const Parity PARITY_BIT = Parity.None;
			public const StopBits STOP_BIT = StopBits.One;
		}

		
		//******************************************************
		// Parameter für RFID
		//******************************************************
		public struct ConstRFIDPort
		{
			/// <summary>
			/// COM8 is the port whose arrival and removal DeviceNotifications.Com8StateChanged
			/// handles, and it runs at 19200 baud.
			/// </summary>
			public const string PORT_NAME = "COM8";
			public const int BAUD_RATE = 19200;
			public const int DATA_BIT = 8;
			public const Parity PARITY_BIT = Parity.None;
			public const StopBits STOP_BIT = StopBits.One;
		}
		
		//******************************************************
		// Parameter für Messdaten
		//******************************************************
		public struct ConstMessPort
		{
			/// <summary>
			/// This is the only port here with even parity, and the fastest at 57600 baud.
			/// </summary>
			public const string PORT_NAME = "COM3";
			public const int BAUD_RATE = 57600;
			public const int DATA_BIT = 8;
			public const Parity PARITY_BIT = Parity.Even;
			public const StopBits STOP_BIT = StopBits.One;
		}
		
		//****************************
		//	Standartbuttons
		//****************************
		public static Color StartButtonStartColor = Color.FromArgb(192, 255, 192);
		/// <summary>
		/// Every button kind has a start and end colour, the pair a gradient such as
		/// GradientPanel's StartColor and EndColor takes.
		/// </summary>
		public static Color StartButtonEndColor = Color.Green;
		public static Color StopButtonStartColor = Color.FromArgb(255, 192, 192);
		public static Color StopButtonEndColor = Color.Red;
		public static Color DelButtonStartColor = Color.FromArgb(255, 192, 192);
		public static Color DelButtonEndColor = Color.Red;
		public static Color ErrorButtonStartColor = Color.FromArgb(255, 192, 192);
		public static Color ErrorButtonEndColor = Color.Red;

		public static Color BackButtonStartColor = Color.FromArgb(192, 192, 255);
		public static Color BackButtonEndColor = Color.Blue;
		public static Color ResetButtonStartColor = Color.FromArgb(192, 192, 255);
		public static Color ResetButtonEndColor = Color.Blue;
		
		public static Color SetupButtonStartColor = Color.White;
		public static Color SetupButtonEndColor = Color.DimGray;
		public static Color SaveButtonStartColor = Color.White;
		public static Color SaveButtonEndColor = Color.DimGray;
		public static Color EingabeButtonStartColor = Color.White;
		public static Color EingabeButtonEndColor = Color.DimGray;
		public static Color AutoButtonStartColor = Color.White;
		public static Color AutoButtonEndColor = Color.DimGray;
		public static Color ZusatzPrButtonStartColor = Color.White;
		public static Color ZusatzPrButtonEndColor = Color.DimGray;
		public static Color GrenzWerteButtonStartColor = Color.White;
		public static Color GrenzWerteButtonEndColor = Color.DimGray;
		public static Color PauseButtonStartColor = Color.White;
		public static Color PauseButtonEndColor = Color.DimGray;
		public static Color MesswerteButtonStartColor = Color.White;
		public static Color MesswerteButtonEndColor = Color.DimGray;
		public static Color PolarityButtonStartColor = Color.White;
		public static Color PolarityButtonEndColor = Color.DimGray;
		public static Color InfoButtonStartColor = Color.White;
		public static Color InfoButtonEndColor = Color.DimGray;
		public static Color BildTextButtonStartColor = Color.White;
		public static Color BildTextButtonEndColor = Color.DimGray;

		public static Color LeftButtonStartColor = Color.White;
		public static Color LeftButtonEndColor = Color.DimGray;
		public static Color RightButtonStartColor = Color.White;
		public static Color RightButtonEndColor = Color.DimGray;
		public static Color OkButtonStartColor = Color.White;
		public static Color OkButtonEndColor = Color.DimGray;
		public static Color NextButtonStartColor = Color.White;
		public static Color NextButtonEndColor = Color.DimGray;
		//********
		public static Color ShiftButtonStartColor = Color.White;
		public static Color ShiftButtonEndColor = Color.DimGray;
		public static Color UmlauteButtonStartColor = Color.White;
		public static Color UmlauteButtonEndColor = Color.DimGray;
		public static Color SonderButtonStartColor = Color.White;
		public static Color SonderButtonEndColor = Color.DimGray;
		public static Color AlphaNumButtonStartColor = Color.White;
		public static Color AlphaNumButtonEndColor = Color.DimGray;
	
		public const string TEST_KENN_SICHTK = "Sichtk";
		public const string TEST_KENN_RSL = "RSL";
		public const string TEST_KENN_RISO = "RIso";
		public const string TEST_KENN_IEA = "IEA";
		public const string TEST_KENN_IPE = "IPE";
		public const string TEST_KENN_IABL = "IABL";
		public const string TEST_KENN_PABL = "PABL";
		public const string TEST_KENN_IBER = "IBer";
		public const string TEST_KENN_FUNKT = "Funkt";
		public const string TEST_KENN_PELV = "PELV";
		public const string TEST_KENN_KABEL = "Kabel";
		public const string TEST_KENN_KABEL_POLUNG = "Kabelpol";
		public const string TEST_KENN_LN_PE = "LNPE";
		public const string TEST_KENN_ANSCHL_TEST = "Durchg";
		public const string TEST_KENN_VERBR_SPG_LN = "VerbrSpg";
		public const string TEST_KENN_SPG_PE_NETZ = "SpgPENetz";
		public const string TEST_KENN_AUTO = "Auto";

	}

}
