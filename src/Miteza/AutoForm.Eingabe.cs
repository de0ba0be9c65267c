/*
 * Handles input on the AutoForm dialog: it switches which panels and bottom-bar buttons are shown,
 * checks numeric text, filters and selects Ident numbers, and runs the test-sequence choice.
 * AutoForm_KeyPress collects typed characters into the shared key_eing_str buffer. The combo box
 * and text box key handlers then trim that buffer, copy it into a control and clear it on Return.
 * The test-sequence choice takes two steps: button_pr_ablauf_701 or _751 sets
 * selekt_maske_pr_ablauf, then an SK button ORs in its bit and fills comboBox_ger_pr_ablauf from
 * that mask. The search field, the show-all check box and the date picker all refresh the list
 * through FindIdentNr.
 */
using System;
using System.Text;
using System.Data;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace Miteza
{
    public partial class AutoForm : Form
    {
        /// <summary>
        /// Panel für die Eingabe eines neuen Kunden anzeigen.
        /// </summary>
        private void OpenNewKundenPanal()
        {
            // Start and Setup are hidden and Save and Eingabe are shown, so that only saving or
            // leaving the new-customer entry is offered.
            gradientFilledButton_start.Enabled = false;
            gradientFilledButton_start.Visible = false;
            gradientFilledButton_setup.Enabled = false;
            gradientFilledButton_setup.Visible = false;
            gradientFilledButton_save.Enabled = true;
            gradientFilledButton_save.Visible = true;
            gradientFilledButton_eingabe.Enabled = true;
            gradientFilledButton_eingabe.Visible = true;
            panel_auswahl.Visible = false;
            Text = Program.Texte.GetString("setup_frm_str_new_kunde");
            panel_new_kunde.Visible = true;
            // Focus is set last, because a control can take focus only once its panel is visible.
            textBox_kunde_name.Focus();
        }
        /// <summary>
        /// Panel für die Auswahl eines Kunden anzeigen.
        /// </summary>
        private void OpenKundenAuswahlPanal()
        {
            gradientFilledButton_start.Enabled = false;
            gradientFilledButton_start.Visible = false;
            gradientFilledButton_save.Enabled = false;
            gradientFilledButton_save.Visible = false;
            gradientFilledButton_eingabe.Enabled = true;
            gradientFilledButton_eingabe.Visible = true;
            gradientFilledButton_left.Enabled = true;
            gradientFilledButton_left.Visible = true;
            gradientFilledButton_ok.Enabled = true;
            gradientFilledButton_ok.Visible = true;
            gradientFilledButton_rihgt.Enabled = true;
            gradientFilledButton_rihgt.Visible = true;

            // Besides Eingabe, the left, OK and right buttons are enabled here for stepping
            // through entries.
            panel_auswahl.Visible = false;
            Text = Program.Texte.GetString("setup_frm_str_auswahl_kunde");
            panel_new_kunde.Visible = true;
            textBox_kunde_name.Focus();
        }
        /// <summary>
        /// Nächsten Prüftermin aus dem Prüfintervall berechnen.
        /// </summary>
        private void textBox_ger_pruefintervall_TextChanged(object sender, EventArgs e)
        {
            try
            {
                // With an empty interval, the next test date equals the picked date. Otherwise the
                // interval is read as a number of months.
                if (textBox_ger_pruefintervall.Text != "")
                {
                    // Example: a picked date of 31 January and text "1" give the last day of
                    // February, because AddMonths clamps to the month's length. Text that is not a
                    // whole number, that overflows Int16, or that pushes the date out of range
                    // throws and lands in the catch.
                    textBox_ger_next_pruefung.Text = dateTimePicker_ger.Value.AddMonths(Convert.ToInt16(textBox_ger_pruefintervall.Text)).ToShortDateString();
                }
                else
                {
                    textBox_ger_next_pruefung.Text = dateTimePicker_ger.Value.ToShortDateString();
                }
            }
            catch
            {
                // The message is shown on every failing keystroke, and the next-test field keeps
                // its previous text.
                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_50"), Program.Texte.GetString("msg_str_caption_3"),
                       MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1);
            }
        }
        /// <summary>
        /// Nennleistung aus der Eingabe übernehmen.
        /// </summary>
        private void textBox_ger_pnenn_TextChanged(object sender, EventArgs e)
        {

            if (textBox_ger_pnenn.Text != "")
            {
                // Convert.ToSingle throws on text that is not a number; p_nenn then keeps its
                // previous value. Empty text sets p_nenn to 0.
                try
                {
                    MainForm.eingabe_zusatzdat.p_nenn = Convert.ToSingle(textBox_ger_pnenn.Text);
                }
                catch
                {
                }
            }
            else
            {
                MainForm.eingabe_zusatzdat.p_nenn = 0f;
            }
        }
        private void textBox_ger_leit_daten_TextChanged(object sender, EventArgs e)
        {
        }
        /// <summary>
        /// Diese Methode lässt nur numerische Tastatureingaben zu.
        /// </summary>
        private void textBox_num_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            // Setting Handled to true discards the key, so any character the check rejects never
            // reaches the text box.
            if (!MainForm.IsDecimalEingabe(e.KeyChar))
            {
                e.Handled = true;
            }
        }
        /// <summary>
        /// Diese Methode prüft die Eingabe auf einen gültigen numerischen Wert.
        /// </summary>
        private void textBox_TextChanged(object sender, EventArgs e)
        {
            // Any sender that is not a TextBox is ignored. The last checked box is kept in the
            // textBoxObj field.
            if (sender is TextBox && (TextBox)sender != null)
            {
                textBoxObj = (TextBox)sender;
                // Empty text counts as valid. Only non-empty text is parsed, and the parsed value
                // is thrown away, so this handler only validates and stores nothing.
                if (textBoxObj.Text != "")
                {
                    try
                    {
                        Convert.ToSingle(textBoxObj.Text);
                    }
                    catch
                    {
                        MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_50"), Program.Texte.GetString("msg_str_caption_3"),
                         MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1);
                    }
                }
            }
        }
        /// <summary>
        /// Anzeige aller vergabenen Ident-Nr. oder nur der die bis zum letzten Ablauf
        /// einer Prüfung.
        /// </summary>
        private void checkBox_alle_anzeigen_CheckStateChanged(object sender, EventArgs e)
        {
            // The choice is saved to IniConfig, where FindIdentNr reads it back. The date picker
            // is disabled while all entries are shown, because the date filter is not used then.
            IniConfig.SystemAlleAnzeigen = checkBox_alle_anzeigen.Checked;
            dateTimePicker_next_test.Enabled = !checkBox_alle_anzeigen.Checked;
            FindIdentNr(textBox_suchfeld.Text);
        }
        /// <summary>
        /// Anzeige der Ident-Nr. bis zum gewählten Prüftermin aktualisieren.
        /// </summary>
        private void dateTimePicker_next_test_GotFocus(object sender, EventArgs e)
        {
            //set date next check for test device
            if (date_time_save != dateTimePicker_next_test.Value)
            {
                // Pending window messages are processed first, so the picker finishes updating
                // before the slower refill starts.
                Application.DoEvents();
                IniConfig.SystemDateNextTest = dateTimePicker_next_test.Value;
                FindIdentNr(textBox_suchfeld.Text);
                date_time_save = dateTimePicker_next_test.Value;
            }
        }
        /// <summary>
        /// Suche Ident-Nr,
        /// </summary>
        private void textBox_suchfeld_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)Keys.Enter)
            {
                FindIdentNr(textBox_suchfeld.Text);
            }
        }
        /// <summary>
        /// Filter Funktion, sucht nach der Vorgabe im Suchfeld.
        /// </summary>
        /// <param name="ident_nr"></param>
        private void FindIdentNr(string ident_nr)
        {
            // Finds the Ident numbers for the current customer row, database and department,
            // optionally limited by the next-test date, fills comboBox_ident_nr and shows two
            // counts.
            long anz_ident = 0;

            MainForm.WaitCursorOn();
            // Both counters are reset first, so they read 0 while the query is running.
            textBox_anz_pruefl.Text = "0";
            textBox_anz_pruefl_ges.Text = "0";
            DataRow akt_data_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(IniConfig.DatenbankCountKundenRow, IniConfig.DatenbankKundenName);
            // In show-all mode DateTime.MinValue is passed instead of
            // IniConfig.SystemDateNextTest. These two calls differ only in that date argument.
            if (IniConfig.SystemAlleAnzeigen)
            {
                anz_ident = MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr, comboBox_datenbank.Text, comboBox_abteilung.Text, null,
                                                DateTime.MinValue, DateTime.MinValue, akt_data_row, ident_nr,
                                                0, true, false);
            }
            else
            {

                anz_ident = MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr, comboBox_datenbank.Text, comboBox_abteilung.Text, null,
                                                IniConfig.SystemDateNextTest, DateTime.MinValue, akt_data_row, ident_nr,
                                                0, true, false);
            }

            // When the combo shows the no-data text, that placeholder would otherwise be counted
            // as one item, so both counts are forced to 0.
            if (comboBox_ident_nr.Text == Program.Texte.GetString("msg_str_no_data"))
            {
                textBox_anz_pruefl.Text = "0";
                textBox_anz_pruefl_ges.Text = "0";
            }
            else
            {
                // The first field gets the number of items in the combo box, and the second gets
                // the number returned by the fill call.
                textBox_anz_pruefl.Text = comboBox_ident_nr.Items.Count.ToString();
                textBox_anz_pruefl_ges.Text = anz_ident.ToString();
            }
            if (comboBox_ident_nr.Items.Count > 0)
            {
                // With exactly one hit, the selection handler is called directly, so that entry is
                // loaded without the user picking it.
                if (comboBox_ident_nr.Items.Count == 1)
                {
                    comboBox_ident_nr.Focus();
                    comboBox_ident_nr_SelectedIndexChanged(this, EventArgs.Empty);
                }
                // The search text is cleared after any hit, so later refreshes from the check box
                // or the date picker run without the search term.
                textBox_suchfeld.Text = "";
            }
            MainForm.WaitCursorClr();
            comboBox_ident_nr.Focus();
        }
        /// <summary>
        /// Ermittle mit welchem Prüfablauf der Setup-Dialog gestartet wird.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void button_pr_ablauf_701_Click(object sender, EventArgs e)
        {
            // The mask is assigned, not ORed, so any SK bit from an earlier choice is cleared. The
            // SK3 button is offered only for sequence 701.
            selekt_maske_pr_ablauf = 0x01000000; // Maske für Prüfablauf 701
            button_pr_ablauf_sk3.Visible = true;
            panel_vde_auswahl.Visible = false;
            panel_sk_auswahl.Visible = true;
        }
        /// <summary>
        /// Ermittle mit welchem Prüfablauf der Setup-Dialog gestartet wird.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void button_pr_ablauf_751_Click(object sender, EventArgs e)
        {
            // Sequence 751 hides the SK3 button, so only SK1 or SK2 can be added to this mask.
            selekt_maske_pr_ablauf = 0x02000000; // Maske für Prüfablauf 751
            button_pr_ablauf_sk3.Visible = false;
            panel_vde_auswahl.Visible = false;
            panel_sk_auswahl.Visible = true;
        }
        /// <summary>
        /// Auf den Panel_new_ger den SK1 Focus legen.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void button_pr_ablauf_sk1_Click(object sender, EventArgs e)
        {
            MainForm.WaitCursorOn();
            // The SK1 bit is ORed onto the base mask set by the 701 or 751 button. For example,
            // 701 followed by SK1 gives 0x01200000, and the combo of test sequences is filled with
            // that mask.
            selekt_maske_pr_ablauf |= 0x00200000; // Maske für Prüfablauf SK1
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref comboBox_ger_pr_ablauf, IniConfig.DatenbankPruefablauf, 0, selekt_maske_pr_ablauf);
            panel_sk_auswahl.Visible = false;
            panel_new_ger.Visible = true;
            // The conductor count is 3 when the SK1 bit is in the mask and 2 otherwise.
            if ((selekt_maske_pr_ablauf & 0x00200000) == 0x00200000)
            {
                textBox_ger_anz_leiter.Text = "3";
            }
            else
            {
                textBox_ger_anz_leiter.Text = "2";
            }
            OpenNewGeraetPanal(true, false);
            MainForm.WaitCursorClr();
        }
        /// <summary>
        /// Auf den Panel_new_ger den SK2 Focus legen.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void button_pr_ablauf_sk2_Click(object sender, EventArgs e)
        {
            MainForm.WaitCursorOn();
            // Same steps as the SK1 button, with the SK2 bit. Example: 751 followed by SK2 gives
            // 0x02400000.
            selekt_maske_pr_ablauf |= 0x00400000; // Maske für Prüfablauf SK2
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref comboBox_ger_pr_ablauf, IniConfig.DatenbankPruefablauf, 0, selekt_maske_pr_ablauf);
            panel_sk_auswahl.Visible = false;
            panel_new_ger.Visible = true;
            // This tests the SK1 bit, not the SK2 bit just added, so the result depends on whether
            // the SK1 bit is in the mask.
            if ((selekt_maske_pr_ablauf & 0x00200000) == 0x00200000)
            {
                textBox_ger_anz_leiter.Text = "3";
            }
            else
            {
                textBox_ger_anz_leiter.Text = "2";
            }
            OpenNewGeraetPanal(true, false);
            MainForm.WaitCursorClr();
        }
        /// <summary>
        /// Auf den Panel_new_ger den SK3 Focus legen.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void button_pr_ablauf_sk3_Click(object sender, EventArgs e)
        {
            MainForm.WaitCursorOn();
            // Same steps as the SK1 button, with the SK3 bit. This is reachable only after the 701
            // button, for example 0x01800000.
            selekt_maske_pr_ablauf |= 0x00800000; // Maske für Prüfablauf SK3
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref comboBox_ger_pr_ablauf, IniConfig.DatenbankPruefablauf, 0, selekt_maske_pr_ablauf);
            panel_sk_auswahl.Visible = false;
            panel_new_ger.Visible = true;
            // This tests the SK1 bit as well, so the conductor count follows that bit and not SK3.
            if ((selekt_maske_pr_ablauf & 0x00200000) == 0x00200000)
            {
                textBox_ger_anz_leiter.Text = "3";
            }
            else
            {
                textBox_ger_anz_leiter.Text = "2";
            }
            OpenNewGeraetPanal(true, false);
            MainForm.WaitCursorClr();
        }
        /// <summary>
        /// Nur die Buttons Back und Info sind Aktiv.
        /// </summary>
        private void SetButtonBackInfo()
        {
            // Back is widened to 240 pixels to fill the space of the hidden buttons, and Info
            // takes 240 to 320. Refresh repaints each button at its new size right away.
            gradientFilledButton_back.Bounds = new Rectangle(0, 0, 240, 36);
            gradientFilledButton_back.Refresh();
            gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
            gradientFilledButton_info.Refresh();

            gradientFilledButton_back.Enabled = true;
            gradientFilledButton_back.Visible = true;

            gradientFilledButton_info.Enabled = true;
            gradientFilledButton_info.Visible = true;

            gradientFilledButton_eingabe.Enabled = false;
            gradientFilledButton_eingabe.Visible = false;

            gradientFilledButton_save.Enabled = false;
            gradientFilledButton_save.Visible = false;

            gradientFilledButton_setup.Enabled = false;
            gradientFilledButton_setup.Visible = false;

            gradientFilledButton_start.Enabled = false;
            gradientFilledButton_start.Visible = false;

            gradientFilledButton_drucken.Enabled = false;
            gradientFilledButton_drucken.Visible = false;

            gradientFilledButton_left.Enabled = false;
            gradientFilledButton_left.Visible = false;

            gradientFilledButton_ok.Enabled = false;
            gradientFilledButton_ok.Visible = false;

            gradientFilledButton_rihgt.Enabled = false;
            gradientFilledButton_rihgt.Visible = false;

            // Pending messages are processed so the changed bar is painted before any slow work
            // that follows.
            Application.DoEvents();
        }
        /// <summary>
        /// Nur die Buttons Back, Setup, Eingabe und Info sind Aktiv.
        /// </summary>
        private void SetButtonBackSetupEingabeInfo()
        {
            // Back shrinks back to 80 pixels so the Setup and Eingabe buttons have room. Their own
            // bounds are not changed here.
            gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
            gradientFilledButton_back.Refresh();
            gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
            gradientFilledButton_info.Refresh();

            gradientFilledButton_back.Enabled = true;
            gradientFilledButton_back.Visible = true;

            gradientFilledButton_setup.Enabled = true;
            gradientFilledButton_setup.Visible = true;

            gradientFilledButton_eingabe.Enabled = true;
            gradientFilledButton_eingabe.Visible = true;

            gradientFilledButton_info.Enabled = true;
            gradientFilledButton_info.Visible = true;

            gradientFilledButton_save.Enabled = false;
            gradientFilledButton_save.Visible = false;

            gradientFilledButton_start.Enabled = false;
            gradientFilledButton_start.Visible = false;

            gradientFilledButton_drucken.Enabled = false;
            gradientFilledButton_drucken.Visible = false;

            gradientFilledButton_left.Enabled = false;
            gradientFilledButton_left.Visible = false;

            gradientFilledButton_ok.Enabled = false;
            gradientFilledButton_ok.Visible = false;

            gradientFilledButton_rihgt.Enabled = false;
            gradientFilledButton_rihgt.Visible = false;
            Application.DoEvents();
        }
        /// <summary>
        /// Hole den Focus und öffne das Drop.Down.
        /// </summary>
        private void comboBox_ger_pr_ablauf_GotFocus(object sender, EventArgs e)
        {
            // The drop-down is not open yet when focus arrives, so the timer polls until it is and
            // then widens the box.
            timer_combobox.Enabled = true;
        }
        /// <summary>
        /// Stelle beim verlassen des ComboBox die Combobox wieder kleinen.
        /// </summary>
        private void comboBox_ger_pr_ablauf_LostFocus(object sender, EventArgs e)
        {
            // The timer is stopped so a pending tick cannot widen the box again after it loses
            // focus. The box returns to its narrow place at Left 120, Width 180.
            timer_combobox.Enabled = false;
            comboBox_ger_pr_ablauf.Left = 120;
            comboBox_ger_pr_ablauf.Width = 180;
        }
        /// <summary>
        /// Prüft, ob das Drop-Down der ComboBox geöffnet ist.
        /// </summary>
        /// <param name="comboBox"></param>
        /// <returns></returns>
        private bool ComboBoxDroppDown(ComboBox comboBox)
        {
            // Sends the Windows CE combo box message 0x0157 straight to the native handle. A
            // non-zero result means the list is currently dropped down.
            Microsoft.WindowsCE.Forms.Message msg = Microsoft.WindowsCE.Forms.Message.Create(comboBox.Handle, 0x0157/*CB_GETDROPPEDSTATE*/, IntPtr.Zero, IntPtr.Zero);

            Microsoft.WindowsCE.Forms.MessageWindow.SendMessage(ref msg);
            return msg.Result != IntPtr.Zero;
        }
        /// <summary>
        /// Vergrößere die ComboBox, sobald das Drop-Down geöffnet ist.
        /// </summary>
        /// <param name="sender"></param>
        private void timercombobox_Tick(object sender, EventArgs e)
        {
            // The timer switches itself off after the first tick that finds the list open, so the
            // box is widened only once per focus.
            if (ComboBoxDroppDown(comboBox_ger_pr_ablauf))
            {
                ComboBoxGross(comboBox_ger_pr_ablauf);
                timer_combobox.Enabled = false;
            }
        }
        /// <summary>
        /// Nach dem erhalten des Focus mache die ComboBox wieder Breit.
        /// </summary>
        /// <param name="comboBox"></param>
        private void ComboBoxGross(ComboBox comboBox)
        {
            // This moves comboBox_ger_pr_ablauf itself, not the comboBox argument; the argument
            // only supplies the handle for the message. BringToFront keeps the widened box above
            // its neighbours.
            comboBox_ger_pr_ablauf.Left = 0;
            comboBox_ger_pr_ablauf.Width = 300;
            comboBox_ger_pr_ablauf.BringToFront();
            // Message 0x014F with wParam 1 asks the native control to show its list. It is sent
            // again because moving and resizing the box may close the open list.
            Microsoft.WindowsCE.Forms.Message msg = Microsoft.WindowsCE.Forms.Message.Create(comboBox.Handle, 0x014F/*CB_SHOWDROPDOWN*/,
                new IntPtr(1), IntPtr.Zero);

            Microsoft.WindowsCE.Forms.MessageWindow.SendMessage(ref msg);
        }

        private void comboBox_ger_bezeichnung_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The picked entry is copied into the text box beside it, where it can still be
            // edited.
            textBox_ger_bezeichnung.Text = comboBox_ger_bezeichnung.Text;
        }

        private void comboBox_ger_hersteller_SelectedIndexChanged(object sender, EventArgs e)
        {
            textBox_ger_hersteller.Text = comboBox_ger_hersteller.Text;
        }

        private void comboBox_ger_abteilung_SelectedIndexChanged(object sender, EventArgs e)
        {
            textBox_ger_abteilung.Text = comboBox_ger_abteilung.Text;
        }

        private void AutoForm_KeyPress(object sender, KeyPressEventArgs e)
        {
            //  gespeicherte Hotkeys eingabe
            // nur druckbare Zeichen akzeptieren
            // wen enter wird das ende des Strings ermittelt
            if (e.KeyChar == (char)Keys.Return || e.KeyChar == (char)Keys.LineFeed)
            {
                key_eing_str = key_eing_str.Trim();
            }
            else if (e.KeyChar >= ' ' && e.KeyChar < (char)127)
            {
                key_eing_str += e.KeyChar.ToString();
            }
        }
        /// <summary>
        /// Tastatureingabe der Ident-Nr. in dieser Combobox verarbeiten.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void comboBox_ident_nr_KeyPress(object sender, KeyPressEventArgs e)
        {
            // unnötige Zeichen aus Key Input ausfiltern
            key_eing_str = key_eing_str.Trim(" <>?:*;,!#~&|@".ToCharArray());
            // The selection handler is detached while Text and DropDownStyle change, so these
            // changes cannot start a selection. It is attached again at the end of this method.
            comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
            // falls Eingabe von Buchstaben empfange, dann DropDownStyle auf Typ1 umstellen
            // um tasten eingabe wieder an TextBox zu geben
            if (comboBox_ident_nr.DropDownStyle == ComboBoxStyle.DropDownList &&
                        e.KeyChar != (char)Keys.LineFeed && key_eing_str.Length > 0)
            {

                // The current entry is saved so it can be put back when the selection panel is not
                // visible.
                ident_nr_save = comboBox_ident_nr.Text;
                comboBox_ident_nr.DropDownStyle = ComboBoxStyle.DropDown;
                if (panel_auswahl.Visible)
                {
                    comboBox_ident_nr.Text = key_eing_str;
                    // The caret goes after the first character, so the next typed character
                    // follows the one already shown.
                    comboBox_ident_nr.SelectionStart = 1; // damit keine Cursorabfrage mehr abgefragt wird
                }
                else
                {
                    comboBox_ident_nr.Text = ident_nr_save;
                }

            }
            else if (e.KeyChar == (char)Keys.Return)
            {
                if (panel_auswahl.Visible)
                {
                    key_eing_str = comboBox_ident_nr.Text;
                }
                comboBox_ident_nr.DropDownStyle = ComboBoxStyle.DropDownList;
                if (!panel_auswahl.Visible)
                {
                    comboBox_ident_nr.Text = ident_nr_save;
                }
            }

            // The buffer is cleared on any Return that has text. Only on the selection panel does
            // that text also become a combo item, akt_ident_nr and the Ident number passed to
            // SetIdentNr.
            if (e.KeyChar == (char)Keys.Return && key_eing_str != "")
            {
                if (panel_auswahl.Visible && key_eing_str != "")
                {
                    // A new Ident number is added at most once. A repeated entry only selects the
                    // existing item.
                    if (!comboBox_ident_nr.Items.Contains(key_eing_str))
                    {
                        comboBox_ident_nr.Items.Add(key_eing_str);
                    }
                    comboBox_ident_nr.Text = key_eing_str;
                    akt_ident_nr = key_eing_str;
                    SetIdentNr(key_eing_str);
                }
                key_eing_str = "";
            }
            comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
        }
        /// <summary>
        /// Eingegebenen Text bei Return in die ComboBox übernehmen.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void comboBoxDropDownKeyPress(object sender, KeyPressEventArgs e)
        {
            // This works for any combo box wired to it. The db_neu_eingelesen flags of
            // PrueflingsAuswahl and SetupForm are set only when a new item was really added, not
            // when an existing one is matched.
            ComboBox comboBox = (ComboBox)sender;
            if (e.KeyChar == (char)Keys.Return && key_eing_str != "")
            {
                if (!comboBox.Items.Contains(key_eing_str))
                {
                    comboBox.Items.Add(key_eing_str);
                    PrueflingsAuswahl.db_neu_eingelesen = true;
                    SetupForm.db_neu_eingelesen = true;

                }
                comboBox.Text = key_eing_str;
                key_eing_str = "";
            }

        }
        /// <summary>
        /// Mit den Pfeiltasten den Eintrag der ComboBox wechseln.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void comboBoxKeyDown(object sender, KeyEventArgs e)
        {
            ComboBox comboBox = (ComboBox)sender;
            // Up and Left step back, Down and Right step forward, clamped to the list: Up at index
            // 0 stays at 0, and Down at the last item stays there. The index moves only if the box
            // was in DropDownList style.
            if (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down ||
                 e.KeyCode == Keys.Left || e.KeyCode == Keys.Right)
            {
                // This detaches the selection handler of comboBox_ident_nr whatever the sender is.
                // Only comboBox_ident_nr_KeyPress attaches it again, at its end.
                comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                if (comboBox.DropDownStyle == ComboBoxStyle.DropDownList)
                {
                    comboBox.DropDownStyle = ComboBoxStyle.DropDown;
                    if (e.KeyCode == Keys.Up || e.KeyCode == Keys.Left)
                    {
                        if (comboBox.SelectedIndex > 0)
                        {
                            comboBox.SelectedIndex--;
                        }
                    }
                    if (e.KeyCode == Keys.Down || e.KeyCode == Keys.Right)
                    {
                        if (comboBox.SelectedIndex < comboBox.Items.Count - 1)
                        {
                            comboBox.SelectedIndex++;
                        }
                    }
                }
            }
        }

        private void textBoxKeyPress(object sender, KeyPressEventArgs e)
        {
            string str = "";

            // The unwanted characters are trimmed only from the ends of the buffer, so for example
            // "#12;" becomes "12".
            TextBox textBox = (TextBox)sender;
            // bei zusätzlichen vergabenen Ident-Nr
            // Löschung Unnötiger Zeichen mit Bedingung
            if (textBox.Name == textBox_ger_ident_nr.Name)
            {

                // unnötige Zeichen aus Key Input ausfiltern
                str = " <>?:*;,!#~&|@";
                key_eing_str = key_eing_str.Trim(str.ToCharArray());
                // When the trimmed buffer holds exactly one character, the key is taken to start a
                // new entry and the old text is cleared. With a longer buffer the text is kept.
                if (e.KeyChar != (char)Keys.Return && e.KeyChar != (char)Keys.LineFeed && key_eing_str.Length == 1)
                {
                    textBox.Text = "";
                }
            }
            // Return empties the buffer for every text box using this handler, so the next entry
            // starts fresh.
            if (e.KeyChar == (char)Keys.Return)
            {
                key_eing_str = "";
            }
        }

        /// <summary>
        /// Verwendete Ressourcen bereinigen.
        /// </summary>
        /// <param name="disposing">True, wenn verwaltete Ressourcen gelöscht werden sollen; andernfalls False.</param>
        protected override void Dispose(bool disposing)
        {
            // components holds designer-created parts such as timers. It is disposed only on an
            // explicit Dispose call, not from the finalizer path, and the base class then releases
            // the form itself.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
