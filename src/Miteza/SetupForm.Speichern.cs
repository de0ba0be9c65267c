/*
 * Handles the setup form's Save button and its Help button, and returns the form to its selection
 * or database panels. button_save_Click works out which panel is showing and saves that panel's
 * input to the matching store: the measurement data in MainForm.myDaten, the database in
 * MainForm.myMitezaDB, IniConfig settings, or the serial ports. Most branches first ask for
 * confirmation with No as the default button, then show the wait cursor, which the finally block
 * clears again on every exit. SetReturnStellung and SetGrundstellungPanelDBAuswahl set which
 * panels are visible after a save. button_info_Click maps the same visible panels to a help page
 * number for HilfeForm.
 */
using System;
using System.Text;
using System.Windows.Forms;

namespace Miteza
{
    public partial class SetupForm : Form
    {
        /// <summary>
        /// Only the first visible panel in this else-if chain is saved, so the order of the tests
        /// decides what happens when several panels are visible. Any exception that escapes a
        /// branch ends up in the empty catch below, and the finally clears the wait cursor.
        /// </summary>
        private void button_save_Click(object sender, EventArgs e)
        {
            try
            {
                // The settings tab control is tested first, so it takes precedence over any panel
                // that is also visible.
                if (tabSetup.Visible)
                {
                    // MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter does
                    // not save.
                    if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_9"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                    {
                        MainForm.WaitCursorOn();
                        // save_panel_name records which panel opened the tab. The source record
                        // and the third argument passed to GetTabSetupValue depend on that panel:
                        // a default copy with 3 for system setup 2, the current GwDat with 0 for
                        // the test sequence panel, and the current GwDat with 1 for every other
                        // panel.
                        if (this.save_panel_name == this.panel_system_setup2.Name)
                        {
                            this.GetTabSetupValue(this.tabSetup.SelectedIndex, MainForm.myDaten.CopyDefaultGwDat(), 3, true);
                        }
                        else if (this.save_panel_name == this.panel_pr_ablauf.Name)
                        {
                            this.GetTabSetupValue(this.tabSetup.SelectedIndex, MainForm.myDaten.GetGwDat(), 0, true);
                        }
                        else
                        {
                            this.GetTabSetupValue(this.tabSetup.SelectedIndex, MainForm.myDaten.GetGwDat(), 1, true);
                            // When the tabs were opened from the device panel, the edited values
                            // have to stay with the device entry and must not remain in the global
                            // data.
                            if (this.save_panel_name == this.panel_ger.Name)
                            {
                                ZusatzDat zusatzDat = MainForm.myDaten.GetZusatzDat();
                                // A nominal power of 0 is shown as an empty box. That matches the
                                // device save below, which reads an empty box back as 0.
                                if (zusatzDat.p_nenn == 0.0)
                                    this.textBox_ger_pnenn.Text = "";
                                else
                                    this.textBox_ger_pnenn.Text = zusatzDat.p_nenn.ToString();
                                // SetZusatzPruef fills the zusatz_pruef field of the local
                                // zusatzDat through ref.
                                this.SetZusatzPruef(ref zusatzDat.zusatz_pruef);
                                // eingabe_zusatzdat is read before the two Set calls below put
                                // back save_gwdat and save_zusatzdat. The device save later uses
                                // its zusatz_pruef as pr_optionen.
                                MainForm.eingabe_zusatzdat = MainForm.myDaten.GetZusatzDat();
                                MainForm.myDaten.SetGwDat(MainForm.save_gwdat);
                                MainForm.myDaten.SetZusatzDat(MainForm.save_zusatzdat);
                                // Clearing save_panel_name and switching from the tabs back to the
                                // device panel lets the user carry on editing the device entry.
                                this.save_panel_name = null;
                                this.tabSetup.Visible = false;
                                this.panel_ger.Visible = true;
                            }
                            else if (MainForm.setup_parameter == 6)
                                this.SetReturnStellung(DialogResult.OK);
                        }
                    }
                }
                else if (this.panel_pr_ablauf.Visible)
                {
                    // pruef_optionen starts at 0, and SetPruefAblauf fills it in through ref
                    // before the sequence is stored.
                    ulong pruef_optionen = 0;
                    // gwDat1 holds the values that are current before the defaults replace them in
                    // myDaten, and gwDat1 is what DBSetPruefAblaufVar stores with the sequence.
                    GwDat gwDat1 = MainForm.myDaten.GetGwDat();
                    MainForm.myDaten.SetGwDat(MainForm.myDaten.CopyDefaultGwDat());
                    if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_28"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                    {
                        MainForm.WaitCursorOn();
                        // An empty or null sequence name skips the database and shows msg_str_19
                        // instead.
                        if (this.textBox_pr_ablauf.Text != null && this.textBox_pr_ablauf.Text != "")
                        {
                            // For a new or edited sequence, a name that already exists among the
                            // fixed sequences is refused. A name that already exists among the
                            // variable sequences at save_pr_ablauf_index needs a Yes, and No
                            // cancels. The early returns still run the finally, so the wait cursor
                            // is cleared.
                            if (!this.copy_vorgang)
                            {
                                if (MainForm.myMitezaDB.DBCheckPruefAblaufFest(this.textBox_pr_ablauf.Text, 0L))
                                {
                                    MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_23"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                                    return;
                                }
                                if (MainForm.myMitezaDB.DBCheckPruefAblaufVar(this.textBox_pr_ablauf.Text, this.save_pr_ablauf_index) && MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_12"), Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) == DialogResult.No)
                                    return;
                            }
                            else if (MainForm.myMitezaDB.DBCheckPruefAblaufFest(this.textBox_pr_ablauf.Text, 0L) || MainForm.myMitezaDB.DBCheckPruefAblaufVar(this.textBox_pr_ablauf.Text, 0L))
                            {
                                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_53"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                                return;
                            }
                            this.SetPruefAblauf(ref pruef_optionen);
                            // The name, index, option mask and captured GwDat are stored together.
                            // Only when that succeeds is the sequence combo box reloaded with the
                            // new name and selekt_maske_pr_ablauf.
                            if (MainForm.myMitezaDB.DBSetPruefAblaufVar(this.textBox_pr_ablauf.Text, this.save_pr_ablauf_index, pruef_optionen, gwDat1))
                            {
                                MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref this.comboBox_pr_ablauf, this.textBox_pr_ablauf.Text, 0UL, this.selekt_maske_pr_ablauf);
                            }
                            else
                                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_21"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                        }
                        else
                            MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_19"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                    }
                }
                else if (this.panel_pruefer.Visible)
                {
                    if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_31"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                    {
                        MainForm.WaitCursorOn();
                        // The four tester fields are written straight into IniConfig properties
                        // without any validation, so empty text is stored as it is.
                        IniConfig.PrueferFirma = this.textBox_pruefer_firma.Text;
                        IniConfig.PrueferPLZOrt = this.textBox_pruefer_ort.Text;
                        IniConfig.PrueferAuftragsNr = this.textBox_pruefer_auftrag.Text;
                        IniConfig.PrueferPruefer = this.textBox_pruefer_pruefer.Text;
                    }
                }
                else if (!this.panel_kalibr.Visible)
                {
                    if (this.panel_sys_daten.Visible)
                    {
                        if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_9"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                        {
                            MainForm.WaitCursorOn();
                            // The system data panel always reads tab index 9 with mode 3, whatever
                            // tab is selected in tabSetup.
                            this.GetTabSetupValue(9, MainForm.myDaten.GetGwDat(), 3, true);
                        }
                    }
                    else if (this.panel_rs232.Visible)
                    {
                        // index_com_einst chooses the port: 0 scanner, 1 RFID, 2 PC, 3 printer.
                        // Any other value stores nothing. This branch asks for no confirmation.
                        // Convert.ToInt32 throws on text that is not a number, such as an empty
                        // baud rate box. The outer catch swallows that, and the settings already
                        // written in that case stay written.
                        switch (this.index_com_einst)
                        {
                            case 0:
                                // For example, a baud rate text of "9600" is stored as 9600.
                                // Parity and stop bits go through the IniConfig helpers that turn
                                // their combo box text into settings values.
                                IniConfig.BaudrateScanerPort = Convert.ToInt32(this.comboBox_baudrate.Text);
                                IniConfig.ParityScanerPort = IniConfig.ParityAnalysis(this.comboBox_parity.Text);
                                IniConfig.DatenBitsScanerPort = Convert.ToInt32(this.comboBox_daten_bit.Text);
                                IniConfig.StopBitsScanerPort = IniConfig.StopBitsAnalysis(this.comboBox_stop_bit.Text);
                                // The scanner port is initialized again so the new settings take
                                // effect. The RFID case below only stores its settings.
                                MainForm.myScanerPort.InitScanerPort();
                                break;
                            case 1:
                                IniConfig.BaudrateRFIDPort = Convert.ToInt32(this.comboBox_baudrate.Text);
                                IniConfig.ParityRFIDPort = IniConfig.ParityAnalysis(this.comboBox_parity.Text);
                                IniConfig.DatenBitsRFIDPort = Convert.ToInt32(this.comboBox_daten_bit.Text);
                                IniConfig.StopBitsRFIDPort = IniConfig.StopBitsAnalysis(this.comboBox_stop_bit.Text);
                                break;
                            case 2:
                                IniConfig.BaudratePcPort = Convert.ToInt32(this.comboBox_baudrate.Text);
                                IniConfig.ParityPcPort = IniConfig.ParityAnalysis(this.comboBox_parity.Text);
                                IniConfig.DatenBitsPcPort = Convert.ToInt32(this.comboBox_daten_bit.Text);
                                IniConfig.StopBitsPcPort = IniConfig.StopBitsAnalysis(this.comboBox_stop_bit.Text);
                                MainForm.myPcPort.InitPcPort();
                                break;
                            case 3:
                                IniConfig.BaudrateDruckerPort = Convert.ToInt32(this.comboBox_baudrate.Text);
                                IniConfig.ParityDruckerPort = IniConfig.ParityAnalysis(this.comboBox_parity.Text);
                                IniConfig.DatenBitsDruckerPort = Convert.ToInt32(this.comboBox_daten_bit.Text);
                                IniConfig.StopBitsDruckerPort = IniConfig.StopBitsAnalysis(this.comboBox_stop_bit.Text);
                                IniConfig.BTDeviceNameDruckerPort = this.comboBox_device_name.Text;
                                IniConfig.BTDeviceAdresseDruckerPort = this.textBox_bt_adr.Text;
                                IniConfig.BTDevicePinCodeDruckerPort = this.textBox_pin_code.Text;
                                // The printer port is cleared and opened again only when it
                                // currently uses COM2. Otherwise the new settings and Bluetooth
                                // details are only stored.
                                if (MainForm.myDruckerPort.PortName == "COM2")
                                {
                                    MainForm.myDruckerPort.ClearDruckerPort();
                                    MainForm.myDruckerPort.InitDruckerPort("COM2");
                                }
                                break;
                        }
                    }
                    else if (this.panel_datenbank.Visible)
                    {
                        MainForm.WaitCursorOn();
                        // The name must be non-empty and start with a letter or digit, so "_test"
                        // is refused. The empty test comes first, so char.IsLetterOrDigit never
                        // indexes an empty string.
                        if (this.textBox_db_name.Text != "" && char.IsLetterOrDigit(this.textBox_db_name.Text, 0))
                        {
                            // On success the new database is added to the combo box and selected.
                            // On failure the view goes back to the database selection.
                            if (MainForm.myMitezaDB.DBCreateNewDatenbank(this.textBox_db_name.Text))
                                this.AddNewDBComboBox(this.textBox_db_name.Text);
                            else
                                this.SetGrundstellungPanelDBAuswahl();
                        }
                        else
                        {
                            MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_19"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                            this.SetGrundstellungPanelDBAuswahl();
                        }
                    }
                    else if (this.panel_kunde.Visible)
                    {
                        if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_29"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                        {
                            MainForm.WaitCursorOn();
                            // The customer name follows the same rule as the database name:
                            // non-empty and starting with a letter or digit.
                            if (this.textBox_kunde_name.Text != "" && char.IsLetterOrDigit(this.textBox_kunde_name.Text, 0))
                            {
                                this.setup_kundenDat.name = this.textBox_kunde_name.Text;
                                this.setup_kundenDat.strasse = this.textBox_kunde_adresse.Text;
                                this.setup_kundenDat.plz = this.textBox_kunde_plz.Text;
                                this.setup_kundenDat.wohnort = this.textBox_kunde_wohnort.Text;
                                this.setup_kundenDat.ruf_nummer = this.textBox_kunde_rufnummer.Text;
                                this.setup_kundenDat.kunden_fax = this.textBox_kunden_fax.Text;
                                this.setup_kundenDat.kunden_email = this.textBox_kunden_email.Text;
                                this.setup_kundenDat.anspr_partner = this.textBox_anspr_partner.Text;
                                this.setup_kundenDat.abteilung = this.textBox_abteilung.Text;
                                this.setup_kundenDat.anspr_rufnummer = this.textBox_anspr_rufnummer.Text;
                                this.setup_kundenDat.anspr_email = this.textBox_anspr_email.Text;
                                this.setup_kundenDat.bemerkung = this.textBox_kunde_bemerkung.Text;
                                // DBAddNewKundeDB receives the edited record, the saved earlier
                                // record and the current customer row count. The three static
                                // change_db_daten flags are set only when it reports success.
                                if (MainForm.myMitezaDB.DBAddNewKundeDB(ref this.comboBox_kunde, this.setup_kundenDat, this.save_kundenDat, MainForm.myMitezaDB.DBCountKundenRow))
                                {
                                    SetupForm.change_db_daten = true;
                                    AutoForm.change_db_daten = true;
                                    PrueflingsAuswahl.change_db_daten = true;
                                }
                            }
                            else
                                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_19"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                            // After the prompt is answered Yes, the view returns to the database
                            // selection unless the VDE selection panel is showing.
                            if (!this.panel_vde_auswahl.Visible)
                                this.SetGrundstellungPanelDBAuswahl();
                        }
                    }
                    else if (this.panel_ger.Visible)
                    {
                        MainForm.WaitCursorOn();
                        // Fields that are not assigned below, such as next_pruefung when its box
                        // is empty, keep the values a new GeraeteDat has.
                        GeraeteDat geraeteDat = new GeraeteDat();
                        // A device needs an identification number that starts with a letter or
                        // digit. Otherwise msg_str_18 is shown and nothing is saved.
                        if (this.textBox_ger_ident_nr.Text != "" && char.IsLetterOrDigit(this.textBox_ger_ident_nr.Text, 0))
                        {
                            // A conversion failure stops the filling part-way; it is reported and
                            // the save below does not run.
                            try
                            {
                                geraeteDat.ident_nr = this.textBox_ger_ident_nr.Text;
                                geraeteDat.bezeichnung = this.comboBox_ger_bezeichnung.Text;
                                geraeteDat.hersteller = this.comboBox_ger_hersteller.Text;
                                geraeteDat.serien_nr = this.textBox_ger_serien_nr.Text;
                                geraeteDat.abteilung = this.comboBox_ger_abteilung.Text;
                                geraeteDat.bemerkung = this.textBox_ger_bemerkung.Text;
                                // Every numeric box left empty becomes 0. A non-empty box is
                                // parsed with the current culture, so "2,5" reads as 2.5 under a
                                // culture that uses the comma as decimal separator.
                                if (this.textBox_ger_pruefintervall.Text != "")
                                    geraeteDat.pruefintervall = Convert.ToUInt32(this.textBox_ger_pruefintervall.Text);
                                else
                                    geraeteDat.pruefintervall = 0U;
                                // save_pruefintervall is taken here, before the remaining
                                // conversions, so it is set even if a later conversion fails.
                                this.save_pruefintervall = geraeteDat.pruefintervall;
                                if (this.textBox_ger_pnenn.Text != "")
                                    geraeteDat.p_nenn = Convert.ToSingle(this.textBox_ger_pnenn.Text);
                                else
                                    geraeteDat.p_nenn = 0.0f;
                                if (this.textBox_ger_leit_laenge.Text != "")
                                    geraeteDat.leit_laenge = Convert.ToSingle(this.textBox_ger_leit_laenge.Text);
                                else
                                    geraeteDat.leit_laenge = 0.0f;
                                if (this.textBox_ger_anz_leiter.Text != "")
                                    geraeteDat.anz_leiter = Convert.ToSingle(this.textBox_ger_anz_leiter.Text);
                                else
                                    geraeteDat.anz_leiter = 0.0f;
                                if (this.textBox_ger_leit_quersch.Text != "")
                                    geraeteDat.leit_quersch = Convert.ToSingle(this.textBox_ger_leit_quersch.Text);
                                else
                                    geraeteDat.leit_quersch = 0.0f;
                                if (this.textBox_ger_u_ausg.Text != "")
                                    geraeteDat.u_ausg = Convert.ToSingle(this.textBox_ger_u_ausg.Text);
                                else
                                    geraeteDat.u_ausg = 0.0f;
                                geraeteDat.pr_datum = this.dateTimePicker_ger.Value;
                                if (this.textBox_ger_next_pruefung.Text != "")
                                    geraeteDat.next_pruefung = Convert.ToDateTime(this.textBox_ger_next_pruefung.Text);
                                geraeteDat.pr_ablauf_name = this.comboBox_ger_pr_ablauf.Text;
                                // The sequence index and the sequence itself are both looked up by
                                // the name in the combo box.
                                geraeteDat.pr_ablauf_index = MainForm.myMitezaDB.DBGetPruefAblaufIndex(this.comboBox_ger_pr_ablauf.Text);
                                geraeteDat.pr_ablauf = MainForm.myMitezaDB.DBGetPruefAblauf(this.comboBox_ger_pr_ablauf.Text);
                                // The options come from the additional data captured when the tabs
                                // were closed back to this panel.
                                geraeteDat.pr_optionen = MainForm.eingabe_zusatzdat.zusatz_pruef;
                            }
                            catch (Exception ex)
                            {
                                MainForm.myMessageBox.Show(ex.Message, Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                                return;
                            }
                            // A new identification number or a new department counts as a change
                            // to the database lists. The chosen description, manufacturer and
                            // sequence are kept in IniConfig for later entries, and all three
                            // forms are flagged.
                            if (!this.comboBox_ident_nr.Items.Contains(geraeteDat.ident_nr) || !this.comboBox_abteilung.Items.Contains(geraeteDat.abteilung))
                            {
                                IniConfig.DatenbankBezeichnung = this.comboBox_ger_bezeichnung.Text;
                                IniConfig.DatenbankHersteller = this.comboBox_ger_hersteller.Text;
                                IniConfig.DatenbankPruefablauf = this.comboBox_ger_pr_ablauf.Text;
                                this.save_abteilung = this.comboBox_ger_abteilung.Text;
                                SetupForm.change_db_daten = true;
                                AutoForm.change_db_daten = true;
                                PrueflingsAuswahl.change_db_daten = true;
                            }
                            // The current identification number is published to both forms before
                            // the database write, whatever the outcome of that write.
                            SetupForm.akt_ident_nr = geraeteDat.ident_nr;
                            AutoForm.akt_ident_nr = geraeteDat.ident_nr;
                            // The device is stored under the chosen database and customer. If the
                            // combo box text is the no-data placeholder, the device count is shown
                            // as 0, and otherwise as the number of combo box items.
                            if (MainForm.myMitezaDB.DBAddNewGeraetDB(this.comboBox_ident_nr, this.comboBox_datenbank.Text, MainForm.myMitezaDB.DBCountKundenRow, this.comboBox_kunde.Text, geraeteDat))
                            {
                                this.textBox_anz_pruefl.Text = !(this.comboBox_ident_nr.Text == Program.Texte.GetString("msg_str_no_data")) ? this.comboBox_ident_nr.Items.Count.ToString() : "0";
                            }
                            else
                            {
                                // A failed write clears the change flags, including any that were
                                // set just above or earlier.
                                SetupForm.change_db_daten = false;
                                AutoForm.change_db_daten = false;
                                PrueflingsAuswahl.change_db_daten = false;
                            }
                            // The RFID question appears only when Com8 reports true. The device
                            // data are handed over first, then read/write code 13 is set and the
                            // code waits for that code to change.
                            if (MainForm.myDeviceNotifications.Com8 && MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_62"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                            {
                                MainForm.myRfid.SetGeraeteDat(geraeteDat);
                                MainForm.myRfid.SetReadWriteKennung(13, false);
                                MainForm.myRfid.WaitReadWriteChange(13, true);
                            }
                        }
                        else
                            MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_18"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                        // The view returns to the database selection after a save and after an
                        // invalid identification number. It does not return after a conversion
                        // failure, which returns earlier.
                        this.SetGrundstellungPanelDBAuswahl();
                    }
                    else if (this.panel_hersteller_dat.Visible && MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_9"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                    {
                        MainForm.WaitCursorOn();
                        // The net polarity checkbox is shown or hidden according to the
                        // manufacturer setting checked with 1u, after the new settings have been
                        // assigned.
                        IniST750.IniST750Einstellungen = this.SetHerstellerEinstellung();
                        if (MainForm.myDaten.CheckHerstEinstellung(1u))
                            this.checkBox_netz_umpol.Visible = true;
                        else
                            this.checkBox_netz_umpol.Visible = false;
                    }
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // This runs on every exit, including the early returns and paths that never
                // switched the wait cursor on.
                MainForm.WaitCursorClr();
            }
        }

