/*
 * Builds the setup screen's initial state for a fixed 320 by 240 pixel display: it creates the
 * designer controls, then overrides their positions, gradient colours and visibility, and loads
 * every caption through Program.Texte.GetString by key. A row of soft-key buttons along the bottom
 * stays on screen, while full-size panels stacked at the origin fill the area above it and are
 * hidden here. Showing any one of those panels is left to other members of the form. The class
 * also keeps customer-data objects and saved values for its editing workflow, and a finalizer ends
 * the dispose cycle.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Data;
using System.Xml.Serialization;
using InTheHand.Net.Bluetooth;
using InTheHand.Net.Sockets;
using Microsoft.WindowsCE.Forms;

namespace Miteza
{
	public partial class SetupForm:Form
	{
		/// <summary>
		/// Text from the input dialog, kept separate from the combo-box text so either source can
		/// be read back independently.
		/// </summary>
		string eing_text = "";
		string comboBox_eing_text = "";
		/// <summary>
		/// Starts at DateTime.MinValue, the earliest value the type can hold, so it can never equal
		/// a real date taken from the clock.
		/// </summary>
		DateTime date_time_save = DateTime.MinValue;
		string save_abteilung = "";
		/// <summary>
		/// Two separate KundenDat instances, so changing the setup copy leaves the saved copy
		/// unchanged until values are copied across explicitly.
		/// </summary>
		KundenDat setup_kundenDat = new KundenDat ();
		KundenDat save_kundenDat = new KundenDat ();
		/// <summary>
		/// A private plain object with no data of its own, which makes it suitable as a monitor
		/// target for lock statements.
		/// </summary>
		object thisLock = new Object ();
		public SetupForm()
		{
			// This call must run first because it creates the controls; every Bounds and Text
			// assignment below would fail on null references otherwise, and running later also
			// lets these values replace the designer layout.
			InitializeComponent();

			Width = 320;
			Height = 240;

			// The key strip starts at y = 179 with height 36 and ends at 215. The content panels
			// span y = 0 to 180, so they end one pixel below where this strip begins.
			panelKeySetup.Bounds = new Rectangle(0,179,320,36);

			// The four main keys each take 80 pixels: back at 0, save at 80, input at 160 and info
			// at 240, which together cover the 320-pixel width.
			gradientFilledButton_back.Bounds = new Rectangle(0,0,80,36);
			gradientFilledButton_back.StartColor = Konstanten.BackButtonStartColor;
            gradientFilledButton_back.EndColor = Konstanten.BackButtonEndColor;
			gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");

			gradientFilledButton_save.Bounds = new Rectangle(80,0,80,36);
			gradientFilledButton_save.StartColor = Konstanten.SaveButtonStartColor;
            gradientFilledButton_save.EndColor = Konstanten.SaveButtonEndColor;
			gradientFilledButton_save.Text = Program.Texte.GetString("button_save_str");

			gradientFilledButton_eingabe.Bounds = new Rectangle(160,0,80,36);
			gradientFilledButton_eingabe.StartColor = Konstanten.EingabeButtonStartColor;
            gradientFilledButton_eingabe.EndColor = Konstanten.EingabeButtonEndColor;
			gradientFilledButton_eingabe.Text = Program.Texte.GetString("button_eingabe_str");

			gradientFilledButton_info.Bounds = new Rectangle(240,0,80,36);
			gradientFilledButton_info.StartColor = Konstanten.InfoButtonStartColor;
            gradientFilledButton_info.EndColor = Konstanten.InfoButtonEndColor;
			gradientFilledButton_info.Text = Program.Texte.GetString("button_info_str");

            // The delete key gets exactly the same rectangle as the info key, so which of the two
            // the user sees depends only on their visibility.
            gradientFilledButton_del.Bounds = new Rectangle(240,0,80,36);
			gradientFilledButton_del.StartColor = Konstanten.DelButtonStartColor;
            gradientFilledButton_del.EndColor = Konstanten.DelButtonEndColor;
			gradientFilledButton_del.Text = Program.Texte.GetString("button_del_str");

			// Left, OK and right use widths 53 + 54 + 53 = 160, starting at x = 80 and ending at
			// 240. That is the same space the save and input keys use, so the two sets share one
			// slot. These three keys get colours but no caption here.
			gradientFilledButton_left.Bounds = new Rectangle(80,0,53,36);
            gradientFilledButton_left.StartColor = Konstanten.LeftButtonStartColor;
            gradientFilledButton_left.EndColor = Konstanten.LeftButtonEndColor;

			gradientFilledButton_ok.Bounds = new Rectangle(133,0,54,36);
            gradientFilledButton_ok.StartColor = Konstanten.OkButtonStartColor;
            gradientFilledButton_ok.EndColor = Konstanten.OkButtonEndColor;

			gradientFilledButton_right.Bounds = new Rectangle(187,0,53,36);
            gradientFilledButton_right.StartColor = Konstanten.RightButtonStartColor;
            gradientFilledButton_right.EndColor = Konstanten.RightButtonEndColor;

			gradientFilledButton_zusatz_pruefung.Bounds = new Rectangle(188,128,100,28);
			gradientFilledButton_zusatz_pruefung.StartColor = Konstanten.ZusatzPrButtonStartColor;
            gradientFilledButton_zusatz_pruefung.EndColor = Konstanten.ZusatzPrButtonEndColor;
			gradientFilledButton_zusatz_pruefung.Text = Program.Texte.GetString("button_zusatz_pruefung_str");

			gradientFilledButton_prl_gwerte.Bounds = new Rectangle(10,1,80,28);
			gradientFilledButton_prl_gwerte.StartColor = Konstanten.GrenzWerteButtonStartColor;
            gradientFilledButton_prl_gwerte.EndColor = Konstanten.GrenzWerteButtonEndColor;
			gradientFilledButton_prl_gwerte.Text = Program.Texte.GetString("button_grenzwerte_str");

			button_gr_werte.Text = Program.Texte.GetString("setup_frm_button_gr_werte_str");
			button_pr_ablauf.Text = Program.Texte.GetString("setup_frm_button_pr_ablauf_str");
			button_sys_setup.Text = Program.Texte.GetString("setup_frm_button_sys_setup_str");
			button_kalibr.Text = Program.Texte.GetString("setup_frm_button_kalibr_str");
			button_db.Text = Program.Texte.GetString("setup_frm_button_db_str");
			button_date_time.Text = Program.Texte.GetString("setup_frm_button_date_time_str");
			button_null_kalibr.Text = Program.Texte.GetString("setup_frm_button_null_kalibr_str");
			button_sonden_kalibr.Text = Program.Texte.GetString("setup_frm_button_sonden_kalibr_str");
            button_kabel_kalibr.Text = Program.Texte.GetString("setup_frm_button_kabel_kalibr_str");
			button_new_geraet.Text = Program.Texte.GetString("setup_frm_button_new_geraet_str");
			button_new_datenbank.Text = Program.Texte.GetString("setup_frm_button_new_datenbank_str");
			button_new_kunde.Text = Program.Texte.GetString("setup_frm_button_new_kunde_str");
            button_messwert_anzeige.Text = Program.Texte.GetString("button_messwert_anzeige_str");
			button_sys_daten.Text = Program.Texte.GetString("setup_frm_button_sys_daten_str");
			button_scaner_einst.Text = Program.Texte.GetString("setup_frm_button_scaner_einst_str");
			button_rfid_einst.Text = Program.Texte.GetString("setup_frm_button_rfid_einst_str");
			button_pc_einst.Text = Program.Texte.GetString("setup_frm_button_pc_einst_str");
			button_drucker_einst.Text = Program.Texte.GetString("setup_frm_button_drucker_einst_str");
			button_sprache.Text = Program.Texte.GetString("setup_frm_button_sprache_str");
			button_experten.Text = Program.Texte.GetString("setup_frm_button_experten_str");
			button_default.Text = Program.Texte.GetString("setup_frm_button_default_str");
			button_passwort.Text = Program.Texte.GetString("setup_frm_button_passwort_str");
			button_sys_grenzw.Text = Program.Texte.GetString("setup_frm_button_sys_grenzw_str");
			button_full_scall_kalibr.Text = Program.Texte.GetString("setup_frm_button_full_scall_kalibr_str");	
			button_hersteller_dat.Text = Program.Texte.GetString("setup_frm_button_hersteller_dat_str");	
			button_boot_load_contr.Text = Program.Texte.GetString("setup_frm_button_boot_load_contr_str");	
			button_pruefer.Text = Program.Texte.GetString("setup_frm_button_pruefer");
			button_new_pr_ablauf.Text = Program.Texte.GetString("setup_frm_button_new_pr_ablauf_str");
			button_copy_pr_ablauf.Text = Program.Texte.GetString("setup_frm_button_copy_pr_ablauf_str");
			button_edit_pr_ablauf.Text = Program.Texte.GetString("setup_frm_button_edit_pr_ablauf_str");
			button_del_pr_ablauf.Text = Program.Texte.GetString("setup_frm_button_del_pr_ablauf_str");	
			// The test-sequence choice buttons are 220 wide at x = 50, which centres them in 320
			// pixels. Rows sit 42 pixels apart (36 height plus a 6-pixel gap), giving y = 13, 55
			// and 97.
			button_pr_ablauf_701.Bounds = new Rectangle (50,13,220,36);
			button_pr_ablauf_701.Text = Program.Texte.GetString("button_vde_701_702_str");
			button_pr_ablauf_751.Bounds = new Rectangle (50,55,220,36);
			button_pr_ablauf_751.Text = Program.Texte.GetString("button_vde_751_str");
			// The SK buttons reuse the y = 13 and 55 positions of the 701 and 751 buttons, so both
			// groups occupy the same screen area.
			button_pr_ablauf_sk1.Bounds = new Rectangle (50, 13, 220, 36);
			button_pr_ablauf_sk1.Text = Program.Texte.GetString("button_sk1_str");
			button_pr_ablauf_sk2.Bounds = new Rectangle (50, 55, 220, 36);
			button_pr_ablauf_sk2.Text = Program.Texte.GetString("button_sk2_str");	
			button_pr_ablauf_sk3.Bounds = new Rectangle (50, 97, 220, 36);
			button_pr_ablauf_sk3.Text = Program.Texte.GetString("button_sk3_str");
            button_suchen.Text = Program.Texte.GetString("setup_button_suchen_str");
            button_verbinden.Text = Program.Texte.GetString("setup_button_verbinden_str");
            button_Landeskennung.Text = Program.Texte.GetString("setup_frm_button_landeskennung_str");

			// The selection panel and the tab control both fill the 320 by 180 area above the key
			// strip. Here only the tab control is hidden; the selection panel keeps whatever
			// visibility the designer gave it.
			panel_setup_auswahl.Bounds = new Rectangle (0,0,320,180);
			tabSetup.Bounds = new Rectangle (0,0,320,180);
			tabPage_RSL.Text = Program.Texte.GetString("setup_tab_rsl_str");
			tabPage_RISO.Text = Program.Texte.GetString("setup_tab_riso_str");
			tabPage_IEA.Text = Program.Texte.GetString("setup_tab_iea_str");
			tabPage_IABL.Text = Program.Texte.GetString("setup_tab_iabl_str");
			tabPage_IBER.Text = Program.Texte.GetString("setup_tab_iber_str");
			tabPage_Funkt.Text = Program.Texte.GetString("setup_tab_funkt_str");
			tabPage_PELV.Text = Program.Texte.GetString("setup_tab_pelv_str");
			tabPage_Kabel.Text = Program.Texte.GetString("setup_tab_kabel_str");
			// Each panel below is moved to the same 320 by 180 rectangle and hidden. To switch
			// screens, another panel is made visible in this shared space.
			tabSetup.Visible = false;

			panel_pr_ablauf.Bounds = new Rectangle (0,0,320,180);
			panel_pr_ablauf.Visible = false;

			panel_new_pr_ablauf.Bounds = new Rectangle (0,0,320,180);
			panel_new_pr_ablauf.Visible = false;

			panel_kalibr.Bounds = new Rectangle (0,0,320,180);
			panel_kalibr.Visible = false;

			panel_sys_daten.Bounds = new Rectangle (0,0,320,180);
			panel_sys_daten.Visible = false;

			// This rectangle starts at y = 110 and is 145 high, so its bottom edge is at 255. It
			// is not hidden here.
			panel_sys_einstellungen.Bounds = new Rectangle (0,110,300,145);
			panel_system_setup1.Bounds = new Rectangle (0,0,320,180);
			panel_system_setup1.Visible = false;

			panel_system_setup2.Bounds = new Rectangle (0,0,320,180);
			panel_system_setup2.Visible = false;

			panel_datenbank.Bounds = new Rectangle (0,0,320,180);
			panel_datenbank.Visible = false;

			panel_kunde.Bounds = new Rectangle (0,0,320,180);
			panel_kunde.Visible = false;

			panel_ger.Bounds = new Rectangle (0,0,320,180);
			panel_ger.Visible = false;

			panel_vde_auswahl.Bounds = new Rectangle (0,0,320,180);
			panel_vde_auswahl.Visible = false;

			panel_sk_auswahl.Bounds = new Rectangle (0,0,320,180);
			panel_sk_auswahl.Visible = false;

			panel_db_setup.Bounds = new Rectangle (0,0,320,180);
			panel_db_setup.Visible = false;

			panel_rs232.Bounds = new Rectangle (0,0,320,180);
			panel_rs232.Visible = false;

			panel_pruefer.Bounds = new Rectangle (0,0,320,180);
			panel_pruefer.Visible = false;

			// Unlike the other panels, this one fills only the right 200 pixels (x from 120 to
			// 320) and is 178 high. The left 120 pixels stay free for whatever lies beneath it.
			panel_bluetooth.Bounds = new Rectangle (120,0,200,178);

			panel_bluetooth.Visible = false;

			panel_hersteller_dat.Bounds = new Rectangle (0,0,320,180);
			panel_hersteller_dat.Visible = false;

			// Each text box is paired with a combo box of identical bounds. The combo box starts
			// visible and the text box hidden, so the field first offers a selection, and
			// switching the two visibility flags swaps it to free entry.
			textBox_ger_bezeichnung.Bounds = new Rectangle (120,23,180,19);
			textBox_ger_bezeichnung.Visible = false;
			comboBox_ger_bezeichnung.Bounds = new Rectangle (120,23,180,19);
			comboBox_ger_bezeichnung.Visible = true;
			textBox_ger_hersteller.Bounds = new Rectangle (120,43,180,19);
			textBox_ger_hersteller.Visible = false;
			comboBox_ger_hersteller.Bounds = new Rectangle (120,43,180,19);
			comboBox_ger_hersteller.Visible = true;

			textBox_ger_abteilung.Bounds = new Rectangle (120,83,180,19);
			textBox_ger_abteilung.Visible = false;
			comboBox_ger_abteilung.Bounds = new Rectangle (120,83,180,19);
			comboBox_ger_abteilung.Visible = true;

			label_ident_nr.Text = Program.Texte.GetString("auto_frm_label_ident_nr");
			label_datenbank.Text = Program.Texte.GetString("auto_frm_label_datenbank");
			label_kunde.Text = Program.Texte.GetString("auto_frm_label_kunde");
			label_anz_pruefl.Text = Program.Texte.GetString("auto_frm_label_anz_pruefl");
			label_device_name.Text = Program.Texte.GetString("setup_label_device_name_str");
			label_abteil.Text = Program.Texte.GetString("auto_frm_label_abteilung");
			label_pruef_datum.Text = Program.Texte.GetString("setup_frm_label_ger_datum");
			// The date label and combo box start hidden, as do the measurement-date controls and
			// the show-all check box below, so none of them appears until other code turns it on.
			label_pruef_datum.Visible = false;
			comboBox_pruef_datum.Visible = false;
			label_datum_messwert.Text = Program.Texte.GetString("setup_frm_label_ger_datum_messw");
			label_datum_messwert.Visible = false;
			// The picker defaults to the time the form was constructed, not the time it is first
			// displayed.
			dateTimePicker_datum_messwert.Value = System.DateTime.Now;
			dateTimePicker_datum_messwert.Visible = false;
			checkBox_alle_anzeigen.Text = Program.Texte.GetString("auto_frm_alle_anzeigen");
			checkBox_alle_anzeigen.Visible = false;

			// Only the serial-settings labels get captions here; the values next to them are not
			// filled in by this constructor.
			label_RS232.Text = Program.Texte.GetString("setup_label_com_port_str");
			label_baudrate.Text = Program.Texte.GetString("setup_label_baudrate_str");
			label_parity.Text = Program.Texte.GetString("setup_label_parity_str");
			label_daten_bit.Text = Program.Texte.GetString("setup_label_daten_bit_str");
			label_stop_bit.Text = Program.Texte.GetString("setup_label_stop_bit_str");

		}
		/// <summary>
		/// The finalizer passes false, which under the standard dispose pattern tells Dispose(bool)
		/// it is running during finalization. In that case only unmanaged cleanup may happen,
		/// because other managed objects may already be finalized.
		/// </summary>
		~SetupForm()
		{
			Dispose(false);
		}

	}
}
