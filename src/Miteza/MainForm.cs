/*
 * Main window of a hand-held tester. It keeps program-wide state in static fields: the shared
 * serial ports and data objects, the bitmasks of selected, run and failed tests, and the battery
 * and watchdog flags. One 320x240 form carries a three-level menu. main_panel picks the 701/702,
 * 751 or automatic procedure, sk_panel picks one of three variants and merges its bit into
 * selekt_maske_pr_ablauf, and panel_man_test runs single tests; each test sets its bit through
 * myDaten and shows the shared InfoFrm modally, and back walks the levels in reverse. Load opens
 * the ports, reads base data from the device in four retried stages, then starts a one-second
 * timer that refreshes the watchdog and runs Akku_Check.
 */
using System;
using System.IO;
using System.Globalization;
using System.Runtime.InteropServices;
using System.Threading;
using System.Drawing;
using System.Data;
using System.Windows.Forms;
using Microsoft.WindowsCE.Forms;

namespace Miteza
{
  public partial class MainForm : Form
  {
    // Declare members of the Win32 API to be used.
    [DllImport("coredll.dll", CharSet = CharSet.Auto)]
    public extern static void OutputDebugString(String message);
    // Member variables.

    private bool form_in_aktion = false;

    //
    // Class wide variables.
    //

    public static String akt_db_name = null;

    /// <summary>
    /// Bitmask of tests whose result was not OK. Each test handler clears its own bits before it
    /// shows InfoFrm, and button_sichtkontrolle_Click sets or clears bit 0x1 from the dialog
    /// result. The sk handlers reset it to 0, and button_messwerte_Click passes it on to
    /// MessWertAnzeige.
    /// </summary>
    public static UInt64 pr_ablauf_not_ok = 0x000000000;

    /// <summary>
    /// Bitmask of tests run since the last sk variant was chosen. It starts at 0, and the visual
    /// check adds 0x1. button_back_Click reads a value above 1 (some bit other than the
    /// visual-check bit) together with data_save false as unsaved results and opens the measurement
    /// window first.
    /// </summary>
    public static UInt64 pr_ablauf_getestet = 0x000000000;

    public static bool grund_dat_read_ok = false;

    /// <summary>
    /// True while ReadGrunddaten runs its stage sequence. MainForm_Load and Akku_Check test it
    /// together with grund_dat_read_ok, so a second read is not started while one is in progress.
    /// </summary>
    public static bool grund_dat_read_gestartet = false;

    public static bool anschl_test_ok = false;

    public static bool wait_cursor_on = false;

    public static bool batterie_betrieb_on = false;

    public static bool neue_steuerkarte = false;

    public static bool low_batterie1 = false;

    /// <summary>
    /// Second low-battery stage. It can only follow the first stage after akku_delayTime has
    /// passed, and it shortens the countdown to 30 seconds.
    /// </summary>
    public static bool low_batterie2 = false;

    /// <summary>
    /// Reentry guard. The timer tick skips Akku_Check while this is true, and the finally block of
    /// Akku_Check clears it on every exit, early return included.
    /// </summary>
    public static bool akku_check_aktive = false;

    public static bool main_form_aktive = false;
    public static bool benutzer_paswort_ok = false;

    public static bool msg_sdcard_out = false;

    public static bool data_save = false;

    public static int passwort_status = 0;

    /// <summary>
    /// Procedure selection mask. main_panel sets it to 0x01000002 (701/702) or 0x02000002 (751). A
    /// variant click merges in 0x00200000, 0x00400000 or 0x00800000. button_back_Click strips
    /// 0x00E00000 when leaving the test panel and 0x03000000 when leaving the variant panel.
    /// </summary>
    public static UInt64 selekt_maske_pr_ablauf = 0x00000000;

    public static DateTime low_batt_timer;

    /// <summary>
    /// Nesting depth of WaitCursorOn calls. The wait cursor ends only when WaitCursorOff brings it
    /// back to 0, or when WaitCursorClr resets it outright.
    /// </summary>
    static int wait_cursor_count = 0;

    public static bool testlauf = false;

    public static int testlauf_zaehler = 0;

    /// <summary>
    /// True only for the automatic procedure. button_auto_Click sets it, and the 701/702 and 751
    /// buttons reset it to false.
    /// </summary>
    public static volatile bool auto_test = false;

    public static volatile byte[] test_kenn = new byte[10];

    /// <summary>
    /// Set true by StartPruefSchleife before the test thread starts, and false by StopPruefSchleife
    /// before the thread is aborted.
    /// </summary>
    public static bool pruef_schleife_ready = false;

    public static bool send_pruef_schleife_stop = false;

    /// <summary>
    /// ErzeugeFormulare loops, pumping messages, for as long as this stays true.
    /// </summary>
    public static bool erzeuge_formular_ready = false;

    /// <summary>
    /// Static combo boxes that hold the selected database, customer and identification numbers.
    /// ReadDatenbank compares their contents with the ini configuration and the database device
    /// count to decide whether to refill them.
    /// </summary>
    public static ComboBox cb_datenbank = new ComboBox();

    public static ComboBox cb_kunde = new ComboBox();

    public static ComboBox cb_ident_nr = new ComboBox();

    public static int setup_parameter = 0;
    public static GwDat save_gwdat = new GwDat();

    public static ZusatzDat save_zusatzdat = new ZusatzDat();

    public static ZusatzDat eingabe_zusatzdat = new ZusatzDat();

    /// <summary>
    /// Handle from CreateWatchDogTimer in MainForm_Load. The Start, Stop and Refresh helpers pass
    /// it back to the native watchdog calls.
    /// </summary>
    public static IntPtr m_hwndWatchDog;

    /// <summary>
    /// Earliest time, in DateTime ticks, at which Akku_Check may raise the second low-battery
    /// stage. It is set to 30 s after the first stage.
    /// </summary>
    private static Int64 akku_delayTime;

    public string test;
    private TextBox textBoxObj;
    private ComboBox comboBoxObj;

    public static MyTime myTime = new MyTime();

    public static Daten myDaten = new Daten();

    public static SeriellerMessPort myMessPort = new SeriellerMessPort();

    public static SeriellerScanerPort myScanerPort = new SeriellerScanerPort();

    public static SeriellerDruckerPort myDruckerPort = new SeriellerDruckerPort();

    public static SeriellerRFIDPort myRFIDPort = new SeriellerRFIDPort();

    public static SeriellerPcPort myPcPort = new SeriellerPcPort();

    public static TextDatei myTextDatei = new TextDatei();

    public static Horn myHorn = new Horn();

    public static MyMessageBox myMessageBox = new MyMessageBox();

    public static MessageBoxNoModal myMessageBoxNoModal = new MessageBoxNoModal();

    public static DruckerAP1300 myDrucker = new DruckerAP1300();

    public static RfidHF40 myRfid = new RfidHF40();

    public static DatenBank myMitezaDB = new DatenBank();

    public static DeviceNotifications myDeviceNotifications = new DeviceNotifications();

    /// <summary>
    /// Secondary forms created lazily by the handlers that first need them and reused after that,
    /// so their state stays from one showing to the next.
    /// </summary>
    public static AkkuForm AkkuFrm;

    public static EingabeForm egFrm;

    public static SetupForm setupFrm;

    public static KalibrierForm KalibrFrm;

    public static AutoForm AutoFrm;

    /// <summary>
    /// Created eagerly, yet the procedure and visual-check handlers still create a new InfoForm if
    /// this field is null. All test buttons share this one dialog.
    /// </summary>
    public static InfoForm InfoFrm = new InfoForm();

    public static PrueflingsAuswahl PrueflAuswahlFrm;

    public static MessWertAnzeige MessWertAnzeigeFrm;

    public static TestForm TestFrm = new TestForm();

    /// <summary>
    /// Test thread started by StartPruefSchleife and cleared by StopPruefSchleife. A non-null value
    /// means a thread was started and has not yet been stopped.
    /// </summary>
    public static Thread PruefSchleife = null;

    /// <summary>
    /// Static access to the form, set in the constructor.
    /// </summary>
    public static MainForm MainFormInstance
    {
      get { return m_mainFormInstance; }
    }

    // Declare variables for further use.

    private static MainForm m_mainFormInstance;


    #region Program start
    //-------------------------------------------------------------------------
    // Programmstart
    // ------------------------------------------------------------------------
    //

    public static bool GetWaitCursorOn
    {
      get { return wait_cursor_on; }
      set
      {
        if (wait_cursor_on != value)
        {
          wait_cursor_on = value;
        }
      }
    }

    /// <summary>
    /// Builds the controls, then replaces the resource layout with fixed pixel bounds for a 320x240
    /// screen. The date and time labels sit at the top, the three menu panels share the area from y
    /// 18 to y 178, and the button bar starts at y 179.
    /// </summary>
    public MainForm()
    {
      // Advances the splash progress bar. The bar is set to its maximum at the end of the
      // constructor, and MainForm_Load hides and disposes the splash.
      Program.frmSplash.IncProgressBar();

      InitializeComponent();
      // Must run after InitializeComponent, because the designer has already attached
      // MainForm_Activated to Activated. AktiviertJeAnzeige removes that direct hook and routes
      // activation through its visibility filter instead.
      AktiviertJeAnzeige(this, MainForm_Activated);

      m_mainFormInstance = this;

      myHorn.HornTouchOn = false;

      // The same title string is restored by button_back_Click when it returns from the variant
      // panel to main_panel, which undoes the variant suffix the sk handlers append.
      Text = Program.Texte.GetString("main_frm_pruefderaete_name_str") + " Version 1.30";
 
      Width = 320;
      Height = 240;

      // Bottom bar: 36 px high, from y 179 to y 215. Its buttons are rearranged into halves,
      // thirds or quarters by the three SetButton helpers.
      panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);

      main_panel.Bounds = new Rectangle(0, 18, 320, 160);
      main_panel.Visible = true;

      panel_man_test.Bounds = new Rectangle(0, 18, 320, 160);
      sk_panel.Bounds = new Rectangle(0, 18, 320, 160);

      // Back and measurement buttons get their first bounds here. Load hides back, and the
      // SetButton helpers set the final layout and visibility on each level change.
      gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
      gradientFilledButton_back.StartColor = Konstanten.BackButtonStartColor;
      gradientFilledButton_back.EndColor = Konstanten.BackButtonEndColor;
      gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");

      gradientFilledButton_setup.Bounds = new Rectangle(0, 0, 160, 36);
      gradientFilledButton_setup.StartColor = Konstanten.SetupButtonStartColor;
      gradientFilledButton_setup.EndColor = Konstanten.SetupButtonEndColor;
      gradientFilledButton_setup.Text = Program.Texte.GetString("button_setup_str");

      gradientFilledButton_messwerte.Bounds = new Rectangle(80, 0, 80, 36);
      gradientFilledButton_messwerte.StartColor = Konstanten.SaveButtonStartColor;
      gradientFilledButton_messwerte.EndColor = Konstanten.SaveButtonEndColor;
      gradientFilledButton_messwerte.Text = Program.Texte.GetString("button_messwerte_str");

      gradientFilledButton_info.Bounds = new Rectangle(160, 0, 160, 36);
      gradientFilledButton_info.StartColor = Konstanten.InfoButtonStartColor;
      gradientFilledButton_info.EndColor = Konstanten.InfoButtonEndColor;
      gradientFilledButton_info.Text = Program.Texte.GetString("button_info_str");

      #region Steuerkarte

      // The variant buttons use the same three rectangles as the procedure buttons below. sk_panel
      // and main_panel share one rectangle and only one of them is visible at a time.
      gradientFilledButton_sk1.Bounds = new Rectangle(50, 13, 220, 36);
      gradientFilledButton_sk1.StartColor = Konstanten.AutoButtonStartColor;
      gradientFilledButton_sk1.EndColor = Konstanten.AutoButtonEndColor;
      gradientFilledButton_sk1.Text = Program.Texte.GetString("button_sk1_str");

      gradientFilledButton_sk2.Bounds = new Rectangle(50, 55, 220, 36);
      gradientFilledButton_sk2.StartColor = Konstanten.AutoButtonStartColor;
      gradientFilledButton_sk2.EndColor = Konstanten.AutoButtonEndColor;
      gradientFilledButton_sk2.Text = Program.Texte.GetString("button_sk2_str");

      gradientFilledButton_sk3.Bounds = new Rectangle(50, 97, 220, 36);
      gradientFilledButton_sk3.StartColor = Konstanten.AutoButtonStartColor;
      gradientFilledButton_sk3.EndColor = Konstanten.AutoButtonEndColor;
      gradientFilledButton_sk3.Text = Program.Texte.GetString("button_sk3_str");

