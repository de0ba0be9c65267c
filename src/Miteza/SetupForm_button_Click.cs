/*
 * Runs the setup screen's buttons: cable calibration, limit-value (Grenzwerte) reads and defaults,
 * system reset, language and country selection, test-sequence (Prüfablauf) creation, editing,
 * copying and deletion, inspector data and database management. Most handlers talk to the
 * measuring device through MainForm.myMessPort, keep what is read in the shared MainForm.myDaten
 * store, and then switch which panel of the form is visible. The test-sequence path runs in a
 * fixed order. button_pr_ablauf_Click resets selekt_maske_pr_ablauf, a 701 or 751 handler sets the
 * standard bit, an sk handler ORs in a class bit and fills a sequence combo box, and the new, edit
 * or copy handler then opens the editing panel. Database management fills the customer, department
 * and ID combo boxes through ReadDatenbank, which detaches their change handlers while it fills
 * them.
 */
#region Using directives

using System;
using Microsoft.WindowsCE.Forms;
using System.Windows.Forms;
using System.Data;
using System.Threading;
using System.IO;
using System.Text;

#endregion

namespace Miteza
{
public partial class SetupForm : Form
{
    // Kalibrierung Messkabel
    private void button_kabel_kalibr_Click(object sender, EventArgs e)
    {
        // All three calibration buttons are disabled before the question and re-enabled at the end
        // after either answer, so they cannot be clicked while the loop below pumps events with
        // DoEvents.
        this.button_null_kalibr.Enabled = false;
        this.button_sonden_kalibr.Enabled = false;
        this.button_kabel_kalibr.Enabled = false;

        // The question defaults to the second button (No), so pressing Enter cancels. On No the
        // method only re-enables the buttons and clears the wait cursor.
        DialogResult r = MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_77"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);
        if (r == DialogResult.Yes)
        {
            MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_78"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1);
            // The bar runs from 1 to 60 and is stepped once per poll; reaching 60 is one of the
            // ways the loop below ends.
            this.progressBar_kalibr.Minimum = 1;
            this.progressBar_kalibr.Maximum = 60;
            this.progressBar_kalibr.Value = 1;
            this.label_fortschrittanzeige.Text = Program.Texte.GetString("msg_str_79");
            this.progressBar_kalibr.Visible = true;
            this.label_fortschrittanzeige.Visible = true;
            // Bit 0x10 is cleared before the command is sent because the loop below waits for that
            // same bit; if it were still set from an earlier run, the wait would end at once.
            MainForm.myDaten.ClrErrStatus(0x10);
            MainForm.myMessPort.SendComand(0x3E);
            // The watchdog stays stopped for the whole poll loop and is restarted right after it.
            // The check box is cleared first, so it ends up checked only if the result read
            // afterwards confirms the calibration.
            MainForm.StopWatchDog();
            this.checkBox_kabelkalibr.Checked = false;

            bool timeoutOccured = false;
            // DateTime ticks are 100 ns each, so adding 300000000 ticks puts the deadline 30
            // seconds from now.
            long stopZeit = DateTime.Now.Ticks + 300000000;
            // The loop ends when bit 0x10 is reported, when the bar has filled, or when the
            // deadline passes. Starting at 1, the bar needs 59 steps of at least 250 ms each,
            // roughly 15 s or more, so the 30-second deadline only ends the loop when the reads
            // themselves are slow.
            while (!MainForm.myDaten.CheckErrStatus(0x10) && !timeoutOccured)
            {              
                // DoEvents keeps the form painting and the progress bar moving while this handler
                // blocks the UI thread; each pass then does one ReadDaten call with
                // Daten.NACH_KEINE before the status bit is tested again.
                Application.DoEvents();
                MainForm.myMessPort.ReadDaten(false, 1, Daten.NACH_KEINE);
                Thread.Sleep(250);
                if (this.progressBar_kalibr.Value < this.progressBar_kalibr.Maximum)
                {
                    this.progressBar_kalibr.Value += 1;
                }
                else
                {
                    // Once the bar is full, the flag ends the loop at its next check, after the
                    // deadline test below has run once more.
                    timeoutOccured = true;
                }
                if (stopZeit < DateTime.Now.Ticks)
                {
                    //  Abbruch nach 30 Sekunden falls kein Error kommt.
                    break;
                }
            }

            // The watchdog is restarted before the calibration data is read, whichever of the
            // three exit conditions ended the loop.
            MainForm.StartWatchDog();
            // Reads with count 47 and Daten.NACH_11_KALIB, then takes the calibration record from
            // the shared data store.
            MainForm.myMessPort.ReadDaten(false, 47, Daten.NACH_11_KALIB);
            KalibrDat KDaten = MainForm.myDaten.GetKalibrDat();

            // Bit 0 of kalibr_flag1 is the only test of the result: set means the box is ticked,
            // clear means it stays unticked and a message is shown. For example, 0x03 counts as
            // success and 0x02 as failure.
            if ((KDaten.kalibr_flag1 & 0x01) == 0x01)
            {
                this.checkBox_kabelkalibr.Checked = true;
            }
            else
            {
                this.checkBox_kabelkalibr.Checked = false;
                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_80"), Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1);
            }
            // The progress display is hidden only on the confirmed path, since only that path made
            // it visible.
            this.progressBar_kalibr.Visible = false;
            this.label_fortschrittanzeige.Visible = false;
        }

        // Reached after both Yes and No, so the buttons come back after either answer.
        // WaitCursorClr runs here as well.
        this.button_null_kalibr.Enabled = true;
        this.button_sonden_kalibr.Enabled = true;
        this.button_kabel_kalibr.Enabled = true;
        MainForm.WaitCursorClr();
    }