        /// <summary>
        /// Adds the name and selects it. IndexOf returns the first match, so if the name already
        /// appears in the list, the earlier entry is the one selected. Changing SelectedIndex
        /// raises the combo box's SelectedIndexChanged event.
        /// </summary>
        private void AddNewDBComboBox(string db_name)
        {
            this.comboBox_datenbank.Items.Add(db_name);
            this.comboBox_datenbank.SelectedIndex = this.comboBox_datenbank.Items.IndexOf(db_name);
        }

        /// <summary>
        /// Leaves the setup pages for the setup selection panel. The text box and combo box objects
        /// are cleared, form_in_aktion is reset, and every setup and database panel is hidden.
        /// Application.DoEvents lets the panel changes be processed before setup_parameter is reset
        /// and DialogResult is assigned. For a form shown with ShowDialog, assigning DialogResult
        /// closes it.
        /// </summary>
        private void SetReturnStellung(DialogResult result)
        {
            this.SetButtonBackInfo();
            this.textBoxObj = null;
            this.comboBoxObj = null;
            this.form_in_aktion = false;
            this.panel_system_setup1.Visible = false;
            this.panel_system_setup2.Visible = false;
            this.save_panel_name = null;
            this.panel_datenbank.Visible = false;
            this.panel_kunde.Visible = false;
            this.panel_ger.Visible = false;
            this.panel_db_setup.Visible = false;
            this.tabSetup.Visible = false;
            this.panel_setup_auswahl.Visible = true;
            Application.DoEvents();
            MainForm.setup_parameter = 0;
            this.DialogResult = result;
        }

