/*
 * Handles the device-data part of this form: choosing a database, entering and saving a new device
 * record, and loading a device by its ident number from the database or, when
 * MainForm.myDeviceNotifications.Com8 is set, through MainForm.myRfid. SaveGerDaten gathers the
 * entry fields into a GeraeteDat, stores it with MainForm.myDaten and adds it with
 * DBAddNewGeraetDB, while SetGerDatenForm fills the fields from a GeraeteDat. One panel serves two
 * modes: OpenNewGeraetPanal and SetGerDatenFelder switch between editable entry, with combo boxes
 * and the save button shown, and read-only display, with text boxes and the start and print
 * buttons shown. The flags db_neu_eingelesen and change_db_daten are set together on this class,
 * SetupForm and PrueflingsAuswahl. MainForm.eingabe_zusatzdat carries the extra-test data between
 * the setup dialog, the displayed record and the saved record.
 */
namespace Miteza
{
    using InTheHand.Net;
    using InTheHand.Net.Sockets;
    using Microsoft.WindowsCE.Forms;
    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Data.SqlServerCe;
    using System.Drawing;
    using System.Resources;
    using System.Runtime.CompilerServices;
    using System.Text;
    using System.Threading;
    using System.Windows.Forms;

    public partial class AutoForm : Form
    {

