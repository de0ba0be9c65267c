/*
 * Holds the state of a Windows Forms setup window, and every field starts at its language default
 * (null, false or 0) until assigned. The fields fall into two groups. The first is a small set of
 * private values and flags that carry working state: two strings, two control references, several
 * flags, a 64-bit mask, counters, a saved interval, a public index and one static string. The
 * second is a long list of references to controls: tab pages, panels, text box and label pairs,
 * check boxes, combo boxes, radio buttons, buttons, a progress bar, date pickers and a timer. No
 * methods are declared here.
 */
namespace Miteza
{
    using System.Windows.Forms;
    using System.Data.SqlServerCe;
    using System.Resources;
    using InTheHand.Net.Bluetooth;
    using InTheHand.Net;

    public partial class SetupForm : Form
    {
        /// <summary>
        /// Both strings start as null, so code that reads them before an assignment must allow for
        /// null.
        /// </summary>
        private string test_kenn;
        private string save_panel_name;
        /// <summary>
        /// Typed as the general TextBox and ComboBox classes, these two references can point at any
        /// text box or combo box on the form. They stay null until set.
        /// </summary>
        private TextBox textBoxObj;
        private ComboBox comboBoxObj;
        /// <summary>
        /// These four flags start as false, so each one reads as "not set" until code assigns true.
        /// </summary>
        private bool form_in_aktion;
        private bool copy_vorgang;
        /// <summary>
        /// As an unsigned 64-bit value this mask holds up to 64 independent bits, tested with
        /// bitwise AND. A shift that builds a bit above position 31 needs a ulong operand such as
        /// 1UL, because a plain int shift count is masked to five bits and wraps (1 &lt;&lt; 32
        /// yields 1).
        /// </summary>
        private ulong selekt_maske_pr_ablauf;
        /// <summary>
        /// Starts at 0 and can be negative, since it is a signed int.
        /// </summary>
        private int index_com_einst;
        private bool button_neues_geraet;
        private bool button_neuer_pr_ablauf;
        /// <summary>
        /// Being unsigned, this interval ranges from 0 to 4294967295. In an unchecked context,
        /// subtracting past zero wraps to a large value (for example 0 - 1 gives 4294967295)
        /// instead of going negative.
        /// </summary>
        private uint save_pruefintervall;
        /// <summary>
        /// Unlike the other working fields, this index is public, so code outside the form can read
        /// and overwrite it. It starts at 0.
        /// </summary>
        public long save_pr_ablauf_index;
        /// <summary>
        /// As a static field, one value is shared by every SetupForm instance and outlives any
        /// single form being closed. It is null until first assigned.
        /// </summary>
        private static string ident_nr_save;
        /// <summary>
        /// A component container disposes the components it holds when it is itself disposed, so
        /// components added to it share its lifetime.
        /// </summary>
        private System.ComponentModel.IContainer components;
        /// <summary>
        /// A TabPage shows up in the tab control only after it has been added to the control's
        /// TabPages collection. The order of that collection sets the order of the tabs.
        /// </summary>
        private TabControl tabSetup;
        private TabPage tabPage_IEA;
        private TabPage tabPage_IABL;
        private TabPage tabPage_IBER;
        private Panel panelKeySetup;
        private TabPage tabPage_RSL;
        private TabPage tabPage_RISO;
        private TabPage tabPage_Funkt;
        private TabPage tabPage_PELV;
        private TabPage tabPage_Kabel;
        /// <summary>
        /// From here on, most inputs come as a TextBox followed by a Label with the same suffix, so
        /// the two names belong together. The text is a string, and any numeric use needs parsing
        /// that can fail on empty or malformed input.
        /// </summary>
        private TextBox textBox_gw_rsl_701_702;
        private Label label_gw_rsl_701_702;
        private TextBox textBox_gw_rsl_laeng;
        private Label label_gw_rsl_laeng;
        private TextBox textBox_gw_rsl_x;
        private Label label_gw_rsl_x;
        private TextBox textBox_gw_rsl_751;
        private Label label_gw_rsl_751;
        private TextBox textBox_gw_riso_vde751_cf;
        private Label label_gw_riso_vde751_cf;
        private TextBox textBox_gw_riso_vde751_skl2;
        private Label label_gw_riso_vde751_skl2;
        private TextBox textBox_gw_riso_vde751_skl1;
        private Label label_gw_riso_vde751_skl1;
        private TextBox textBox_gw_riso_skl3;
        private Label label_gw_riso_skl3;
        private TextBox textBox_gw_riso_skl2;
        private Label label_gw_riso_skl2;
        private TextBox textBox_gw_riso_skl1;
        private Label label_gw_riso_skl1;
        private TextBox textBox_gw_riso_spg_prim_sek;
        private Label label_gw_riso_spg_prim_sek;
        private TextBox textBox_gw_iea_vde751_skl2;
        private Label label_gw_iea_vde751_skl2;
        private TextBox textBox_gw_iea_vde751_skl1;
        private Label label_gw_iea_vde751_skl1;
        private TextBox textBox_gw_iea_skl2;
        private Label label_gw_iea_skl2;
        private TextBox textBox_gw_iea_skl1;
        private Label label_gw_iea_skl1;
        private TextBox textBox_gw_iabl_vde751_skl2;
        private Label label_gw_iabl_vde751_skl2;
        private TextBox textBox_gw_iabl_vde751_skl1;
        private Label label_gw_iabl_vde751_skl1;
        private TextBox textBox_gw_iabl_skl2;
        private Label label_gw_iabl_skl2;
        private TextBox textBox_gw_iabl_skl1;
        private Label label_gw_iabl_skl1;
        private TextBox textBox_gw_ib;
        private Label label_gw_ib;
        private TextBox textBox_gw_ib_id_skl2;
        private Label label_gw_ib_id_skl2;
        private TextBox textBox_gw_ib_id_skl1;
        private Label label_gw_ib_id_skl1;
        private TextBox textBox_gw_funkt_vde751_skl2;
        private Label label_gw_funkt_vde751_skl2;
        private TextBox textBox_gw_funkt_vde751_skl1;
        private Label label_gw_funkt_vde751_skl1;
        private TextBox textBox_gw_funkt_skl2;
        private Label label_gw_funkt_if_skl2;
        private TextBox textBox_gw_funkt_skl1;
        private Label label_gw_funkt_if_skl1;
        private TextBox textBox_gw_leit_quersch;
        private Label label_gw_leit_quersch;
        private TextBox textBox_gw_leit_laenge;
        private Label label_gw_leit_laenge;
        private TextBox textBox_gw_rleitung;
        private Label label_gw_rleitung;
        private TextBox textBox_gw_r_stecker_konst;
        private Label label_gw_r_stecker_konst;
        private TextBox textBox_gw_sabsch_zeit;
        private Label label_gw_sabsch_zeit;
        private TextBox textBox_gw_test_zeit;
        private Label label_gw_test_zeit;
        /// <summary>
        /// A ProgressBar only accepts a Value between its Minimum and Maximum. Setting a value
        /// outside that range throws ArgumentOutOfRangeException, so progress values must be
        /// clamped before they are assigned.
        /// </summary>
        private Button button_sonden_kalibr;
        private Button button_null_kalibr;
        private ProgressBar progressBar_kalibr;
        private Label label_fortschrittanzeige;
        private TextBox textBox_gw_upe;
        private Label label_gw_upe;
        /// <summary>
        /// Panels group controls, and hiding or disabling a panel affects every control inside it.
        /// That makes the many Panel fields the natural switch for showing one section of the setup
        /// at a time.
        /// </summary>
        private Panel panel_pr_ablauf;
        private Panel panel_pr_ablauf_dat;
        /// <summary>
        /// The check boxes sharing the checkBox_pr_abl_ prefix form one family. Each exposes a
        /// Checked bool, and when ThreeState is off, CheckState can only be Checked or Unchecked.
        /// </summary>
        private CheckBox checkBox_pr_abl_rpe_200;
        private CheckBox checkBox_pr_abl_sichtpr;
        private CheckBox checkBox_pr_abl_sk3;
        private CheckBox checkBox_pr_abl_751;
        private CheckBox checkBox_pr_abl_sk2;
        private CheckBox checkBox_pr_abl_sk1;
        private CheckBox checkBox_pr_abl_iber_diff;
        private CheckBox checkBox_pr_abl_iabl_diff;
        private CheckBox checkBox_pr_abl_ipe_diff;
        private CheckBox checkBox_pr_abl_riso_prim_pe;
        private CheckBox checkBox_pr_abl_rpe_10;
        private Panel panel_setup_auswahl;
        private Button button_sys_setup;
        private Button button_kalibr;
        private Button button_gr_werte;
        private Label label_pr_abl_name;
        private Panel panel_kalibr;
        private Panel panel_abgl_value;
        private Panel panel_sys_daten;
        private Panel panel_kunde;
        private Label label_kunde_plz;
        private TextBox textBox_kunde_plz;
        private Label label_kunde_bemerkung;
        private TextBox textBox_kunde_bemerkung;
        private Label label_kunde_rufnummer;
        private TextBox textBox_kunde_rufnummer;
        private Label label_kunde_strasse;
        private TextBox textBox_kunde_adresse;
        private Label label_kunde_wohnort;
        private Label label_kunde_name;
        private TextBox textBox_kunde_wohnort;
        private TextBox textBox_kunde_name;
        private Panel panel_datenbank;
        private Label label_db_name;
        private TextBox textBox_db_name;
        private Button button_db;
        private Panel panel_system_setup1;
        /// <summary>
        /// These buttons are declared with the type GradientFilledButton instead of Button, so only
        /// members of that type are available through these fields.
        /// </summary>
        private GradientFilledButton gradientFilledButton_eingabe;
        private GradientFilledButton gradientFilledButton_save;
        private GradientFilledButton gradientFilledButton_back;
        private Panel panel_db_setup;
        private Label label_kunde;
        private ComboBox comboBox_kunde;
        private Label label_datenbank;
        private Label label_ident_nr;
        /// <summary>
        /// A ComboBox reports SelectedIndex as -1 and SelectedItem as null when nothing is
        /// selected. Code reading these combo boxes has to handle that case before indexing.
        /// </summary>
        private ComboBox comboBox_ident_nr;
        private Panel panel_ger;
        private Label label_ger_datum;
        /// <summary>
        /// The picker's Value is a DateTime kept between its MinDate and MaxDate. Assigning a value
        /// outside that range throws ArgumentOutOfRangeException.
        /// </summary>
        private DateTimePicker dateTimePicker_ger;
        private Label label_ger_pr_ablauf;
        private ComboBox comboBox_ger_pr_ablauf;
        private Label label_ger_bemerkung;
        private TextBox textBox_ger_bemerkung;
        private Label label_ger_bezeichnung;
        private TextBox textBox_ger_bezeichnung;
        private Label label_ger_abteilung;
        private Label label_ger_ident_nr;
        private TextBox textBox_ger_abteilung;
        private TextBox textBox_ger_ident_nr;
        private Button button_scaner_einst;
        private Button button_sys_daten;
        private CheckBox checkBox_pr_abl_701_702;
        private CheckBox checkBox_pr_abl_kabel;
        private CheckBox checkBox_pr_abl_funkt_diff;
        private CheckBox checkBox_pr_abl_pelv;
        private CheckBox checkBox_pr_abl_cf;
        private Button button_new_kunde;
        private Button button_new_datenbank;
        private Button button_new_geraet;
        private GradientFilledButton gradientFilledButton_ok;
        private GradientFilledButton gradientFilledButton_right;
        private GradientFilledButton gradientFilledButton_left;
        private GradientFilledButton gradientFilledButton_del;
        private GradientFilledButton gradientFilledButton_info;
        private Button button_sprache;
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
        /// Radio buttons that share a parent container and have AutoCheck on are mutually
        /// exclusive: checking one clears the others. Which of these buttons exclude each other
        /// therefore depends on the container each one is placed in.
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
        /// <summary>
        /// These two check boxes are public, unlike most controls here, so other classes can read
        /// or change their state directly through the form instance.
        /// </summary>
        public CheckBox checkBox_sondenkalibr;
        public CheckBox checkBox_nullkalibr;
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
        /// <summary>
        /// This combo box, like the others, can be empty. In that case there is no valid index and
        /// SelectedIndex stays -1.
        /// </summary>
        private ComboBox comboBox_pr_ablauf;
        private Button button_edit_pr_ablauf;
        private Button button_copy_pr_ablauf;
        private Button button_new_pr_ablauf;
        private Label label_pr_ablauf;
        private TextBox textBox_pr_ablauf;
        private Button button_del_pr_ablauf;
        private Button button_pr_ablauf_751;
        private Button button_pr_ablauf_701;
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
        private RadioButton radioButton_bt;
        private RadioButton radioButton_rs232;
        private Label label_device_name;
        private ComboBox comboBox_device_name;
        private Button button_suchen;
        private Button button_verbinden;
        private CheckBox checkBox_alle_anzeigen;
        private CheckBox checkBox_wiederholung;
        /// <summary>
        /// With only System.Windows.Forms imported among the timer namespaces, Timer resolves to
        /// the Windows Forms timer. Its Tick event runs on the UI thread, so handlers can touch
        /// controls directly, and it fires only while Enabled is true.
        /// </summary>
        private Timer timer_combobox;
        private Button button_hersteller_dat;
        private Panel panel_hersteller_dat;
        private CheckBox checkBox_netz_umpol_herst_dat;
        private Button button_Landeskennung;
        /// <summary>
        /// The combo boxes from here to the end sit next to text boxes with similar names, so the
        /// same item can be shown either as free text or as a selectable list. Each one needs its
        /// own handling of an empty selection.
        /// </summary>
        private ComboBox comboBox_datenbank;
        private Label label_abteil;
        private ComboBox comboBox_abteilung;
        private ComboBox comboBox_ger_hersteller;
        private ComboBox comboBox_ger_bezeichnung;
        private ComboBox comboBox_ger_abteilung;
        /// <summary>
        /// Like every check box here, this backup option reads as unchecked until it is set.
        /// </summary>
        private CheckBox checkBox_db_backup;
        private Button button_kabel_kalibr;
        /// <summary>
        /// Public like the other two calibration check boxes, this one can be read or set by code
        /// outside the form.
        /// </summary>
        public CheckBox checkBox_kabelkalibr;
    }
}
