using System;
using System.Data;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Miteza;
using Xunit;

// The manual and the automatic test as a user runs them, against the measuring-unit stand-in (COM3 on port 50403).
public class PruefablaufTests : IDisposable
{
    static readonly string Pruefling = Path.GetTempFileName();
    readonly string com3 = Environment.GetEnvironmentVariable("MITEZA_COM3");

    static PruefablaufTests()
    {
        string vorher = Environment.GetEnvironmentVariable("MITEZA_COM3");   // kept for Dispose of the first test
        Environment.SetEnvironmentVariable("MITEZA_COM3", "50403");
        new Devices.Messgeraet(new Devices.Anschluss(3), Pruefling);
        Environment.SetEnvironmentVariable("MITEZA_COM3", vorher);
    }

    public PruefablaufTests()
    {
        Environment.SetEnvironmentVariable("MITEZA_COM3", "50403");
        MainForm.myMessPort.InitMessPort();
        File.WriteAllText(Pruefling, "RSL = 0.12\nRIso = 25\nIPE = 5.0\nDurchg = 5\n");
        SysGwDat sys = MainForm.myDaten.GetSysGwDat();
        sys.gw_test_zeit = 1;
        MainForm.myDaten.SetSysGwDat(sys);
        MainForm.myDaten.SetDefaultGwDat(MainForm.myDaten.GetGwDat());
    }

    // The shown dialogs are disposed here: their finalizers would dispose them on another thread when the test domain unloads.
    public void Dispose()
    {
        Environment.SetEnvironmentVariable("MITEZA_COM3", com3);
        MainForm.MessWertAnzeigeFrm?.Dispose();
        MainForm.MessWertAnzeigeFrm = null;
        MainForm.InfoFrm.Dispose();
        MainForm.InfoFrm = new InfoForm();
        MainForm.TestFrm.Dispose();
        MainForm.TestFrm = new TestForm();
        MainForm.PrueflAuswahlFrm?.Dispose();
        MainForm.PrueflAuswahlFrm = null;
    }

