using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Miteza;
using Xunit;

// The jobs of SetupForm, run through its own handlers against the measuring-unit stand-in (COM3 on port 50303).
public class SetupTests : IDisposable
{
    /// <summary>
    /// Set only by Setup, so every test must call Setup before Dispose runs f.Close().
    /// </summary>
    SetupForm f;
    readonly string com3 = Environment.GetEnvironmentVariable("MITEZA_COM3");
    /// <summary>
    /// Snapshots taken when the test instance is constructed, before the test changes anything;
    /// Dispose writes them back.
    /// </summary>
    readonly GwDat gw = MainForm.myDaten.GetGwDat(), standard = MainForm.myDaten.CopyDefaultGwDat();

    // Other test classes go on with the program's limits and port as they were.
    public void Dispose()
    {
        f.Close();
        MainForm.myDaten.SetGwDat(gw);
        MainForm.myDaten.SetDefaultGwDat(standard);
        Environment.SetEnvironmentVariable("MITEZA_COM3", com3);
    }

    static SetupTests()
    {
        string vorher = Environment.GetEnvironmentVariable("MITEZA_COM3");   // kept for Dispose of the first test
        Environment.SetEnvironmentVariable("MITEZA_COM3", "50303");
        new Devices.Messgeraet(new Devices.Anschluss(3), Path.GetTempFileName());
        Environment.SetEnvironmentVariable("MITEZA_COM3", vorher);
    }