      #endregion

      #region Main Auswahl

      gradientFilledButton_vde_701_702.Bounds = new Rectangle(50, 13, 220, 36);
      gradientFilledButton_vde_701_702.StartColor = Konstanten.AutoButtonStartColor;
      gradientFilledButton_vde_701_702.EndColor = Konstanten.AutoButtonEndColor;
      gradientFilledButton_vde_701_702.Text = Program.Texte.GetString("button_vde_701_702_str");

      gradientFilledButton_vde_751.Bounds = new Rectangle(50, 55, 220, 36);
      gradientFilledButton_vde_751.StartColor = Konstanten.AutoButtonStartColor;
      gradientFilledButton_vde_751.EndColor = Konstanten.AutoButtonEndColor;
      gradientFilledButton_vde_751.Text = Program.Texte.GetString("button_vde_751_str");

      gradientFilledButton_auto.Bounds = new Rectangle(50, 97, 220, 36);
      gradientFilledButton_auto.StartColor = Konstanten.AutoButtonStartColor;
      gradientFilledButton_auto.EndColor = Konstanten.AutoButtonEndColor;
      gradientFilledButton_auto.Text = Program.Texte.GetString("button_auto_str");

      #endregion

      #region Hauptmenue

      // Test buttons form two columns at x 4 and x 160, each 60x30 on a 32 px pitch (y 0, 32, 64,
      // 96, 128). Labels sit to their right at x 66 and x 222.
      gradientFilledButton_rpe.Bounds = new Rectangle(4, 0, 60, 30);
      gradientFilledButton_rpe.Text = Program.Texte.GetString("main_button_rpe_str");

      gradientFilledButton_riso1.Bounds = new Rectangle(4, 32, 60, 30);
      gradientFilledButton_riso1.Text = Program.Texte.GetString("main_button_riso1_str");

      gradientFilledButton_riso2.Bounds = new Rectangle(4, 64, 60, 30);
      gradientFilledButton_riso2.Text = Program.Texte.GetString("main_button_riso2_str");

      gradientFilledButton_riso3.Bounds = new Rectangle(4, 96, 60, 30);
      gradientFilledButton_riso3.Text = Program.Texte.GetString("main_button_riso3_str");

      gradientFilledButton_ipe.Bounds = new Rectangle(4, 128, 60, 30);
      gradientFilledButton_ipe.Text = Program.Texte.GetString("main_button_ipe_str");

      gradientFilledButton_iber.Bounds = new Rectangle(160, 0, 60, 30);
      gradientFilledButton_iber.Text = Program.Texte.GetString("main_button_iber_str");

      // iabl uses the same slot as ipe, and pabl (below) the same slot as iber. The 701/702 and
      // 751 handlers show exactly one of each pair, so they never overlap on screen.
      gradientFilledButton_iabl.Bounds = new Rectangle(4, 128, 60, 30);
      gradientFilledButton_iabl.Text = Program.Texte.GetString("main_button_iabl_str");

      gradientFilledButton_pabl.Bounds = new Rectangle(160, 0, 60, 30);
      gradientFilledButton_pabl.Text = Program.Texte.GetString("main_button_pabl_str");

      gradientFilledButton_funkt.Bounds = new Rectangle(160, 32, 60, 30);
      gradientFilledButton_funkt.Text = Program.Texte.GetString("main_button_funkt_str");

      gradientFilledButton_kabel.Bounds = new Rectangle(160, 64, 60, 30);
      gradientFilledButton_kabel.Text = Program.Texte.GetString("main_button_kabel_str");

      gradientFilledButton_pelv.Bounds = new Rectangle(160, 96, 60, 30);
      gradientFilledButton_pelv.Text = Program.Texte.GetString("main_button_pelv_str");

      // Labels for riso1 to riso3 are not set here; each sk handler gives them variant-specific
      // text and bounds.
      transparentLabel_rpe.Text = Program.Texte.GetString("main_frm_str_label_rpe");
      transparentLabel_rpe.Bounds = new Rectangle(66, 0, 92, 30);

      transparentLabel_ipe.Text = Program.Texte.GetString("main_frm_str_label_ipe");
      transparentLabel_ipe.Bounds = new Rectangle(66, 128, 92, 30);

      transparentLabel_iber.Text = Program.Texte.GetString("main_frm_str_label_iber");
      transparentLabel_iber.Bounds = new Rectangle(222, 0, 92, 30);

      transparentLabel_iabl.Text = Program.Texte.GetString("main_frm_str_label_iabl");
      transparentLabel_iabl.Bounds = new Rectangle(66, 128, 92, 30);

      transparentLabel_pabl.Text = Program.Texte.GetString("main_frm_str_label_pabl");
      transparentLabel_pabl.Bounds = new Rectangle(222, 0, 92, 30);

      transparentLabel_funkt.Text = Program.Texte.GetString("main_frm_str_label_funkt");
      transparentLabel_funkt.Bounds = new Rectangle(222, 32, 92, 30);

      transparentLabel_kabel.Text = Program.Texte.GetString("main_frm_str_label_kabel");
      transparentLabel_kabel.Bounds = new Rectangle(222, 64, 92, 30);

      transparentLabel_pelv.Text = Program.Texte.GetString("main_frm_str_label_pelv");
      transparentLabel_pelv.Bounds = new Rectangle(222, 96, 92, 30);
 
      #endregion
 
      // Fills the splash bar completely once all controls are laid out.
      Program.frmSplash.ProgStart_progressBar.Value = Program.frmSplash.ProgStart_progressBar.Maximum;

      // Marks the main form as built.
      main_form_aktive = true;
    }

    /// <summary>
    /// Paints a white-to-dark-gray vertical gradient. It fills a bitmap of the form's size, then
    /// copies it to the screen at 0,0 in a single draw. The bitmap and its Graphics are created and
    /// disposed on every background paint.
    /// </summary>
    protected override void OnPaintBackground(PaintEventArgs e)
    {
      Bitmap bmp = new Bitmap(this.Width, this.Height);
      Graphics graph = Graphics.FromImage(bmp);

      GradientFill.Fill(graph, ClientRectangle, Color.White, Color.DarkGray, GradientFill.FillDirection.TopToBottom);

      e.Graphics.DrawImage(bmp, 0, 0);

      graph.Dispose();
      bmp.Dispose();
    }

    ~MainForm()
    {
      Dispose();
    }
    #endregion 

    #region Program end
    //-------------------------------------------------------------------------
    // Programmende
    // ------------------------------------------------------------------------
    //

    #endregion

    public static void ProgEnde()
    {
      // Ends the message loop; MainForm_Closing then closes the ports and the watchdog.
      Application.Exit();
    }

    #region Events

    #region Form Load
    //-------------------------------------------------------------------------
    // event Form Load
    // ------------------------------------------------------------------------
    //
    private void MainForm_Load(object sender, EventArgs e)
    {
      // Counted wait cursor for the start phase. WaitCursorClr below drops it completely before
      // any dialog appears.
      WaitCursorOn();
      ControlBox = false;

      // Creates the native watchdog. Refreshes and the start only act when Konstanten.WatchDog is
      // set, and StartWatchDog is called in the finally block at the end of Load.
      m_hwndWatchDog = Win32ApiPInvoke.CreateWatchDogTimer("Telveren WatchDog", 15000, 30000, 2, 0, 0);

      // löschen alter Sprachdateien.

      try
      {
        // Removes stale files from the application directory. Any failure is ignored, so a locked
        // file does not stop startup.
        if (File.Exists(Konstanten.AppPathName + "Miteza.exe"))
        {
          File.Delete(Konstanten.AppPathName + "Miteza.exe");
        }

        if (File.Exists(Konstanten.AppPathName + "Miteza.sdf"))
        {
          File.Delete(Konstanten.AppPathName + "Miteza.sdf");
        }

        if (File.Exists(Konstanten.AppPathName + "en\\Miteza.resources.dll"))
        {
          File.Delete(Konstanten.AppPathName + "en\\Miteza.resources.dll");
        }
      }

      catch (Exception)
      {
      }

      // Initialisierung der Tastatureinstellung.

      try
      {
        // Loads one of two keyboard layouts, depending on whether all three low bits of
        // IniST750TastaturLayout are set. Errors are swallowed.
        if ((IniST750.IniST750TastaturLayout & 7) == 7)
        {
          Win32ApiPInvoke.LoadKeyboardLayout("00000407", Win32ApiPInvoke.KLF_ACTIVATE);
        }
        else
        {
          Win32ApiPInvoke.LoadKeyboardLayout("00000409", Win32ApiPInvoke.KLF_ACTIVATE);
        }
      }

      catch (Exception)
      {
      }

      // Wenn gerade auf Batterieversorgung umgeschaltet wird => Ausschalten

      Program.m_myDigitalIOPort1.DigitalIOLine7 = true;
      Program.m_myDigitalIOPort2.DigitalIOLine1 = false;

      low_batterie1 = false;
      low_batterie2 = false;
      batterie_betrieb_on = false;

      // Steuerkartentyp ermitteln.

      if (!neue_steuerkarte && !low_batterie1 && Program.m_myDigitalIOPort1.DigitalIOLine7)
      {
        neue_steuerkarte = true;
      }


      // Shows the date and time at once. The timer tick updates them later, and only when the text
      // changes.
      label_date.Text = DateTime.Now.ToShortDateString();
      label_time.Text = DateTime.Now.ToLongTimeString();
      timer_date_time.Interval = 1000;

      // Starts at the top menu level. The variant and test panels are reached only through the
      // procedure buttons.
      main_panel.Visible = true;
      panel_man_test.Visible = false;
      sk_panel.Visible = false;

      gradientFilledButton_back.Visible = false;

      // The form is shown and painted, through DoEvents, before the splash is hidden and disposed,
      // so the screen is never left empty.
      Show();

      Application.DoEvents();

      Program.frmSplash.Hide();
      Program.frmSplash.Dispose();
      try
      {
        // Ends the counted wait cursor outright, so the battery form, the date dialog and the
        // messages appear with the normal cursor. WaitCursorOn below starts a fresh count for the
        // port setup.
        WaitCursorClr();

        // Akku Spannung ueber Steuerkarte pruefen.

        if (neue_steuerkarte)
        {
          // Called with form_anzeige true, so if the device already runs on battery at startup the
          // battery form is shown at once.
          Akku_Check(true);
        }

        // Datum und Zeit Einstellung pruefen.

        if (System.DateTime.Now.Date < Convert.ToDateTime("01.01.2008"))
        {
           // Shown modally when the system clock is earlier than the threshold date in the
           // condition, so the user can set a plausible date and time before data are recorded.
           DatumZeitForm myform = new DatumZeitForm();
           myform.ShowDialog();
           myform.Dispose();
        }

        WaitCursorOn();


        // Init seriellen Ports.

        InitRS232Port();

        // Grunddaten aus dem Geraet lesen.

        if (!grund_dat_read_ok && !grund_dat_read_gestartet)
        {
          // read is false, so the device is contacted only if NetzBetriebOn reports mains. msg is
          // false, so no battery message appears here.
          ReadGrunddaten(false, false);
        }

        // Pruefen ob vielleicht ein Messfehler vorliegt.

        if (myDaten.CheckErrStatus(4))
        {
          myMessageBox.Show(Program.Texte.GetString("msg_str_42"), Program.Texte.GetString("msg_str_caption_2"),
                            MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);

        }

        // RFID Reader "init"

        if (myDeviceNotifications.Com8)
        {
          // The non-modal box stays visible while the RFID port and reader are initialised, and is
          // hidden afterwards. This runs only when myDeviceNotifications reports Com8.
          myMessageBoxNoModal.Show("RFID-Scanner wird initialisiert!");
          myRFIDPort.InitRFIDPort();
          myRfid.Init();
          myMessageBoxNoModal.Hide();
        }

        // Fixed pause between the RFID and Bluetooth initialisation.
        Thread.Sleep(500);

        if (myDeviceNotifications.Bt)
        {

          myMessageBoxNoModal.Show("Bluetooth wird initialisiert!");

          if (!batterie_betrieb_on && Program.m_myDigitalIOPort1.DigitalIOLine5 || !neue_steuerkarte)
          {
            BluetoothPort.CreateVitualPort("COM7", IniConfig.BTDeviceAdresseDruckerPort, IniConfig.BTDevicePinCodeDruckerPort);
            myDruckerPort.InitDruckerPort("COM7");
          }
        
          myMessageBoxNoModal.Hide();
        }
      }

      catch (Exception) 
      {
      }

      finally
      {
        // Enabled in finally, so the one-second tick, which carries the battery check and the
        // watchdog refresh, runs even if part of the setup threw.
        timer_date_time.Enabled = true; // sync. mit Akku check start der timer_date_time.

        // The watchdog is started last, after the slow startup steps. From then on the timer tick
        // refreshes it every second.
        StartWatchDog();
 
        WaitCursorClr();
      }
    }
     
