/*
 * Event handlers of the setup form that chain the database, customer, department and ident-number
 * combo boxes, plus helpers that pack check box states into bit fields and unpack them. Picking a
 * database refills the customers, a customer fills the departments and ident numbers, and an ident
 * number loads that device's record into the form. The handlers share the row counters
 * DBMaxKundenAnz and DBCountKundenRow on MainForm.myMitezaDB. They detach the next combo box's
 * handler while refilling it, so filling a list in code does not start the next step. The check
 * box Click handlers keep groups of test-sequence options mutually exclusive, while SetPruefAblauf
 * and SetCheckBoxPruefAblauf convert all those options to and from one ulong.
 */
#define BARCODE
#define SECANZAHL
using System;
using System.Windows.Forms;

namespace Miteza
{
    /// <summary>
    /// Zusammenfassung für SetupForm.
    /// </summary>
    public partial class SetupForm : System.Windows.Forms.Form
    {
        /// <summary>
        /// Refills the department and ident-number lists for the customer name in comboBox_kunde.
        /// The number of customers with that name picks the path: none, exactly one, or several.
        /// With several, the first row is used and a selection panel may open. Afterwards the ident
        /// list is always refilled from the row at DBCountKundenRow, and the user is asked to
        /// create a device when that list stays empty.
        /// </summary>
        private void comboBox_Kunde_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            System.Data.DataRow myRow = default(System.Data.DataRow);
            int name_cnt = 0;

            try
            {
                // Pending window messages are handled before the wait cursor appears and the
                // database work blocks the UI thread.
                System.Windows.Forms.Application.DoEvents();
                MainForm.WaitCursorOn();

                name_cnt = MainForm.myMitezaDB.DBGetKundenCountByName(comboBox_kunde.Text);

                if (name_cnt == 0)
                {
                    // An unknown name leaves the department list, ident list and count box as they
                    // were, but the finally block still moves focus to the ident combo and turns
                    // the wait cursor off.
                    return;
                }
                else if (name_cnt == 1)
                {
                    // The maximum and the current row index are stored before any row is read,
                    // because the ident lookup below reads the row at DBCountKundenRow.
                    MainForm.myMitezaDB.DBMaxKundenAnz = name_cnt;
                    MainForm.myMitezaDB.DBCountKundenRow = 0;
                    myRow = MainForm.myMitezaDB.DBGetKundenRowsByName(comboBox_kunde.Text);

                    // The address lookup fills setup_kundenDat by reference, and the lists are
                    // refilled only when it reports at least one hit.
                    if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref setup_kundenDat,
                                                                              Convert.ToString(myRow["Kunden_Name"]),
                                                                              Convert.ToString(myRow["Kunden_Strasse"]),
                                                                              Convert.ToString(myRow["Kunden_PLZ"]))
                        > 0)
                    {
                        // The count box and the ident list are cleared first. After the ident list
                        // is refilled below, the count box is overwritten with the real item
                        // count.
                        textBox_anz_pruefl.Text = "0";
                        comboBox_ident_nr.Items.Clear();

                        myRow = MainForm.myMitezaDB.DBGetKundenRowsByName(comboBox_kunde.Text);
                        // The department handler is detached while DBSetComboBoxAbteilung fills
                        // the list, so the fill does not run
                        // comboBox_abteilung_SelectedIndexChanged. That handler would refill the
                        // ident list and could ask its own question. It is attached again right
                        // after.
                        comboBox_abteilung.SelectedIndexChanged -=
                                new System.EventHandler(comboBox_abteilung_SelectedIndexChanged);
                        MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_abteilung,
                                                                       comboBox_datenbank.Text,
                                                                       IniConfig.DatenbankAbteilung, myRow, 0, true, false);
                        comboBox_abteilung.SelectedIndexChanged +=
                                new System.EventHandler(comboBox_abteilung_SelectedIndexChanged);