    static T Feld<T>(object o, string name) =>
        (T)o.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).GetValue(o);

    static void Rufe(object f, string handler) =>
        f.GetType().GetMethod(handler, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(f, new object[] { f, EventArgs.Empty });

    // Runs a as the user: Start/Good in each InfoForm, OK in TestForm once the step is judged, Yes in each message box;
    // the result display goes to ergebnis.
    static readonly System.Collections.Generic.List<string> Tasten = new System.Collections.Generic.List<string>();

    static void Bediene(Action a, Action<MessWertAnzeige> ergebnis, Action<PrueflingsAuswahl> auswahl = null)
    {
        Tasten.Clear();
        Exception fehler = null;   // thrown in the selection: closes it and fails the test
        Timer t = new Timer { Interval = 200 };
        t.Tick += (s, e) =>
        {
            Form d = Application.OpenForms.Cast<Form>().LastOrDefault(f => f.Modal && f.Visible);
            if (d is InfoForm && !MainForm.TestFrm.Visible)
            {
                Tasten.Add(Feld<Control>(d, "gradientFilledButton_ok").Text);
                d.BeginInvoke(new MethodInvoker(() => Rufe(d, "gradientFilledButton_ok_Click")));
            }
            else if (d is TestForm && Feld<Control>(d, "gradientFilledButton_ok").Enabled) Rufe(d, "gradientFilledButton_ok_Click");
            else if (d is MyMessageBox) d.DialogResult = DialogResult.Yes;
            else if (d is PrueflingsAuswahl && d.Tag == null)
            {
                d.Tag = 1;
                d.BeginInvoke(new MethodInvoker(() => { try { auswahl((PrueflingsAuswahl)d); } catch (Exception ex) { fehler = ex; d.Close(); } }));
            }
            else if (d is MessWertAnzeige && d.Tag == null)
            {
                d.Tag = 1;
                d.BeginInvoke(new MethodInvoker(() => { ergebnis((MessWertAnzeige)d); d.Tag = null; if (d.Visible) d.DialogResult = DialogResult.Abort; }));
            }
        };
        t.Start();
        try { a(); } finally { t.Stop(); }
        if (fehler != null) throw fehler;
    }

    // VDE 0701/0702, class I: visual check, protective-conductor resistance 0.12 Ω (good), current 5 mA past 3.5 mA (fails).
    [Fact]
    public void Manuelle_Pruefung_bewertet_und_zeigt_Messwerte()
    {
        using (MainForm m = new MainForm())
        {
            Color farbe = Color.Empty;
            Bediene(() =>
            {
                Rufe(m, "button_vde_701_702_Click");
                Rufe(m, "gradientFilledButton_sk1_Click");
                Rufe(m, "button_rsl_Click");
                Rufe(m, "gradientFilledButton_ipe_Click");
                Rufe(m, "button_messwerte_Click");
            }, w => farbe = Feld<Panel>(w, "panel_gut_schlecht").BackColor);
            Assert.Equal(new[] { Program.Texte.GetString("auto_frm_str_label_gut"), "Start", "Start" }, Tasten);
            Assert.Equal(0x1UL, MainForm.pr_ablauf_getestet & 0x1UL);
            Assert.Equal(0UL, MainForm.pr_ablauf_not_ok & 0x1DUL);
            Assert.NotEqual(0UL, MainForm.pr_ablauf_not_ok & 0x1E0UL);
            Assert.Equal(0.12f, MainForm.myDaten.GetRSLMwDat().mw_rsl_peak);
            Assert.Equal(5f, MainForm.myDaten.GetIABLMwDat().mw_iabl_peak);
            Assert.Equal(Color.Red, farbe);
            MainForm.StopPruefSchleife();
        }
    }

    // VDE 0701/0702, class II: insulation 2 (1.5 MΩ) fails against the class II limit 2.0 MΩ, titled for class II.
    [Fact]
    public void Schutzklasse_II_waehlt_Grenzwert_und_Titel()
    {
        File.WriteAllText(Pruefling, "RIso = 1.5\nDurchg = 5\n");
        using (MainForm m = new MainForm())
        {
            Bediene(() =>
            {
                Rufe(m, "button_vde_701_702_Click");
                Rufe(m, "gradientFilledButton_sk2_Click");
                Rufe(m, "button_riso2_Click");
            }, null);
            Assert.Equal(0x40000000UL, MainForm.pr_ablauf_not_ok & 0x40000000UL);
            Assert.Equal(Program.Texte.GetString("test_frm_riso2_str_sk2"), MainForm.InfoFrm.Text);
            Assert.Equal(new[] { false, true, false }, Feld<CheckBox[]>(MainForm.InfoFrm, "checkBox_opt").Take(3).Select(c => c.Checked));
            MainForm.StopPruefSchleife();
        }
    }

    // The results screen, shown again on the same instance, shows the second of two manual tests: a class I
    // test of the protective-conductor resistance (0.12 Ω, good), then one of the protective-conductor current (5 mA, bad).
    [Fact]
    public void Ergebnisanzeige_zeigt_die_zweite_Pruefung()
    {
        using (MainForm m = new MainForm())
        {
            var zeilen = new System.Collections.Generic.List<string>();
            foreach (string schritt in new[] { "button_rsl_Click", "gradientFilledButton_ipe_Click" })
                Bediene(() =>
                {
                    Rufe(m, "button_vde_701_702_Click");
                    Rufe(m, "gradientFilledButton_sk1_Click");
                    Rufe(m, schritt);
                    Rufe(m, "button_messwerte_Click");
                }, w => zeilen.Add(string.Join(" ", new[] { "mw_label2", "mw_textBox2", "transparentLabel_gut_schlecht" }.Select(n => Feld<Control>(w, n).Text))));
            Func<string, string> t = Program.Texte.GetString;
            Assert.Equal(new[] { t("test_frm_rsl_str") + " 0,120 Ω " + t("auto_frm_str_label_ergebnis_gut"),
                                 t("test_frm_ifehler_str") + " 5,000 mA " + t("auto_frm_str_label_ergebnis_schlecht") }, zeilen);
            MainForm.StopPruefSchleife();
        }
    }

    // A new database on the memory card (as Setup makes one) with one customer and its appliances; returns its file.
    static string Datenbank(string name, string kunde, params GeraeteDat[] geraete)
    {
        DatenBank db = MainForm.myMitezaDB;
        string datei = Path.GetDirectoryName(typeof(DatenBank).Assembly.Location) + "/SDCard/" + name + ".sdf";
        Directory.CreateDirectory(Path.GetDirectoryName(datei));
        File.Delete(datei);
        ComboBox kb = new ComboBox();
        Bediene(() => Assert.True(db.DBCreateNewDatenbank(name)), null);
        Bediene(() => Assert.True(db.DBAddNewKundeDB(ref kb, new KundenDat { name = kunde, strasse = "Weg 1", plz = "1", wohnort = "Ort" }, new KundenDat(), 0)), null);
        db.DBCountKundenRow = 0;
        foreach (GeraeteDat g in geraete)
            Bediene(() => Assert.True(db.DBAddNewGeraetDB(kb, name, 0, kunde, g)), null);
        return datei;
    }

    // Database, customer, department and appliance picked in AutoForm; its sequence (visual check, connection test,
    // protective-conductor resistance, insulation) runs, the result is saved and the next due date set 12 months on.
    [Fact]
    public void Automatische_Pruefung_speichert_Ergebnis_und_naechsten_Termin()
    {
        DatenBank db = MainForm.myMitezaDB;
        string datei = Datenbank("TestAuto", "Auto", new GeraeteDat { ident_nr = "A-1", abteilung = "Lager", pr_ablauf_name = "VDE 0701-0702 SK I", pr_ablauf_index = 1,
            pr_ablauf = 0x01200017UL, pruefintervall = 12, pr_datum = DateTime.Today.AddYears(-1), next_pruefung = DateTime.Today });
        using (AutoForm a = new AutoForm())
        {
            a.Show();
            foreach (var (box, wert) in new[] { ("comboBox_datenbank", "TestAuto"), ("comboBox_kunde", "Auto"), ("comboBox_abteilung", "Lager"), ("comboBox_ident_nr", "A-1") })
                Feld<ComboBox>(a, box).SelectedItem = wert;
            Bediene(() => Rufe(a, "button_start_Click"), w => Rufe(w, "button_save_Click"));
            MainForm.StopPruefSchleife();
        }
        Assert.True(MainForm.data_save);
        Assert.Equal(1L, Convert.ToInt64(db.ExeCuteSQLCE("SELECT COUNT(*) AS n FROM Ergebnisse", "n", null, null, datei)));
        Assert.Equal(DateTime.Today.AddMonths(12), Convert.ToDateTime(db.ExeCuteSQLCE("SELECT Geraete_Datum_Naechste_Pruefung AS d FROM Geraete", "d", null, null, datei)).Date);
    }

    // Manual tests saved through the appliance selection into the database TestHand, customer Hand with H1
    // (VDE 0701-0702 SK I) and H2 (SK II). Each save picks the first appliance listed; the listed idents are returned.
    static string[] HandSpeichern(MainForm m, string klasse)
    {
        string[] liste = null;
        Bediene(() =>
        {
            Rufe(m, "button_vde_701_702_Click");
            Rufe(m, klasse);
            Rufe(m, "button_messwerte_Click");
        }, w => Rufe(w, "button_save_Click"), p =>
        {
            ComboBox box = Feld<ComboBox>(p, "comboBox_ident_nr");
            liste = box.Items.Cast<object>().Select(o => o.ToString()).ToArray();
            box.Focus();
            box.SelectedIndex = -1;
            box.SelectedIndex = 0;
            Rufe(p, "button_save_Click");
            p.Tag = null;
        });
        MainForm.StopPruefSchleife();
        return liste;
    }

    static string HandDatenbank()
    {
        IniConfig.DatenbankKundenName = "Hand";
        return Datenbank("TestHand", "Hand", new (string id, ulong index, string name, ulong ablauf)[] { ("H1", 1UL, "VDE 0701-0702 SK I", 19005591UL), ("H2", 2UL, "VDE 0701-0702 SK II", 21104659UL) }
            .Select(g => new GeraeteDat { ident_nr = g.id, abteilung = "Lager", pr_ablauf_name = g.name, pr_ablauf_index = g.index, pr_ablauf = g.ablauf,
                pruefintervall = 12, pr_datum = DateTime.Today, next_pruefung = DateTime.Today }).ToArray());
    }

    // The result of a manual test carries the ident of the appliance picked when saving.
    [Fact]
    public void Handpruefung_speichert_die_Ident_des_gewaehlten_Geraets()
    {
        string datei = HandDatenbank();
        using (MainForm m = new MainForm())
            Assert.Equal(new[] { "H2" }, HandSpeichern(m, "gradientFilledButton_sk2_Click"));
        Assert.Equal("H2", MainForm.myMitezaDB.ExeCuteSQLCE("SELECT Ergebnisse_Ident_Nr AS i FROM Ergebnisse", "i", null, null, datei));
    }

    // Mono may raise Activated on the selection after it has closed; the next showing still lists the appliances of
    // the class now tested.
    [Fact]
    public void Geraeteauswahl_zeigt_die_Geraete_der_laufenden_Pruefung()
    {
        HandDatenbank();
        using (MainForm m = new MainForm())
        {
            Assert.Equal(new[] { "H2" }, HandSpeichern(m, "gradientFilledButton_sk2_Click"));
            typeof(Form).GetMethod("OnActivated", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(MainForm.PrueflAuswahlFrm, new object[] { EventArgs.Empty });
            Assert.Equal(new[] { "H1" }, HandSpeichern(m, "gradientFilledButton_sk1_Click"));
        }
    }

    // A new appliance made in the selection while saving keeps the nominal power typed for it, also after a mistyped one.
    [Fact]
    public void Neues_Geraet_in_der_Auswahl_behaelt_P_Nenn()
    {
        string datei = HandDatenbank();
        using (MainForm m = new MainForm())
            Bediene(() =>
            {
                Rufe(m, "button_vde_701_702_Click");
                Rufe(m, "gradientFilledButton_sk1_Click");
                Rufe(m, "button_messwerte_Click");
            }, w => Rufe(w, "button_save_Click"), p =>
            {
                Rufe(p, "button_new_ger_Click");
                Feld<TextBox>(p, "textBox_ger_ident_nr").Text = "H3";
                Feld<TextBox>(p, "textBox_ger_pnenn").Text = "800,,";
                Feld<TextBox>(p, "textBox_ger_pnenn").Text = "800";
                Feld<TextBox>(p, "textBox_ger_leit_laenge").Text = "";   // an empty cable length is stored as 0
                Rufe(p, "button_save_Click");
                Assert.Equal(DialogResult.OK, p.DialogResult);
            });
        MainForm.StopPruefSchleife();
        Assert.Equal(800f, Convert.ToSingle(MainForm.myMitezaDB.ExeCuteSQLCE("SELECT Geraete_Nennleistung AS p FROM Geraete WHERE Geraete_ID = @id", "p", "@id", "H3", datei)));
    }
}
