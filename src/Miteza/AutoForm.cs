/*
 * Builds a fixed 320x240 screen: a 36-pixel footer panel of gradient buttons and five full-width
 * 320x180 panels stacked on one another, of which only the selection panel is shown after reset.
 * On load it restores the "show all" choice and the next-test date from IniConfig and resets the
 * screen to the selection panel. On each activation it registers itself as the target of the
 * scanner port and the RFID object and, when the storage card directory exists, ReadDatenbank
 * refills the database, customer, department and ident combo boxes from MainForm.myMitezaDB.
 * Deactivation clears those registrations again.
 */
#region Using Directives

using System;
using System.Data;
using System.Data.SqlServerCe;
using System.Text;
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Imaging;
using Microsoft.Win32;
using Microsoft.WindowsCE.Forms;
using System.Timers;
using Timer = System.Windows.Forms.Timer;
using System.IO;
using InTheHand.Net.Sockets;
using InTheHand.Net;


#endregion
namespace Miteza
{
	public partial class AutoForm : Form
	{
        private TextBox textBoxObj = null;
        private ComboBox comboBoxObj = null;
        /// <summary>
        /// Public, so other forms can clear it; while it is false the next activation applies the
        /// default test options once and then sets it to true.
        /// </summary>
        public bool form_in_aktion = false;
        private bool button_neues_geraet = false;
        /// <summary>
        /// Reset to 0 every time the screen returns to the selection panel in
        /// SetGrundstellungIdentAuswahl.
        /// </summary>
        private ulong selekt_maske_pr_ablauf;
        private uint save_pruefintervall;
        /// <summary>
        /// Static, so one value is shared by every AutoForm instance and can be read or replaced
        /// from other classes as AutoForm.aktuelle_geraetedat.
        /// </summary>
        public static GeraeteDat aktuelle_geraetedat;
        /// <summary>
        /// Static like aktuelle_geraetedat, so its value survives when the form is closed and a new
        /// instance is created.
        /// </summary>
        private static string ident_nr_save="";
        private System.ComponentModel.IContainer components;
        private Panel panel_main_tasten;
        private Panel panel_auswahl;
        private Button button_new_ger;
        private Label label_ident_nr;
        private Panel panel_new_ger;
        private TextBox textBox_ger_abteilung;
        private TextBox textBox_ger_ident_nr;
        private Label label_ger_abteilung;
        private Label label_ger_ident_nr;
        private Label label_ger_bemerkung;
        private TextBox textBox_ger_bemerkung;
        private Label label_ger_bezeichnung;
        private TextBox textBox_ger_bezeichnung;
        private Label label_ger_pr_ablauf;
        private ComboBox comboBox_ger_pr_ablauf;
        private Panel panel_new_kunde;
        private Label label_kunde_rufnummer;
        private TextBox textBox_kunde_rufnummer;
        private Label label_kunde_strasse;
        private TextBox textBox_kunde_adresse;
        private Label label_kunde_wohnort;
        private Label label_kunde_name;
        private TextBox textBox_kunde_wohnort;
        private TextBox textBox_kunde_name;
        private Label label_kunde_bemerkung;
        private TextBox textBox_kunde_bemerkung;
        private Label label_kunde_plz;
        private TextBox textBox_kunde_plz;
        private Label label_datenbank;
        private Label label_ger_datum;
        private DateTimePicker dateTimePicker_ger;
        private Label label_kunde;
        private ComboBox comboBox_ident_nr;
        private ComboBox comboBox_kunde;
        private GradientFilledButton gradientFilledButton_start;
        private GradientFilledButton gradientFilledButton_setup;
        private GradientFilledButton gradientFilledButton_back;
        private GradientFilledButton gradientFilledButton_left;
        private GradientFilledButton gradientFilledButton_save;
        private GradientFilledButton gradientFilledButton_eingabe;
        private GradientFilledButton gradientFilledButton_ok;
        private GradientFilledButton gradientFilledButton_rihgt;
        private GradientFilledButton gradientFilledButton_info;
        private Label label_anspr_rufnummer;
        private TextBox textBox_anspr_rufnummer;
        private Label label_abteilung;
        private TextBox textBox_abteilung;
        private Label label_anspr_partner;
        private TextBox textBox_anspr_partner;
        private Label label_kunden_email;
        private TextBox textBox_kunden_email;
        private Label label_kunden_fax;
        private TextBox textBox_kunden_fax;
        private Label label_anspr_email;
        private TextBox textBox_anspr_email;
        private Label label_next_test;
        private Label label_ger_next_pruefung;
        private Label label_ger_pruefintervall;
        private TextBox textBox_ger_pruefintervall;
        private Label label_ger_pnenn;
        private TextBox textBox_ger_pnenn;
        private GradientFilledButton gradientFilledButton_zusatz_pruefung;
        private TextBox textBox_ger_next_pruefung;
        private Label label_ger_serien_nr;
        private TextBox textBox_ger_serien_nr;
        private Label label_ger_hersteller;
        private TextBox textBox_ger_hersteller;
        private DateTimePicker dateTimePicker_next_test;
        private CheckBox checkBox_alle_anzeigen;
        private TextBox textBox_anz_pruefl_ges;
        private TextBox textBox_anz_pruefl;
        private Label label_anz_pruefl;
        private Label label_von;
        private TextBox textBox_suchfeld;
        private Label label_suchfeld;
        private Label label_ger_leit_quersch;
        private TextBox textBox_ger_leit_quersch;
        private Label label_ger_anz_leiter;
        private TextBox textBox_ger_anz_leiter;
        private Label label_ger_leit_laenge;
        private TextBox textBox_ger_leit_laenge;
        private GradientFilledButton gradientFilledButton_drucken;
        private TextBox textBox_ger_pr_ablauf;
        private Button button_pr_ablauf_751;
        private Button button_pr_ablauf_701;
        private Label label_ger_u_ausg;
        private TextBox textBox_ger_u_ausg;
        private Panel panel_vde_auswahl;
        private Button button_pr_ablauf_sk3;
        private Button button_pr_ablauf_sk2;
        private Button button_pr_ablauf_sk1;
        private Panel panel_sk_auswahl;
        private Timer timer_combobox;
        private ComboBox comboBox_datenbank;
        private Label label_abteil;
        private ComboBox comboBox_abteilung;
        private ComboBox comboBox_ger_bezeichnung;
        private ComboBox comboBox_ger_hersteller;
        private ComboBox comboBox_ger_abteilung;
        /// <summary>
        /// Starts at DateTime.MinValue and receives the picker's date in AutoForm_Load, right after
        /// the picker is set from IniConfig.SystemDateNextTest.
        /// </summary>
        private DateTime date_time_save = DateTime.MinValue;
        /// <summary>
        /// Set to IniConfig.DatenbankAbteilung at the end of each full reload in ReadDatenbank.
        /// </summary>
        private string save_abteilung = "";
        Object thisLock = new Object();
        #region windows KonstruktorCode
		///<summary>
		///Required by Designer support
		///</summary>
		public AutoForm()
		{
            // Must run first, because every line below changes controls that InitializeComponent
            // creates.
            InitializeComponent();
            // Passes this form and its Activated handler to MainForm, which receives the handler
            // as a delegate.
            MainForm.AktiviertJeAnzeige(this, AutoForm_Activated);
            this.Width = 320;
            this.Height = 240;
            this.Text = Program.Texte.GetString("auto_frm_str");
            // Footer starts at y 179 and is 36 high, so it ends at 215; the 180-high content
            // panels below reach y 180, so they overlap it by one pixel.
            this.panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);