                        // The selection panel opens only while the user is working in the customer
                        // combo, not when the change came from the database combo.
                        if (!comboBox_datenbank.Focused && comboBox_kunde.Focused)
                        {
                            OpenKundenAuswahlPanal(setup_kundenDat, true);
                        }
                    }
                }
                else
                {
                    // With several customers of the same name, the first match (index 0) is taken,
                    // and the counters record how many there are.
                    MainForm.myMitezaDB.DBMaxKundenAnz = name_cnt;
                    MainForm.myMitezaDB.DBCountKundenRow = 0;
                    myRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(0, comboBox_kunde.Text);

                    if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref setup_kundenDat,
                                                                              Convert.ToString(myRow["Kunden_Name"]),
                                                                              Convert.ToString(myRow["Kunden_Strasse"]),
                                                                              Convert.ToString(myRow["Kunden_PLZ"]))
                        > 0)
                    {
                        // Outside the database combo, the selection panel opens with its flag set
                        // to false. Otherwise the departments are filled directly from the first
                        // matching row, and in that case the department handler stays attached.
                        if (!comboBox_datenbank.Focused)
                        {
                            OpenKundenAuswahlPanal(setup_kundenDat, false);
                        }
                        else
                        {
                            myRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(0, comboBox_kunde.Text);
                            MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_abteilung,
                                                                           comboBox_datenbank.Text,
                                                                           IniConfig.DatenbankAbteilung, myRow, 0,
                                                                           true, false);
                        }
                    }
                }

                // Detached so that filling the ident list does not load a device record through
                // comboBox_ident_nr_SelectedIndexChanged.
                comboBox_ident_nr.SelectedIndexChanged -= new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                // Both branches above reset DBCountKundenRow to 0, so this reads the first row of
                // that name unless the selection panel has changed the counter.
                myRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow,
                                                                           comboBox_kunde.Text);

                // A result of 0 means no ident numbers were filled in. The question defaults to
                // the second button (No), and only Yes runs the new-device click handler.
                if (MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr, comboBox_datenbank.Text,
                                                                 comboBox_abteilung.Text, null, System.DateTime.MinValue,
                                                                 System.DateTime.MinValue, myRow, "",
                                                                 MainForm.selekt_maske_pr_ablauf, true, false) == 0)
                {
                    if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_58"),
                                                   Program.Texte.GetString("msg_str_caption_3"),
                                                   MessageBoxButtons.YesNo,
                                                   MessageBoxIcon.Question,
                                                   MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                    {
                        button_new_geraet_Click(this, System.EventArgs.Empty);
                    }
                }

                // Shows how many entries the ident list now holds, which replaces the "0" set
                // earlier.
                textBox_anz_pruefl.Text = comboBox_ident_nr.Items.Count.ToString();
                comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                save_abteilung = IniConfig.DatenbankAbteilung;
            }
            catch (System.Exception)
            {
            }
            finally
            {
                // Runs on success, on the early return and after an exception, so focus and cursor
                // are always restored.
                comboBox_ident_nr.Focus();
                MainForm.WaitCursorOff();
            }
        }

        /// <summary>
        /// Refills the ident-number list for the current customer and the newly chosen department.
        /// It then records the shown ident number for this form and AutoForm and updates the count
        /// box.
        /// </summary>
        private void comboBox_abteilung_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            System.Data.DataRow myRow = default(System.Data.DataRow);

            try
            {
                System.Windows.Forms.Application.DoEvents();
                MainForm.WaitCursorOn();

                // Unlike the customer handler, the customer row here comes from the name lookup
                // without a row index.
                myRow = MainForm.myMitezaDB.DBGetKundenRowsByName(comboBox_kunde.Text);
                comboBox_ident_nr.SelectedIndexChanged -= new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);

                // Because of the short-circuit &&, the question is asked only when the refill
                // returned 0 entries, and the new-device handler runs only on Yes.
                if (MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr, comboBox_datenbank.Text,
                                                                 comboBox_abteilung.Text, null, System.DateTime.MinValue,
                                                                 System.DateTime.MinValue, myRow, "",
                                                                 MainForm.selekt_maske_pr_ablauf, true, false) == 0 &&
                    MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_58"),
                                               Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    button_new_geraet_Click(this, System.EventArgs.Empty);
                }

                comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(comboBox_ident_nr_SelectedIndexChanged);

                // The same ident text goes to this form and to AutoForm, so both work on the same
                // device.
                akt_ident_nr = comboBox_ident_nr.Text;
                AutoForm.akt_ident_nr = comboBox_ident_nr.Text;

                // When the list shows the "msg_str_no_data" text, that single entry is not a
                // device, so the count box shows 0 instead of the item count.
                if (comboBox_ident_nr.Text == Program.Texte.GetString("msg_str_no_data"))
                {
                    textBox_anz_pruefl.Text = "0";
                }
                else
                {
                    textBox_anz_pruefl.Text = comboBox_ident_nr.Items.Count.ToString();
                }
            }
            catch (System.Exception)
            {
            }
            finally
            {
                comboBox_ident_nr.Focus();
                MainForm.WaitCursorOff();
            }
        }

        /// <summary>
        /// Loads the device record for the chosen ident number and shows it in the form. Depending
        /// on whether the test-date combo is visible, it then either selects a test date or opens
        /// the new-device panel.
        /// </summary>
        private void comboBox_ident_nr_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            Miteza.GeraeteDat myGeraeteDat = default(Miteza.GeraeteDat);
            System.Data.DataRow myCountRow = null;

            try
            {
                // The combo is repainted and pending messages are handled before the wait cursor
                // and the database lookup.
                comboBox_ident_nr.Refresh();
                System.Windows.Forms.Application.DoEvents();
                MainForm.WaitCursorOn();

                // The record is loaded only when the change comes from the user in the ident combo
                // on the visible database panel. Changes made while the database combo has focus
                // are ignored.
                if (panel_db_setup.Visible && !comboBox_datenbank.Focused && comboBox_ident_nr.Focused)
                {
                    MainForm.myRfid.SetRfidReturn();
                    // The customer row at the current counter supplies Kunden_Index. Together with
                    // the ident text it is the key for the device lookup.
                    myCountRow =
                            MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow,
                                                                               comboBox_kunde.Text);

                    // On a false result myGeraeteDat stays unfilled and the form is left
                    // unchanged.
                    if (MainForm.myMitezaDB.DBGetBenn700Geraete(ref myGeraeteDat, comboBox_ident_nr.Text,
                                                                    Convert.ToInt32(myCountRow["Kunden_Index"])))
                    {
                        try
                        {
                            // akt_ident_nr takes the number from the loaded record, while AutoForm
                            // gets the combo text.
                            akt_ident_nr = myGeraeteDat.ident_nr;
                            AutoForm.akt_ident_nr = comboBox_ident_nr.Text;
                            SetGerDatenForm(myGeraeteDat);

                            // A pr_ablauf of 0 has no test-step bit set (see SetPruefAblauf), so
                            // the test sequence combo is marked red.
                            if (myGeraeteDat.pr_ablauf == 0)
                            {
                                this.comboBox_ger_pr_ablauf.BackColor = System.Drawing.Color.Red;
                            }
                            else
                            {
                                this.comboBox_ger_pr_ablauf.BackColor = System.Drawing.Color.White;
                            }

                            // The record is handed to MainForm.myDaten before either follow-up
                            // step runs.
                            MainForm.myDaten.SetGeraeteDat(myGeraeteDat);

                            // With the test-date combo visible, the stored data is loaded and a
                            // test date is selected. Otherwise the new-device panel is opened with
                            // the flags true, true, false.
                            if (comboBox_pruef_datum.Visible)
                            {
                                MainForm.myDaten.GetVeltevex700Dat();
                                SelectPruefDatum();
                            }
                            else
                            {
                                OpenNewGeraetPanal(true, true, false);
                            }
                        }
                        catch (System.Exception)
                        {
                            // Any exception while showing the record opens the new-device panel
                            // with the flags false, false, true instead. Exceptions from the
                            // lookup itself reach the outer catch.
                            OpenNewGeraetPanal(false, false, true);
                        }
                    }
                }
            }
            catch (System.Exception)
            {
            }
            finally
            {
                MainForm.WaitCursorOff();
            }
        }

        /// <summary>
        /// Opens the database named in comboBox_datenbank and refills the customer list from it.
        /// When that fill fails, the dependent lists are cleared and the user chooses between
        /// creating a customer and resetting the panel.
        /// </summary>
        private void comboBox_datenbank_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            try
            {
                System.Windows.Forms.Application.DoEvents();
                MainForm.WaitCursorOn();

                // The stored customer index, row counter and name are reset before opening, so no
                // selection from the previous database carries over. The cleared name is then
                // passed to DBSetComboBoxKunde.
                IniConfig.DatenbankKundenIndex = 0;
                IniConfig.DatenbankCountKundenRow = 0;
                IniConfig.DatenbankKundenName = "";

                if (MainForm.myMitezaDB.DBVeltevex700Open(comboBox_datenbank.Text, true))
                {
                    // All three forms get the flag, so each can tell that the database has been
                    // read in again.
                    PrueflingsAuswahl.db_neu_eingelesen = true;
                    AutoForm.db_neu_eingelesen = true;
                    db_neu_eingelesen = true;

                    // A false result from filling the customers clears the department list, the
                    // ident list and the count box. The question defaults to No, and No resets the
                    // panel with SetGrundstellungPanelDBAuswahl.
                    if (!MainForm.myMitezaDB.DBSetComboBoxKunde(ref comboBox_kunde, IniConfig.DatenbankKundenName))
                    {
                        comboBox_abteilung.Items.Clear();
                        comboBox_ident_nr.Items.Clear();
                        textBox_anz_pruefl.Text = "";

                        if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_36"),
                                                       Program.Texte.GetString("msg_str_caption_3"),
                                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                                       MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                        {
                            button_new_kunde_Click(this, System.EventArgs.Empty);
                        }
                        else
                        {
                            SetGrundstellungPanelDBAuswahl();
                        }
                    }
                }
            }
            catch (System.Exception)
            {
            }
            finally
            {
                comboBox_ident_nr.Focus();
                MainForm.WaitCursorOff();
            }
        }

        /// <summary>
        /// Looks up the test sequence named in comboBox_pr_ablauf, first among the fixed sequences
        /// and then among the variable ones. When found, it sets the test-step check boxes and the
        /// limit values from it.
        /// </summary>
        private void comboBox_pr_ablauf_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            try
            {
                bool found = false;
                ulong myPrAblauf = 0;
                // myGwDat starts as the current limit values and is only replaced when a lookup
                // succeeds.
                GwDat myGwDat = MainForm.myDaten.GetGwDat();

                // The entered text is kept in comboBox_eing_text before any lookup.
                comboBox_eing_text = comboBox_pr_ablauf.Text;

                System.Windows.Forms.Application.DoEvents();

                // The fixed table is checked first, so a name found there is never read from the
                // variable table.
                if (MainForm.myMitezaDB.DBCheckPruefAblaufFest(comboBox_pr_ablauf.Text, 0))
                {
                    found = MainForm.myMitezaDB.DBGetPruefAblaufFest(comboBox_pr_ablauf.Text, ref myPrAblauf,
                                                                         ref myGwDat);
                }
                else if (MainForm.myMitezaDB.DBCheckPruefAblaufVar(comboBox_pr_ablauf.Text, 0))
                {
                    found = MainForm.myMitezaDB.DBGetPruefAblaufVar(comboBox_pr_ablauf.Text, ref myPrAblauf,
                                                                        ref myGwDat);
                }

                // When neither table holds the name, the check boxes and limit values stay
                // unchanged.
                if (found == true)
                {
                    SetCheckBoxPruefAblauf(myPrAblauf);
                    MainForm.myDaten.SetGwDat(myGwDat);
                    SetGrenzWerte(myGwDat);
                }
            }
            catch (System.Exception)
            {
            }
        }

        /// <summary>
        /// Keeps at most one of sk1, sk2 and sk3 checked, and at least one. Example: sk2 is the
        /// only one checked and the user unchecks it, so none is checked and sk1 is set again.
        /// </summary>
        private void checkBox_skl_Click(object sender, System.EventArgs e)
        {
            if ((checkBox_pr_abl_sk1).Equals(sender))
            {
                if (checkBox_pr_abl_sk1.Checked)
                {
                    checkBox_pr_abl_sk2.Checked = false;
                    checkBox_pr_abl_sk3.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_sk2).Equals(sender))
            {
                if (checkBox_pr_abl_sk2.Checked)
                {
                    checkBox_pr_abl_sk1.Checked = false;
                    checkBox_pr_abl_sk3.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_sk3).Equals(sender))
            {
                if (checkBox_pr_abl_sk3.Checked)
                {
                    checkBox_pr_abl_sk1.Checked = false;
                    checkBox_pr_abl_sk2.Checked = false;
                }
            }

            if (!checkBox_pr_abl_sk1.Checked && !checkBox_pr_abl_sk2.Checked && !checkBox_pr_abl_sk3.Checked)
            {
                checkBox_pr_abl_sk1.Checked = true;
            }
        }

        /// <summary>
        /// bf and cf exclude each other, but both may be unchecked.
        /// </summary>
        private void checkBox_anw_Click(object sender, System.EventArgs e)
        {
            if ((checkBox_pr_abl_bf).Equals(sender))
            {
                if (checkBox_pr_abl_bf.Checked)
                {
                    checkBox_pr_abl_cf.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_cf).Equals(sender))
            {
                if (checkBox_pr_abl_cf.Checked)
                {
                    checkBox_pr_abl_bf.Checked = false;
                }
            }
        }

        /// <summary>
        /// The four iabl options (diff, dir, ers, zange) exclude each other. Checking one clears
        /// the other three, and unchecking leaves all four off.
        /// </summary>
        private void checkBox_iabl_Click(object sender, System.EventArgs e)
        {
            if ((checkBox_pr_abl_iabl_diff).Equals(sender))
            {
                if (checkBox_pr_abl_iabl_diff.Checked)
                {
                    checkBox_pr_abl_iabl_dir.Checked = false;
                    checkBox_pr_abl_iabl_ers.Checked = false;
                    checkBox_pr_abl_iabl_zange.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_iabl_dir).Equals(sender))
            {
                if (checkBox_pr_abl_iabl_dir.Checked)
                {
                    checkBox_pr_abl_iabl_diff.Checked = false;
                    checkBox_pr_abl_iabl_ers.Checked = false;
                    checkBox_pr_abl_iabl_zange.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_iabl_ers).Equals(sender))
            {
                if (checkBox_pr_abl_iabl_ers.Checked)
                {
                    checkBox_pr_abl_iabl_diff.Checked = false;
                    checkBox_pr_abl_iabl_dir.Checked = false;
                    checkBox_pr_abl_iabl_zange.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_iabl_zange).Equals(sender))
            {
                if (checkBox_pr_abl_iabl_zange.Checked)
                {
                    checkBox_pr_abl_iabl_diff.Checked = false;
                    checkBox_pr_abl_iabl_dir.Checked = false;
                    checkBox_pr_abl_iabl_ers.Checked = false;
                }
            }
        }

        /// <summary>
        /// pabl_dir and pabl_ers exclude each other, and both may be off.
        /// </summary>
        private void checkBox_pabl_Click(object sender, System.EventArgs e)
        {
            if ((checkBox_pr_abl_pabl_dir).Equals(sender))
            {
                if (checkBox_pr_abl_pabl_dir.Checked)
                {
                    checkBox_pr_abl_pabl_ers.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_pabl_ers).Equals(sender))
            {
                if (checkBox_pr_abl_pabl_ers.Checked)
                {
                    checkBox_pr_abl_pabl_dir.Checked = false;
                }
            }
        }

        /// <summary>
        /// Same rule as the iabl group, for the four iber options.
        /// </summary>
        private void checkBox_iber_Click(object sender, System.EventArgs e)
        {
            if ((checkBox_pr_abl_iber_diff).Equals(sender))
            {
                if (checkBox_pr_abl_iber_diff.Checked)
                {
                    checkBox_pr_abl_iber_dir.Checked = false;
                    checkBox_pr_abl_iber_ers.Checked = false;
                    checkBox_pr_abl_iber_zange.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_iber_dir).Equals(sender))
            {
                if (checkBox_pr_abl_iber_dir.Checked)
                {
                    checkBox_pr_abl_iber_diff.Checked = false;
                    checkBox_pr_abl_iber_ers.Checked = false;
                    checkBox_pr_abl_iber_zange.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_iber_ers).Equals(sender))
            {
                if (checkBox_pr_abl_iber_ers.Checked)
                {
                    checkBox_pr_abl_iber_diff.Checked = false;
                    checkBox_pr_abl_iber_dir.Checked = false;
                    checkBox_pr_abl_iber_zange.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_iber_zange).Equals(sender))
            {
                if (checkBox_pr_abl_iber_zange.Checked)
                {
                    checkBox_pr_abl_iber_diff.Checked = false;
                    checkBox_pr_abl_iber_dir.Checked = false;
                    checkBox_pr_abl_iber_ers.Checked = false;
                }
            }
        }

        /// <summary>
        /// Same rule as the iabl group, for the four ipe options.
        /// </summary>
        private void checkBox_ipe_Click(object sender, System.EventArgs e)
        {
            if ((checkBox_pr_abl_ipe_diff).Equals(sender))
            {
                if (checkBox_pr_abl_ipe_diff.Checked)
                {
                    checkBox_pr_abl_ipe_dir.Checked = false;
                    checkBox_pr_abl_ipe_ers.Checked = false;
                    checkBox_pr_abl_ipe_zange.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_ipe_dir).Equals(sender))
            {
                if (checkBox_pr_abl_ipe_dir.Checked)
                {
                    checkBox_pr_abl_ipe_diff.Checked = false;
                    checkBox_pr_abl_ipe_ers.Checked = false;
                    checkBox_pr_abl_ipe_zange.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_ipe_ers).Equals(sender))
            {
                if (checkBox_pr_abl_ipe_ers.Checked)
                {
                    checkBox_pr_abl_ipe_diff.Checked = false;
                    checkBox_pr_abl_ipe_dir.Checked = false;
                    checkBox_pr_abl_ipe_zange.Checked = false;
                }
            }
            else if ((checkBox_pr_abl_ipe_zange).Equals(sender))
            {
                if (checkBox_pr_abl_ipe_zange.Checked)
                {
                    checkBox_pr_abl_ipe_diff.Checked = false;
                    checkBox_pr_abl_ipe_dir.Checked = false;
                    checkBox_pr_abl_ipe_ers.Checked = false;
                }
            }
        }

        /// <summary>
        /// Exactly one of 701_702 and 751 stays checked, because unchecking either one checks the
        /// other. SetCheckBox751 runs after the pair has settled.
        /// </summary>
        private void checkBox_vde_Click(object sender, System.EventArgs e)
        {
            if ((checkBox_pr_abl_701_702).Equals(sender))
            {
                if (checkBox_pr_abl_701_702.Checked)
                {
                    checkBox_pr_abl_751.Checked = false;
                }
                else
                {
                    checkBox_pr_abl_751.Checked = true;
                }
            }
            else if ((checkBox_pr_abl_751).Equals(sender))
            {
                if (checkBox_pr_abl_751.Checked)
                {
                    checkBox_pr_abl_701_702.Checked = false;
                }
                else
                {
                    checkBox_pr_abl_701_702.Checked = true;
                }
            }

            SetCheckBox751();
        }

        /// <summary>
        /// Packs the system settings into a ushort: bits 0 to 6 for the seven check boxes, bits 8
        /// and 9 for barcode and rifd, bits 10 and 11 for pc and drucker. Bits 7 and 12 to 15 stay
        /// 0. Example: only hupe and drucker checked gives 0x0002 | 0x0800 = 0x0802.
        /// </summary>
        private ushort SetSysEinstellung()
        {
            ushort sys_einstellung = 0;

            sys_einstellung |= (System.Convert.ToUInt16(checkBox_netz_umpol.Checked));
            sys_einstellung |= (ushort)(System.Convert.ToUInt16(checkBox_hupe.Checked) << 1);
            sys_einstellung |= (ushort)(System.Convert.ToUInt16(checkBox_short_test.Checked) << 2);
            sys_einstellung |= (ushort)(System.Convert.ToUInt16(checkBox_stand_pr_ablauf.Checked) << 3);
            sys_einstellung |= (ushort)(System.Convert.ToUInt16(checkBox_kunden_pr_ablauf.Checked) << 4);
            sys_einstellung |= (ushort)(System.Convert.ToUInt16(checkBox_wiederholung.Checked) << 5);
            sys_einstellung |= (ushort)(System.Convert.ToUInt16(checkBox_db_backup.Checked) << 6);

            sys_einstellung |= (ushort)(System.Convert.ToUInt16(radioButton_barcode.Checked) << 8);
            sys_einstellung |= (ushort)(System.Convert.ToUInt16(radioButton_rifd.Checked) << 9);

            sys_einstellung |= (ushort)(System.Convert.ToUInt16(radioButton_pc.Checked) << 10);
            sys_einstellung |= (ushort)(System.Convert.ToUInt16(radioButton_drucker.Checked) << 11);

            return sys_einstellung;
        }

        /// <summary>
        /// Reverses SetSysEinstellung. Each bit is masked and shifted down to 0 or 1, and ToBoolean
        /// turns 1 into true. Bits 7 and 12 to 15 are ignored.
        /// </summary>
        private void SetRadioButtonSysEinstellung(ushort sys_einstellung)
        {
            checkBox_netz_umpol.Checked = System.Convert.ToBoolean(sys_einstellung & 0x0001);
            checkBox_hupe.Checked = System.Convert.ToBoolean((sys_einstellung & 0x0002) >> 1);
            checkBox_short_test.Checked = System.Convert.ToBoolean((sys_einstellung & 0x0004) >> 2);
            checkBox_stand_pr_ablauf.Checked = System.Convert.ToBoolean((sys_einstellung & 0x0008) >> 3);
            checkBox_kunden_pr_ablauf.Checked = System.Convert.ToBoolean((sys_einstellung & 0x0010) >> 4);
            checkBox_wiederholung.Checked = System.Convert.ToBoolean((sys_einstellung & 0x0020) >> 5);
            checkBox_db_backup.Checked = System.Convert.ToBoolean((sys_einstellung & 0x0040) >> 6);

            radioButton_barcode.Checked = System.Convert.ToBoolean((sys_einstellung & 0x0100) >> 8);
            radioButton_rifd.Checked = System.Convert.ToBoolean((sys_einstellung & 0x0200) >> 9);

            radioButton_pc.Checked = System.Convert.ToBoolean((sys_einstellung & 0x0400) >> 10);
            radioButton_drucker.Checked = System.Convert.ToBoolean((sys_einstellung & 0x0800) >> 11);
        }

        /// <summary>
        /// Only bit 0 is used, taken from checkBox_netz_umpol_herst_dat. The result is 0 or 1.
        /// </summary>
        private uint SetHerstellerEinstellung()
        {
            uint herst_einstellung = 0;

            herst_einstellung |= (System.Convert.ToUInt16(checkBox_netz_umpol_herst_dat.Checked));

            return herst_einstellung;
        }

        private void SetRadioButtonHerstellerEinstellung(uint herst_einstellung)
        {
            checkBox_netz_umpol_herst_dat.Checked = System.Convert.ToBoolean(herst_einstellung & 0x0001);
        }

        private void SetZusatzPruef(ref uint zusatz_pruef)
        {
        }

        private void SetRadioButtonZusatzPruef(uint zusatz_pruef)
        {
        }

        /// <summary>
        /// Rebuilds pr_ablauf from scratch, one bit per check box: bit 0 for sichtpr up to bit 31
        /// for riso_prim_sek. Bits 32 to 63 stay 0. Example: sichtpr, sk1 and 701_702 checked gives
        /// 0x1 | 0x200000 | 0x1000000 = 0x1200001.
        /// </summary>
        private void SetPruefAblauf(ref ulong pr_ablauf)
        {
            pr_ablauf = 0;

            pr_ablauf |= System.Convert.ToUInt64((checkBox_pr_abl_sichtpr.Checked));
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_anschl_test.Checked)) << 1);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_rpe_200.Checked)) << 2);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_rpe_10.Checked)) << 3);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_riso_prim_pe.Checked)) << 4);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_ipe_diff.Checked)) << 5);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_ipe_dir.Checked)) << 6);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_ipe_ers.Checked)) << 7);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_ipe_zange.Checked)) << 8);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_iber_diff.Checked)) << 9);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_iber_dir.Checked)) << 10);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_iber_ers.Checked)) << 11);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_iber_zange.Checked)) << 12);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_iabl_diff.Checked)) << 13);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_iabl_dir.Checked)) << 14);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_iabl_ers.Checked)) << 15);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_iabl_zange.Checked)) << 16);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_funkt_diff.Checked)) << 17);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_funkt_zange.Checked)) << 18);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_kabel.Checked)) << 19);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_pelv.Checked)) << 20);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_sk1.Checked)) << 21);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_sk2.Checked)) << 22);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_sk3.Checked)) << 23);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_701_702.Checked)) << 24);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_751.Checked)) << 25);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_pabl_dir.Checked)) << 26);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_pabl_ers.Checked)) << 27);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_bf.Checked)) << 28);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_cf.Checked)) << 29);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_riso_sek_pe.Checked)) << 30);
            pr_ablauf |= ((System.Convert.ToUInt64(checkBox_pr_abl_riso_prim_sek.Checked)) << 31);
        }

        /// <summary>
        /// Reverses SetPruefAblauf using the same bit positions. Setting Checked in code does not
        /// raise the Click handlers above, so the exclusion rules are not applied and stored
        /// combinations are shown as they are. The 701_702 and 751 boxes are disabled first.
        /// </summary>
        private void SetCheckBoxPruefAblauf(ulong pr_ablauf)
        {
            checkBox_pr_abl_701_702.Enabled = false;
            checkBox_pr_abl_751.Enabled = false;

            checkBox_pr_abl_sichtpr.Checked = System.Convert.ToBoolean(pr_ablauf & 0x0000000000000001);
            checkBox_pr_abl_anschl_test.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000002) >> 1);
            checkBox_pr_abl_rpe_200.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000004) >> 2);
            checkBox_pr_abl_rpe_10.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000008) >> 3);
            checkBox_pr_abl_riso_prim_pe.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000010) >> 4);
            checkBox_pr_abl_ipe_diff.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000020) >> 5);
            checkBox_pr_abl_ipe_dir.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000040) >> 6);
            checkBox_pr_abl_ipe_ers.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000080) >> 7);
            checkBox_pr_abl_ipe_zange.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000100) >> 8);
            checkBox_pr_abl_iber_diff.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000200) >> 9);
            checkBox_pr_abl_iber_dir.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000400) >> 10);
            checkBox_pr_abl_iber_ers.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000000800) >> 11);
            checkBox_pr_abl_iber_zange.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000001000) >> 12);
            checkBox_pr_abl_iabl_diff.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000002000) >> 13);
            checkBox_pr_abl_iabl_dir.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000004000) >> 14);
            checkBox_pr_abl_iabl_ers.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000008000) >> 15);
            checkBox_pr_abl_iabl_zange.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000010000) >> 16);
            checkBox_pr_abl_funkt_diff.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000020000) >> 17);
            checkBox_pr_abl_funkt_zange.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000040000) >> 18);
            checkBox_pr_abl_kabel.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000080000) >> 19);
            checkBox_pr_abl_pelv.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000100000) >> 20);
            checkBox_pr_abl_sk1.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000200000) >> 21);
            checkBox_pr_abl_sk2.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000400000) >> 22);
            checkBox_pr_abl_sk3.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000000800000) >> 23);
            checkBox_pr_abl_701_702.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000001000000) >> 24);
            checkBox_pr_abl_751.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000002000000) >> 25);
            checkBox_pr_abl_pabl_dir.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000004000000) >> 26);
            checkBox_pr_abl_pabl_ers.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000008000000) >> 27);
            checkBox_pr_abl_bf.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000010000000) >> 28);
            checkBox_pr_abl_cf.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000020000000) >> 29);
            checkBox_pr_abl_riso_sek_pe.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000040000000) >> 30);
            checkBox_pr_abl_riso_prim_sek.Checked = System.Convert.ToBoolean((pr_ablauf & 0x0000000080000000) >> 31);

            // SetCheckBox751 runs after all boxes, including 701_702 and 751, hold their new
            // states.
            SetCheckBox751();
        }
    }
}
