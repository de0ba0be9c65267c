using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Microsoft.WindowsCE.Forms;
using InTheHand.Net.Sockets;

namespace Miteza
{
    /// <summary>************************************************************
    /// Klasse SetupForm
    /// 
    /// Form-Einstellungen des Prüfgerätes(Telveren 700)
    /// 
    /// </summary>
    /// <seealso cref="Form" />
    public partial class SetupForm : Form
    {
        /// <summary>
        /// Standard Win32 combo box message. With wParam 1 it opens the drop-down list, and with 0
        /// it closes it.
        /// </summary>
        private const int CB_SHOWDROPDOWN       = 0x014F;
        /// <summary>
        /// Standard Win32 combo box query. It returns nonzero while the drop-down list is open.
        /// </summary>
        private const int CB_GETDROPPEDSTATE    = 0x0157;

        /// <summary>
        /// Setzt Buttons Back Save Info.
        /// </summary>
        private void SetButtonBackEingabeSaveInfo()
        {
                // Löschen
            gradientFilledButton_back.Bounds    = new Rectangle(0, 0, 80, 36);       // left top width height
            // Each button is repainted right after it moves, so no image is left at its old
            // position.
            gradientFilledButton_back.Refresh();
                // in Ausgangsposition bringen (evtl. wurde vorher verschoben)
            gradientFilledButton_save.Bounds    = new Rectangle(80, 0, 80, 36);       // left top width height
            gradientFilledButton_save.Refresh();
            // The four 80-pixel slots fill the 320-pixel bar: 0, 80, 160 and 240.
            gradientFilledButton_eingabe.Bounds = new Rectangle(160, 0, 80, 36);       // left top width height
            gradientFilledButton_eingabe.Refresh();
            gradientFilledButton_info.Bounds    = new Rectangle(240, 0, 80, 36);       // left top width height
            gradientFilledButton_info.Refresh();

                // sichtbar machen entsprechend den Buttons
            gradientFilledButton_back.Enabled       = true;
            gradientFilledButton_back.Visible       = true;     
            gradientFilledButton_eingabe.Enabled    = true;
            gradientFilledButton_eingabe.Visible    = true; 
            gradientFilledButton_save.Enabled       = true;
            gradientFilledButton_save.Visible       = true;     
            gradientFilledButton_info.Enabled       = true;     
            gradientFilledButton_info.Visible       = true;     
            gradientFilledButton_del.Enabled        = false;
            gradientFilledButton_del.Visible        = false; 
            gradientFilledButton_left.Enabled       = false;    
            gradientFilledButton_left.Visible       = false; 
            gradientFilledButton_ok.Enabled         = false;
            gradientFilledButton_ok.Visible         = false; 
            gradientFilledButton_right.Enabled      = false;    
            gradientFilledButton_right.Visible      = false;
            // DoEvents lets the new button bar paint before any following long-running work.
            Application.DoEvents();
        }

        /// <summary>
        /// Setzt Buttons Back Save Del.
        /// </summary>
        private void SetButtonBackEingabeSaveDel()
        {
                // Löschen
            gradientFilledButton_back.Bounds    = new Rectangle(0, 0, 80, 36);       // left top width height
            gradientFilledButton_back.Refresh();
                // in Ausgangsposition bringen (evtl. wurde vorher verschoben)
            gradientFilledButton_save.Bounds    = new Rectangle(80, 0, 80, 36);       // left top width height
            gradientFilledButton_save.Refresh();
            gradientFilledButton_eingabe.Bounds = new Rectangle(160, 0, 80, 36);       // left top width height
            gradientFilledButton_eingabe.Refresh();
            gradientFilledButton_del.Bounds     = new Rectangle(240, 0, 80, 36);       // left top width height
            gradientFilledButton_del.Refresh();

                // sichtbar machen entsprechend den Buttons
            gradientFilledButton_back.Enabled       = true;
            gradientFilledButton_back.Visible       = true;     
            gradientFilledButton_eingabe.Enabled    = true;
            gradientFilledButton_eingabe.Visible    = true; 
            gradientFilledButton_save.Enabled       = true;
            gradientFilledButton_save.Visible       = true;     
            gradientFilledButton_del.Enabled        = true;     
            gradientFilledButton_del.Visible        = true;     
            gradientFilledButton_info.Enabled       = false;    
            gradientFilledButton_info.Visible       = false; 
            gradientFilledButton_left.Enabled       = false;    
            gradientFilledButton_left.Visible       = false; 
            gradientFilledButton_ok.Enabled         = false;
            gradientFilledButton_ok.Visible         = false; 
            gradientFilledButton_right.Enabled      = false;    
            gradientFilledButton_right.Visible      = false;
            Application.DoEvents();
        }