    //
    //-------------------------------------------------------------------------
    #endregion

    #region Closeing
    //-------------------------------------------------------------------------
    // event closing.
    // ------------------------------------------------------------------------
    //

    private void MainForm_Closing(object sender, System.ComponentModel.CancelEventArgs e)
    {
      // One try block covers the whole shutdown, so the first exception skips every later step.
      // The watchdog is stopped first and the test thread before any port is closed.
      try
      {
        StopWatchDog();

        StopPruefSchleife();

        myMessPort.CloseMessPort();
        myMessPort.Dispose();

        myScanerPort.CloseScanerPort();
        myScanerPort.Dispose();

        myDruckerPort.CloseDruckerPort();
        myDruckerPort.Dispose();

        myRFIDPort.CloseRFIDPort();
        myRFIDPort.Dispose();

        myPcPort.ClosePcPort();
        myPcPort.Dispose();

        if (BluetoothPort.m_bthVirtualPort != null)
        {
          BluetoothPort.Close();
        }

        DeviceNotificationsThread.StopThread();

        // Starts the Windows shell as the last shutdown step.
        System.Diagnostics.Process.Start("Explorer.exe", "");
      }

      catch (Exception)
      {
      }
    }

    //
    //-------------------------------------------------------------------------
    #endregion

    #region Activated
    //-------------------------------------------------------------------------
    // event Activated
    // ------------------------------------------------------------------------
    //
    // On the hand-held each showing of a form, and the close of a dialog over it, activates the form. Mono does not
    // always raise Activated then, but it disables the forms under a modal dialog and enables them again when it
    // closes. So the forms that set themselves up in Activated run the handler when shown or enabled again; when Mono
    // does raise Activated as well, the second run changes nothing (the handlers' guards, or the same setup again).
    // Mono may also raise Activated late, after the form is hidden; a hidden form is not activated on the hand-held, so
    // Activated, too, runs the handler only while the form is visible and enabled.
    public static void AktiviertJeAnzeige(Form form, EventHandler aktiviert)
    {
      // Runs the given handler only while the form is both visible and enabled. It is attached to
      // VisibleChanged, EnabledChanged and Activated, so a single showing can call it more than
      // once.
      EventHandler anzeige = (sender, e) => { if (form.Visible && form.Enabled) aktiviert(sender, e); };
      form.VisibleChanged += anzeige;
      form.EnabledChanged += anzeige;
      // Takes out the direct Activated subscription, so an activation that arrives while the form
      // is hidden is filtered like the other two events.
      form.Activated -= aktiviert;
      form.Activated += anzeige;
    }

    private void MainForm_Activated(object sender, EventArgs e)
    {
      
      // Attaches the scanner port to this form on each activation; MainForm_Deactivate detaches it
      // again.
      myScanerPort.myMainForm = this;

      // The button setup, command 123 and status clear run only while form_in_aktion is false.
      // Once it is true, later activations only re-attach the scanner.
      if (!form_in_aktion)
      {
        gradientFilledButton_rpe.Enabled = true;
        gradientFilledButton_riso1.Enabled = true;
        gradientFilledButton_riso2.Enabled = true;
        gradientFilledButton_riso3.Enabled = true;
        gradientFilledButton_ipe.Enabled = true;
        gradientFilledButton_iabl.Enabled = true;
        gradientFilledButton_pabl.Enabled = true;
        gradientFilledButton_iber.Enabled = true;
        gradientFilledButton_funkt.Enabled = true;
        gradientFilledButton_pelv.Enabled = true;
        gradientFilledButton_kabel.Enabled = true;
        gradientFilledButton_vde_701_702.Enabled = true;
        gradientFilledButton_vde_751.Enabled = true;
        gradientFilledButton_auto.Enabled = true;

        // Puts the bar back to the two-button top-level layout: setup and info visible, back and
        // measurements hidden.
        SetButtonSetupInfo();

        // Sends command 123 on the measurement port and waits 100 ms before clearing status bit 2.
        myMessPort.SendComand(123);
        Thread.Sleep(100);

        myDaten.ClrSlStatus(2);

        form_in_aktion = true;
      }
    }
    #endregion 

    #region Deactivate
    //-------------------------------------------------------------------------
    // event Deactivate
    // ------------------------------------------------------------------------
    //

    private void MainForm_Deactivate(object sender, EventArgs e)
    {
      // Scanner muss von diesem Form weg.

      myScanerPort.myMainForm = null;
    }

    #endregion

    #endregion

    #region Functions


    #region Function Grunddaten lesen
    //-------------------------------------------------------------------------
    // Grunddaten lesen
    //-------------------------------------------------------------------------

    public static bool ReadGrunddaten(bool read, bool msg)
    {
      // i counts the completed stages, from 0 to 4. Each stage may run only while i still equals
      // its own index, so a stage that fails after three tries stops all the stages after it.
      int i = 0;
      int j;
      int try_anzahl = 3;

      // The read can take several port round trips, so the watchdog is refreshed before it and
      // after each stage.
      RefreshWatchDog();
     
      // Cleared up front, so a skipped read (no mains and read false) or a failed read returns
      // false.
      grund_dat_read_ok = false;

      // Grunddaten nur lesen wenn leitung Netzversorgung anliegt.
      if (NetzBetriebOn(msg) || read)
      {
        // Guards against a second read starting from MainForm_Load or Akku_Check, and is cleared
        // again at the end of this block.
        grund_dat_read_gestartet = true;

        // Steuerkartendaten lesen.

        j = try_anzahl;
        
        // j-- > 0 gives at most three tries. Example: if the first two ReadDaten calls fail and
        // the third succeeds, i becomes 1 and j is 0.
        while (j-- > 0 && i == 0)
        {
          // Stage 0 passes read, the value 16 and the 0x00040000 mask to ReadDaten. The later
          // stages use the same call shape with 47, 31 and 1 and the Daten constants.
          if (myMessPort.ReadDaten(read, 16, 0x00040000UL))
          {
            i++;

            break;
          }
        }

        RefreshWatchDog();

        // Ger. Informationsdaten lesen.

        j = try_anzahl;
        
        while (j-- > 0 && i == 1)
        {
          if (myMessPort.ReadDaten(read, 47, Daten.NACH_11_KALIB))
          {
            i++;
            break;
          }
        }

        RefreshWatchDog();

        // Prüfopt. u. Grenzwerte Kunden lesen

        j = try_anzahl;
        
        while (j-- > 0 && i == 2)
        {
          if (myMessPort.ReadDaten(read, 31, Daten.NACH_15_GW))
          {
            // Once the limits stage succeeds, a fresh copy of the default limit set is made the
            // active one.
            myDaten.SetGwDat(myDaten.CopyDefaultGwDat());

            i++;
            break;
          }
        }

        RefreshWatchDog();

        j = try_anzahl;
        
        while (j-- > 0 && i == 3)
        {
          if (myMessPort.ReadDaten(read, 1, Daten.NACH_0_STEUER))
          {
            // A 250 ms pause after the last stage, before the result is judged.
            Thread.Sleep(250);
            i++;
            break;
          }
       }

        RefreshWatchDog();

        // Only four successful stages count as success. A partial read leaves grund_dat_read_ok
        // false.
        if (i == 4)
        {
          grund_dat_read_ok = true;
        }
        else
        {
          // A device reset is offered only if mains is reported. On battery the failure is left
          // alone, and Akku_Check retries the read when mains returns.
          if (NetzBetriebOn(false))
          {
            // Durch Neustart versuchen Gerät wieder zu starten.

            GeraeteReset(Program.Texte.GetString("msg_str_74"));
          }
        }

        // Cleared on both outcomes, so a later call can try again.
        grund_dat_read_gestartet = false;
      }

      // Returns the result of this call only, because the flag was cleared at entry.
      return grund_dat_read_ok;
    }

    #endregion

    #region Function Datenbank automatisch wählen
    //-------------------------------------------------------------------------
    // Datenbank auto wählen
    //-------------------------------------------------------------------------

    public static void ReadDatenbank()
    {
      DataRow row = null;

      // Refills only when the database or customer name differs from the ini configuration, when
      // no identification number is chosen, or when the number of entries differs from the device
      // count in the database.
      if (cb_datenbank.Text != IniConfig.DatenbankName || cb_kunde.Text != IniConfig.DatenbankKundenName || cb_ident_nr.Text == "" ||
          cb_ident_nr.Items.Count != (int)myMitezaDB.DBGetGeraeteCount())
      {
        myMitezaDB.DBSelectComboBox(cb_datenbank, cb_kunde, true);
        
        // Kunde und Id-Nr. ermitteln.

        row = myMitezaDB.DBGetKundenRowsIndexByName(myMitezaDB.DBCountKundenRow, cb_kunde.Text);
        // Passes empty filters (nulls, zero dates, empty string, 0) with the customer row found
        // just above, so the identification-number list holds that customer's entries unfiltered.
        myMitezaDB.DBSetComboBoxIdentNr(ref cb_ident_nr, cb_datenbank.Text, null, null, new System.DateTime(0), new System.DateTime(0), row, "", 0, true, false);
      }
    }


    #endregion

    #region Function CheckStorageCard

