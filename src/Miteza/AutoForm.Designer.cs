using System;
using System.Windows.Forms;
namespace Miteza
{
    public partial class AutoForm
    {
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Miteza.AutoForm));
            this.panel_main_tasten = new System.Windows.Forms.Panel();
            this.gradientFilledButton_drucken = new Miteza.GradientFilledButton();
            this.gradientFilledButton_info = new Miteza.GradientFilledButton();
            this.gradientFilledButton_ok = new Miteza.GradientFilledButton();
            this.gradientFilledButton_rihgt = new Miteza.GradientFilledButton();
            this.gradientFilledButton_left = new Miteza.GradientFilledButton();
            this.gradientFilledButton_save = new Miteza.GradientFilledButton();
            this.gradientFilledButton_eingabe = new Miteza.GradientFilledButton();
            this.gradientFilledButton_start = new Miteza.GradientFilledButton();
            this.gradientFilledButton_setup = new Miteza.GradientFilledButton();
            this.gradientFilledButton_back = new Miteza.GradientFilledButton();
            this.button_new_ger = new System.Windows.Forms.Button();
            this.panel_auswahl = new System.Windows.Forms.Panel();
            this.label_abteil = new System.Windows.Forms.Label();
            this.comboBox_abteilung = new System.Windows.Forms.ComboBox();
            this.label_suchfeld = new System.Windows.Forms.Label();
            this.textBox_suchfeld = new System.Windows.Forms.TextBox();
            this.label_von = new System.Windows.Forms.Label();
            this.textBox_anz_pruefl_ges = new System.Windows.Forms.TextBox();
            this.textBox_anz_pruefl = new System.Windows.Forms.TextBox();
            this.label_anz_pruefl = new System.Windows.Forms.Label();
            this.checkBox_alle_anzeigen = new System.Windows.Forms.CheckBox();
            this.dateTimePicker_next_test = new System.Windows.Forms.DateTimePicker();
            this.label_next_test = new System.Windows.Forms.Label();
            this.label_kunde = new System.Windows.Forms.Label();
            this.comboBox_kunde = new System.Windows.Forms.ComboBox();
            this.label_datenbank = new System.Windows.Forms.Label();
            this.comboBox_datenbank = new System.Windows.Forms.ComboBox();
            this.label_ident_nr = new System.Windows.Forms.Label();
            this.comboBox_ident_nr = new System.Windows.Forms.ComboBox();
            this.panel_new_ger = new System.Windows.Forms.Panel();
            this.comboBox_ger_abteilung = new System.Windows.Forms.ComboBox();
            this.comboBox_ger_hersteller = new System.Windows.Forms.ComboBox();
            this.comboBox_ger_bezeichnung = new System.Windows.Forms.ComboBox();
            this.label_ger_u_ausg = new System.Windows.Forms.Label();
            this.textBox_ger_u_ausg = new System.Windows.Forms.TextBox();
            this.textBox_ger_pr_ablauf = new System.Windows.Forms.TextBox();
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
            this.label_ger_pruefintervall = new System.Windows.Forms.Label();
            this.textBox_ger_pruefintervall = new System.Windows.Forms.TextBox();
            this.label_ger_next_pruefung = new System.Windows.Forms.Label();
            this.label_ger_datum = new System.Windows.Forms.Label();
            this.dateTimePicker_ger = new System.Windows.Forms.DateTimePicker();
            this.label_ger_pr_ablauf = new System.Windows.Forms.Label();
            this.label_ger_bemerkung = new System.Windows.Forms.Label();
            this.textBox_ger_bemerkung = new System.Windows.Forms.TextBox();
            this.label_ger_bezeichnung = new System.Windows.Forms.Label();
            this.textBox_ger_bezeichnung = new System.Windows.Forms.TextBox();
            this.label_ger_abteilung = new System.Windows.Forms.Label();
            this.label_ger_ident_nr = new System.Windows.Forms.Label();
            this.textBox_ger_abteilung = new System.Windows.Forms.TextBox();
            this.textBox_ger_ident_nr = new System.Windows.Forms.TextBox();
            this.comboBox_ger_pr_ablauf = new System.Windows.Forms.ComboBox();
            this.button_pr_ablauf_751 = new System.Windows.Forms.Button();
            this.button_pr_ablauf_701 = new System.Windows.Forms.Button();
            this.panel_new_kunde = new System.Windows.Forms.Panel();
            this.label_anspr_rufnummer = new System.Windows.Forms.Label();
            this.textBox_anspr_rufnummer = new System.Windows.Forms.TextBox();
            this.label_abteilung = new System.Windows.Forms.Label();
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
            this.label_kunde_bemerkung = new System.Windows.Forms.Label();
            this.textBox_kunde_bemerkung = new System.Windows.Forms.TextBox();
            this.label_kunde_rufnummer = new System.Windows.Forms.Label();
            this.textBox_kunde_rufnummer = new System.Windows.Forms.TextBox();
            this.label_kunde_strasse = new System.Windows.Forms.Label();
            this.textBox_kunde_adresse = new System.Windows.Forms.TextBox();
            this.label_kunde_wohnort = new System.Windows.Forms.Label();
            this.label_kunde_name = new System.Windows.Forms.Label();
            this.textBox_kunde_wohnort = new System.Windows.Forms.TextBox();
            this.textBox_kunde_name = new System.Windows.Forms.TextBox();
            this.panel_vde_auswahl = new System.Windows.Forms.Panel();
            this.button_pr_ablauf_sk1 = new System.Windows.Forms.Button();
            this.button_pr_ablauf_sk2 = new System.Windows.Forms.Button();
            this.button_pr_ablauf_sk3 = new System.Windows.Forms.Button();
            this.panel_sk_auswahl = new System.Windows.Forms.Panel();
            this.timer_combobox = new System.Windows.Forms.Timer();
            this.panel_main_tasten.SuspendLayout();
            this.panel_auswahl.SuspendLayout();
            this.panel_new_ger.SuspendLayout();
            this.panel_new_kunde.SuspendLayout();
            this.panel_vde_auswahl.SuspendLayout();
            this.panel_sk_auswahl.SuspendLayout();
            this.SuspendLayout();
            // 
            // panel_main_tasten
            // 
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_drucken);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_info);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_ok);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_rihgt);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_left);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_save);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_eingabe);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_start);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_setup);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
            resources.ApplyResources(this.panel_main_tasten, "panel_main_tasten");
            this.panel_main_tasten.Name = "panel_main_tasten";
            // 
            // gradientFilledButton_drucken
            // 
            this.gradientFilledButton_drucken.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_drucken, "gradientFilledButton_drucken");
            this.gradientFilledButton_drucken.Name = "gradientFilledButton_drucken";
            this.gradientFilledButton_drucken.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_drucken.Click += new System.EventHandler(this.button_drucken_Click);
            // 
            // gradientFilledButton_info
            // 
            this.gradientFilledButton_info.EndColor = System.Drawing.Color.Blue;
            resources.ApplyResources(this.gradientFilledButton_info, "gradientFilledButton_info");
            this.gradientFilledButton_info.Name = "gradientFilledButton_info";
            this.gradientFilledButton_info.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(192)))), ((int)(((byte)(255)))));
            this.gradientFilledButton_info.Click += new System.EventHandler(this.button_info_Click);
            // 
            // gradientFilledButton_ok
            // 
            this.gradientFilledButton_ok.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_ok, "gradientFilledButton_ok");
            this.gradientFilledButton_ok.Name = "gradientFilledButton_ok";
            this.gradientFilledButton_ok.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_ok.Click += new System.EventHandler(this.button_ok_Click);
            // 
            // gradientFilledButton_rihgt
            // 
            this.gradientFilledButton_rihgt.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_rihgt, "gradientFilledButton_rihgt");
            this.gradientFilledButton_rihgt.Name = "gradientFilledButton_rihgt";
            this.gradientFilledButton_rihgt.ShowTextIn3D = false;
            this.gradientFilledButton_rihgt.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_rihgt.Click += new System.EventHandler(this.button_rihgt_Click);
            // 
            // gradientFilledButton_left
            // 
            this.gradientFilledButton_left.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_left, "gradientFilledButton_left");
            this.gradientFilledButton_left.Name = "gradientFilledButton_left";
            this.gradientFilledButton_left.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_left.Click += new System.EventHandler(this.button_left_Click);
            // 
            // gradientFilledButton_save
            // 
            this.gradientFilledButton_save.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_save, "gradientFilledButton_save");
            this.gradientFilledButton_save.Name = "gradientFilledButton_save";
            this.gradientFilledButton_save.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_save.Click += new System.EventHandler(this.button_save_Click);
            // 
            // gradientFilledButton_eingabe
            // 
            this.gradientFilledButton_eingabe.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_eingabe, "gradientFilledButton_eingabe");
            this.gradientFilledButton_eingabe.Name = "gradientFilledButton_eingabe";
            this.gradientFilledButton_eingabe.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_eingabe.Click += new System.EventHandler(this.button_eingabe_Click);
            // 
            // gradientFilledButton_start
            // 
            this.gradientFilledButton_start.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_start, "gradientFilledButton_start");
            this.gradientFilledButton_start.Name = "gradientFilledButton_start";
            this.gradientFilledButton_start.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_start.Click += new System.EventHandler(this.button_start_Click);
            // 
            // gradientFilledButton_setup
            // 
            this.gradientFilledButton_setup.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_setup, "gradientFilledButton_setup");
            this.gradientFilledButton_setup.Name = "gradientFilledButton_setup";
            this.gradientFilledButton_setup.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_setup.Click += new System.EventHandler(this.button_setup_Click);
            // 
            // gradientFilledButton_back
            // 
            this.gradientFilledButton_back.EndColor = System.Drawing.Color.Green;
            resources.ApplyResources(this.gradientFilledButton_back, "gradientFilledButton_back");
            this.gradientFilledButton_back.Name = "gradientFilledButton_back";
            this.gradientFilledButton_back.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.gradientFilledButton_back.Click += new System.EventHandler(this.button_back_Click);
            // 
            // button_new_ger
            // 
            this.button_new_ger.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_new_ger, "button_new_ger");
            this.button_new_ger.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(0)))));
            this.button_new_ger.Name = "button_new_ger";
            this.button_new_ger.Click += new System.EventHandler(this.button_new_ger_Click);
            // 
            // panel_auswahl
            // 
            this.panel_auswahl.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_auswahl.Controls.Add(this.label_abteil);
            this.panel_auswahl.Controls.Add(this.comboBox_abteilung);
            this.panel_auswahl.Controls.Add(this.label_suchfeld);
            this.panel_auswahl.Controls.Add(this.textBox_suchfeld);
            this.panel_auswahl.Controls.Add(this.label_von);
            this.panel_auswahl.Controls.Add(this.textBox_anz_pruefl_ges);
            this.panel_auswahl.Controls.Add(this.textBox_anz_pruefl);
            this.panel_auswahl.Controls.Add(this.label_anz_pruefl);
            this.panel_auswahl.Controls.Add(this.checkBox_alle_anzeigen);
            this.panel_auswahl.Controls.Add(this.dateTimePicker_next_test);
            this.panel_auswahl.Controls.Add(this.label_next_test);
            this.panel_auswahl.Controls.Add(this.label_kunde);
            this.panel_auswahl.Controls.Add(this.comboBox_kunde);
            this.panel_auswahl.Controls.Add(this.label_datenbank);
            this.panel_auswahl.Controls.Add(this.comboBox_datenbank);
            this.panel_auswahl.Controls.Add(this.label_ident_nr);
            this.panel_auswahl.Controls.Add(this.button_new_ger);
            this.panel_auswahl.Controls.Add(this.comboBox_ident_nr);
            resources.ApplyResources(this.panel_auswahl, "panel_auswahl");
            this.panel_auswahl.Name = "panel_auswahl";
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
            // label_suchfeld
            // 
            resources.ApplyResources(this.label_suchfeld, "label_suchfeld");
            this.label_suchfeld.Name = "label_suchfeld";
            // 
            // textBox_suchfeld
            // 
            this.textBox_suchfeld.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_suchfeld, "textBox_suchfeld");
            this.textBox_suchfeld.Name = "textBox_suchfeld";
            this.textBox_suchfeld.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            this.textBox_suchfeld.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_suchfeld_KeyPress);
            // 
            // label_von
            // 
            resources.ApplyResources(this.label_von, "label_von");
            this.label_von.Name = "label_von";
            // 
            // textBox_anz_pruefl_ges
            // 
            this.textBox_anz_pruefl_ges.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_anz_pruefl_ges, "textBox_anz_pruefl_ges");
            this.textBox_anz_pruefl_ges.Name = "textBox_anz_pruefl_ges";
            this.textBox_anz_pruefl_ges.ReadOnly = true;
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
            // checkBox_alle_anzeigen
            // 
            this.checkBox_alle_anzeigen.Checked = true;
            this.checkBox_alle_anzeigen.CheckState = System.Windows.Forms.CheckState.Checked;
            resources.ApplyResources(this.checkBox_alle_anzeigen, "checkBox_alle_anzeigen");
            this.checkBox_alle_anzeigen.Name = "checkBox_alle_anzeigen";
            this.checkBox_alle_anzeigen.CheckStateChanged += new System.EventHandler(this.checkBox_alle_anzeigen_CheckStateChanged);
            // 
            // dateTimePicker_next_test
            // 
            resources.ApplyResources(this.dateTimePicker_next_test, "dateTimePicker_next_test");
            this.dateTimePicker_next_test.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.dateTimePicker_next_test.Name = "dateTimePicker_next_test";
            this.dateTimePicker_next_test.GotFocus += new System.EventHandler(this.dateTimePicker_next_test_GotFocus);
            // 
            // label_next_test
            // 
            resources.ApplyResources(this.label_next_test, "label_next_test");
            this.label_next_test.Name = "label_next_test";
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
            // panel_new_ger
            // 
            resources.ApplyResources(this.panel_new_ger, "panel_new_ger");
            this.panel_new_ger.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_new_ger.Controls.Add(this.comboBox_ger_abteilung);
            this.panel_new_ger.Controls.Add(this.comboBox_ger_hersteller);
            this.panel_new_ger.Controls.Add(this.comboBox_ger_bezeichnung);
            this.panel_new_ger.Controls.Add(this.label_ger_u_ausg);
            this.panel_new_ger.Controls.Add(this.textBox_ger_u_ausg);
            this.panel_new_ger.Controls.Add(this.textBox_ger_pr_ablauf);
            this.panel_new_ger.Controls.Add(this.label_ger_leit_quersch);
            this.panel_new_ger.Controls.Add(this.textBox_ger_leit_quersch);
            this.panel_new_ger.Controls.Add(this.label_ger_anz_leiter);
            this.panel_new_ger.Controls.Add(this.textBox_ger_anz_leiter);
            this.panel_new_ger.Controls.Add(this.label_ger_leit_laenge);
            this.panel_new_ger.Controls.Add(this.textBox_ger_leit_laenge);
            this.panel_new_ger.Controls.Add(this.label_ger_hersteller);
            this.panel_new_ger.Controls.Add(this.textBox_ger_hersteller);
            this.panel_new_ger.Controls.Add(this.label_ger_serien_nr);
            this.panel_new_ger.Controls.Add(this.textBox_ger_serien_nr);
            this.panel_new_ger.Controls.Add(this.gradientFilledButton_zusatz_pruefung);
            this.panel_new_ger.Controls.Add(this.textBox_ger_next_pruefung);
            this.panel_new_ger.Controls.Add(this.label_ger_pnenn);
            this.panel_new_ger.Controls.Add(this.textBox_ger_pnenn);
            this.panel_new_ger.Controls.Add(this.label_ger_pruefintervall);
            this.panel_new_ger.Controls.Add(this.textBox_ger_pruefintervall);
            this.panel_new_ger.Controls.Add(this.label_ger_next_pruefung);
            this.panel_new_ger.Controls.Add(this.label_ger_datum);
            this.panel_new_ger.Controls.Add(this.dateTimePicker_ger);
            this.panel_new_ger.Controls.Add(this.label_ger_pr_ablauf);
            this.panel_new_ger.Controls.Add(this.label_ger_bemerkung);
            this.panel_new_ger.Controls.Add(this.textBox_ger_bemerkung);
            this.panel_new_ger.Controls.Add(this.label_ger_bezeichnung);
            this.panel_new_ger.Controls.Add(this.textBox_ger_bezeichnung);
            this.panel_new_ger.Controls.Add(this.label_ger_abteilung);
            this.panel_new_ger.Controls.Add(this.label_ger_ident_nr);
            this.panel_new_ger.Controls.Add(this.textBox_ger_abteilung);
            this.panel_new_ger.Controls.Add(this.textBox_ger_ident_nr);
            this.panel_new_ger.Controls.Add(this.comboBox_ger_pr_ablauf);
            this.panel_new_ger.Name = "panel_new_ger";
            // 
            // comboBox_ger_abteilung
            // 
            this.comboBox_ger_abteilung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
            resources.ApplyResources(this.comboBox_ger_abteilung, "comboBox_ger_abteilung");
            this.comboBox_ger_abteilung.Name = "comboBox_ger_abteilung";
            this.comboBox_ger_abteilung.SelectedIndexChanged += new System.EventHandler(this.comboBox_ger_abteilung_SelectedIndexChanged);
            this.comboBox_ger_abteilung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // comboBox_ger_hersteller
            // 
            this.comboBox_ger_hersteller.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
            resources.ApplyResources(this.comboBox_ger_hersteller, "comboBox_ger_hersteller");
            this.comboBox_ger_hersteller.Name = "comboBox_ger_hersteller";
            this.comboBox_ger_hersteller.SelectedIndexChanged += new System.EventHandler(this.comboBox_ger_hersteller_SelectedIndexChanged);
            this.comboBox_ger_hersteller.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // comboBox_ger_bezeichnung
            // 
            this.comboBox_ger_bezeichnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
            resources.ApplyResources(this.comboBox_ger_bezeichnung, "comboBox_ger_bezeichnung");
            this.comboBox_ger_bezeichnung.Name = "comboBox_ger_bezeichnung";
            this.comboBox_ger_bezeichnung.SelectedIndexChanged += new System.EventHandler(this.comboBox_ger_bezeichnung_SelectedIndexChanged);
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
            // textBox_ger_pr_ablauf
            // 
            this.textBox_ger_pr_ablauf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_ger_pr_ablauf, "textBox_ger_pr_ablauf");
            this.textBox_ger_pr_ablauf.Name = "textBox_ger_pr_ablauf";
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
            this.gradientFilledButton_zusatz_pruefung.StartColor = System.Drawing.Color.FromArgb(((int)(((byte)(192)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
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
            // label_ger_next_pruefung
            // 
            resources.ApplyResources(this.label_ger_next_pruefung, "label_ger_next_pruefung");
            this.label_ger_next_pruefung.Name = "label_ger_next_pruefung";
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
            // comboBox_ger_pr_ablauf
            // 
            resources.ApplyResources(this.comboBox_ger_pr_ablauf, "comboBox_ger_pr_ablauf");
            this.comboBox_ger_pr_ablauf.Name = "comboBox_ger_pr_ablauf";
            this.comboBox_ger_pr_ablauf.LostFocus += new System.EventHandler(this.comboBox_ger_pr_ablauf_LostFocus);
            this.comboBox_ger_pr_ablauf.SelectedIndexChanged += new System.EventHandler(this.comboBox_ger_pr_ablauf_SelectedIndexChanged);
            this.comboBox_ger_pr_ablauf.GotFocus += new System.EventHandler(this.comboBox_ger_pr_ablauf_GotFocus);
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
            // panel_new_kunde
            // 
            resources.ApplyResources(this.panel_new_kunde, "panel_new_kunde");
            this.panel_new_kunde.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_new_kunde.Controls.Add(this.label_anspr_rufnummer);
            this.panel_new_kunde.Controls.Add(this.textBox_anspr_rufnummer);
            this.panel_new_kunde.Controls.Add(this.label_abteilung);
            this.panel_new_kunde.Controls.Add(this.textBox_abteilung);
            this.panel_new_kunde.Controls.Add(this.label_anspr_partner);
            this.panel_new_kunde.Controls.Add(this.textBox_anspr_partner);
            this.panel_new_kunde.Controls.Add(this.label_kunden_email);
            this.panel_new_kunde.Controls.Add(this.textBox_kunden_email);
            this.panel_new_kunde.Controls.Add(this.label_kunden_fax);
            this.panel_new_kunde.Controls.Add(this.textBox_kunden_fax);
            this.panel_new_kunde.Controls.Add(this.label_anspr_email);
            this.panel_new_kunde.Controls.Add(this.textBox_anspr_email);
            this.panel_new_kunde.Controls.Add(this.label_kunde_plz);
            this.panel_new_kunde.Controls.Add(this.textBox_kunde_plz);
            this.panel_new_kunde.Controls.Add(this.label_kunde_bemerkung);
            this.panel_new_kunde.Controls.Add(this.textBox_kunde_bemerkung);
            this.panel_new_kunde.Controls.Add(this.label_kunde_rufnummer);
            this.panel_new_kunde.Controls.Add(this.textBox_kunde_rufnummer);
            this.panel_new_kunde.Controls.Add(this.label_kunde_strasse);
            this.panel_new_kunde.Controls.Add(this.textBox_kunde_adresse);
            this.panel_new_kunde.Controls.Add(this.label_kunde_wohnort);
            this.panel_new_kunde.Controls.Add(this.label_kunde_name);
            this.panel_new_kunde.Controls.Add(this.textBox_kunde_wohnort);
            this.panel_new_kunde.Controls.Add(this.textBox_kunde_name);
            this.panel_new_kunde.Name = "panel_new_kunde";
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
            // 
            // label_abteilung
            // 
            resources.ApplyResources(this.label_abteilung, "label_abteilung");
            this.label_abteilung.Name = "label_abteilung";
            // 
            // textBox_abteilung
            // 
            this.textBox_abteilung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_abteilung, "textBox_abteilung");
            this.textBox_abteilung.Name = "textBox_abteilung";
            this.textBox_abteilung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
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
            // 
            // label_kunde_bemerkung
            // 
            resources.ApplyResources(this.label_kunde_bemerkung, "label_kunde_bemerkung");
            this.label_kunde_bemerkung.Name = "label_kunde_bemerkung";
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
            // 
            // textBox_kunde_name
            // 
            this.textBox_kunde_name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
            resources.ApplyResources(this.textBox_kunde_name, "textBox_kunde_name");
            this.textBox_kunde_name.Name = "textBox_kunde_name";
            this.textBox_kunde_name.GotFocus += new System.EventHandler(this.textBox_GotFocus);
            // 
            // panel_vde_auswahl
            // 
            this.panel_vde_auswahl.BackColor = System.Drawing.Color.LemonChiffon;
            this.panel_vde_auswahl.Controls.Add(this.button_pr_ablauf_701);
            this.panel_vde_auswahl.Controls.Add(this.button_pr_ablauf_751);
            resources.ApplyResources(this.panel_vde_auswahl, "panel_vde_auswahl");
            this.panel_vde_auswahl.Name = "panel_vde_auswahl";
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
            // button_pr_ablauf_sk3
            // 
            this.button_pr_ablauf_sk3.BackColor = System.Drawing.Color.LemonChiffon;
            resources.ApplyResources(this.button_pr_ablauf_sk3, "button_pr_ablauf_sk3");
            this.button_pr_ablauf_sk3.Name = "button_pr_ablauf_sk3";
            this.button_pr_ablauf_sk3.Click += new System.EventHandler(this.button_pr_ablauf_sk3_Click);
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
            // timer_combobox
            // 
            this.timer_combobox.Tick += new System.EventHandler(this.timercombobox_Tick);
            // 
            // AutoForm
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.BackColor = System.Drawing.Color.RoyalBlue;
            resources.ApplyResources(this, "$this");
            this.ControlBox = false;
            this.Controls.Add(this.panel_sk_auswahl);
            this.Controls.Add(this.panel_vde_auswahl);
            this.Controls.Add(this.panel_new_kunde);
            this.Controls.Add(this.panel_new_ger);
            this.Controls.Add(this.panel_auswahl);
            this.Controls.Add(this.panel_main_tasten);
            this.KeyPreview = true;
            this.Name = "AutoForm";
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Deactivate += new System.EventHandler(this.AutoForm_Deactivate);
            this.Load += new System.EventHandler(this.AutoForm_Load);
            this.Activated += new System.EventHandler(this.AutoForm_Activated);
            this.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.AutoForm_KeyPress);
            this.panel_main_tasten.ResumeLayout(false);
            this.panel_auswahl.ResumeLayout(false);
            this.panel_new_ger.ResumeLayout(false);
            this.panel_new_kunde.ResumeLayout(false);
            this.panel_vde_auswahl.ResumeLayout(false);
            this.panel_sk_auswahl.ResumeLayout(false);
            this.ResumeLayout(false);

        }
    }
}