        /// <summary>
        /// Setzt Buttons Back Left Ok Right Info.
        /// </summary>
        private void SetButtonBackLeftOkRightInfo()
        {
                // Left-Ok-Right verschieben
            gradientFilledButton_left.Bounds    = new Rectangle( 80, 0, 53, 36);       // left top width height
            gradientFilledButton_left.Refresh();
            gradientFilledButton_ok.Bounds      = new Rectangle(133, 0, 54, 36);       // left top width height
            gradientFilledButton_ok.Refresh();
            gradientFilledButton_right.Bounds   = new Rectangle(187, 0, 53, 36);       // left top width height
            gradientFilledButton_right.Refresh();

            gradientFilledButton_info.Bounds    = new Rectangle(240, 0, 80, 36);       // left top width height
            gradientFilledButton_info.Refresh();

                // sichtbar machen entsprechend den Buttons
            gradientFilledButton_left.Enabled       = true;
            gradientFilledButton_left.Visible       = true;     
            gradientFilledButton_ok.Enabled         = true;
            gradientFilledButton_ok.Visible         = true; 
            gradientFilledButton_right.Enabled      = true;     
            gradientFilledButton_right.Visible      = true;     

            gradientFilledButton_back.Bounds = new Rectangle(  0, 0, 80, 36);       // left top width height
            gradientFilledButton_back.Refresh();
            gradientFilledButton_back.Enabled       = true;     
            gradientFilledButton_back.Visible       = true; 
            gradientFilledButton_info.Enabled       = true;     
            gradientFilledButton_info.Visible       = true; 

            gradientFilledButton_eingabe.Enabled    = false;    
            gradientFilledButton_eingabe.Visible    = false; 
            gradientFilledButton_save.Enabled       = false;    
            gradientFilledButton_save.Visible       = false; 
            gradientFilledButton_del.Enabled        = false;    
            gradientFilledButton_del.Visible        = false;

            Application.DoEvents();
        }


        /// <summary>
        /// Select Pruef datum.
        /// </summary>
        private void SelectPruefDatum()
        {
            DateTime   pruef_datum;
            DataRow    pruef_datum0     = null;

            // The wait cursor is on during the customer lookup and the date query.
            MainForm.WaitCursorOn();
                                                                    // Zeiger auf EPKunden->comboBox_kunde einstellen
            pruef_datum0 = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);

            if (checkBox_alle_anzeigen.Checked == true)
            {
                // DateTime.MinValue is used as the lower bound, so test dates of every age are
                // listed when "show all" is checked.
                pruef_datum = DateTime.MinValue;
            }
            else
            {
                // Only dates starting from the picked date are listed.
                pruef_datum = this.dateTimePicker_datum_messwert.Value;
            }

                                                                            // Combo Pruefdatum einstellen (PruDatE)
            this.comboBox_pruef_datum.SelectedIndexChanged -= new System.EventHandler(this.comboBox_pruef_datum_SelectedIndexChanged);               // um aufspringen in Procedure zu vermeiden

            MainForm.myMitezaDB.DBSetComboBoxPruefDatum(ref this.comboBox_pruef_datum,
                                                             this.comboBox_datenbank.Text,
                                                             this.comboBox_ident_nr.Text,  
                                                             pruef_datum, pruef_datum0, true);

            // The handler is re-attached only after the refill, so the next selection the user
            // makes is handled again.
            this.comboBox_pruef_datum.SelectedIndexChanged += new System.EventHandler(this.comboBox_pruef_datum_SelectedIndexChanged);   

            MainForm.WaitCursorOff();

        }