        /// <summary>
        /// Opens the database named in the combo box and, on success, refills comboBox_kunde with
        /// IniConfig.DatenbankKundenName passed in. A failed refill shows msg_str_20. Any exception
        /// is caught, and the finally block still runs.
        /// </summary>
        private void comboBox_datenbank_SelectedIndexChanged(object sender, EventArgs e)
        {
            try
            {
                // Lets pending UI messages run before the wait cursor is set and the database is
                // opened.
                Application.DoEvents();
                MainForm.WaitCursorOn();
                if (MainForm.myMitezaDB.DBVeltevex700Open(this.comboBox_datenbank.Text, true))
                {
                    // GrundstellungGerDatenForm reads db_neu_eingelesen to decide whether to
                    // refill its entry combo boxes, and clears it afterwards.
                    PrueflingsAuswahl.db_neu_eingelesen = true;
                    db_neu_eingelesen = true;
                    SetupForm.db_neu_eingelesen = true;
                    if (!MainForm.myMitezaDB.DBSetComboBoxKunde(ref this.comboBox_kunde, IniConfig.DatenbankKundenName))
                    {
                        MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_20"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                    }
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                // Runs even when the open fails or throws, so the wait cursor set above is cleared
                // in every path.
                this.comboBox_ident_nr.Focus();
                MainForm.WaitCursorClr();
            }
        }

        /// <summary>
        /// Acts only while the new-device panel is visible. If SaveGerDaten returns None, meaning
        /// validation failed or neither the database add nor an RFID write took place, the panel is
        /// reopened in entry mode so the input can be corrected. Otherwise the stored record is
        /// shown read-only.
        /// </summary>
        private void button_save_Click(object sender, EventArgs e)
        {
            try
            {
                if (this.panel_new_ger.Visible)
                {
                    DialogResult result = this.SaveGerDaten();
                    // Read after SaveGerDaten, so when validation passed it holds the record that
                    // SaveGerDaten stored with SetGeraeteDat.
                    GeraeteDat mygeraeteDat = MainForm.myDaten.GetGeraeteDat();
                    if (result == DialogResult.None)
                    {
                        this.OpenNewGeraetPanal(true, false);
                    }
                    else
                    {
                        // Fills the fields, locks them, then switches the title and buttons to
                        // display mode.
                        this.SetGerDatenForm(mygeraeteDat, false);
                        this.SetGerDatenFelder(false);
                        this.OpenNewGeraetPanal(false, false);
                        // Clears the flag that SetIdentNr sets when it starts a new-device entry.
                        this.button_neues_geraet = false;
                    }
                }
            }
            catch (Exception ex)
            {
                // Exceptions from SaveGerDaten, such as a failed number conversion, leave the wait
                // cursor on, so it is cleared here before the message is shown.
                MainForm.WaitCursorClr();
                MainForm.myMessageBox.Show(ex.Message, Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1);
            }
        }

        /// <summary>
        /// Returns OK when the record was added to the database or written over RFID, and None
        /// otherwise. The ident number must be non-empty and start with a letter or digit. For
        /// example, " 123" fails because its first character is a space. On failure msg_str_18 is
        /// shown, and the stored data is left untouched.
        /// </summary>
        private DialogResult SaveGerDaten()
        {
            DialogResult result = DialogResult.None;
            GeraeteDat mygeraeteDat = MainForm.myDaten.GetGeraeteDat();
            // Both counters are reset before validation, so they show 0 unless a successful add
            // overwrites them below.
            this.textBox_anz_pruefl.Text = "0";
            this.textBox_anz_pruefl_ges.Text = "0";
            if ((this.textBox_ger_ident_nr.Text != "") && char.IsLetterOrDigit(this.textBox_ger_ident_nr.Text, 0))
            {
                MainForm.WaitCursorOn();
                mygeraeteDat.ident_nr = this.textBox_ger_ident_nr.Text;
                mygeraeteDat.bezeichnung = this.comboBox_ger_bezeichnung.Text;
                mygeraeteDat.hersteller = this.comboBox_ger_hersteller.Text;
                mygeraeteDat.serien_nr = this.textBox_ger_serien_nr.Text;
                mygeraeteDat.abteilung = this.comboBox_ger_abteilung.Text;
                mygeraeteDat.bemerkung = this.textBox_ger_bemerkung.Text;
                // An empty field gives 0. Convert.ToUInt32 throws on non-numeric text and on
                // negative values such as "-1".
                if (this.textBox_ger_pruefintervall.Text != "")
                {
                    mygeraeteDat.pruefintervall = Convert.ToUInt32(this.textBox_ger_pruefintervall.Text);
                }
                else
                {
                    mygeraeteDat.pruefintervall = 0;
                }
                // Kept as the default interval for the next new device. GrundstellungGerDatenForm
                // falls back to 12 when this is 0.
                this.save_pruefintervall = mygeraeteDat.pruefintervall;
                if (this.textBox_ger_pnenn.Text != "")
                {
                    // Convert.ToSingle parses with the current culture, so the decimal separator
                    // expected here depends on the device settings.
                    mygeraeteDat.p_nenn = Convert.ToSingle(this.textBox_ger_pnenn.Text);
                }
                else
                {
                    mygeraeteDat.p_nenn = 0f;
                }
                // Like p_nenn and u_ausg, an empty field here is read as 0, and a non-numeric text
                // throws. Inside SaveGerDaten the exception skips WaitCursorClr, and
                // button_save_Click then clears the cursor and shows the error.
                mygeraeteDat.leit_laenge = (this.textBox_ger_leit_laenge.Text != "") ? Convert.ToSingle(this.textBox_ger_leit_laenge.Text) : 0f;
                mygeraeteDat.anz_leiter = (this.textBox_ger_anz_leiter.Text != "") ? Convert.ToSingle(this.textBox_ger_anz_leiter.Text) : 0f;
                mygeraeteDat.leit_quersch = (this.textBox_ger_leit_quersch.Text != "") ? Convert.ToSingle(this.textBox_ger_leit_quersch.Text) : 0f;
                if (this.textBox_ger_u_ausg.Text != "")
                {
                    mygeraeteDat.u_ausg = Convert.ToSingle(this.textBox_ger_u_ausg.Text);
                }
                else
                {
                    mygeraeteDat.u_ausg = 0f;
                }
                mygeraeteDat.pr_datum = this.dateTimePicker_ger.Value;
                // An empty field leaves next_pruefung at the value already in the GeraeteDat
                // fetched above, rather than resetting it.
                if (this.textBox_ger_next_pruefung.Text != "")
                {
                    mygeraeteDat.next_pruefung = Convert.ToDateTime(this.textBox_ger_next_pruefung.Text);
                }
                mygeraeteDat.pr_ablauf_name = this.comboBox_ger_pr_ablauf.Text;
                // The index and value of the test procedure are looked up by the combo text. A
                // pr_ablauf of 0 later turns the combo red.
                mygeraeteDat.pr_ablauf_index = MainForm.myMitezaDB.DBGetPruefAblaufIndex(this.comboBox_ger_pr_ablauf.Text);
                mygeraeteDat.pr_ablauf = MainForm.myMitezaDB.DBGetPruefAblauf(this.comboBox_ger_pr_ablauf.Text);
                // Taken from MainForm.eingabe_zusatzdat, which
                // gradientFilledButton_zusatz_pruefung_Click and SetGerDatenForm fill and
                // GrundstellungGerDatenForm resets to 0.
                mygeraeteDat.pr_optionen = MainForm.eingabe_zusatzdat.zusatz_pruef;
                // Stored before the database add, so the RFID branch below and button_save_Click
                // work on this record even if the add fails.
                MainForm.myDaten.SetGeraeteDat(mygeraeteDat);
                akt_ident_nr = mygeraeteDat.ident_nr;
                SetupForm.akt_ident_nr = mygeraeteDat.ident_nr;
                // Everything in this block, including the OK result, happens only when
                // DBAddNewGeraetDB returns true.
                if (MainForm.myMitezaDB.DBAddNewGeraetDB(this.comboBox_ident_nr, this.comboBox_datenbank.Text, MainForm.myMitezaDB.DBCountKundenRow, this.comboBox_kunde.Text, mygeraeteDat))
                {
                    DataRow row = null;
                    if (mygeraeteDat.pr_ablauf == 0)
                    {
                        this.comboBox_ger_pr_ablauf.BackColor = Color.Red;
                    }
                    else
                    {
                        this.comboBox_ger_pr_ablauf.BackColor = Color.White;
                    }
                    row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, this.comboBox_kunde.Text);
                    // The handler is detached while comboBox_abteilung is refilled, so the refill
                    // does not trigger comboBox_abteilung_SelectedIndexChanged. It is attached
                    // again right after.
                    this.comboBox_abteilung.SelectedIndexChanged -= new EventHandler(this.comboBox_abteilung_SelectedIndexChanged);
                    MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref this.comboBox_abteilung, this.comboBox_datenbank.Text, IniConfig.DatenbankAbteilung, row, 0, true, false);
                    this.comboBox_abteilung.SelectedIndexChanged += new EventHandler(this.comboBox_abteilung_SelectedIndexChanged);
                    // GrundstellungGerDatenForm passes IniConfig.DatenbankBezeichnung and
                    // IniConfig.DatenbankHersteller when it refills the description and
                    // manufacturer combo boxes for the next new device.
                    IniConfig.DatenbankBezeichnung = this.comboBox_ger_bezeichnung.Text;
                    IniConfig.DatenbankHersteller = this.comboBox_ger_hersteller.Text;
                    IniConfig.DatenbankPruefablauf = this.comboBox_ger_pr_ablauf.Text;
                    // GrundstellungGerDatenForm uses save_abteilung for the department list when
                    // the department filter shows the "show all" entry.
                    this.save_abteilung = this.comboBox_ger_abteilung.Text;
                    // Both counters get the current number of entries in comboBox_ident_nr.
                    this.textBox_anz_pruefl_ges.Text = (this.textBox_anz_pruefl.Text = this.comboBox_ident_nr.Items.Count.ToString());
                    change_db_daten = true;
                    SetupForm.change_db_daten = true;
                    PrueflingsAuswahl.change_db_daten = true;
                    result = DialogResult.OK;
                }
                // The RFID write is offered whether or not the database add succeeded, with No as
                // the default button. Answering Yes sets the result to OK even when the add
                // failed.
                if (MainForm.myDeviceNotifications.Com8 && (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_62"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes))
                {
                    MainForm.myRfid.SetGeraeteDat(mygeraeteDat);
                    MainForm.myRfid.SetReadWriteKennung(13, false);
                    MainForm.myRfid.WaitReadWriteChange(13, true);
                    result = DialogResult.OK;
                }
                // Cleared only on the valid path, matching the WaitCursorOn at the start of this
                // branch.
                MainForm.WaitCursorClr();
            }
            else
            {
                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_18"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
            }
            this.textBox_ger_ident_nr.Focus();
            return result;
        }

        /// <summary>
        /// Opens SetupForm with setup_parameter 6 to edit the extra-test data. The current GwDat
        /// and ZusatzDat are saved first, and MainForm.eingabe_zusatzdat is loaded so the dialog
        /// works on it. On OK, the edited p_nenn goes into the field (0 gives an empty field) and
        /// the edited ZusatzDat becomes the new eingabe_zusatzdat.
        /// </summary>
        private void gradientFilledButton_zusatz_pruefung_Click(object sender, EventArgs e)
        {
            MainForm.WaitCursorOn();
            MainForm.save_gwdat = MainForm.myDaten.GetGwDat();
            MainForm.save_zusatzdat = MainForm.myDaten.GetZusatzDat();
            MainForm.myDaten.SetZusatzDat(MainForm.eingabe_zusatzdat);
            // SetGerDatenFelder is the method here that enables this button again.
            this.gradientFilledButton_setup.Enabled = false;
            MainForm.setup_parameter = 6;
            MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray(null));
            // Created once and then reused through MainForm.setupFrm on later calls.
            if (MainForm.setupFrm == null)
            {
                MainForm.setupFrm = new SetupForm();
            }
            MainForm.setupFrm.ShowDialog();
            if (MainForm.setupFrm.DialogResult == DialogResult.OK)
            {
                ZusatzDat mysetupZusatzDat = MainForm.myDaten.GetZusatzDat();
                if (mysetupZusatzDat.p_nenn == 0f)
                {
                    this.textBox_ger_pnenn.Text = "";
                }
                else
                {
                    this.textBox_ger_pnenn.Text = mysetupZusatzDat.p_nenn.ToString();
                }
                MainForm.eingabe_zusatzdat = MainForm.myDaten.GetZusatzDat();
            }
            // Restores the saved data whether the dialog ended with OK or not, so the edits
            // survive only in eingabe_zusatzdat.
            MainForm.myDaten.SetGwDat(MainForm.save_gwdat);
            MainForm.myDaten.SetZusatzDat(MainForm.save_zusatzdat);
        }

        /// <summary>
        /// Loads or prepares a device for the given ident number, and takes one of three paths. If
        /// the entry panel is open with an editable ident box, the number is only written into that
        /// box. If CheckStorageCard returns non-zero, the lists are cleared and, when Com8 is set,
        /// the data is read over RFID. Otherwise the database is searched.
        /// </summary>
        public void SetIdentNr(string ident_nr)
        {
            object thisLock;
            // Monitor.Enter with Exit in finally acts like a lock statement. Concurrent calls run
            // one after another, and the lock is released even when an exception is thrown.
            Monitor.Enter(thisLock = this.thisLock);
            try
            {
                GeraeteDat mygeraeteDat = new GeraeteDat();
                MainForm.WaitCursorOn();
                if (this.panel_new_ger.Visible && this.textBox_ger_ident_nr.Enabled)
                {
                    this.textBox_ger_ident_nr.Text = ident_nr;
                }
                else if (MainForm.CheckStorageCard(!MainForm.myDeviceNotifications.Com8, true) != 0)
                {
                    comboBox_datenbank.Items.Clear();
                    comboBox_kunde.Items.Clear();
                    comboBox_ident_nr.Items.Clear();
                    textBox_anz_pruefl.Text = "";
                    textBox_anz_pruefl_ges.Text = "";
                    if (MainForm.myDeviceNotifications.Com8)
                    {
                        // Starts the RFID read and waits for its state change. The result is used
                        // only if form_in_aktion is still set afterwards.
                        MainForm.myRfid.SetReadWriteKennung(5, true);
                        MainForm.myRfid.WaitReadWriteChange(5, false);
                        if (form_in_aktion)
                        {
                            mygeraeteDat = MainForm.myRfid.GetGeraeteDat();
                            MainForm.myDaten.SetGeraeteDat(mygeraeteDat);
                            // An empty ident number opens a blank entry form in place of the
                            // selection panel. A non-empty one shows the RFID record read-only.
                            if (ident_nr == "")
                            {
                                this.GrundstellungGerDatenForm(ident_nr, true);
                                this.button_neues_geraet = true;
                                this.panel_auswahl.Visible = false;
                                this.panel_vde_auswahl.Visible = true;
                                this.SetButtonBackInfo();
                            }
                            else
                            {
                                this.SetGerDatenForm(mygeraeteDat, false);
                                this.OpenNewGeraetPanal(false, false);
                            }
                        }
                    }
                }
                else
                {
                    // Reloads the database before the lookup. A result greater than 0 from
                    // DBFindBenn700Geraete_ID counts as found.
                    this.ReadDatenbank();
                    if (MainForm.myMitezaDB.DBFindBenn700Geraete_ID(ident_nr) > 0)
                    {
                        if (this.comboBox_ident_nr.Items.Contains(ident_nr))
                        {
                            this.comboBox_ident_nr.Focus();
                            // When the combo already shows this number, setting Text would not
                            // change the selection, so the handler is called directly to load the
                            // device.
                            if (this.comboBox_ident_nr.Text != ident_nr)
                            {
                                this.comboBox_ident_nr.Text = ident_nr;
                            }
                            else
                            {
                                this.comboBox_ident_nr_SelectedIndexChanged(this, EventArgs.Empty);
                            }
                        }
                        else if (this.checkBox_alle_anzeigen.Checked)
                        {
                            MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_67"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                        }
                        else
                        {
                            MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_56"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                        }
                    }
                    else if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_55"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                    {
                        if (MainForm.myDeviceNotifications.Com8 && (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_63"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes))
                        {
                            // Here the flag and wait arguments are the reverse of the read above:
                            // (5, false), then wait for true.
                            MainForm.myRfid.SetReadWriteKennung(5, false);
                            MainForm.myRfid.WaitReadWriteChange(5, true);
                            if (form_in_aktion)
                            {
                                mygeraeteDat = MainForm.myRfid.GetGeraeteDat();
                                MainForm.myDaten.SetGeraeteDat(mygeraeteDat);
                                // The RFID record opens in entry mode, so it can be edited and
                                // saved. With an empty ident number nothing is shown.
                                if (ident_nr != "")
                                {
                                    this.SetGerDatenForm(mygeraeteDat, true);
                                    this.OpenNewGeraetPanal(true, false);
                                }
                            }
                        }
                        else
                        {
                            // Starts a blank entry with the ident number filled in. Passing true
                            // makes the combo boxes refill with the IniConfig presets.
                            this.GrundstellungGerDatenForm(ident_nr, true);
                            this.button_neues_geraet = true;
                            this.panel_auswahl.Visible = false;
                            this.panel_vde_auswahl.Visible = true;
                            this.SetButtonBackInfo();
                        }
                    }
                    else
                    {
                        // Answering No removes the number from the list and selects the first
                        // remaining entry. The handler is detached for this, so the selection
                        // loads no device. An empty list is left without a selection.
                        if (this.comboBox_ident_nr.Items.Contains(ident_nr))
                        {
                            this.comboBox_ident_nr.Items.Remove(ident_nr);
                        }
                        this.comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                        if (this.comboBox_ident_nr.Items.Count > 0)
                        {
                            this.comboBox_ident_nr.SelectedIndex = 0;
                        }
                        this.comboBox_ident_nr.SelectedIndexChanged += new EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                    }
                }
                MainForm.WaitCursorClr();
            }
            finally
            {
                Monitor.Exit(thisLock);
            }
        }

        /// <summary>
        /// A mode of true sets up entry: the new-data title, with the save and eingabe buttons
        /// shown and start hidden. False sets up display: the data title, with start shown, save
        /// and eingabe hidden, and the procedure combo reset to white. In both cases button_new_ger
        /// is hidden, the back button moves to the top-left corner, and panel_auswahl gives way to
        /// panel_new_ger.
        /// </summary>
        private void OpenNewGeraetPanal(bool mode, bool err_mode)
        {
            this.button_new_ger.Enabled = false;
            this.button_new_ger.Visible = false;
            this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 0x24);
            this.gradientFilledButton_back.Refresh();
            if (mode)
            {
                this.Text = Program.Texte.GetString("setup_frm_str_new_dat");
                this.gradientFilledButton_start.Enabled = false;
                this.gradientFilledButton_start.Visible = false;
                this.gradientFilledButton_save.Enabled = true;
                this.gradientFilledButton_save.Visible = true;
                this.gradientFilledButton_eingabe.Enabled = true;
                this.gradientFilledButton_eingabe.Visible = true;
            }
            else
            {
                this.Text = Program.Texte.GetString("auto_frm_str_prueflings_dat");
                this.gradientFilledButton_start.Enabled = true;
                this.gradientFilledButton_start.Visible = true;
                this.gradientFilledButton_save.Enabled = false;
                this.gradientFilledButton_save.Visible = false;
                this.gradientFilledButton_eingabe.Enabled = false;
                this.gradientFilledButton_eingabe.Visible = false;
                this.comboBox_ger_pr_ablauf.BackColor = Color.White;
            }
            // Lets the title and button changes paint before the panels are swapped.
            Application.DoEvents();
            this.panel_auswahl.Visible = false;
            this.panel_new_ger.Visible = true;
            this.panel_new_ger.Refresh();
            this.textBox_ger_ident_nr.Focus();
        }

        /// <summary>
        /// Resets the entry fields to defaults for a new device. The entry combo boxes are refilled
        /// only when db_neu_eingelesen or set_iniconfig is true, and the flag is then cleared.
        /// comboBox_ger_pr_ablauf is not refilled here.
        /// </summary>
        private void GrundstellungGerDatenForm(string ident_nr, bool set_iniconfig)
        {
            DataRow kunden_row = null;
            MainForm.WaitCursorOn();
            DefaultGwDat mydefault_GwDat = MainForm.myDaten.GetDefaultGwDat();
            this.textBox_ger_ident_nr.Enabled = true;
            this.textBox_ger_bezeichnung.Enabled = true;
            this.textBox_ger_bezeichnung.Visible = false;
            this.comboBox_ger_bezeichnung.Enabled = true;
            this.comboBox_ger_bezeichnung.Visible = true;
            this.textBox_ger_hersteller.Enabled = true;
            this.textBox_ger_hersteller.Visible = false;
            this.comboBox_ger_hersteller.Enabled = true;
            this.comboBox_ger_hersteller.Visible = true;
            this.textBox_ger_serien_nr.Enabled = true;
            this.textBox_ger_abteilung.Enabled = true;
            this.textBox_ger_abteilung.Visible = false;
            this.comboBox_ger_abteilung.Enabled = true;
            this.comboBox_ger_abteilung.Visible = true;
            this.textBox_ger_bemerkung.Enabled = true;
            this.textBox_ger_pruefintervall.Enabled = true;
            this.textBox_ger_pnenn.Enabled = true;
            this.textBox_ger_leit_laenge.Enabled = true;
            this.textBox_ger_anz_leiter.Enabled = true;
            this.textBox_ger_leit_quersch.Enabled = true;
            this.textBox_ger_u_ausg.Enabled = true;
            this.dateTimePicker_ger.Enabled = true;
            this.textBox_ger_next_pruefung.Enabled = true;
            this.textBox_ger_pr_ablauf.Enabled = true;
            this.textBox_ger_pr_ablauf.Visible = false;
            this.comboBox_ger_pr_ablauf.Enabled = true;
            this.comboBox_ger_pr_ablauf.Visible = true;
            this.comboBox_ger_pr_ablauf.BackColor = Color.White;
            this.textBox_ger_ident_nr.Text = ident_nr;
            this.textBox_ger_bezeichnung.Text = "";
            this.textBox_ger_serien_nr.Text = "";
            this.textBox_ger_hersteller.Text = "";
            kunden_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, this.comboBox_kunde.Text);
            if (db_neu_eingelesen || set_iniconfig)
            {
                MainForm.myMitezaDB.DBSetComboBoxBezeichnung(ref this.comboBox_ger_bezeichnung, this.comboBox_datenbank.Text, Program.Texte.GetString("auto_frm_alle_anzeigen"), IniConfig.DatenbankBezeichnung, kunden_row, false, false);
                MainForm.myMitezaDB.DBSetComboBoxHersteller(ref this.comboBox_ger_hersteller, this.comboBox_datenbank.Text, Program.Texte.GetString("auto_frm_alle_anzeigen"), IniConfig.DatenbankHersteller, kunden_row, false, false);
                // Picks the preselected department. When the department filter shows the "show
                // all" entry, save_abteilung is used; otherwise the filter value is.
                if (this.comboBox_abteilung.Text == Program.Texte.GetString("auto_frm_alle_anzeigen"))
                {
                    MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref this.comboBox_ger_abteilung, this.comboBox_datenbank.Text, this.save_abteilung, kunden_row, 0, false, true);
                }
                else
                {
                    MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref this.comboBox_ger_abteilung, this.comboBox_datenbank.Text, this.comboBox_abteilung.Text, kunden_row, 0, false, true);
                }
                db_neu_eingelesen = false;
            }
            // Gets the filter department, or an empty text when the filter shows "show all".
            if (this.comboBox_abteilung.Text != Program.Texte.GetString("auto_frm_alle_anzeigen"))
            {
                this.textBox_ger_abteilung.Text = this.comboBox_abteilung.Text;
            }
            else
            {
                this.textBox_ger_abteilung.Text = "";
            }
            this.textBox_ger_bemerkung.Text = "";
            // Example: after a device was saved with an interval of 24, the next new entry starts
            // at 24. Before any save it starts at 12.
            if (this.save_pruefintervall != 0)
            {
                this.textBox_ger_pruefintervall.Text = this.save_pruefintervall.ToString();
            }
            else
            {
                this.textBox_ger_pruefintervall.Text = "12";
                this.save_pruefintervall = 12;
            }
            this.textBox_ger_pnenn.Text = "";
            this.textBox_ger_leit_laenge.Text = "5";
            // When bit 0x200000 of selekt_maske_pr_ablauf is set, the default conductor count is
            // 3; otherwise it is 2.
            if ((this.selekt_maske_pr_ablauf & 0x200000L) == 0x200000L)
            {
                this.textBox_ger_anz_leiter.Text = "3";
            }
            else
            {
                this.textBox_ger_anz_leiter.Text = "2";
            }
            float temp_nenn_o_for_max = 1.5f;  //Nennquerschnitt
            // With "##0.##", 1.5 is shown as 1.5, using the current culture's decimal separator.
            this.textBox_ger_leit_quersch.Text = temp_nenn_o_for_max.ToString("##0.##");
            // The default output voltage comes from the default limit data, PelvGwDat.gw_pelv_upe.
            this.textBox_ger_u_ausg.Text = mydefault_GwDat.PelvGwDat.gw_pelv_upe.ToString();
            this.dateTimePicker_ger.Value = Konstanten.MYNULLDATE;
            this.textBox_ger_next_pruefung.Text = DateTime.Now.Date.ToShortDateString();
            // Reset so the new device does not inherit the nominal power or extra-test options of
            // the previous record, which SaveGerDaten would otherwise write as pr_optionen.
            MainForm.eingabe_zusatzdat.p_nenn = 0f;
            MainForm.eingabe_zusatzdat.zusatz_pruef = 0;
            MainForm.WaitCursorClr();
        }