        /// <summary>
        /// Returns from the customer, database, device, VDE or SK entry panels to the database
        /// selection panel. The sequence selection mask and the two new-entry flags are reset so
        /// the next entry starts clean. The window title is set and the panel is shown, refreshed
        /// and processed with DoEvents before MainForm.myRfid.SetRfidReturn is called.
        /// </summary>
        private void SetGrundstellungPanelDBAuswahl()
        {
            this.SetButtonBackEingabeInfo();
            this.panel_kunde.Visible = false;
            this.panel_datenbank.Visible = false;
            this.panel_ger.Visible = false;
            this.panel_vde_auswahl.Visible = false;
            this.panel_sk_auswahl.Visible = false;
            this.selekt_maske_pr_ablauf = 0UL;
            this.button_neues_geraet = false;
            this.button_neuer_pr_ablauf = false;
            this.Text = Program.Texte.GetString("setup_frm_db_str");
            this.comboBox_ident_nr.Focus();
            this.panel_db_setup.Visible = true;
            this.panel_db_setup.Refresh();
            Application.DoEvents();
            MainForm.myRfid.SetRfidReturn();
        }

        /// <summary>
        /// Picks a help page number from the first visible panel in this chain, so earlier tests
        /// win when several panels are visible. For example, the setup tabs with tab 2 selected
        /// give 50, and the RS-232 panel with the printer port gives 16. When no tested panel is
        /// visible, 999 is used. ShowDialog does not dispose the form when it closes, so the help
        /// form is disposed explicitly.
        /// </summary>
        private void button_info_Click(object sender, EventArgs e)
        {
            int parameter;
            if (this.panel_setup_auswahl.Visible)
                parameter = 46;
            else if (this.tabSetup.Visible)
                parameter = this.SetTabSetupHilfeText(this.tabSetup.SelectedIndex);
            else if (this.panel_db_setup.Visible)
                parameter = 57;
            else if (this.panel_ger.Visible || this.panel_vde_auswahl.Visible || this.panel_sk_auswahl.Visible)
                parameter = 62;
            else if (this.panel_kunde.Visible)
                parameter = 61;
            else if (this.panel_datenbank.Visible)
                parameter = 60;
            else if (this.panel_system_setup1.Visible)
                parameter = 68;
            else if (this.panel_system_setup2.Visible)
                parameter = 68;
            else if (this.panel_sys_daten.Visible)
                parameter = 69;
            else if (this.panel_rs232.Visible)
            {
                switch (this.index_com_einst)
                {
                    case 0:
                        parameter = 7;
                        break;
                    case 1:
                        parameter = 11;
                        break;
                    case 2:
                        parameter = 4;
                        break;
                    case 3:
                        parameter = 16;
                        break;
                    default:
                        parameter = 999;
                        break;
                }
            }
            else if (this.panel_pruefer.Visible)
                parameter = 36;
            else if (this.panel_kalibr.Visible)
                parameter = 75;
            else
                parameter = 999;
            HilfeForm hilfeForm = new HilfeForm(parameter);
            hilfeForm.ShowDialog();
            hilfeForm.Dispose();
        }

        /// <summary>
        /// Maps tab indexes 0 to 7 to help pages 48 to 55, which is the index plus 48, so tab 3
        /// gives 51. Any other index, including tab 9 used by the system data save, gives 999.
        /// </summary>
        private int SetTabSetupHilfeText(int index)
        {
            switch (index)
            {
                case 0:
                    return 48;
                case 1:
                    return 49;
                case 2:
                    return 50;
                case 3:
                    return 51;
                case 4:
                    return 52;
                case 5:
                    return 53;
                case 6:
                    return 54;
                case 7:
                    return 55;
                default:
                    return 999;
            }
        }
    }
}
