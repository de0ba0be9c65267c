/*
 * Click and selection handlers for the setup form's menus. Each one changes which panel is visible
 * and sets the caption from Program.Texte. It then loads the new panel's controls from IniConfig,
 * from the MitezaDB database or from the measurement device through MainForm. The handlers share
 * form fields with the rest of the form: save_panel_name, index_com_einst, setup_kundenDat and
 * save_kundenDat. Handlers that talk to the device act only when MainForm.NetzBetriebOn(true)
 * returns true. Browsing customers moves MainForm.myMitezaDB.DBCountKundenRow as a shared cursor:
 * left and right step it, and OK reads the row it points to.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.WindowsCE.Forms;
using System.Data;
using System.IO.Ports;
using System.Threading;
using System.Text;

namespace Miteza
{
	/// <summary>
	/// Zusammenfassung für SetupForm.
	/// </summary>
	public partial class SetupForm : System.Windows.Forms.Form
	{
        /// <summary>
        /// Opens the customer panel empty for entering a new customer. Every customer text box is
        /// blanked so no values from a customer viewed earlier remain. The database panels are
        /// hidden so only panel_kunde shows, and the name box gets focus.
        /// </summary>
        private void button_new_kunde_Click(object sender, EventArgs e)
        {
            this.Text = Program.Texte.GetString("setup_frm_str_new_kunde");
            this.SetButtonBackEingabeSaveInfo();
            this.textBox_kunde_name.Text = "";
            this.textBox_kunde_adresse.Text = "";
            this.textBox_kunde_plz.Text = "";
            this.textBox_kunde_wohnort.Text = "";
            this.textBox_kunde_rufnummer.Text = "";
            this.textBox_kunden_fax.Text = "";
            this.textBox_kunden_email.Text = "";
            this.textBox_anspr_partner.Text = "";
            this.textBox_abteilung.Text = "";
            this.textBox_anspr_rufnummer.Text = "";
            this.textBox_anspr_email.Text = "";
            this.textBox_kunde_bemerkung.Text = "";    
            this.panel_db_setup.Visible = false;
            this.panel_datenbank.Visible = false;   
            this.panel_kunde.Visible = true;
            this.textBox_kunde_name.Focus();

        }

        /// <summary>
        /// Switches the menu to the stored-measurement view. The four menu buttons are hidden and
        /// the test-date, date-picker and show-all controls are shown. SelectPruefDatum then fills
        /// the date list while the wait cursor is on.
        /// </summary>
        private void button_messwerte_Click(object sender, EventArgs e)
        {
            MainForm.WaitCursorOn();
            this.button_messwert_anzeige.Visible = false;
            this.button_new_datenbank.Visible = false;
            this.button_new_kunde.Visible = false;
            this.button_new_geraet.Visible = false;
            this.label_pruef_datum.Visible = true;
            this.comboBox_pruef_datum.Visible = true;
            this.label_datum_messwert.Visible = true;
            this.dateTimePicker_datum_messwert.Visible = true;
            this.checkBox_alle_anzeigen.Visible = true;
        
            this.SelectPruefDatum();
            this.comboBox_pruef_datum.Focus();            
            MainForm.WaitCursorClr();


        }

        /// <summary>
        /// Starts entering a new device. The flag button_neues_geraet is set and the device form is
        /// reset by GrundstellungGerDatenForm with an empty first argument. The first panel shown
        /// is panel_vde_auswahl, not panel_ger, even though panel_ger's name goes into
        /// save_panel_name.
        /// </summary>
        private void button_new_geraet_Click(object sender, EventArgs e)
        {
            this.Text = Program.Texte.GetString("setup_frm_str_new_geraet");
            this.save_panel_name = this.panel_ger.Name;
            this.button_neues_geraet = true;
            this.GrundstellungGerDatenForm("", true);
            this.panel_db_setup.Visible = false;
            this.panel_kunde.Visible = false;
            this.panel_datenbank.Visible = false;
            this.panel_vde_auswahl.Visible = true;
            this.SetButtonBackInfo();
       }

        /// <summary>
        /// Opens the calibration panel and ticks its three status check boxes from data read from
        /// the device. Nothing happens unless NetzBetriebOn(true) returns true.
        /// </summary>
        private void button_kalibr_Click(object sender, EventArgs e)
        {
            if (MainForm.NetzBetriebOn(true))
            {
                this.Text = Program.Texte.GetString("setup_frm_kalibrierung_str");
                // The back button is widened to 240 by 36 for this panel, so it is placed and
                // redrawn here.
                this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 240, 36);
                this.gradientFilledButton_back.Refresh();
                // Cable calibration is offered only from firmware 2.1 upward; for example 2.0
                // hides its button and check box. The check box is still ticked or cleared further
                // down even when hidden.
                if (MainForm.ReadFirmwareVersion() < 2.1f)
                {
                    this.button_kabel_kalibr.Visible = false;
                    this.checkBox_kabelkalibr.Visible = false;
                }
                else
                {
                    this.button_kabel_kalibr.Visible = true;
                    this.checkBox_kabelkalibr.Visible = true;
                }
                // Order matters: the acknowledgement for block 1 is cleared, block 1 is requested,
                // and WaitSteuerDat(1000) waits before the status and calibration data are read
                // from myDaten.
                MainForm.myMessPort.ClrNachrOK(1);
                MainForm.myMessPort.ReadDaten(false, 1, Daten.NACH_KEINE);
                MainForm.myTime.WaitSteuerDat(1000);
                // Status bit 64 sets the zero-calibration check box.
                this.checkBox_nullkalibr.Checked = MainForm.myDaten.CheckSysStatus(64);
                KalibrDat kalibr_dat = MainForm.myDaten.GetKalibrDat();
                // Probe calibration counts as done only when status bit 128 is set and both probe
                // reference values are below 10. For example, bit 128 set with ref_r_sonde = 12
                // leaves the box unticked.
                if (MainForm.myDaten.CheckSysStatus(128) && kalibr_dat.ref_r_sonde < 10 && kalibr_dat.ref_r_sonde_10 < 10)
                {
                    this.checkBox_sondenkalibr.Checked = true;
                }
                else
                {
                    this.checkBox_sondenkalibr.Checked = false;
                }
                // Bit 0 of kalibr_flag1 sets the cable-calibration check box.
                if ((kalibr_dat.kalibr_flag1 & 0x01) == 0x01)
                {
                    this.checkBox_kabelkalibr.Checked = true;
                }
                else
                {
                    this.checkBox_kabelkalibr.Checked = false;
                }
                this.panel_setup_auswahl.Visible = false;
                this.panel_kalibr.Visible = true;
            }
        }
        
        /// <summary>
        /// Shows the system data panel filled with the device's GwDat values. Nothing happens
        /// unless NetzBetriebOn(true) returns true.
        /// </summary>
        private void button_sys_dat_Click(object sender, EventArgs e)
        {
            if (MainForm.NetzBetriebOn(true))
            {
                this.Text = Program.Texte.GetString("setup_frm_system_str_daten");
                this.SetButtonBackEingabeSaveInfo();
                this.panel_system_setup1.Visible = false;
                this.panel_sys_daten.Visible = true;
                // Block 16 is requested, and the fixed 100 ms pause is the only wait between that
                // request and reading GetGwDat.
                MainForm.myMessPort.ReadDaten(false, 16, Daten.NACH_KEINE);
                Thread.Sleep(100);
                GwDat gw_dat = MainForm.myDaten.GetGwDat();
                // The values are written through SetTabSetupValue with index 9.
                this.SetTabSetupValue(9, gw_dat);
                // The GotFocus handler is called directly so that the test-time box starts in the
                // same state as when the user focuses it.
                this.textBox_GotFocus(this.textBox_gw_test_zeit, EventArgs.Empty);
            }
        }

        /// <summary>
        /// Shows the first system-settings page and stores its name in save_panel_name. No device
        /// check is made here.
        /// </summary>
        private void button_sys_einst_Click(object sender, EventArgs e)
        {
            this.Text = Program.Texte.GetString("setup_frm_system1_str");
            this.panel_setup_auswahl.Visible = false;
            this.save_panel_name = this.panel_system_setup1.Name;
            this.panel_system_setup1.Visible = true;
        }


	
        /// <summary>
        /// Opens the shared serial-port panel for the scanner. index_com_einst = 0 records which
        /// port the panel edits; RFID uses 1, PC 2 and printer 3. The Bluetooth fields are hidden
        /// for this port.
        /// </summary>
        private void button_scaner_einst_Click(object sender, EventArgs e)
        {

            this.Text = Program.Texte.GetString("setup_frm_scaner_str_daten");
            this.panel_bluetooth.Visible = false;
            this.index_com_einst = 0;
            // Each combo box is changed only if the IniConfig value, turned into a string, is one
            // of its items. Otherwise the box keeps the selection shown for the port opened
            // before. For example, a stored baud rate missing from the list leaves the previous
            // baud rate showing.
            if (this.comboBox_baudrate.Items.Contains(Convert.ToString(IniConfig.BaudrateScanerPort)))
            {
                this.comboBox_baudrate.SelectedIndex = this.comboBox_baudrate.Items.IndexOf(Convert.ToString(IniConfig.BaudrateScanerPort));
            }
            if (this.comboBox_parity.Items.Contains(Convert.ToString(IniConfig.ParityScanerPort)))
            {
                this.comboBox_parity.SelectedIndex = this.comboBox_parity.Items.IndexOf(Convert.ToString(IniConfig.ParityScanerPort));
            }
            if (this.comboBox_daten_bit.Items.Contains(Convert.ToString(IniConfig.DatenBitsScanerPort)))
            {
                this.comboBox_daten_bit.SelectedIndex = this.comboBox_daten_bit.Items.IndexOf(Convert.ToString(IniConfig.DatenBitsScanerPort));
            }
            if (this.comboBox_stop_bit.Items.Contains(Convert.ToString(IniConfig.StopBitsScanerPort)))
            {
                this.comboBox_stop_bit.SelectedIndex = this.comboBox_stop_bit.Items.IndexOf(Convert.ToString(IniConfig.StopBitsScanerPort));
            }

            // Scanner, RFID and PC use SetButtonBackSaveInfo. The printer uses
            // SetButtonBackEingabeSaveInfo because its panel has text entry fields.
            this.SetButtonBackSaveInfo();
            this.panel_system_setup1.Visible = false;
            this.panel_rs232.Visible = true;
            this.panel_rs232.Refresh();

        }
        /// <summary>
        /// Same as the scanner handler, but for the RFID port: index_com_einst = 1 and the RFID
        /// values from IniConfig.
        /// </summary>
        private void button_rfid_einst_Click(object sender, EventArgs e)
        {
            this.Text = Program.Texte.GetString("setup_frm_rfid_str_daten");
            this.panel_bluetooth.Visible = false;
            this.index_com_einst = 1;
            if (this.comboBox_baudrate.Items.Contains(Convert.ToString(IniConfig.BaudrateRFIDPort)))
            {
                this.comboBox_baudrate.SelectedIndex = this.comboBox_baudrate.Items.IndexOf(Convert.ToString(IniConfig.BaudrateRFIDPort));
            }
            if (this.comboBox_parity.Items.Contains(Convert.ToString(IniConfig.ParityRFIDPort)))
            {
                this.comboBox_parity.SelectedIndex = this.comboBox_parity.Items.IndexOf(Convert.ToString(IniConfig.ParityRFIDPort));
            }
            if (this.comboBox_daten_bit.Items.Contains(Convert.ToString(IniConfig.DatenBitsRFIDPort)))
            {
                this.comboBox_daten_bit.SelectedIndex = this.comboBox_daten_bit.Items.IndexOf(Convert.ToString(IniConfig.DatenBitsRFIDPort));
            }
            if (this.comboBox_stop_bit.Items.Contains(Convert.ToString(IniConfig.StopBitsRFIDPort)))
            {
                this.comboBox_stop_bit.SelectedIndex = this.comboBox_stop_bit.Items.IndexOf(Convert.ToString(IniConfig.StopBitsRFIDPort));
            }

            this.SetButtonBackSaveInfo();
            this.panel_system_setup1.Visible = false;
            this.panel_rs232.Visible = true;
            this.panel_rs232.Refresh();
        }

        /// <summary>
        /// Same as the scanner handler, but for the PC port: index_com_einst = 2 and the PC values
        /// from IniConfig.
        /// </summary>
        private void button_pc_einst_Click(object sender, EventArgs e)
        {
            this.Text = Program.Texte.GetString("setup_frm_pc_str_daten");
            this.panel_bluetooth.Visible = false;
            this.index_com_einst = 2;
            if (this.comboBox_baudrate.Items.Contains(Convert.ToString(IniConfig.BaudratePcPort)))
            {
                this.comboBox_baudrate.SelectedIndex = this.comboBox_baudrate.Items.IndexOf(Convert.ToString(IniConfig.BaudratePcPort));
            }
            if (this.comboBox_parity.Items.Contains(Convert.ToString(IniConfig.ParityPcPort)))
            {
                this.comboBox_parity.SelectedIndex = this.comboBox_parity.Items.IndexOf(Convert.ToString(IniConfig.ParityPcPort));
            }
            if (this.comboBox_daten_bit.Items.Contains(Convert.ToString(IniConfig.DatenBitsPcPort)))
            {
                this.comboBox_daten_bit.SelectedIndex = this.comboBox_daten_bit.Items.IndexOf(Convert.ToString(IniConfig.DatenBitsPcPort));
            }
            if (this.comboBox_stop_bit.Items.Contains(Convert.ToString(IniConfig.StopBitsPcPort)))
            {
                this.comboBox_stop_bit.SelectedIndex = this.comboBox_stop_bit.Items.IndexOf(Convert.ToString(IniConfig.StopBitsPcPort));
            }
            this.SetButtonBackSaveInfo();
            this.panel_system_setup1.Visible = false;
            this.panel_rs232.Visible = true;
            this.panel_rs232.Refresh();
        }

        /// <summary>
        /// Opens the serial-port panel for the printer with index_com_einst = 3. This is the only
        /// port for which the Bluetooth panel is shown, with device name, address and PIN from
        /// IniConfig.
        /// </summary>
        private void button_drucker_einst_Click(object sender, EventArgs e)
        {
            this.Text = Program.Texte.GetString("setup_frm_drucker_str_daten");
            this.panel_bluetooth.Visible = true;
            this.index_com_einst = 3;
            if (this.comboBox_baudrate.Items.Contains(Convert.ToString(IniConfig.BaudrateDruckerPort)))
            {
                this.comboBox_baudrate.SelectedIndex = this.comboBox_baudrate.Items.IndexOf(Convert.ToString(IniConfig.BaudrateDruckerPort));
            }
            if (this.comboBox_parity.Items.Contains(Convert.ToString(IniConfig.ParityDruckerPort)))
            {
                this.comboBox_parity.SelectedIndex = this.comboBox_parity.Items.IndexOf(Convert.ToString(IniConfig.ParityDruckerPort));
            }
            if (this.comboBox_daten_bit.Items.Contains(Convert.ToString(IniConfig.DatenBitsDruckerPort)))
            {
                this.comboBox_daten_bit.SelectedIndex = this.comboBox_daten_bit.Items.IndexOf(Convert.ToString(IniConfig.DatenBitsDruckerPort));
            }
            if (this.comboBox_stop_bit.Items.Contains(Convert.ToString(IniConfig.StopBitsDruckerPort)))
            {
                this.comboBox_stop_bit.SelectedIndex = this.comboBox_stop_bit.Items.IndexOf(Convert.ToString(IniConfig.StopBitsDruckerPort));
            }
            // The device-name list is rebuilt to hold only the stored name, so index 0 is always
            // that name.
            this.comboBox_device_name.Items.Clear();
            this.comboBox_device_name.Items.Add(IniConfig.BTDeviceNameDruckerPort);
            // The handler is detached while index 0 is selected in code, so
            // comboBox_device_name_SelectedIndexChanged does not run for this selection. It is
            // attached again right after for selections the user makes.
            this.comboBox_device_name.SelectedIndexChanged -= new EventHandler(comboBox_device_name_SelectedIndexChanged);
            this.comboBox_device_name.SelectedIndex = 0;
            this.comboBox_device_name.SelectedIndexChanged += new EventHandler(comboBox_device_name_SelectedIndexChanged);
            this.textBox_bt_adr.Text = IniConfig.BTDeviceAdresseDruckerPort;
            this.textBox_pin_code.Text = IniConfig.BTDevicePinCodeDruckerPort;
            this.SetButtonBackEingabeSaveInfo();
            this.panel_system_setup1.Visible = false;
            this.panel_rs232.Visible = true;
            this.panel_rs232.Refresh();
            this.textBox_bt_adr.Focus();
        }


        /// <summary>
        /// Steps the customer cursor back by one and shows that customer. It acts only while
        /// panel_kunde is visible and the cursor is above 0; at 0 nothing changes.
        /// </summary>
        private void button_left_Click(object sender, EventArgs e)
        {
            if (this.panel_kunde.Visible)
            {
                if (MainForm.myMitezaDB.DBCountKundenRow > 0) 
                {
                    MainForm.myMitezaDB.DBCountKundenRow--;
                    // The row at the new index is fetched with comboBox_kunde's text as the name
                    // filter. The full customer record is then looked up by name, street and
                    // postcode into setup_kundenDat.
                    DataRow row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, this.comboBox_kunde.Text);
                    // A result above 0 means a record was found and its fields fill the text
                    // boxes. Otherwise all customer boxes are cleared, so no data from the
                    // previous customer stays on screen.
                    if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref this.setup_kundenDat, Convert.ToString(row["Kunden_Name"]), 
                        Convert.ToString(row["Kunden_Strasse"]), Convert.ToString(row["Kunden_PLZ"])) > 0)
                    {
                        this.textBox_kunde_name.Text = this.setup_kundenDat.name;
                        this.textBox_kunde_adresse.Text = this.setup_kundenDat.strasse;
                        this.textBox_kunde_plz.Text = this.setup_kundenDat.plz;
                        this.textBox_kunde_wohnort.Text = this.setup_kundenDat.wohnort;
                        this.textBox_kunde_rufnummer.Text = this.setup_kundenDat.ruf_nummer;
                        this.textBox_kunden_fax.Text = this.setup_kundenDat.kunden_fax;
                        this.textBox_kunden_email.Text = this.setup_kundenDat.kunden_email;
                        this.textBox_anspr_partner.Text = this.setup_kundenDat.anspr_partner;
                        this.textBox_abteilung.Text = this.setup_kundenDat.abteilung;
                        this.textBox_anspr_rufnummer.Text = this.setup_kundenDat.anspr_rufnummer;
                        this.textBox_anspr_email.Text = this.setup_kundenDat.anspr_email;
                        this.textBox_kunde_bemerkung.Text = this.setup_kundenDat.bemerkung;
                    }
                    else
                    {
                        this.textBox_kunde_name.Text = "";
                        this.textBox_kunde_adresse.Text = "";
                        this.textBox_kunde_plz.Text = "";
                        this.textBox_kunde_wohnort.Text = "";
                        this.textBox_kunde_rufnummer.Text = "";
                        this.textBox_kunden_fax.Text = "";
                        this.textBox_kunden_email.Text = "";
                        this.textBox_anspr_partner.Text = "";
                        this.textBox_abteilung.Text = "";
                        this.textBox_anspr_rufnummer.Text = "";
                        this.textBox_anspr_email.Text = "";
                        this.textBox_kunde_bemerkung.Text = "";
                    }
                }                                  
            }            
        }

        /// <summary>
        /// Steps the customer cursor forward, the mirror of button_left_Click. The upper limit is
        /// DBMaxKundenAnz - 1: with 5 customers the cursor stops at 4.
        /// </summary>
        private void button_rihgt_Click(object sender, EventArgs e)
        {
            if (this.panel_kunde.Visible)
            {
                if (MainForm.myMitezaDB.DBCountKundenRow < (MainForm.myMitezaDB.DBMaxKundenAnz - 1))
                {
                    MainForm.myMitezaDB.DBCountKundenRow++;
                    DataRow row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, this.comboBox_kunde.Text);

                    if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref this.setup_kundenDat, Convert.ToString(row["Kunden_Name"]),
                        Convert.ToString(row["Kunden_Strasse"]), Convert.ToString(row["Kunden_PLZ"])) > 0)
                    {
                        this.textBox_kunde_name.Text = this.setup_kundenDat.name;
                        this.textBox_kunde_adresse.Text = this.setup_kundenDat.strasse;
                        this.textBox_kunde_plz.Text = this.setup_kundenDat.plz;
                        this.textBox_kunde_wohnort.Text = this.setup_kundenDat.wohnort;
                        this.textBox_kunde_rufnummer.Text = this.setup_kundenDat.ruf_nummer;
                        this.textBox_kunden_fax.Text = this.setup_kundenDat.kunden_fax;
                        this.textBox_kunden_email.Text = this.setup_kundenDat.kunden_email;
                        this.textBox_anspr_partner.Text = this.setup_kundenDat.anspr_partner;
                        this.textBox_abteilung.Text = this.setup_kundenDat.abteilung;
                        this.textBox_anspr_rufnummer.Text = this.setup_kundenDat.anspr_rufnummer;
                        this.textBox_anspr_email.Text = this.setup_kundenDat.anspr_email;
                        this.textBox_kunde_bemerkung.Text = this.setup_kundenDat.bemerkung;
                    }
                    else
                    {
                        this.textBox_kunde_name.Text = "";
                        this.textBox_kunde_adresse.Text = "";
                        this.textBox_kunde_plz.Text = "";
                        this.textBox_kunde_wohnort.Text = "";
                        this.textBox_kunde_rufnummer.Text = "";
                        this.textBox_kunden_fax.Text = "";
                        this.textBox_kunden_email.Text = "";
                        this.textBox_anspr_partner.Text = "";
                        this.textBox_abteilung.Text = "";
                        this.textBox_anspr_rufnummer.Text = "";
                        this.textBox_anspr_email.Text = "";
                        this.textBox_kunde_bemerkung.Text = "";
                    }
                }   
            }
        }

        /// <summary>
        /// Confirms the customer shown and opens the customer selection panel for it. This acts
        /// only while panel_kunde is visible.
        /// </summary>
        private void button_ok_Click(object sender, EventArgs e)
        {
            if (this.panel_kunde.Visible)
            {
                MainForm.WaitCursorOn();
                this.textBox_anz_pruefl.Text = "0";
                // The ident-number list is cleared before DBSetComboBoxAbteilung runs with the
                // current customer row. Whatever it contains afterwards gives the count of test
                // items.
                this.comboBox_ident_nr.Items.Clear();                
                DataRow df_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, this.comboBox_kunde.Text);
                MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref this.comboBox_abteilung,this.comboBox_datenbank.Text,
                        IniConfig.DatenbankAbteilung, df_row, 0, true, false);                
                // When the combo box shows the text msg_str_no_data, the count stays 0 instead of
                // counting the one placeholder entry.
                if (this.comboBox_ident_nr.Text == Program.Texte.GetString("msg_str_no_data"))
                {
                    this.textBox_anz_pruefl.Text = "0";
                }
                else
                {
                    this.textBox_anz_pruefl.Text = this.comboBox_ident_nr.Items.Count.ToString();
                }
                // setup_kundenDat is copied into save_kundenDat before OpenKundenAuswahlPanal is
                // called with it.
                this.save_kundenDat = this.setup_kundenDat;
                this.OpenKundenAuswahlPanal(this.setup_kundenDat,true);
                MainForm.WaitCursorClr();
            }
        }

        /// <summary>
        /// Runs the controller programming dialog when NetzBetriebOn(true) returns true. Only an OK
        /// result re-reads the base data with ReadGrunddaten(false, true), after pending window
        /// messages are processed. The dialog is disposed after either result.
        /// </summary>
        private void button_boot_load_contr_Click(object sender, EventArgs e)
        {
            if (MainForm.NetzBetriebOn(true))
            {
                ControllerProgForm prog_form = new ControllerProgForm();
                prog_form.ShowDialog();
                if (prog_form.DialogResult == DialogResult.OK)
                {
                    Application.DoEvents();
                    MainForm.ReadGrunddaten(false, true);
                }
                prog_form.Dispose();
            }
        }


        /// <summary>
        /// Changes the system password with one PasswordForm shown twice. The first showing must
        /// end with OK. The form is then cleared and switched to check mode by PasswortCheck before
        /// the second showing. SystemPasswort is replaced only if both showings end with OK;
        /// cancelling either one leaves it as it was.
        /// </summary>
        private void button_passwort_Click(object sender, EventArgs e)
        {
            PasswordForm pass_form = new PasswordForm(false);
            pass_form.ShowDialog();
            if (pass_form.DialogResult == DialogResult.OK)
            {
                pass_form.Passwort1 = "";
                pass_form.PasswortCheck = true;
                pass_form.ShowDialog();
                if (pass_form.DialogResult == DialogResult.OK)
                {
                    IniConfig.SystemPasswort = pass_form.Passwort1;
                }
            }
            pass_form.Dispose();
        }

        /// <summary>
        /// Opens the expert settings page. When passwort_status is 2 the password dialog is
        /// skipped, and the condition below admits status 2 even though the dialog's result was
        /// never set.
        /// </summary>
        private void button_experten_Click(object sender, EventArgs e)
        {
            PasswordForm pass_form = new PasswordForm(false);
            if (MainForm.passwort_status != 2)
            {
                pass_form.ShowDialog();
            }

            if (pass_form.DialogResult == DialogResult.OK || MainForm.passwort_status == 2)
            {
                this.panel_setup_auswahl.Visible = false;
                this.Text = Program.Texte.GetString("setup_frm_system2_str");
                this.save_panel_name = this.panel_system_setup2.Name;
                this.panel_system_setup2.Visible = true;
                // Only passwort_status 2 shows and enables the full-scale calibration and
                // manufacturer data buttons. Every other status hides and disables them, so the
                // state from an earlier visit is always reset.
                if (MainForm.passwort_status == 2)
                {
                    this.button_full_scall_kalibr.Enabled = true;
                    this.button_full_scall_kalibr.Visible = true;
                    this.button_hersteller_dat.Enabled = true;
                    this.button_hersteller_dat.Visible = true;
                }
                else
                {
                    this.button_full_scall_kalibr.Enabled = false;
                    this.button_full_scall_kalibr.Visible = false;
                    this.button_hersteller_dat.Enabled = false;
                    this.button_hersteller_dat.Visible = false;
                }
            }
            pass_form.Dispose();
        }

        private void button_date_time_Click(object sender, EventArgs e)
        {
            DatumZeitForm datum_zeit_form = new DatumZeitForm();
            datum_zeit_form.ShowDialog();
            datum_zeit_form.Dispose();
        }

        /// <summary>
        /// Moves from the device panel to page 8 of tabSetup, the additional-test data. It acts
        /// only while panel_ger is visible.
        /// </summary>
        private void gradientFilledButton_zusatz_pruefung_Click(object sender, EventArgs e)
        {
            if (this.panel_ger.Visible)
            {
                // The current GwDat and ZusatzDat are kept in MainForm.save_gwdat and
                // save_zusatzdat before SetZusatzDat loads eingabe_zusatzdat into the live data.
                MainForm.save_gwdat = MainForm.myDaten.GetGwDat();
                MainForm.save_zusatzdat = MainForm.myDaten.GetZusatzDat();
                MainForm.myDaten.SetZusatzDat(MainForm.eingabe_zusatzdat);
                this.save_panel_name = this.panel_ger.Name;
                this.panel_ger.Visible = false;
                this.tabSetup.Visible = true;
                this.tabSetup.SelectedIndex = 8;
            }
        }

        /// <summary>
        /// Shows a stored test result for the chosen customer, ident number and test date in the
        /// measurement display. The live data is put back afterwards.
        /// </summary>
        private void comboBox_pruef_datum_SelectedIndexChanged(object sender, EventArgs e)
        {
            Veltevex700Dat save_dat;
            save_dat = new Veltevex700Dat();
            DataRow df_row = null;
            MainForm.WaitCursorOn();
            // akt_dat holds what GetVeltevex700Dat returned before anything was loaded. The
            // finally block passes it back to SetVeltevex700Dat however the display ends, even
            // after an exception.
            Veltevex700Dat akt_dat = MainForm.myDaten.GetVeltevex700Dat();            
            save_dat = MainForm.myDaten.GetVeltevex700Dat();
            try
            {
                // A return value of 0 from CheckStorageCard allows loading from the database.
                if ((MainForm.CheckStorageCard(false, false)) == 0)
                {
                    df_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, this.comboBox_kunde.Text);
                    // The device data and the results are both read into save_dat. Only if both
                    // reads succeed is save_dat made the live data; otherwise the display gets
                    // whatever save_dat then holds.
                    if (MainForm.myMitezaDB.DBGetBenn700Geraete(ref save_dat.GeraeteDat, this.comboBox_ident_nr.Text,
                        Convert.ToInt32(df_row["Kunden_Index"])) &&
                        MainForm.myMitezaDB.DBGetVeltevex700Ergebnisse(ref save_dat,
                        this.comboBox_ident_nr.Text, this.comboBox_kunde.Text,
                        Convert.ToDateTime(this.comboBox_pruef_datum.Text)))
                    {
                        MainForm.myDaten.SetVeltevex700Dat(save_dat);
                    }
                }
                else
                {
                    // Without a usable storage card, the display shows the live data unchanged.
                    save_dat = MainForm.myDaten.GetVeltevex700Dat();
                }
                MainForm.WaitCursorOn();
                // The display form is created on first use and then kept in MainForm for later
                // calls.
                if (MainForm.MessWertAnzeigeFrm == null)
                {
                    MainForm.MessWertAnzeigeFrm = new MessWertAnzeige();
                }

                // The display reads its settings from static fields, so they must be set before
                // ShowDialog. pr_ablauf_ok goes into mypr_ablauf_not_ok, and no_save is set to
                // true for this view.
                MessWertAnzeige.mypr_ablauf = save_dat.Ergebnisse.pr_ablauf;
                MessWertAnzeige.mypr_ablauf_test = save_dat.Ergebnisse.pr_ablauf_gestestet;
                MessWertAnzeige.mypr_ablauf_not_ok = save_dat.Ergebnisse.pr_ablauf_ok;
                MessWertAnzeige.mysel_identnr = false;
                MessWertAnzeige.no_save = true;
                MessWertAnzeige.form_in_aktion = false;
                MainForm.MessWertAnzeigeFrm.ShowDialog();
            }
            catch (Exception)
            {
            }
            finally
            {
                MainForm.myDaten.SetVeltevex700Dat(akt_dat);
                MainForm.WaitCursorClr();
            }
 
        }
        
 
   
   	}
}