        /// <summary>
        /// A mode of true makes the fields editable. For description, manufacturer, department and
        /// test procedure it shows the combo box and hides the text box; false does the reverse, so
        /// exactly one of each pair is visible. The setup button follows the mode, and the print
        /// button takes the opposite state.
        /// </summary>
        private void SetGerDatenFelder(bool mode)
        {
            this.textBox_ger_ident_nr.Enabled = mode;

            this.textBox_ger_bezeichnung.Enabled = mode;
            this.textBox_ger_bezeichnung.Visible = !mode;

            this.comboBox_ger_bezeichnung.Enabled = mode;
            this.comboBox_ger_bezeichnung.Visible = mode;

            this.textBox_ger_hersteller.Enabled = mode;
            this.textBox_ger_hersteller.Visible = !mode;

            this.comboBox_ger_hersteller.Enabled = mode;
            this.comboBox_ger_hersteller.Visible = mode;

            this.textBox_ger_serien_nr.Enabled = mode;

            this.textBox_ger_abteilung.Enabled = mode;
            this.textBox_ger_abteilung.Visible = !mode;

            this.comboBox_ger_abteilung.Enabled = mode;
            this.comboBox_ger_abteilung.Visible = mode;

            this.textBox_ger_bemerkung.Enabled = mode;
            this.textBox_ger_pruefintervall.Enabled = mode;
            this.textBox_ger_pnenn.Enabled = mode;

            this.textBox_ger_leit_laenge.Enabled = mode;

            this.textBox_ger_anz_leiter.Enabled = mode;
            this.textBox_ger_leit_quersch.Enabled = mode;
            this.textBox_ger_u_ausg.Enabled = mode;
            this.dateTimePicker_ger.Enabled = mode;
            this.textBox_ger_next_pruefung.Enabled = mode;

            this.textBox_ger_pr_ablauf.Enabled = mode;
            this.textBox_ger_pr_ablauf.Visible = !mode;

            this.comboBox_ger_pr_ablauf.Enabled = mode;
            this.comboBox_ger_pr_ablauf.Visible = mode;

            this.gradientFilledButton_setup.Enabled = mode;
            this.gradientFilledButton_setup.Visible = mode;

            if (mode)
            {
                this.gradientFilledButton_drucken.Enabled = false;
                this.gradientFilledButton_drucken.Visible = false;
            }
            else
            {
                this.gradientFilledButton_drucken.Enabled = true;
                this.gradientFilledButton_drucken.Visible = true;
            }
        }