            // The four main buttons are 80 wide at x 0, 80, 160 and 240, which together fill the
            // 320-pixel footer exactly.
            gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
            gradientFilledButton_back.StartColor = Konstanten.BackButtonStartColor;
            gradientFilledButton_back.EndColor = Konstanten.BackButtonEndColor;
            gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");
            gradientFilledButton_setup.Bounds = new Rectangle(80, 0, 80, 36);
            gradientFilledButton_setup.StartColor = Konstanten.SetupButtonStartColor;
            gradientFilledButton_setup.EndColor = Konstanten.SetupButtonEndColor;
            gradientFilledButton_setup.Text = Program.Texte.GetString("button_datenbank_str");
            gradientFilledButton_start.Bounds = new Rectangle(160, 0, 80, 36);
            gradientFilledButton_start.StartColor = Konstanten.StartButtonStartColor;
            gradientFilledButton_start.EndColor = Konstanten.StartButtonEndColor;
            gradientFilledButton_start.Text = Program.Texte.GetString("button_start_str");
            gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
            gradientFilledButton_info.StartColor = Konstanten.InfoButtonStartColor;
            gradientFilledButton_info.EndColor = Konstanten.InfoButtonEndColor;
            gradientFilledButton_info.Text = Program.Texte.GetString("button_info_str");
            // Save uses the same 80,0 slot as setup, and eingabe below uses the same 160,0 slot as
            // start, so only one button of each pair can be seen at a time;
            // SetButtonBackSetupEingabeInfo picks which ones are shown.
            gradientFilledButton_save.Bounds = new Rectangle(80, 0, 80, 36);
            gradientFilledButton_save.StartColor = Konstanten.SaveButtonStartColor;
            gradientFilledButton_save.EndColor = Konstanten.SaveButtonEndColor;
            gradientFilledButton_save.Text = Program.Texte.GetString("button_save_str");
            gradientFilledButton_eingabe.Bounds = new Rectangle(160, 0, 80, 36);
            gradientFilledButton_eingabe.StartColor = Konstanten.EingabeButtonStartColor;
            gradientFilledButton_eingabe.EndColor = Konstanten.EingabeButtonEndColor;
            gradientFilledButton_eingabe.Text = Program.Texte.GetString("button_eingabe_str");
            // Drucken is a third button in the 80,0 slot and borrows the save button's colours.
            gradientFilledButton_drucken.Bounds = new Rectangle(80, 0, 80, 36);
            gradientFilledButton_drucken.StartColor = Konstanten.SaveButtonStartColor;
            gradientFilledButton_drucken.EndColor = Konstanten.SaveButtonEndColor;
            gradientFilledButton_drucken.Text = Program.Texte.GetString("button_drucken_str");
            // Left, ok and right are 53 + 54 + 53 = 160 pixels wide, at x 80, 133 and 187, so
            // together they cover the setup and start slots from x 80 to 240.
            gradientFilledButton_left.Bounds = new Rectangle(80, 0, 53, 36);
            gradientFilledButton_left.StartColor = Konstanten.LeftButtonStartColor;
            gradientFilledButton_left.EndColor = Konstanten.LeftButtonEndColor;
            gradientFilledButton_ok.Bounds = new Rectangle(133, 0, 54, 36);
            gradientFilledButton_ok.StartColor = Konstanten.OkButtonStartColor;
            gradientFilledButton_ok.EndColor = Konstanten.OkButtonEndColor;
            gradientFilledButton_rihgt.Bounds = new Rectangle(187, 0, 53, 36);
            gradientFilledButton_rihgt.StartColor = Konstanten.RightButtonStartColor;
            gradientFilledButton_rihgt.EndColor = Konstanten.RightButtonEndColor;
            // Sits inside a content panel area rather than in the footer, at x 188 and y 128.
            gradientFilledButton_zusatz_pruefung.Bounds = new Rectangle(188, 128, 100, 28);
            gradientFilledButton_zusatz_pruefung.StartColor = Konstanten.ZusatzPrButtonStartColor;
            gradientFilledButton_zusatz_pruefung.EndColor = Konstanten.ZusatzPrButtonEndColor;