    // Default Grenzwerte Taste
    private void button_default_Click(object sender, EventArgs e)
    {
        // NetzBetriebOn(true) gates the action; when it returns false the handler does nothing
        // more.
        if (MainForm.NetzBetriebOn(true) == false)
        {
            return;
        }
        // Defaults to No, so an accidental Enter keeps the current limits.
        DialogResult r = MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_8"), Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2);
        if (r == DialogResult.Yes)
        {
            // Limit values are read from the device first; if that read fails, the handler returns
            // before any default is applied or sent.
            if (MainForm.myMessPort.ReadDaten(false, 31, Daten.NACH_15_GW) == false)
            {
                return;
            }
            // The default limit set becomes the current one. The system limits are then fetched,
            // given gw_test_zeit 5, gw_sabsch_zeit 30 and gw_r_stecker_konst 5.0, and stored back.
            MainForm.myDaten.SetGwDat(MainForm.myDaten.CopyDefaultGwDat());
            SysGwDat gwdat = MainForm.myDaten.GetSysGwDat();
            gwdat.gw_test_zeit = 5;
            gwdat.gw_sabsch_zeit = 30;
            gwdat.gw_r_stecker_konst = 5.0f;
            // SystemEinstellung becomes 351 and the radio buttons are refreshed from it before the
            // changed system limits are stored; the system reset handler writes the same 351.
            IniConfig.SystemEinstellung = 351;
            SetRadioButtonSysEinstellung(IniConfig.SystemEinstellung);
            MainForm.myDaten.SetSysGwDat(gwdat);
            // SendGwDat(15) sends to the device last, after both the limit set and the system
            // limits have been stored locally.
            MainForm.myMessPort.SendGwDat(15);
        }
    }

    //  Kalibrierung
    private void button_full_scall_kalibr_Click(object sender, EventArgs e)
    {
        if (MainForm.NetzBetriebOn(true))
        {
            // The test loop is stopped while the modal calibration form is open and restarted when
            // it closes.
            MainForm.StopPruefSchleife();
            // The calibration form is created once and kept in MainForm.KalibrFrm, so later clicks
            // show the same instance again.
            if (MainForm.KalibrFrm == null)
            {
                MainForm.KalibrFrm = new KalibrierForm();
            }
            MainForm.KalibrFrm.ShowDialog();
            MainForm.StartPruefSchleife();
        }
    }

    //  Parametereinstellung  des Hersteller
    private void button_hersteller_dat_Click(object sender, EventArgs e)
    {
        // Swaps the system setup panel for the manufacturer data panel, whose radio buttons are
        // loaded from IniST750.IniST750Einstellungen cast to uint.
        this.Text = Program.Texte.GetString("setup_frm_hersteller_dat_str");
        SetButtonBackEingabeSaveInfo();
        this.panel_system_setup2.Visible = false;
        this.panel_hersteller_dat.Visible = true;
        SetRadioButtonHerstellerEinstellung((uint)IniST750.IniST750Einstellungen);
        this.Refresh();
    }

