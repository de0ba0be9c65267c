/*
 * Sets up the setup form: it fills every label, checkbox and radio button with localized text,
 * hides the detail panels, reads device data, and opens the page chosen by
 * MainForm.setup_parameter. The form registers itself as mySetupForm on the scanner port and the
 * RFID object when it loads, activates or returns to its start view, and clears both references
 * when it deactivates. SetGrundstellungSetUp returns the form to its selection panel. The delete
 * button removes either a customer or a device, depending on which panel is visible. After a
 * successful delete it sets change flags on AutoForm and PrueflingsAuswahl and resets the form to
 * database selection.
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Data.Common;
using System.Net.NetworkInformation;
using System.Security.Cryptography;
using System.Data.SqlClient;
using System.Text;
using System.Windows.Forms.VisualStyles;



namespace Miteza
{
    public partial class SetupForm : Form
    {
        /// <summary>
        /// Load runs in a fixed order: captions first, then panel hiding, then the port read and
        /// GetGwDat, then the visibility check, and only then Show and the page dispatch. So any
        /// handler reached from the switch finds texts and data already in place. The wait cursor
        /// is cleared at both the start and the end, so the form never opens with a busy cursor.
        /// </summary>
        private void SetupForm_Load(object sender, EventArgs e)
        {
            MainForm.WaitCursorClr();


            // Each caption comes from the text table by an exact key. The key suffixes are not
            // uniform: some end in "_str", some have none (for example the heitz label), and one
            // ends in "_str1". So a caption can only be renamed by matching its key exactly as
            // written here.
            this.Text = Program.Texte.GetString("setup_frm_auswahl_str");
            label_gw_rsl_701_702.Text = Program.Texte.GetString("setup_frm_label_gw_rsl_701_702_str");
            label_gw_rsl_751.Text = Program.Texte.GetString("setup_frm_label_gw_rsl_751_str");
            label_gw_rsl_x.Text = Program.Texte.GetString("setup_frm_label_gw_rsl_x_str");
            label_gw_rsl_laeng.Text = Program.Texte.GetString("setup_frm_label_gw_rsl_laeng_str");
            label_gw_rsl_leit_quersch.Text = Program.Texte.GetString("setup_frm_label_gw_rsl_leit_quersch_str");
            label_gw_riso_skl1.Text = Program.Texte.GetString("setup_frm_label_gw_riso_skl1_str");
            label_gw_riso_skl1_heitz.Text = Program.Texte.GetString("setup_frm_label_gw_riso_skl1_heitz");
            label_gw_riso_skl2.Text = Program.Texte.GetString("setup_frm_label_gw_riso_skl2_str");
            label_gw_riso_skl3.Text = Program.Texte.GetString("setup_frm_label_gw_riso_skl3_str");
            label_gw_riso_vde751_skl1.Text = Program.Texte.GetString("setup_frm_label_gw_riso_vde751_skl1_str");
            label_gw_riso_vde751_skl2.Text = Program.Texte.GetString("setup_frm_label_gw_riso_vde751_skl2_str");
            label_gw_riso_vde751_cf.Text = Program.Texte.GetString("setup_frm_label_gw_riso_vde751_cf_str");
            label_gw_riso_spg_prim_pe.Text = Program.Texte.GetString("setup_frm_label_gw_riso_spg_prim_pe_str");
            label_gw_riso_spg_sek_pe.Text = Program.Texte.GetString("setup_frm_label_gw_riso_spg_sek_pe_str");
            label_gw_riso_spg_prim_sek.Text = Program.Texte.GetString("setup_frm_label_gw_riso_spg_prim_sek_str");

            label_gw_iea_skl1.Text = Program.Texte.GetString("setup_frm_label_gw_iea_skl1_str");
            label_gw_iea_skl2.Text = Program.Texte.GetString("setup_frm_label_gw_iea_skl2_str");
            label_gw_iea_vde751_skl1.Text = Program.Texte.GetString("setup_frm_label_gw_iea_vde751_skl1_str");
            label_gw_iea_vde751_skl2.Text = Program.Texte.GetString("setup_frm_label_gw_iea_vde751_skl2_str");
            label_gw_iea_vde751_anm_1.Text = Program.Texte.GetString("setup_frm_label_gw_iea_vde751_anm_1");
            label_gw_iea_vde751_anm_2.Text = Program.Texte.GetString("setup_frm_label_gw_iea_vde751_anm_2");
            label_gw_iea_vde751_roent_m_sl.Text = Program.Texte.GetString("setup_frm_label_gw_iea_vde751_roent_m_sl");
            label_gw_iea_vde751_roent_o_sl.Text = Program.Texte.GetString("setup_frm_label_gw_iea_vde751_roent_o_sl");
            label_gw_iea_pabl_bf.Text = Program.Texte.GetString("setup_frm_label_gw_iea_pabl_bf");
            label_gw_iea_pabl_cf.Text = Program.Texte.GetString("setup_frm_label_gw_iea_pabl_cf");

            label_gw_iabl_skl1.Text = Program.Texte.GetString("setup_frm_label_gw_iabl_skl1_str");
            label_gw_iabl_skl2.Text = Program.Texte.GetString("setup_frm_label_gw_iabl_skl2_str");
            label_gw_iabl_vde751_skl1.Text = Program.Texte.GetString("setup_frm_label_gw_iabl_vde751_skl1_str");
            label_gw_iabl_vde751_skl2.Text = Program.Texte.GetString("setup_frm_label_gw_iabl_vde751_skl2_str");
            label_gw_iabl_vde751_anm_1_3.Text = Program.Texte.GetString("setup_frm_label_gw_iabl_vde751_anm_1_3");
            label_gw_iabl_vde751_anm_2.Text = Program.Texte.GetString("setup_frm_label_gw_iabl_vde751_anm_2");
            label_gw_iabl_pabl_bf_ac.Text = Program.Texte.GetString("setup_frm_label_gw_iabl_pabl_bf_ac");
            label_gw_iabl_pabl_cf_ac.Text = Program.Texte.GetString("setup_frm_label_gw_iabl_pabl_cf_ac");
            label_gw_ib_id_skl1.Text = Program.Texte.GetString("setup_frm_label_gw_ib_id_skl1_str");
            label_gw_ib_id_skl2.Text = Program.Texte.GetString("setup_frm_label_gw_ib_id_skl2_str");
            label_gw_ib.Text = Program.Texte.GetString("setup_frm_label_gw_ib_str");
            label_gw_funkt_if_skl1.Text = Program.Texte.GetString("setup_frm_label_gw_funkt_if_skl1_str");
            label_gw_funkt_if_skl2.Text = Program.Texte.GetString("setup_frm_label_gw_funkt_if_skl2_str");
            label_gw_funkt_vde751_skl1.Text = Program.Texte.GetString("setup_frm_label_gw_funkt_vde751_skl1_str");
            label_gw_funkt_vde751_skl2.Text = Program.Texte.GetString("setup_frm_label_gw_funkt_vde751_skl2_str");
            label_gw_upe.Text = Program.Texte.GetString("setup_frm_label_gw_pelv_upe_str");
            label_gw_rleitung.Text = Program.Texte.GetString("setup_frm_label_gw_kabel_rleitung_str");
            label_gw_leit_laenge.Text = Program.Texte.GetString("setup_frm_label_gw_kabel_leit_laenge_str");
            label_gw_leit_quersch.Text = Program.Texte.GetString("setup_frm_label_gw_kabel_leit_quersch_str");
            label_gw_anz_leiter.Text = Program.Texte.GetString("setup_frm_label_gw_kabel_anz_leiter_str");

            label_sys_ger_vers.Text = Program.Texte.GetString("setup_frm_label_ger_vers_str");
            label_sys_ger_snr.Text = Program.Texte.GetString("setup_frm_label_ger_snr_str");

            label_gw_test_zeit.Text = Program.Texte.GetString("setup_frm_label_gw_system_test_zeit_str");
            label_gw_sabsch_zeit.Text = Program.Texte.GetString("setup_frm_label_gw_system_sabsch_zeit_str");
            label_gw_r_stecker_konst.Text = Program.Texte.GetString("setup_frm_label_gw_system_r_stecker_konst_str");

            label_db_name.Text = Program.Texte.GetString("setup_frm_str_label_db_name");
            label_kunde_name.Text = Program.Texte.GetString("setup_frm_str_label_kunde_name");
            label_kunde_strasse.Text = Program.Texte.GetString("setup_frm_str_label_kunde_strasse");
            label_kunde_plz.Text = Program.Texte.GetString("setup_frm_str_label_kunde_plz");
            label_kunde_wohnort.Text = Program.Texte.GetString("setup_frm_str_label_kunde_wohnort");
            label_kunde_rufnummer.Text = Program.Texte.GetString("setup_frm_str_label_kunde_rufnummer");
            label_kunden_fax.Text = Program.Texte.GetString("setup_frm_str_label_kunde_fax_str");
            label_kunden_email.Text = Program.Texte.GetString("setup_frm_str_label_kunde_email_str");
            label_anspr_partner.Text = Program.Texte.GetString("setup_frm_str_label_kunde_partner_str");
            label_abteilung.Text = Program.Texte.GetString("setup_frm_str_label_abteilung_str");
            label_anspr_rufnummer.Text = Program.Texte.GetString("setup_frm_str_label_anspr_rufnummer_str1");
            label_anspr_email.Text = Program.Texte.GetString("setup_frm_str_label_anspr_email_str");
            label_kunde_bemerkung.Text = Program.Texte.GetString("setup_frm_str_label_kunde_bemerkung");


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
            label_ger_next_pruefung.Text = Program.Texte.GetString("setup_frm_label_ger_next_pruefung");
            label_ger_pr_ablauf.Text = Program.Texte.GetString("setup_frm_label_ger_pr_ablauf");
            label_ger_bemerkung.Text = Program.Texte.GetString("setup_frm_label_ger_bemerkung");


            label_pruefer_firma.Text = Program.Texte.GetString("setup_frm_label_pruefer_firma");
            label_pruefer_ort.Text = Program.Texte.GetString("setup_frm_label_pruefer_ort");
            label_pruefer_auftrag.Text = Program.Texte.GetString("setup_frm_label_pruefer_auftrag");
            label_pruefer_pruefer.Text = Program.Texte.GetString("setup_frm_label_pruefer_pruefer");



            label_bt_adr.Text = Program.Texte.GetString("setup_frm_label_bt_adr_str");
            label_pin_code.Text = Program.Texte.GetString("setup_frm_label_pin_code_str");

            label_pr_typ.Text = Program.Texte.GetString("setup_frm_label_pr_typ_str");
            radioButton_bt.Text = Program.Texte.GetString("setup_frm_radioButton_bt_str");
            radioButton_rs232.Text = Program.Texte.GetString("setup_frm_radioButton_rs232_str");
            // The control name ends in "_cmp_10bt" but its key ends in "_cmp_str", so the control
            // name cannot be used to derive the key.
            radioButton_cmp_10bt.Text = Program.Texte.GetString("setup_frm_radioButton_cmp_str");
            radioButton_bm.Text = Program.Texte.GetString("setup_frm_radioButton_bm_str");

            checkBox_nullkalibr.Text = Program.Texte.GetString("setup_frm_checkBox_nullkalibr_str");
            checkBox_sondenkalibr.Text = Program.Texte.GetString("setup_frm_checkBox_sondenkalibr_str");
            checkBox_kabelkalibr.Text = Program.Texte.GetString("setup_frm_checkBox_kabelkalibr_str");
            checkBox_netz_umpol.Text = Program.Texte.GetString("setup_frm_checkBox_netz_umpol_str");
            checkBox_hupe.Text = Program.Texte.GetString("setup_frm_checkBox_hupe_str");
            checkBox_short_test.Text = Program.Texte.GetString("setup_frm_checkBox_short_test_str");
            checkBox_stand_pr_ablauf.Text = Program.Texte.GetString("setup_frm_checkBox_stand_pr_ablauf_str");
            checkBox_kunden_pr_ablauf.Text = Program.Texte.GetString("setup_frm_checkBox_kunden_pr_ablauf_str");
            checkBox_wiederholung.Text = Program.Texte.GetString("setup_frm_checkBox_wiederholung_str");
            checkBox_db_backup.Text = Program.Texte.GetString("setup_frm_checkBox_db_backup_str");

            radioButton_barcode.Text = Program.Texte.GetString("setup_frm_radioButton_barcode_str");
            radioButton_rifd.Text = Program.Texte.GetString("setup_frm_radioButton_rifd_str");
            radioButton_pc.Text = Program.Texte.GetString("setup_frm_radioButton_pc_str");
            radioButton_drucker.Text = Program.Texte.GetString("setup_frm_radioButton_drucker_str");
            // This checkbox reuses the key of checkBox_netz_umpol, so both controls always show
            // the same caption.
            checkBox_netz_umpol_herst_dat.Text = Program.Texte.GetString("setup_frm_checkBox_netz_umpol_str");

            checkBox_pr_abl_sichtpr.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_sichtpr_str");
            checkBox_pr_abl_anschl_test.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_anschl_test_str");
            checkBox_pr_abl_rpe_200.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_rpe_200_str");
            checkBox_pr_abl_rpe_10.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_rpe_10_str");
            checkBox_pr_abl_riso_prim_pe.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_riso_prim_pe_str");
            checkBox_pr_abl_riso_sek_pe.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_riso_sek_pe_str");
            checkBox_pr_abl_riso_prim_sek.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_riso_prim_sek_str");
            checkBox_pr_abl_ipe_diff.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_ipe_diff_str");
            checkBox_pr_abl_ipe_dir.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_ipe_dir_str");
            checkBox_pr_abl_ipe_ers.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_ipe_ers_str");
            checkBox_pr_abl_ipe_zange.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_ipe_zange_str");
            checkBox_pr_abl_iber_diff.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_iber_diff_str");
            checkBox_pr_abl_iber_dir.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_iber_dir_str");
            checkBox_pr_abl_iber_ers.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_iber_ers_str");
            checkBox_pr_abl_iber_zange.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_iber_zange_str");
            checkBox_pr_abl_iabl_diff.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_iabl_diff_str");
            checkBox_pr_abl_iabl_dir.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_iabl_dir_str");
            checkBox_pr_abl_iabl_ers.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_iabl_ers_str");
            checkBox_pr_abl_iabl_zange.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_iabl_zange_str");
            checkBox_pr_abl_funkt_diff.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_funkt_diff_str");
            checkBox_pr_abl_funkt_zange.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_funkt_zange_str");
            checkBox_pr_abl_kabel.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_kabel_str");
            checkBox_pr_abl_pelv.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_pelv_str");
            checkBox_pr_abl_sk1.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_skl1_str");
            checkBox_pr_abl_sk2.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_skl2_str");
            checkBox_pr_abl_sk3.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_skl3_str");
            checkBox_pr_abl_701_702.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_701_702_str");
            checkBox_pr_abl_751.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_751_str");
            checkBox_pr_abl_pabl_dir.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_pabl_dir_str");
            checkBox_pr_abl_pabl_ers.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_pabl_ers_str");
            checkBox_pr_abl_bf.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_bf_str");
            checkBox_pr_abl_cf.Text = Program.Texte.GetString("setup_frm_checkBox_pr_abl_cf_str");

            // Only these six panels are hidden here; panel_ger, panel_kunde, panel_db_setup and
            // panel_new_pr_ablauf are hidden by SetGrundstellungSetUp, which runs below for most
            // setup_parameter values.
            panel_pr_ablauf.Visible = false;
            panel_kalibr.Visible = false;
            panel_sys_daten.Visible = false;
            panel_pruefer.Visible = false;
            panel_vde_auswahl.Visible = false;
            panel_sk_auswahl.Visible = false;

            // The port read is started before GetGwDat. Application.DoEvents then processes the
            // window messages that are already queued, so the UI stays responsive while the read
            // is pending.
            MainForm.myMessPort.ReadDaten(false, 16, Daten.NACH_KEINE);
            Application.DoEvents();

            MainForm.myDaten.GetGwDat();

            // The reverse-polarity checkbox is shown only when CheckHerstEinstellung(1) returns
            // true; in every other case it is hidden, so this check sets it either way on each
            // load.
            if (MainForm.myDaten.CheckHerstEinstellung(1))
            {
                checkBox_netz_umpol.Visible = true;
            }
            else
            {
                checkBox_netz_umpol.Visible = false;
            }

 
            // The tab control stays visible only for the two values whose switch case calls
            // button_gr_werte_Click. Any other value hides it and shows the selection panel. For
            // example, 5 hides the tabs and then runs button_db_Click, while 0 hides the tabs and
            // matches no case, leaving just the selection panel.
            if ((MainForm.setup_parameter != 1) && (MainForm.setup_parameter != 6))
            {
                tabSetup.Visible = false;
                SetGrundstellungSetUp();
            }
            // The form is shown before the switch, so the click handlers it calls run on a form
            // that is already on screen.
            this.Show();
            switch (MainForm.setup_parameter)
            {
                case 1:
                    button_gr_werte_Click(this, EventArgs.Empty);
                    break;

                case 5:
                    button_db_Click(this, EventArgs.Empty);
                    break;

                case 6:
                    // Case 6 runs the same handler as case 1, but first selects the tab at
                    // zero-based index 8 (the ninth tab), so the values open on that page instead
                    // of the current one.
                    tabSetup.SelectedIndex = 8;
                    button_gr_werte_Click(this, EventArgs.Empty);
                    break;
            }

            // Registration happens after the dispatch, so this form is set as mySetupForm on both
            // objects once the chosen page is open.
            MainForm.myScanerPort.mySetupForm = this;
            MainForm.myRfid.mySetupForm = this;
            // Called a second time because the dispatched handlers run between the first clear and
            // this point.
            MainForm.WaitCursorClr();
        }


        /// <summary>
        /// Each activation re-enables and re-shows the back button and registers this form again on
        /// both objects, undoing what Deactivate cleared. form_in_aktion is set to true on the
        /// first activation, and nothing shown here sets it back to false.
        /// </summary>
        private void SetupForm_Activated(object sender, EventArgs e)
        {
            gradientFilledButton_back.Enabled = true;
            gradientFilledButton_back.Visible = true;

            MainForm.myScanerPort.mySetupForm = this;
            MainForm.myRfid.mySetupForm = this;
            if (!form_in_aktion)
            {
                form_in_aktion = true;
            }
        }

        /// <summary>
        /// While another window is active, both objects hold null instead of this form; the next
        /// Activated restores the reference. DoEvents then processes the pending messages before
        /// the deactivation finishes.
        /// </summary>
        private void SetupForm_Deactivate(object sender, EventArgs e)
        {
            MainForm.myScanerPort.mySetupForm = null;
            MainForm.myRfid.mySetupForm = null;
            Application.DoEvents();
        }

        private void SetupForm_LostFocus(object sender, EventArgs e)
        {
        }


        /// <summary>
        /// Returns to the start view: it resets the title and the back button info, sets
        /// selekt_maske_pr_ablauf to 0, hides all eight detail panels and shows only
        /// panel_setup_auswahl. Load calls it for every setup_parameter other than 1 and 6.
        /// </summary>
        private void SetGrundstellungSetUp()
        {
            this.Text = Program.Texte.GetString("setup_frm_auswahl_str");
            SetButtonBackInfo();
            selekt_maske_pr_ablauf = 0;
            panel_ger.Visible = false;
            panel_kunde.Visible = false;
            panel_db_setup.Visible = false;
            panel_pruefer.Visible = false;
            panel_pr_ablauf.Visible = false;
            panel_new_pr_ablauf.Visible = false;
            panel_vde_auswahl.Visible = false;
            panel_sk_auswahl.Visible = false;

            panel_setup_auswahl.Visible = true;


            // Refresh followed by DoEvents paints the selection panel right away, before focus
            // moves and before the scanner and RFID references are set.
            panel_setup_auswahl.Refresh();
            Application.DoEvents();
            comboBox_ident_nr.Focus();

            // Re-registers this form on both objects, because a Deactivate earlier may have set
            // them to null.
            MainForm.myScanerPort.mySetupForm = this;
            MainForm.myRfid.mySetupForm = this;
        }

        /// <summary>
        /// The visible panel decides what is deleted. panel_kunde is checked first, so if it is
        /// visible a customer is deleted even when panel_ger is visible too. If neither panel is
        /// visible, the method only switches the wait cursor on and off.
        /// </summary>
        private void gradientFilledButton_del_Click(object sender, EventArgs e)
        {
            MainForm.WaitCursorOn();
            if (panel_kunde.Visible == true)    // Weiteren Kunden löschen
            {
                // The customer combobox is passed by ref together with setup_kundenDat. Only a
                // true result clears the twelve customer text boxes and sets change_db_daten on
                // AutoForm and PrueflingsAuswahl; on false they keep their contents.
                if (MainForm.myMitezaDB.DBDelKundeDB(comboBox_datenbank.Text, ref comboBox_kunde, setup_kundenDat) == true)
                {
                    textBox_kunde_name.Text = "";
                    textBox_kunde_adresse.Text = "";
                    textBox_kunde_plz.Text = "";
                    textBox_kunde_wohnort.Text = "";
                    textBox_kunde_rufnummer.Text = "";
                    textBox_kunden_fax.Text = "";
                    textBox_kunden_email.Text = "";
                    textBox_anspr_partner.Text = "";
                    textBox_abteilung.Text = "";
                    textBox_anspr_rufnummer.Text = "";
                    textBox_anspr_email.Text = "";
                    textBox_kunde_bemerkung.Text = "";
                    AutoForm.change_db_daten = true;
                    PrueflingsAuswahl.change_db_daten = true;
                }
                // This runs whether or not the delete succeeded. It looks up the row for whatever
                // name the customer combobox shows after the delete call, then reloads the
                // department combobox from it, so the department list follows the customer now
                // selected.
                DataRow myKundenRow = null;
                myKundenRow = MainForm.myMitezaDB.DBGetKundenRowsByName(comboBox_kunde.Text);
                MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_abteilung, comboBox_datenbank.Text, IniConfig.DatenbankAbteilung, myKundenRow, 0, true, false);

                // Both delete branches end at the database selection view; the customer branch
                // goes there without asking for confirmation.
                SetGrundstellungPanelDBAuswahl();
            }
            else if (panel_ger.Visible == true) // Gerät löschen
            {
                // Only the device branch is wrapped in try/catch, and any exception in it is
                // dropped silently. Because of that, WaitCursorOff at the end still runs after a
                // failure in this branch; the customer branch has no such wrapper.
                try
                {
                    // Button2 (No) is the default, so pressing Enter does not delete anything.
                    // Answering No leaves the form as it is, including the visible panel.
                    if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_33"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                    {
                        // On success the flags are set in order: db_neu_eingelesen on
                        // PrueflingsAuswahl, AutoForm and this form, then the device mask is
                        // cleared, then the first entry is selected, then change_db_daten is set.
                        // Setting SelectedIndex to 0 on an empty combobox throws
                        // ArgumentOutOfRangeException. The catch absorbs it, so the two
                        // change_db_daten flags and SetGrundstellungPanelDBAuswahl are then
                        // skipped.
                        if (MainForm.myMitezaDB.DBDelGeraetDB(comboBox_ident_nr, comboBox_datenbank.Text, comboBox_kunde.Text) == true)
                        {
                            PrueflingsAuswahl.db_neu_eingelesen = true;
                            AutoForm.db_neu_eingelesen = true;
                            db_neu_eingelesen = true;
                            // The empty string and true are handed to GrundstellungGerDatenForm,
                            // which clears the device data mask and puts it back into its start
                            // state, as the comment after the call says.
                            GrundstellungGerDatenForm("", true);  // Gerätedatenmaske löschen und in Grundstellung bringen
                            comboBox_ident_nr.SelectedIndex = 0;
                            AutoForm.change_db_daten = true;
                            PrueflingsAuswahl.change_db_daten = true;
                        }
                        // Runs after every confirmed Yes, whether the database delete returned
                        // true or false. It is skipped only when an exception jumps to the catch.
                        SetGrundstellungPanelDBAuswahl();
                    }
                }
                catch (Exception)
                {
                }
            }
            // Pairs with WaitCursorOn at the start of the method; it runs on every path that does
            // not leave through an exception from the customer branch.
            MainForm.WaitCursorOff();
        }



    }
}