            button_new_ger.Text = Program.Texte.GetString("auto_frm_button_new_ger");

            // The two test-sequence buttons are 36 high at y 13 and 55, leaving 6 pixels between
            // them.
            button_pr_ablauf_701.Bounds = new Rectangle(50, 13, 220, 36);
            button_pr_ablauf_701.Text = Program.Texte.GetString("button_vde_701_702_str");
            button_pr_ablauf_751.Bounds = new Rectangle(50, 55, 220, 36);
            button_pr_ablauf_751.Text = Program.Texte.GetString("button_vde_751_str");
            // The three sk buttons use the same layout, at y 13, 55 and 97, inside their own
            // panel.
            button_pr_ablauf_sk1.Bounds = new Rectangle(50, 13, 220, 36);
            button_pr_ablauf_sk1.Text = Program.Texte.GetString("button_sk1_str");
            button_pr_ablauf_sk2.Bounds = new Rectangle(50, 55, 220, 36);
            button_pr_ablauf_sk2.Text = Program.Texte.GetString("button_sk2_str");
            button_pr_ablauf_sk3.Bounds = new Rectangle(50, 97, 220, 36);
            button_pr_ablauf_sk3.Text = Program.Texte.GetString("button_sk3_str");


            // Some of these label texts are set again in AutoForm_Load with other resource keys,
            // and those later texts are the ones shown once the form has loaded.
            label_ident_nr.Text = Program.Texte.GetString("auto_frm_label_ident_nr");
            label_datenbank.Text = Program.Texte.GetString("auto_frm_label_datenbank");
            label_kunde.Text = Program.Texte.GetString("auto_frm_label_kunde");
            label_abteil.Text = Program.Texte.GetString("auto_frm_label_abteilung");
            label_anz_pruefl.Text = Program.Texte.GetString("auto_frm_label_anz_pruefl");
            label_von.Text = Program.Texte.GetString("auto_frm_label_von_str");
            label_suchfeld.Text = Program.Texte.GetString("auto_frm_label_suchfeld_str");
            label_next_test.Text = Program.Texte.GetString("auto_frm_label_next_test");
            checkBox_alle_anzeigen.Text = Program.Texte.GetString("auto_frm_alle_anzeigen");
            label_ger_ident_nr.Text = Program.Texte.GetString("setup_frm_label_ger_ident_nr");
            label_ger_bezeichnung.Text = Program.Texte.GetString("setup_frm_label_ger_bezeichnung");
            label_ger_hersteller.Text = Program.Texte.GetString("setup_frm_label_ger_hersteller");
            label_ger_serien_nr.Text = Program.Texte.GetString("setup_frm_label_ger_serien_nr");
            label_ger_abteilung.Text = Program.Texte.GetString("setup_frm_label_ger_abteilung");
            label_ger_pruefintervall.Text = Program.Texte.GetString("setup_frm_label_ger_pruef_intervall");
            label_ger_pnenn.Text = Program.Texte.GetString("setup_frm_label_ger_q_nenn");
            label_ger_leit_laenge.Text = Program.Texte.GetString("setup_frm_label_ger_leit_laenge");
            label_ger_leit_quersch.Text = Program.Texte.GetString("setup_frm_label_ger_leit_quersch");
            label_ger_anz_leiter.Text = Program.Texte.GetString("setup_frm_label_ger_anz_leiter");
            label_ger_u_ausg.Text = Program.Texte.GetString("setup_frm_label_ger_u_ausg");
            label_ger_datum.Text = Program.Texte.GetString("setup_frm_label_ger_datum");
            label_ger_pr_ablauf.Text = Program.Texte.GetString("setup_frm_label_ger_pr_ablauf");
            // Uses the same resource key as label_next_test, so both labels show the same text.
            label_ger_next_pruefung.Text = Program.Texte.GetString("auto_frm_label_next_test");
            label_ger_bemerkung.Text = Program.Texte.GetString("setup_frm_label_ger_bemerkung");
            label_kunde_name.Text = Program.Texte.GetString("auto_frm_label_kunde_name");
            label_kunde_strasse.Text = Program.Texte.GetString("auto_frm_label_kunde_strasse");
            label_kunde_plz.Text = Program.Texte.GetString("auto_frm_label_kunde_plz");
            label_kunde_wohnort.Text = Program.Texte.GetString("auto_frm_label_kunde_wohnort");
            label_kunde_rufnummer.Text = Program.Texte.GetString("auto_frm_label_kunde_rufnummer");
            label_kunden_fax.Text = Program.Texte.GetString("auto_frm_label_kunden_fax");
            label_kunden_email.Text = Program.Texte.GetString("auto_frm_label_kunden_email");
            label_anspr_partner.Text = Program.Texte.GetString("auto_frm_label_anspr_partner");
            label_abteilung.Text = Program.Texte.GetString("auto_frm_label_abteilung");
            label_anspr_rufnummer.Text = Program.Texte.GetString("auto_frm_label_anspr_rufnummer");
            label_anspr_email.Text = Program.Texte.GetString("auto_frm_label_anspr_email");
            label_kunde_bemerkung.Text = Program.Texte.GetString("auto_frm_label_kunde_bemerkung");