        /// <summary>
        /// Handles the GotFocus event of the dateTimePicker_datum_messwert control.
        /// </summary>
        /// <param name="sender"> The source of the event. </param>
        /// <param name="e"> The <see cref="EventArgs" /> instance containing the event data. </param>
        private void dateTimePicker_datum_messwert_GotFocus(object sender, EventArgs e)
        {
            // The list is reloaded only when the picked date differs from the last one used. This
            // stops every focus change from running a database query.
            if (date_time_save != dateTimePicker_datum_messwert.Value)
            {
                Application.DoEvents();
                // The date is stored before the reload, so a focus event that arrives during
                // DoEvents or the query does not trigger a second reload.
                date_time_save = dateTimePicker_datum_messwert.Value;
                SelectPruefDatum();
            }
        }

       /// <summary>
       /// Handles the Click event of the button_suchen control.
       /// </summary>
       /// <param name="sender"> The source of the event. </param>
       /// <param name="e"> The <see cref="System.EventArgs" /> instance containing the event data. </param>
       private void button_suchen_Click(object sender, EventArgs e)
       {
            MainForm.WaitCursorOn();
            MainForm.StopWatchDog();                    // WatchDog stoppen wegen lange Suchzeit
            // Discovery can take many seconds, which is why the watchdog is stopped first. The
            // name, address and PIN fields are cleared, so no values from an earlier printer are
            // kept.
            BluetoothDeviceInfo[] devices = BluetoothPort.BTClient.DiscoverDevices();

            comboBox_device_name.Items.Clear();
            comboBox_device_name.Text  = "";
            textBox_bt_adr.Text = "";
            textBox_pin_code.Text = "";

            foreach (BluetoothDeviceInfo info in devices)
            {
                // Only names are listed here. Addresses are looked up again when a name is
                // selected.
                comboBox_device_name.Items.Add(info.DeviceName);
            }

            if (comboBox_device_name.Items.Count > 0)
            {
                // The first device is preselected. Then the first name containing "ASL" overrides
                // it and also gets PIN 1234, and the search stops at that match.
                comboBox_device_name.SelectedIndex = 0;         // erstes Device name
                for (int i = 0; i < comboBox_device_name.Items.Count; i++)
                {
                    if (comboBox_device_name.Items[i].ToString().Contains("ASL"))       // wenn im Device name " ASL" enthalten ist, ausgewählen
                    {
                        comboBox_device_name.SelectedIndex = i;
                        textBox_pin_code.Text = "1234";
                        break;
                    }
                }
            }
            MainForm.StartWatchDog();
            MainForm.WaitCursorClr();
        }