    /// <summary>
    /// Finds public or non-public instance fields; a missing name makes GetField return null, and
    /// the call then throws.
    /// </summary>
    static T Feld<T>(object o, string name) =>
        (T)o.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).GetValue(o);

    static void Klick(Control c) =>
        typeof(Control).GetMethod("OnClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(c, new object[] { EventArgs.Empty });

    /// <summary>
    /// The form passes itself as sender with EventArgs.Empty, as a button click on it would.
    /// </summary>
    static void Rufe(Form f, string handler) =>
        f.GetType().GetMethod(handler, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(f, new object[] { f, EventArgs.Empty });

    // Runs a; a timer answers each message box it opens with Yes (OK) and hands every other dialog to bediene.
    static void Mit(Action a, Action<Form> bediene = null)
    {
        // Ticks fire only while a message loop pumps, in practice the loop of the modal dialog
        // that the action has opened.
        Timer t = new Timer { Interval = 300 };
        t.Tick += (s, e) =>
        {
            // A snapshot list, because dialogs close while handling. Each reply is posted with
            // BeginInvoke and runs after the tick; a dialog still open on a later tick is handed
            // over again, so bediene may see the same dialog more than once.
            foreach (Form d in Application.OpenForms.Cast<Form>().Where(d => d.Modal && d.Visible).ToList())
                d.BeginInvoke(new MethodInvoker(() => { if (d is MyMessageBox) d.DialogResult = DialogResult.Yes; else (bediene ?? (x => x.Close()))(d); }));
        };
        t.Start();
        // The timer is stopped even if the action throws, so it cannot answer dialogs of the next
        // test.
        try { a(); } finally { t.Stop(); }
    }

    // SetupForm as MainForm opens it, with the port on the stand-in.
    SetupForm Setup()
    {
        Environment.SetEnvironmentVariable("MITEZA_COM3", "50303");
        MainForm.myMessPort.InitMessPort();
        MainForm.setup_parameter = 0;
        f = new SetupForm();
        f.Show();
        return f;
    }

    static void Text(Form f, string box, string text) { Feld<Control>(f, box).Text = text; }

    // Block 31 (default limits) as the unit holds it.
    static GwDat GeraeteGrenzwerte()
    {
        // Clears the defaults first, so the returned values can only come from reading block 31
        // from the unit.
        MainForm.myDaten.SetDefaultGwDat(new GwDat());
        Assert.True(MainForm.myMessPort.ReadDaten(false, 31, Daten.NACH_15_GW));
        return MainForm.myDaten.CopyDefaultGwDat();
    }

    [Fact]
    public void Null_Sonden_und_Kabelkalibrierung()
    {
        Setup();
        Mit(() => { Rufe(f, "button_null_kalibr_Click"); Rufe(f, "button_sonden_kalibr_Click"); Rufe(f, "button_kabel_kalibr_Click"); });
        Assert.True(Feld<CheckBox>(f, "checkBox_nullkalibr").Checked);
        Assert.True(Feld<CheckBox>(f, "checkBox_sondenkalibr").Checked);
        Assert.True(Feld<CheckBox>(f, "checkBox_kabelkalibr").Checked);
    }

    [Fact]
    public void Endwertkalibrierung_sendet_Korrekturfaktor()
    {
        Setup();
        Mit(() => Rufe(f, "button_full_scall_kalibr_Click"), k =>
        {
            Feld<ComboBox>(k, "comboBox_faktor").SelectedItem = "kor_faktor_i_iso";
            // ToString uses the current culture, so the decimal separator matches what the dialog
            // parses.
            Text(k, "textBox_wert", 1.25f.ToString());
            Klick(Feld<Control>(k, "gradientFilledButton_senden"));
            // Setting DialogResult closes the calibration dialog after the factor has been sent.
            k.DialogResult = DialogResult.Cancel;
        });
        MainForm.StopPruefSchleife();
        // Clears the local calibration data, so the following read of block 47 proves the unit
        // itself holds 1.25.
        MainForm.myDaten.SetKalibrDat(new KalibrDat());
        Assert.True(MainForm.myMessPort.ReadDaten(false, 47, Daten.NACH_11_KALIB));
        Assert.Equal(1.25f, MainForm.myDaten.GetKalibrDat().kor_faktor_i_iso);
    }

    // Expert menu -> system limits: read from the unit, one changed, saved and sent back as block 31.
    [Fact]
    public void Grenzwerte_lesen_aendern_senden()
    {
        Setup();
        // With this status the expert menu opens without a password dialog; no Mit wraps the call.
        MainForm.passwort_status = 2;
        Rufe(f, "button_experten_Click");
        Rufe(f, "button_sys_gr_werte_Click");
        Feld<TabControl>(f, "tabSetup").SelectedIndex = 0;
        Assert.Equal(0.3f.ToString("0.###"), Feld<Control>(f, "textBox_gw_rsl_701_702").Text);
        Text(f, "textBox_gw_rsl_701_702", 0.4f.ToString());
        Mit(() => Rufe(f, "button_save_Click"));
        // Read back from the unit, not from local data, to show the save sent block 31.
        Assert.Equal(0.4f, GeraeteGrenzwerte().RSLGwDat.gw_rsl);
        MainForm.passwort_status = 0;
    }

    [Fact]
    public void Systemdaten_und_Schnittstelle_speichern()
    {
        Setup();
        ushort einstellung = IniConfig.SystemEinstellung;
        int baud = IniConfig.BaudrateScanerPort, pcBaud = IniConfig.BaudratePcPort;
        try
        {
            Rufe(f, "button_sys_einst_Click");
            Rufe(f, "button_sys_dat_Click");
            // The test time goes out with the limits, so it too is checked in block 31 read from
            // the unit.
            Text(f, "textBox_gw_test_zeit", "7");
            Mit(() => Rufe(f, "button_save_Click"));
            Assert.Equal(7, GeraeteGrenzwerte().SysGwDat.gw_test_zeit);

            // Back to the settings menu, whose buttons lead to the scanner and PC port screens.
            Rufe(f, "button_back_Click");
            Rufe(f, "button_sys_einst_Click");
            Rufe(f, "button_scaner_einst_Click");
            Feld<ComboBox>(f, "comboBox_baudrate").SelectedItem = "9600";
            Rufe(f, "button_save_Click");
            Assert.Equal(9600, IniConfig.BaudrateScanerPort);

            // Each port's screen shows its own settings, not the scanner's.
            Rufe(f, "button_pc_einst_Click");
            Feld<ComboBox>(f, "comboBox_baudrate").SelectedItem = "38400";
            Rufe(f, "button_save_Click");
            Rufe(f, "button_scaner_einst_Click");
            // Opening the scanner screen and then the PC screen reloads the combo box; 38400
            // rather than 9600 shows the PC settings were read.
            Rufe(f, "button_pc_einst_Click");
            Assert.Equal("38400", Feld<ComboBox>(f, "comboBox_baudrate").Text);
        }
        finally
        {
            IniConfig.SystemEinstellung = einstellung;
            IniConfig.BaudrateScanerPort = baud;
            IniConfig.BaudratePcPort = pcBaud;
        }
    }

    [Fact]
    public void Werksreset_setzt_Geraet_und_Einstellungen_zurueck()
    {
        Setup();
        string passwort = IniConfig.SystemPasswort, sprache = IniConfig.SystemSprache;
        ushort einstellung = IniConfig.SystemEinstellung, intervall = IniConfig.SystemTestintervall;
        DateTime naechster = IniConfig.SystemDateNextTest;
        try
        {
            // The unit and local data are first set to 0.9, so the two 0.3 values checked
            // afterwards can only come from the reset.
            GwDat g = GeraeteGrenzwerte();
            g.RSLGwDat.gw_rsl = 0.9f;
            MainForm.myDaten.SetGwDat(g);
            MainForm.myMessPort.SendGwDat(31);
            IniConfig.SystemPasswort = "anders";
            Mit(() => Rufe(f, "button_sys_reset_Click"));
            // The reset puts the system password back to this value, replacing "anders".
            Assert.Equal("Telveren", IniConfig.SystemPasswort);
            Assert.Equal(0.3f, MainForm.myDaten.GetRSLGwDat().gw_rsl);
            Assert.Equal(0.3f, GeraeteGrenzwerte().RSLGwDat.gw_rsl);
        }
        finally
        {
            IniConfig.SystemPasswort = passwort; IniConfig.SystemSprache = sprache; IniConfig.SystemEinstellung = einstellung;
            IniConfig.SystemTestintervall = intervall; IniConfig.SystemDateNextTest = naechster;
        }
    }

    // Firmware update: each line of the HEX file and the closing record must be acknowledged by the unit.
    [Fact]
    public void Firmwareupdate_sendet_HEX_Datei()
    {
        Setup();
        // Konstanten.HEX_Path: the storage card beside the program
        string karte = Path.GetDirectoryName(typeof(SetupForm).Assembly.Location) + "/SDCard/", log = karte + "Update.log";
        string[] hex = { karte + "Telveren750.hex", karte + "Telveren750_V200.hex" };
        Directory.CreateDirectory(karte);
        // The old log is deleted, so "Ende" can only come from this update run.
        File.Delete(log);
        // Both file names get the same two records, whichever of them the update loads.
        foreach (string h in hex) File.WriteAllText(h, ":020000040000FA\r\n:0400000001020304F2\r\n");
        try
        {
            Mit(() => Rufe(f, "button_boot_load_contr_Click"));
            Assert.Contains("Ende", File.ReadAllText(log));
        }
        finally
        {
            foreach (string h in hex) File.Delete(h);
        }
    }

    // Password change asks for the current password, then the new one twice.
    [Fact]
    public void Passwort_aendern()
    {
        Setup();
        string alt = IniConfig.SystemPasswort;
        try
        {
            Mit(() => Rufe(f, "button_passwort_Click"), d =>
            {
                PasswordForm p = (PasswordForm)d;
                // The dialog appears for each stage; PasswortCheck tells them apart, and the
                // current password goes into the first showing, then "Neu123".
                Text(p, "textBox_passwort1", p.PasswortCheck ? "Neu123" : alt);
                Text(p, "textBox_passwort2", "Neu123");
                Klick(Feld<Control>(p, "gradientFilledButton_ok"));
            });
            Assert.Equal("Neu123", IniConfig.SystemPasswort);
        }
        finally
        {
            IniConfig.SystemPasswort = alt;
        }
    }

    // Expert menu: a wrong password keeps it shut, the system password opens it without the manufacturer's buttons.
    [Fact]
    public void Expertenmenue_nur_mit_Passwort()
    {
        Setup();
        foreach (string pw in new[] { "falsch", IniConfig.SystemPasswort })
        {
            MainForm.passwort_status = 0;
            // Reset on each round; any later dialog, such as the same one handed over on another
            // tick, is cancelled instead of being filled again.
            bool versucht = false;
            Mit(() => Rufe(f, "button_experten_Click"), d =>
            {
                if (versucht) { d.DialogResult = DialogResult.Cancel; return; }
                versucht = true;
                Text(d, "textBox_passwort1", pw);
                Klick(Feld<Control>(d, "gradientFilledButton_ok"));
            });
            // The panel must stay hidden for "falsch" and show only for the system password.
            Assert.Equal(pw != "falsch", Feld<Panel>(f, "panel_system_setup2").Visible);
        }
        // Checked after the system-password round: the endpoint calibration button is reserved for
        // the manufacturer.
        Assert.False(Feld<Control>(f, "button_full_scall_kalibr").Visible);
        MainForm.passwort_status = 0;
    }

    [Fact]
    public void Sprache_wird_gespeichert()
    {
        Setup();
        string sprache = IniConfig.SystemSprache;
        System.Globalization.CultureInfo kultur = System.Threading.Thread.CurrentThread.CurrentUICulture;
        try
        {
            // Emptied first, so the assertion shows the choice in the dialog was saved.
            IniConfig.SystemSprache = "";
            Mit(() => Rufe(f, "button_sprache_Click"), d =>
            {
                Feld<ListBox>(d, "listBox_auswahl").SelectedItem = "deutsch";
                Klick(Feld<Control>(d, "gradientFilledButton_ok"));
            });
            Assert.Equal("deutsch", IniConfig.SystemSprache);
        }
        finally
        {
            IniConfig.SystemSprache = sprache;
            // The UI culture is restored together with the language setting, so later tests do not
            // run in another culture.
            System.Threading.Thread.CurrentThread.CurrentUICulture = kultur;
        }
    }
}
