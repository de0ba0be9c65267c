/*
 * Handles the buttons of the automatic test form: stepping back through the selection panels,
 * printing device data, the on-screen input dialog, help, setup, starting a new device entry and
 * running a test pass. Back steps from panel_new_ger to panel_sk_auswahl, then to
 * panel_vde_auswahl, then to the ident selection. The back, info and setup handlers choose their
 * action from whichever panel is visible. textBox_GotFocus records the last focused text box or
 * combo box, and button_eingabe_Click edits that control. button_start_Click repeats PruefAblauf,
 * which runs the test steps chosen by bits of the device's pr_ablauf value and passes the tested
 * and failed bit masks to the result display, with most state shared through static members of
 * MainForm.
 */
namespace Miteza
{
    using System;
    using System.Windows.Forms;

    public partial class AutoForm : Form
    {
        /// <summary>
        /// Panels are checked in the order auswahl, new_ger, sk_auswahl, then vde_auswahl, and only
        /// the first visible one is handled. Whichever branch runs, the method ends by calling
        /// SetRfidReturn.
        /// </summary>
        private void button_back_Click(object sender, EventArgs e)
        {
            if (this.panel_auswahl.Visible)
            {
                // On the selection panel, back leaves the form. The button is disabled, the
                // scanner and RFID objects drop their reference to this form, and the test flags
                // are cleared. Setting DialogResult to Abort then closes the form when it is shown
                // modally.
                this.gradientFilledButton_back.Enabled = false;
                this.SetGrundstellungIdentAuswahl();
                MainForm.myScanerPort.myAutoForm = null;
                MainForm.myRfid.myAutoForm = null;
                this.form_in_aktion = false;
                MainForm.auto_test = false;
                this.DialogResult = System.Windows.Forms.DialogResult.Abort;
            }
            else if (this.panel_new_ger.Visible)
            {
                // button_neues_geraet is set by button_new_ger_Click. Only in that new-device flow
                // does back return to the sk panel; otherwise it resets straight to the ident
                // selection.
                if (this.button_neues_geraet)
                {
                    this.panel_new_ger.Visible = false;
                    this.panel_sk_auswahl.Visible = true;
                    // Clears some bits of the selection mask when leaving the device panel. The
                    // mask used when leaving the sk panel clears different bits.
                    this.selekt_maske_pr_ablauf &= 18446744073694871551UL;
                    try
                    {
                        // When the database lookup for akt_ident_nr returns 0, that ident is taken
                        // out of the combo list. The empty catch ignores any exception from the
                        // lookup or the list change, so navigation still completes.
                        if (MainForm.myMitezaDB.DBFindBenn700Geraete_ID(akt_ident_nr) == 0)
                        {
                            if (this.comboBox_ident_nr.Items.Contains(akt_ident_nr))
                            {
                                this.comboBox_ident_nr.Items.Remove(akt_ident_nr);
                                // The handler is detached while the index is reset to 0, so that
                                // resetting it does not load device data for entry 0. The index is
                                // only reset when at least one entry remains.
                                this.comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                                if (this.comboBox_ident_nr.Items.Count > 0)
                                {
                                    this.comboBox_ident_nr.SelectedIndex = 0;
                                }
                                this.comboBox_ident_nr.SelectedIndexChanged += new EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                            }
                        }
                    }
                    catch
                    {
                    }
                    // Refreshes the back button information for the sk panel that is now shown.
                    this.SetButtonBackInfo();
                }
                else
                {
                    // Outside the new-device flow, back from the device panel returns to the ident
                    // selection and resets the test options.
                    this.SetGrundstellungIdentAuswahl();
                    MainForm.SetDefaultPruefOpt();
                }
            }
            else if (this.panel_sk_auswahl.Visible)
            {
                // Steps back from the sk panel to the vde panel. The ident removal is the same as
                // for the device panel, but SetButtonBackInfo is not called here.
                this.panel_sk_auswahl.Visible = false;
                this.panel_vde_auswahl.Visible = true;
                // Clears a different set of bits of the selection mask from the one cleared when
                // leaving the device panel.
                this.selekt_maske_pr_ablauf &= 18446744073659219967UL;
                try
                {
                    if (MainForm.myMitezaDB.DBFindBenn700Geraete_ID(akt_ident_nr) == 0)
                    {
                        if (this.comboBox_ident_nr.Items.Contains(akt_ident_nr))
                        {
                            this.comboBox_ident_nr.Items.Remove(akt_ident_nr);
                            this.comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                            if (this.comboBox_ident_nr.Items.Count > 0)
                            {
                                this.comboBox_ident_nr.SelectedIndex = 0;
                            }
                            this.comboBox_ident_nr.SelectedIndexChanged += new EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                        }
                    }
                }
                catch
                {
                }
            }
            else
            {
                // The vde panel is the first panel of the new-device path, so back here first
                // removes the ident and then resets to the ident selection. That reset also runs
                // when none of the four panels is visible.
                if (this.panel_vde_auswahl.Visible)
                {
                    try
                    {
                        if (MainForm.myMitezaDB.DBFindBenn700Geraete_ID(akt_ident_nr) == 0)
                        {
                            if (this.comboBox_ident_nr.Items.Contains(akt_ident_nr))
                            {
                                this.comboBox_ident_nr.Items.Remove(akt_ident_nr);
                                this.comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                                if (this.comboBox_ident_nr.Items.Count > 0)
                                {
                                    this.comboBox_ident_nr.SelectedIndex = 0;
                                }
                                this.comboBox_ident_nr.SelectedIndexChanged += new EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                            }
                        }
                    }
                    catch
                    {
                    }
                }
                this.SetGrundstellungIdentAuswahl();
                MainForm.SetDefaultPruefOpt();
            }
            // Reached on every branch, including the one that closes the form.
            MainForm.myRfid.SetRfidReturn();
        }

