/*
 * Handles the device-data part of the setup form. It switches which test-sequence check boxes can
 * be used and keeps some check box pairs from both being ticked. When an ident number arrives, it
 * routes it one of three ways: into the open device panel, through a storage-card and RFID read,
 * or through a database lookup. It also resets or fills the device fields, works out the next test
 * date and conductor resistances, and checks numeric entries. Several methods share form fields
 * such as db_neu_eingelesen, save_pruefintervall and textBoxObj, and MainForm.eingabe_zusatzdat.
 * The SetButtonBack methods lay out the top button bar for each panel.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Drawing;
using System.Data;
using System.Net.Sockets;
using InTheHand.Net;
using InTheHand.Net.Sockets;
using System.Data.SqlServerCe;

namespace Miteza
{
    public partial class SetupForm : Form
    {
        /// <summary>
        /// Splits the check boxes into two groups driven by checkBox_pr_abl_751. When it is ticked,
        /// the ipe, iber and pelv boxes are disabled and the iabl, pabl, bf and cf boxes are
        /// enabled; unticking reverses this. Only the boxes being disabled are also cleared.
        /// checkBox_pr_abl_pelv is disabled but keeps its checked state, because it is missing from
        /// the clearing block.
        /// </summary>
        private void SetCheckBox751()
        {
            checkBox_pr_abl_ipe_diff.Enabled = !checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_ipe_dir.Enabled = !checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_ipe_ers.Enabled = !checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_ipe_zange.Enabled = !checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_iber_diff.Enabled = !checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_iber_dir.Enabled = !checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_iber_ers.Enabled = !checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_iber_zange.Enabled = !checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_pelv.Enabled = !checkBox_pr_abl_751.Checked;
            if (checkBox_pr_abl_751.Checked)
            {
                checkBox_pr_abl_ipe_diff.Checked = false;
                checkBox_pr_abl_ipe_dir.Checked = false;
                checkBox_pr_abl_ipe_ers.Checked = false;
                checkBox_pr_abl_ipe_zange.Checked = false;
                checkBox_pr_abl_iber_diff.Checked = false;
                checkBox_pr_abl_iber_dir.Checked = false;
                checkBox_pr_abl_iber_ers.Checked = false;
                checkBox_pr_abl_iber_zange.Checked = false;
            }
            checkBox_pr_abl_iabl_diff.Enabled = checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_iabl_dir.Enabled = checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_iabl_ers.Enabled = checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_iabl_zange.Enabled = checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_pabl_dir.Enabled = checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_pabl_ers.Enabled = checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_bf.Enabled = checkBox_pr_abl_751.Checked;
            checkBox_pr_abl_cf.Enabled = checkBox_pr_abl_751.Checked;
            if (!checkBox_pr_abl_751.Checked)
            {
                checkBox_pr_abl_iabl_diff.Checked = false;
                checkBox_pr_abl_iabl_dir.Checked = false;
                checkBox_pr_abl_iabl_ers.Checked = false;
                checkBox_pr_abl_iabl_zange.Checked = false;
                checkBox_pr_abl_pabl_dir.Checked = false;
                checkBox_pr_abl_pabl_ers.Checked = false;
                checkBox_pr_abl_bf.Checked = false;
                checkBox_pr_abl_cf.Checked = false;
            }
        }

        /// <summary>
        /// Lets only one of the two rpe boxes stay ticked: clicking one unchecks the other. The
        /// clicked box is not forced on, so both can end up unticked.
        /// </summary>
        private void checkBox_rpe_Click(object sender, EventArgs e)
        {
            // den 10 auf 200 mOhm umschalten
            if (checkBox_pr_abl_rpe_200.Equals(sender))
            {
                checkBox_pr_abl_rpe_10.Checked = false;
            }
            // den 200 auf 10 mOhm umschalten
            else if (checkBox_pr_abl_rpe_10.Equals(sender))
            {
                checkBox_pr_abl_rpe_200.Checked = false;
            }
        }

        /// <summary>
        /// Same exclusive-pair rule as the rpe boxes, applied to the diff and zange function check
        /// boxes.
        /// </summary>
        private void checkBox_funkt_Click(object sender, EventArgs e)
        {
            // den Differenzstoststrom auf Zange umschalten
            if (checkBox_pr_abl_funkt_diff.Equals(sender))
            {
                checkBox_pr_abl_funkt_zange.Checked = false;
            }
            // den Zange auf Differenzstoststrom umschalten
            else if (checkBox_pr_abl_funkt_zange.Equals(sender))
            {
                checkBox_pr_abl_funkt_diff.Checked = false;
            }
        }



        /// <summary>
        /// Routes a scanned or entered ident number. If the device panel is open, the number only
        /// goes into its text box. Otherwise a non-zero CheckStorageCard result takes the
        /// RFID/storage path, and any other result takes the database path. The wait cursor set
        /// here is cleared at the end.
        /// </summary>
        public void SetIdentNr(string ident_nr)
        {
            // Holding thisLock means a second call cannot run while the first is still reading
            // RFID data or rebuilding the combo boxes.
            lock (thisLock)
            {
                GeraeteDat myGeraeteDat = new GeraeteDat();
                Ergebnisse myErgebnisse = new Ergebnisse();
                MwDat myMwDat;
                Veltevex700Dat myZalsazoDat;

                MainForm.WaitCursorOn();

                // im Panel Gerätedaten, dann kein Init über S/N
                if (panel_ger.Visible)
                {
                    textBox_ger_ident_nr.Text = ident_nr;
                }
                // Kontrolle PseudoIdNr
                else if (MainForm.CheckStorageCard(!MainForm.myDeviceNotifications.Com8, true) != 0)  // PseudoIdNr wurde eingelesen
                {
                    // Clears the database, customer and ident selections so nothing from an
                    // earlier database lookup is shown next to the RFID record.
                    comboBox_datenbank.Items.Clear();
                    comboBox_kunde.Items.Clear();
                    comboBox_ident_nr.Items.Clear();
                    textBox_anz_pruefl.Text = "";

                    if (MainForm.myDeviceNotifications.Com8)
                    {
                        // The read/write flag for 8 is set first, and the code then waits for it
                        // to change before reading. The three Get calls therefore come after that
                        // wait.
                        MainForm.myRfid.SetReadWriteKennung(8, true);
                        MainForm.myRfid.WaitReadWriteChange(8, false);
                        myGeraeteDat = MainForm.myRfid.GetGeraeteDat();
                        myErgebnisse = MainForm.myRfid.GetErgebnisse();
                        myMwDat = MainForm.myRfid.GetMwDat();

                        // im Speicher ablegen
                        MainForm.myDaten.SetGeraeteDat(myGeraeteDat);
                        MainForm.myDaten.SetErgebnisse(myErgebnisse);
                        MainForm.myDaten.SetMwDat(myMwDat);

                        // Reads back from myDaten right after the three Set calls, so the
                        // Ergebnisse values used below are the ones just read from RFID.
                        myZalsazoDat = MainForm.myDaten.GetVeltevex700Dat();

                        comboBox_pruef_datum.Items.Clear();
                        // The handler is detached while the date list is rebuilt, so setting
                        // SelectedIndex to 0 does not fire it. It is attached again outside the
                        // try, so a date that fails to convert still leaves the handler in place.
                        comboBox_pruef_datum.SelectedIndexChanged -= new System.EventHandler(comboBox_pruef_datum_SelectedIndexChanged);

                        try
                        {
                            // Only a date later than the minimum date is listed. An unparsable
                            // pr_datum is caught, and the combo then stays empty.
                            if (Convert.ToDateTime(myErgebnisse.pr_datum) > Convert.ToDateTime("01.01.0001"))
                            {
                                comboBox_pruef_datum.Items.Add(Convert.ToDateTime(myErgebnisse.pr_datum));
                                comboBox_pruef_datum.SelectedIndex = 0;
                            }
                        }
                        catch (Exception)
                        {
                        }

                        comboBox_pruef_datum.SelectedIndexChanged += new System.EventHandler(comboBox_pruef_datum_SelectedIndexChanged);
                        
                        if (comboBox_pruef_datum.Visible)
                        {
                            // Opens the measurement view as a modal dialog with no_save set. It is
                            // created once and reused, and it is configured through static fields
                            // set just before ShowDialog.
                            if (panel_db_setup.Visible && dateTimePicker_datum_messwert.Visible)
                            {
                                if (MainForm.MessWertAnzeigeFrm == null)
                                    MainForm.MessWertAnzeigeFrm = new MessWertAnzeige();

                                MessWertAnzeige.mypr_ablauf = myZalsazoDat.Ergebnisse.pr_ablauf;
                                MessWertAnzeige.mypr_ablauf_test = myZalsazoDat.Ergebnisse.pr_ablauf_gestestet;
                                MessWertAnzeige.mypr_ablauf_not_ok = myZalsazoDat.Ergebnisse.pr_ablauf_ok;
                                MessWertAnzeige.mysel_identnr = false;

                                MessWertAnzeige.no_save = true;
                                MessWertAnzeige.form_in_aktion = false;
                                MainForm.MessWertAnzeigeFrm.ShowDialog();
                            }
                        }
                        else if (panel_db_setup.Visible)
                        {
                            // Without the measurement view, the RFID record is loaded into the
                            // device fields. The device panel then opens with the delete button
                            // and the test-sequence combo filled from the GeraeteDat just stored.
                            SetGerDatenForm(myGeraeteDat);
                            OpenNewGeraetPanal(true, true, false);
                        }
                    }
                }
                else // normale Pruefung 
                {
                    // Database path: the database is reloaded first, and a positive result from
                    // DBFindBenn700Geraete_ID means the device exists.
                    ReadDatenbank();

                    if (MainForm.myMitezaDB.DBFindBenn700Geraete_ID(ident_nr) > 0)
                    {
                        if (comboBox_ident_nr.Items.Contains(ident_nr))
                        {
                            comboBox_ident_nr.Focus();
                            // Setting Text to a listed entry changes the selection and raises the
                            // handler. When the text already matches, no change event fires, so
                            // the handler is called directly to load the record anyway.
                            if (comboBox_ident_nr.Text != ident_nr)
                                comboBox_ident_nr.Text = ident_nr;
                            else
                            {
                                comboBox_ident_nr_SelectedIndexChanged(this, EventArgs.Empty);
                            }
                            comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                        }
                    }
                    else // nicht gefunden
                    {
                        // The No button is the default. Yes starts a new device with this ident
                        // number and opens the sequence choice panel instead of the database
                        // panel.
                        if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_55"), Program.Texte.GetString("msg_str_caption_3"),
                            MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                        {
                            // für dieses Gerät ist noch kein Prüfablauf angelegt
                            GrundstellungGerDatenForm(ident_nr, true);
                            // Set before the panels are switched; the flag marks that the device
                            // form now holds a new device rather than a loaded one.
                            button_neues_geraet = true;
                            panel_db_setup.Visible = false;
                            panel_vde_auswahl.Visible = true;
                            SetButtonBackInfo();
                        }
                        else
                        {
                            comboBox_ident_nr.Items.Remove(ident_nr);
                            // The handler is detached so that falling back to index 0 does not
                            // load that entry. Index 0 is set only if the list still holds at least
                            // one item after the removal.
                            comboBox_ident_nr.SelectedIndexChanged -= new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                            if (comboBox_ident_nr.Items.Count > 0)
                                comboBox_ident_nr.SelectedIndex = 0;
                            comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                        }
                    }
                }

                MainForm.WaitCursorClr();
            }
        }

        // definierter Grundstand der Geraetedaten
        // und einlesen der Werte aus den direkten Auswahlboxen am Panel panel_db_setup_001
        private void GrundstellungGerDatenForm(string ident_nr, bool set_iniconfig)
        {
            // Resets the device fields to defaults for a new device with the given ident number.
            // The choice lists for description, maker and department are refilled only when the
            // database was reloaded or set_iniconfig is true.
            DataRow krow = null;

            MainForm.WaitCursorOn();

            DefaultGwDat myDGwDat = MainForm.myDaten.GetDefaultGwDat();

            textBox_ger_ident_nr.Text = ident_nr;

            textBox_ger_bezeichnung.Text = "";
            textBox_ger_hersteller.Text = "";
            textBox_ger_serien_nr.Text = "";

            // Looks up the customer row matching the name in comboBox_kunde; it is passed to the
            // three combo fill calls below.
            krow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);

            // IniConfig einlesen
            if (db_neu_eingelesen || set_iniconfig)
            {
                MainForm.myMitezaDB.DBSetComboBoxBezeichnung(ref comboBox_ger_bezeichnung, comboBox_datenbank.Text,
                    Program.Texte.GetString("auto_frm_alle_anzeigen"), IniConfig.DatenbankBezeichnung, krow, false, false);

                MainForm.myMitezaDB.DBSetComboBoxHersteller(ref comboBox_ger_hersteller, comboBox_datenbank.Text,
                    Program.Texte.GetString("auto_frm_alle_anzeigen"), IniConfig.DatenbankHersteller, krow, false, false);

                MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_ger_abteilung, comboBox_datenbank.Text, comboBox_abteilung.Text, krow, 0, false, true);

                // Cleared so later resets skip the refill until the database is read in again.
                db_neu_eingelesen = false;
            }

            // When the department filter shows the 'show all' text, the new device gets an empty
            // department instead of that text.
            if (comboBox_abteilung.Text != Program.Texte.GetString("auto_frm_alle_anzeigen"))
                textBox_ger_abteilung.Text = comboBox_abteilung.Text;
            else
                textBox_ger_abteilung.Text = "";

            textBox_ger_bemerkung.Text = "";

            // Reuses the last interval. If none is stored, it defaults to 12 and stores that, so
            // the next reset also starts at 12.
            if (save_pruefintervall != 0)
                textBox_ger_pruefintervall.Text = save_pruefintervall.ToString();
            else
            {
                textBox_ger_pruefintervall.Text = "12";
                save_pruefintervall = 12;
            }

            textBox_ger_pnenn.Text = "";
            textBox_ger_leit_laenge.Text = "5";
            // When bit 0x200000 of selekt_maske_pr_ablauf is set, the conductor count defaults to
            // 3; otherwise it is 2.
            if ((selekt_maske_pr_ablauf & 0x200000) == 0x200000)      // 3-polig
                textBox_ger_anz_leiter.Text = "3";
            else
                textBox_ger_anz_leiter.Text = "2";

            float leit_quersch = 1.5f;
            // Formats 1.5 as "1.5"; the optional digits drop trailing zeros.
            textBox_ger_leit_quersch.Text = leit_quersch.ToString("##0.##");

            textBox_ger_u_ausg.Text = myDGwDat.PelvGwDat.gw_pelv_upe.ToString();


            dateTimePicker_ger.Value = Konstanten.MYNULLDATE;
            textBox_ger_next_pruefung.Text = DateTime.Now.Date.ToShortDateString();

            comboBox_ger_pr_ablauf.Items.Clear();

            // Clears the extra input data so values from a previously loaded device do not carry
            // over to the new one.
            MainForm.eingabe_zusatzdat.p_nenn = 0;
            MainForm.eingabe_zusatzdat.zusatz_pruef = 0;

            MainForm.WaitCursorOff();
        }

        // wird der Datensatz geladen
        private void SetGerDatenForm(GeraeteDat mygeraeteDat)
        {
            // Copies a device record into the form. The try covers only the field filling; any
            // failure there is swallowed and the steps after the catch still run.
            try
            {
                DataRow krow = null;

                krow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);

                // IniConfig
                if (db_neu_eingelesen)
                {
                    // Unlike the reset, this refill uses the department filter text and an empty
                    // setting string, and it runs only after a database reload.
                    MainForm.myMitezaDB.DBSetComboBoxBezeichnung(ref comboBox_ger_bezeichnung, comboBox_datenbank.Text, comboBox_abteilung.Text, "", krow, false, true);

                    MainForm.myMitezaDB.DBSetComboBoxHersteller(ref comboBox_ger_hersteller, comboBox_datenbank.Text, comboBox_abteilung.Text, "", krow, false, true);

                    MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_ger_abteilung, comboBox_datenbank.Text, comboBox_abteilung.Text, krow, 0, false, true);

                    db_neu_eingelesen = false;
                }

                textBox_ger_ident_nr.Text = mygeraeteDat.ident_nr;
                comboBox_ger_bezeichnung.Text = mygeraeteDat.bezeichnung;
                comboBox_ger_hersteller.Text = mygeraeteDat.hersteller;
                textBox_ger_serien_nr.Text = mygeraeteDat.serien_nr;
                comboBox_ger_abteilung.Text = mygeraeteDat.abteilung;
                textBox_ger_bemerkung.Text = mygeraeteDat.bemerkung;
                // "####0" prints at least one digit, so an interval of 0 appears as "0" and not as
                // an empty box.
                textBox_ger_pruefintervall.Text = mygeraeteDat.pruefintervall.ToString("####0");
                // For nominal power, line length, conductor count, cross-section and output
                // voltage, zero is shown as an empty box. "##0.##" shows at most two decimals, so
                // 1.234 appears as "1.23".
                if (mygeraeteDat.p_nenn == 0)
                    textBox_ger_pnenn.Text = "";
                else
                    textBox_ger_pnenn.Text = mygeraeteDat.p_nenn.ToString("##0.##");

                if (mygeraeteDat.leit_laenge == 0)
                    textBox_ger_leit_laenge.Text = "";
                else
                    textBox_ger_leit_laenge.Text = mygeraeteDat.leit_laenge.ToString("##0.#");

                if (mygeraeteDat.anz_leiter == 0)
                    textBox_ger_anz_leiter.Text = "";
                else
                    textBox_ger_anz_leiter.Text = mygeraeteDat.anz_leiter.ToString("####0");

                if (mygeraeteDat.leit_quersch == 0)
                    textBox_ger_leit_quersch.Text = "";
                else
                    textBox_ger_leit_quersch.Text = mygeraeteDat.leit_quersch.ToString("##0.##");
                
                if (mygeraeteDat.u_ausg == 0)
                    textBox_ger_u_ausg.Text = "";
                else
                    textBox_ger_u_ausg.Text = mygeraeteDat.u_ausg.ToString("####0");

                // Setting the picker before the next-test text lets the stored next_pruefung be
                // the last value written to that box.
                dateTimePicker_ger.Value = mygeraeteDat.pr_datum;

                textBox_ger_next_pruefung.Text = mygeraeteDat.next_pruefung.ToShortDateString();
            }
            catch (Exception) { }

            //  Ablauf in Box ausgeben  
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref comboBox_ger_pr_ablauf, mygeraeteDat.pr_ablauf_name, mygeraeteDat.pr_ablauf_index, 0);

            // Taken from the record and not from the text box, so the extra data holds the
            // unrounded nominal power and the record's options.
            MainForm.eingabe_zusatzdat.p_nenn = mygeraeteDat.p_nenn;
            MainForm.eingabe_zusatzdat.zusatz_pruef = mygeraeteDat.pr_optionen;
        }


       // Kunden Info anzeigen
        private void OpenKundenAuswahlPanal(KundenDat kundenDat, bool mode)
        {
            // True shows back/input/save/delete; false shows back/left/ok/right/info. The customer
            // panel then replaces the database panel with the customer's fields filled in.
            if (mode)
                SetButtonBackEingabeSaveDel();
            else
                SetButtonBackLeftOkRightInfo();

            panel_db_setup.Visible = false;
            this.Text = Program.Texte.GetString("setup_frm_str_auswahl_kunde");

            textBox_kunde_name.Text = kundenDat.name;
            textBox_kunde_adresse.Text = kundenDat.strasse;
            textBox_kunde_plz.Text = kundenDat.plz;
            textBox_kunde_wohnort.Text = kundenDat.wohnort;
            textBox_kunde_rufnummer.Text = kundenDat.ruf_nummer;
            textBox_kunden_fax.Text = kundenDat.kunden_fax;
            textBox_kunden_email.Text = kundenDat.kunden_email;
            textBox_anspr_partner.Text = kundenDat.anspr_partner;
            textBox_abteilung.Text = kundenDat.abteilung;
            textBox_anspr_rufnummer.Text = kundenDat.anspr_rufnummer;
            textBox_anspr_email.Text = kundenDat.anspr_email;
            textBox_kunde_bemerkung.Text = kundenDat.bemerkung;
            panel_kunde.Visible = true;
            textBox_kunde_name.Focus();
            // Lets the panel and focus change paint before control returns.
            Application.DoEvents();
        }
       
        // neues Geraet speichern
        private void OpenNewGeraetPanal(bool del_taste, bool combo_eintrag, bool msg_kunde)
        {
            // Reads whatever GeraeteDat is currently held in myDaten. In the RFID path this is the
            // record stored just before the call.
            GeraeteDat myGerdat = MainForm.myDaten.GetGeraeteDat();

            if (del_taste)
                SetButtonBackEingabeSaveDel();
            else
                SetButtonBackEingabeSaveInfo();

            panel_db_setup.Visible = false;
            this.Text = Program.Texte.GetString("setup_frm_str_new_dat");

            panel_ger.Visible = true;

            // Repaints the panel before the possibly slower combo fill.
            panel_ger.Refresh();
            // Only the bits of pr_ablauf under mask 0x03000000 are passed to the combo fill.
            if (combo_eintrag)
                MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref comboBox_ger_pr_ablauf, "", myGerdat.pr_ablauf_index, myGerdat.pr_ablauf & 0x03000000);

            if (msg_kunde)
            { MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_25"), Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1); }

            textBox_ger_ident_nr.Focus();
        }
        
        /// <summary>
        /// Colours a limit field by comparing it with its default: red when higher, yellow when
        /// lower, white when equal. For example, 0.4 against 0.3 gives red.
        /// </summary>
        private void CheckGW(TextBox myTextBox, float new_gw, float def_gw)
        {
            if (new_gw > def_gw)
                myTextBox.BackColor = Color.Red;
            else if (new_gw < def_gw)
                myTextBox.BackColor = Color.Yellow;
            else
                myTextBox.BackColor = Color.White;
        }

        // berechnen des nächsten Prüfdatum
        private void textBox_ger_pruefintervall_TextChanged(object sender, EventArgs e)
        {
            try
            {
                if (textBox_ger_pruefintervall.Text != "")
                {
                    // Next test date is the picker date plus the interval in months. For example,
                    // 15.03. with "12" gives 15.03. of the following year. Text that is not a
                    // whole number in Int16 range ends in the catch and shows a message.
                    textBox_ger_next_pruefung.Text = dateTimePicker_ger.Value.AddMonths(((System.Convert.ToInt16(textBox_ger_pruefintervall.Text)))).ToShortDateString();
                }
                else
                {
                    // With no interval, the next test date equals the test date itself.
                    textBox_ger_next_pruefung.Text = dateTimePicker_ger.Value.ToShortDateString();
                }
            }
            catch
            {
                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_50"), Program.Texte.GetString("msg_str_caption_3"),
                    MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1);
            }

        }

        private void textBox_ger_pnenn_TextChanged(object sender, EventArgs e)
        {
            if (textBox_ger_pnenn.Text != "")
            {
                try
                {
                    // Keeps the extra input data in step with the typed nominal power. Unparsable
                    // text and empty text both store 0.
                    MainForm.eingabe_zusatzdat.p_nenn = Convert.ToSingle(textBox_ger_pnenn.Text);
                }
                catch (FormatException)
                {
                    MainForm.eingabe_zusatzdat.p_nenn = 0;
                }
            }
            else
            {
                MainForm.eingabe_zusatzdat.p_nenn = 0;
            }
        }

        private void textBox_gw_leit_laenge_TextChanged(object sender, EventArgs e)
        {
            // Updates the conductor resistance only when length, count and cross-section are
            // filled in and the cross-section is positive. Otherwise the previous value stays.
            if (textBox_gw_leit_laenge.Text != "" && textBox_gw_leit_quersch.Text != "" && textBox_gw_anz_leiter.Text != "" && 
                Convert.ToSingle(textBox_gw_leit_quersch.Text) > 0)
            {
                // Resistance = length × conductor count / (56 × cross-section). For example, 5 × 3
                // / (56 × 1.5) = 15 / 84 ≈ 0.179.
                float r = (float)(Convert.ToSingle(textBox_gw_leit_laenge.Text) * Convert.ToSingle(textBox_gw_anz_leiter.Text)) / (56 * Convert.ToSingle(textBox_gw_leit_quersch.Text));
                textBox_gw_rleitung.Text = r.ToString();
            }
        }

        private void textBox_gw_rsl_leit_quersch_TextChanged(object sender, EventArgs e)
        {
            // The strict > 1.5 test means a cross-section of exactly 1.5 falls to the fixed 0.3
            // values.
            if (textBox_gw_rsl_laeng.Text != "" && textBox_gw_rsl_leit_quersch.Text != "" && Convert.ToSingle(textBox_gw_rsl_leit_quersch.Text) > 1.5)
            {
                // For example, length 10 and cross-section 2.5 give 10 / 140 ≈ 0.0714, which is
                // shown as "0.071" in both fields.
                float r = Convert.ToSingle(textBox_gw_rsl_laeng.Text) / (56 * Convert.ToSingle(textBox_gw_rsl_leit_quersch.Text));
                textBox_gw_rsl_701_702.Text = r.ToString("0.###");
                textBox_gw_rsl_751.Text = r.ToString("0.###");
            }
            else
            {
                textBox_gw_rsl_701_702.Text = ((float)0.3).ToString("0.###");
                textBox_gw_rsl_751.Text = ((float)0.3).ToString("0.###");
            }
        }


        #region Usereingabe

        // Texteingabe überprüfen
        private void textBox_num_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Keys that IsDecimalEingabe rejects are dropped by marking the event handled. Enter
            // (13) also commits the limits of the selected tab.
            if (!MainForm.IsDecimalEingabe(e.KeyChar))
            e.Handled = true;

            if (e.KeyChar == 13)
            {
                if (tabSetup.Visible)
                    GetTabSetupValue(tabSetup.SelectedIndex, MainForm.myDaten.GetGwDat(), 0, false);
            }
        }


        // Kontrollmessages from the controls
        private void textBox_KeyDown(object sender, KeyEventArgs e)
        { 
            // Tab, Enter and focus loss all commit the values of the selected setup tab through
            // the same GetTabSetupValue call.
            if (e.KeyCode == Keys.Tab)
            {
                if (tabSetup.Visible)
                    GetTabSetupValue(tabSetup.SelectedIndex, MainForm.myDaten.GetGwDat(), 0, false);
            }
        }

        private void textBox_LostFocus(object sender, EventArgs e)
        {
            // Gewerte ins Listenfeld
            if (tabSetup.Visible) GetTabSetupValue(tabSetup.SelectedIndex, MainForm.myDaten.GetGwDat(), 0, false);
        }

        /// <summary>
        /// Shared TextChanged check for numeric boxes. The sender is kept in the form field
        /// textBoxObj, and any text that Convert.ToSingle rejects raises a message.
        /// </summary>
        private void textBox_TextChanged(object sender, EventArgs e)
        {
            // Ist es die TextBox?
            if ((sender is TextBox) && ((TextBox)sender != null))
            {
                // Dann nehme das Object.
	            textBoxObj = (TextBox)sender;

                // Ist der String leer?
                if (textBoxObj.Text != "")
                {
                    // Kontrolle auf die prüfung des Strings.
                    try
                    {
                        Convert.ToSingle(textBoxObj.Text);
                    }
                    catch 
                    {
                        // Wurde er nicht geprüft, dann wird der LostFocus kontrolle geschlossen und neu geöffnet.
                        textBoxObj.LostFocus -= new EventHandler(textBox_LostFocus);
                        // The message box takes focus. With LostFocus detached, that focus change
                        // does not commit the invalid text into the limit values.
                        MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_50"), Program.Texte.GetString("msg_str_caption_3"),
                            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1);
                        textBoxObj.LostFocus += new EventHandler(textBox_LostFocus);
                    }
                }
            }
            
        }
        #endregion


        // Button-Layout für obere Leiste setzen - SetButtonBackInfo
        private void SetButtonBackInfo()
        {
            // Back spans 240 px and info takes the remaining 80 px of the 320 px wide, 36 px high
            // bar. All other bar buttons are disabled and hidden.
            gradientFilledButton_back.Bounds = new System.Drawing.Rectangle(0, 0, 240, 36);
            gradientFilledButton_back.Refresh();

            gradientFilledButton_info.Bounds = new System.Drawing.Rectangle(240, 0, 80, 36);
            gradientFilledButton_info.Refresh();

            gradientFilledButton_back.Enabled = true;
            gradientFilledButton_back.Visible = true;

            gradientFilledButton_info.Enabled = true;
            gradientFilledButton_info.Visible = true;

            gradientFilledButton_eingabe.Enabled = false;  
            gradientFilledButton_eingabe.Visible = false;

            gradientFilledButton_save.Enabled = false;
            gradientFilledButton_save.Visible = false;

            gradientFilledButton_del.Enabled = false;
            gradientFilledButton_del.Visible = false;

            gradientFilledButton_left.Enabled = false;
            gradientFilledButton_left.Visible = false;

            gradientFilledButton_ok.Enabled = false;
            gradientFilledButton_ok.Visible = false;

            gradientFilledButton_right.Enabled = false;
            gradientFilledButton_right.Visible = false;
            // Lets the changed bar paint at once.
            Application.DoEvents();
        }
        
        // Button-Layout für obere Leiste setzen - SetButtonBackEingabeInfo
        private void SetButtonBackEingabeInfo()
        {
            // Splits the bar into three parts: back, input and info, at 106, 107 and 106 px. Save,
            // delete, left, ok and right are hidden.
            gradientFilledButton_back.Bounds = new System.Drawing.Rectangle(0, 0, 106, 36);
            gradientFilledButton_back.Refresh();

            gradientFilledButton_eingabe.Bounds = new System.Drawing.Rectangle(106, 0, 107, 36);
            gradientFilledButton_eingabe.Refresh();

            gradientFilledButton_info.Bounds = new System.Drawing.Rectangle(213, 0, 106, 36);
            gradientFilledButton_info.Refresh();

            gradientFilledButton_back.Enabled = true;
            gradientFilledButton_back.Visible = true;

            gradientFilledButton_eingabe.Enabled = true;
            gradientFilledButton_eingabe.Visible = true;

            gradientFilledButton_info.Enabled = true;
            gradientFilledButton_info.Visible = true;

            gradientFilledButton_save.Enabled = false;
            gradientFilledButton_save.Visible = false;

            gradientFilledButton_del.Enabled = false;
            gradientFilledButton_del.Visible = false;

            gradientFilledButton_left.Enabled = false;
            gradientFilledButton_left.Visible = false;

            gradientFilledButton_ok.Enabled = false;
            gradientFilledButton_ok.Visible = false;

            gradientFilledButton_right.Enabled = false;
            gradientFilledButton_right.Visible = false;
            Application.DoEvents();
        }

        // Button-Layout für obere Leiste setzen - SetButtonBackSaveInfo
        private void SetButtonBackSaveInfo()
        {
            // Same three-part split as the input layout, with save in the middle slot instead of
            // input.
            gradientFilledButton_back.Bounds = new System.Drawing.Rectangle(0, 0, 106, 36);
            gradientFilledButton_back.Refresh();

            gradientFilledButton_save.Bounds = new System.Drawing.Rectangle(106, 0, 107, 36);
            gradientFilledButton_save.Refresh();

            gradientFilledButton_info.Bounds = new System.Drawing.Rectangle(213, 0, 106, 36);
            gradientFilledButton_info.Refresh();

            gradientFilledButton_back.Enabled = true;
            gradientFilledButton_back.Visible = true;

            gradientFilledButton_save.Enabled = true;
            gradientFilledButton_save.Visible = true;

            gradientFilledButton_info.Enabled = true;
            gradientFilledButton_info.Visible = true;

            gradientFilledButton_eingabe.Enabled = false;
            gradientFilledButton_eingabe.Visible = false;

            gradientFilledButton_del.Enabled = false;
            gradientFilledButton_del.Visible = false;

            gradientFilledButton_left.Enabled = false;
            gradientFilledButton_left.Visible = false;

            gradientFilledButton_ok.Enabled = false;
            gradientFilledButton_ok.Visible = false;

            gradientFilledButton_right.Enabled = false;
            gradientFilledButton_right.Visible = false;
            // Lets the changed bar paint at once.
            Application.DoEvents();

        }

    }
}