            // All five panels get the same 320x180 rectangle and start hidden;
            // SetGrundstellungIdentAuswahl later shows only panel_auswahl.
            panel_auswahl.Bounds = new Rectangle(0, 0, 320, 180);
            panel_auswahl.Visible = false;
            panel_new_ger.Bounds = new Rectangle(0, 0, 320, 180);
            panel_new_ger.Visible = false;
            panel_new_kunde.Bounds = new Rectangle(0, 0, 320, 180);
            panel_new_kunde.Visible = false;
            panel_vde_auswahl.Bounds = new Rectangle(0, 0, 320, 180);
            panel_vde_auswahl.Visible = false;
            panel_sk_auswahl.Bounds = new Rectangle(0, 0, 320, 180);
            panel_sk_auswahl.Visible = false;

            // Each text box below shares its exact bounds with a combo box that starts hidden, so
            // the text box is what is seen; to switch to the combo box, both Visible flags have to
            // be changed.
            textBox_ger_bezeichnung.Bounds = new Rectangle(120, 23, 180, 19);
            comboBox_ger_bezeichnung.Bounds = new Rectangle(120, 23, 180, 19);
            comboBox_ger_bezeichnung.Visible = false;
            textBox_ger_hersteller.Bounds = new Rectangle(120, 43, 180, 19);
            comboBox_ger_hersteller.Bounds = new Rectangle(120, 43, 180, 19);
            comboBox_ger_hersteller.Visible = false;
            textBox_ger_abteilung.Bounds = new Rectangle(120, 83, 180, 19);
            comboBox_ger_abteilung.Bounds = new Rectangle(120, 83, 180, 19);
            comboBox_ger_abteilung.Visible = false;
            textBox_ger_pr_ablauf.Bounds = new Rectangle(120, 103, 180, 19);
            comboBox_ger_pr_ablauf.Bounds = new Rectangle(120, 103, 180, 19);
            comboBox_ger_pr_ablauf.Visible = false;
        }
		#endregion

