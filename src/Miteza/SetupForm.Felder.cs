/*
 * Holds the instance state of the partial SetupForm class: a few working values (strings, flags,
 * counters and a saved index) and the controls that the rest of the class sets up and reads. No
 * member here runs code. Every field starts at its type's default (null, false or zero) until code
 * of the class assigns it. Most fields are private, so only the class's own code reaches them. The
 * four marked public can be read or replaced from outside, and ident_nr_save, being static, is one
 * value shared by every SetupForm instance.
 */
using System;
using System.Data.SqlServerCe;
using System.Windows.Forms;
using System.ComponentModel;
using Microsoft.WindowsCE.Forms;
using InTheHand.Net.Bluetooth;

namespace Miteza
{
    public partial class SetupForm : System.Windows.Forms.Form
    {
        /// <summary>
        /// Declared without an access modifier, so both are private; they stay null until code of
        /// the class assigns a TextBox or ComboBox to them.
        /// </summary>
        TextBox textBoxObj;
        ComboBox comboBoxObj;

        /// <summary>
        /// No initializers here: the two strings start as null and the two bools as false, so code
        /// that reads them before assigning must allow for those values.
        /// </summary>
        private string test_kenn;
        private string save_panel_name;
        private bool form_in_aktion;
        private bool copy_vorgang;
        /// <summary>
        /// Unsigned 64-bit, so it holds 0 up to 18446744073709551615 and can never be negative;
        /// assigning a signed value to it needs an explicit cast.
        /// </summary>
        private UInt64 selekt_maske_pr_ablauf;
        /// <summary>
        /// Starts at 0, so before any assignment it cannot be told apart from a stored value of 0.
        /// </summary>
        private int index_com_einst;
        /// <summary>
        /// Public fields rather than properties: any class holding the form can read these
        /// checkboxes or overwrite the references themselves, and nothing in this class is notified
        /// when that happens.
        /// </summary>
        public CheckBox checkBox_sondenkalibr;
        public CheckBox checkBox_nullkalibr;
        public CheckBox checkBox_kabelkalibr;
        /// <summary>
        /// Both false when the form is constructed, so reading them before any assignment yields
        /// false.
        /// </summary>
        private bool button_neues_geraet;
        private bool button_neuer_pr_ablauf;
        /// <summary>
        /// Unsigned 32-bit, 0 to 4294967295; a negative number cannot be stored without a cast, and
        /// in an unchecked context subtracting past zero wraps to a large value instead of going
        /// negative.
        /// </summary>
        private UInt32 save_pruefintervall;
        /// <summary>
        /// Public signed 64-bit value starting at 0; other classes can read and set it directly,
        /// without going through any code of this class.
        /// </summary>
        public long save_pr_ablauf_index;
        /// <summary>
        /// Static, so one value is shared by all SetupForm instances and stays after a form is
        /// closed and a new one is created, for as long as the type remains loaded; it starts as
        /// null.
        /// </summary>
        private static string ident_nr_save;
        /// <summary>
        /// Typed as the System.ComponentModel container interface; it is null until code of the
        /// class creates and assigns a container.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// The tab control and the eight tab pages after it are only declared here; nothing in
        /// these declarations places a page inside the control.
        /// </summary>
        private System.Windows.Forms.TabControl tabSetup;
        private System.Windows.Forms.TabPage tabPage_IEA;
        private System.Windows.Forms.TabPage tabPage_IABL;
        private System.Windows.Forms.TabPage tabPage_IBER;
        private System.Windows.Forms.Panel panelKeySetup;
        private System.Windows.Forms.TabPage tabPage_RSL;
        private System.Windows.Forms.TabPage tabPage_RISO;
        private System.Windows.Forms.TabPage tabPage_Funkt;
        private System.Windows.Forms.TabPage tabPage_PELV;
        private System.Windows.Forms.TabPage tabPage_Kabel;
        /// <summary>
        /// From here the fields mostly come in TextBox and Label pairs sharing a name suffix, but
        /// the match is by name only and not always exact, as with textBox_gw_funkt_skl2 and
        /// label_gw_funkt_if_skl2, so search by the exact field name when changing one of them.
        /// </summary>
        private System.Windows.Forms.TextBox textBox_gw_rsl_701_702;
        private System.Windows.Forms.Label label_gw_rsl_701_702;
        private System.Windows.Forms.TextBox textBox_gw_rsl_laeng;
        private System.Windows.Forms.Label label_gw_rsl_laeng;
        private System.Windows.Forms.TextBox textBox_gw_rsl_x;
        private System.Windows.Forms.Label label_gw_rsl_x;
        private System.Windows.Forms.TextBox textBox_gw_rsl_751;
        private System.Windows.Forms.Label label_gw_rsl_751;
        private System.Windows.Forms.TextBox textBox_gw_riso_vde751_cf;
        private System.Windows.Forms.Label label_gw_riso_vde751_cf;
        private System.Windows.Forms.TextBox textBox_gw_riso_vde751_skl2;
        private System.Windows.Forms.Label label_gw_riso_vde751_skl2;
        private System.Windows.Forms.TextBox textBox_gw_riso_vde751_skl1;
        private System.Windows.Forms.Label label_gw_riso_vde751_skl1;
        private System.Windows.Forms.TextBox textBox_gw_riso_skl3;
        private System.Windows.Forms.Label label_gw_riso_skl3;
        private System.Windows.Forms.TextBox textBox_gw_riso_skl2;
        private System.Windows.Forms.Label label_gw_riso_skl2;
        private System.Windows.Forms.TextBox textBox_gw_riso_skl1;
        private System.Windows.Forms.Label label_gw_riso_skl1;
        private System.Windows.Forms.TextBox textBox_gw_riso_spg_prim_sek;
        private System.Windows.Forms.Label label_gw_riso_spg_prim_sek;
        private System.Windows.Forms.TextBox textBox_gw_iea_vde751_skl2;
        private System.Windows.Forms.Label label_gw_iea_vde751_skl2;
        private System.Windows.Forms.TextBox textBox_gw_iea_vde751_skl1;
        private System.Windows.Forms.Label label_gw_iea_vde751_skl1;
        private System.Windows.Forms.TextBox textBox_gw_iea_skl2;
        private System.Windows.Forms.Label label_gw_iea_skl2;
        private System.Windows.Forms.TextBox textBox_gw_iea_skl1;
        private System.Windows.Forms.Label label_gw_iea_skl1;
        private System.Windows.Forms.TextBox textBox_gw_iabl_vde751_skl2;
        private System.Windows.Forms.Label label_gw_iabl_vde751_skl2;
        private System.Windows.Forms.TextBox textBox_gw_iabl_vde751_skl1;
        private System.Windows.Forms.Label label_gw_iabl_vde751_skl1;
        private System.Windows.Forms.TextBox textBox_gw_iabl_skl2;
        private System.Windows.Forms.Label label_gw_iabl_skl2;
        private System.Windows.Forms.TextBox textBox_gw_iabl_skl1;
        private System.Windows.Forms.Label label_gw_iabl_skl1;
        private System.Windows.Forms.TextBox textBox_gw_ib;
        private System.Windows.Forms.Label label_gw_ib;
        private System.Windows.Forms.TextBox textBox_gw_ib_id_skl2;
        private System.Windows.Forms.Label label_gw_ib_id_skl2;
        private System.Windows.Forms.TextBox textBox_gw_ib_id_skl1;
        private System.Windows.Forms.Label label_gw_ib_id_skl1;
        private System.Windows.Forms.TextBox textBox_gw_funkt_vde751_skl2;
        private System.Windows.Forms.Label label_gw_funkt_vde751_skl2;
        private System.Windows.Forms.TextBox textBox_gw_funkt_vde751_skl1;
        private System.Windows.Forms.Label label_gw_funkt_vde751_skl1;
        private System.Windows.Forms.TextBox textBox_gw_funkt_skl2;
        private System.Windows.Forms.Label label_gw_funkt_if_skl2;
        private System.Windows.Forms.TextBox textBox_gw_funkt_skl1;
        private System.Windows.Forms.Label label_gw_funkt_if_skl1;
        private System.Windows.Forms.TextBox textBox_gw_leit_quersch;
        private System.Windows.Forms.Label label_gw_leit_quersch;
        private System.Windows.Forms.TextBox textBox_gw_leit_laenge;
        private System.Windows.Forms.Label label_gw_leit_laenge;
        private System.Windows.Forms.TextBox textBox_gw_rleitung;
        private System.Windows.Forms.Label label_gw_rleitung;
        private System.Windows.Forms.TextBox textBox_gw_r_stecker_konst;
        private System.Windows.Forms.Label label_gw_r_stecker_konst;
        private System.Windows.Forms.TextBox textBox_gw_sabsch_zeit;
        private System.Windows.Forms.Label label_gw_sabsch_zeit;
        private System.Windows.Forms.TextBox textBox_gw_test_zeit;
        private System.Windows.Forms.Label label_gw_test_zeit;
        /// <summary>
        /// A ProgressBar shows its Value within Minimum and Maximum, which default to 0 and 100, so
        /// any other scale has to be set on the bar before values are assigned.
        /// </summary>
        private System.Windows.Forms.Button button_sonden_kalibr;
        private System.Windows.Forms.Button button_null_kalibr;
        private System.Windows.Forms.ProgressBar progressBar_kalibr;
        private System.Windows.Forms.Label label_fortschrittanzeige;
        private System.Windows.Forms.TextBox textBox_gw_upe;
        private System.Windows.Forms.Label label_gw_upe;
        /// <summary>
        /// A Panel's Visible setting also applies to all of its child controls, so hiding one of
        /// these panels hides everything placed in it at once.
        /// </summary>
        private System.Windows.Forms.Panel panel_pr_ablauf;
        private System.Windows.Forms.Panel panel_pr_ablauf_dat;
        /// <summary>
        /// CheckBox fields with the pr_abl prefix; each gives a bool through Checked, and more
        /// fields with the same prefix are declared further down, so changes to this set have to
        /// cover all of those declarations.
        /// </summary>
        private System.Windows.Forms.CheckBox checkBox_pr_abl_rpe_200;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_sichtpr;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_sk3;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_751;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_sk2;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_sk1;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_iber_diff;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_iabl_diff;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_ipe_diff;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_riso_prim_pe;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_rpe_10;
        private System.Windows.Forms.Panel panel_setup_auswahl;
        private System.Windows.Forms.Button button_sys_setup;
        private System.Windows.Forms.Button button_kalibr;
        private System.Windows.Forms.Button button_gr_werte;
        private System.Windows.Forms.Label label_pr_abl_name;
        private System.Windows.Forms.Panel panel_kalibr;
        private System.Windows.Forms.Panel panel_abgl_value;
        private System.Windows.Forms.Panel panel_sys_daten;
        private System.Windows.Forms.Panel panel_kunde;
        private System.Windows.Forms.Label label_kunde_plz;
        private System.Windows.Forms.TextBox textBox_kunde_plz;
        private System.Windows.Forms.Label label_kunde_bemerkung;
        private System.Windows.Forms.TextBox textBox_kunde_bemerkung;
        private System.Windows.Forms.Label label_kunde_rufnummer;
        private System.Windows.Forms.TextBox textBox_kunde_rufnummer;
        private System.Windows.Forms.Label label_kunde_strasse;
        private System.Windows.Forms.TextBox textBox_kunde_adresse;
        private System.Windows.Forms.Label label_kunde_wohnort;
        private System.Windows.Forms.Label label_kunde_name;
        private System.Windows.Forms.TextBox textBox_kunde_wohnort;
        private System.Windows.Forms.TextBox textBox_kunde_name;
        private System.Windows.Forms.Panel panel_datenbank;
        private System.Windows.Forms.Label label_db_name;
        private System.Windows.Forms.TextBox textBox_db_name;
        private System.Windows.Forms.Button button_db;
        private System.Windows.Forms.Panel panel_system_setup1;
        /// <summary>
        /// GradientFilledButton is unqualified and is no type of System.Windows.Forms by that name,
        /// so it resolves within the Miteza namespace or one of the other imported namespaces.
        /// </summary>
        private GradientFilledButton gradientFilledButton_eingabe;
        private GradientFilledButton gradientFilledButton_save;
        private GradientFilledButton gradientFilledButton_back;
        private System.Windows.Forms.Panel panel_db_setup;
        private System.Windows.Forms.Label label_kunde;
        /// <summary>
        /// A ComboBox starts with SelectedIndex -1 and SelectedItem null until an item is chosen,
        /// so code reading this and the other combo boxes must handle the no-selection case.
        /// </summary>
        private System.Windows.Forms.ComboBox comboBox_kunde;
        private System.Windows.Forms.Label label_datenbank;
        private System.Windows.Forms.Label label_ident_nr;
        private System.Windows.Forms.ComboBox comboBox_ident_nr;
        private System.Windows.Forms.Panel panel_ger;
        private System.Windows.Forms.Label label_ger_datum;
        /// <summary>
        /// A DateTimePicker's Value starts at the date and time the control is created, not at an
        /// empty or zero date.
        /// </summary>
        private System.Windows.Forms.DateTimePicker dateTimePicker_ger;
        private System.Windows.Forms.Label label_ger_pr_ablauf;
        private System.Windows.Forms.ComboBox comboBox_ger_pr_ablauf;
        private System.Windows.Forms.Label label_ger_bemerkung;
        private System.Windows.Forms.TextBox textBox_ger_bemerkung;
        private System.Windows.Forms.Label label_ger_bezeichnung;
        private System.Windows.Forms.TextBox textBox_ger_bezeichnung;
        private System.Windows.Forms.Label label_ger_abteilung;
        private System.Windows.Forms.Label label_ger_ident_nr;
        private System.Windows.Forms.TextBox textBox_ger_abteilung;
        private System.Windows.Forms.TextBox textBox_ger_ident_nr;
        private System.Windows.Forms.Button button_scaner_einst;
        private System.Windows.Forms.Button button_sys_daten;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_701_702;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_kabel;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_funkt_diff;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_pelv;
        private System.Windows.Forms.CheckBox checkBox_pr_abl_cf;
        private System.Windows.Forms.Button button_new_kunde;
        private System.Windows.Forms.Button button_new_datenbank;
        private System.Windows.Forms.Button button_new_geraet;
        private GradientFilledButton gradientFilledButton_ok;
        private GradientFilledButton gradientFilledButton_right;
        private GradientFilledButton gradientFilledButton_left;
        private GradientFilledButton gradientFilledButton_del;
        private GradientFilledButton gradientFilledButton_info;
        private System.Windows.Forms.Button button_sprache;
        /// <summary>
        /// From here many fields use short type names such as Button and Panel; through the using
        /// directive for System.Windows.Forms these are the same types as the fully qualified ones
        /// above.
        /// </summary>
        private Button button_default;
        private Panel panel_rs232;
        private Label label_daten_bit;
        private ComboBox comboBox_daten_bit;
        private Label label_parity;
        private ComboBox comboBox_parity;
        private Label label_baudrate;
        private ComboBox comboBox_baudrate;
        private Label label_stop_bit;
        private ComboBox comboBox_stop_bit;
        private Label label_anspr_email;
        private TextBox textBox_anspr_email;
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
        private Button button_passwort;
        private Button button_date_time;
        private GradientFilledButton gradientFilledButton_prl_gwerte;
        private Label label_ger_pruefintervall;
        /// <summary>
        /// A TextBox holds only text, so any numeric use of this interval, for example next to the
        /// UInt32 save_pruefintervall, needs a parse step that copes with blank or non-numeric
        /// input.
        /// </summary>
        private TextBox textBox_ger_pruefintervall;
        private Label label_ger_next_pruefung;
        private TextBox textBox_gw_riso_skl1_heitz;
        private Label label_gw_riso_skl1_heitz;
        private TextBox textBox_gw_rsl_leit_quersch;
        private Label label_gw_rsl_leit_quersch;
        private TextBox textBox_gw_iea_vde751_roent_o_sl;
        private Label label_gw_iea_vde751_roent_o_sl;
        private TextBox textBox_gw_iea_vde751_roent_m_sl;
        private Label label_gw_iea_vde751_roent_m_sl;
        private TextBox textBox_gw_iea_vde751_anm_2;
        private Label label_gw_iea_vde751_anm_2;
        private TextBox textBox_gw_iea_vde751_anm_1;
        private Label label_gw_iea_vde751_anm_1;
        private TextBox textBox_gw_iea_pabl_cf;
        private Label label_gw_iea_pabl_cf;
        private TextBox textBox_gw_iea_pabl_bf;
        private Label label_gw_iea_pabl_bf;
        private TextBox textBox_gw_iabl_vde751_anm_2;
        private Label label_gw_iabl_vde751_anm_2;
        private TextBox textBox_gw_iabl_vde751_anm_1_3;
        private Label label_gw_iabl_vde751_anm_1_3;
        private TextBox textBox_gw_iabl_pabl_cf_ac;
        private Label label_gw_iabl_pabl_cf_ac;
        private TextBox textBox_gw_iabl_pabl_bf_ac;
        private Label label_gw_iabl_pabl_bf_ac;
        private CheckBox checkBox_pr_abl_bf;
        private Label label_ger_pnenn;
        private TextBox textBox_ger_pnenn;
        private CheckBox checkBox_pr_abl_pabl_dir;
        private TextBox textBox_ger_next_pruefung;
        private GradientFilledButton gradientFilledButton_zusatz_pruefung;
        private TextBox textBox_gw_anz_leiter;
        private Label label_gw_anz_leiter;
        private Panel panel_sys_einstellungen;
        /// <summary>
        /// Windows Forms radio buttons sharing the same parent container act as one group, where
        /// checking one clears the others, so these buttons exclude each other only if they end up
        /// under the same parent.
        /// </summary>
        private RadioButton radioButton_barcode;
        private CheckBox checkBox_netz_umpol;
        private RadioButton radioButton_pc;
        private RadioButton radioButton_rifd;
        private CheckBox checkBox_hupe;
        private Panel panel_system_setup2;
        private Button button_full_scall_kalibr;
        private Button button_boot_load_contr;
        private Button button_sys_grenzw;
        private Button button_experten;
        private Label label_ger_serien_nr;
        private TextBox textBox_ger_serien_nr;
        private CheckBox checkBox_short_test;
        private Label label_ger_hersteller;
        private TextBox textBox_ger_hersteller;
        private Button button_sys_reset;
        private CheckBox checkBox_pr_abl_anschl_test;
        private Label label_sys_ger_vers;
        private TextBox textBox_sys_ger_vers;
        private Button button_pr_ablauf;
        private Button button_pruefer;
        private Panel panel_pruefer;
        private Label label_pruefer_auftrag;
        private TextBox textBox_pruefer_auftrag;
        private Label label_pruefer_ort;
        private TextBox textBox_pruefer_ort;
        private Label label_pruefer_pruefer;
        private Label label_pruefer_firma;
        private TextBox textBox_pruefer_pruefer;
        private TextBox textBox_pruefer_firma;
        private CheckBox checkBox_pr_abl_ipe_zange;
        private CheckBox checkBox_pr_abl_ipe_ers;
        private CheckBox checkBox_pr_abl_ipe_dir;
        private CheckBox checkBox_pr_abl_iber_ers;
        private CheckBox checkBox_pr_abl_iber_dir;
        private CheckBox checkBox_pr_abl_iber_zange;
        private CheckBox checkBox_pr_abl_iabl_zange;
        private CheckBox checkBox_pr_abl_iabl_ers;
        private CheckBox checkBox_pr_abl_iabl_dir;
        private CheckBox checkBox_pr_abl_funkt_zange;
        private CheckBox checkBox_pr_abl_pabl_ers;
        private CheckBox checkBox_pr_abl_riso_prim_sek;
        private CheckBox checkBox_pr_abl_riso_sek_pe;
        private TextBox textBox_gw_riso_spg_sek_pe;
        private Label label_gw_riso_spg_sek_pe;
        private TextBox textBox_gw_riso_spg_prim_pe;
        private Label label_gw_riso_spg_prim_pe;
        private TextBox textBox_anz_pruefl;
        private Label label_anz_pruefl;
        private TextBox textBox_sys_ger_snr;
        private Label label_sys_ger_snr;
        private Label label_ger_leit_laenge;
        private TextBox textBox_ger_leit_laenge;
        private Label label_ger_leit_quersch;
        private TextBox textBox_ger_leit_quersch;
        private Label label_ger_anz_leiter;
        private TextBox textBox_ger_anz_leiter;
        private Panel panel_new_pr_ablauf;
        private ComboBox comboBox_pr_ablauf;
        private Button button_edit_pr_ablauf;
        private Button button_copy_pr_ablauf;
        private Button button_new_pr_ablauf;
        private Label label_pr_ablauf;
        private TextBox textBox_pr_ablauf;
        private Button button_del_pr_ablauf;
        private Button button_pr_ablauf_751;
        private Button button_pr_ablauf_701;
        /// <summary>
        /// Declared apart from the other radio buttons, but the same parent-container grouping rule
        /// decides which buttons it excludes.
        /// </summary>
        private RadioButton radioButton_drucker;
        private Label label_RS232;
        private Button button_pc_einst;
        private Button button_rfid_einst;
        private Button button_drucker_einst;
        private Button button_messwert_anzeige;
        private Label label_ger_u_ausg;
        private TextBox textBox_ger_u_ausg;
        private Panel panel_vde_auswahl;
        private Panel panel_sk_auswahl;
        private Button button_pr_ablauf_sk3;
        private Button button_pr_ablauf_sk1;
        private Button button_pr_ablauf_sk2;
        private CheckBox checkBox_kunden_pr_ablauf;
        private CheckBox checkBox_stand_pr_ablauf;
        private DateTimePicker dateTimePicker_datum_messwert;
        private Label label_datum_messwert;
        private Label label_pruef_datum;
        private ComboBox comboBox_pruef_datum;
        private Panel panel_bluetooth;
        private Label label_bt_adr;
        private TextBox textBox_bt_adr;
        private RadioButton radioButton_bm;
        private RadioButton radioButton_cmp_10bt;
        private Label label_pin_code;
        private TextBox textBox_pin_code;
        private Label label_pr_typ;
        private Panel panel_drucker_auswahl;
        private Panel panel_port;
        /// <summary>
        /// These two radio buttons are mutually exclusive only when they share a parent; placed in
        /// different containers, both could be checked at once.
        /// </summary>
        private RadioButton radioButton_bt;
        private RadioButton radioButton_rs232;
        private Label label_device_name;
        private ComboBox comboBox_device_name;
        private Button button_suchen;
        private Button button_verbinden;
        private CheckBox checkBox_alle_anzeigen;
        private CheckBox checkBox_wiederholung;
        /// <summary>
        /// Fully qualified as the Windows Forms timer, whose Tick event runs on the UI thread, so a
        /// handler may touch controls directly; it raises nothing until Enabled is set to true or
        /// Start is called.
        /// </summary>
        private System.Windows.Forms.Timer timer_combobox;
        private Button button_hersteller_dat;
        private Panel panel_hersteller_dat;
        private CheckBox checkBox_netz_umpol_herst_dat;
        private Button button_Landeskennung;
        /// <summary>
        /// Three more combo boxes start with no selection (SelectedIndex -1), the same as
        /// comboBox_kunde above.
        /// </summary>
        private ComboBox comboBox_datenbank;
        private Label label_abteil;
        private ComboBox comboBox_abteilung;
        private ComboBox comboBox_ger_hersteller;
        private ComboBox comboBox_ger_bezeichnung;
        private ComboBox comboBox_ger_abteilung;
        private CheckBox checkBox_db_backup;
        /// <summary>
        /// Unlike the public checkBox_kabelkalibr, this button is private, so only code of the
        /// class itself can reach it.
        /// </summary>
        private Button button_kabel_kalibr;
    }
}