        /// <summary>
        /// The port is opened before printing. The finally block closes it on every path: after
        /// printing, after the "not open" message, and after an exception that the empty catch
        /// ignores.
        /// </summary>
        private void button_drucken_Click(object sender, EventArgs e)
        {
            try
            {
                MainForm.myDruckerPort.OpenDruckerPort();
                if (MainForm.myDruckerPort.IsOpen)
                {
                    MainForm.myDrucker.Init();
                    // The printed fields come from myDaten.GetGeraeteDat. Only the test sequence
                    // text is read from the form.
                    this.GeraetedatenDrucken(MainForm.myDaten.GetGeraeteDat());
                }
                else
                {
                    // Shown with message msg_str_52 when the port did not open, and nothing is
                    // printed.
                    MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_52"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                MainForm.myDruckerPort.CloseDruckerPort();
            }
        }

        private void button_eingabe_Click(object sender, EventArgs e)
        {
            // The input form is created on first use, kept in MainForm.egFrm and reused on later
            // presses.
            if (MainForm.egFrm == null)
            {
                MainForm.egFrm = new EingabeForm();
            }
            // Local copies of the recorded controls. At most one of the two is non-null, because
            // textBox_GotFocus clears the other.
            TextBox textBoxObj = this.textBoxObj;
            ComboBox comboBoxObj = this.comboBoxObj;
            if ((textBoxObj != null) || (comboBoxObj != null))
            {
                if (textBoxObj != null)
                {
                    MainForm.egFrm.PutInputText(this.textBoxObj.Text, this.textBoxObj.MaxLength, this.textBoxObj.PasswordChar);
                    // The six listed device text boxes get mode 'N', the ident and search fields
                    // get 'n', and every other text box gets 'A'. These characters are passed to
                    // SetInputForm as they are.
                    if (((this.textBoxObj.Name == this.textBox_ger_pruefintervall.Name) || (this.textBoxObj.Name == this.textBox_ger_pnenn.Name)) || (((this.textBoxObj.Name == this.textBox_ger_leit_laenge.Name) || (this.textBoxObj.Name == this.textBox_ger_leit_quersch.Name)) || ((this.textBoxObj.Name == this.textBox_ger_anz_leiter.Name) || (this.textBoxObj.Name == this.textBox_ger_u_ausg.Name))))
                    {
                        MainForm.egFrm.SetInputForm('N', 0f, 0f);
                    }
                    else if ((this.textBoxObj.Name == this.textBox_ger_ident_nr.Name) || (this.textBoxObj.Name == this.textBox_suchfeld.Name))
                    {
                        MainForm.egFrm.SetInputForm('n', 0f, 0f);
                    }
                    else
                    {
                        MainForm.egFrm.SetInputForm('A', 0f, 0f);
                    }
                }
                else if (comboBoxObj != null)
                {
                    // The ident, department, manufacturer and name combos allow 50 characters; any
                    // other combo allows 500. The '\0' argument means no password character.
                    MainForm.egFrm.PutInputText(this.comboBoxObj.Text, (this.comboBoxObj.Name == this.comboBox_ger_abteilung.Name || this.comboBoxObj.Name == this.comboBox_ger_hersteller.Name || this.comboBoxObj.Name == this.comboBox_ger_bezeichnung.Name || this.comboBoxObj.Name == this.comboBox_ident_nr.Name) ? 50 : 500, '\0');
                    if (this.comboBoxObj.Name == this.comboBox_ident_nr.Name)
                    {
                        MainForm.egFrm.SetInputForm('n', 0f, 0f);
                    }
                    else
                    {
                        MainForm.egFrm.SetInputForm('A', 0f, 0f);
                    }
                }
                else
                {
                    MainForm.egFrm.SetInputForm('A', 0f, 0f);
                }
                // Only OK writes the text back. On any other result the control keeps its text but
                // still gets the focus back.
                if (MainForm.egFrm.ShowDialog() == DialogResult.OK)
                {
                    // Processes pending window messages after the dialog closes, before the result
                    // is written into the control.
                    Application.DoEvents();
                    if (textBoxObj != null)
                    {
                        textBoxObj.Text = MainForm.egFrm.GetInputText;
                        textBoxObj.SelectionStart += textBoxObj.Text.Length;
                        // A new search text filters the ident list at once through FindIdentNr.
                        if (textBoxObj.Name == this.textBox_suchfeld.Name)
                        {
                            this.FindIdentNr(textBoxObj.Text);
                        }
                    }
                    else if (comboBoxObj != null)
                    {
                        // For the name, manufacturer and department combos, new text is added to
                        // the list and db_neu_eingelesen is set on both PrueflingsAuswahl and
                        // SetupForm. For any other combo the text is only added. Text already in
                        // the list is not added a second time.
                        if (((comboBoxObj.Name == this.comboBox_ger_bezeichnung.Name) || (comboBoxObj.Name == this.comboBox_ger_hersteller.Name)) || (comboBoxObj.Name == this.comboBox_ger_abteilung.Name))
                        {
                            if (!comboBoxObj.Items.Contains(MainForm.egFrm.GetInputText))
                            {
                                comboBoxObj.Items.Add(MainForm.egFrm.GetInputText);
                                PrueflingsAuswahl.db_neu_eingelesen = true;
                                SetupForm.db_neu_eingelesen = true;
                            }
                        }
                        else if (!comboBoxObj.Items.Contains(MainForm.egFrm.GetInputText))
                        {
                            comboBoxObj.Items.Add(MainForm.egFrm.GetInputText);
                        }
                        comboBoxObj.Text = MainForm.egFrm.GetInputText;
                        // For the ident, customer and database combos, the matching handler runs
                        // on the new text. comboBoxObj is then set to null, so the final focus
                        // step skips these combos.
                        if (comboBoxObj.Name == this.comboBox_ident_nr.Name)
                        {
                            akt_ident_nr = MainForm.egFrm.GetInputText;
                            this.SetIdentNr(MainForm.egFrm.GetInputText);
                            comboBoxObj = null;
                        }
                        else if (comboBoxObj.Name == this.comboBox_kunde.Name)
                        {
                            this.comboBox_Kunde_SelectedIndexChanged(this, e);
                            comboBoxObj = null;
                        }
                        else if (comboBoxObj.Name == this.comboBox_datenbank.Name)
                        {
                            this.comboBox_datenbank_SelectedIndexChanged(this, e);
                            comboBoxObj = null;
                        }
                    }
                }
                // Focus returns to the edited text box, or to a combo that was not handled above.
                if (textBoxObj != null)
                {
                    textBoxObj.Focus();
                }
                else if (comboBoxObj != null)
                {
                    comboBoxObj.Focus();
                }
            }
            else
            {
                // Shown with message msg_str_2 when no text box or combo box has been recorded,
                // and no input dialog opens.
                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_2"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
            }
        }

        /// <summary>
        /// The help number follows the first visible panel in the checked order. Example: the
        /// device panel gives 0x23; the customer, vde and sk panels each give 0x25; the selection
        /// panel, or no listed panel, keeps 0x21.
        /// </summary>
        private void button_info_Click(object sender, EventArgs e)
        {
            int num_hilfe_datei = 0x21;
            if (this.panel_new_ger.Visible)
            {
                num_hilfe_datei = 0x23;
            }
            else if (this.panel_new_kunde.Visible)
            {
                num_hilfe_datei = 0x25;
            }
            else if (this.panel_vde_auswahl.Visible)
            {
                num_hilfe_datei = 0x25;
            }
            else if (this.panel_sk_auswahl.Visible)
            {
                num_hilfe_datei = 0x25;
            }
            HilfeForm form = new HilfeForm(num_hilfe_datei);
            form.ShowDialog();
            // A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            form.Dispose();
        }

        /// <summary>
        /// Starts the new-device path: clears the device fields for an empty ident, sets the flag
        /// that button_back_Click checks, and shows the vde panel.
        /// </summary>
        private void button_new_ger_Click(object sender, EventArgs e)
        {
            this.GrundstellungGerDatenForm("", true);
            this.button_neues_geraet = true;
            this.panel_auswahl.Visible = false;
            this.panel_vde_auswahl.Visible = true;
            this.SetButtonBackInfo();
        }

        /// <summary>
        /// setup_parameter is 5 from the selection panel, 1 from the device panel and 0 otherwise.
        /// The setup form is created once and reused, and afterwards focus goes back to the ident
        /// combo.
        /// </summary>
        private void button_setup_Click(object sender, EventArgs e)
        {
            MainForm.WaitCursorOn();
            if (this.panel_auswahl.Visible)
            {
                MainForm.setup_parameter = 5;
            }
            else if (this.panel_new_ger.Visible)
            {
                MainForm.setup_parameter = 1;
            }
            else
            {
                MainForm.setup_parameter = 0;
            }
            if (MainForm.setupFrm == null)
            {
                MainForm.setupFrm = new SetupForm();
            }
            MainForm.setupFrm.ShowDialog();
            this.comboBox_ident_nr.Focus();
        }

        private void button_start_Click(object sender, EventArgs e)
        {
            // The start button stays disabled while the handler runs and is enabled again at the
            // end of the normal path.
            this.gradientFilledButton_start.Enabled = false;
            if (this.comboBox_ident_nr.Text != null)
            {
                this.comboBox_ident_nr_SelectedIndexChanged(this, EventArgs.Empty);
            }
            // When the device panel is hidden, start loads the data for the current ident and
            // opens the device panel instead of testing.
            if (!this.panel_new_ger.Visible)
            {
                if (this.comboBox_ident_nr.Text != null)
                {
                    this.comboBox_ident_nr_SelectedIndexChanged(this, EventArgs.Empty);
                }
                else
                {
                    this.GrundstellungGerDatenForm("", true);
                    this.comboBox_ger_pr_ablauf.Items.Clear();
                }
                this.OpenNewGeraetPanal(false, false);
            }
            else
            {
                // If NetzBetriebOn(true) returns false, no test runs.
                if (!MainForm.NetzBetriebOn(true))
                {
                    return;
                }
                // When error status 4 is set, the test is refused with message msg_str_42 and the
                // form returns to the ident selection.
                if (MainForm.myDaten.CheckErrStatus(4))
                {
                    MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_42"), Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1);
                    this.SetGrundstellungIdentAuswahl();
                    MainForm.SetDefaultPruefOpt();
                    return;
                }
                // testlauf is cleared and the counter zeroed before the loop. PruefAblauf runs at
                // least once and repeats while MainForm.testlauf is true after a pass. Example: if
                // testlauf is true after the first two passes and false after the third, the
                // counter ends at 3.
                MainForm.testlauf = false;
                MainForm.testlauf_zaehler = 0;
                do
                {
                    MainForm.testlauf_zaehler++;
                    this.PruefAblauf();
                }
                while (MainForm.testlauf);
            }
            this.gradientFilledButton_start.Enabled = true;
        }

        /// <summary>
        /// Prints a centered header line, then one "label:" plus value line for each device field,
        /// and finally the ident as a barcode.
        /// </summary>
        private void GeraetedatenDrucken(GeraeteDat myGerDaten)
        {
            MainForm.myDrucker.SetCharGermany();
            MainForm.myDrucker.SetCenter();
            MainForm.myDrucker.SetHeightMode();
            MainForm.myDrucker.WriteString(Program.Texte.GetString("main_frm_pruefderaete_name_str") + " Version 1.30");
            MainForm.myDrucker.SetLeft();
            MainForm.myDrucker.SetNormalMode();
            MainForm.myDrucker.WriteString("\r\n");
            MainForm.myDrucker.WriteString("\r\n");
            MainForm.myDrucker.WriteString(Program.Texte.GetString("setup_frm_label_ger_ident_nr") + ":");
            // Horizontal tab 0x10 is set before each value so all values start in the same column.
            MainForm.myDrucker.SetHorizTab(0x10);
            MainForm.myDrucker.WriteString(myGerDaten.ident_nr + "\r\n");
            MainForm.myDrucker.WriteString(Program.Texte.GetString("setup_frm_label_ger_bezeichnung") + ":");
            MainForm.myDrucker.SetHorizTab(0x10);
            MainForm.myDrucker.WriteString(myGerDaten.bezeichnung + "\r\n");
            MainForm.myDrucker.WriteString(Program.Texte.GetString("setup_frm_label_ger_hersteller") + ":");
            MainForm.myDrucker.SetHorizTab(0x10);
            MainForm.myDrucker.WriteString(myGerDaten.hersteller + "\r\n");
            MainForm.myDrucker.WriteString(Program.Texte.GetString("setup_frm_label_ger_serien_nr") + ":");
            MainForm.myDrucker.SetHorizTab(0x10);
            MainForm.myDrucker.WriteString(myGerDaten.serien_nr + "\r\n");
            MainForm.myDrucker.WriteString(Program.Texte.GetString("setup_frm_label_ger_abteilung") + ":");
            MainForm.myDrucker.SetHorizTab(0x10);
            MainForm.myDrucker.WriteString(myGerDaten.abteilung + "\r\n");
            MainForm.myDrucker.WriteString(Program.Texte.GetString("setup_frm_label_ger_pr_ablauf") + ":");
            MainForm.myDrucker.SetHorizTab(0x10);
            MainForm.myDrucker.WriteString(this.textBox_ger_pr_ablauf.Text + "\r\n");
            // Tab 8 is set before the barcode. The barcode is printed only for a non-empty ident,
            // and three line feeds follow.
            MainForm.myDrucker.SetHorizTab(8);
            if (myGerDaten.ident_nr != "")
            {
                MainForm.myDrucker.BarCode(myGerDaten.ident_nr);
            }
            MainForm.myDrucker.WriteString("\n\n\n");
        }

        /// <summary>
        /// Runs one test pass. Steps run in a fixed order, each only when its bits are set in
        /// pr_ablauf. Once a step does not end with OK, flag skips all later steps, but the results
        /// are still shown. An Abort from InfoFrm returns at once and shows no results.
        /// </summary>
        private void PruefAblauf()
        {
            bool flag = false;
            // Resets the four current indicators on InfoFrm and clears every status byte (mask
            // 0xff), the measured values and the results, so nothing from an earlier pass remains.
            MainForm.InfoFrm.SetIDiff(false);
            MainForm.InfoFrm.SetIDir(false);
            MainForm.InfoFrm.SetIErs(false);
            MainForm.InfoFrm.SetIZange(false);
            MainForm.myDaten.ClrSklStatus(0xff);
            MainForm.myDaten.ClrSlStatus(0xff);
            MainForm.myDaten.ClrMessStatus(0xff);
            MainForm.myDaten.ClrRisoStatus(0xff);
            MainForm.myDaten.ClrErrStatus(0xff);
            MainForm.myDaten.ClrMessWerte();
            MainForm.myDaten.ClrErgebnissDat();
            MainForm.myDaten.SetSlStatus(2);
            // Device data is kept in the field aktuelle_geraetedat, which the later steps and the
            // result display read.
            aktuelle_geraetedat = MainForm.myDaten.GetGeraeteDat();
            // pr_ablauf_not_ok starts as the selected step bits within a fixed mask. In this
            // method only the first two steps clear their own bit. pr_ablauf_getestet starts at 0
            // and is set here only for bit 0.
            MainForm.pr_ablauf_not_ok = aktuelle_geraetedat.pr_ablauf & 0xcc1fffffUL;
            MainForm.pr_ablauf_getestet = 0UL;
            MainForm.InfoFrm.form_in_aktion = false;
            MainForm.myDaten.ClrSlStatus(8);
            // Bit 0 runs the step identified as "Sichtk". Abort ends the pass; any other result
            // that is not OK marks bit 0 as failed and stops later steps; OK clears bit 0 (the
            // constant is ~1UL).
            if ((aktuelle_geraetedat.pr_ablauf & 1UL) == 1UL)
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("Sichtk"));
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.InfoFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    MainForm.pr_ablauf_not_ok |= 1UL;
                    flag = true;
                }
                else
                {
                    MainForm.pr_ablauf_not_ok &= 18446744073709551614UL;
                }
                MainForm.pr_ablauf_getestet |= 1UL;
            }
            if ((!flag && ((aktuelle_geraetedat.pr_ablauf & 2UL) == 2UL)))
            {
                MainForm.myDaten.ClrSlStatus(8);
                // Bit 1 runs AnschlussTest. No ends the pass without results. Any other result
                // that is not OK is stored as InfoFrm.DialogResult and marks bit 1 as failed; OK
                // clears bit 1 (the constant is ~2UL). Example: a result of Abort is stored, so
                // the final check skips the result display.
                System.Windows.Forms.DialogResult result = MainForm.InfoFrm.AnschlussTest();
                if (result != System.Windows.Forms.DialogResult.OK)
                {
                    if (result == System.Windows.Forms.DialogResult.No)
                    {
                        return;
                    }
                    MainForm.InfoFrm.DialogResult = result;
                    MainForm.pr_ablauf_not_ok |= 2UL;
                    flag = true;
                }
                else
                {
                    MainForm.pr_ablauf_not_ok &= 18446744073709551613UL;
                }
            }
            // Bit 2 runs the "RSL" step. SlStatus 8 is set and 4 cleared only when both setting
            // checks for 1 pass. Abort is taken from InfoFrm's ShowDialog, while failure is read
            // from TestFrm.DialogResult.
            if ((!flag && ((aktuelle_geraetedat.pr_ablauf & 4UL) == 4UL)))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("RSL"));
                this.SetPruefOptRSL(aktuelle_geraetedat.pr_ablauf);
                if (MainForm.myDaten.CheckHerstEinstellung(1) && MainForm.myDaten.CheckSysEinstellung(1))
                {
                    MainForm.myDaten.SetSlStatus(8);
                    MainForm.myDaten.ClrSlStatus(4);
                }
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            // Bit 3 runs the "RSL" step with the same options, but SlStatus 8 is always cleared
            // and the setting checks are not made.
            if ((!flag && ((aktuelle_geraetedat.pr_ablauf & 8UL) == 8UL)))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("RSL"));
                this.SetPruefOptRSL(aktuelle_geraetedat.pr_ablauf);
                MainForm.myDaten.ClrSlStatus(8);
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            // Bit 0x80000 runs the "Kabel" step without an options call.
            if ((!flag && ((aktuelle_geraetedat.pr_ablauf & 0x80000UL) == 0x80000UL)))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("Kabel"));
                MainForm.myDaten.ClrSlStatus(8);
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            // Three "RIso" steps follow, for bits 0x10, 0x40000000 and 0x80000000. Each one passes
            // its own bit to SetPruefOptRISO.
            if ((!flag && ((aktuelle_geraetedat.pr_ablauf & 0x10UL) == 0x10UL)))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("RIso"));
                this.SetPruefOptRISO(aktuelle_geraetedat.pr_ablauf, 0x10UL);
                MainForm.myDaten.ClrSlStatus(8);
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            if ((!flag && ((aktuelle_geraetedat.pr_ablauf & 0x40000000UL) == 0x40000000UL)))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("RIso"));
                this.SetPruefOptRISO(aktuelle_geraetedat.pr_ablauf, 0x40000000UL);
                MainForm.myDaten.ClrSlStatus(8);
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            if ((!flag && ((aktuelle_geraetedat.pr_ablauf & 0x80000000UL) == 0x80000000UL)))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("RIso"));
                this.SetPruefOptRISO(aktuelle_geraetedat.pr_ablauf, 0x80000000UL);
                MainForm.myDaten.ClrSlStatus(8);
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            // Runs the "IPE" step when any of 0x20, 0x40, 0x80 or 0x100 is set. Example: pr_ablauf
            // 0x40 runs it. SlStatus 8 is set only when the setting checks pass and 0x80 is not
            // set; otherwise this step leaves that status as it was.
            if ((!flag && ((((aktuelle_geraetedat.pr_ablauf & 0x20UL) == 0x20UL) || ((aktuelle_geraetedat.pr_ablauf & 0x40UL) == 0x40UL)) || (((aktuelle_geraetedat.pr_ablauf & 0x80UL) == 0x80UL) || ((aktuelle_geraetedat.pr_ablauf & 0x100UL) == 0x100UL)))))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("IPE"));
                SetPruefOptIPE(aktuelle_geraetedat.pr_ablauf);
                if (((MainForm.myDaten.CheckHerstEinstellung(1) && MainForm.myDaten.CheckSysEinstellung(1)) && ((aktuelle_geraetedat.pr_ablauf & 0x80UL) != 0x80UL)))
                {
                    MainForm.myDaten.SetSlStatus(8);
                    MainForm.myDaten.ClrSlStatus(4);
                }
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            // The "IABL" step runs for bits 0x2000 to 0x10000. Bit 0x8000 stops it from setting
            // SlStatus 8.
            if ((!flag && ((((aktuelle_geraetedat.pr_ablauf & 0x2000UL) == 0x2000UL) || ((aktuelle_geraetedat.pr_ablauf & 0x4000UL) == 0x4000UL)) || (((aktuelle_geraetedat.pr_ablauf & 0x8000UL) == 0x8000UL) || ((aktuelle_geraetedat.pr_ablauf & 0x10000UL) == 0x10000UL)))))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("IABL"));
                this.SetPruefOptIABL(aktuelle_geraetedat.pr_ablauf);
                if (((MainForm.myDaten.CheckHerstEinstellung(1) && MainForm.myDaten.CheckSysEinstellung(1)) && ((aktuelle_geraetedat.pr_ablauf & 0x8000UL) != 0x8000UL)))
                {
                    MainForm.myDaten.SetSlStatus(8);
                    MainForm.myDaten.ClrSlStatus(4);
                }
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            // The "PABL" step runs for 0x4000000 or 0x8000000. Bit 0x8000000 stops it from setting
            // SlStatus 8.
            if ((!flag && (((aktuelle_geraetedat.pr_ablauf & 0x4000000UL) == 0x4000000UL) || ((aktuelle_geraetedat.pr_ablauf & 0x8000000UL) == 0x8000000UL))))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("PABL"));
                this.SetPruefOptPABL(aktuelle_geraetedat.pr_ablauf);
                if (((MainForm.myDaten.CheckHerstEinstellung(1) && MainForm.myDaten.CheckSysEinstellung(1)) && ((aktuelle_geraetedat.pr_ablauf & 0x8000000UL) != 0x8000000UL)))
                {
                    MainForm.myDaten.SetSlStatus(8);
                    MainForm.myDaten.ClrSlStatus(4);
                }
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            // The "IBer" step runs for bits 0x200 to 0x1000. Bit 0x800 stops it from setting
            // SlStatus 8.
            if ((!flag && ((((aktuelle_geraetedat.pr_ablauf & 0x200UL) == 0x200UL) || ((aktuelle_geraetedat.pr_ablauf & 0x400UL) == 0x400UL)) || (((aktuelle_geraetedat.pr_ablauf & 0x800UL) == 0x800UL) || ((aktuelle_geraetedat.pr_ablauf & 0x1000UL) == 0x1000UL)))))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("IBer"));
                this.SetPruefOptIBer(aktuelle_geraetedat.pr_ablauf);
                if (((MainForm.myDaten.CheckHerstEinstellung(1) && MainForm.myDaten.CheckSysEinstellung(1)) && ((aktuelle_geraetedat.pr_ablauf & 0x800UL) != 0x800UL)))
                {
                    MainForm.myDaten.SetSlStatus(8);
                    MainForm.myDaten.ClrSlStatus(4);
                }
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            // The "Funkt" step runs for 0x20000 or 0x40000. It has no bit that stops SlStatus 8
            // from being set.
            if ((!flag && (((aktuelle_geraetedat.pr_ablauf & 0x20000UL) == 0x20000UL) || ((aktuelle_geraetedat.pr_ablauf & 0x40000UL) == 0x40000UL))))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("Funkt"));
                this.SetPruefOptFunkt(aktuelle_geraetedat.pr_ablauf);
                if ((MainForm.myDaten.CheckHerstEinstellung(1) && MainForm.myDaten.CheckSysEinstellung(1)))
                {
                    MainForm.myDaten.SetSlStatus(8);
                    MainForm.myDaten.ClrSlStatus(4);
                }
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            // Bit 0x100000 runs the "PELV" step without an options call.
            if ((!flag && ((aktuelle_geraetedat.pr_ablauf & 0x100000UL) == 0x100000UL)))
            {
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("PELV"));
                MainForm.myDaten.ClrSlStatus(8);
                if (MainForm.InfoFrm.ShowDialog() == System.Windows.Forms.DialogResult.Abort)
                {
                    return;
                }
                if (MainForm.TestFrm.DialogResult != System.Windows.Forms.DialogResult.OK)
                {
                    flag = true;
                }
            }
            // Results are skipped when InfoFrm's last result is Abort, as after an aborted
            // connection test. Otherwise the three masks are copied into static fields of
            // MessWertAnzeige, and that form is created once.
            if (MainForm.InfoFrm.DialogResult != System.Windows.Forms.DialogResult.Abort)
            {
                if (MainForm.MessWertAnzeigeFrm == null)
                {
                    MainForm.MessWertAnzeigeFrm = new MessWertAnzeige();
                }
                MessWertAnzeige.mypr_ablauf = aktuelle_geraetedat.pr_ablauf;
                MessWertAnzeige.mypr_ablauf_test = MainForm.pr_ablauf_getestet;
                MessWertAnzeige.mypr_ablauf_not_ok = MainForm.pr_ablauf_not_ok;
                MessWertAnzeige.mysel_identnr = false;
                MessWertAnzeige.form_in_aktion = false;
                // During a repeated test run the result dialog is not shown, but the reset and the
                // list filtering below still happen.
                if (!MainForm.testlauf)
                {
                    MainForm.MessWertAnzeigeFrm.ShowDialog();
                }
                this.SetGrundstellungIdentAuswahl();
                MainForm.SetDefaultPruefOpt();
                // The ident list is filtered again only when "show all" is unchecked and
                // MainForm.data_save is set. The handler is detached during the rebuild so no
                // device data is loaded.
                if (!this.checkBox_alle_anzeigen.Checked && MainForm.data_save)
                {
                    this.comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                    this.FindIdentNr(this.textBox_suchfeld.Text);
                    this.comboBox_ident_nr.SelectedIndexChanged += new EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                }
            }
        }

        /// <summary>
        /// Shared GotFocus handler for text boxes and combo boxes. It records the focused control
        /// for the input button and clears the other reference. key_eing_str is reset only when a
        /// combo box gets focus.
        /// </summary>
        private void textBox_GotFocus(object sender, EventArgs e)
        {
            if (sender is TextBox)
            {
                TextBox control = (TextBox)sender;
                if (control != null)
                {
                    this.textBoxObj = control;
                }
                this.comboBoxObj = null;
            }
            else if (sender is ComboBox)
            {
                ComboBox box = (ComboBox)sender;
                if (box != null)
                {
                    this.comboBoxObj = box;
                }
                this.textBoxObj = null;
                key_eing_str = "";
            }
        }
    }
}