    /// <summary>
    /// Return values: -1 when the storage card directory is missing (or something throws before ret
    /// changes), 1 when the card is present but no database was opened, 0 when a database was
    /// opened. The counted wait cursor is ended in finally.
    /// </summary>
    public static int CheckStorageCard(bool msg_sdcard, bool msg_db)
    {
      int ret = -1;

      WaitCursorOn();

      try
      {
        // Card missing takes the else branch below. It clears the configured database name and
        // shows message 17 at most once until the card is seen again.
        if (Directory.Exists(Konstanten.LW_StorageCard))
        {
          ret = 1;

          if (Path.HasExtension(Konstanten.DB_PathName + Konstanten.DB_Ext))
          {
            String[] Dir = null;
            String akt_db_test;

            // Lists every file with the database extension in the database directory.
            Dir = Directory.GetFiles(Konstanten.DB_PathName, "*" + Konstanten.DB_Ext);

            // The first file found is the default choice. The loop then replaces it with the
            // configured database name if a file of that name exists and is neither of the two
            // fixed database names.
            akt_db_name = Path.GetFileNameWithoutExtension(Dir[0]);
            
            foreach (String filename in Dir)
            {
              akt_db_test = Path.GetFileNameWithoutExtension(filename);

              if (akt_db_test.CompareTo(Konstanten.DB_PR_FestName) != 0 &&
                  akt_db_test.CompareTo(Konstanten.DB_PR_VarName) != 0 &&
                  akt_db_test == IniConfig.DatenbankName)
              {
                akt_db_name = akt_db_test;
                break;
              }
            }

            if (akt_db_name != null)
            {
              // Opens the chosen database; ret 0 tells callers such as button_auto_Click that a
              // database is available.
              myMitezaDB.DBVeltevex700Open(akt_db_name, true);

              ret = 0;
            }
            else
            {
              // Resets the configured path and name, and shows message 16 when msg_db is true.
              IniConfig.DatebbankPath = Konstanten.DB_PathName;
              IniConfig.DatenbankName = "";

              if (msg_db)
              {
                myMessageBox.Show(Program.Texte.GetString("msg_str_16"), Program.Texte.GetString("msg_str_caption_3"),
                                  MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
              }
            }
          }

          // Seeing the card again re-arms the one-time "card missing" message.
          msg_sdcard_out = false;
        }
        else
        {
          IniConfig.DatebbankPath = Konstanten.DB_PathName;
          IniConfig.DatenbankName = "";
          akt_db_name = null;
 
          if (msg_sdcard && !msg_sdcard_out)
          {
            myMessageBox.Show(Program.Texte.GetString("msg_str_17"), Program.Texte.GetString("msg_str_caption_3"),
                              MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
            
            msg_sdcard_out = true;
          }
        }

        return ret;
      }

      catch (Exception)
      {
        // Any exception, including one from Dir[0] when no database file exists, is reported with
        // the database message when msg_db is set, and returns the ret reached so far.
        if (msg_db)
        {
          myMessageBox.Show(Program.Texte.GetString("msg_str_16"), Program.Texte.GetString("msg_str_caption_3"),
                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
        }
        
        return ret;
      }

      finally
      {
        // Balances the WaitCursorOn at entry on every path, returns and exceptions included.
        WaitCursorOff();
      }
    }
    #endregion

    #region Function  CheckStorageCard_DB
    // =========================================================================
    // Funktion CheckStorageCard_DB
    // =========================================================================
    // Prüft ob Datenbank auf der SD_Telveren vorhanden ist über Dateinamen.
    // =========================================================================

    public static bool CheckStorageCard_DB(bool msg)
    {
      // Checks only that the storage card directory exists and that a database name is configured.
      // It does not look for the file itself.
      bool ret = false;

      try
      {
        if (Directory.Exists(Konstanten.LW_StorageCard))
        {
          if (IniConfig.DatenbankName != "" && IniConfig.DatenbankName != null)
          {
            ret = true;
          }
          else
          {
            if (msg)
            {
              myMessageBox.Show(Program.Texte.GetString("msg_str_16"), Program.Texte.GetString("msg_str_caption_3"),
                                MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);

            }

          }
        }
        else
        {
          if (msg)
          {
            myMessageBox.Show(Program.Texte.GetString("msg_str_17"), Program.Texte.GetString("msg_str_caption_3"),
                              MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);

          }

        }

        return ret;
      }

      catch (Exception)
      {
        return false;
      }

    }
    #endregion
     
    /// <summary>
    /// Read-only access to the native watchdog handle.
    /// </summary>
    public static IntPtr WatchDog
    {
      get { return m_hwndWatchDog; }
    }

    /// <summary>
    /// COM2 is shared between the scanner, the PC link and the printer. Whichever holds it is
    /// closed first, then at most one of them is reopened according to the system settings.
    /// </summary>
    public static void InitRS232Port()
    {
      try
      {
        try
        {
          if (myScanerPort.PortName == "COM2")
          {
            myScanerPort.CloseScanerPort();
          }

          if (myPcPort.PortName == "COM2")
          {
            myPcPort.ClosePcPort();
          }

          // The printer is closed here only when no Bluetooth is present; with Bluetooth it uses
          // COM7, which MainForm_Load sets up.
          if (!myDeviceNotifications.Bt && myDruckerPort.PortName == "COM2")
          {
            myDruckerPort.CloseDruckerPort();
          }

        }
        catch(Exception)
        {
        }


        // hier nach Hilfsprg.

        if (myDaten.CheckSysEinstellung(256))
        {
          // The if / else-if chain checks setting 256, then 1024, then 2048, so the first one set
          // wins COM2. If none is set, all three stay closed.
          myScanerPort.OpenScanerPort();
        }

        // hier nach PC Verbindung.
        else if (myDaten.CheckSysEinstellung(1024))
        {
          myPcPort.OpenPcPort();
        }

        // hier Bluetooth, da und Drucker auf den gleichen seriellen Port liegen.  
        else if (myDaten.CheckSysEinstellung(2048) && !myDeviceNotifications.Bt)
        {
          // The printer is cleared before it is re-initialised on COM2.
          myDruckerPort.ClearDruckerPort();
          myDruckerPort.InitDruckerPort("COM2");
        }
      }
      catch (Exception)
      {
      }
    }

    #region Function Leitungswiderstand berechnen
    //-------------------------------------------------------------------------
    // Leitungswiderstand berechnen
    //-------------------------------------------------------------------------
    //

    private static float save_leit_laenge = 9999.9F;
    /// <summary>
    /// Last length and cross-section seen by BerechneRSL_Wert. The value 9999.9 marks "not yet
    /// seen": the first call copies the current values in, so it applies no length change.
    /// </summary>
    private static float save_leit_quersch = 9999.9F;

    #region Function BerechneRSL_Wert
    // ========================================================================
    // Funktion BerechneRSL_Wert
    // ========================================================================
    // Berechnet den Grenzwert fuer RSL anhand der eingegebenen Laenge und
    // Querschnitt. (Kalibrierlaenge wird hier nicht verwendet.)
    //=========================================================================

    public static void BerechneRSL_Wert(ref RSLGwDat mygwdat)
    {
      // Adjusts the RSL limits to a change in the entered length or cross-section. Up to 1.5 it
      // adds or removes gw_rslx per 7.5 m step above 5 m; above 1.5 it computes
      // length/(56*section)+0.2; a cross-section of 0 or less gives 0.3.
      int mult;

      // A sentinel hit means this is the first call: the current input becomes the baseline.
      if (save_leit_laenge == 9999.9F)
      {
        save_leit_laenge = mygwdat.gw_leit_laenge;
      }

      if (save_leit_quersch == 9999.9F)
      {
        save_leit_quersch = mygwdat.gw_leit_quersch;
      }

      // The step rule only acts when length or cross-section differs from the last call. Unchanged
      // input leaves the limits as they are, which makes repeated calls idempotent.
      if (mygwdat.gw_leit_quersch <= 1.5F)
      {
        if (save_leit_laenge != mygwdat.gw_leit_laenge || 
            save_leit_quersch != mygwdat.gw_leit_quersch)
        {
          if (save_leit_laenge < mygwdat.gw_leit_laenge)
          {
            // Example: length grows from 5 to 20 m, so mult = (int)(15/7.5) - (int)(0/7.5) = 2.
            // With gw_rsl 0.3 and gw_rslx 0.1, gw_rsl becomes 0.5.
            mult = (int)((mygwdat.gw_leit_laenge - 5.0F)/7.5F);

            mult -= (int)((save_leit_laenge - 5.0F)/7.5F);

            mygwdat.gw_rsl = mygwdat.gw_rsl + (mygwdat.gw_rslx * mult);
            mygwdat.gw_rsl_751 = mygwdat.gw_rsl_751 + (mygwdat.gw_rslx * mult);
          }
          else if (save_leit_laenge > mygwdat.gw_leit_laenge)
          {
            mult = (int)((save_leit_laenge - 5.0F)/7.5F);
            
            mult -= (int)((mygwdat.gw_leit_laenge - 5.0F)/7.5F);

            // A step is subtracted only if the result, rounded to 3 decimals, is still below the
            // current limit.
            if (Convert.ToSingle(Math.Round((mygwdat.gw_rsl - (mygwdat.gw_rslx * mult)), 3)) < mygwdat.gw_rsl)
            {
              mygwdat.gw_rsl = mygwdat.gw_rsl - (mygwdat.gw_rslx * mult);
            }

            if (Convert.ToSingle(Math.Round((mygwdat.gw_rsl_751 - (mygwdat.gw_rslx * mult)), 3)) < mygwdat.gw_rsl_751)
            {
              mygwdat.gw_rsl_751 = mygwdat.gw_rsl_751 - (mygwdat.gw_rslx * mult);
            }
          }
          else if(save_leit_quersch != mygwdat.gw_leit_quersch && mygwdat.gw_leit_quersch == 1.5F)
          {
            // When the cross-section drops to exactly 1.5 at an unchanged length, the full step
            // count for the current length is added. Example: 20 m gives mult 2.
            mult = (int)((mygwdat.gw_leit_laenge - 5.0F)/7.5F);
            
            mygwdat.gw_rsl = mygwdat.gw_rsl + (mygwdat.gw_rslx * mult);
            mygwdat.gw_rsl_751 = mygwdat.gw_rsl_751 + (mygwdat.gw_rslx * mult);
          }

          // Hauptkabel = 1 Ohm (Laenge > 50m, Steucksch. <= 1.5m)

          if (mygwdat.gw_rsl > 1.0F || mygwdat.gw_leit_laenge > 50.0F)
          {
            // Caps the limit at 1.0, and forces 1.0 for lengths above 50 m whatever the step sum.
            mygwdat.gw_rsl = 1.0F;
          }

          if (mygwdat.gw_rsl_751 > 1.0F || mygwdat.gw_leit_laenge > 50.0F)
          {
            mygwdat.gw_rsl_751 = 1.0F;
          }

          // Rounds to 3 decimals, so repeated float steps do not collect digits that the later
          // comparisons would see.
          mygwdat.gw_rsl = Convert.ToSingle(Math.Round(mygwdat.gw_rsl, 3));
          mygwdat.gw_rsl_751 = Convert.ToSingle(Math.Round(mygwdat.gw_rsl_751, 3));
        }
      }
      else if (mygwdat.gw_leit_quersch > 0.0F)
      {
        float temp;

        // Example: 100 m at 2.5 gives 100/140 = 0.714 after rounding, plus 0.2, so 0.914 for both
        // limits.
        temp = mygwdat.gw_leit_laenge/(56.0F*mygwdat.gw_leit_quersch);

        temp = Convert.ToSingle(Math.Round(temp, 3));

        temp = temp + 0.2F;

        mygwdat.gw_rsl = temp;
        mygwdat.gw_rsl_751 = temp;

      }
      else
      {
        mygwdat.gw_rsl = 0.3F;
        mygwdat.gw_rsl_751 = 0.3F;
      }

      // Stores this call's input as the baseline for the next call's change detection.
      save_leit_laenge = mygwdat.gw_leit_laenge;
      save_leit_quersch = mygwdat.gw_leit_quersch;

    }

    #endregion

    /// <summary>
    /// Sets the RSL limits from stored device data instead of from a change. The step count comes
    /// from the full length. Example: 20 m at 1.5 gives mult 2, so gw_rsl + 2*gw_rslx, rounded and
    /// then capped at 1.0.
    /// </summary>
    public static void SetRSLWert(ref RSLGwDat mygwdat, GeraeteDat mygerdat)
    {
      int mult;

      if (mygerdat.leit_quersch <= 1.5F)
      {
        mult = (int)((mygerdat.leit_laenge - 5.0F)/7.5F);

        mygwdat.gw_rsl = mygwdat.gw_rsl + (mygwdat.gw_rslx * mult);
        mygwdat.gw_rsl = Convert.ToSingle(Math.Round(mygwdat.gw_rsl, 3));

        mygwdat.gw_rsl_751 = mygwdat.gw_rsl_751 + (mygwdat.gw_rslx * mult);
        mygwdat.gw_rsl_751 = Convert.ToSingle(Math.Round(mygwdat.gw_rsl_751, 3));

        // Hauptkabel = 1 Ohm (Laenge > 50m, Steucksch. <= 1.5m)

        if (mygwdat.gw_rsl > 1.0F || mygerdat.leit_laenge > 50.0F)
        {
          mygwdat.gw_rsl = 1.0F;
        }

        if (mygwdat.gw_rsl_751 > 1.0F || mygerdat.leit_laenge > 50.0F)
        {
          mygwdat.gw_rsl_751 = 1.0F;
        }
      }
      else
      {
        if (mygerdat.leit_quersch > 0.0F)
        {
          float temp;

          temp = mygerdat.leit_laenge/(56.0F*mygerdat.leit_quersch);

          temp = Convert.ToSingle(Math.Round(temp, 3));

          temp = temp + 0.2F;

          mygwdat.gw_rsl = temp;
          mygwdat.gw_rsl_751 = temp;

        }
        else
        {
          mygwdat.gw_rsl = 0.3F;
          mygwdat.gw_rsl_751 = 0.3F;
        }
      }
    }

    /// <summary>
    /// Line resistance = length × conductor count / (56 × cross-section), rounded to milliohms.
    /// Example: 10 m, 3 conductors, 1.5 gives 30/84 = 0.357142, stored as 0.357. A cross-section of
    /// 0 or less gives 0.
    /// </summary>
    public static void BerechneLeitungswiderstand(ref KabelGwDat mygwdat, GeraeteDat mygerdat)
    {
      if (mygerdat.leit_quersch > 0.0F)
      {
        mygwdat.gw_kabel_rleitung = (mygerdat.leit_laenge*mygerdat.anz_leiter)/(56.0F*mygerdat.leit_quersch);
        mygwdat.gw_kabel_rleitung = Convert.ToSingle(Math.Round(mygwdat.gw_kabel_rleitung*1000.0F)/1000.0);
      }
      else
      {
        mygwdat.gw_kabel_rleitung = 0.0F;
      }
    }
    #endregion

    #region Function Cursor on/off
    //-------------------------------------------------------------------------
    // Cursor einschalten, ausschalten
    // ------------------------------------------------------------------------
    //

    public static void CursorOn()
    {
      // Shows the pointer with the default shape; CursorOff hides it again.
      Cursor.Current = Cursors.Default;
      Cursor.Show();
    }

    public static void CursorOff()
    {
      Cursor.Current = Cursors.Default;
      Cursor.Hide();
    }

    public static void CursorWaitOn()
    {
      Cursor.Current = Cursors.WaitCursor;
    }

    public static void CursorWaitOff()
    {
      Cursor.Current = Cursors.Default;
    }

    /// <summary>
    /// Every call raises the count. The cursor shape and flag change only when the wait cursor is
    /// not already current, so nested callers can each pair On with Off.
    /// </summary>
    public static void WaitCursorOn()
    {
      ++wait_cursor_count;

      if (Cursor.Current != Cursors.WaitCursor)
      {
        Cursor.Current = Cursors.WaitCursor;
        wait_cursor_on = true;
      }


    }

    /// <summary>
    /// The count is decremented first. Example: two On calls, then one Off leaves 1 and the wait
    /// cursor stays; a second Off reaches 0 and restores it. Extra Off calls clamp the count back
    /// to 0.
    /// </summary>
    public static void WaitCursorOff()
    {
      if ((--wait_cursor_count) <= 0)
      {
        Cursor.Current = Cursors.Default;
        wait_cursor_on = false;
        wait_cursor_count = 0;
      }
    }

    /// <summary>
    /// Ends the wait cursor whatever the nesting depth. Used where a dialog or a new menu level
    /// must start with the normal cursor.
    /// </summary>
    public static void WaitCursorClr()
    {
      wait_cursor_count = 0;
      wait_cursor_on = false;
      Cursor.Current = Cursors.Default;
    }
    #endregion

    //-------------------------------------------------------------------------
    // Control_Box
    // ------------------------------------------------------------------------
    //

    public Boolean Control_Box
    {
      get { return ControlBox; }
      set
      {
        if (ControlBox != value)
        {
          ControlBox = value;
        }
      }
    }

    #region Byte Array to string
    //-------------------------------------------------------------------------
    // Byte Array to string
    // ------------------------------------------------------------------------
    //

    public static string ByteArrayToString(byte[] arr, int laenge)
    {
      // Decodes the first laenge bytes of arr as ASCII.
      System.Text.ASCIIEncoding enc = new System.Text.ASCIIEncoding();
      return enc.GetString(arr, 0, laenge);
    }
    #endregion

    #region String to Byte Array
    //-------------------------------------------------------------------------
    // String to Byte Array
    // ------------------------------------------------------------------------
    //

    public static byte[] StringToByteArray(string str)
    {
      System.Text.ASCIIEncoding enc = new System.Text.ASCIIEncoding();
      return enc.GetBytes(str);
    }
    #endregion

    #region Function Set Button Setup Info
    //-------------------------------------------------------------------------
    // Set Button Setup
    // ------------------------------------------------------------------------
    //

    private void SetButtonSetupInfo()
    {
      // Top-level bar: setup and info each take half of the 320 px width, and back and
      // measurements are hidden. DoEvents at the end repaints at once.
      gradientFilledButton_setup.Bounds = new Rectangle(0, 0, 160, 36);
      gradientFilledButton_setup.Refresh();

      gradientFilledButton_info.Bounds = new Rectangle(160, 0, 160, 36);
      gradientFilledButton_info.Refresh();

      gradientFilledButton_setup.Enabled = true;
      gradientFilledButton_setup.Visible = true;
      gradientFilledButton_info.Enabled = true;
      gradientFilledButton_info.Visible = true;

      gradientFilledButton_back.Enabled = false;
      gradientFilledButton_back.Visible = false;

      gradientFilledButton_messwerte.Enabled = false;
      gradientFilledButton_messwerte.Visible = false;

      Application.DoEvents();
    }

    private void SetButtonBackSetupSaveInfo()
    {
      // Test-panel bar: four 80 px buttons, namely back, setup, measurements and info.
      gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
      gradientFilledButton_back.Refresh();

      gradientFilledButton_setup.Bounds = new Rectangle(80, 0, 80, 36);
      gradientFilledButton_setup.Refresh();

      gradientFilledButton_messwerte.Bounds = new Rectangle(160, 0, 80, 36);
      gradientFilledButton_messwerte.Refresh();

      gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
      gradientFilledButton_info.Refresh();

      gradientFilledButton_back.Enabled = true;
      gradientFilledButton_back.Visible = true;

      gradientFilledButton_setup.Enabled = true;
      gradientFilledButton_setup.Visible = true;

      gradientFilledButton_messwerte.Enabled = true;
      gradientFilledButton_messwerte.Visible = true;

      gradientFilledButton_info.Enabled = true;
      gradientFilledButton_info.Visible = true;

      Application.DoEvents();
    }

    private void SetButtonBackSetupInfo()
    {
      // Variant-panel bar: three buttons of 106, 107 and 106 px fill the 320 px width.
      // Measurements is hidden.
      gradientFilledButton_back.Bounds = new Rectangle(0, 0, 106, 36);
      gradientFilledButton_back.Refresh();

      gradientFilledButton_setup.Bounds = new Rectangle(106, 0, 107, 36);
      gradientFilledButton_setup.Refresh();

      gradientFilledButton_info.Bounds = new Rectangle(213, 0, 106, 36);
      gradientFilledButton_info.Refresh();

      gradientFilledButton_back.Enabled = true;
      gradientFilledButton_back.Visible = true;

      gradientFilledButton_setup.Enabled = true;
      gradientFilledButton_setup.Visible = true;

      gradientFilledButton_info.Enabled = true;
      gradientFilledButton_info.Visible = true;

      gradientFilledButton_messwerte.Enabled = false;
      gradientFilledButton_messwerte.Visible = false;

      Application.DoEvents();
    }
    #endregion

    #region Events

    #region Back
    //-------------------------------------------------------------------------
    // events Back
    //-------------------------------------------------------------------------
    //

    private void button_back_Click(object sender, EventArgs e)
    {
      // The procedure buttons are re-enabled because their click handlers disabled them on entry.
      gradientFilledButton_back.Enabled = false;
      
      gradientFilledButton_vde_701_702.Enabled = true;
      gradientFilledButton_vde_751.Enabled = true;
      gradientFilledButton_auto.Enabled = true;


      // Steps back one level. From the variant panel it goes to main_panel, from the test panel to
      // the variant panel, and otherwise it hides both sub-panels.
      if (sk_panel.Visible)
      {
        Text = Program.Texte.GetString("main_frm_pruefderaete_name_str") + " Version 1.30";

        SetButtonSetupInfo();

        sk_panel.Visible = false;
        main_panel.Visible = true;

        // Removes the procedure bits 0x01000000 and 0x02000000 from the selection.
        selekt_maske_pr_ablauf &= ~0x03000000UL;
      }
      else if (panel_man_test.Visible)
      {
        // The 751 bit in the device's test sequence picks which procedure title comes back when
        // the variant suffix is dropped.
        if (myDaten.CheckGerPruefAblauf(0x02000000UL))
        {
          Text = Program.Texte.GetString("main_frm_vde_751_str");
        }
        else
        {
          Text = Program.Texte.GetString("main_frm_vde_701_702_str");
        }

        // Run results that are not yet saved open the measurement window before leaving.
        if (pr_ablauf_getestet > 1 && !data_save)
        {
          button_messwerte_Click(this, EventArgs.Empty);
        }

        SetButtonBackSetupInfo();

        panel_man_test.Visible = false;
        sk_panel.Visible = true;

        // Removes the three variant bits, so the next variant click starts from the procedure bits
        // alone.
        selekt_maske_pr_ablauf &= ~0x00E00000UL;
      }
      else
      {
        SetButtonSetupInfo();

        panel_man_test.Visible = false;
        sk_panel.Visible = false;
      }

      // Every step back clears anschl_test_ok.
      anschl_test_ok = false;
    }

    //
    //-------------------------------------------------------------------------
    #endregion

    #region Setup
    //-------------------------------------------------------------------------
    // event Setup
    //-------------------------------------------------------------------------
    //

    private void button_setup_Click(object sender, EventArgs e)
    {
      // Disabled while the setup dialog is open, so a second tap cannot open it again; re-enabled
      // after ShowDialog returns.
      gradientFilledButton_setup.Enabled = false;

      WaitCursorOn();

      // setup_parameter 0 marks setup or automatic use. The test buttons set 1 before they show
      // InfoFrm.
      setup_parameter = 0;

      myDaten.SetTestKenner(myDaten.StringToByteArray(null));

      if (setupFrm == null)
      {
        // create new instance of form and call default constructor
        setupFrm = new SetupForm();
      }

      setupFrm.ShowDialog();

      gradientFilledButton_setup.Enabled = true;
    }
    // 
    //-------------------------------------------------------------------------
    #endregion

    #region Steuerkarte 1

    #region gradientFilledButton_sk1
    private void gradientFilledButton_sk1_Click(object sender, EventArgs e)
    {
      // Appends the variant name to the procedure title. button_back_Click later resets the title
      // instead of cutting the suffix off.
      Text = Text + " " + Program.Texte.GetString("main_frm_sk1_str");

      // Ends any wait cursor before the visual-check dialog that this handler opens at its end.
      WaitCursorClr();

      myDaten.ClrMessWerte();
      myDaten.ClrGerDat();
      myDaten.ClrErgebnissDat();

      // Merges the procedure selection into the device sequence, clears the 0x20E00000 bits and
      // sets this variant's bit. Example: from 0x01000002 with nothing else set, the stored mask
      // becomes 0x01200002.
      myDaten.SetGerPruefAblauf(selekt_maske_pr_ablauf);
      myDaten.ClrGerPruefAblauf(0x20E00000UL);
      myDaten.SetGerPruefAblauf(0x00200000UL);

      selekt_maske_pr_ablauf = myDaten.GetGerPruefAblauf();

      // A new variant starts a new session: no tests run, none failed, nothing saved.
      pr_ablauf_getestet = 0;
      pr_ablauf_not_ok = 0;

      data_save = false;
      anschl_test_ok = false;

      // Resets InfoFrm's guard, so its setup runs again on the next showing.
      InfoFrm.form_in_aktion = false;

      SetButtonBackSetupSaveInfo();
      sk_panel.Visible = false;

      transparentLabel_riso1.Text = Program.Texte.GetString("main_frm_str_label_riso1_sk1");
      // The riso labels get variant-specific text but the same three slots in every variant.
      transparentLabel_riso1.Bounds = new Rectangle(066, 32, 092, 30);

      transparentLabel_riso2.Text = Program.Texte.GetString("main_frm_str_label_riso2_sk1");
      transparentLabel_riso2.Bounds = new Rectangle(066, 64, 092, 30);

      transparentLabel_riso3.Text = Program.Texte.GetString("main_frm_str_label_riso3_sk1");
      transparentLabel_riso3.Bounds = new Rectangle(066, 96, 092, 30);

      gradientFilledButton_rpe.Visible = true;
      transparentLabel_rpe.Visible = true;

      // ipe and iber are shown only for the 701/702 procedure bit. Under 751 they stay hidden as
      // set by button_vde_751_Click.
      if (myDaten.CheckGerPruefAblauf(0x01000000UL))
      {
        gradientFilledButton_ipe.Visible = true;
        transparentLabel_ipe.Visible = true;

        gradientFilledButton_iber.Visible = true;
        transparentLabel_iber.Visible = true;
      }

      gradientFilledButton_funkt.Visible = true;
      transparentLabel_funkt.Visible = true;

      gradientFilledButton_kabel.Visible = true;
      transparentLabel_kabel.Visible = true;

      panel_man_test.Visible = true;

      // Every variant starts with the visual check. An Abort there sends the user straight back to
      // the variant panel.
      button_sichtkontrolle_Click(this, EventArgs.Empty);
    }
    #endregion
    
    #region gradientFilledButton_sk2
    /// <summary>
    /// Same sequence as variant 1 with bit 0x00400000, except that rpe and ipe are hidden here.
    /// </summary>
    private void gradientFilledButton_sk2_Click(object sender, EventArgs e)
    {
      Text = Text + " " + Program.Texte.GetString("main_frm_sk2_str");

      WaitCursorClr();

      myDaten.ClrMessWerte();
      myDaten.ClrGerDat();
      myDaten.ClrErgebnissDat();

      myDaten.SetGerPruefAblauf(selekt_maske_pr_ablauf);
      myDaten.ClrGerPruefAblauf(0x20E00000UL);
      myDaten.SetGerPruefAblauf(0x00400000UL);

      selekt_maske_pr_ablauf = myDaten.GetGerPruefAblauf();

      pr_ablauf_getestet = 0;
      pr_ablauf_not_ok = 0;

      data_save = false;
      anschl_test_ok = false;

      InfoFrm.form_in_aktion = false;

      SetButtonBackSetupSaveInfo();
      sk_panel.Visible = false;

      transparentLabel_riso1.Text = Program.Texte.GetString("main_frm_str_label_riso1_sk2");
      transparentLabel_riso1.Bounds = new Rectangle(066, 32, 092, 30);

      transparentLabel_riso2.Text = Program.Texte.GetString("main_frm_str_label_riso2_sk2");
      transparentLabel_riso2.Bounds = new Rectangle(066, 64, 092, 30);

      transparentLabel_riso3.Text = Program.Texte.GetString("main_frm_str_label_riso3_sk2");
      transparentLabel_riso3.Bounds = new Rectangle(066, 96, 092, 30);

      gradientFilledButton_rpe.Visible = false;
      transparentLabel_rpe.Visible = false;
      gradientFilledButton_ipe.Visible = false;
      transparentLabel_ipe.Visible = false;

      if (myDaten.CheckGerPruefAblauf(0x01000000UL))
      {
        gradientFilledButton_iber.Visible = true;
        transparentLabel_iber.Visible = true;
      }

      gradientFilledButton_funkt.Visible = true;
      transparentLabel_funkt.Visible = true;

      gradientFilledButton_kabel.Visible = true;
      transparentLabel_kabel.Visible = true;

      panel_man_test.Visible = true;

      button_sichtkontrolle_Click(this, EventArgs.Empty);
    }
    #endregion
    
    #region gradientFilledButton_sk3
    /// <summary>
    /// Same sequence with bit 0x00800000. It hides rpe, ipe, iber, funkt and kabel, and this button
    /// is only visible under the 701/702 procedure.
    /// </summary>
    private void gradientFilledButton_sk3_Click(object sender, EventArgs e)
    {
      Text = Text + " " + Program.Texte.GetString("main_frm_sk3_str");

      WaitCursorClr();

      myDaten.ClrMessWerte();
      myDaten.ClrGerDat();
      myDaten.ClrErgebnissDat();

      myDaten.SetGerPruefAblauf(selekt_maske_pr_ablauf);
      myDaten.ClrGerPruefAblauf(0x20E00000UL);
      myDaten.SetGerPruefAblauf(0x00800000UL);

      selekt_maske_pr_ablauf = myDaten.GetGerPruefAblauf();

      pr_ablauf_getestet = 0;
      pr_ablauf_not_ok = 0;

      data_save = false;
      anschl_test_ok = false;

      InfoFrm.form_in_aktion = false;

      SetButtonBackSetupSaveInfo();
      sk_panel.Visible = false;

      transparentLabel_riso1.Text = Program.Texte.GetString("main_frm_str_label_riso1_sk3");
      transparentLabel_riso1.Bounds = new Rectangle(066, 32, 092, 30);

      transparentLabel_riso2.Text = Program.Texte.GetString("main_frm_str_label_riso2_sk3");
      transparentLabel_riso2.Bounds = new Rectangle(066, 64, 092, 30);

      transparentLabel_riso3.Text = Program.Texte.GetString("main_frm_str_label_riso3_sk3");
      transparentLabel_riso3.Bounds = new Rectangle(066, 96, 092, 30);

      gradientFilledButton_rpe.Visible = false;
      transparentLabel_rpe.Visible = false;

      gradientFilledButton_ipe.Visible = false;
      transparentLabel_ipe.Visible = false;

      gradientFilledButton_iber.Visible = false;
      transparentLabel_iber.Visible = false;

      gradientFilledButton_funkt.Visible = false;
      transparentLabel_funkt.Visible = false;

      gradientFilledButton_kabel.Visible = false;
      transparentLabel_kabel.Visible = false;

      panel_man_test.Visible = true;

      button_sichtkontrolle_Click(this, EventArgs.Empty);
    }
    #endregion

    // 
    //-------------------------------------------------------------------------
    #endregion

    #region button_pruefanlvde_701_702_Click

    private void button_vde_701_702_Click(object sender, EventArgs e)
    {
      // Disabled until button_back_Click re-enables it, so a second tap during the switch has no
      // effect.
      gradientFilledButton_vde_701_702.Enabled = false;

      Text = Program.Texte.GetString("main_frm_vde_701_702_str");

      SetButtonBackSetupInfo();

      // 701/702 layout: ipe, iber and pelv are shown, iabl and pabl hidden; each pair occupies the
      // same slot.
      gradientFilledButton_iabl.Visible = false;
      transparentLabel_iabl.Visible = false;

      gradientFilledButton_pabl.Visible = false;
      transparentLabel_pabl.Visible = false;

      gradientFilledButton_ipe.Visible = true;
      transparentLabel_ipe.Visible = true;

      gradientFilledButton_iber.Visible = true;
      transparentLabel_iber.Visible = true;

      gradientFilledButton_pelv.Visible = true;
      transparentLabel_pelv.Visible = true;

      if (InfoFrm == null)
      {
        // create new instance of form and call default constructor
        InfoFrm = new InfoForm();
      }


      myDaten.ClrSlStatus(2);
      // Loads a fresh copy of the default limits and the default test options before any variant
      // is picked.
      myDaten.SetGwDat(myDaten.CopyDefaultGwDat());
      SetDefaultPruefOpt();
      InfoFrm.form_in_aktion = false;

      auto_test = false;

      // Procedure bit 0x01000000 plus 0x2. The variant handlers merge this into the device
      // sequence.
      selekt_maske_pr_ablauf = 0x01000002UL;

      main_panel.Visible = false;
      // The third variant is offered only for 701/702; button_vde_751_Click hides it.
      gradientFilledButton_sk3.Visible = true;
      sk_panel.Visible = true;

      Application.DoEvents();
    }
    #endregion

    #region button_pruefanlvde_751_Click

    /// <summary>
    /// Mirror of the 701/702 handler. It shows iabl and pabl instead of ipe, iber and pelv, and
    /// selects mask 0x02000002.
    /// </summary>
    private void button_vde_751_Click(object sender, EventArgs e)
    {
      gradientFilledButton_vde_751.Enabled = false;

      Text = Program.Texte.GetString("main_frm_vde_751_str");

      SetButtonBackSetupInfo();

      gradientFilledButton_iabl.Visible = true;
      transparentLabel_iabl.Visible = true;

      gradientFilledButton_pabl.Visible = true;
      transparentLabel_pabl.Visible = true;

      gradientFilledButton_ipe.Visible = false;
      transparentLabel_ipe.Visible = false;

      gradientFilledButton_iber.Visible = false;
      transparentLabel_iber.Visible = false;

      gradientFilledButton_pelv.Visible = false;
      transparentLabel_pelv.Visible = false;

      if (InfoFrm == null)
      {
        // create new instance of form and call default constructor
        InfoFrm = new InfoForm();
      }

      myDaten.ClrSlStatus(2);
      myDaten.SetGwDat(myDaten.CopyDefaultGwDat());
      SetDefaultPruefOpt();
      InfoFrm.form_in_aktion = false;

      auto_test = false;
      // Must come after SetDefaultPruefOpt, which sets the 751 option to false.
      InfoFrm.SetVDE_751(true);

      selekt_maske_pr_ablauf = 0x02000002UL;

      main_panel.Visible = false;
      gradientFilledButton_sk3.Visible = false;
      sk_panel.Visible = true;

      Application.DoEvents();

    }
    #endregion

    #region button_pruefautoAutomaten_Click

    /// <summary>
    /// Runs the automatic procedure in AutoForm after the defaults have been loaded.
    /// </summary>
    private void button_auto_Click(object sender, EventArgs e)
    {
      gradientFilledButton_auto.Enabled = false;

      if (InfoFrm == null)
      {
        // create new instance of form and call default constructor
        InfoFrm = new InfoForm();
      }
      
      myDaten.SetGwDat(myDaten.CopyDefaultGwDat());
      SetDefaultPruefOpt();
      InfoFrm.form_in_aktion = false;

      // Proceeds only if a database was opened (CheckStorageCard returns 0) or Com8 is reported.
      // Otherwise only the card or database message appears.
      if (CheckStorageCard(true, true) == 0 || myDeviceNotifications.Com8)
      {
        WaitCursorOn();

        auto_test = true;

        myDaten.SetTestKenner(myDaten.StringToByteArray("Auto"));

        setup_parameter = 0;

        if (AutoFrm == null)
        {
          // create new instance of form and call default constructor
          AutoFrm = new AutoForm();
        }

        AutoFrm.ShowDialog();
      }

      // Ends the wait cursor from above whatever happened, and re-enables the button.
      WaitCursorClr();

      gradientFilledButton_auto.Enabled = true;
    }
    #endregion

    #region button_sichtkontrolle_Click
    //-------------------------------------------------------------------------
    // event Sichtkontroll
    //-------------------------------------------------------------------------
    //

    private void button_sichtkontrolle_Click(object sender, EventArgs e)
    {
      // Marks the visual check (bit 0x1) in the device sequence and sets the test identifier
      // before InfoFrm is shown.
      myDaten.SetGerPruefAblauf(0x00000001UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("Sichtk"));

      setup_parameter = 1;


      if (InfoFrm == null)
      {
        // create new instance of form and call default constructor
        InfoFrm = new InfoForm();
      }

      InfoFrm.ShowDialog();

      // Any result other than OK marks the visual check as failed, and OK clears the mark, so
      // repeating the check can turn a failure into a pass.
      if (InfoFrm.DialogResult != DialogResult.OK)
      {
        pr_ablauf_not_ok |= 0x00000001UL;
      }
      else
      {
        pr_ablauf_not_ok &= ~0x00000001UL;
      }

      // Abort leaves the test panel without recording the check as run. Any other result records
      // bit 0x1 as run and keeps the test panel open.
      if (InfoFrm.DialogResult == DialogResult.Abort)
      {
        SetButtonBackSetupInfo();

        panel_man_test.Visible = false;
        sk_panel.Visible = true;
      }
      else
      {
        pr_ablauf_getestet |= 0x00000001UL;

        panel_man_test.Visible = true;
      }

      Application.DoEvents();
    }
    #endregion

    #region button_RSl_Click
    //-------------------------------------------------------------------------
    // event RSL
    //-------------------------------------------------------------------------
    //

    private void button_rsl_Click(object sender, EventArgs e)
    {
      
      // Each test button repeats one pattern: disable itself, set its sequence bit and identifier,
      // clear its not-OK bits, set setup_parameter 1, show InfoFrm modally, re-enable. This one
      // sets 0x4 and clears not-OK bits 0xC.
      gradientFilledButton_rpe.Enabled = false;

      myDaten.SetGerPruefAblauf(0x00000004UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("RSL"));

      pr_ablauf_not_ok &= ~0x0000000CUL;

      setup_parameter = 1;
 
      InfoFrm.ShowDialog();

      gradientFilledButton_rpe.Enabled = true;
    }
    #endregion

    #region button_Riso1_Click
    //-------------------------------------------------------------------------
    // event Riso
    //-------------------------------------------------------------------------
    //

    private void button_riso1_Click(object sender, EventArgs e)
    {
      // The three riso buttons each select one riso status bit (1, 2 or 4) and clear the other
      // two, so InfoFrm sees exactly one of them.
      gradientFilledButton_riso1.Enabled = false;

      myDaten.SetGerPruefAblauf(0x00000010UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("RIso"));

      pr_ablauf_not_ok &= ~0x00000010UL;

      setup_parameter = 1;

      myDaten.SetRisoStatus(1);
      myDaten.ClrRisoStatus(2);
      myDaten.ClrRisoStatus(4);

      // Under 751, riso1, riso2 and iabl clear the 0x20000000 sequence bit, and only riso3 sets
      // it.
      if (myDaten.CheckGerPruefAblauf(0x02000000UL))
      {
        myDaten.ClrGerPruefAblauf(0x20000000UL);
      }

      InfoFrm.ShowDialog();

      gradientFilledButton_riso1.Enabled = true;
    }
    #endregion

    #region button_Riso2_Click
    //-------------------------------------------------------------------------
    // event Riso
    //-------------------------------------------------------------------------
    //

    private void button_riso2_Click(object sender, EventArgs e)
    {
      gradientFilledButton_riso2.Enabled = false;

      myDaten.SetGerPruefAblauf(0x40000000UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("RIso"));

      pr_ablauf_not_ok &= ~0x40000000UL;

      setup_parameter = 1;

      myDaten.SetRisoStatus(2);
      myDaten.ClrRisoStatus(1);
      myDaten.ClrRisoStatus(4);

      if (myDaten.CheckGerPruefAblauf(0x02000000UL))
      {
        myDaten.ClrGerPruefAblauf(0x20000000UL);
      }

      InfoFrm.ShowDialog();

      gradientFilledButton_riso2.Enabled = true;
    }
    #endregion

    #region button_Riso3_Click
    //-------------------------------------------------------------------------
    // event Riso 3
    //-------------------------------------------------------------------------
    //

    private void button_riso3_Click(object sender, EventArgs e)
    {
      gradientFilledButton_riso3.Enabled = false;

      myDaten.SetGerPruefAblauf(0x80000000UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("RIso"));

      pr_ablauf_not_ok &= ~0x80000000UL;

      setup_parameter = 1;

      myDaten.SetRisoStatus(4);
      myDaten.ClrRisoStatus(1);
      myDaten.ClrRisoStatus(2);

      if (myDaten.CheckGerPruefAblauf(0x02000000UL))
      {
        myDaten.SetGerPruefAblauf(0x20000000UL);
      }

      InfoFrm.ShowDialog();

      gradientFilledButton_riso3.Enabled = true;
    }
    #endregion

    #region gradientFilledButton_ipe_Click
    //-------------------------------------------------------------------------
    // event Ipe
    //-------------------------------------------------------------------------
    //

    private void gradientFilledButton_ipe_Click(object sender, EventArgs e)
    {
      gradientFilledButton_ipe.Enabled = false;

      myDaten.SetGerPruefAblauf(0x00000020UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("IPE"));

      // Sets sequence bit 0x20 but clears not-OK bits 0x1E0, four bits starting at its own.
      pr_ablauf_not_ok &= ~0x000001E0UL;

      setup_parameter = 1;

      InfoFrm.ShowDialog();

      gradientFilledButton_ipe.Enabled = true;
    }
    #endregion

    #region button_iabl_Click
    //-------------------------------------------------------------------------
    // event Iabl
    //-------------------------------------------------------------------------
    //

    private void button_iabl_Click(object sender, EventArgs e)
    {
      gradientFilledButton_iabl.Enabled = false;

      myDaten.SetGerPruefAblauf(0x00002000UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("IABL"));

      // Sets 0x2000 and clears not-OK bits 0x1E000, four bits starting at its own.
      pr_ablauf_not_ok &= ~0x0001E000UL;

      setup_parameter = 1;

      if (myDaten.CheckGerPruefAblauf(0x02000000UL))
      {
        myDaten.ClrGerPruefAblauf(0x20000000UL);
      }

      InfoFrm.ShowDialog();

      gradientFilledButton_iabl.Enabled = true;
    }
    #endregion

    #region button_pabl_Click
    //-------------------------------------------------------------------------
    // event PABL
    //-------------------------------------------------------------------------
    //

    private void button_pabl_Click(object sender, EventArgs e)
    {
      gradientFilledButton_pabl.Enabled = false;

      myDaten.SetGerPruefAblauf(0x04000000UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("PABL"));

      // Sets 0x04000000 and clears not-OK bits 0x0C000000, its own bit and the next.
      pr_ablauf_not_ok &= ~0x0C000000UL;

      setup_parameter = 1;

      InfoFrm.ShowDialog();

      gradientFilledButton_pabl.Enabled = true;
    }
    #endregion

    #region button_Ib (Iber)_Click
    //-------------------------------------------------------------------------
    // event Ib Iber
    //-------------------------------------------------------------------------
    //

    private void button_ib_Click(object sender, EventArgs e)
    {
      gradientFilledButton_iber.Enabled = false;

      myDaten.SetGerPruefAblauf(0x00000200UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("IBer"));

      // Sets 0x200 and clears not-OK bits 0x1E00, four bits starting at its own.
      pr_ablauf_not_ok &= ~0x00001E00UL;

      setup_parameter = 1;

      InfoFrm.ShowDialog();

      gradientFilledButton_iber.Enabled = true;
    }
    #endregion

    #region button_Funktion_Click
    //-------------------------------------------------------------------------
    // event Funktiontest
    //-------------------------------------------------------------------------
    //

    private void button_funkt_Click(object sender, EventArgs e)
    {
      gradientFilledButton_funkt.Enabled = false;

      myDaten.SetGerPruefAblauf(0x00020000UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("Funkt"));

      // Sets 0x20000 and clears not-OK bits 0x60000, its own bit and the next.
      pr_ablauf_not_ok &= ~0x00060000UL;

      setup_parameter = 1;


      InfoFrm.ShowDialog();

      gradientFilledButton_funkt.Enabled = true;
    }
    #endregion

    #region button_pelv_Click
    //-------------------------------------------------------------------------
    // event PELV
    //-------------------------------------------------------------------------
    //

    private void button_pelv_Click(object sender, EventArgs e)
    {
      gradientFilledButton_pelv.Enabled = false;

      myDaten.SetGerPruefAblauf(0x00100000UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("PELV"));

      // PELV and the cable test each clear only their own single not-OK bit.
      pr_ablauf_not_ok &= ~0x00100000UL;

      setup_parameter = 1;

      InfoFrm.ShowDialog();

      gradientFilledButton_pelv.Enabled = true;

    }
    #endregion

    #region button_Kabeltest_Click
    //-------------------------------------------------------------------------
    // event Kabeltest
    //-------------------------------------------------------------------------
    //

    private void button_kabel_Click(object sender, EventArgs e)
    {
      gradientFilledButton_kabel.Enabled = false;

      myDaten.SetGerPruefAblauf(0x00080000UL);
      myDaten.SetTestKenner(myDaten.StringToByteArray("Kabel"));


      pr_ablauf_not_ok &= ~0x00080000UL;

      setup_parameter = 1;

      InfoFrm.ShowDialog();

      gradientFilledButton_kabel.Enabled = true;
    }
    #endregion

    #region gradientFilledButton_info_Click
    //-------------------------------------------------------------------------
    // Hilfe
    // ------------------------------------------------------------------------
    //

    private void button_info_Click(object sender, EventArgs e)
    {
      gradientFilledButton_info.Enabled = false;

      int index_position;

      if (panel_man_test.Visible) // Telveren oder HT Hilfe Bild entsprechen der Taste RSL und den U/R Messungen, wir verwenden auch gleich die Index Position
      {
        index_position = 23; // RISO -> anschl. pruefen. 
      }
      else
      {
        index_position = 0;
      }

      // The help form is created for each use and disposed after it closes; the index picks its
      // starting image.
      HilfeForm myHilfeForm = new HilfeForm(index_position);
      myHilfeForm.ShowDialog();

      myHilfeForm.Dispose();

      gradientFilledButton_info.Enabled = true;
    }
    #endregion

    #region Function SetDefaultPruefOpt
    //-------------------------------------------------------------------------
    // Funktion SetDefaultOpt
    //-------------------------------------------------------------------------
    //

    public static void SetDefaultPruefOpt()
    {
      // Baseline test options for a new procedure. The 751 handler overrides SetVDE_751 right
      // after this call.
      InfoFrm.SetSkl_1(true);
      InfoFrm.SetVDE_751(false);
      InfoFrm.SetRSL_200(true);
      InfoFrm.SetIDiff(true);
      InfoFrm.SetPABL_751(false);
      InfoFrm.SetRISO_CF_751(false);
      InfoFrm.SetBF_751(true);
    }

    #endregion

    /// <summary>
    /// Runs every 1000 ms. The watchdog is refreshed at the start and again in finally, so an
    /// exception in the battery check still refreshes it.
    /// </summary>
    private void timer_date_time_Tick(object sender, EventArgs e)
    {
      try
      {

        RefreshWatchDog();

        // Netzvers. neue Steuerkarte.

        if (neue_steuerkarte && !akku_check_aktive)
        {
          // Skipped while a previous check is still marked active.
          Akku_Check(true);
        }

        // Datum
        if (label_date.Text != DateTime.Now.ToShortDateString())
        {
          // The labels are compared before they are assigned, so they are repainted only when the
          // text changes.
          label_date.Text = DateTime.Now.ToShortDateString();
        }

        // Zeit
        if (label_time.Text != DateTime.Now.ToLongTimeString())
        {
          label_time.Text = DateTime.Now.ToLongTimeString();
        }
      }

      catch (Exception)
      {
      }

      finally
      {
        RefreshWatchDog();
      }
    }

    #region function Akki_Check
    //-------------------------------------------------------------------------
    // Akku Spannung überprüfen.
    // ------------------------------------------------------------------------
    //

    public static void Akku_Check(bool form_anzeige)
    {
       try
      {
        akku_check_aktive = true;
                    
        // Umschalt. Firmen Strom / Akku ?

         if (!batterie_betrieb_on && !Program.m_myDigitalIOPort1.DigitalIOLine5)
         {
           // Latches battery mode. With form_anzeige true the battery form is shown; its texts and
           // 2-minute display interval are set either way.
           batterie_betrieb_on = !Program.m_myDigitalIOPort1.DigitalIOLine5;

           if (AkkuFrm == null)
           {
            AkkuFrm = new AkkuForm();
           }

           if (form_anzeige)
           {  
              AkkuFrm.Show();
           }
       
           AkkuFrm.Text = Program.Texte.GetString("akku_msg_1");
           AkkuFrm.label_msg.Text = Program.Texte.GetString("akku_msg_2");
           AkkuFrm.label_zeit.Text = Program.Texte.GetString("akku_msg_6");
           // The old image is disposed before it is replaced with the first entry of the form's
           // image list.
           AkkuFrm.pictureBox.Image.Dispose();
           AkkuFrm.pictureBox.Image = AkkuFrm.imageList.Images[0];
           AkkuFrm.timer_form_anzeige.Interval = 120000; //2 Min.
         }

         else if (batterie_betrieb_on && Program.m_myDigitalIOPort1.DigitalIOLine5) // Firmenstrom wieder an 
         {
           Thread.Sleep(3000); 

           if (Program.m_myDigitalIOPort1.DigitalIOLine5)
           {
             if (!grund_dat_read_ok && !grund_dat_read_gestartet)
             {
	            // read true forces the device read even though batterie_betrieb_on is still set at
	            // this point, since NetzBetriebOn would refuse.
	            ReadGrunddaten(true, false);
             }

             // Restarts the test thread that was stopped when the battery branch ran, if the test
             // form is in use.
             if (TestFrm.form_in_aktion)
             {
               StartPruefSchleife();
             }

             batterie_betrieb_on = !Program.m_myDigitalIOPort1.DigitalIOLine5;

             AkkuFrm.Hide();
             Application.DoEvents();
             AkkuFrm.timer_form_anzeige.Enabled = false;

             if (myDaten.CheckErrStatus(4))
             {
               myMessageBox.Show(Program.Texte.GetString("msg_str_42"), Program.Texte.GetString("msg_str_caption_2"),
                                 MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);

             }
           }

           else
           {
             return;
           }
         }

         if (!batterie_betrieb_on && Program.m_myDigitalIOPort1.DigitalIOLine5)
         {
           if (low_batterie1 || low_batterie2 || !Program.m_myDigitalIOPort1.DigitalIOLine7)
           {
              low_batterie1 = false;
              low_batterie2 = false;

              Program.m_myDigitalIOPort1.DigitalIOLine7 = true;
              Program.m_myDigitalIOPort2.DigitalIOLine1 = false;
           }
         }
         else
         {
           Thread.Sleep(500);

           if (!Program.m_myDigitalIOPort1.DigitalIOLine5)
           {
             StopPruefSchleife();

             grund_dat_read_ok = false;
             grund_dat_read_gestartet = false;
           }

           if (!low_batterie1 && !Program.m_myDigitalIOPort2.DigitalIOLine0)
           {
              low_batterie1 = true;

              Program.m_myDigitalIOPort1.DigitalIOLine7 = false; // ~40s

           
              // Bis zur Abschaltung 30 Min ////

              DateTime tempDT = DateTime.Now;
              low_batt_timer = tempDT.AddMinutes(30);

              DateTime tempDT1 = DateTime.Now;
              // 30*1000 ms × 10000 ticks/ms = 300,000,000 ticks added to now, so 30 s.
              akku_delayTime = tempDT1.Ticks + Convert.ToInt64(30*1000) * TimeSpan.TicksPerMillisecond;

              AkkuFrm.Text = Program.Texte.GetString("akku_msg_3");
              AkkuFrm.label_msg.Text = Program.Texte.GetString("akku_msg_5");
              AkkuFrm.pictureBox.Image.Dispose();
              AkkuFrm.pictureBox.Image = AkkuFrm.imageList.Images[1];
              AkkuFrm.timer_form_anzeige.Interval = 120000; //2 Min.
              
              if (form_anzeige && !AkkuFrm.Visible)
              {
                AkkuFrm.Show();
              }
           }
           else if (!low_batterie2 && !Program.m_myDigitalIOPort2.DigitalIOLine0)
           {
             // Stage two waits until the 30 s delay has passed. Calls before that do nothing more
             // in this branch.
             if (akku_delayTime <= DateTime.Now.Ticks)
             {

               low_batterie2 = true;

               DateTime tempDT = DateTime.Now;
               // Cuts the remaining time to 30 s and switches the form to the third image with a
               // 10 s display interval.
               low_batt_timer = tempDT.AddSeconds(30);

               AkkuFrm.Text = Program.Texte.GetString("akku_msg_4");
               AkkuFrm.label_msg.Text = Program.Texte.GetString("akku_msg_5");
               AkkuFrm.pictureBox.Image.Dispose();
               AkkuFrm.pictureBox.Image = AkkuFrm.imageList.Images[2];
               AkkuFrm.timer_form_anzeige.Interval = 10000;
        
               if (form_anzeige && !(AkkuFrm.Visible))
               {
                 AkkuFrm.Show();
               }
               
             }
           }

           if (low_batterie1 || low_batterie2)
           {
             if (low_batt_timer >= DateTime.Now)
             {
                // Shows the remaining time while the deadline is still ahead.
                AkkuFrm.label_zeit.Text = (low_batt_timer - DateTime.Now).ToString();
             }

             if (DateTime.Now.CompareTo(low_batt_timer) >= 0)
             {
               Program.m_myDigitalIOPort2.DigitalIOLine1 = true;
             }
           }
         }
      }

      catch (Exception)
      {
      }

      finally
      {
        // Clears the reentry guard on every exit, including the early return and any swallowed
        // exception.
        akku_check_aktive = false;
      }

    }
    // ------------------------------------------------------------------------
    #endregion

    #region Funktion NetzBetriebOn
    // ------------------------------------------------------------------------
    // NetzBetriebOn                        
    //-------------------------------------------------------------------------
    // Prüft ob Gerät im Netzbetrieb
    // ------------------------------------------------------------------------

    public static bool NetzBetriebOn(bool msg)
    {
      // An old control card always counts as mains. On the new card only the battery latch
      // decides, and a set latch shows message 70 when msg is true.
      bool ret = false;

      if (!neue_steuerkarte || 
          (neue_steuerkarte && !batterie_betrieb_on))
      {
        ret = true;
      }

      else
      {
        if (msg)
        {
          myMessageBox.Show(Program.Texte.GetString("msg_str_70"), Program.Texte.GetString("msg_str_caption_2"),
                            MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);
        }

        ret = false;
      }

      return ret;
    }

    #endregion

    #region Function DecimalSeparator()

    public static char DecimalSeparator()
    {
      // First character of the current culture's decimal separator, used by IsDecimalEingabe.
      return CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator.ToCharArray()[0];
    }
    #endregion

    #region Function IsDecimalEingabe()
   
    public static bool IsDecimalEingabe(char c)
    {
      // Accepts digits, control characters such as backspace, and the culture's decimal separator.
      if (Char.IsDigit(c) || Char.IsControl(c) || (c == DecimalSeparator()))
      {
        return true;
      }
      else
      {
        return false;
      }
    }

    #endregion

    #region Function ReadFirmwareVersion()
    // ========================================================================
    // Funktion ReadFirmwareVersion
    // ========================================================================
    // Liest die Firmware Version.
    // ========================================================================

    public static float ReadFirmwareVersion()
    {
      float ret;
      GerVersDat gerversdat = myDaten.GetGerVersDat();

      try
      {
        CultureInfo provider = new CultureInfo("en-US", false);
        NumberFormatInfo numberformat = provider.NumberFormat;

        // Parses the device version text with en-US rules, so a dot is the decimal point whatever
        // the device culture.
        ret = Convert.ToSingle(myDaten.ByteArrayToString(gerversdat.s_vers), numberformat);
      }

      catch
      {
        // Any parse or conversion failure yields version 1.0.
        ret = 1.0F;
      }

      return ret;
    }
    #endregion

    #region Function ErzeugeFormulare()

    public void ErzeugeFormulare()
    {
      try
      {
        // Pumps messages every 250 ms until erzeuge_formular_ready becomes false, so the UI stays
        // responsive while waiting.
        while (erzeuge_formular_ready)
        {
          Application.DoEvents();
          System.Threading.Thread.Sleep(250);
        }
      }

      catch (Exception)
      {
      }
    }
    #endregion

    private void textBox_GotFocus(object sender, EventArgs e)
    {
      // Remembers the focused text box or combo box and clears the other reference, so at most one
      // is held.
      if (sender is TextBox)
      {
        if ((TextBox)sender != null)
        {
          textBoxObj = (TextBox)sender;
        }

        comboBoxObj = null;
      }
      else if (sender is ComboBox)
      {
        if ((ComboBox)sender != null)
        {
          comboBoxObj = (ComboBox)sender;
        }

        textBoxObj = null;
      }

    }

    #region Function Messwerte
    //-------------------------------------------------------------------------
    //  Window Messwerte
    // ------------------------------------------------------------------------
    //

    private void button_messwerte_Click(object sender, EventArgs e)
    {
      // Hands the device sequence, the run mask and the not-OK mask to MessWertAnzeige's static
      // fields before showing it modally. Exceptions are swallowed.
      try
      {
        WaitCursorOn();

        GeraeteDat gerdat = myDaten.GetGeraeteDat();

        if (MessWertAnzeigeFrm == null)
        {
          // create new instance of form and call default constructor
          MessWertAnzeigeFrm = new MessWertAnzeige();
        }

        MessWertAnzeige.mypr_ablauf = gerdat.pr_ablauf;
        MessWertAnzeige.mypr_ablauf_test = pr_ablauf_getestet;
        MessWertAnzeige.mypr_ablauf_not_ok = pr_ablauf_not_ok;
        MessWertAnzeige.mysel_identnr = true;
        MessWertAnzeige.form_in_aktion = false;
        MessWertAnzeigeFrm.ShowDialog();

        // On OK the form steps back one level, as if back had been pressed.
        if (MessWertAnzeigeFrm.DialogResult == DialogResult.OK)
        {
          button_back_Click(this, e);
        }
      }
      catch (Exception) 
      { 
      }
    }
    #endregion

    private void textBox_num_KeyPress(object sender, KeyPressEventArgs e)
    {
      // Marking the key as handled blocks any character that IsDecimalEingabe rejects.
      if (!IsDecimalEingabe(e.KeyChar))
      {
        e.Handled = true;
      }
    }

    #region Function StartWatchDog
    // ------------------------------------------------------------------------
    // StartWatchDog
    // ------------------------------------------------------------------------
    //  Startet einen WatchDog Timer, falls die Applikation nicht auf sich 
    //  reagiert wird.
    // ------------------------------------------------------------------------

    public static void StartWatchDog()
    {
      // All watchdog calls do nothing unless Konstanten.WatchDog is set, and native errors are
      // swallowed.
      if (Konstanten.WatchDog)
      {
        try
        {
          Win32ApiPInvoke.StartWatchDogTimer(m_hwndWatchDog, 0);
          // Refreshes right after starting, so the first timeout counts from now.
          Win32ApiPInvoke.RefreshWatchDogTimer(m_hwndWatchDog, 0);
        }

        catch (Exception)
        {
        }
      }
    }

    #endregion

    #region Function StopWatchDog
    // ------------------------------------------------------------------------
    // StopWatchDog
    // ------------------------------------------------------------------------
    //  Stoppt den WatchDog Timer.
    // ------------------------------------------------------------------------

    public static void StopWatchDog()
    {
      if (Konstanten.WatchDog)
      {
        try
        {
          // Called first in MainForm_Closing, so a slow shutdown cannot trip the watchdog.
          Win32ApiPInvoke.StopWatchDogTimer(m_hwndWatchDog, 0);
        }

        catch (Exception)
        {
        }
      }
    }
    #endregion

    #region Function RefreshWatchDog
    // ------------------------------------------------------------------------
    // RefreshWatchDog
    // ------------------------------------------------------------------------
    //  Refresh, laufenden WatchDog Timer, ohne Timer wird nur Refreh beim Start 
    //  des Programm ausgeführt.
    // ------------------------------------------------------------------------

    public static void RefreshWatchDog()
    {
      if (Konstanten.WatchDog)
      {
        try
        {
          // Called by the timer tick and between the ReadGrunddaten stages.
          Win32ApiPInvoke.RefreshWatchDogTimer(m_hwndWatchDog, 0);
        }

        catch (Exception)
        {
        }
      }
    }
    #endregion

    #region Function StartPruefSchleife
    // ------------------------------------------------------------------------
    // StartPruefSchleife
    // ------------------------------------------------------------------------
    //  Startet die Pruefung, falls Messung fuer Tests abgeschaltet wurde wegen
    // Akkubetrieb.
    // ------------------------------------------------------------------------

    public static void StartPruefSchleife()
    {
      try
      {
        // Starts a thread only if none is held, so a second call while one runs does nothing.
        if (PruefSchleife == null)
        {
          // The thread runs TestFrm.Pruefen; the ready flag is set and the stop request cleared
          // before it starts.
          PruefSchleife = new Thread(TestFrm.Pruefen);

          pruef_schleife_ready = true;

          send_pruef_schleife_stop = false;

          PruefSchleife.Start();
        }
      }

      catch (Exception)
      {
      }
    }
    #endregion

    #region Function StopPruefSchleife
    // ------------------------------------------------------------------------
    // StopPruefSchleife
    // ------------------------------------------------------------------------
    //  Stopt die Pruefung, falls Messung fuer Tests abgeschaltet wurde wegen
    // Akkubetrieb.
    // ------------------------------------------------------------------------

    public static void StopPruefSchleife()
    {
      try
      {
        if (PruefSchleife != null)
        {
          pruef_schleife_ready = false;

          // Abort followed by Join waits for the thread to end. Setting the field to null then
          // lets StartPruefSchleife create a new one.
          PruefSchleife.Abort();
          PruefSchleife.Join();

          PruefSchleife = null;
        }
      }

      catch (Exception)
      {
      }
    }
    #endregion

    #region Function GeraeteReset
    // ------------------------------------------------------------------------
    // GeraeteReset
    // ------------------------------------------------------------------------
    //  Startet das Geraet nach Rueckfrage neu.
    // ------------------------------------------------------------------------

    public static void GeraeteReset(string msg)
    {
      try
      {
        bool reset = true;

        // An empty message resets at once. Otherwise a Yes/No box with No as the default asks
        // first, and only No cancels the reset.
        if (msg != "" && (myMessageBox.Show(msg, Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, 
                                             MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == System.Windows.Forms.DialogResult.No))
        {
          reset = false;

        }

        if (reset)
        {
          // HardReset is called for the device reset.
          Win32ApiPInvoke.HardReset();
        }
      }

      catch (Exception)
      {
      }
    }
    #endregion

    //
    #endregion

    // Image Lits Image holen.
    public Image GetImageListHilfe(int index)
    {
      try
      {
        // Reads only the Telveren help list. An invalid index returns null instead of throwing.
        return imageList_hilfe_Telveren.Images[index];
      }
      catch
      {
        return null;
      }
    }
    public Image GetImageListInfo(int index)
    {
      try
      {
        return imageList_info_Telveren.Images[index];
      }
      catch
      {
        return null;
      }
    }

    #region Funktion LOG
    /// <summary>
    /// Appends one line to St750Debug.txt on the storage card, creating the file if it is absent.
    /// Without the card nothing is written.
    /// </summary>
    public static void Log(String Text2log)
    {
      StreamWriter LogStream;

      if (Directory.Exists(Konstanten.LW_StorageCard))
      {
        String LogFile = Konstanten.LW_StorageCard + "\\St750Debug.txt";
        if (!File.Exists(LogFile))
        {
          LogStream = new StreamWriter(LogFile);
        }
        else
        {
          LogStream = new StreamWriter(LogFile, true);
        }
        LogStream.WriteLine(Text2log);
        LogStream.Close();
      }
    }
    #endregion

    // -------------------------------------------------------------------------
    // Ende Funktionen
    #endregion

    private void timer1_Tick(object sender, EventArgs e)
    {
      // Disables itself first, so it fires at most once per enable. It resets the device only if
      // the measurement port is open.
      timer1.Enabled = false;
      // Reset nur wenn messport offen
      if (myMessPort.IsOpen)
      {
        Win32ApiPInvoke.HardReset();
      }
    }
  }
}