    // System Reset Taste / Werks Reset
    private void button_sys_reset_Click(object sender, EventArgs e)
    {
        // Needs NetzBetriebOn(true); when it returns false nothing is reset.
        if (MainForm.NetzBetriebOn(true) == false)
        {
            return;
        }
        DialogResult r = MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_48"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);
        if (r == DialogResult.Yes)
        {
            // The wait cursor stays on through the 5-second pause and the device reads, and is
            // cleared only on the confirmed path.
            MainForm.WaitCursorOn();
            // The device steps run only if command 126 is sent successfully; the stored settings
            // below are reset either way.
            if (MainForm.myMessPort.SendComand(126))
            {
                // Waits 5 seconds after the command before the limit values are read again.
                Thread.Sleep(5000);
                // Only a successful limit read replaces the current limit set with the defaults; a
                // failed read leaves it as it was.
                if (MainForm.myMessPort.ReadDaten(false, 31, Daten.NACH_15_GW))
                {
                    MainForm.myDaten.SetGwDat(MainForm.myDaten.CopyDefaultGwDat());
                }
                MainForm.myMessPort.ReadDaten(false, 1, Daten.NACH_KEINE);
            }
            // The stored password, language, test interval, show-all flag, next test date and
            // system setting are overwritten with fixed values, and the next test date becomes the
            // current moment.
            IniConfig.SystemPasswort = "Telveren";
            IniConfig.SystemSprache = "deutsch";
            IniConfig.SystemTestintervall = 0;
            IniConfig.SystemAlleAnzeigen = true;
            IniConfig.SystemDateNextTest = DateTime.Now;
            IniConfig.SystemEinstellung = 351;
            MainForm.WaitCursorClr();
        }
    }

    //  Einstellung Sprache 
    private void button_sprache_Click(object sender, EventArgs e)
    {
        // Opens the shared LanguageRegionForm with the name of the panel it is called from, and
        // disposes it as soon as the modal dialog closes.
        LanguageRegionForm lfrm = new LanguageRegionForm(panel_system_setup1.Name);
        lfrm.ShowDialog();
        lfrm.Dispose();
    }

    // Einstellung Landeskennung
    private void button_Landeskennung_Click(object sender, EventArgs e)
    {
        // Same form as the language button, but opened with the manufacturer panel's name.
        LanguageRegionForm lfrm = new LanguageRegionForm(panel_hersteller_dat.Name);
        lfrm.ShowDialog();
        lfrm.Dispose();
    }

    // Grenzwerte Taste
    private void button_gr_werte_Click(object sender, EventArgs e)
    {
        // Needs NetzBetriebOn(true); otherwise the limit tabs are not opened.
        if (MainForm.NetzBetriebOn(true) == false)
        {
            return;
        }
        this.Text = Program.Texte.GetString("setup_frm_grenzwerte_str");
        SetButtonBackEingabeSaveInfo();
        // The tabs are filled from the current limit set before they are shown.
        SetGrenzWerte(MainForm.myDaten.GetGwDat());

        // A setup_parameter of 6 opens tab 8 directly and skips the test-ID lookup below.
        // Otherwise tab 0 is preselected when coming from the selection panel.
        if (this.panel_setup_auswahl.Visible && MainForm.setup_parameter != 6)
        {
            this.tabSetup.SelectedIndex = 0;
        }
        else if (MainForm.setup_parameter == 6)
        {
            this.tabSetup.SelectedIndex = 8;
        }
        this.panel_setup_auswahl.Visible = false;
        this.tabSetup.Visible = true;
        if (MainForm.setup_parameter != 6)
        {
            // The current test ID, turned into a string, picks the tab. For example, "IABL"
            // selects tab 3, the same as "IPE".
            test_kenn = MainForm.myDaten.ByteArrayToString(MainForm.myDaten.GetTestKenner());
            if (test_kenn != null)
            {
                switch (test_kenn)
                {
                    // "Durchg" and "LNPE" keep whichever tab was already selected.
                    case "Durchg":
                    case "LNPE":
                        break;
                    case "RSL":
                        this.tabSetup.SelectedIndex = 0;
                        return;
                    case "RIso":
                        this.tabSetup.SelectedIndex = 1;
                        return;
                    case "IEA":
                        this.tabSetup.SelectedIndex = 2;
                        return;
                    case "IPE":
                    case "IABL":
                        this.tabSetup.SelectedIndex = 3;
                        return;
                    case "IBer":
                        this.tabSetup.SelectedIndex = 4;
                        return;
                    case "Funkt":
                        this.tabSetup.SelectedIndex = 5;
                        return;
                    case "PELV":
                        this.tabSetup.SelectedIndex = 6;
                        return;
                    case "Kabel":
                        this.tabSetup.SelectedIndex = 7;
                        return;
                    default:
                        // An unknown ID moves to tab 0 only when no tab is selected (index below
                        // 0); otherwise the current tab stays.
                        if (this.tabSetup.SelectedIndex < 0)
                        {
                            this.tabSetup.SelectedIndex = 0;
                            return;
                        }
                        break;
                }
                return;
            }
            // A null test ID falls back to tab 0.
            this.tabSetup.SelectedIndex = 0;
        }
    }

