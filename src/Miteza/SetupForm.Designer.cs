namespace Miteza
{
    public partial class SetupForm : System.Windows.Forms.Form
    {
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(SetupForm));
            this.tabSetup = new System.Windows.Forms.TabControl();
            this.tabPage_RSL = new System.Windows.Forms.TabPage();
            this.textBox_gw_rsl_leit_quersch = new System.Windows.Forms.TextBox();
            this.label_gw_rsl_leit_quersch = new System.Windows.Forms.Label();
            this.textBox_gw_rsl_laeng = new System.Windows.Forms.TextBox();
            this.label_gw_rsl_laeng = new System.Windows.Forms.Label();
            this.textBox_gw_rsl_x = new System.Windows.Forms.TextBox();
            this.label_gw_rsl_x = new System.Windows.Forms.Label();
            this.textBox_gw_rsl_751 = new System.Windows.Forms.TextBox();
            this.label_gw_rsl_751 = new System.Windows.Forms.Label();
            this.textBox_gw_rsl_701_702 = new System.Windows.Forms.TextBox();
            this.label_gw_rsl_701_702 = new System.Windows.Forms.Label();
            this.tabPage_RISO = new System.Windows.Forms.TabPage();
            this.textBox_gw_riso_spg_sek_pe = new System.Windows.Forms.TextBox();
            this.label_gw_riso_spg_sek_pe = new System.Windows.Forms.Label();
            this.textBox_gw_riso_spg_prim_pe = new System.Windows.Forms.TextBox();
            this.label_gw_riso_spg_prim_pe = new System.Windows.Forms.Label();
            this.textBox_gw_riso_skl1_heitz = new System.Windows.Forms.TextBox();
            this.label_gw_riso_skl1_heitz = new System.Windows.Forms.Label();
            this.textBox_gw_riso_spg_prim_sek = new System.Windows.Forms.TextBox();
            this.textBox_gw_riso_vde751_cf = new System.Windows.Forms.TextBox();
            this.label_gw_riso_vde751_cf = new System.Windows.Forms.Label();
            this.label_gw_riso_spg_prim_sek = new System.Windows.Forms.Label();
            this.textBox_gw_riso_vde751_skl2 = new System.Windows.Forms.TextBox();
            this.label_gw_riso_vde751_skl2 = new System.Windows.Forms.Label();
            this.textBox_gw_riso_vde751_skl1 = new System.Windows.Forms.TextBox();
            this.label_gw_riso_vde751_skl1 = new System.Windows.Forms.Label();
            this.textBox_gw_riso_skl3 = new System.Windows.Forms.TextBox();
            this.label_gw_riso_skl3 = new System.Windows.Forms.Label();
            this.textBox_gw_riso_skl2 = new System.Windows.Forms.TextBox();
            this.label_gw_riso_skl2 = new System.Windows.Forms.Label();
            this.textBox_gw_riso_skl1 = new System.Windows.Forms.TextBox();
            this.label_gw_riso_skl1 = new System.Windows.Forms.Label();
            this.tabPage_IEA = new System.Windows.Forms.TabPage();
            this.textBox_gw_iea_pabl_cf = new System.Windows.Forms.TextBox();
            this.label_gw_iea_pabl_cf = new System.Windows.Forms.Label();
            this.textBox_gw_iea_pabl_bf = new System.Windows.Forms.TextBox();
            this.label_gw_iea_pabl_bf = new System.Windows.Forms.Label();
            this.textBox_gw_iea_vde751_roent_o_sl = new System.Windows.Forms.TextBox();
            this.label_gw_iea_vde751_roent_o_sl = new System.Windows.Forms.Label();
            this.textBox_gw_iea_vde751_roent_m_sl = new System.Windows.Forms.TextBox();
            this.label_gw_iea_vde751_roent_m_sl = new System.Windows.Forms.Label();
            this.textBox_gw_iea_vde751_anm_2 = new System.Windows.Forms.TextBox();
            this.label_gw_iea_vde751_anm_2 = new System.Windows.Forms.Label();
            this.textBox_gw_iea_vde751_anm_1 = new System.Windows.Forms.TextBox();
            this.label_gw_iea_vde751_anm_1 = new System.Windows.Forms.Label();
            this.textBox_gw_iea_vde751_skl2 = new System.Windows.Forms.TextBox();
            this.label_gw_iea_vde751_skl2 = new System.Windows.Forms.Label();
            this.textBox_gw_iea_vde751_skl1 = new System.Windows.Forms.TextBox();
            this.label_gw_iea_vde751_skl1 = new System.Windows.Forms.Label();
            this.textBox_gw_iea_skl2 = new System.Windows.Forms.TextBox();
            this.label_gw_iea_skl2 = new System.Windows.Forms.Label();
            this.textBox_gw_iea_skl1 = new System.Windows.Forms.TextBox();
            this.label_gw_iea_skl1 = new System.Windows.Forms.Label();
            this.tabPage_IABL = new System.Windows.Forms.TabPage();
            this.textBox_gw_iabl_pabl_cf_ac = new System.Windows.Forms.TextBox();
            this.label_gw_iabl_pabl_cf_ac = new System.Windows.Forms.Label();
            this.textBox_gw_iabl_pabl_bf_ac = new System.Windows.Forms.TextBox();
            this.label_gw_iabl_pabl_bf_ac = new System.Windows.Forms.Label();
            this.textBox_gw_iabl_vde751_anm_2 = new System.Windows.Forms.TextBox();
            this.label_gw_iabl_vde751_anm_2 = new System.Windows.Forms.Label();
            this.textBox_gw_iabl_vde751_anm_1_3 = new System.Windows.Forms.TextBox();
            this.label_gw_iabl_vde751_anm_1_3 = new System.Windows.Forms.Label();
            this.textBox_gw_iabl_vde751_skl2 = new System.Windows.Forms.TextBox();
            this.label_gw_iabl_vde751_skl2 = new System.Windows.Forms.Label();
            this.textBox_gw_iabl_vde751_skl1 = new System.Windows.Forms.TextBox();
            this.label_gw_iabl_vde751_skl1 = new System.Windows.Forms.Label();
            this.textBox_gw_iabl_skl2 = new System.Windows.Forms.TextBox();
            this.label_gw_iabl_skl2 = new System.Windows.Forms.Label();
            this.textBox_gw_iabl_skl1 = new System.Windows.Forms.TextBox();
            this.label_gw_iabl_skl1 = new System.Windows.Forms.Label();
            this.tabPage_IBER = new System.Windows.Forms.TabPage();
            this.textBox_gw_ib = new System.Windows.Forms.TextBox();
            this.label_gw_ib = new System.Windows.Forms.Label();
            this.textBox_gw_ib_id_skl2 = new System.Windows.Forms.TextBox();
            this.label_gw_ib_id_skl2 = new System.Windows.Forms.Label();
            this.textBox_gw_ib_id_skl1 = new System.Windows.Forms.TextBox();
            this.label_gw_ib_id_skl1 = new System.Windows.Forms.Label();
            this.tabPage_Funkt = new System.Windows.Forms.TabPage();
            this.textBox_gw_funkt_vde751_skl2 = new System.Windows.Forms.TextBox();
            this.label_gw_funkt_vde751_skl2 = new System.Windows.Forms.Label();
            this.textBox_gw_funkt_vde751_skl1 = new System.Windows.Forms.TextBox();
            this.label_gw_funkt_vde751_skl1 = new System.Windows.Forms.Label();
            this.textBox_gw_funkt_skl2 = new System.Windows.Forms.TextBox();
            this.label_gw_funkt_if_skl2 = new System.Windows.Forms.Label();
            this.textBox_gw_funkt_skl1 = new System.Windows.Forms.TextBox();
            this.label_gw_funkt_if_skl1 = new System.Windows.Forms.Label();
            this.tabPage_PELV = new System.Windows.Forms.TabPage();
            this.textBox_gw_upe = new System.Windows.Forms.TextBox();
            this.label_gw_upe = new System.Windows.Forms.Label();
            this.tabPage_Kabel = new System.Windows.Forms.TabPage();
            this.textBox_gw_anz_leiter = new System.Windows.Forms.TextBox();
            this.label_gw_anz_leiter = new System.Windows.Forms.Label();
            this.textBox_gw_leit_quersch = new System.Windows.Forms.TextBox();
            this.label_gw_leit_quersch = new System.Windows.Forms.Label();
            this.textBox_gw_leit_laenge = new System.Windows.Forms.TextBox();
            this.label_gw_leit_laenge = new System.Windows.Forms.Label();
            this.textBox_gw_rleitung = new System.Windows.Forms.TextBox();
            this.label_gw_rleitung = new System.Windows.Forms.Label();
            this.textBox_gw_r_stecker_konst = new System.Windows.Forms.TextBox();
            this.label_gw_r_stecker_konst = new System.Windows.Forms.Label();
            this.textBox_gw_sabsch_zeit = new System.Windows.Forms.TextBox();
            this.label_gw_sabsch_zeit = new System.Windows.Forms.Label();
            this.textBox_gw_test_zeit = new System.Windows.Forms.TextBox();
            this.label_gw_test_zeit = new System.Windows.Forms.Label();
            this.checkBox_sondenkalibr = new System.Windows.Forms.CheckBox();
            this.checkBox_nullkalibr = new System.Windows.Forms.CheckBox();
            this.label_fortschrittanzeige = new System.Windows.Forms.Label();
            this.progressBar_kalibr = new System.Windows.Forms.ProgressBar();
            this.button_sonden_kalibr = new System.Windows.Forms.Button();
            this.button_null_kalibr = new System.Windows.Forms.Button();
            this.panelKeySetup = new System.Windows.Forms.Panel();
            this.gradientFilledButton_info = new Miteza.GradientFilledButton();
            this.gradientFilledButton_del = new Miteza.GradientFilledButton();
            this.gradientFilledButton_ok = new Miteza.GradientFilledButton();
            this.gradientFilledButton_right = new Miteza.GradientFilledButton();
            this.gradientFilledButton_left = new Miteza.GradientFilledButton();
            this.gradientFilledButton_eingabe = new Miteza.GradientFilledButton();
            this.gradientFilledButton_save = new Miteza.GradientFilledButton();
            this.gradientFilledButton_back = new Miteza.GradientFilledButton();
            this.panel_pr_ablauf = new System.Windows.Forms.Panel();
            this.textBox_pr_ablauf = new System.Windows.Forms.TextBox();
            this.gradientFilledButton_prl_gwerte = new Miteza.GradientFilledButton();
            this.label_pr_abl_name = new System.Windows.Forms.Label();
            this.panel_pr_ablauf_dat = new System.Windows.Forms.Panel();
            this.checkBox_pr_abl_riso_prim_sek = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_riso_sek_pe = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_pabl_ers = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_funkt_zange = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_iabl_zange = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_iabl_ers = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_iabl_dir = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_iber_zange = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_iber_ers = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_iber_dir = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_ipe_zange = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_ipe_ers = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_ipe_dir = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_anschl_test = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_pabl_dir = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_bf = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_cf = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_701_702 = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_kabel = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_funkt_diff = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_pelv = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_sk3 = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_751 = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_sk2 = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_sk1 = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_iber_diff = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_iabl_diff = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_ipe_diff = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_riso_prim_pe = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_rpe_10 = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_rpe_200 = new System.Windows.Forms.CheckBox();
            this.checkBox_pr_abl_sichtpr = new System.Windows.Forms.CheckBox();
            this.panel_setup_auswahl = new System.Windows.Forms.Panel();
            this.button_experten = new System.Windows.Forms.Button();
            this.button_date_time = new System.Windows.Forms.Button();
            this.button_db = new System.Windows.Forms.Button();
            this.button_sys_setup = new System.Windows.Forms.Button();
            this.button_kalibr = new System.Windows.Forms.Button();
            this.button_gr_werte = new System.Windows.Forms.Button();
            this.panel_kalibr = new System.Windows.Forms.Panel();
            this.button_kabel_kalibr = new System.Windows.Forms.Button();
            this.panel_abgl_value = new System.Windows.Forms.Panel();
            this.checkBox_kabelkalibr = new System.Windows.Forms.CheckBox();
            this.panel_sys_daten = new System.Windows.Forms.Panel();
            this.textBox_sys_ger_snr = new System.Windows.Forms.TextBox();
            this.label_sys_ger_snr = new System.Windows.Forms.Label();
            this.textBox_sys_ger_vers = new System.Windows.Forms.TextBox();
            this.label_sys_ger_vers = new System.Windows.Forms.Label();
            this.panel_sys_einstellungen = new System.Windows.Forms.Panel();
            this.checkBox_db_backup = new System.Windows.Forms.CheckBox();
            this.checkBox_wiederholung = new System.Windows.Forms.CheckBox();
            this.checkBox_kunden_pr_ablauf = new System.Windows.Forms.CheckBox();
            this.checkBox_stand_pr_ablauf = new System.Windows.Forms.CheckBox();
            this.label_RS232 = new System.Windows.Forms.Label();
            this.radioButton_drucker = new System.Windows.Forms.RadioButton();
            this.checkBox_short_test = new System.Windows.Forms.CheckBox();
            this.checkBox_hupe = new System.Windows.Forms.CheckBox();
            this.checkBox_netz_umpol = new System.Windows.Forms.CheckBox();
            this.radioButton_pc = new System.Windows.Forms.RadioButton();
            this.radioButton_rifd = new System.Windows.Forms.RadioButton();
            this.radioButton_barcode = new System.Windows.Forms.RadioButton();
            this.panel_kunde = new System.Windows.Forms.Panel();
            this.label_anspr_rufnummer = new System.Windows.Forms.Label();
            this.textBox_anspr_rufnummer = new System.Windows.Forms.TextBox();
            this.textBox_kunde_bemerkung = new System.Windows.Forms.TextBox();
            this.label_abteilung = new System.Windows.Forms.Label();
            this.label_kunde_bemerkung = new System.Windows.Forms.Label();
            this.textBox_abteilung = new System.Windows.Forms.TextBox();
            this.label_anspr_partner = new System.Windows.Forms.Label();
            this.textBox_anspr_partner = new System.Windows.Forms.TextBox();
            this.label_kunden_email = new System.Windows.Forms.Label();
            this.textBox_kunden_email = new System.Windows.Forms.TextBox();
            this.label_kunden_fax = new System.Windows.Forms.Label();
            this.textBox_kunden_fax = new System.Windows.Forms.TextBox();
            this.label_anspr_email = new System.Windows.Forms.Label();
            this.textBox_anspr_email = new System.Windows.Forms.TextBox();
            this.label_kunde_plz = new System.Windows.Forms.Label();
            this.textBox_kunde_plz = new System.Windows.Forms.TextBox();
            this.label_kunde_rufnummer = new System.Windows.Forms.Label();
            this.textBox_kunde_rufnummer = new System.Windows.Forms.TextBox();
            this.label_kunde_strasse = new System.Windows.Forms.Label();
            this.textBox_kunde_adresse = new System.Windows.Forms.TextBox();
            this.label_kunde_wohnort = new System.Windows.Forms.Label();
            this.label_kunde_name = new System.Windows.Forms.Label();
            this.textBox_kunde_wohnort = new System.Windows.Forms.TextBox();
            this.textBox_kunde_name = new System.Windows.Forms.TextBox();
            this.panel_datenbank = new System.Windows.Forms.Panel();
            this.label_db_name = new System.Windows.Forms.Label();
            this.textBox_db_name = new System.Windows.Forms.TextBox();
            this.panel_system_setup1 = new System.Windows.Forms.Panel();
            this.button_drucker_einst = new System.Windows.Forms.Button();
            this.button_pc_einst = new System.Windows.Forms.Button();
            this.button_rfid_einst = new System.Windows.Forms.Button();
            this.button_passwort = new System.Windows.Forms.Button();
            this.button_sprache = new System.Windows.Forms.Button();
            this.button_default = new System.Windows.Forms.Button();
            this.button_scaner_einst = new System.Windows.Forms.Button();
            this.button_sys_daten = new System.Windows.Forms.Button();
            this.panel_db_setup = new System.Windows.Forms.Panel();
            this.label_abteil = new System.Windows.Forms.Label();
            this.comboBox_abteilung = new System.Windows.Forms.ComboBox();
            this.checkBox_alle_anzeigen = new System.Windows.Forms.CheckBox();
            this.label_pruef_datum = new System.Windows.Forms.Label();
            this.comboBox_pruef_datum = new System.Windows.Forms.ComboBox();
            this.dateTimePicker_datum_messwert = new System.Windows.Forms.DateTimePicker();
            this.label_datum_messwert = new System.Windows.Forms.Label();
            this.button_messwert_anzeige = new System.Windows.Forms.Button();
            this.textBox_anz_pruefl = new System.Windows.Forms.TextBox();
            this.label_anz_pruefl = new System.Windows.Forms.Label();
            this.button_new_kunde = new System.Windows.Forms.Button();
            this.button_new_datenbank = new System.Windows.Forms.Button();
            this.button_new_geraet = new System.Windows.Forms.Button();
            this.label_kunde = new System.Windows.Forms.Label();
            this.comboBox_kunde = new System.Windows.Forms.ComboBox();
            this.label_datenbank = new System.Windows.Forms.Label();
            this.comboBox_datenbank = new System.Windows.Forms.ComboBox();
            this.label_ident_nr = new System.Windows.Forms.Label();
            this.comboBox_ident_nr = new System.Windows.Forms.ComboBox();
            this.panel_ger = new System.Windows.Forms.Panel();
            this.comboBox_ger_abteilung = new System.Windows.Forms.ComboBox();
            this.comboBox_ger_hersteller = new System.Windows.Forms.ComboBox();
            this.comboBox_ger_bezeichnung = new System.Windows.Forms.ComboBox();
            this.label_ger_u_ausg = new System.Windows.Forms.Label();
            this.textBox_ger_u_ausg = new System.Windows.Forms.TextBox();
            this.label_ger_leit_quersch = new System.Windows.Forms.Label();
            this.textBox_ger_leit_quersch = new System.Windows.Forms.TextBox();
            this.label_ger_anz_leiter = new System.Windows.Forms.Label();
            this.textBox_ger_anz_leiter = new System.Windows.Forms.TextBox();
            this.label_ger_leit_laenge = new System.Windows.Forms.Label();
            this.textBox_ger_leit_laenge = new System.Windows.Forms.TextBox();
            this.label_ger_hersteller = new System.Windows.Forms.Label();
            this.textBox_ger_hersteller = new System.Windows.Forms.TextBox();
            this.label_ger_serien_nr = new System.Windows.Forms.Label();
            this.textBox_ger_serien_nr = new System.Windows.Forms.TextBox();
            this.gradientFilledButton_zusatz_pruefung = new Miteza.GradientFilledButton();
            this.textBox_ger_next_pruefung = new System.Windows.Forms.TextBox();
            this.label_ger_pnenn = new System.Windows.Forms.Label();
            this.textBox_ger_pnenn = new System.Windows.Forms.TextBox();
            this.label_ger_next_pruefung = new System.Windows.Forms.Label();
            this.label_ger_pruefintervall = new System.Windows.Forms.Label();
            this.textBox_ger_pruefintervall = new System.Windows.Forms.TextBox();
            this.label_ger_datum = new System.Windows.Forms.Label();
            this.dateTimePicker_ger = new System.Windows.Forms.DateTimePicker();
            this.label_ger_pr_ablauf = new System.Windows.Forms.Label();
            this.comboBox_ger_pr_ablauf = new System.Windows.Forms.ComboBox();
            this.label_ger_bemerkung = new System.Windows.Forms.Label();
            this.textBox_ger_bemerkung = new System.Windows.Forms.TextBox();
            this.label_ger_bezeichnung = new System.Windows.Forms.Label();
            this.textBox_ger_bezeichnung = new System.Windows.Forms.TextBox();
            this.label_ger_abteilung = new System.Windows.Forms.Label();
            this.label_ger_ident_nr = new System.Windows.Forms.Label();
            this.textBox_ger_abteilung = new System.Windows.Forms.TextBox();
            this.textBox_ger_ident_nr = new System.Windows.Forms.TextBox();
            this.panel_rs232 = new System.Windows.Forms.Panel();
            this.panel_bluetooth = new System.Windows.Forms.Panel();
            this.button_verbinden = new System.Windows.Forms.Button();
            this.button_suchen = new System.Windows.Forms.Button();
            this.label_device_name = new System.Windows.Forms.Label();
            this.comboBox_device_name = new System.Windows.Forms.ComboBox();
            this.panel_drucker_auswahl = new System.Windows.Forms.Panel();
            this.label_pr_typ = new System.Windows.Forms.Label();
            this.radioButton_cmp_10bt = new System.Windows.Forms.RadioButton();
            this.panel_port = new System.Windows.Forms.Panel();
            this.radioButton_bt = new System.Windows.Forms.RadioButton();
            this.radioButton_rs232 = new System.Windows.Forms.RadioButton();
            this.radioButton_bm = new System.Windows.Forms.RadioButton();
            this.label_pin_code = new System.Windows.Forms.Label();
            this.textBox_pin_code = new System.Windows.Forms.TextBox();
            this.label_bt_adr = new System.Windows.Forms.Label();
            this.textBox_bt_adr = new System.Windows.Forms.TextBox();
            this.label_stop_bit = new System.Windows.Forms.Label();
            this.comboBox_stop_bit = new System.Windows.Forms.ComboBox();
            this.label_daten_bit = new System.Windows.Forms.Label();
            this.comboBox_daten_bit = new System.Windows.Forms.ComboBox();
            this.label_parity = new System.Windows.Forms.Label();
            this.comboBox_parity = new System.Windows.Forms.ComboBox();
            this.label_baudrate = new System.Windows.Forms.Label();
            this.comboBox_baudrate = new System.Windows.Forms.ComboBox();
            this.panel_system_setup2 = new System.Windows.Forms.Panel();
            this.button_hersteller_dat = new System.Windows.Forms.Button();
            this.button_pruefer = new System.Windows.Forms.Button();
            this.button_pr_ablauf = new System.Windows.Forms.Button();
            this.button_sys_reset = new System.Windows.Forms.Button();
            this.button_full_scall_kalibr = new System.Windows.Forms.Button();
            this.button_boot_load_contr = new System.Windows.Forms.Button();
            this.button_sys_grenzw = new System.Windows.Forms.Button();
            this.panel_pruefer = new System.Windows.Forms.Panel();
            this.label_pruefer_auftrag = new System.Windows.Forms.Label();
            this.textBox_pruefer_auftrag = new System.Windows.Forms.TextBox();
            this.label_pruefer_ort = new System.Windows.Forms.Label();
            this.textBox_pruefer_ort = new System.Windows.Forms.TextBox();
            this.label_pruefer_pruefer = new System.Windows.Forms.Label();
            this.label_pruefer_firma = new System.Windows.Forms.Label();
            this.textBox_pruefer_pruefer = new System.Windows.Forms.TextBox();
            this.textBox_pruefer_firma = new System.Windows.Forms.TextBox();
            this.panel_new_pr_ablauf = new System.Windows.Forms.Panel();
            this.button_del_pr_ablauf = new System.Windows.Forms.Button();
            this.comboBox_pr_ablauf = new System.Windows.Forms.ComboBox();
            this.button_edit_pr_ablauf = new System.Windows.Forms.Button();
            this.button_copy_pr_ablauf = new System.Windows.Forms.Button();
            this.button_new_pr_ablauf = new System.Windows.Forms.Button();
            this.label_pr_ablauf = new System.Windows.Forms.Label();
            this.button_pr_ablauf_751 = new System.Windows.Forms.Button();
            this.button_pr_ablauf_701 = new System.Windows.Forms.Button();
            this.panel_vde_auswahl = new System.Windows.Forms.Panel();
            this.panel_sk_auswahl = new System.Windows.Forms.Panel();
            this.button_pr_ablauf_sk3 = new System.Windows.Forms.Button();
            this.button_pr_ablauf_sk1 = new System.Windows.Forms.Button();
            this.button_pr_ablauf_sk2 = new System.Windows.Forms.Button();
            this.timer_combobox = new System.Windows.Forms.Timer();
            this.panel_hersteller_dat = new System.Windows.Forms.Panel();
            this.button_Landeskennung = new System.Windows.Forms.Button();
            this.checkBox_netz_umpol_herst_dat = new System.Windows.Forms.CheckBox();
            this.tabSetup.SuspendLayout();
            this.tabPage_RSL.SuspendLayout();
            this.tabPage_RISO.SuspendLayout();
            this.tabPage_IEA.SuspendLayout();
            this.tabPage_IABL.SuspendLayout();
            this.tabPage_IBER.SuspendLayout();
            this.tabPage_Funkt.SuspendLayout();
            this.tabPage_PELV.SuspendLayout();
            this.tabPage_Kabel.SuspendLayout();
            this.panelKeySetup.SuspendLayout();
            this.panel_pr_ablauf.SuspendLayout();
            this.panel_pr_ablauf_dat.SuspendLayout();
            this.panel_setup_auswahl.SuspendLayout();
            this.panel_kalibr.SuspendLayout();
            this.panel_abgl_value.SuspendLayout();
            this.panel_sys_daten.SuspendLayout();
            this.panel_sys_einstellungen.SuspendLayout();
            this.panel_kunde.SuspendLayout();
            this.panel_datenbank.SuspendLayout();
            this.panel_system_setup1.SuspendLayout();
            this.panel_db_setup.SuspendLayout();
            this.panel_ger.SuspendLayout();
            this.panel_rs232.SuspendLayout();
            this.panel_bluetooth.SuspendLayout();
            this.panel_drucker_auswahl.SuspendLayout();
            this.panel_port.SuspendLayout();
            this.panel_system_setup2.SuspendLayout();
            this.panel_pruefer.SuspendLayout();
            this.panel_new_pr_ablauf.SuspendLayout();
            this.panel_vde_auswahl.SuspendLayout();
            this.panel_sk_auswahl.SuspendLayout();
            this.panel_hersteller_dat.SuspendLayout();
            this.SuspendLayout();
            // 
            // tabSetup
            // 
            this.tabSetup.Controls.Add(this.tabPage_RSL);
            this.tabSetup.Controls.Add(this.tabPage_RISO);
            this.tabSetup.Controls.Add(this.tabPage_IEA);
            this.tabSetup.Controls.Add(this.tabPage_IABL);
            this.tabSetup.Controls.Add(this.tabPage_IBER);
            this.tabSetup.Controls.Add(this.tabPage_Funkt);
            this.tabSetup.Controls.Add(this.tabPage_PELV);
            this.tabSetup.Controls.Add(this.tabPage_Kabel);
            resources.ApplyResources(this.tabSetup, "tabSetup");
            this.tabSetup.Name = "tabSetup";
            this.tabSetup.SelectedIndex = 0;
            this.tabSetup.SelectedIndexChanged += new System.EventHandler(this.tabSetup_SelectedIndexChanged);
            // 
            // tabPage_RSL
            // 
            resources.ApplyResources(this.tabPage_RSL, "tabPage_RSL");
            this.tabPage_RSL.BackColor = System.Drawing.Color.LemonChiffon;
            this.tabPage_RSL.Controls.Add(this.textBox_gw_rsl_leit_quersch);
            this.tabPage_RSL.Controls.Add(this.label_gw_rsl_leit_quersch);
            this.tabPage_RSL.Controls.Add(this.textBox_gw_rsl_laeng);
            this.tabPage_RSL.Controls.Add(this.label_gw_rsl_laeng);
            this.tabPage_RSL.Controls.Add(this.textBox_gw_rsl_x);
            this.tabPage_RSL.Controls.Add(this.label_gw_rsl_x);
            this.tabPage_RSL.Controls.Add(this.textBox_gw_rsl_751);
            this.tabPage_RSL.Controls.Add(this.label_gw_rsl_751);
            this.tabPage_RSL.Controls.Add(this.textBox_gw_rsl_701_702);
            this.tabPage_RSL.Controls.Add(this.label_gw_rsl_701_702);
            this.tabPage_RSL.Name = "tabPage_RSL";
            // 
            // textBox_gw_rsl_leit_quersch
            // 
            this.textBox_gw_rsl_leit_quersch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_rsl_leit_quersch, "textBox_gw_rsl_leit_quersch");
            this.textBox_gw_rsl_leit_quersch.Name = "textBox_gw_rsl_leit_quersch";
            this.textBox_gw_rsl_leit_quersch.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_rsl_leit_quersch.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_rsl_leit_quersch.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_rsl_leit_quersch.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_rsl_leit_quersch
            // 
            resources.ApplyResources(this.label_gw_rsl_leit_quersch, "label_gw_rsl_leit_quersch");
            this.label_gw_rsl_leit_quersch.Name = "label_gw_rsl_leit_quersch";
            // 
            // textBox_gw_rsl_laeng
            // 
            this.textBox_gw_rsl_laeng.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_rsl_laeng, "textBox_gw_rsl_laeng");
            this.textBox_gw_rsl_laeng.Name = "textBox_gw_rsl_laeng";
            this.textBox_gw_rsl_laeng.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_rsl_laeng.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_rsl_laeng.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_rsl_laeng.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_rsl_laeng
            // 
            resources.ApplyResources(this.label_gw_rsl_laeng, "label_gw_rsl_laeng");
            this.label_gw_rsl_laeng.Name = "label_gw_rsl_laeng";
            // 
            // textBox_gw_rsl_x
            // 
            this.textBox_gw_rsl_x.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_rsl_x, "textBox_gw_rsl_x");
            this.textBox_gw_rsl_x.Name = "textBox_gw_rsl_x";
            this.textBox_gw_rsl_x.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_rsl_x.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_rsl_x.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_rsl_x.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_rsl_x
            // 
            resources.ApplyResources(this.label_gw_rsl_x, "label_gw_rsl_x");
            this.label_gw_rsl_x.Name = "label_gw_rsl_x";
            // 
            // textBox_gw_rsl_751
            // 
            this.textBox_gw_rsl_751.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_rsl_751, "textBox_gw_rsl_751");
            this.textBox_gw_rsl_751.Name = "textBox_gw_rsl_751";
            this.textBox_gw_rsl_751.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_rsl_751.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_rsl_751.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_rsl_751.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_rsl_751
            // 
            resources.ApplyResources(this.label_gw_rsl_751, "label_gw_rsl_751");
            this.label_gw_rsl_751.Name = "label_gw_rsl_751";
            // 
            // textBox_gw_rsl_701_702
            // 
            this.textBox_gw_rsl_701_702.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_rsl_701_702, "textBox_gw_rsl_701_702");
            this.textBox_gw_rsl_701_702.Name = "textBox_gw_rsl_701_702";
            this.textBox_gw_rsl_701_702.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_rsl_701_702.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_rsl_701_702.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_rsl_701_702.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_rsl_701_702
            // 
            resources.ApplyResources(this.label_gw_rsl_701_702, "label_gw_rsl_701_702");
            this.label_gw_rsl_701_702.Name = "label_gw_rsl_701_702";
            // 
            // tabPage_RISO
            // 
            resources.ApplyResources(this.tabPage_RISO, "tabPage_RISO");
            this.tabPage_RISO.BackColor = System.Drawing.Color.LemonChiffon;
            this.tabPage_RISO.Controls.Add(this.textBox_gw_riso_spg_sek_pe);
            this.tabPage_RISO.Controls.Add(this.label_gw_riso_spg_sek_pe);
            this.tabPage_RISO.Controls.Add(this.textBox_gw_riso_spg_prim_pe);
            this.tabPage_RISO.Controls.Add(this.label_gw_riso_spg_prim_pe);
            this.tabPage_RISO.Controls.Add(this.textBox_gw_riso_skl1_heitz);
            this.tabPage_RISO.Controls.Add(this.label_gw_riso_skl1_heitz);
            this.tabPage_RISO.Controls.Add(this.textBox_gw_riso_spg_prim_sek);
            this.tabPage_RISO.Controls.Add(this.textBox_gw_riso_vde751_cf);
            this.tabPage_RISO.Controls.Add(this.label_gw_riso_vde751_cf);
            this.tabPage_RISO.Controls.Add(this.label_gw_riso_spg_prim_sek);
            this.tabPage_RISO.Controls.Add(this.textBox_gw_riso_vde751_skl2);
            this.tabPage_RISO.Controls.Add(this.label_gw_riso_vde751_skl2);
            this.tabPage_RISO.Controls.Add(this.textBox_gw_riso_vde751_skl1);
            this.tabPage_RISO.Controls.Add(this.label_gw_riso_vde751_skl1);
            this.tabPage_RISO.Controls.Add(this.textBox_gw_riso_skl3);
            this.tabPage_RISO.Controls.Add(this.label_gw_riso_skl3);
            this.tabPage_RISO.Controls.Add(this.textBox_gw_riso_skl2);
            this.tabPage_RISO.Controls.Add(this.label_gw_riso_skl2);
            this.tabPage_RISO.Controls.Add(this.textBox_gw_riso_skl1);
            this.tabPage_RISO.Controls.Add(this.label_gw_riso_skl1);
            this.tabPage_RISO.Name = "tabPage_RISO";
            // 
            // textBox_gw_riso_spg_sek_pe
            // 
            this.textBox_gw_riso_spg_sek_pe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_riso_spg_sek_pe, "textBox_gw_riso_spg_sek_pe");
            this.textBox_gw_riso_spg_sek_pe.Name = "textBox_gw_riso_spg_sek_pe";
            this.textBox_gw_riso_spg_sek_pe.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_riso_spg_sek_pe.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_riso_spg_sek_pe.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_riso_spg_sek_pe.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_riso_spg_sek_pe
            // 
            resources.ApplyResources(this.label_gw_riso_spg_sek_pe, "label_gw_riso_spg_sek_pe");
            this.label_gw_riso_spg_sek_pe.Name = "label_gw_riso_spg_sek_pe";
            // 
            // textBox_gw_riso_spg_prim_pe
            // 
            this.textBox_gw_riso_spg_prim_pe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_riso_spg_prim_pe, "textBox_gw_riso_spg_prim_pe");
            this.textBox_gw_riso_spg_prim_pe.Name = "textBox_gw_riso_spg_prim_pe";
            this.textBox_gw_riso_spg_prim_pe.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_riso_spg_prim_pe.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_riso_spg_prim_pe.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_riso_spg_prim_pe.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_riso_spg_prim_pe
            // 
            resources.ApplyResources(this.label_gw_riso_spg_prim_pe, "label_gw_riso_spg_prim_pe");
            this.label_gw_riso_spg_prim_pe.Name = "label_gw_riso_spg_prim_pe";
            // 
            // textBox_gw_riso_skl1_heitz
            // 
            this.textBox_gw_riso_skl1_heitz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_riso_skl1_heitz, "textBox_gw_riso_skl1_heitz");
            this.textBox_gw_riso_skl1_heitz.Name = "textBox_gw_riso_skl1_heitz";
            this.textBox_gw_riso_skl1_heitz.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_riso_skl1_heitz.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_riso_skl1_heitz.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_riso_skl1_heitz.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_riso_skl1_heitz
            // 
            resources.ApplyResources(this.label_gw_riso_skl1_heitz, "label_gw_riso_skl1_heitz");
            this.label_gw_riso_skl1_heitz.Name = "label_gw_riso_skl1_heitz";
            // 
            // textBox_gw_riso_spg_prim_sek
            // 
            this.textBox_gw_riso_spg_prim_sek.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_riso_spg_prim_sek, "textBox_gw_riso_spg_prim_sek");
            this.textBox_gw_riso_spg_prim_sek.Name = "textBox_gw_riso_spg_prim_sek";
            this.textBox_gw_riso_spg_prim_sek.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_riso_spg_prim_sek.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_riso_spg_prim_sek.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_riso_spg_prim_sek.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // textBox_gw_riso_vde751_cf
            // 
            this.textBox_gw_riso_vde751_cf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_riso_vde751_cf, "textBox_gw_riso_vde751_cf");
            this.textBox_gw_riso_vde751_cf.Name = "textBox_gw_riso_vde751_cf";
            this.textBox_gw_riso_vde751_cf.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_riso_vde751_cf.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_riso_vde751_cf.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_riso_vde751_cf.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_riso_vde751_cf
            // 
            resources.ApplyResources(this.label_gw_riso_vde751_cf, "label_gw_riso_vde751_cf");
            this.label_gw_riso_vde751_cf.Name = "label_gw_riso_vde751_cf";
            // 
            // label_gw_riso_spg_prim_sek
            // 
            resources.ApplyResources(this.label_gw_riso_spg_prim_sek, "label_gw_riso_spg_prim_sek");
            this.label_gw_riso_spg_prim_sek.Name = "label_gw_riso_spg_prim_sek";
            // 
            // textBox_gw_riso_vde751_skl2
            // 
            this.textBox_gw_riso_vde751_skl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_riso_vde751_skl2, "textBox_gw_riso_vde751_skl2");
            this.textBox_gw_riso_vde751_skl2.Name = "textBox_gw_riso_vde751_skl2";
            this.textBox_gw_riso_vde751_skl2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_riso_vde751_skl2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_riso_vde751_skl2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_riso_vde751_skl2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_riso_vde751_skl2
            // 
            resources.ApplyResources(this.label_gw_riso_vde751_skl2, "label_gw_riso_vde751_skl2");
            this.label_gw_riso_vde751_skl2.Name = "label_gw_riso_vde751_skl2";
            // 
            // textBox_gw_riso_vde751_skl1
            // 
            this.textBox_gw_riso_vde751_skl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_riso_vde751_skl1, "textBox_gw_riso_vde751_skl1");
            this.textBox_gw_riso_vde751_skl1.Name = "textBox_gw_riso_vde751_skl1";
            this.textBox_gw_riso_vde751_skl1.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_riso_vde751_skl1.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_riso_vde751_skl1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_riso_vde751_skl1.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_riso_vde751_skl1
            // 
            resources.ApplyResources(this.label_gw_riso_vde751_skl1, "label_gw_riso_vde751_skl1");
            this.label_gw_riso_vde751_skl1.Name = "label_gw_riso_vde751_skl1";
            // 
            // textBox_gw_riso_skl3
            // 
            this.textBox_gw_riso_skl3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_riso_skl3, "textBox_gw_riso_skl3");
            this.textBox_gw_riso_skl3.Name = "textBox_gw_riso_skl3";
            this.textBox_gw_riso_skl3.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_riso_skl3.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_riso_skl3.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_riso_skl3.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_riso_skl3
            // 
            resources.ApplyResources(this.label_gw_riso_skl3, "label_gw_riso_skl3");
            this.label_gw_riso_skl3.Name = "label_gw_riso_skl3";
            // 
            // textBox_gw_riso_skl2
            // 
            this.textBox_gw_riso_skl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_riso_skl2, "textBox_gw_riso_skl2");
            this.textBox_gw_riso_skl2.Name = "textBox_gw_riso_skl2";
            this.textBox_gw_riso_skl2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_riso_skl2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_riso_skl2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_riso_skl2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_riso_skl2
            // 
            resources.ApplyResources(this.label_gw_riso_skl2, "label_gw_riso_skl2");
            this.label_gw_riso_skl2.Name = "label_gw_riso_skl2";
            // 
            // textBox_gw_riso_skl1
            // 
            this.textBox_gw_riso_skl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_riso_skl1, "textBox_gw_riso_skl1");
            this.textBox_gw_riso_skl1.Name = "textBox_gw_riso_skl1";
            this.textBox_gw_riso_skl1.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_riso_skl1.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_riso_skl1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_riso_skl1.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_riso_skl1
            // 
            resources.ApplyResources(this.label_gw_riso_skl1, "label_gw_riso_skl1");
            this.label_gw_riso_skl1.Name = "label_gw_riso_skl1";
            // 
            // tabPage_IEA
            // 
            resources.ApplyResources(this.tabPage_IEA, "tabPage_IEA");
            this.tabPage_IEA.BackColor = System.Drawing.Color.LemonChiffon;
            this.tabPage_IEA.Controls.Add(this.textBox_gw_iea_pabl_cf);
            this.tabPage_IEA.Controls.Add(this.label_gw_iea_pabl_cf);
            this.tabPage_IEA.Controls.Add(this.textBox_gw_iea_pabl_bf);
            this.tabPage_IEA.Controls.Add(this.label_gw_iea_pabl_bf);
            this.tabPage_IEA.Controls.Add(this.textBox_gw_iea_vde751_roent_o_sl);
            this.tabPage_IEA.Controls.Add(this.label_gw_iea_vde751_roent_o_sl);
            this.tabPage_IEA.Controls.Add(this.textBox_gw_iea_vde751_roent_m_sl);
            this.tabPage_IEA.Controls.Add(this.label_gw_iea_vde751_roent_m_sl);
            this.tabPage_IEA.Controls.Add(this.textBox_gw_iea_vde751_anm_2);
            this.tabPage_IEA.Controls.Add(this.label_gw_iea_vde751_anm_2);
            this.tabPage_IEA.Controls.Add(this.textBox_gw_iea_vde751_anm_1);
            this.tabPage_IEA.Controls.Add(this.label_gw_iea_vde751_anm_1);
            this.tabPage_IEA.Controls.Add(this.textBox_gw_iea_vde751_skl2);
            this.tabPage_IEA.Controls.Add(this.label_gw_iea_vde751_skl2);
            this.tabPage_IEA.Controls.Add(this.textBox_gw_iea_vde751_skl1);
            this.tabPage_IEA.Controls.Add(this.label_gw_iea_vde751_skl1);
            this.tabPage_IEA.Controls.Add(this.textBox_gw_iea_skl2);
            this.tabPage_IEA.Controls.Add(this.label_gw_iea_skl2);
            this.tabPage_IEA.Controls.Add(this.textBox_gw_iea_skl1);
            this.tabPage_IEA.Controls.Add(this.label_gw_iea_skl1);
            this.tabPage_IEA.Name = "tabPage_IEA";
            // 
            // textBox_gw_iea_pabl_cf
            // 
            this.textBox_gw_iea_pabl_cf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iea_pabl_cf, "textBox_gw_iea_pabl_cf");
            this.textBox_gw_iea_pabl_cf.Name = "textBox_gw_iea_pabl_cf";
            this.textBox_gw_iea_pabl_cf.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iea_pabl_cf.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iea_pabl_cf.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iea_pabl_cf.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iea_pabl_cf
            // 
            resources.ApplyResources(this.label_gw_iea_pabl_cf, "label_gw_iea_pabl_cf");
            this.label_gw_iea_pabl_cf.Name = "label_gw_iea_pabl_cf";
            // 
            // textBox_gw_iea_pabl_bf
            // 
            this.textBox_gw_iea_pabl_bf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iea_pabl_bf, "textBox_gw_iea_pabl_bf");
            this.textBox_gw_iea_pabl_bf.Name = "textBox_gw_iea_pabl_bf";
            this.textBox_gw_iea_pabl_bf.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iea_pabl_bf.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iea_pabl_bf.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iea_pabl_bf.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iea_pabl_bf
            // 
            resources.ApplyResources(this.label_gw_iea_pabl_bf, "label_gw_iea_pabl_bf");
            this.label_gw_iea_pabl_bf.Name = "label_gw_iea_pabl_bf";
            // 
            // textBox_gw_iea_vde751_roent_o_sl
            // 
            this.textBox_gw_iea_vde751_roent_o_sl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iea_vde751_roent_o_sl, "textBox_gw_iea_vde751_roent_o_sl");
            this.textBox_gw_iea_vde751_roent_o_sl.Name = "textBox_gw_iea_vde751_roent_o_sl";
            this.textBox_gw_iea_vde751_roent_o_sl.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iea_vde751_roent_o_sl.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iea_vde751_roent_o_sl.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iea_vde751_roent_o_sl.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iea_vde751_roent_o_sl
            // 
            resources.ApplyResources(this.label_gw_iea_vde751_roent_o_sl, "label_gw_iea_vde751_roent_o_sl");
            this.label_gw_iea_vde751_roent_o_sl.Name = "label_gw_iea_vde751_roent_o_sl";
            // 
            // textBox_gw_iea_vde751_roent_m_sl
            // 
            this.textBox_gw_iea_vde751_roent_m_sl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iea_vde751_roent_m_sl, "textBox_gw_iea_vde751_roent_m_sl");
            this.textBox_gw_iea_vde751_roent_m_sl.Name = "textBox_gw_iea_vde751_roent_m_sl";
            this.textBox_gw_iea_vde751_roent_m_sl.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iea_vde751_roent_m_sl.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iea_vde751_roent_m_sl.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iea_vde751_roent_m_sl.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iea_vde751_roent_m_sl
            // 
            resources.ApplyResources(this.label_gw_iea_vde751_roent_m_sl, "label_gw_iea_vde751_roent_m_sl");
            this.label_gw_iea_vde751_roent_m_sl.Name = "label_gw_iea_vde751_roent_m_sl";
            // 
            // textBox_gw_iea_vde751_anm_2
            // 
            this.textBox_gw_iea_vde751_anm_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iea_vde751_anm_2, "textBox_gw_iea_vde751_anm_2");
            this.textBox_gw_iea_vde751_anm_2.Name = "textBox_gw_iea_vde751_anm_2";
            this.textBox_gw_iea_vde751_anm_2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iea_vde751_anm_2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iea_vde751_anm_2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iea_vde751_anm_2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iea_vde751_anm_2
            // 
            resources.ApplyResources(this.label_gw_iea_vde751_anm_2, "label_gw_iea_vde751_anm_2");
            this.label_gw_iea_vde751_anm_2.Name = "label_gw_iea_vde751_anm_2";
            // 
            // textBox_gw_iea_vde751_anm_1
            // 
            this.textBox_gw_iea_vde751_anm_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iea_vde751_anm_1, "textBox_gw_iea_vde751_anm_1");
            this.textBox_gw_iea_vde751_anm_1.Name = "textBox_gw_iea_vde751_anm_1";
            this.textBox_gw_iea_vde751_anm_1.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iea_vde751_anm_1.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iea_vde751_anm_1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iea_vde751_anm_1.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iea_vde751_anm_1
            // 
            resources.ApplyResources(this.label_gw_iea_vde751_anm_1, "label_gw_iea_vde751_anm_1");
            this.label_gw_iea_vde751_anm_1.Name = "label_gw_iea_vde751_anm_1";
            // 
            // textBox_gw_iea_vde751_skl2
            // 
            this.textBox_gw_iea_vde751_skl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iea_vde751_skl2, "textBox_gw_iea_vde751_skl2");
            this.textBox_gw_iea_vde751_skl2.Name = "textBox_gw_iea_vde751_skl2";
            this.textBox_gw_iea_vde751_skl2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iea_vde751_skl2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iea_vde751_skl2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iea_vde751_skl2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iea_vde751_skl2
            // 
            resources.ApplyResources(this.label_gw_iea_vde751_skl2, "label_gw_iea_vde751_skl2");
            this.label_gw_iea_vde751_skl2.Name = "label_gw_iea_vde751_skl2";
            // 
            // textBox_gw_iea_vde751_skl1
            // 
            this.textBox_gw_iea_vde751_skl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iea_vde751_skl1, "textBox_gw_iea_vde751_skl1");
            this.textBox_gw_iea_vde751_skl1.Name = "textBox_gw_iea_vde751_skl1";
            this.textBox_gw_iea_vde751_skl1.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iea_vde751_skl1.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iea_vde751_skl1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iea_vde751_skl1.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iea_vde751_skl1
            // 
            resources.ApplyResources(this.label_gw_iea_vde751_skl1, "label_gw_iea_vde751_skl1");
            this.label_gw_iea_vde751_skl1.Name = "label_gw_iea_vde751_skl1";
            // 
            // textBox_gw_iea_skl2
            // 
            this.textBox_gw_iea_skl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iea_skl2, "textBox_gw_iea_skl2");
            this.textBox_gw_iea_skl2.Name = "textBox_gw_iea_skl2";
            this.textBox_gw_iea_skl2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iea_skl2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iea_skl2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iea_skl2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iea_skl2
            // 
            resources.ApplyResources(this.label_gw_iea_skl2, "label_gw_iea_skl2");
            this.label_gw_iea_skl2.Name = "label_gw_iea_skl2";
            // 
            // textBox_gw_iea_skl1
            // 
            this.textBox_gw_iea_skl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iea_skl1, "textBox_gw_iea_skl1");
            this.textBox_gw_iea_skl1.Name = "textBox_gw_iea_skl1";
            this.textBox_gw_iea_skl1.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iea_skl1.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iea_skl1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iea_skl1.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iea_skl1
            // 
            resources.ApplyResources(this.label_gw_iea_skl1, "label_gw_iea_skl1");
            this.label_gw_iea_skl1.Name = "label_gw_iea_skl1";
            // 
            // tabPage_IABL
            // 
            resources.ApplyResources(this.tabPage_IABL, "tabPage_IABL");
            this.tabPage_IABL.BackColor = System.Drawing.Color.LemonChiffon;
            this.tabPage_IABL.Controls.Add(this.textBox_gw_iabl_pabl_cf_ac);
            this.tabPage_IABL.Controls.Add(this.label_gw_iabl_pabl_cf_ac);
            this.tabPage_IABL.Controls.Add(this.textBox_gw_iabl_pabl_bf_ac);
            this.tabPage_IABL.Controls.Add(this.label_gw_iabl_pabl_bf_ac);
            this.tabPage_IABL.Controls.Add(this.textBox_gw_iabl_vde751_anm_2);
            this.tabPage_IABL.Controls.Add(this.label_gw_iabl_vde751_anm_2);
            this.tabPage_IABL.Controls.Add(this.textBox_gw_iabl_vde751_anm_1_3);
            this.tabPage_IABL.Controls.Add(this.label_gw_iabl_vde751_anm_1_3);
            this.tabPage_IABL.Controls.Add(this.textBox_gw_iabl_vde751_skl2);
            this.tabPage_IABL.Controls.Add(this.label_gw_iabl_vde751_skl2);
            this.tabPage_IABL.Controls.Add(this.textBox_gw_iabl_vde751_skl1);
            this.tabPage_IABL.Controls.Add(this.label_gw_iabl_vde751_skl1);
            this.tabPage_IABL.Controls.Add(this.textBox_gw_iabl_skl2);
            this.tabPage_IABL.Controls.Add(this.label_gw_iabl_skl2);
            this.tabPage_IABL.Controls.Add(this.textBox_gw_iabl_skl1);
            this.tabPage_IABL.Controls.Add(this.label_gw_iabl_skl1);
            this.tabPage_IABL.Name = "tabPage_IABL";
            // 
            // textBox_gw_iabl_pabl_cf_ac
            // 
            this.textBox_gw_iabl_pabl_cf_ac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iabl_pabl_cf_ac, "textBox_gw_iabl_pabl_cf_ac");
            this.textBox_gw_iabl_pabl_cf_ac.Name = "textBox_gw_iabl_pabl_cf_ac";
            this.textBox_gw_iabl_pabl_cf_ac.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iabl_pabl_cf_ac.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iabl_pabl_cf_ac.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iabl_pabl_cf_ac.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iabl_pabl_cf_ac
            // 
            resources.ApplyResources(this.label_gw_iabl_pabl_cf_ac, "label_gw_iabl_pabl_cf_ac");
            this.label_gw_iabl_pabl_cf_ac.Name = "label_gw_iabl_pabl_cf_ac";
            // 
            // textBox_gw_iabl_pabl_bf_ac
            // 
            this.textBox_gw_iabl_pabl_bf_ac.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iabl_pabl_bf_ac, "textBox_gw_iabl_pabl_bf_ac");
            this.textBox_gw_iabl_pabl_bf_ac.Name = "textBox_gw_iabl_pabl_bf_ac";
            this.textBox_gw_iabl_pabl_bf_ac.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iabl_pabl_bf_ac.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iabl_pabl_bf_ac.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iabl_pabl_bf_ac.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iabl_pabl_bf_ac
            // 
            resources.ApplyResources(this.label_gw_iabl_pabl_bf_ac, "label_gw_iabl_pabl_bf_ac");
            this.label_gw_iabl_pabl_bf_ac.Name = "label_gw_iabl_pabl_bf_ac";
            // 
            // textBox_gw_iabl_vde751_anm_2
            // 
            this.textBox_gw_iabl_vde751_anm_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iabl_vde751_anm_2, "textBox_gw_iabl_vde751_anm_2");
            this.textBox_gw_iabl_vde751_anm_2.Name = "textBox_gw_iabl_vde751_anm_2";
            this.textBox_gw_iabl_vde751_anm_2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iabl_vde751_anm_2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iabl_vde751_anm_2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iabl_vde751_anm_2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iabl_vde751_anm_2
            // 
            resources.ApplyResources(this.label_gw_iabl_vde751_anm_2, "label_gw_iabl_vde751_anm_2");
            this.label_gw_iabl_vde751_anm_2.Name = "label_gw_iabl_vde751_anm_2";
            // 
            // textBox_gw_iabl_vde751_anm_1_3
            // 
            this.textBox_gw_iabl_vde751_anm_1_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iabl_vde751_anm_1_3, "textBox_gw_iabl_vde751_anm_1_3");
            this.textBox_gw_iabl_vde751_anm_1_3.Name = "textBox_gw_iabl_vde751_anm_1_3";
            this.textBox_gw_iabl_vde751_anm_1_3.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iabl_vde751_anm_1_3.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iabl_vde751_anm_1_3.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iabl_vde751_anm_1_3.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iabl_vde751_anm_1_3
            // 
            resources.ApplyResources(this.label_gw_iabl_vde751_anm_1_3, "label_gw_iabl_vde751_anm_1_3");
            this.label_gw_iabl_vde751_anm_1_3.Name = "label_gw_iabl_vde751_anm_1_3";
            // 
            // textBox_gw_iabl_vde751_skl2
            // 
            this.textBox_gw_iabl_vde751_skl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iabl_vde751_skl2, "textBox_gw_iabl_vde751_skl2");
            this.textBox_gw_iabl_vde751_skl2.Name = "textBox_gw_iabl_vde751_skl2";
            this.textBox_gw_iabl_vde751_skl2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iabl_vde751_skl2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iabl_vde751_skl2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iabl_vde751_skl2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iabl_vde751_skl2
            // 
            resources.ApplyResources(this.label_gw_iabl_vde751_skl2, "label_gw_iabl_vde751_skl2");
            this.label_gw_iabl_vde751_skl2.Name = "label_gw_iabl_vde751_skl2";
            // 
            // textBox_gw_iabl_vde751_skl1
            // 
            this.textBox_gw_iabl_vde751_skl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iabl_vde751_skl1, "textBox_gw_iabl_vde751_skl1");
            this.textBox_gw_iabl_vde751_skl1.Name = "textBox_gw_iabl_vde751_skl1";
            this.textBox_gw_iabl_vde751_skl1.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iabl_vde751_skl1.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iabl_vde751_skl1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iabl_vde751_skl1.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iabl_vde751_skl1
            // 
            resources.ApplyResources(this.label_gw_iabl_vde751_skl1, "label_gw_iabl_vde751_skl1");
            this.label_gw_iabl_vde751_skl1.Name = "label_gw_iabl_vde751_skl1";
            // 
            // textBox_gw_iabl_skl2
            // 
            this.textBox_gw_iabl_skl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iabl_skl2, "textBox_gw_iabl_skl2");
            this.textBox_gw_iabl_skl2.Name = "textBox_gw_iabl_skl2";
            this.textBox_gw_iabl_skl2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iabl_skl2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iabl_skl2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iabl_skl2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iabl_skl2
            // 
            resources.ApplyResources(this.label_gw_iabl_skl2, "label_gw_iabl_skl2");
            this.label_gw_iabl_skl2.Name = "label_gw_iabl_skl2";
            // 
            // textBox_gw_iabl_skl1
            // 
            this.textBox_gw_iabl_skl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_iabl_skl1, "textBox_gw_iabl_skl1");
            this.textBox_gw_iabl_skl1.Name = "textBox_gw_iabl_skl1";
            this.textBox_gw_iabl_skl1.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_iabl_skl1.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_iabl_skl1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_iabl_skl1.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_iabl_skl1
            // 
            resources.ApplyResources(this.label_gw_iabl_skl1, "label_gw_iabl_skl1");
            this.label_gw_iabl_skl1.Name = "label_gw_iabl_skl1";
            // 
            // tabPage_IBER
            // 
            this.tabPage_IBER.BackColor = System.Drawing.Color.LemonChiffon;
            this.tabPage_IBER.Controls.Add(this.textBox_gw_ib);
            this.tabPage_IBER.Controls.Add(this.label_gw_ib);
            this.tabPage_IBER.Controls.Add(this.textBox_gw_ib_id_skl2);
            this.tabPage_IBER.Controls.Add(this.label_gw_ib_id_skl2);
            this.tabPage_IBER.Controls.Add(this.textBox_gw_ib_id_skl1);
            this.tabPage_IBER.Controls.Add(this.label_gw_ib_id_skl1);
            resources.ApplyResources(this.tabPage_IBER, "tabPage_IBER");
            this.tabPage_IBER.Name = "tabPage_IBER";
            // 
            // textBox_gw_ib
            // 
            this.textBox_gw_ib.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_ib, "textBox_gw_ib");
            this.textBox_gw_ib.Name = "textBox_gw_ib";
            this.textBox_gw_ib.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_ib.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_ib.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_ib.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_ib
            // 
            resources.ApplyResources(this.label_gw_ib, "label_gw_ib");
            this.label_gw_ib.Name = "label_gw_ib";
            // 
            // textBox_gw_ib_id_skl2
            // 
            this.textBox_gw_ib_id_skl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_ib_id_skl2, "textBox_gw_ib_id_skl2");
            this.textBox_gw_ib_id_skl2.Name = "textBox_gw_ib_id_skl2";
            this.textBox_gw_ib_id_skl2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_ib_id_skl2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_ib_id_skl2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_ib_id_skl2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_ib_id_skl2
            // 
            resources.ApplyResources(this.label_gw_ib_id_skl2, "label_gw_ib_id_skl2");
            this.label_gw_ib_id_skl2.Name = "label_gw_ib_id_skl2";
            // 
            // textBox_gw_ib_id_skl1
            // 
            this.textBox_gw_ib_id_skl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_ib_id_skl1, "textBox_gw_ib_id_skl1");
            this.textBox_gw_ib_id_skl1.Name = "textBox_gw_ib_id_skl1";
            this.textBox_gw_ib_id_skl1.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_ib_id_skl1.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_ib_id_skl1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_ib_id_skl1.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_ib_id_skl1
            // 
            resources.ApplyResources(this.label_gw_ib_id_skl1, "label_gw_ib_id_skl1");
            this.label_gw_ib_id_skl1.Name = "label_gw_ib_id_skl1";
            // 
            // tabPage_Funkt
            // 
            this.tabPage_Funkt.BackColor = System.Drawing.Color.LemonChiffon;
            this.tabPage_Funkt.Controls.Add(this.textBox_gw_funkt_vde751_skl2);
            this.tabPage_Funkt.Controls.Add(this.label_gw_funkt_vde751_skl2);
            this.tabPage_Funkt.Controls.Add(this.textBox_gw_funkt_vde751_skl1);
            this.tabPage_Funkt.Controls.Add(this.label_gw_funkt_vde751_skl1);
            this.tabPage_Funkt.Controls.Add(this.textBox_gw_funkt_skl2);
            this.tabPage_Funkt.Controls.Add(this.label_gw_funkt_if_skl2);
            this.tabPage_Funkt.Controls.Add(this.textBox_gw_funkt_skl1);
            this.tabPage_Funkt.Controls.Add(this.label_gw_funkt_if_skl1);
            resources.ApplyResources(this.tabPage_Funkt, "tabPage_Funkt");
            this.tabPage_Funkt.Name = "tabPage_Funkt";
            // 
            // textBox_gw_funkt_vde751_skl2
            // 
            this.textBox_gw_funkt_vde751_skl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_funkt_vde751_skl2, "textBox_gw_funkt_vde751_skl2");
            this.textBox_gw_funkt_vde751_skl2.Name = "textBox_gw_funkt_vde751_skl2";
            this.textBox_gw_funkt_vde751_skl2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_funkt_vde751_skl2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_funkt_vde751_skl2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_funkt_vde751_skl2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_funkt_vde751_skl2
            // 
            resources.ApplyResources(this.label_gw_funkt_vde751_skl2, "label_gw_funkt_vde751_skl2");
            this.label_gw_funkt_vde751_skl2.Name = "label_gw_funkt_vde751_skl2";
            // 
            // textBox_gw_funkt_vde751_skl1
            // 
            this.textBox_gw_funkt_vde751_skl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_funkt_vde751_skl1, "textBox_gw_funkt_vde751_skl1");
            this.textBox_gw_funkt_vde751_skl1.Name = "textBox_gw_funkt_vde751_skl1";
            this.textBox_gw_funkt_vde751_skl1.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_funkt_vde751_skl1.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_funkt_vde751_skl1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_funkt_vde751_skl1.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_funkt_vde751_skl1
            // 
            resources.ApplyResources(this.label_gw_funkt_vde751_skl1, "label_gw_funkt_vde751_skl1");
            this.label_gw_funkt_vde751_skl1.Name = "label_gw_funkt_vde751_skl1";
            // 
            // textBox_gw_funkt_skl2
            // 
            this.textBox_gw_funkt_skl2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_funkt_skl2, "textBox_gw_funkt_skl2");
            this.textBox_gw_funkt_skl2.Name = "textBox_gw_funkt_skl2";
            this.textBox_gw_funkt_skl2.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_funkt_skl2.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_funkt_skl2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_funkt_skl2.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_funkt_if_skl2
            // 
            resources.ApplyResources(this.label_gw_funkt_if_skl2, "label_gw_funkt_if_skl2");
            this.label_gw_funkt_if_skl2.Name = "label_gw_funkt_if_skl2";
            // 
            // textBox_gw_funkt_skl1
            // 
            this.textBox_gw_funkt_skl1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_funkt_skl1, "textBox_gw_funkt_skl1");
            this.textBox_gw_funkt_skl1.Name = "textBox_gw_funkt_skl1";
            this.textBox_gw_funkt_skl1.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_funkt_skl1.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_funkt_skl1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_funkt_skl1.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_funkt_if_skl1
            // 
            resources.ApplyResources(this.label_gw_funkt_if_skl1, "label_gw_funkt_if_skl1");
            this.label_gw_funkt_if_skl1.Name = "label_gw_funkt_if_skl1";
            // 
            // tabPage_PELV
            // 
            this.tabPage_PELV.BackColor = System.Drawing.Color.LemonChiffon;
            this.tabPage_PELV.Controls.Add(this.textBox_gw_upe);
            this.tabPage_PELV.Controls.Add(this.label_gw_upe);
            resources.ApplyResources(this.tabPage_PELV, "tabPage_PELV");
            this.tabPage_PELV.Name = "tabPage_PELV";
            // 
            // textBox_gw_upe
            // 
            this.textBox_gw_upe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_upe, "textBox_gw_upe");
            this.textBox_gw_upe.Name = "textBox_gw_upe";
            this.textBox_gw_upe.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_upe.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_upe.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_upe.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_upe
            // 
            resources.ApplyResources(this.label_gw_upe, "label_gw_upe");
            this.label_gw_upe.Name = "label_gw_upe";
            // 
            // tabPage_Kabel
            // 
            this.tabPage_Kabel.BackColor = System.Drawing.Color.LemonChiffon;
            this.tabPage_Kabel.Controls.Add(this.textBox_gw_anz_leiter);
            this.tabPage_Kabel.Controls.Add(this.label_gw_anz_leiter);
            this.tabPage_Kabel.Controls.Add(this.textBox_gw_leit_quersch);
            this.tabPage_Kabel.Controls.Add(this.label_gw_leit_quersch);
            this.tabPage_Kabel.Controls.Add(this.textBox_gw_leit_laenge);
            this.tabPage_Kabel.Controls.Add(this.label_gw_leit_laenge);
            this.tabPage_Kabel.Controls.Add(this.textBox_gw_rleitung);
            this.tabPage_Kabel.Controls.Add(this.label_gw_rleitung);
            resources.ApplyResources(this.tabPage_Kabel, "tabPage_Kabel");
            this.tabPage_Kabel.Name = "tabPage_Kabel";
            // 
            // textBox_gw_anz_leiter
            // 
            this.textBox_gw_anz_leiter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_anz_leiter, "textBox_gw_anz_leiter");
            this.textBox_gw_anz_leiter.Name = "textBox_gw_anz_leiter";
            this.textBox_gw_anz_leiter.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_anz_leiter.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_anz_leiter.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_anz_leiter.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_anz_leiter
            // 
            resources.ApplyResources(this.label_gw_anz_leiter, "label_gw_anz_leiter");
            this.label_gw_anz_leiter.Name = "label_gw_anz_leiter";
            // 
            // textBox_gw_leit_quersch
            // 
            this.textBox_gw_leit_quersch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_leit_quersch, "textBox_gw_leit_quersch");
            this.textBox_gw_leit_quersch.Name = "textBox_gw_leit_quersch";
            this.textBox_gw_leit_quersch.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_leit_quersch.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_leit_quersch.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_leit_quersch.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_leit_quersch
            // 
            resources.ApplyResources(this.label_gw_leit_quersch, "label_gw_leit_quersch");
            this.label_gw_leit_quersch.Name = "label_gw_leit_quersch";
            // 
            // textBox_gw_leit_laenge
            // 
            this.textBox_gw_leit_laenge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_leit_laenge, "textBox_gw_leit_laenge");
            this.textBox_gw_leit_laenge.Name = "textBox_gw_leit_laenge";
            this.textBox_gw_leit_laenge.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_leit_laenge.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_leit_laenge.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_leit_laenge.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_leit_laenge
            // 
            resources.ApplyResources(this.label_gw_leit_laenge, "label_gw_leit_laenge");
            this.label_gw_leit_laenge.Name = "label_gw_leit_laenge";
            // 
            // textBox_gw_rleitung
            // 
            this.textBox_gw_rleitung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_rleitung, "textBox_gw_rleitung");
            this.textBox_gw_rleitung.Name = "textBox_gw_rleitung";
            this.textBox_gw_rleitung.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_rleitung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_rleitung.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_rleitung.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_rleitung
            // 
            resources.ApplyResources(this.label_gw_rleitung, "label_gw_rleitung");
            this.label_gw_rleitung.Name = "label_gw_rleitung";
            // 
            // textBox_gw_r_stecker_konst
            // 
            this.textBox_gw_r_stecker_konst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_r_stecker_konst, "textBox_gw_r_stecker_konst");
            this.textBox_gw_r_stecker_konst.Name = "textBox_gw_r_stecker_konst";
            this.textBox_gw_r_stecker_konst.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_r_stecker_konst.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_r_stecker_konst.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_r_stecker_konst.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_r_stecker_konst
            // 
            resources.ApplyResources(this.label_gw_r_stecker_konst, "label_gw_r_stecker_konst");
            this.label_gw_r_stecker_konst.Name = "label_gw_r_stecker_konst";
            // 
            // textBox_gw_sabsch_zeit
            // 
            this.textBox_gw_sabsch_zeit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_sabsch_zeit, "textBox_gw_sabsch_zeit");
            this.textBox_gw_sabsch_zeit.Name = "textBox_gw_sabsch_zeit";
            this.textBox_gw_sabsch_zeit.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_sabsch_zeit.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_sabsch_zeit.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_sabsch_zeit.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_sabsch_zeit
            // 
            resources.ApplyResources(this.label_gw_sabsch_zeit, "label_gw_sabsch_zeit");
            this.label_gw_sabsch_zeit.Name = "label_gw_sabsch_zeit";
            // 
            // textBox_gw_test_zeit
            // 
            this.textBox_gw_test_zeit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_gw_test_zeit, "textBox_gw_test_zeit");
            this.textBox_gw_test_zeit.Name = "textBox_gw_test_zeit";
            this.textBox_gw_test_zeit.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_gw_test_zeit.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_gw_test_zeit.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            this.textBox_gw_test_zeit.LostFocus += new System.EventHandler(this.textBox_LostFocus);
            // 
            // label_gw_test_zeit
            // 
            resources.ApplyResources(this.label_gw_test_zeit, "label_gw_test_zeit");
            this.label_gw_test_zeit.Name = "label_gw_test_zeit";
            // 
            // checkBox_sondenkalibr
            // 
            resources.ApplyResources(this.checkBox_sondenkalibr, "checkBox_sondenkalibr");
            this.checkBox_sondenkalibr.Name = "checkBox_sondenkalibr";
            this.checkBox_sondenkalibr.TabStop = false;
            // 
            // checkBox_nullkalibr
            // 
            resources.ApplyResources(this.checkBox_nullkalibr, "checkBox_nullkalibr");
            this.checkBox_nullkalibr.Name = "checkBox_nullkalibr";
            this.checkBox_nullkalibr.TabStop = false;
            // 
            // label_fortschrittanzeige
            // 
            resources.ApplyResources(this.label_fortschrittanzeige, "label_fortschrittanzeige");
            this.label_fortschrittanzeige.Name = "label_fortschrittanzeige";
            // 
            // progressBar_kalibr
            // 
            resources.ApplyResources(this.progressBar_kalibr, "progressBar_kalibr");
            this.progressBar_kalibr.Name = "progressBar_kalibr";
            // 
            // button_sonden_kalibr
            // 
            this.button_sonden_kalibr.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_sonden_kalibr, "button_sonden_kalibr");
            this.button_sonden_kalibr.Name = "button_sonden_kalibr";
            this.button_sonden_kalibr.Click += new System.EventHandler(this.button_sonden_kalibr_Click);
            // 
            // button_null_kalibr
            // 
            this.button_null_kalibr.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_null_kalibr, "button_null_kalibr");
            this.button_null_kalibr.Name = "button_null_kalibr";
            this.button_null_kalibr.Click += new System.EventHandler(this.button_null_kalibr_Click);
            // 
            // panelKeySetup
            // 
            this.panelKeySetup.Controls.Add(this.gradientFilledButton_info);
            this.panelKeySetup.Controls.Add(this.gradientFilledButton_del);
            this.panelKeySetup.Controls.Add(this.gradientFilledButton_ok);
            this.panelKeySetup.Controls.Add(this.gradientFilledButton_right);
            this.panelKeySetup.Controls.Add(this.gradientFilledButton_left);
            this.panelKeySetup.Controls.Add(this.gradientFilledButton_eingabe);
            this.panelKeySetup.Controls.Add(this.gradientFilledButton_save);
            this.panelKeySetup.Controls.Add(this.gradientFilledButton_back);
            resources.ApplyResources(this.panelKeySetup, "panelKeySetup");
            this.panelKeySetup.Name = "panelKeySetup";
            // 
            // gradientFilledButton_info
            // 
            this.gradientFilledButton_info.EndColor = System.Drawing.Color.Blue;
            resources.ApplyResources(this.gradientFilledButton_info, "gradientFilledButton_info");
            this.gradientFilledButton_info.Name = "gradientFilledButton_info";
            this.gradientFilledButton_info.StartColor = System.Drawing.Color.FromArgb(192, 192, 255);
            this.gradientFilledButton_info.Click += new System.EventHandler(this.button_info_Click);
            // 
            // gradientFilledButton_del
            // 
            this.gradientFilledButton_del.EndColor = System.Drawing.Color.Red;
            resources.ApplyResources(this.gradientFilledButton_del, "gradientFilledButton_del");
            this.gradientFilledButton_del.Name = "gradientFilledButton_del";
            this.gradientFilledButton_del.StartColor = System.Drawing.Color.FromArgb(255, 192, 192);
            this.gradientFilledButton_del.Click += new System.EventHandler(this.gradientFilledButton_del_Click);
            // 
            // gradientFilledButton_ok
            // 
            this.gradientFilledButton_ok.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_ok, "gradientFilledButton_ok");
            this.gradientFilledButton_ok.Name = "gradientFilledButton_ok";
            this.gradientFilledButton_ok.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_ok.Click += new System.EventHandler(this.button_ok_Click);
            // 
            // gradientFilledButton_right
            // 
            this.gradientFilledButton_right.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_right, "gradientFilledButton_right");
            this.gradientFilledButton_right.Name = "gradientFilledButton_right";
            this.gradientFilledButton_right.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_right.Click += new System.EventHandler(this.button_rihgt_Click);
            // 
            // gradientFilledButton_left
            // 
            this.gradientFilledButton_left.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_left, "gradientFilledButton_left");
            this.gradientFilledButton_left.Name = "gradientFilledButton_left";
            this.gradientFilledButton_left.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_left.Click += new System.EventHandler(this.button_left_Click);
            // 
            // gradientFilledButton_eingabe
            // 
            this.gradientFilledButton_eingabe.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_eingabe, "gradientFilledButton_eingabe");
            this.gradientFilledButton_eingabe.Name = "gradientFilledButton_eingabe";
            this.gradientFilledButton_eingabe.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_eingabe.Click += new System.EventHandler(this.button_eingabe_Click);
            // 
            // gradientFilledButton_save
            // 
            this.gradientFilledButton_save.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_save, "gradientFilledButton_save");
            this.gradientFilledButton_save.Name = "gradientFilledButton_save";
            this.gradientFilledButton_save.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_save.Click += new System.EventHandler(this.button_save_Click);
            // 
            // gradientFilledButton_back
            // 
            this.gradientFilledButton_back.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_back, "gradientFilledButton_back");
            this.gradientFilledButton_back.Name = "gradientFilledButton_back";
            this.gradientFilledButton_back.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_back.Click += new System.EventHandler(this.button_back_Click);
            // 
            // panel_pr_ablauf
            // 
            this.panel_pr_ablauf.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_pr_ablauf.Controls.Add(this.textBox_pr_ablauf);
            this.panel_pr_ablauf.Controls.Add(this.gradientFilledButton_prl_gwerte);
            this.panel_pr_ablauf.Controls.Add(this.label_pr_abl_name);
            this.panel_pr_ablauf.Controls.Add(this.panel_pr_ablauf_dat);
            resources.ApplyResources(this.panel_pr_ablauf, "panel_pr_ablauf");
            this.panel_pr_ablauf.Name = "panel_pr_ablauf";
            // 
            // textBox_pr_ablauf
            // 
            this.textBox_pr_ablauf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_pr_ablauf, "textBox_pr_ablauf");
            this.textBox_pr_ablauf.Name = "textBox_pr_ablauf";
            this.textBox_pr_ablauf.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // gradientFilledButton_prl_gwerte
            // 
            this.gradientFilledButton_prl_gwerte.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_prl_gwerte, "gradientFilledButton_prl_gwerte");
            this.gradientFilledButton_prl_gwerte.Name = "gradientFilledButton_prl_gwerte";
            this.gradientFilledButton_prl_gwerte.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_prl_gwerte.Click += new System.EventHandler(this.gradientFilledButton_prl_gwerte_Click);
            // 
            // label_pr_abl_name
            // 
            resources.ApplyResources(this.label_pr_abl_name, "label_pr_abl_name");
            this.label_pr_abl_name.Name = "label_pr_abl_name";
            // 
            // panel_pr_ablauf_dat
            // 
            resources.ApplyResources(this.panel_pr_ablauf_dat, "panel_pr_ablauf_dat");
            this.panel_pr_ablauf_dat.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_riso_prim_sek);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_riso_sek_pe);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_pabl_ers);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_funkt_zange);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_iabl_zange);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_iabl_ers);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_iabl_dir);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_iber_zange);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_iber_ers);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_iber_dir);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_ipe_zange);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_ipe_ers);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_ipe_dir);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_anschl_test);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_pabl_dir);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_bf);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_cf);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_701_702);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_kabel);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_funkt_diff);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_pelv);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_sk3);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_751);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_sk2);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_sk1);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_iber_diff);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_iabl_diff);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_ipe_diff);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_riso_prim_pe);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_rpe_10);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_rpe_200);
            this.panel_pr_ablauf_dat.Controls.Add(this.checkBox_pr_abl_sichtpr);
            this.panel_pr_ablauf_dat.Name = "panel_pr_ablauf_dat";
            // 
            // checkBox_pr_abl_riso_prim_sek
            // 
            resources.ApplyResources(this.checkBox_pr_abl_riso_prim_sek, "checkBox_pr_abl_riso_prim_sek");
            this.checkBox_pr_abl_riso_prim_sek.Name = "checkBox_pr_abl_riso_prim_sek";
            // 
            // checkBox_pr_abl_riso_sek_pe
            // 
            resources.ApplyResources(this.checkBox_pr_abl_riso_sek_pe, "checkBox_pr_abl_riso_sek_pe");
            this.checkBox_pr_abl_riso_sek_pe.Name = "checkBox_pr_abl_riso_sek_pe";
            // 
            // checkBox_pr_abl_pabl_ers
            // 
            resources.ApplyResources(this.checkBox_pr_abl_pabl_ers, "checkBox_pr_abl_pabl_ers");
            this.checkBox_pr_abl_pabl_ers.Name = "checkBox_pr_abl_pabl_ers";
            this.checkBox_pr_abl_pabl_ers.Click += new System.EventHandler(this.checkBox_pabl_Click);
            // 
            // checkBox_pr_abl_funkt_zange
            // 
            resources.ApplyResources(this.checkBox_pr_abl_funkt_zange, "checkBox_pr_abl_funkt_zange");
            this.checkBox_pr_abl_funkt_zange.Name = "checkBox_pr_abl_funkt_zange";
            this.checkBox_pr_abl_funkt_zange.Click += new System.EventHandler(this.checkBox_funkt_Click);
            // 
            // checkBox_pr_abl_iabl_zange
            // 
            resources.ApplyResources(this.checkBox_pr_abl_iabl_zange, "checkBox_pr_abl_iabl_zange");
            this.checkBox_pr_abl_iabl_zange.Name = "checkBox_pr_abl_iabl_zange";
            this.checkBox_pr_abl_iabl_zange.Click += new System.EventHandler(this.checkBox_iabl_Click);
            // 
            // checkBox_pr_abl_iabl_ers
            // 
            resources.ApplyResources(this.checkBox_pr_abl_iabl_ers, "checkBox_pr_abl_iabl_ers");
            this.checkBox_pr_abl_iabl_ers.Name = "checkBox_pr_abl_iabl_ers";
            this.checkBox_pr_abl_iabl_ers.Click += new System.EventHandler(this.checkBox_iabl_Click);
            // 
            // checkBox_pr_abl_iabl_dir
            // 
            resources.ApplyResources(this.checkBox_pr_abl_iabl_dir, "checkBox_pr_abl_iabl_dir");
            this.checkBox_pr_abl_iabl_dir.Name = "checkBox_pr_abl_iabl_dir";
            this.checkBox_pr_abl_iabl_dir.Click += new System.EventHandler(this.checkBox_iabl_Click);
            // 
            // checkBox_pr_abl_iber_zange
            // 
            resources.ApplyResources(this.checkBox_pr_abl_iber_zange, "checkBox_pr_abl_iber_zange");
            this.checkBox_pr_abl_iber_zange.Name = "checkBox_pr_abl_iber_zange";
            this.checkBox_pr_abl_iber_zange.Click += new System.EventHandler(this.checkBox_iber_Click);
            // 
            // checkBox_pr_abl_iber_ers
            // 
            resources.ApplyResources(this.checkBox_pr_abl_iber_ers, "checkBox_pr_abl_iber_ers");
            this.checkBox_pr_abl_iber_ers.Name = "checkBox_pr_abl_iber_ers";
            this.checkBox_pr_abl_iber_ers.Click += new System.EventHandler(this.checkBox_iber_Click);
            // 
            // checkBox_pr_abl_iber_dir
            // 
            resources.ApplyResources(this.checkBox_pr_abl_iber_dir, "checkBox_pr_abl_iber_dir");
            this.checkBox_pr_abl_iber_dir.Name = "checkBox_pr_abl_iber_dir";
            this.checkBox_pr_abl_iber_dir.Click += new System.EventHandler(this.checkBox_iber_Click);
            // 
            // checkBox_pr_abl_ipe_zange
            // 
            resources.ApplyResources(this.checkBox_pr_abl_ipe_zange, "checkBox_pr_abl_ipe_zange");
            this.checkBox_pr_abl_ipe_zange.Name = "checkBox_pr_abl_ipe_zange";
            this.checkBox_pr_abl_ipe_zange.Click += new System.EventHandler(this.checkBox_ipe_Click);
            // 
            // checkBox_pr_abl_ipe_ers
            // 
            resources.ApplyResources(this.checkBox_pr_abl_ipe_ers, "checkBox_pr_abl_ipe_ers");
            this.checkBox_pr_abl_ipe_ers.Name = "checkBox_pr_abl_ipe_ers";
            this.checkBox_pr_abl_ipe_ers.Click += new System.EventHandler(this.checkBox_ipe_Click);
            // 
            // checkBox_pr_abl_ipe_dir
            // 
            resources.ApplyResources(this.checkBox_pr_abl_ipe_dir, "checkBox_pr_abl_ipe_dir");
            this.checkBox_pr_abl_ipe_dir.Name = "checkBox_pr_abl_ipe_dir";
            this.checkBox_pr_abl_ipe_dir.Click += new System.EventHandler(this.checkBox_ipe_Click);
            // 
            // checkBox_pr_abl_anschl_test
            // 
            resources.ApplyResources(this.checkBox_pr_abl_anschl_test, "checkBox_pr_abl_anschl_test");
            this.checkBox_pr_abl_anschl_test.Name = "checkBox_pr_abl_anschl_test";
            // 
            // checkBox_pr_abl_pabl_dir
            // 
            resources.ApplyResources(this.checkBox_pr_abl_pabl_dir, "checkBox_pr_abl_pabl_dir");
            this.checkBox_pr_abl_pabl_dir.Name = "checkBox_pr_abl_pabl_dir";
            this.checkBox_pr_abl_pabl_dir.Click += new System.EventHandler(this.checkBox_pabl_Click);
            // 
            // checkBox_pr_abl_bf
            // 
            resources.ApplyResources(this.checkBox_pr_abl_bf, "checkBox_pr_abl_bf");
            this.checkBox_pr_abl_bf.Name = "checkBox_pr_abl_bf";
            this.checkBox_pr_abl_bf.Click += new System.EventHandler(this.checkBox_anw_Click);
            // 
            // checkBox_pr_abl_cf
            // 
            resources.ApplyResources(this.checkBox_pr_abl_cf, "checkBox_pr_abl_cf");
            this.checkBox_pr_abl_cf.Name = "checkBox_pr_abl_cf";
            this.checkBox_pr_abl_cf.Click += new System.EventHandler(this.checkBox_anw_Click);
            // 
            // checkBox_pr_abl_701_702
            // 
            resources.ApplyResources(this.checkBox_pr_abl_701_702, "checkBox_pr_abl_701_702");
            this.checkBox_pr_abl_701_702.Name = "checkBox_pr_abl_701_702";
            this.checkBox_pr_abl_701_702.Click += new System.EventHandler(this.checkBox_vde_Click);
            // 
            // checkBox_pr_abl_kabel
            // 
            resources.ApplyResources(this.checkBox_pr_abl_kabel, "checkBox_pr_abl_kabel");
            this.checkBox_pr_abl_kabel.Name = "checkBox_pr_abl_kabel";
            // 
            // checkBox_pr_abl_funkt_diff
            // 
            resources.ApplyResources(this.checkBox_pr_abl_funkt_diff, "checkBox_pr_abl_funkt_diff");
            this.checkBox_pr_abl_funkt_diff.Name = "checkBox_pr_abl_funkt_diff";
            this.checkBox_pr_abl_funkt_diff.Click += new System.EventHandler(this.checkBox_funkt_Click);
            // 
            // checkBox_pr_abl_pelv
            // 
            resources.ApplyResources(this.checkBox_pr_abl_pelv, "checkBox_pr_abl_pelv");
            this.checkBox_pr_abl_pelv.Name = "checkBox_pr_abl_pelv";
            // 
            // checkBox_pr_abl_sk3
            // 
            resources.ApplyResources(this.checkBox_pr_abl_sk3, "checkBox_pr_abl_sk3");
            this.checkBox_pr_abl_sk3.Name = "checkBox_pr_abl_sk3";
            this.checkBox_pr_abl_sk3.Click += new System.EventHandler(this.checkBox_skl_Click);
            // 
            // checkBox_pr_abl_751
            // 
            resources.ApplyResources(this.checkBox_pr_abl_751, "checkBox_pr_abl_751");
            this.checkBox_pr_abl_751.Name = "checkBox_pr_abl_751";
            this.checkBox_pr_abl_751.Click += new System.EventHandler(this.checkBox_vde_Click);
            // 
            // checkBox_pr_abl_sk2
            // 
            resources.ApplyResources(this.checkBox_pr_abl_sk2, "checkBox_pr_abl_sk2");
            this.checkBox_pr_abl_sk2.Name = "checkBox_pr_abl_sk2";
            this.checkBox_pr_abl_sk2.Click += new System.EventHandler(this.checkBox_skl_Click);
            // 
            // checkBox_pr_abl_sk1
            // 
            resources.ApplyResources(this.checkBox_pr_abl_sk1, "checkBox_pr_abl_sk1");
            this.checkBox_pr_abl_sk1.Name = "checkBox_pr_abl_sk1";
            this.checkBox_pr_abl_sk1.Click += new System.EventHandler(this.checkBox_skl_Click);
            // 
            // checkBox_pr_abl_iber_diff
            // 
            resources.ApplyResources(this.checkBox_pr_abl_iber_diff, "checkBox_pr_abl_iber_diff");
            this.checkBox_pr_abl_iber_diff.Name = "checkBox_pr_abl_iber_diff";
            this.checkBox_pr_abl_iber_diff.Click += new System.EventHandler(this.checkBox_iber_Click);
            // 
            // checkBox_pr_abl_iabl_diff
            // 
            resources.ApplyResources(this.checkBox_pr_abl_iabl_diff, "checkBox_pr_abl_iabl_diff");
            this.checkBox_pr_abl_iabl_diff.Name = "checkBox_pr_abl_iabl_diff";
            this.checkBox_pr_abl_iabl_diff.Click += new System.EventHandler(this.checkBox_iabl_Click);
            // 
            // checkBox_pr_abl_ipe_diff
            // 
            resources.ApplyResources(this.checkBox_pr_abl_ipe_diff, "checkBox_pr_abl_ipe_diff");
            this.checkBox_pr_abl_ipe_diff.Name = "checkBox_pr_abl_ipe_diff";
            this.checkBox_pr_abl_ipe_diff.Click += new System.EventHandler(this.checkBox_ipe_Click);
            // 
            // checkBox_pr_abl_riso_prim_pe
            // 
            resources.ApplyResources(this.checkBox_pr_abl_riso_prim_pe, "checkBox_pr_abl_riso_prim_pe");
            this.checkBox_pr_abl_riso_prim_pe.Name = "checkBox_pr_abl_riso_prim_pe";
            // 
            // checkBox_pr_abl_rpe_10
            // 
            resources.ApplyResources(this.checkBox_pr_abl_rpe_10, "checkBox_pr_abl_rpe_10");
            this.checkBox_pr_abl_rpe_10.Name = "checkBox_pr_abl_rpe_10";
            this.checkBox_pr_abl_rpe_10.Click += new System.EventHandler(this.checkBox_rpe_Click);
            // 
            // checkBox_pr_abl_rpe_200
            // 
            resources.ApplyResources(this.checkBox_pr_abl_rpe_200, "checkBox_pr_abl_rpe_200");
            this.checkBox_pr_abl_rpe_200.Name = "checkBox_pr_abl_rpe_200";
            this.checkBox_pr_abl_rpe_200.Click += new System.EventHandler(this.checkBox_rpe_Click);
            // 
            // checkBox_pr_abl_sichtpr
            // 
            resources.ApplyResources(this.checkBox_pr_abl_sichtpr, "checkBox_pr_abl_sichtpr");
            this.checkBox_pr_abl_sichtpr.Name = "checkBox_pr_abl_sichtpr";
            // 
            // panel_setup_auswahl
            // 
            this.panel_setup_auswahl.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_setup_auswahl.Controls.Add(this.button_experten);
            this.panel_setup_auswahl.Controls.Add(this.button_date_time);
            this.panel_setup_auswahl.Controls.Add(this.button_db);
            this.panel_setup_auswahl.Controls.Add(this.button_sys_setup);
            this.panel_setup_auswahl.Controls.Add(this.button_kalibr);
            this.panel_setup_auswahl.Controls.Add(this.button_gr_werte);
            resources.ApplyResources(this.panel_setup_auswahl, "panel_setup_auswahl");
            this.panel_setup_auswahl.Name = "panel_setup_auswahl";
            // 
            // button_experten
            // 
            this.button_experten.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_experten, "button_experten");
            this.button_experten.Name = "button_experten";
            this.button_experten.Click += new System.EventHandler(this.button_experten_Click);
            // 
            // button_date_time
            // 
            this.button_date_time.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_date_time, "button_date_time");
            this.button_date_time.Name = "button_date_time";
            this.button_date_time.Click += new System.EventHandler(this.button_date_time_Click);
            // 
            // button_db
            // 
            this.button_db.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_db, "button_db");
            this.button_db.Name = "button_db";
            this.button_db.Click += new System.EventHandler(this.button_db_Click);
            // 
            // button_sys_setup
            // 
            this.button_sys_setup.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_sys_setup, "button_sys_setup");
            this.button_sys_setup.Name = "button_sys_setup";
            this.button_sys_setup.Click += new System.EventHandler(this.button_sys_einst_Click);
            // 
            // button_kalibr
            // 
            this.button_kalibr.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_kalibr, "button_kalibr");
            this.button_kalibr.Name = "button_kalibr";
            this.button_kalibr.Click += new System.EventHandler(this.button_kalibr_Click);
            // 
            // button_gr_werte
            // 
            this.button_gr_werte.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_gr_werte, "button_gr_werte");
            this.button_gr_werte.Name = "button_gr_werte";
            this.button_gr_werte.Click += new System.EventHandler(this.button_gr_werte_Click);
            // 
            // panel_kalibr
            // 
            this.panel_kalibr.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_kalibr.Controls.Add(this.button_kabel_kalibr);
            this.panel_kalibr.Controls.Add(this.label_fortschrittanzeige);
            this.panel_kalibr.Controls.Add(this.panel_abgl_value);
            this.panel_kalibr.Controls.Add(this.progressBar_kalibr);
            this.panel_kalibr.Controls.Add(this.button_null_kalibr);
            this.panel_kalibr.Controls.Add(this.button_sonden_kalibr);
            resources.ApplyResources(this.panel_kalibr, "panel_kalibr");
            this.panel_kalibr.Name = "panel_kalibr";
            // 
            // button_kabel_kalibr
            // 
            this.button_kabel_kalibr.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_kabel_kalibr, "button_kabel_kalibr");
            this.button_kabel_kalibr.Name = "button_kabel_kalibr";
            this.button_kabel_kalibr.Click += new System.EventHandler(this.button_kabel_kalibr_Click);
            // 
            // panel_abgl_value
            // 
            this.panel_abgl_value.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_abgl_value.Controls.Add(this.checkBox_kabelkalibr);
            this.panel_abgl_value.Controls.Add(this.checkBox_nullkalibr);
            this.panel_abgl_value.Controls.Add(this.checkBox_sondenkalibr);
            resources.ApplyResources(this.panel_abgl_value, "panel_abgl_value");
            this.panel_abgl_value.Name = "panel_abgl_value";
            // 
            // checkBox_kabelkalibr
            // 
            resources.ApplyResources(this.checkBox_kabelkalibr, "checkBox_kabelkalibr");
            this.checkBox_kabelkalibr.Name = "checkBox_kabelkalibr";
            this.checkBox_kabelkalibr.TabStop = false;
            // 
            // panel_sys_daten
            // 
            resources.ApplyResources(this.panel_sys_daten, "panel_sys_daten");
            this.panel_sys_daten.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_sys_daten.Controls.Add(this.textBox_sys_ger_snr);
            this.panel_sys_daten.Controls.Add(this.label_sys_ger_snr);
            this.panel_sys_daten.Controls.Add(this.textBox_sys_ger_vers);
            this.panel_sys_daten.Controls.Add(this.label_sys_ger_vers);
            this.panel_sys_daten.Controls.Add(this.panel_sys_einstellungen);
            this.panel_sys_daten.Controls.Add(this.label_gw_test_zeit);
            this.panel_sys_daten.Controls.Add(this.textBox_gw_r_stecker_konst);
            this.panel_sys_daten.Controls.Add(this.textBox_gw_test_zeit);
            this.panel_sys_daten.Controls.Add(this.label_gw_r_stecker_konst);
            this.panel_sys_daten.Controls.Add(this.label_gw_sabsch_zeit);
            this.panel_sys_daten.Controls.Add(this.textBox_gw_sabsch_zeit);
            this.panel_sys_daten.Name = "panel_sys_daten";
            // 
            // textBox_sys_ger_snr
            // 
            this.textBox_sys_ger_snr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_sys_ger_snr, "textBox_sys_ger_snr");
            this.textBox_sys_ger_snr.Name = "textBox_sys_ger_snr";
            this.textBox_sys_ger_snr.ReadOnly = true;
            this.textBox_sys_ger_snr.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // label_sys_ger_snr
            // 
            resources.ApplyResources(this.label_sys_ger_snr, "label_sys_ger_snr");
            this.label_sys_ger_snr.Name = "label_sys_ger_snr";
            // 
            // textBox_sys_ger_vers
            // 
            this.textBox_sys_ger_vers.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_sys_ger_vers, "textBox_sys_ger_vers");
            this.textBox_sys_ger_vers.Name = "textBox_sys_ger_vers";
            this.textBox_sys_ger_vers.ReadOnly = true;
            // 
            // label_sys_ger_vers
            // 
            resources.ApplyResources(this.label_sys_ger_vers, "label_sys_ger_vers");
            this.label_sys_ger_vers.Name = "label_sys_ger_vers";
            // 
            // panel_sys_einstellungen
            // 
            this.panel_sys_einstellungen.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_sys_einstellungen.Controls.Add(this.checkBox_db_backup);
            this.panel_sys_einstellungen.Controls.Add(this.checkBox_wiederholung);
            this.panel_sys_einstellungen.Controls.Add(this.checkBox_kunden_pr_ablauf);
            this.panel_sys_einstellungen.Controls.Add(this.checkBox_stand_pr_ablauf);
            this.panel_sys_einstellungen.Controls.Add(this.label_RS232);
            this.panel_sys_einstellungen.Controls.Add(this.radioButton_drucker);
            this.panel_sys_einstellungen.Controls.Add(this.checkBox_short_test);
            this.panel_sys_einstellungen.Controls.Add(this.checkBox_hupe);
            this.panel_sys_einstellungen.Controls.Add(this.checkBox_netz_umpol);
            this.panel_sys_einstellungen.Controls.Add(this.radioButton_pc);
            this.panel_sys_einstellungen.Controls.Add(this.radioButton_rifd);
            this.panel_sys_einstellungen.Controls.Add(this.radioButton_barcode);
            resources.ApplyResources(this.panel_sys_einstellungen, "panel_sys_einstellungen");
            this.panel_sys_einstellungen.Name = "panel_sys_einstellungen";
            // 
            // checkBox_db_backup
            // 
            this.checkBox_db_backup.Checked = true;
            this.checkBox_db_backup.CheckState = System.Windows.Forms.CheckState.Checked;
            resources.ApplyResources(this.checkBox_db_backup, "checkBox_db_backup");
            this.checkBox_db_backup.Name = "checkBox_db_backup";
            // 
            // checkBox_wiederholung
            // 
            this.checkBox_wiederholung.Checked = true;
            this.checkBox_wiederholung.CheckState = System.Windows.Forms.CheckState.Checked;
            resources.ApplyResources(this.checkBox_wiederholung, "checkBox_wiederholung");
            this.checkBox_wiederholung.Name = "checkBox_wiederholung";
            // 
            // checkBox_kunden_pr_ablauf
            // 
            this.checkBox_kunden_pr_ablauf.Checked = true;
            this.checkBox_kunden_pr_ablauf.CheckState = System.Windows.Forms.CheckState.Checked;
            resources.ApplyResources(this.checkBox_kunden_pr_ablauf, "checkBox_kunden_pr_ablauf");
            this.checkBox_kunden_pr_ablauf.Name = "checkBox_kunden_pr_ablauf";
            // 
            // checkBox_stand_pr_ablauf
            // 
            this.checkBox_stand_pr_ablauf.Checked = true;
            this.checkBox_stand_pr_ablauf.CheckState = System.Windows.Forms.CheckState.Checked;
            resources.ApplyResources(this.checkBox_stand_pr_ablauf, "checkBox_stand_pr_ablauf");
            this.checkBox_stand_pr_ablauf.Name = "checkBox_stand_pr_ablauf";
            // 
            // label_RS232
            // 
            resources.ApplyResources(this.label_RS232, "label_RS232");
            this.label_RS232.Name = "label_RS232";
            // 
            // radioButton_drucker
            // 
            resources.ApplyResources(this.radioButton_drucker, "radioButton_drucker");
            this.radioButton_drucker.Name = "radioButton_drucker";
            this.radioButton_drucker.TabStop = false;
            // 
            // checkBox_short_test
            // 
            this.checkBox_short_test.Checked = true;
            this.checkBox_short_test.CheckState = System.Windows.Forms.CheckState.Checked;
            resources.ApplyResources(this.checkBox_short_test, "checkBox_short_test");
            this.checkBox_short_test.Name = "checkBox_short_test";
            // 
            // checkBox_hupe
            // 
            this.checkBox_hupe.Checked = true;
            this.checkBox_hupe.CheckState = System.Windows.Forms.CheckState.Checked;
            resources.ApplyResources(this.checkBox_hupe, "checkBox_hupe");
            this.checkBox_hupe.Name = "checkBox_hupe";
            // 
            // checkBox_netz_umpol
            // 
            this.checkBox_netz_umpol.Checked = true;
            this.checkBox_netz_umpol.CheckState = System.Windows.Forms.CheckState.Checked;
            resources.ApplyResources(this.checkBox_netz_umpol, "checkBox_netz_umpol");
            this.checkBox_netz_umpol.Name = "checkBox_netz_umpol";
            // 
            // radioButton_pc
            // 
            resources.ApplyResources(this.radioButton_pc, "radioButton_pc");
            this.radioButton_pc.Name = "radioButton_pc";
            this.radioButton_pc.TabStop = false;
            // 
            // radioButton_rifd
            // 
            resources.ApplyResources(this.radioButton_rifd, "radioButton_rifd");
            this.radioButton_rifd.Name = "radioButton_rifd";
            this.radioButton_rifd.TabStop = false;
            // 
            // radioButton_barcode
            // 
            this.radioButton_barcode.Checked = true;
            resources.ApplyResources(this.radioButton_barcode, "radioButton_barcode");
            this.radioButton_barcode.Name = "radioButton_barcode";
            // 
            // panel_kunde
            // 
            resources.ApplyResources(this.panel_kunde, "panel_kunde");
            this.panel_kunde.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_kunde.Controls.Add(this.label_anspr_rufnummer);
            this.panel_kunde.Controls.Add(this.textBox_anspr_rufnummer);
            this.panel_kunde.Controls.Add(this.textBox_kunde_bemerkung);
            this.panel_kunde.Controls.Add(this.label_abteilung);
            this.panel_kunde.Controls.Add(this.label_kunde_bemerkung);
            this.panel_kunde.Controls.Add(this.textBox_abteilung);
            this.panel_kunde.Controls.Add(this.label_anspr_partner);
            this.panel_kunde.Controls.Add(this.textBox_anspr_partner);
            this.panel_kunde.Controls.Add(this.label_kunden_email);
            this.panel_kunde.Controls.Add(this.textBox_kunden_email);
            this.panel_kunde.Controls.Add(this.label_kunden_fax);
            this.panel_kunde.Controls.Add(this.textBox_kunden_fax);
            this.panel_kunde.Controls.Add(this.label_anspr_email);
            this.panel_kunde.Controls.Add(this.textBox_anspr_email);
            this.panel_kunde.Controls.Add(this.label_kunde_plz);
            this.panel_kunde.Controls.Add(this.textBox_kunde_plz);
            this.panel_kunde.Controls.Add(this.label_kunde_rufnummer);
            this.panel_kunde.Controls.Add(this.textBox_kunde_rufnummer);
            this.panel_kunde.Controls.Add(this.label_kunde_strasse);
            this.panel_kunde.Controls.Add(this.textBox_kunde_adresse);
            this.panel_kunde.Controls.Add(this.label_kunde_wohnort);
            this.panel_kunde.Controls.Add(this.label_kunde_name);
            this.panel_kunde.Controls.Add(this.textBox_kunde_wohnort);
            this.panel_kunde.Controls.Add(this.textBox_kunde_name);
            this.panel_kunde.Name = "panel_kunde";
            // 
            // label_anspr_rufnummer
            // 
            resources.ApplyResources(this.label_anspr_rufnummer, "label_anspr_rufnummer");
            this.label_anspr_rufnummer.Name = "label_anspr_rufnummer";
            // 
            // textBox_anspr_rufnummer
            // 
            this.textBox_anspr_rufnummer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_anspr_rufnummer, "textBox_anspr_rufnummer");
            this.textBox_anspr_rufnummer.Name = "textBox_anspr_rufnummer";
            this.textBox_anspr_rufnummer.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_anspr_rufnummer.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // textBox_kunde_bemerkung
            // 
            this.textBox_kunde_bemerkung.AcceptsReturn = true;
            this.textBox_kunde_bemerkung.AcceptsTab = true;
            this.textBox_kunde_bemerkung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_kunde_bemerkung, "textBox_kunde_bemerkung");
            this.textBox_kunde_bemerkung.Name = "textBox_kunde_bemerkung";
            this.textBox_kunde_bemerkung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // label_abteilung
            // 
            resources.ApplyResources(this.label_abteilung, "label_abteilung");
            this.label_abteilung.Name = "label_abteilung";
            // 
            // label_kunde_bemerkung
            // 
            resources.ApplyResources(this.label_kunde_bemerkung, "label_kunde_bemerkung");
            this.label_kunde_bemerkung.Name = "label_kunde_bemerkung";
            // 
            // textBox_abteilung
            // 
            this.textBox_abteilung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_abteilung, "textBox_abteilung");
            this.textBox_abteilung.Name = "textBox_abteilung";
            this.textBox_abteilung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_abteilung.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_anspr_partner
            // 
            resources.ApplyResources(this.label_anspr_partner, "label_anspr_partner");
            this.label_anspr_partner.Name = "label_anspr_partner";
            // 
            // textBox_anspr_partner
            // 
            this.textBox_anspr_partner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_anspr_partner, "textBox_anspr_partner");
            this.textBox_anspr_partner.Name = "textBox_anspr_partner";
            this.textBox_anspr_partner.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_anspr_partner.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_kunden_email
            // 
            resources.ApplyResources(this.label_kunden_email, "label_kunden_email");
            this.label_kunden_email.Name = "label_kunden_email";
            // 
            // textBox_kunden_email
            // 
            this.textBox_kunden_email.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_kunden_email, "textBox_kunden_email");
            this.textBox_kunden_email.Name = "textBox_kunden_email";
            this.textBox_kunden_email.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_kunden_email.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_kunden_fax
            // 
            resources.ApplyResources(this.label_kunden_fax, "label_kunden_fax");
            this.label_kunden_fax.Name = "label_kunden_fax";
            // 
            // textBox_kunden_fax
            // 
            this.textBox_kunden_fax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_kunden_fax, "textBox_kunden_fax");
            this.textBox_kunden_fax.Name = "textBox_kunden_fax";
            this.textBox_kunden_fax.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_kunden_fax.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_anspr_email
            // 
            resources.ApplyResources(this.label_anspr_email, "label_anspr_email");
            this.label_anspr_email.Name = "label_anspr_email";
            // 
            // textBox_anspr_email
            // 
            this.textBox_anspr_email.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_anspr_email, "textBox_anspr_email");
            this.textBox_anspr_email.Name = "textBox_anspr_email";
            this.textBox_anspr_email.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_anspr_email.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_kunde_plz
            // 
            resources.ApplyResources(this.label_kunde_plz, "label_kunde_plz");
            this.label_kunde_plz.Name = "label_kunde_plz";
            // 
            // textBox_kunde_plz
            // 
            this.textBox_kunde_plz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_kunde_plz, "textBox_kunde_plz");
            this.textBox_kunde_plz.Name = "textBox_kunde_plz";
            this.textBox_kunde_plz.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_kunde_plz.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_kunde_rufnummer
            // 
            resources.ApplyResources(this.label_kunde_rufnummer, "label_kunde_rufnummer");
            this.label_kunde_rufnummer.Name = "label_kunde_rufnummer";
            // 
            // textBox_kunde_rufnummer
            // 
            this.textBox_kunde_rufnummer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_kunde_rufnummer, "textBox_kunde_rufnummer");
            this.textBox_kunde_rufnummer.Name = "textBox_kunde_rufnummer";
            this.textBox_kunde_rufnummer.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_kunde_rufnummer.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_kunde_strasse
            // 
            resources.ApplyResources(this.label_kunde_strasse, "label_kunde_strasse");
            this.label_kunde_strasse.Name = "label_kunde_strasse";
            // 
            // textBox_kunde_adresse
            // 
            this.textBox_kunde_adresse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_kunde_adresse, "textBox_kunde_adresse");
            this.textBox_kunde_adresse.Name = "textBox_kunde_adresse";
            this.textBox_kunde_adresse.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_kunde_adresse.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_kunde_wohnort
            // 
            resources.ApplyResources(this.label_kunde_wohnort, "label_kunde_wohnort");
            this.label_kunde_wohnort.Name = "label_kunde_wohnort";
            // 
            // label_kunde_name
            // 
            resources.ApplyResources(this.label_kunde_name, "label_kunde_name");
            this.label_kunde_name.Name = "label_kunde_name";
            // 
            // textBox_kunde_wohnort
            // 
            this.textBox_kunde_wohnort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_kunde_wohnort, "textBox_kunde_wohnort");
            this.textBox_kunde_wohnort.Name = "textBox_kunde_wohnort";
            this.textBox_kunde_wohnort.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_kunde_wohnort.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // textBox_kunde_name
            // 
            this.textBox_kunde_name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_kunde_name, "textBox_kunde_name");
            this.textBox_kunde_name.Name = "textBox_kunde_name";
            this.textBox_kunde_name.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_kunde_name.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // panel_datenbank
            // 
            this.panel_datenbank.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_datenbank.Controls.Add(this.label_db_name);
            this.panel_datenbank.Controls.Add(this.textBox_db_name);
            resources.ApplyResources(this.panel_datenbank, "panel_datenbank");
            this.panel_datenbank.Name = "panel_datenbank";
            // 
            // label_db_name
            // 
            resources.ApplyResources(this.label_db_name, "label_db_name");
            this.label_db_name.Name = "label_db_name";
            // 
            // textBox_db_name
            // 
            this.textBox_db_name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_db_name, "textBox_db_name");
            this.textBox_db_name.Name = "textBox_db_name";
            this.textBox_db_name.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_db_name.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // panel_system_setup1
            // 
            this.panel_system_setup1.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_system_setup1.Controls.Add(this.button_drucker_einst);
            this.panel_system_setup1.Controls.Add(this.button_pc_einst);
            this.panel_system_setup1.Controls.Add(this.button_rfid_einst);
            this.panel_system_setup1.Controls.Add(this.button_passwort);
            this.panel_system_setup1.Controls.Add(this.button_sprache);
            this.panel_system_setup1.Controls.Add(this.button_default);
            this.panel_system_setup1.Controls.Add(this.button_scaner_einst);
            this.panel_system_setup1.Controls.Add(this.button_sys_daten);
            resources.ApplyResources(this.panel_system_setup1, "panel_system_setup1");
            this.panel_system_setup1.Name = "panel_system_setup1";
            // 
            // button_drucker_einst
            // 
            this.button_drucker_einst.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_drucker_einst, "button_drucker_einst");
            this.button_drucker_einst.Name = "button_drucker_einst";
            this.button_drucker_einst.Click += new System.EventHandler(this.button_drucker_einst_Click);
            // 
            // button_pc_einst
            // 
            this.button_pc_einst.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_pc_einst, "button_pc_einst");
            this.button_pc_einst.Name = "button_pc_einst";
            this.button_pc_einst.Click += new System.EventHandler(this.button_pc_einst_Click);
            // 
            // button_rfid_einst
            // 
            this.button_rfid_einst.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_rfid_einst, "button_rfid_einst");
            this.button_rfid_einst.Name = "button_rfid_einst";
            this.button_rfid_einst.Click += new System.EventHandler(this.button_rfid_einst_Click);
            // 
            // button_passwort
            // 
            this.button_passwort.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_passwort, "button_passwort");
            this.button_passwort.Name = "button_passwort";
            this.button_passwort.Click += new System.EventHandler(this.button_passwort_Click);
            // 
            // button_sprache
            // 
            this.button_sprache.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_sprache, "button_sprache");
            this.button_sprache.Name = "button_sprache";
            this.button_sprache.Click += new System.EventHandler(this.button_sprache_Click);
            // 
            // button_default
            // 
            this.button_default.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_default, "button_default");
            this.button_default.Name = "button_default";
            this.button_default.Click += new System.EventHandler(this.button_default_Click);
            // 
            // button_scaner_einst
            // 
            this.button_scaner_einst.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_scaner_einst, "button_scaner_einst");
            this.button_scaner_einst.Name = "button_scaner_einst";
            this.button_scaner_einst.Click += new System.EventHandler(this.button_scaner_einst_Click);
            // 
            // button_sys_daten
            // 
            this.button_sys_daten.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_sys_daten, "button_sys_daten");
            this.button_sys_daten.Name = "button_sys_daten";
            this.button_sys_daten.Click += new System.EventHandler(this.button_sys_dat_Click);
            // 
            // panel_db_setup
            // 
            this.panel_db_setup.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_db_setup.Controls.Add(this.label_abteil);
            this.panel_db_setup.Controls.Add(this.comboBox_abteilung);
            this.panel_db_setup.Controls.Add(this.checkBox_alle_anzeigen);
            this.panel_db_setup.Controls.Add(this.label_pruef_datum);
            this.panel_db_setup.Controls.Add(this.comboBox_pruef_datum);
            this.panel_db_setup.Controls.Add(this.dateTimePicker_datum_messwert);
            this.panel_db_setup.Controls.Add(this.label_datum_messwert);
            this.panel_db_setup.Controls.Add(this.button_messwert_anzeige);
            this.panel_db_setup.Controls.Add(this.textBox_anz_pruefl);
            this.panel_db_setup.Controls.Add(this.label_anz_pruefl);
            this.panel_db_setup.Controls.Add(this.button_new_kunde);
            this.panel_db_setup.Controls.Add(this.button_new_datenbank);
            this.panel_db_setup.Controls.Add(this.button_new_geraet);
            this.panel_db_setup.Controls.Add(this.label_kunde);
            this.panel_db_setup.Controls.Add(this.comboBox_kunde);
            this.panel_db_setup.Controls.Add(this.label_datenbank);
            this.panel_db_setup.Controls.Add(this.comboBox_datenbank);
            this.panel_db_setup.Controls.Add(this.label_ident_nr);
            this.panel_db_setup.Controls.Add(this.comboBox_ident_nr);
            resources.ApplyResources(this.panel_db_setup, "panel_db_setup");
            this.panel_db_setup.Name = "panel_db_setup";
            // 
            // label_abteil
            // 
            resources.ApplyResources(this.label_abteil, "label_abteil");
            this.label_abteil.Name = "label_abteil";
            // 
            // comboBox_abteilung
            // 
            resources.ApplyResources(this.comboBox_abteilung, "comboBox_abteilung");
            this.comboBox_abteilung.Name = "comboBox_abteilung";
            this.comboBox_abteilung.SelectedIndexChanged += new System.EventHandler(this.comboBox_abteilung_SelectedIndexChanged);
            this.comboBox_abteilung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // checkBox_alle_anzeigen
            // 
            this.checkBox_alle_anzeigen.Checked = true;
            this.checkBox_alle_anzeigen.CheckState = System.Windows.Forms.CheckState.Checked;
            resources.ApplyResources(this.checkBox_alle_anzeigen, "checkBox_alle_anzeigen");
            this.checkBox_alle_anzeigen.Name = "checkBox_alle_anzeigen";
            this.checkBox_alle_anzeigen.CheckStateChanged += new System.EventHandler(this.checkBox_alle_anzeigen_CheckStateChanged);
            // 
            // label_pruef_datum
            // 
            resources.ApplyResources(this.label_pruef_datum, "label_pruef_datum");
            this.label_pruef_datum.Name = "label_pruef_datum";
            // 
            // comboBox_pruef_datum
            // 
            resources.ApplyResources(this.comboBox_pruef_datum, "comboBox_pruef_datum");
            this.comboBox_pruef_datum.Name = "comboBox_pruef_datum";
            this.comboBox_pruef_datum.LostFocus += new System.EventHandler(this.comboBox_pruef_datum_LostFocus);
            this.comboBox_pruef_datum.SelectedIndexChanged += new System.EventHandler(this.comboBox_pruef_datum_SelectedIndexChanged);
            this.comboBox_pruef_datum.GotFocus += new System.EventHandler(this.comboBox_pruef_datum_GotFocus);
            // 
            // dateTimePicker_datum_messwert
            // 
            resources.ApplyResources(this.dateTimePicker_datum_messwert, "dateTimePicker_datum_messwert");
            this.dateTimePicker_datum_messwert.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker_datum_messwert.Name = "dateTimePicker_datum_messwert";
            this.dateTimePicker_datum_messwert.GotFocus += new System.EventHandler(this.dateTimePicker_datum_messwert_GotFocus);
            // 
            // label_datum_messwert
            // 
            resources.ApplyResources(this.label_datum_messwert, "label_datum_messwert");
            this.label_datum_messwert.Name = "label_datum_messwert";
            // 
            // button_messwert_anzeige
            // 
            this.button_messwert_anzeige.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_messwert_anzeige, "button_messwert_anzeige");
            this.button_messwert_anzeige.Name = "button_messwert_anzeige";
            this.button_messwert_anzeige.Click += new System.EventHandler(this.button_messwerte_Click);
            // 
            // textBox_anz_pruefl
            // 
            this.textBox_anz_pruefl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_anz_pruefl, "textBox_anz_pruefl");
            this.textBox_anz_pruefl.Name = "textBox_anz_pruefl";
            this.textBox_anz_pruefl.ReadOnly = true;
            // 
            // label_anz_pruefl
            // 
            resources.ApplyResources(this.label_anz_pruefl, "label_anz_pruefl");
            this.label_anz_pruefl.Name = "label_anz_pruefl";
            // 
            // button_new_kunde
            // 
            this.button_new_kunde.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_new_kunde, "button_new_kunde");
            this.button_new_kunde.Name = "button_new_kunde";
            this.button_new_kunde.Click += new System.EventHandler(this.button_new_kunde_Click);
            // 
            // button_new_datenbank
            // 
            this.button_new_datenbank.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_new_datenbank, "button_new_datenbank");
            this.button_new_datenbank.Name = "button_new_datenbank";
            this.button_new_datenbank.Click += new System.EventHandler(this.button_new_datenbank_Click);
            // 
            // button_new_geraet
            // 
            this.button_new_geraet.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_new_geraet, "button_new_geraet");
            this.button_new_geraet.Name = "button_new_geraet";
            this.button_new_geraet.Click += new System.EventHandler(this.button_new_geraet_Click);
            // 
            // label_kunde
            // 
            resources.ApplyResources(this.label_kunde, "label_kunde");
            this.label_kunde.Name = "label_kunde";
            // 
            // comboBox_kunde
            // 
            resources.ApplyResources(this.comboBox_kunde, "comboBox_kunde");
            this.comboBox_kunde.Name = "comboBox_kunde";
            this.comboBox_kunde.SelectedIndexChanged += new System.EventHandler(this.comboBox_Kunde_SelectedIndexChanged);
            this.comboBox_kunde.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // label_datenbank
            // 
            resources.ApplyResources(this.label_datenbank, "label_datenbank");
            this.label_datenbank.Name = "label_datenbank";
            // 
            // comboBox_datenbank
            // 
            resources.ApplyResources(this.comboBox_datenbank, "comboBox_datenbank");
            this.comboBox_datenbank.Name = "comboBox_datenbank";
            this.comboBox_datenbank.SelectedIndexChanged += new System.EventHandler(this.comboBox_datenbank_SelectedIndexChanged);
            this.comboBox_datenbank.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // label_ident_nr
            // 
            resources.ApplyResources(this.label_ident_nr, "label_ident_nr");
            this.label_ident_nr.Name = "label_ident_nr";
            // 
            // comboBox_ident_nr
            // 
            resources.ApplyResources(this.comboBox_ident_nr, "comboBox_ident_nr");
            this.comboBox_ident_nr.Name = "comboBox_ident_nr";
            this.comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
            this.comboBox_ident_nr.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.comboBox_ident_nr_KeyPress);
            this.comboBox_ident_nr.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.comboBox_ident_nr.KeyDown += new System.Windows.Forms.KeyEventHandler(this.comboBoxKeyDown);
            // 
            // panel_ger
            // 
            resources.ApplyResources(this.panel_ger, "panel_ger");
            this.panel_ger.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_ger.Controls.Add(this.comboBox_ger_abteilung);
            this.panel_ger.Controls.Add(this.comboBox_ger_hersteller);
            this.panel_ger.Controls.Add(this.comboBox_ger_bezeichnung);
            this.panel_ger.Controls.Add(this.label_ger_u_ausg);
            this.panel_ger.Controls.Add(this.textBox_ger_u_ausg);
            this.panel_ger.Controls.Add(this.label_ger_leit_quersch);
            this.panel_ger.Controls.Add(this.textBox_ger_leit_quersch);
            this.panel_ger.Controls.Add(this.label_ger_anz_leiter);
            this.panel_ger.Controls.Add(this.textBox_ger_anz_leiter);
            this.panel_ger.Controls.Add(this.label_ger_leit_laenge);
            this.panel_ger.Controls.Add(this.textBox_ger_leit_laenge);
            this.panel_ger.Controls.Add(this.label_ger_hersteller);
            this.panel_ger.Controls.Add(this.textBox_ger_hersteller);
            this.panel_ger.Controls.Add(this.label_ger_serien_nr);
            this.panel_ger.Controls.Add(this.textBox_ger_serien_nr);
            this.panel_ger.Controls.Add(this.gradientFilledButton_zusatz_pruefung);
            this.panel_ger.Controls.Add(this.textBox_ger_next_pruefung);
            this.panel_ger.Controls.Add(this.label_ger_pnenn);
            this.panel_ger.Controls.Add(this.textBox_ger_pnenn);
            this.panel_ger.Controls.Add(this.label_ger_next_pruefung);
            this.panel_ger.Controls.Add(this.label_ger_pruefintervall);
            this.panel_ger.Controls.Add(this.textBox_ger_pruefintervall);
            this.panel_ger.Controls.Add(this.label_ger_datum);
            this.panel_ger.Controls.Add(this.dateTimePicker_ger);
            this.panel_ger.Controls.Add(this.label_ger_pr_ablauf);
            this.panel_ger.Controls.Add(this.comboBox_ger_pr_ablauf);
            this.panel_ger.Controls.Add(this.label_ger_bemerkung);
            this.panel_ger.Controls.Add(this.textBox_ger_bemerkung);
            this.panel_ger.Controls.Add(this.label_ger_bezeichnung);
            this.panel_ger.Controls.Add(this.textBox_ger_bezeichnung);
            this.panel_ger.Controls.Add(this.label_ger_abteilung);
            this.panel_ger.Controls.Add(this.label_ger_ident_nr);
            this.panel_ger.Controls.Add(this.textBox_ger_abteilung);
            this.panel_ger.Controls.Add(this.textBox_ger_ident_nr);
            this.panel_ger.Name = "panel_ger";
            // 
            // comboBox_ger_abteilung
            // 
            this.comboBox_ger_abteilung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
            resources.ApplyResources(this.comboBox_ger_abteilung, "comboBox_ger_abteilung");
            this.comboBox_ger_abteilung.Name = "comboBox_ger_abteilung";
            this.comboBox_ger_abteilung.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.comboBoxDropDownKeyPress);
            this.comboBox_ger_abteilung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // comboBox_ger_hersteller
            // 
            this.comboBox_ger_hersteller.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
            resources.ApplyResources(this.comboBox_ger_hersteller, "comboBox_ger_hersteller");
            this.comboBox_ger_hersteller.Name = "comboBox_ger_hersteller";
            this.comboBox_ger_hersteller.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.comboBoxDropDownKeyPress);
            this.comboBox_ger_hersteller.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // comboBox_ger_bezeichnung
            // 
            this.comboBox_ger_bezeichnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
            resources.ApplyResources(this.comboBox_ger_bezeichnung, "comboBox_ger_bezeichnung");
            this.comboBox_ger_bezeichnung.Name = "comboBox_ger_bezeichnung";
            this.comboBox_ger_bezeichnung.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.comboBoxDropDownKeyPress);
            this.comboBox_ger_bezeichnung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // label_ger_u_ausg
            // 
            resources.ApplyResources(this.label_ger_u_ausg, "label_ger_u_ausg");
            this.label_ger_u_ausg.Name = "label_ger_u_ausg";
            // 
            // textBox_ger_u_ausg
            // 
            this.textBox_ger_u_ausg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_u_ausg, "textBox_ger_u_ausg");
            this.textBox_ger_u_ausg.Name = "textBox_ger_u_ausg";
            this.textBox_ger_u_ausg.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_ger_u_ausg.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_ger_u_ausg.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            // 
            // label_ger_leit_quersch
            // 
            resources.ApplyResources(this.label_ger_leit_quersch, "label_ger_leit_quersch");
            this.label_ger_leit_quersch.Name = "label_ger_leit_quersch";
            // 
            // textBox_ger_leit_quersch
            // 
            this.textBox_ger_leit_quersch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_leit_quersch, "textBox_ger_leit_quersch");
            this.textBox_ger_leit_quersch.Name = "textBox_ger_leit_quersch";
            this.textBox_ger_leit_quersch.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_ger_leit_quersch.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_ger_leit_quersch.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            // 
            // label_ger_anz_leiter
            // 
            resources.ApplyResources(this.label_ger_anz_leiter, "label_ger_anz_leiter");
            this.label_ger_anz_leiter.Name = "label_ger_anz_leiter";
            // 
            // textBox_ger_anz_leiter
            // 
            this.textBox_ger_anz_leiter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_anz_leiter, "textBox_ger_anz_leiter");
            this.textBox_ger_anz_leiter.Name = "textBox_ger_anz_leiter";
            this.textBox_ger_anz_leiter.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_ger_anz_leiter.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_ger_anz_leiter.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            // 
            // label_ger_leit_laenge
            // 
            resources.ApplyResources(this.label_ger_leit_laenge, "label_ger_leit_laenge");
            this.label_ger_leit_laenge.Name = "label_ger_leit_laenge";
            // 
            // textBox_ger_leit_laenge
            // 
            this.textBox_ger_leit_laenge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_leit_laenge, "textBox_ger_leit_laenge");
            this.textBox_ger_leit_laenge.Name = "textBox_ger_leit_laenge";
            this.textBox_ger_leit_laenge.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_ger_leit_laenge.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_ger_leit_laenge.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            // 
            // label_ger_hersteller
            // 
            resources.ApplyResources(this.label_ger_hersteller, "label_ger_hersteller");
            this.label_ger_hersteller.Name = "label_ger_hersteller";
            // 
            // textBox_ger_hersteller
            // 
            this.textBox_ger_hersteller.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_hersteller, "textBox_ger_hersteller");
            this.textBox_ger_hersteller.Name = "textBox_ger_hersteller";
            this.textBox_ger_hersteller.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // label_ger_serien_nr
            // 
            resources.ApplyResources(this.label_ger_serien_nr, "label_ger_serien_nr");
            this.label_ger_serien_nr.Name = "label_ger_serien_nr";
            // 
            // textBox_ger_serien_nr
            // 
            this.textBox_ger_serien_nr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_serien_nr, "textBox_ger_serien_nr");
            this.textBox_ger_serien_nr.Name = "textBox_ger_serien_nr";
            this.textBox_ger_serien_nr.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_ger_serien_nr.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // gradientFilledButton_zusatz_pruefung
            // 
            resources.ApplyResources(this.gradientFilledButton_zusatz_pruefung, "gradientFilledButton_zusatz_pruefung");
            this.gradientFilledButton_zusatz_pruefung.EndColor = System.Drawing.Color.Green;
            this.gradientFilledButton_zusatz_pruefung.Name = "gradientFilledButton_zusatz_pruefung";
            this.gradientFilledButton_zusatz_pruefung.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_zusatz_pruefung.Click += new System.EventHandler(this.gradientFilledButton_zusatz_pruefung_Click);
            // 
            // textBox_ger_next_pruefung
            // 
            this.textBox_ger_next_pruefung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_next_pruefung, "textBox_ger_next_pruefung");
            this.textBox_ger_next_pruefung.Name = "textBox_ger_next_pruefung";
            this.textBox_ger_next_pruefung.ReadOnly = true;
            // 
            // label_ger_pnenn
            // 
            resources.ApplyResources(this.label_ger_pnenn, "label_ger_pnenn");
            this.label_ger_pnenn.Name = "label_ger_pnenn";
            // 
            // textBox_ger_pnenn
            // 
            this.textBox_ger_pnenn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_pnenn, "textBox_ger_pnenn");
            this.textBox_ger_pnenn.Name = "textBox_ger_pnenn";
            this.textBox_ger_pnenn.TextChanged += new System.EventHandler(this.textBox_TextChanged);
            this.textBox_ger_pnenn.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_ger_pnenn.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            // 
            // label_ger_next_pruefung
            // 
            resources.ApplyResources(this.label_ger_next_pruefung, "label_ger_next_pruefung");
            this.label_ger_next_pruefung.Name = "label_ger_next_pruefung";
            // 
            // label_ger_pruefintervall
            // 
            resources.ApplyResources(this.label_ger_pruefintervall, "label_ger_pruefintervall");
            this.label_ger_pruefintervall.Name = "label_ger_pruefintervall";
            // 
            // textBox_ger_pruefintervall
            // 
            this.textBox_ger_pruefintervall.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_pruefintervall, "textBox_ger_pruefintervall");
            this.textBox_ger_pruefintervall.Name = "textBox_ger_pruefintervall";
            this.textBox_ger_pruefintervall.TextChanged += new System.EventHandler(this.textBox_ger_pruefintervall_TextChanged);
            this.textBox_ger_pruefintervall.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_ger_pruefintervall.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
            // 
            // label_ger_datum
            // 
            resources.ApplyResources(this.label_ger_datum, "label_ger_datum");
            this.label_ger_datum.Name = "label_ger_datum";
            // 
            // dateTimePicker_ger
            // 
            resources.ApplyResources(this.dateTimePicker_ger, "dateTimePicker_ger");
            this.dateTimePicker_ger.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker_ger.Name = "dateTimePicker_ger";
            // 
            // label_ger_pr_ablauf
            // 
            resources.ApplyResources(this.label_ger_pr_ablauf, "label_ger_pr_ablauf");
            this.label_ger_pr_ablauf.Name = "label_ger_pr_ablauf";
            // 
            // comboBox_ger_pr_ablauf
            // 
            resources.ApplyResources(this.comboBox_ger_pr_ablauf, "comboBox_ger_pr_ablauf");
            this.comboBox_ger_pr_ablauf.Name = "comboBox_ger_pr_ablauf";
            this.comboBox_ger_pr_ablauf.LostFocus += new System.EventHandler(this.comboBox_ger_pr_ablauf_LostFocus);
            this.comboBox_ger_pr_ablauf.GotFocus += new System.EventHandler(this.comboBox_ger_pr_ablauf_GotFocus);
            // 
            // label_ger_bemerkung
            // 
            resources.ApplyResources(this.label_ger_bemerkung, "label_ger_bemerkung");
            this.label_ger_bemerkung.Name = "label_ger_bemerkung";
            // 
            // textBox_ger_bemerkung
            // 
            this.textBox_ger_bemerkung.AcceptsReturn = true;
            this.textBox_ger_bemerkung.AcceptsTab = true;
            this.textBox_ger_bemerkung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_bemerkung, "textBox_ger_bemerkung");
            this.textBox_ger_bemerkung.Name = "textBox_ger_bemerkung";
            this.textBox_ger_bemerkung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // label_ger_bezeichnung
            // 
            resources.ApplyResources(this.label_ger_bezeichnung, "label_ger_bezeichnung");
            this.label_ger_bezeichnung.Name = "label_ger_bezeichnung";
            // 
            // textBox_ger_bezeichnung
            // 
            this.textBox_ger_bezeichnung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_bezeichnung, "textBox_ger_bezeichnung");
            this.textBox_ger_bezeichnung.Name = "textBox_ger_bezeichnung";
            this.textBox_ger_bezeichnung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // label_ger_abteilung
            // 
            resources.ApplyResources(this.label_ger_abteilung, "label_ger_abteilung");
            this.label_ger_abteilung.Name = "label_ger_abteilung";
            // 
            // label_ger_ident_nr
            // 
            resources.ApplyResources(this.label_ger_ident_nr, "label_ger_ident_nr");
            this.label_ger_ident_nr.Name = "label_ger_ident_nr";
            // 
            // textBox_ger_abteilung
            // 
            this.textBox_ger_abteilung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_abteilung, "textBox_ger_abteilung");
            this.textBox_ger_abteilung.Name = "textBox_ger_abteilung";
            this.textBox_ger_abteilung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // textBox_ger_ident_nr
            // 
            this.textBox_ger_ident_nr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_ident_nr, "textBox_ger_ident_nr");
            this.textBox_ger_ident_nr.Name = "textBox_ger_ident_nr";
            this.textBox_ger_ident_nr.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_ger_ident_nr.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // panel_rs232
            // 
            this.panel_rs232.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_rs232.Controls.Add(this.panel_bluetooth);
            this.panel_rs232.Controls.Add(this.label_stop_bit);
            this.panel_rs232.Controls.Add(this.comboBox_stop_bit);
            this.panel_rs232.Controls.Add(this.label_daten_bit);
            this.panel_rs232.Controls.Add(this.comboBox_daten_bit);
            this.panel_rs232.Controls.Add(this.label_parity);
            this.panel_rs232.Controls.Add(this.comboBox_parity);
            this.panel_rs232.Controls.Add(this.label_baudrate);
            this.panel_rs232.Controls.Add(this.comboBox_baudrate);
            resources.ApplyResources(this.panel_rs232, "panel_rs232");
            this.panel_rs232.Name = "panel_rs232";
            // 
            // panel_bluetooth
            // 
            this.panel_bluetooth.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_bluetooth.Controls.Add(this.button_verbinden);
            this.panel_bluetooth.Controls.Add(this.button_suchen);
            this.panel_bluetooth.Controls.Add(this.label_device_name);
            this.panel_bluetooth.Controls.Add(this.comboBox_device_name);
            this.panel_bluetooth.Controls.Add(this.panel_drucker_auswahl);
            this.panel_bluetooth.Controls.Add(this.label_pin_code);
            this.panel_bluetooth.Controls.Add(this.textBox_pin_code);
            this.panel_bluetooth.Controls.Add(this.label_bt_adr);
            this.panel_bluetooth.Controls.Add(this.textBox_bt_adr);
            resources.ApplyResources(this.panel_bluetooth, "panel_bluetooth");
            this.panel_bluetooth.Name = "panel_bluetooth";
            // 
            // button_verbinden
            // 
            this.button_verbinden.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_verbinden, "button_verbinden");
            this.button_verbinden.Name = "button_verbinden";
            this.button_verbinden.Click += new System.EventHandler(this.button_verbinden_Click);
            // 
            // button_suchen
            // 
            this.button_suchen.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_suchen, "button_suchen");
            this.button_suchen.Name = "button_suchen";
            this.button_suchen.Click += new System.EventHandler(this.button_suchen_Click);
            // 
            // label_device_name
            // 
            resources.ApplyResources(this.label_device_name, "label_device_name");
            this.label_device_name.Name = "label_device_name";
            // 
            // comboBox_device_name
            // 
            resources.ApplyResources(this.comboBox_device_name, "comboBox_device_name");
            this.comboBox_device_name.Name = "comboBox_device_name";
            this.comboBox_device_name.SelectedIndexChanged += new System.EventHandler(this.comboBox_device_name_SelectedIndexChanged);
            // 
            // panel_drucker_auswahl
            // 
            this.panel_drucker_auswahl.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_drucker_auswahl.Controls.Add(this.label_pr_typ);
            this.panel_drucker_auswahl.Controls.Add(this.radioButton_cmp_10bt);
            this.panel_drucker_auswahl.Controls.Add(this.panel_port);
            this.panel_drucker_auswahl.Controls.Add(this.radioButton_bm);
            resources.ApplyResources(this.panel_drucker_auswahl, "panel_drucker_auswahl");
            this.panel_drucker_auswahl.Name = "panel_drucker_auswahl";
            // 
            // label_pr_typ
            // 
            resources.ApplyResources(this.label_pr_typ, "label_pr_typ");
            this.label_pr_typ.Name = "label_pr_typ";
            // 
            // radioButton_cmp_10bt
            // 
            this.radioButton_cmp_10bt.Checked = true;
            resources.ApplyResources(this.radioButton_cmp_10bt, "radioButton_cmp_10bt");
            this.radioButton_cmp_10bt.Name = "radioButton_cmp_10bt";
            // 
            // panel_port
            // 
            this.panel_port.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_port.Controls.Add(this.radioButton_bt);
            this.panel_port.Controls.Add(this.radioButton_rs232);
            resources.ApplyResources(this.panel_port, "panel_port");
            this.panel_port.Name = "panel_port";
            // 
            // radioButton_bt
            // 
            this.radioButton_bt.Checked = true;
            resources.ApplyResources(this.radioButton_bt, "radioButton_bt");
            this.radioButton_bt.Name = "radioButton_bt";
            // 
            // radioButton_rs232
            // 
            resources.ApplyResources(this.radioButton_rs232, "radioButton_rs232");
            this.radioButton_rs232.Name = "radioButton_rs232";
            this.radioButton_rs232.TabStop = false;
            // 
            // radioButton_bm
            // 
            resources.ApplyResources(this.radioButton_bm, "radioButton_bm");
            this.radioButton_bm.Name = "radioButton_bm";
            this.radioButton_bm.TabStop = false;
            // 
            // label_pin_code
            // 
            resources.ApplyResources(this.label_pin_code, "label_pin_code");
            this.label_pin_code.Name = "label_pin_code";
            // 
            // textBox_pin_code
            // 
            this.textBox_pin_code.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_pin_code, "textBox_pin_code");
            this.textBox_pin_code.Name = "textBox_pin_code";
            this.textBox_pin_code.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_pin_code.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_bt_adr
            // 
            resources.ApplyResources(this.label_bt_adr, "label_bt_adr");
            this.label_bt_adr.Name = "label_bt_adr";
            // 
            // textBox_bt_adr
            // 
            this.textBox_bt_adr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_bt_adr, "textBox_bt_adr");
            this.textBox_bt_adr.Name = "textBox_bt_adr";
            this.textBox_bt_adr.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_bt_adr.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_stop_bit
            // 
            resources.ApplyResources(this.label_stop_bit, "label_stop_bit");
            this.label_stop_bit.Name = "label_stop_bit";
            // 
            // comboBox_stop_bit
            // 
            resources.ApplyResources(this.comboBox_stop_bit, "comboBox_stop_bit");
            this.comboBox_stop_bit.Items.Add(resources.GetString("comboBox_stop_bit.Items"));
            this.comboBox_stop_bit.Items.Add(resources.GetString("comboBox_stop_bit.Items1"));
            this.comboBox_stop_bit.Items.Add(resources.GetString("comboBox_stop_bit.Items2"));
            this.comboBox_stop_bit.Name = "comboBox_stop_bit";
            // 
            // label_daten_bit
            // 
            resources.ApplyResources(this.label_daten_bit, "label_daten_bit");
            this.label_daten_bit.Name = "label_daten_bit";
            // 
            // comboBox_daten_bit
            // 
            resources.ApplyResources(this.comboBox_daten_bit, "comboBox_daten_bit");
            this.comboBox_daten_bit.Items.Add(resources.GetString("comboBox_daten_bit.Items"));
            this.comboBox_daten_bit.Items.Add(resources.GetString("comboBox_daten_bit.Items1"));
            this.comboBox_daten_bit.Name = "comboBox_daten_bit";
            // 
            // label_parity
            // 
            resources.ApplyResources(this.label_parity, "label_parity");
            this.label_parity.Name = "label_parity";
            // 
            // comboBox_parity
            // 
            resources.ApplyResources(this.comboBox_parity, "comboBox_parity");
            this.comboBox_parity.Items.Add(resources.GetString("comboBox_parity.Items"));
            this.comboBox_parity.Items.Add(resources.GetString("comboBox_parity.Items1"));
            this.comboBox_parity.Items.Add(resources.GetString("comboBox_parity.Items2"));
            this.comboBox_parity.Name = "comboBox_parity";
            // 
            // label_baudrate
            // 
            resources.ApplyResources(this.label_baudrate, "label_baudrate");
            this.label_baudrate.Name = "label_baudrate";
            // 
            // comboBox_baudrate
            // 
            resources.ApplyResources(this.comboBox_baudrate, "comboBox_baudrate");
            this.comboBox_baudrate.Items.Add(resources.GetString("comboBox_baudrate.Items"));
            this.comboBox_baudrate.Items.Add(resources.GetString("comboBox_baudrate.Items1"));
            this.comboBox_baudrate.Items.Add(resources.GetString("comboBox_baudrate.Items2"));
            this.comboBox_baudrate.Items.Add(resources.GetString("comboBox_baudrate.Items3"));
            this.comboBox_baudrate.Items.Add(resources.GetString("comboBox_baudrate.Items4"));
            this.comboBox_baudrate.Items.Add(resources.GetString("comboBox_baudrate.Items5"));
            this.comboBox_baudrate.Items.Add(resources.GetString("comboBox_baudrate.Items6"));
            this.comboBox_baudrate.Items.Add(resources.GetString("comboBox_baudrate.Items7"));
            this.comboBox_baudrate.Name = "comboBox_baudrate";
            // 
            // panel_system_setup2
            // 
            this.panel_system_setup2.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_system_setup2.Controls.Add(this.button_hersteller_dat);
            this.panel_system_setup2.Controls.Add(this.button_pruefer);
            this.panel_system_setup2.Controls.Add(this.button_pr_ablauf);
            this.panel_system_setup2.Controls.Add(this.button_sys_reset);
            this.panel_system_setup2.Controls.Add(this.button_full_scall_kalibr);
            this.panel_system_setup2.Controls.Add(this.button_boot_load_contr);
            this.panel_system_setup2.Controls.Add(this.button_sys_grenzw);
            resources.ApplyResources(this.panel_system_setup2, "panel_system_setup2");
            this.panel_system_setup2.Name = "panel_system_setup2";
            // 
            // button_hersteller_dat
            // 
            this.button_hersteller_dat.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_hersteller_dat, "button_hersteller_dat");
            this.button_hersteller_dat.Name = "button_hersteller_dat";
            this.button_hersteller_dat.Click += new System.EventHandler(this.button_hersteller_dat_Click);
            // 
            // button_pruefer
            // 
            this.button_pruefer.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_pruefer, "button_pruefer");
            this.button_pruefer.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))));
            this.button_pruefer.Name = "button_pruefer";
            this.button_pruefer.Click += new System.EventHandler(this.button_pruefer_Click);
            // 
            // button_pr_ablauf
            // 
            this.button_pr_ablauf.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_pr_ablauf, "button_pr_ablauf");
            this.button_pr_ablauf.Name = "button_pr_ablauf";
            this.button_pr_ablauf.Click += new System.EventHandler(this.button_pr_ablauf_Click);
            // 
            // button_sys_reset
            // 
            this.button_sys_reset.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_sys_reset, "button_sys_reset");
            this.button_sys_reset.Name = "button_sys_reset";
            this.button_sys_reset.Click += new System.EventHandler(this.button_sys_reset_Click);
            // 
            // button_full_scall_kalibr
            // 
            this.button_full_scall_kalibr.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_full_scall_kalibr, "button_full_scall_kalibr");
            this.button_full_scall_kalibr.Name = "button_full_scall_kalibr";
            this.button_full_scall_kalibr.Click += new System.EventHandler(this.button_full_scall_kalibr_Click);
            // 
            // button_boot_load_contr
            // 
            this.button_boot_load_contr.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_boot_load_contr, "button_boot_load_contr");
            this.button_boot_load_contr.Name = "button_boot_load_contr";
            this.button_boot_load_contr.Click += new System.EventHandler(this.button_boot_load_contr_Click);
            // 
            // button_sys_grenzw
            // 
            this.button_sys_grenzw.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_sys_grenzw, "button_sys_grenzw");
            this.button_sys_grenzw.Name = "button_sys_grenzw";
            this.button_sys_grenzw.Click += new System.EventHandler(this.button_sys_gr_werte_Click);
            // 
            // panel_pruefer
            // 
            resources.ApplyResources(this.panel_pruefer, "panel_pruefer");
            this.panel_pruefer.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_pruefer.Controls.Add(this.label_pruefer_auftrag);
            this.panel_pruefer.Controls.Add(this.textBox_pruefer_auftrag);
            this.panel_pruefer.Controls.Add(this.label_pruefer_ort);
            this.panel_pruefer.Controls.Add(this.textBox_pruefer_ort);
            this.panel_pruefer.Controls.Add(this.label_pruefer_pruefer);
            this.panel_pruefer.Controls.Add(this.label_pruefer_firma);
            this.panel_pruefer.Controls.Add(this.textBox_pruefer_pruefer);
            this.panel_pruefer.Controls.Add(this.textBox_pruefer_firma);
            this.panel_pruefer.Name = "panel_pruefer";
            // 
            // label_pruefer_auftrag
            // 
            resources.ApplyResources(this.label_pruefer_auftrag, "label_pruefer_auftrag");
            this.label_pruefer_auftrag.Name = "label_pruefer_auftrag";
            // 
            // textBox_pruefer_auftrag
            // 
            this.textBox_pruefer_auftrag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_pruefer_auftrag, "textBox_pruefer_auftrag");
            this.textBox_pruefer_auftrag.Name = "textBox_pruefer_auftrag";
            this.textBox_pruefer_auftrag.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_pruefer_auftrag.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_pruefer_ort
            // 
            resources.ApplyResources(this.label_pruefer_ort, "label_pruefer_ort");
            this.label_pruefer_ort.Name = "label_pruefer_ort";
            // 
            // textBox_pruefer_ort
            // 
            this.textBox_pruefer_ort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_pruefer_ort, "textBox_pruefer_ort");
            this.textBox_pruefer_ort.Name = "textBox_pruefer_ort";
            this.textBox_pruefer_ort.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_pruefer_ort.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // label_pruefer_pruefer
            // 
            resources.ApplyResources(this.label_pruefer_pruefer, "label_pruefer_pruefer");
            this.label_pruefer_pruefer.Name = "label_pruefer_pruefer";
            // 
            // label_pruefer_firma
            // 
            resources.ApplyResources(this.label_pruefer_firma, "label_pruefer_firma");
            this.label_pruefer_firma.Name = "label_pruefer_firma";
            // 
            // textBox_pruefer_pruefer
            // 
            this.textBox_pruefer_pruefer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_pruefer_pruefer, "textBox_pruefer_pruefer");
            this.textBox_pruefer_pruefer.Name = "textBox_pruefer_pruefer";
            this.textBox_pruefer_pruefer.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_pruefer_pruefer.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // textBox_pruefer_firma
            // 
            this.textBox_pruefer_firma.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_pruefer_firma, "textBox_pruefer_firma");
            this.textBox_pruefer_firma.Name = "textBox_pruefer_firma";
            this.textBox_pruefer_firma.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_pruefer_firma.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // panel_new_pr_ablauf
            // 
            this.panel_new_pr_ablauf.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_new_pr_ablauf.Controls.Add(this.button_del_pr_ablauf);
            this.panel_new_pr_ablauf.Controls.Add(this.comboBox_pr_ablauf);
            this.panel_new_pr_ablauf.Controls.Add(this.button_edit_pr_ablauf);
            this.panel_new_pr_ablauf.Controls.Add(this.button_copy_pr_ablauf);
            this.panel_new_pr_ablauf.Controls.Add(this.button_new_pr_ablauf);
            this.panel_new_pr_ablauf.Controls.Add(this.label_pr_ablauf);
            resources.ApplyResources(this.panel_new_pr_ablauf, "panel_new_pr_ablauf");
            this.panel_new_pr_ablauf.Name = "panel_new_pr_ablauf";
            // 
            // button_del_pr_ablauf
            // 
            this.button_del_pr_ablauf.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_del_pr_ablauf, "button_del_pr_ablauf");
            this.button_del_pr_ablauf.Name = "button_del_pr_ablauf";
            this.button_del_pr_ablauf.Click += new System.EventHandler(this.button_del_pr_ablauf_Click);
            // 
            // comboBox_pr_ablauf
            // 
            this.comboBox_pr_ablauf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
            resources.ApplyResources(this.comboBox_pr_ablauf, "comboBox_pr_ablauf");
            this.comboBox_pr_ablauf.Name = "comboBox_pr_ablauf";
            this.comboBox_pr_ablauf.SelectedIndexChanged += new System.EventHandler(this.comboBox_pr_ablauf_SelectedIndexChanged);
            // 
            // button_edit_pr_ablauf
            // 
            this.button_edit_pr_ablauf.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_edit_pr_ablauf, "button_edit_pr_ablauf");
            this.button_edit_pr_ablauf.Name = "button_edit_pr_ablauf";
            this.button_edit_pr_ablauf.Click += new System.EventHandler(this.button_edit_pr_ablauf_Click);
            // 
            // button_copy_pr_ablauf
            // 
            this.button_copy_pr_ablauf.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_copy_pr_ablauf, "button_copy_pr_ablauf");
            this.button_copy_pr_ablauf.Name = "button_copy_pr_ablauf";
            this.button_copy_pr_ablauf.Click += new System.EventHandler(this.button_copy_pr_ablauf_Click);
            // 
            // button_new_pr_ablauf
            // 
            this.button_new_pr_ablauf.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_new_pr_ablauf, "button_new_pr_ablauf");
            this.button_new_pr_ablauf.Name = "button_new_pr_ablauf";
            this.button_new_pr_ablauf.Click += new System.EventHandler(this.button_new_pr_ablauf_Click);
            // 
            // label_pr_ablauf
            // 
            resources.ApplyResources(this.label_pr_ablauf, "label_pr_ablauf");
            this.label_pr_ablauf.Name = "label_pr_ablauf";
            // 
            // button_pr_ablauf_751
            // 
            this.button_pr_ablauf_751.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_pr_ablauf_751, "button_pr_ablauf_751");
            this.button_pr_ablauf_751.Name = "button_pr_ablauf_751";
            this.button_pr_ablauf_751.Click += new System.EventHandler(this.button_pr_ablauf_751_Click);
            // 
            // button_pr_ablauf_701
            // 
            this.button_pr_ablauf_701.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_pr_ablauf_701, "button_pr_ablauf_701");
            this.button_pr_ablauf_701.Name = "button_pr_ablauf_701";
            this.button_pr_ablauf_701.Click += new System.EventHandler(this.button_pr_ablauf_701_Click);
            // 
            // panel_vde_auswahl
            // 
            this.panel_vde_auswahl.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_vde_auswahl.Controls.Add(this.button_pr_ablauf_751);
            this.panel_vde_auswahl.Controls.Add(this.button_pr_ablauf_701);
            resources.ApplyResources(this.panel_vde_auswahl, "panel_vde_auswahl");
            this.panel_vde_auswahl.Name = "panel_vde_auswahl";
            // 
            // panel_sk_auswahl
            // 
            this.panel_sk_auswahl.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_sk_auswahl.Controls.Add(this.button_pr_ablauf_sk3);
            this.panel_sk_auswahl.Controls.Add(this.button_pr_ablauf_sk1);
            this.panel_sk_auswahl.Controls.Add(this.button_pr_ablauf_sk2);
            resources.ApplyResources(this.panel_sk_auswahl, "panel_sk_auswahl");
            this.panel_sk_auswahl.Name = "panel_sk_auswahl";
            // 
            // button_pr_ablauf_sk3
            // 
            this.button_pr_ablauf_sk3.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_pr_ablauf_sk3, "button_pr_ablauf_sk3");
            this.button_pr_ablauf_sk3.Name = "button_pr_ablauf_sk3";
            this.button_pr_ablauf_sk3.Click += new System.EventHandler(this.button_pr_ablauf_sk3_Click);
            // 
            // button_pr_ablauf_sk1
            // 
            this.button_pr_ablauf_sk1.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_pr_ablauf_sk1, "button_pr_ablauf_sk1");
            this.button_pr_ablauf_sk1.Name = "button_pr_ablauf_sk1";
            this.button_pr_ablauf_sk1.Click += new System.EventHandler(this.button_pr_ablauf_sk1_Click);
            // 
            // button_pr_ablauf_sk2
            // 
            this.button_pr_ablauf_sk2.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_pr_ablauf_sk2, "button_pr_ablauf_sk2");
            this.button_pr_ablauf_sk2.Name = "button_pr_ablauf_sk2";
            this.button_pr_ablauf_sk2.Click += new System.EventHandler(this.button_pr_ablauf_sk2_Click);
            // 
            // timer_combobox
            // 
            this.timer_combobox.Tick += new System.EventHandler(this.timercombobox_Tick);
            // 
            // panel_hersteller_dat
            // 
            resources.ApplyResources(this.panel_hersteller_dat, "panel_hersteller_dat");
            this.panel_hersteller_dat.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_hersteller_dat.Controls.Add(this.button_Landeskennung);
            this.panel_hersteller_dat.Controls.Add(this.checkBox_netz_umpol_herst_dat);
            this.panel_hersteller_dat.Name = "panel_hersteller_dat";
            // 
            // button_Landeskennung
            // 
            this.button_Landeskennung.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_Landeskennung, "button_Landeskennung");
            this.button_Landeskennung.Name = "button_Landeskennung";
            this.button_Landeskennung.Click += new System.EventHandler(this.button_Landeskennung_Click);
            // 
            // checkBox_netz_umpol_herst_dat
            // 
            this.checkBox_netz_umpol_herst_dat.Checked = true;
            this.checkBox_netz_umpol_herst_dat.CheckState = System.Windows.Forms.CheckState.Checked;
            resources.ApplyResources(this.checkBox_netz_umpol_herst_dat, "checkBox_netz_umpol_herst_dat");
            this.checkBox_netz_umpol_herst_dat.Name = "checkBox_netz_umpol_herst_dat";
            // 
            // SetupForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            resources.ApplyResources(this, "$this");
            this.ControlBox = false;
            this.Controls.Add(this.panel_hersteller_dat);
            this.Controls.Add(this.panel_sk_auswahl);
            this.Controls.Add(this.panel_vde_auswahl);
            this.Controls.Add(this.panel_new_pr_ablauf);
            this.Controls.Add(this.panel_pruefer);
            this.Controls.Add(this.panel_system_setup2);
            this.Controls.Add(this.panel_rs232);
            this.Controls.Add(this.panel_ger);
            this.Controls.Add(this.panel_db_setup);
            this.Controls.Add(this.panel_system_setup1);
            this.Controls.Add(this.panel_datenbank);
            this.Controls.Add(this.panel_kunde);
            this.Controls.Add(this.panel_sys_daten);
            this.Controls.Add(this.panel_kalibr);
            this.Controls.Add(this.panel_setup_auswahl);
            this.Controls.Add(this.panel_pr_ablauf);
            this.Controls.Add(this.panelKeySetup);
            this.Controls.Add(this.tabSetup);
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "SetupForm";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Deactivate += new System.EventHandler(this.SetupForm_Deactivate);
            this.Load += new System.EventHandler(this.SetupForm_Load);
            this.LostFocus += new System.EventHandler(this.SetupForm_LostFocus);
            this.Activated += new System.EventHandler(this.SetupForm_Activated);
            this.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.SetupForm_KeyPress);
            this.tabSetup.ResumeLayout(false);
            this.tabPage_RSL.ResumeLayout(false);
            this.tabPage_RISO.ResumeLayout(false);
            this.tabPage_IEA.ResumeLayout(false);
            this.tabPage_IABL.ResumeLayout(false);
            this.tabPage_IBER.ResumeLayout(false);
            this.tabPage_Funkt.ResumeLayout(false);
            this.tabPage_PELV.ResumeLayout(false);
            this.tabPage_Kabel.ResumeLayout(false);
            this.panelKeySetup.ResumeLayout(false);
            this.panel_pr_ablauf.ResumeLayout(false);
            this.panel_pr_ablauf_dat.ResumeLayout(false);
            this.panel_setup_auswahl.ResumeLayout(false);
            this.panel_kalibr.ResumeLayout(false);
            this.panel_abgl_value.ResumeLayout(false);
            this.panel_sys_daten.ResumeLayout(false);
            this.panel_sys_einstellungen.ResumeLayout(false);
            this.panel_kunde.ResumeLayout(false);
            this.panel_datenbank.ResumeLayout(false);
            this.panel_system_setup1.ResumeLayout(false);
            this.panel_db_setup.ResumeLayout(false);
            this.panel_ger.ResumeLayout(false);
            this.panel_rs232.ResumeLayout(false);
            this.panel_bluetooth.ResumeLayout(false);
            this.panel_drucker_auswahl.ResumeLayout(false);
            this.panel_port.ResumeLayout(false);
            this.panel_system_setup2.ResumeLayout(false);
            this.panel_pruefer.ResumeLayout(false);
            this.panel_new_pr_ablauf.ResumeLayout(false);
            this.panel_vde_auswahl.ResumeLayout(false);
            this.panel_sk_auswahl.ResumeLayout(false);
            this.panel_hersteller_dat.ResumeLayout(false);
            this.ResumeLayout(false);

        }



    }
}