        /// <summary>
        /// Both the text box and the combo box of each pair get the value, so either mode shows it.
        /// Numeric fields holding 0 are shown empty. An exception while filling skips the rest of
        /// the try block but not the steps after it.
        /// </summary>
        private void SetGerDatenForm(GeraeteDat mygeraeteDat, bool mode)
        {
            try
            {
                this.textBox_ger_ident_nr.Text = mygeraeteDat.ident_nr;
                this.textBox_ger_bezeichnung.Text = mygeraeteDat.bezeichnung;
                this.textBox_ger_hersteller.Text = mygeraeteDat.hersteller;
                this.textBox_ger_abteilung.Text = mygeraeteDat.abteilung;
                this.textBox_ger_serien_nr.Text = mygeraeteDat.serien_nr;
                this.textBox_ger_bemerkung.Text = mygeraeteDat.bemerkung;
                this.comboBox_ger_bezeichnung.Text = mygeraeteDat.bezeichnung;
                this.comboBox_ger_hersteller.Text = mygeraeteDat.hersteller;
                this.comboBox_ger_abteilung.Text = mygeraeteDat.abteilung;
                // "####0" prints whole numbers, and 0 still shows as "0". The zero checks below
                // apply only to the other numeric fields.
                this.textBox_ger_pruefintervall.Text = mygeraeteDat.pruefintervall.ToString("####0");
                if (mygeraeteDat.p_nenn == 0f)
                {
                    this.textBox_ger_pnenn.Text = "";
                }
                else
                {
                    // "##0.#" keeps at most one decimal, so 3.0 shows as "3".
                    this.textBox_ger_pnenn.Text = mygeraeteDat.p_nenn.ToString("##0.#");
                }
                if (mygeraeteDat.leit_laenge == 0f)
                {
                    this.textBox_ger_leit_laenge.Text = "";
                }
                else
                {
                    this.textBox_ger_leit_laenge.Text = mygeraeteDat.leit_laenge.ToString("##0.#");
                }
                if (mygeraeteDat.anz_leiter == 0f)
                {
                    this.textBox_ger_anz_leiter.Text = "";
                }
                else
                {
                    this.textBox_ger_anz_leiter.Text = mygeraeteDat.anz_leiter.ToString("####0");
                }
                if (mygeraeteDat.leit_quersch == 0f)
                {
                    this.textBox_ger_leit_quersch.Text = "";
                }
                else
                {
                    this.textBox_ger_leit_quersch.Text = mygeraeteDat.leit_quersch.ToString("##0.##");
                }
                if (mygeraeteDat.u_ausg == 0f)
                {
                    this.textBox_ger_u_ausg.Text = "";
                }
                else
                {
                    this.textBox_ger_u_ausg.Text = mygeraeteDat.u_ausg.ToString("####0");
                }
                this.dateTimePicker_ger.Value = mygeraeteDat.pr_datum;
                this.textBox_ger_next_pruefung.Text = mygeraeteDat.next_pruefung.ToShortDateString();
            }
            catch (Exception)
            {
            }
            // In entry mode the procedure combo is refilled and preselected from the record's name
            // and index, filtered by selekt_maske_pr_ablauf. In display mode the name goes into
            // the text box. The procedure is looked up first through DBCheckPruefAblaufFest and
            // then through DBCheckPruefAblaufVar. Only a successful lookup stores the updated
            // record and GwDat in MainForm.myDaten.
            if (mode)
            {
                MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref this.comboBox_ger_pr_ablauf, mygeraeteDat.pr_ablauf_name, mygeraeteDat.pr_ablauf_index, this.selekt_maske_pr_ablauf);
            }
            else
            {
                bool result = false;
                GwDat mygwDat = MainForm.myDaten.GetGwDat();
                this.textBox_ger_pr_ablauf.Text = mygeraeteDat.pr_ablauf_name;
                if (MainForm.myMitezaDB.DBCheckPruefAblaufFest(this.textBox_ger_pr_ablauf.Text, 0L))
                {
                    result = MainForm.myMitezaDB.DBGetPruefAblaufFest(this.textBox_ger_pr_ablauf.Text, ref mygeraeteDat.pr_ablauf, ref mygwDat);
                }
                else if (MainForm.myMitezaDB.DBCheckPruefAblaufVar(this.textBox_ger_pr_ablauf.Text, 0L))
                {
                    result = MainForm.myMitezaDB.DBGetPruefAblaufVar(this.textBox_ger_pr_ablauf.Text, ref mygeraeteDat.pr_ablauf, ref mygwDat);
                }
                if (result)
                {
                    MainForm.myDaten.SetGeraeteDat(mygeraeteDat);
                    MainForm.myDaten.SetGwDat(mygwDat);
                }
            }
            // Mirrors the shown record, so a later SaveGerDaten writes the same options back.
            MainForm.eingabe_zusatzdat.p_nenn = mygeraeteDat.p_nenn;
            MainForm.eingabe_zusatzdat.zusatz_pruef = mygeraeteDat.pr_optionen;
            // Sets field editability and visibility to match the mode used above.
            this.SetGerDatenFelder(mode);
        }
    }
}