    // System Grenzwerte Taste
    private void button_sys_gr_werte_Click(object sender, EventArgs e)
    {
        // Needs NetzBetriebOn(true); otherwise nothing changes.
        if (MainForm.NetzBetriebOn(true) == false)
        {
            return;
        }
        // A successful limit read replaces the current set with the defaults and refills the tabs.
        // After a failed read the tabs keep what SetGrenzWerte last wrote.
        if (MainForm.myMessPort.ReadDaten(false, 31, Daten.NACH_15_GW))
        {
            MainForm.myDaten.SetGwDat(MainForm.myDaten.CopyDefaultGwDat());
            SetGrenzWerte(MainForm.myDaten.GetGwDat());
        }
        this.Text = Program.Texte.GetString("setup_frm_grenzwerte_str");
        SetButtonBackEingabeSaveInfo();
        this.panel_system_setup2.Visible = false;
        this.tabSetup.Visible = true;

        // Same ID-to-tab mapping as the limit button, except that an unknown ID always goes to tab
        // 0 here.
        test_kenn = MainForm.myDaten.ByteArrayToString(MainForm.myDaten.GetTestKenner());
        if (test_kenn != null)
        {
            switch (test_kenn)
            {
                case "Durchg":
                case "LNPE":
                    break;
                case "RSL":
                    this.tabSetup.SelectedIndex = 0;
                    return;
                case "RIso":
                    this.tabSetup.SelectedIndex = 1;
                    return;
                case "IEA":
                    this.tabSetup.SelectedIndex = 2;
                    return;
                case "IPE":
                case "IABL":
                    this.tabSetup.SelectedIndex = 3;
                    return;
                case "IBer":
                    this.tabSetup.SelectedIndex = 4;
                    return;
                case "Funkt":
                    this.tabSetup.SelectedIndex = 5;
                    return;
                case "PELV":
                    this.tabSetup.SelectedIndex = 6;
                    return;
                case "Kabel":
                    this.tabSetup.SelectedIndex = 7;
                    return;
                default:
                    this.tabSetup.SelectedIndex = 0;
                    return;
            }
            return;
        }
        // A null test ID selects tab 0.
        this.tabSetup.SelectedIndex = 0;
    }

    // Einstellung Prüfablauf
    private void button_pr_ablauf_Click(object sender, EventArgs e)
    {

        // Starts the test-sequence path. The selection mask is reset to 0 and marked as a new
        // sequence, not a copy, and the standard choice panel is shown.
        this.Text = Program.Texte.GetString("setup_frm_prueablauf_str");
        SetButtonBackInfo();
        selekt_maske_pr_ablauf = 0;
        button_neuer_pr_ablauf = true;
        copy_vorgang = false;
        this.panel_system_setup2.Visible = false;
        this.panel_vde_auswahl.Visible = true;
        this.Refresh();

        // The current limit set is kept in MainForm.save_gwdat before it is replaced by the
        // defaults, so the values in effect before editing are not lost.
        MainForm.save_gwdat = MainForm.myDaten.GetGwDat();
        MainForm.myDaten.SetGwDat(MainForm.myDaten.CopyDefaultGwDat());
    }

    private void button_pr_ablauf_701_Click(object sender, EventArgs e)
    {
        this.label_pr_ablauf.Text = Program.Texte.GetString("setup_frm_label_pr_ablauf") + " VDE 0701-0702";
        // Bit 0x01000000 replaces the whole mask for this standard; the class button pressed next
        // ORs its bit into it. Only this standard shows the third class button.
        selekt_maske_pr_ablauf = 0x01000000;
        this.button_pr_ablauf_sk3.Visible = true;
        this.panel_vde_auswahl.Visible = false;
        this.panel_sk_auswahl.Visible = true;
    }


    private void button_pr_ablauf_751_Click(object sender, EventArgs e)
    {
        this.label_pr_ablauf.Text = Program.Texte.GetString("setup_frm_label_pr_ablauf") + " VDE 0751";
        // Bit 0x02000000 replaces the mask for this standard, and the third class button is
        // hidden, so only the first two class bits can follow.
        selekt_maske_pr_ablauf = 0x02000000;
        this.button_pr_ablauf_sk3.Visible = false;
        this.panel_vde_auswahl.Visible = false;
        this.panel_sk_auswahl.Visible = true;
    }