       /// <summary>
       /// Handles the Click event of the button_verbinden control.
       /// </summary>
       /// <param name="sender"> The source of the event. </param>
       /// <param name="e"> The <see cref="System.EventArgs" /> instance containing the event data. </param>
       private void button_verbinden_Click(object sender, EventArgs e)
       {
           MainForm.WaitCursorOn();

               // werte uebernehmen
            IniConfig.BTDeviceNameDruckerPort = comboBox_device_name.Text;
            IniConfig.BTDeviceAdresseDruckerPort = textBox_bt_adr.Text;
            IniConfig.BTDevicePinCodeDruckerPort = textBox_pin_code.Text;

           // The default button is No, so the Enter key alone never resets the device.
           if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_60"), Program.Texte.GetString("msg_str_caption_1"),
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                           MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                // The reset applies the new printer settings, but only when the user confirms with
                // Yes.
                Win32ApiPInvoke.HardReset();      // nach Aenderungen Device reset
            }
            MainForm.WaitCursorClr();
        }

        /// <summary>
        /// Handles the SelectedIndexChanged event of the comboBox_device_name control.
        /// </summary>
        /// <param name="sender"> The source of the event. </param>
        /// <param name="e"> The <see cref="System.EventArgs" /> instance containing the event data. </param>
        private void comboBox_device_name_SelectedIndexChanged(object sender, EventArgs e)
        {
            Application.DoEvents();
            MainForm.WaitCursorOn();
            MainForm.StopWatchDog();                    // WatchDog stoppen wegen lange Suchzeit
            // Discovery runs again here to get the address for the chosen name. Devices are
            // matched by name, so if names repeat, the last match decides the address and PIN.
            BluetoothDeviceInfo[] devices = BluetoothPort.BTClient.DiscoverDevices();
            foreach (BluetoothDeviceInfo info in devices)
            {
                if (info.DeviceName == comboBox_device_name.Text)
                {
                    textBox_bt_adr.Text = info.DeviceAddress.ToString();
                    // Any other device name gets an empty PIN, so an "ASL" PIN is not carried over
                    // to a different printer.
                    if (comboBox_device_name.Text.Contains("ASL"))       // wenn im Device name " ASL" enthalten ist Pin-Code auf 1234 setzen
                    {
                        textBox_pin_code.Text = "1234";
                    }
                    else
                    {
                        textBox_pin_code.Text = "";
                    }
                }
            }
            MainForm.StartWatchDog();
            MainForm.WaitCursorClr();
        }

        /// <summary>
        /// Handles the CheckStateChanged event of the checkBox_alle_anzeigen control.
        /// </summary>
       /// <param name="sender"> The source of the event. </param>
       /// <param name="e"> The <see cref="System.EventArgs" /> instance containing the event data. </param>
        private void checkBox_alle_anzeigen_CheckStateChanged(object sender, EventArgs e)
        {
            SelectPruefDatum();
        }

        /// <summary>*********************************************************
        /// Liste öffnen+schliessen per Timer fürs Festhalten der Auswahl
        /// </summary>
        private void comboBox_ger_pr_ablauf_GotFocus(object sender, EventArgs e)
        {
            this.timer_combobox.Enabled = true;
        }

        private void comboBox_ger_pr_ablauf_LostFocus(object sender, EventArgs e)
        {
            this.timer_combobox.Enabled = false;
            // This restores the narrow layout set by ComboBoxGross. The right edge stays at 300 in
            // both layouts: 120 + 180 = 0 + 300.
            this.comboBox_ger_pr_ablauf.Left = 120;
            this.comboBox_ger_pr_ablauf.Width = 180;
        }

        /// <summary>*********************************************************
        /// Liste öffnen+schliessen per Timer fürs Festhalten der Auswahl bei Prüfdatum
        /// </summary>
        private void comboBox_pruef_datum_GotFocus(object sender, EventArgs e)
        {       // zum Schluss enabled einschalten
            this.timer_combobox.Enabled = true;
        }

        private void comboBox_pruef_datum_LostFocus(object sender, EventArgs e)
        {      
            this.timer_combobox.Enabled = false;
            // This restores the narrow layout. The right edge stays at 317 in both layouts: 182 +
            // 135 = 147 + 170.
            this.comboBox_pruef_datum.Left = 182;
            this.comboBox_pruef_datum.Width = 135;
        }

        /// <summary>
        /// This returns true while the list of the given combo box is open. The timer polls it to
        /// find the moment the user has opened the list.
        /// </summary>
        private bool ComboBoxDroppDown(ComboBox comboBox)
        {
            Microsoft.WindowsCE.Forms.Message msg;
            msg = Microsoft.WindowsCE.Forms.Message.Create(comboBox.Handle, CB_GETDROPPEDSTATE, IntPtr.Zero, IntPtr.Zero);
            MessageWindow.SendMessage(ref msg);
            return msg.Result != IntPtr.Zero;
        }

        /// <summary>
        /// Handles the Tick event of the timercombobox control.
        /// </summary>
        /// <param name="sender"> The source of the event. </param>
        /// <param name="e"> The <see cref="System.EventArgs" /> instance containing the event data. </param>
        private void timercombobox_Tick(object sender, EventArgs e)
        {
            // The timer runs only while one of the two combo boxes has focus. Once the list is
            // seen open, the box is widened and the timer stops. GotFocus starts the timer again.
            if (this.comboBox_ger_pr_ablauf.Focused)
            {
                if (ComboBoxDroppDown(this.comboBox_ger_pr_ablauf))
                {
                    ComboBoxGross(this.comboBox_ger_pr_ablauf);
                    this.timer_combobox.Enabled = false;
                }
            }
            else if (this.comboBox_pruef_datum.Focused)
            {
                if (ComboBoxDroppDown(this.comboBox_pruef_datum))
                {
                    ComboBoxGross(this.comboBox_pruef_datum);
                    this.timer_combobox.Enabled = false;
                }
            }

        }

        private void ComboBoxGross(ComboBox comboBox)
        {
            if (comboBox.Name == "comboBox_ger_pr_ablauf")
            {
                this.comboBox_ger_pr_ablauf.Left = 0;
                this.comboBox_ger_pr_ablauf.Width = 300;
                this.comboBox_ger_pr_ablauf.BringToFront();
            }
            else if (comboBox.Name == "comboBox_pruef_datum")
            {
                // The box widens to the left only, so its right edge stays at 317.
                this.comboBox_pruef_datum.Left = 147;
                this.comboBox_pruef_datum.Width = 170;
                // BringToFront keeps the widened box above the controls it now overlaps.
                this.comboBox_pruef_datum.BringToFront();
            }
            Microsoft.WindowsCE.Forms.Message msg;
            // The list is opened again after the resize, so it is drawn at the new width and stays
            // open for the selection.
            msg = Microsoft.WindowsCE.Forms.Message.Create(comboBox.Handle, CB_SHOWDROPDOWN, new IntPtr(1), IntPtr.Zero);
            MessageWindow.SendMessage(ref msg);
        }

        /// <summary>************************************************************
        /// Strings vom Barcodeleser auffangen
        /// </summary>

        /// <summary>
        /// Handles the KeyPress event of the SetupForm control.
        /// </summary>
        /// <param name="sender"> The source of the event. </param>
        /// <param name="e"> The <see cref="System.Windows.Forms.KeyPressEventArgs" /> instance containing the event data. </param>
        private void SetupForm_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter (CR or LF) ends a scan, and the collected string is trimmed.
            if (e.KeyChar == '\n' | e.KeyChar == '\r')
            {
                key_eing_str = key_eing_str.Trim();
            }
            else
            {
                // Only printable ASCII characters (32 to 126) are collected. Control keys are
                // never added to the buffer.
                if (e.KeyChar >= ' ' && e.KeyChar < 127)                // wenn Zeichen 
                {
                    key_eing_str += e.KeyChar.ToString();
                }
            }
        }

        /// <summary>
        /// Handles the KeyPress event of the comboBox_ident_nr control.
        /// </summary>
        /// <param name="sender"> The source of the event. </param>
        /// <param name="e"> The <see cref="System.Windows.Forms.KeyPressEventArgs" /> instance containing the event data. </param>
        private void comboBox_ident_nr_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Separator and special characters are stripped from both ends of the buffer, for
            // example "#12345;" becomes "12345".
            key_eing_str = key_eing_str.Trim(" <>?:*;,!#~&|@".ToCharArray());

            // The handler is detached while the text and style are changed, so those changes do
            // not count as a user selection.
            this.comboBox_ident_nr.SelectedIndexChanged -= new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                                // bei Eingabe letzter Wert immer anzeigen und editierbar, aber nur wenn nicht Panel DB_Setup sichtbar ist

            if (this.comboBox_ident_nr.DropDownStyle == ComboBoxStyle.DropDownList && e.KeyChar != '\n' && key_eing_str.Length > 0) // hier kein Zeilenumbruch setzen!
            {
                ident_nr_save = comboBox_ident_nr.Text;
                this.comboBox_ident_nr.DropDownStyle = ComboBoxStyle.DropDown;

                if (panel_db_setup.Visible == true)
                {
                    comboBox_ident_nr.Text = key_eing_str;
                    // The caret is placed after the first typed character, so further characters
                    // are added after it.
                    comboBox_ident_nr.SelectionStart = 1;
                }
                else
                {
                    // Outside the database setup panel, the previous ident number is shown again
                    // instead of the typed text.
                    comboBox_ident_nr.Text = ident_nr_save;
                }
            }
            else
            {
                if (e.KeyChar == '\r')
                {
                    if (panel_db_setup.Visible == true)
                    {
                        // In the setup panel, the text as edited in the box becomes the entry.
                        key_eing_str = comboBox_ident_nr.Text;
                    }

                    // On CR the box goes back to list-only style. Outside the setup panel, the
                    // saved value is restored.
                    this.comboBox_ident_nr.DropDownStyle = ComboBoxStyle.DropDownList;

                    if (panel_db_setup.Visible == false)
                    {
                        comboBox_ident_nr.Text = ident_nr_save;
                    }
                }
            }

            // An empty buffer on Enter changes nothing and leaves the buffer as it is.
            if (e.KeyChar == '\r' && key_eing_str != "")
            {
                if (panel_db_setup.Visible == true && key_eing_str != "")    // wenn in der Datenbank und keine zusätzl. Prüfungen
                {
                    // An ident number is added only if it is not already in the list, so repeated
                    // scans do not create duplicates.
                    if (comboBox_ident_nr.Items.Contains(key_eing_str) == false)
                    {
                        comboBox_ident_nr.Items.Add(key_eing_str);
                    }
                    comboBox_ident_nr.Text = key_eing_str;              // Text einfügen
                    akt_ident_nr = key_eing_str;
                    // The handler is attached again before SetIdentNr, so selection changes made
                    // from here on are handled.
                    this.comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                    SetIdentNr(key_eing_str);
                }
                else
                {
                    this.comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                }
                // The buffer is cleared, so the next scan starts empty.
                key_eing_str = "";
            }
        }

        /// <summary>
        /// Combobox im KeyPress
        /// </summary>
        /// <param name="sender"> The source of the event. </param>
        /// <param name="e"> The <see cref="System.Windows.Forms.KeyPressEventArgs"/> instance containing the event data. </param>
        private void comboBoxDropDownKeyPress(object sender, KeyPressEventArgs e)
        {
            ComboBox myComboDropDown = (ComboBox)sender;

            if (e.KeyChar == '\r' && key_eing_str != "")
            {
                if (myComboDropDown.Items.Contains(key_eing_str) == false)
                {
                    myComboDropDown.Items.Add(key_eing_str);

                    // A newly added entry marks the database as changed for both forms, so it gets
                    // saved.
                    PrueflingsAuswahl.db_neu_eingelesen = true;       // speichern in PDA-Datenbank
                    AutoForm.db_neu_eingelesen = true;
                }
                myComboDropDown.Text = key_eing_str;

                key_eing_str = "";
            }
        }

        private void comboBoxKeyDown(object sender, KeyEventArgs e)
        {
            ComboBox myComboDropDown = (ComboBox)sender;

            // Arrow keys step the selection by hand, one item at a time. The index is clamped at 0
            // and at Count - 1, so it never goes out of range.
            if (e.KeyCode == Keys.Up || e.KeyCode == Keys.Down || e.KeyCode == Keys.Left || e.KeyCode == Keys.Right)
            {
                this.comboBox_ident_nr.SelectedIndexChanged -= new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
                if (myComboDropDown.DropDownStyle == ComboBoxStyle.DropDownList) 
                {
                    // The box is switched to DropDown style before the index changes.
                    myComboDropDown.DropDownStyle = ComboBoxStyle.DropDown;     // Wegen Zeitproblem Drehgeber (
                    if (e.KeyCode == Keys.Up || e.KeyCode == Keys.Left)         // hochzählen
                    {
                        if (myComboDropDown.SelectedIndex > 0)
                        {
                            myComboDropDown.SelectedIndex -= 1;
                        }
                    }
                    if (e.KeyCode == Keys.Down || e.KeyCode == Keys.Right)      // runterzählen
                    {
                        if (myComboDropDown.SelectedIndex < myComboDropDown.Items.Count - 1)
                        {
                            myComboDropDown.SelectedIndex += 1;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Texteingabe im KeyPress
        /// </summary>
        /// <param name="sender"> The source of the event. </param>
        /// <param name="e"> The <see cref="System.Windows.Forms.KeyPressEventArgs"/> instance containing the event data. </param>
        private void textBoxKeyPress(object sender, KeyPressEventArgs e)
        {
            TextBox myTextBox = (TextBox)sender;

            if (myTextBox.Name == textBox_ger_ident_nr.Name)           // Ident_Nr
            {
                string zeichen  = " <>?:*;,!#~&|@";
                key_eing_str = key_eing_str.Trim(zeichen.ToCharArray());
                // The first character of a new scan, when exactly one character has been
                // collected, clears the old text, so the scan replaces it instead of being
                // appended.
                if (e.KeyChar != '\r' && e.KeyChar != '\n' && key_eing_str.Length == 1)
                {
                    myTextBox.Text = "";                                    // löschen und erst wieder Aufbauen
                }
            }
            if (e.KeyChar == '\r')
            {
                // Each CR ends the entry, so the buffer is emptied for the next input.
                key_eing_str = "";
            }
        }

        /// <summary>
        /// Verwendete Ressourcen bereinigen.
        /// </summary>
        /// <param name="disposing"> true, wenn verwaltete Ressourcen gelöscht werden sollen. </param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

    }
}