        /// <summary>
        /// Paints a white-to-dark-gray top-to-bottom gradient into an off-screen bitmap the size of
        /// the form, then copies that bitmap to the screen with one DrawImage call. The base method
        /// is not called, so no default background is drawn first. A new bitmap and Graphics object
        /// are created on each paint and disposed right after drawing.
        /// </summary>
        protected override void OnPaintBackground(PaintEventArgs e)
        {
            Bitmap b = new Bitmap(base.Width, base.Height);
            Graphics gMem = Graphics.FromImage(b);
            // Fill with gradient.

            GradientFill.Fill(gMem, this.ClientRectangle,
                Color.White, Color.DarkGray, GradientFill.FillDirection.TopToBottom);
            e.Graphics.DrawImage(b, 0, 0);
            gMem.Dispose();
            b.Dispose();
        }

        ~AutoForm()
        {
            // Passes false, as is usual in a finalizer.
            base.Dispose(false);
        }

        /// <summary>
        /// Sets up the form's start state once on load; any exception is swallowed, and the wait
        /// cursor is cleared in the finally block on both paths.
        /// </summary>
        private void AutoForm_Load(object sender, EventArgs e)
        {
            try
            {
                MainForm.WaitCursorClr();
                label_ident_nr.Text = Program.Texte.GetString("auto_frm_str_label_ident_nr");
                label_kunde_name.Text = Program.Texte.GetString("setup_frm_str_label_kunde_name");
                label_kunde_strasse.Text = Program.Texte.GetString("setup_frm_str_label_kunde_strasse");
                label_kunde_plz.Text = Program.Texte.GetString("setup_frm_str_label_kunde_plz");
                label_kunde_wohnort.Text = Program.Texte.GetString("setup_frm_str_label_kunde_wohnort");
                label_kunde_rufnummer.Text = Program.Texte.GetString("setup_frm_str_label_kunde_rufnummer");
                label_kunde_bemerkung.Text = Program.Texte.GetString("setup_frm_str_label_kunde_bemerkung");

                // The handler is removed while Checked is set from IniConfig, so loading the
                // stored value does not run checkBox_alle_anzeigen_CheckStateChanged; it is added
                // back right after.
                checkBox_alle_anzeigen.CheckStateChanged -= new System.EventHandler(this.checkBox_alle_anzeigen_CheckStateChanged);
                this.checkBox_alle_anzeigen.Checked = IniConfig.SystemAlleAnzeigen;
                checkBox_alle_anzeigen.CheckStateChanged += new System.EventHandler(this.checkBox_alle_anzeigen_CheckStateChanged);
                // The date filter only applies when not every entry is shown, so the picker is
                // disabled while the box is checked.
                dateTimePicker_next_test.Enabled = !checkBox_alle_anzeigen.Checked;
                dateTimePicker_next_test.Value = IniConfig.SystemDateNextTest;
                date_time_save = dateTimePicker_next_test.Value;
                // Clears both references to the text box or combo box that was last in use, so a
                // fresh load starts with none selected.
                textBoxObj = null;
                comboBoxObj = null;
                SetGrundstellungIdentAuswahl();


                // The form is shown before the storage card check, so the empty lists below are
                // set on a visible form.
                this.Show();

                // Without the storage card directory there is no database to read, so the lists
                // are emptied and both counters show "0"; AutoForm_Activated makes the same
                // directory check before it calls ReadDatenbank.
                if (!Directory.Exists(Konstanten.LW_StorageCard))
                {
                    comboBox_datenbank.Items.Clear();
                    comboBox_kunde.Items.Clear();
                    comboBox_abteilung.Items.Clear();
                    comboBox_ident_nr.Items.Clear();
                    textBox_anz_pruefl.Text = "0";
                    textBox_anz_pruefl_ges.Text = "0";
                }
                // The info form is created only when none exists yet, so it is built at most once
                // and reused later.
                if (MainForm.InfoFrm == null)
                {
                    MainForm.InfoFrm = new InfoForm();
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                MainForm.WaitCursorClr();
            }
        }

        /// <summary>
        /// Refills the combo boxes only if at least one of six conditions holds: the selected
        /// database, customer or department differs from IniConfig, the ident box is empty, the
        /// number of customers differs from the database count, or change_db_daten is set.
        /// Otherwise only the ident text is restored and the box focused. For example, if only the
        /// customer count has changed from 5 to 6, the customer box still has 5 items, so the lists
        /// are rebuilt.
        /// </summary>
        private void ReadDatenbank()
        {
            DataRow kunden_row = null;
            long ges = 0;
            if (comboBox_datenbank.Text != IniConfig.DatenbankName ||
                comboBox_kunde.Text != IniConfig.DatenbankKundenName ||
                comboBox_abteilung.Text != IniConfig.DatenbankAbteilung ||
                comboBox_ident_nr.Text == "" ||
                comboBox_kunde.Items.Count != MainForm.myMitezaDB.DBGetKundenCount() ||
                change_db_daten)
            {
                MainForm.WaitCursorOn();

                // Counters start at "0", so they stay at zero if filling fails partway.
                comboBox_ident_nr.Items.Clear();
                textBox_anz_pruefl.Text = "0";
                textBox_anz_pruefl_ges.Text = "0";
                // The three SelectedIndexChanged handlers are removed so that filling the boxes in
                // code does not run them; the customer handler is added back straight after its
                // box is filled, and the ident and department handlers only after all filling is
                // done.
                comboBox_ident_nr.SelectedIndexChanged -= new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                comboBox_abteilung.SelectedIndexChanged -= new System.EventHandler(this.comboBox_abteilung_SelectedIndexChanged);
                comboBox_datenbank.Text = "";
                comboBox_kunde.SelectedIndexChanged -= new System.EventHandler(this.comboBox_Kunde_SelectedIndexChanged);

                MainForm.myMitezaDB.DBSelectComboBox(this.comboBox_datenbank, this.comboBox_kunde, true);
                comboBox_kunde.SelectedIndexChanged += new System.EventHandler(this.comboBox_Kunde_SelectedIndexChanged);
                // Looks up the customer row by the name now selected in comboBox_kunde; the result
                // can be null, which is handled by the try block below.
                kunden_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);
                MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref this.comboBox_abteilung, this.comboBox_datenbank.Text, IniConfig.DatenbankAbteilung, kunden_row, 0, true, false);
                // The row is looked up again after the department box is filled, and this second
                // result is what DBSetComboBoxIdentNr and the customer lookup below use.
                kunden_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);
                // With "show all" set, DateTime.MinValue is passed in place of a date; otherwise
                // the picker's date is passed with the time part dropped by .Date. The search
                // field text is passed in both cases, and the return value is the total count
                // shown in textBox_anz_pruefl_ges.
                if (IniConfig.SystemAlleAnzeigen)
                {
                    ges = MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr,
                       comboBox_datenbank.Text,
                       comboBox_abteilung.Text,
                       akt_ident_nr,
                       DateTime.MinValue, DateTime.MinValue, kunden_row, textBox_suchfeld.Text, 0, true, false);
                }
                else
                {
                    ges = MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr,
                       comboBox_datenbank.Text,
                       comboBox_abteilung.Text,
                       akt_ident_nr,
                       dateTimePicker_next_test.Value.Date, DateTime.MinValue, kunden_row, textBox_suchfeld.Text, 0, true, false);
                }
                // The selected ident is copied both into this form's field and into SetupForm's
                // static field, so both forms start from the same entry.
                akt_ident_nr = comboBox_ident_nr.Text;
                SetupForm.akt_ident_nr = comboBox_ident_nr.Text;
                comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                comboBox_abteilung.SelectedIndexChanged += new System.EventHandler(this.comboBox_abteilung_SelectedIndexChanged);
                save_abteilung = IniConfig.DatenbankAbteilung;
                // If the ident box shows the no-data text, both counters stay 0 rather than
                // counting the list items; otherwise the shown count is the number of items and
                // the total is the value returned by DBSetComboBoxIdentNr.
                if (comboBox_ident_nr.Text == Program.Texte.GetString("msg_str_no_data"))
                {
                    textBox_anz_pruefl.Text = "0";
                    textBox_anz_pruefl_ges.Text = "0";
                }
                else
                {
                    textBox_anz_pruefl.Text = comboBox_ident_nr.Items.Count.ToString();
                    textBox_anz_pruefl_ges.Text = ges.ToString();
                }

                // Finds the customer record by name, street and postcode from the selected row and
                // passes it to MainForm.myDaten only if the lookup returns more than 0.
                KundenDat KundenDat;
                try
                {
                    // KundenDat is passed by ref, so it has to be given a value before the call.
                    KundenDat = default(KundenDat);
                    // If kunden_row is null, its indexer throws a NullReferenceException; the
                    // empty catch swallows it, and MainForm.myDaten keeps the customer data it had
                    // before.
                    if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref KundenDat,
                       Convert.ToString(kunden_row["Kunden_Name"]),
                       Convert.ToString(kunden_row["Kunden_Strasse"]),
                       Convert.ToString(kunden_row["Kunden_PLZ"])) > 0)
                    {
                        MainForm.myDaten.SetKundenDat(KundenDat);

                    }
                }
                catch (System.Exception)
                {
                }
                // Cleared only after a full reload, so a set flag forces exactly one rebuild on
                // the next call.
                change_db_daten = false;
                MainForm.WaitCursorClr();
            }
            // Runs on every call, including when no reload was needed: the ident text is restored
            // without running the selection handler, and the box takes focus so the next entry
            // goes there.
            comboBox_ident_nr.SelectedIndexChanged -= new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
            comboBox_ident_nr.Text = akt_ident_nr;
            comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
            comboBox_ident_nr.Focus();
        }

        /// <summary>
        /// Runs on each activation: the scanner port and the RFID object are pointed at this form
        /// first, and the database is re-read only when the storage card directory exists.
        /// </summary>
        private void AutoForm_Activated(object sender, System.EventArgs e)
        {
            MainForm.myScanerPort.myAutoForm = this;
            MainForm.myRfid.myAutoForm = this;
            if (Directory.Exists(Konstanten.LW_StorageCard))
            {
                ReadDatenbank();
            }
            if (!form_in_aktion)
            {

                // Runs only while form_in_aktion is false, so default test options are applied
                // once per activation cycle and not again on later activations.
                MainForm.SetDefaultPruefOpt();
                form_in_aktion = true;
            }
        }

        /// <summary>
        /// Clears both registrations so that scanner and RFID input is no longer routed to this
        /// form while it is inactive. Application.DoEvents then handles pending messages before the
        /// deactivation finishes.
        /// </summary>
        private void AutoForm_Deactivate(object sender, System.EventArgs e)
        {
            MainForm.myScanerPort.myAutoForm = null;
            MainForm.myRfid.myAutoForm = null;
            Application.DoEvents();

        }
        /// <summary>
        /// Returns the screen to its start state: main footer buttons, the title restored, every
        /// panel but panel_auswahl hidden, and both new-device flags reset. Application.DoEvents
        /// runs between showing the panel and the state reset, so the panel change is handled right
        /// away. The scanner port and RFID object are registered again, so this method can be
        /// called from any panel and leaves input going to this form.
        /// </summary>
        private void SetGrundstellungIdentAuswahl()
        {
            SetButtonBackSetupEingabeInfo();
            button_new_ger.Enabled = true;
            button_new_ger.Visible = true;
            this.Text = Program.Texte.GetString("auto_frm_str");
            panel_new_ger.Visible = false;
            panel_new_kunde.Visible = false;
            panel_vde_auswahl.Visible = false;
            panel_sk_auswahl.Visible = false;
            panel_auswahl.Visible = true;
            Application.DoEvents();
            selekt_maske_pr_ablauf = 0;
            button_neues_geraet = false;
            MainForm.myScanerPort.myAutoForm = this;
            MainForm.myRfid.myAutoForm = this;
            comboBox_ident_nr.Focus();
        }
    }
}