    private void button_pr_ablauf_sk1_Click(object sender, EventArgs e)
    {
        MainForm.WaitCursorOn();
        // ORs in bit 0x00200000, so after the 0701-0702 choice the mask becomes 0x01200000.
        selekt_maske_pr_ablauf |= 0x00200000;
        this.panel_sk_auswahl.Visible = false;

        // Bit 0x00200000 sets the conductor count shown: if set, the box shows "3"; if clear, "2".
        if ((selekt_maske_pr_ablauf & 0x00200000) == 0x00200000)
        {
            textBox_ger_anz_leiter.Text = "3";
        }
        else
        {
            textBox_ger_anz_leiter.Text = "2";
        }

        // A new sequence fills comboBox_pr_ablauf and passes an empty string. The device path
        // opens the new-device panel and fills comboBox_ger_pr_ablauf with
        // IniConfig.DatenbankPruefablauf. Both calls get the mask widened to ulong.
        if (button_neuer_pr_ablauf)
        {
            this.panel_new_pr_ablauf.Visible = true;
            this.panel_new_pr_ablauf.Refresh();
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref this.comboBox_pr_ablauf, "", 0, (ulong)selekt_maske_pr_ablauf);
        }
        else
        {
            OpenNewGeraetPanal(false, false, false);
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref this.comboBox_ger_pr_ablauf, IniConfig.DatenbankPruefablauf, 0, (ulong)selekt_maske_pr_ablauf);
        }
        MainForm.WaitCursorClr();
    }


    private void button_pr_ablauf_sk2_Click(object sender, EventArgs e)
    {
        MainForm.WaitCursorOn();
        // ORs in bit 0x00400000, so after the 0751 choice the mask is 0x02400000.
        selekt_maske_pr_ablauf |= 0x00400000;
        this.panel_sk_auswahl.Visible = false;
        // After the 0701-0702 choice the mask here is 0x01400000. Bit 0x00200000 is clear, so the
        // box shows "2".
        if ((selekt_maske_pr_ablauf & 0x00200000) == 0x00200000)
        {
            textBox_ger_anz_leiter.Text = "3";
        }
        else
        {
            textBox_ger_anz_leiter.Text = "2";
        }

        if (button_neuer_pr_ablauf)
        {
            this.panel_new_pr_ablauf.Visible = true;
            this.panel_new_pr_ablauf.Refresh();
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref this.comboBox_pr_ablauf, "", 0, (ulong)selekt_maske_pr_ablauf);
        }
        else
        {
            OpenNewGeraetPanal(false, false, false);
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref this.comboBox_ger_pr_ablauf, IniConfig.DatenbankPruefablauf, 0, (ulong)selekt_maske_pr_ablauf);
        }
        MainForm.WaitCursorClr();
    }

    private void button_pr_ablauf_sk3_Click(object sender, EventArgs e)
    {
        MainForm.WaitCursorOn();
        // ORs in bit 0x00800000. This button is visible only after the 0701-0702 choice, which
        // gives 0x01800000.
        selekt_maske_pr_ablauf |= 0x00800000;
        this.panel_sk_auswahl.Visible = false;

        if ((selekt_maske_pr_ablauf & 0x00200000) == 0x00200000)
        {
            textBox_ger_anz_leiter.Text = "3";
        }
        else
        {
            textBox_ger_anz_leiter.Text = "2";
        }

        // Same split as the other class buttons: a new sequence fills comboBox_pr_ablauf,
        // otherwise the new-device panel is used.
        if (button_neuer_pr_ablauf)
        {
            this.panel_new_pr_ablauf.Visible = true;
            this.panel_new_pr_ablauf.Refresh();
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref this.comboBox_pr_ablauf, "", 0, (ulong)selekt_maske_pr_ablauf);
        }
        else
        {
            OpenNewGeraetPanal(false, false, false);
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref this.comboBox_ger_pr_ablauf, IniConfig.DatenbankPruefablauf, 0, (ulong)selekt_maske_pr_ablauf);
        }
        MainForm.WaitCursorClr();
    }

    // Erzeugung eines neuen Prüfablaufes
    private void button_new_pr_ablauf_Click(object sender, EventArgs e)
    {
        // Tries the limit read up to three times and stops at the first success, which replaces
        // the current set with the defaults. After three failures the editor still opens with the
        // set unchanged.
        int counter = 3;
        while (counter-- > 0)
        {
            if (MainForm.myMessPort.ReadDaten(false, 31, Daten.NACH_15_GW))
            {
                MainForm.myDaten.SetGwDat(MainForm.myDaten.CopyDefaultGwDat());
                break;
            }
        }
        this.textBox_pr_ablauf.Text = "";
        // Index 0 is also used by the copy path, while editing takes the stored index from the
        // database. Here the check boxes are preset from the selection mask.
        save_pr_ablauf_index = 0;
        SetCheckBoxPruefAblauf(selekt_maske_pr_ablauf);
        this.Text = Program.Texte.GetString("setup_frm_prueablauf_str");
        SetButtonBackEingabeSaveInfo();
        this.panel_new_pr_ablauf.Visible = false;
        this.panel_pr_ablauf.Visible = true;
        this.textBox_pr_ablauf.Focus();
        this.Refresh();
    }

    // Prüfablauf editieren
    private void button_edit_pr_ablauf_Click(object sender, EventArgs e)
    {

        // Editing takes the name from the combo box, looks up its stored index and loads the check
        // boxes from the stored sequence.
        this.textBox_pr_ablauf.Text = this.comboBox_pr_ablauf.Text;
        save_pr_ablauf_index = (long)MainForm.myMitezaDB.DBGetPruefAblaufIndex(this.textBox_pr_ablauf.Text);
        SetCheckBoxPruefAblauf(MainForm.myMitezaDB.DBGetPruefAblauf(this.textBox_pr_ablauf.Text));
        this.Text = Program.Texte.GetString("setup_frm_prueablauf_str");
        SetButtonBackEingabeSaveInfo();
        this.panel_new_pr_ablauf.Visible = false;
        this.panel_pr_ablauf.Visible = true;
        this.textBox_pr_ablauf.Focus();
        this.Refresh();
    }

    // Prüfablauf kopieren
    private void button_copy_pr_ablauf_Click(object sender, EventArgs e)
    {
        // Copying loads the same stored check boxes as editing, but keeps the index at 0 and sets
        // copy_vorgang.
        copy_vorgang = true;
        this.textBox_pr_ablauf.Text = this.comboBox_pr_ablauf.Text;
        save_pr_ablauf_index = 0;
        SetCheckBoxPruefAblauf(MainForm.myMitezaDB.DBGetPruefAblauf(this.textBox_pr_ablauf.Text));
        this.Text = Program.Texte.GetString("setup_frm_prueablauf_str");
        SetButtonBackEingabeSaveInfo();
        this.panel_new_pr_ablauf.Visible = false;
        this.panel_pr_ablauf.Visible = true;
        this.textBox_pr_ablauf.Focus();
        this.Refresh();
    }

    // Prüfablauf löschen
    private void button_del_pr_ablauf_Click(object sender, EventArgs e)
    {
        // Defaults to No, so Enter does not delete.
        DialogResult r = MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_54"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2);
        if (r == DialogResult.Yes)
        {
            // The index is looked up by the combo box name. If DBCheckPruefAblaufFest returns true
            // for that name and index, the sequence is refused with a message and not deleted.
            long tmp_ins_row = (long)MainForm.myMitezaDB.DBGetPruefAblaufIndex(this.comboBox_pr_ablauf.Text);
            if (MainForm.myMitezaDB.DBCheckPruefAblaufFest(this.comboBox_pr_ablauf.Text, tmp_ins_row))
            {
                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_23"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1);
                MainForm.WaitCursorClr();
                return;
            }
            MainForm.myMitezaDB.DBDelPruefAblaufVar(this.comboBox_pr_ablauf.Text, tmp_ins_row);
            // After deletion the combo box is refilled with the current selection mask.
            MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref this.comboBox_pr_ablauf, "", 0, (ulong)selekt_maske_pr_ablauf);
        }
        MainForm.WaitCursorClr();
    }

    // Einstellung Prüferdatuen
    private void button_pruefer_Click(object sender, EventArgs e)
    {

        // save_panel_name records the inspector panel, and its text boxes are loaded from the
        // stored inspector settings before the panel is shown.
        save_panel_name = this.panel_pruefer.Name;
        this.textBox_pruefer_firma.Text = IniConfig.PrueferFirma;
        this.textBox_pruefer_ort.Text = IniConfig.PrueferPLZOrt;
        this.textBox_pruefer_auftrag.Text = IniConfig.PrueferAuftragsNr;
        this.textBox_pruefer_pruefer.Text = IniConfig.PrueferPruefer;
        this.panel_system_setup2.Visible = false;
        this.Text = Program.Texte.GetString("setup_frm_str_new_pruefer");
        SetButtonBackEingabeSaveInfo();
        this.panel_pruefer.Visible = true;
        this.textBox_pruefer_firma.Focus();
    }

    // Grenzwerte des Prüfablaufes anzeigen
    private void gradientFilledButton_prl_gwerte_Click(object sender, EventArgs e)
    {
        // Acts only while the sequence panel is visible. Its name is kept in save_panel_name
        // before the limit tabs are shown on tab 0.
        if (this.panel_pr_ablauf.Visible)
        {
            save_panel_name = this.panel_pr_ablauf.Name;
            SetGrenzWerte(MainForm.myDaten.GetGwDat());
            this.panel_pr_ablauf.Visible = false;
            this.tabSetup.Visible = true;
            this.tabSetup.SelectedIndex = 0;
        }
    }

    //  Datenbankverwaltung
    private void button_db_Click(object sender, EventArgs e)
    {

        // Any exception in this block is swallowed, and the finally block clears the wait cursor
        // on every path, including when the card check fails.
        try
        {
            // Continues only if CheckStorageCard returns 0 or more or Com8 is set; a result of 1
            // also leads to the new-database prompt below.
            int card_res = MainForm.CheckStorageCard(true, false);
            if (card_res >= 0 || MainForm.myDeviceNotifications.Com8)
            {
                this.Text = Program.Texte.GetString("setup_frm_db_str");
                this.button_new_datenbank.Visible = true;
                this.button_new_kunde.Visible = true;
                this.button_new_geraet.Visible = true;
                this.label_pruef_datum.Visible = false;
                this.comboBox_pruef_datum.Visible = false;
                this.label_datum_messwert.Visible = false;
                this.dateTimePicker_datum_messwert.Visible = false;
                this.panel_setup_auswahl.Visible = false;
                SetGrundstellungPanelDBAuswahl();
                MainForm.WaitCursorOn();
                // If the storage card directory exists, the combo boxes are read. If not, they are
                // emptied and the test count shows 0.
                if (Directory.Exists(Konstanten.LW_StorageCard))
                {
                    ReadDatenbank();
                    // For a card result of 1 the lists are cleared and the user is asked whether
                    // to create a database; No returns to the setup selection panel.
                    if (card_res == 1)
                    {
                        comboBox_datenbank.Items.Clear();
                        comboBox_kunde.Items.Clear();
                        comboBox_ident_nr.Items.Clear();
                        DialogResult rc = MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_57"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2);
                        if (rc == DialogResult.Yes)
                        {
                            button_new_datenbank_Click(this, EventArgs.Empty);
                        }
                        else
                        {
                            this.panel_db_setup.Visible = false;
                            this.Text = Program.Texte.GetString("setup_frm_auswahl_str");
                            this.panel_setup_auswahl.Visible = true;
                            SetButtonBackInfo();
                        }
                    }
                    else if (this.comboBox_kunde.Text == null || this.comboBox_kunde.Text == "")
                    {
                        // Otherwise an empty customer name offers to create a customer, or failing
                        // that an empty ID offers to create a device; only the first empty field
                        // is asked about.
                        DialogResult rc = MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_36"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2);
                        if (rc == DialogResult.Yes)
                        {
                            button_new_kunde_Click(this, EventArgs.Empty);
                        }
                    }
                    else if ((this.comboBox_ident_nr.Text == null || this.comboBox_ident_nr.Text == ""))
                    {
                        DialogResult rc = MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_58"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2);
                        if (rc == DialogResult.Yes)
                        {
                            button_new_geraet_Click(this, EventArgs.Empty);
                        }
                    }
                }
                else
                {
                    comboBox_datenbank.Items.Clear();
                    comboBox_kunde.Items.Clear();
                    comboBox_ident_nr.Items.Clear();
                    this.textBox_anz_pruefl.Text = "0";
                }
            }
        }
        catch (Exception)
        {
        }
        finally
        {
            MainForm.WaitCursorClr();
        }
    }

    /// <summary>
    /// Reloads the database, customer, department and ID combo boxes only when the shown selection
    /// differs from the IniConfig values, the ID box is empty, the customer count no longer matches
    /// the database, or change_db_daten is set. Otherwise it only shows akt_ident_nr again.
    /// </summary>
    private void ReadDatenbank()
    {
        DataRow Kdrow = null;
        if (comboBox_datenbank.Text != IniConfig.DatenbankName
            || comboBox_kunde.Text != IniConfig.DatenbankKundenName
            || comboBox_abteilung.Text != IniConfig.DatenbankAbteilung
            || comboBox_ident_nr.Text == ""
            || comboBox_kunde.Items.Count != MainForm.myMitezaDB.DBGetKundenCount()
            || change_db_daten)
        {
            MainForm.WaitCursorOn();
            comboBox_ident_nr.Items.Clear();
            this.textBox_anz_pruefl.Text = "0";
            // The four change handlers are detached while the boxes are refilled, so setting items
            // in code does not run them. The database and customer handlers are reattached after
            // the first fill, the department and ID handlers only after those boxes are filled.
            this.comboBox_ident_nr.SelectedIndexChanged -= new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
            this.comboBox_abteilung.SelectedIndexChanged -= new System.EventHandler(this.comboBox_abteilung_SelectedIndexChanged);
            this.comboBox_kunde.SelectedIndexChanged -= new System.EventHandler(this.comboBox_Kunde_SelectedIndexChanged);
            this.comboBox_datenbank.SelectedIndexChanged -= new System.EventHandler(this.comboBox_datenbank_SelectedIndexChanged);

            this.comboBox_datenbank.Items.Clear();
            MainForm.myMitezaDB.DBSelectComboBox(this.comboBox_datenbank, comboBox_kunde, false);
            
            this.comboBox_datenbank.SelectedIndexChanged += new System.EventHandler(this.comboBox_datenbank_SelectedIndexChanged);
            this.comboBox_kunde.SelectedIndexChanged += new System.EventHandler(this.comboBox_Kunde_SelectedIndexChanged);


            // The customer row is looked up by the shown name before the departments are filled
            // and again after; the second lookup is the one used for the ID list and the customer
            // data read below.
            Kdrow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, this.comboBox_kunde.Text);

            MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref this.comboBox_abteilung, this.comboBox_datenbank.Text, IniConfig.DatenbankAbteilung, Kdrow, 0, true, false);
            Kdrow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, this.comboBox_kunde.Text);
            save_abteilung = IniConfig.DatenbankAbteilung;
            MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref this.comboBox_ident_nr, this.comboBox_datenbank.Text, this.comboBox_abteilung.Text, akt_ident_nr, DateTime.MinValue, DateTime.MinValue, Kdrow, "", 0, true, false);
            // The shown ID is stored both here and in AutoForm.akt_ident_nr.
            akt_ident_nr = comboBox_ident_nr.Text;
            AutoForm.akt_ident_nr = comboBox_ident_nr.Text;
            this.comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
            this.comboBox_abteilung.SelectedIndexChanged += new System.EventHandler(this.comboBox_abteilung_SelectedIndexChanged);
            // When the ID box shows the no-data text the count is 0; otherwise it is the number of
            // ID entries.
            if (comboBox_ident_nr.Text == Program.Texte.GetString("msg_str_no_data"))
            {
                this.textBox_anz_pruefl.Text = "0";
            }
            else
            {
                this.textBox_anz_pruefl.Text = this.comboBox_ident_nr.Items.Count.ToString();
            }


            // Customer data is looked up by name, street and postal code from Kdrow. A null row or
            // missing column is caught by the empty catch and leaves the stored customer data
            // unchanged.
            try
            {
                KundenDat K_Daten = new KundenDat();
                if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref K_Daten, Convert.ToString(Kdrow["Kunden_Name"]), Convert.ToString(Kdrow["Kunden_Strasse"]), Convert.ToString(Kdrow["Kunden_PLZ"])) > 0)
                {
                    MainForm.myDaten.SetKundenDat(K_Daten);
                }
            }
            catch (Exception) { }
            // change_db_daten is cleared only after a reload, so a forced reload happens once each
            // time the flag is set.
            change_db_daten = false;
            MainForm.WaitCursorClr();
        }
        // Text is set with the handler detached, so the saved ID is shown without running the ID
        // selection handler.
        comboBox_ident_nr.SelectedIndexChanged -= new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
        this.comboBox_ident_nr.Text = akt_ident_nr;
        comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
        this.comboBox_ident_nr.Focus();
    }

    // Datenbankverwaltung neue Datenbank
    private void button_new_datenbank_Click(object sender, EventArgs e)
    {
        // Opens the new-database panel with an empty name box that has the focus.
        this.Text = Program.Texte.GetString("setup_frm_str_new_datenbank");
        SetButtonBackEingabeSaveInfo();
        this.textBox_db_name.Text = "";
        this.panel_db_setup.Visible = false;
        this.panel_datenbank.Visible = true;
        this.textBox_db_name.Focus();
    }
}
}
