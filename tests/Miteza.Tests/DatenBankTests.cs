/*
 * Each test builds a fresh .sdf file on the card folder beside the test assembly and then works
 * through one area of the shared DatenBank object: customers, devices, stored results,
 * user-defined test sequences, and converting an old database. NeueDatenbank must run first in the
 * tests that use it, because the calls after it name no file and rely on the database last created
 * or opened being the current one. The last test instead writes a minimal old-format file by hand
 * through the SqlCe classes and opens it, to see it raised to version 7. The assertions on counts
 * and read-back values serve as worked examples of how the lookups by name, address, wildcard and
 * date behave.
 */
using System;
using System.Data;
using System.Data.SqlServerCe;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Miteza;
using Xunit;

// Miteza's database, through MainForm.myMitezaDB as the forms call it.
public class DatenBankTests
{
    /// <summary>
    /// One static instance is shared by all tests, and its current database carries over from one
    /// test to the next; the assembly-wide attribute in PortsTests turns off parallel runs, so
    /// these tests never touch it at the same time.
    /// </summary>
    static readonly DatenBank db = MainForm.myMitezaDB;
    // Konstanten.DB_PathName: die Speicherkarte neben dem Programm
    static readonly string karte = Path.GetDirectoryName(typeof(DatenBank).Assembly.Location) + "/SDCard/";

    // Neue Datenbank wie in Setup: die Frage wird mit Ja beantwortet, die Datei entsteht aus der Vorlage.
    static void NeueDatenbank(string name)
    {
        // The folder is created first because File.Delete throws when the directory is missing,
        // though not when only the file is; together the two lines make sure DBCreateNewDatenbank
        // always starts without an old file of that name.
        Directory.CreateDirectory(karte);
        File.Delete(karte + name + ".sdf");
        // This is the Windows Forms timer, so its Tick runs on this thread while the modal
        // question's own message loop is pumping; every 200 ms it answers each open modal form
        // with Yes. Without it DBCreateNewDatenbank would wait for a click. ToList takes a
        // snapshot because setting DialogResult closes the form and changes OpenForms during the
        // loop.
        Timer t = new Timer { Interval = 200 };
        t.Tick += (s, e) => { foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList()) f.DialogResult = DialogResult.Yes; };
        t.Start();
        Assert.True(db.DBCreateNewDatenbank(name));
        t.Stop();
    }

    /// <summary>
    /// Postcode and town are the same for every customer, so the first test can tell its two
    /// "Meier" rows apart only by street.
    /// </summary>
    static KundenDat Kunde(string name, string strasse)
    {
        return new KundenDat { name = name, strasse = strasse, plz = "12345", wohnort = "Musterstadt" };
    }

    static GeraeteDat Geraet(string id)
    {
        return new GeraeteDat { ident_nr = id, abteilung = "Werkstatt", pr_ablauf_name = "VDE 0701-0702 SK I", pr_ablauf_index = 1,
                                pr_datum = DateTime.Today, next_pruefung = DateTime.Today.AddYears(1), pruefintervall = 12 };
    }

    /// <summary>
    /// Adds one customer and any number of devices to it, then returns the Kunden_Index of the row
    /// found by that name; Convert.ToInt64 accepts whichever integer type the column yields.
    /// </summary>
    static long Anlegen(string kunde, params string[] ids)
    {
        ComboBox kb = new ComboBox(), ib = new ComboBox();
        Assert.True(db.DBAddNewKundeDB(ref kb, Kunde(kunde, "Weg 3"), new KundenDat(), 0));
        db.DBCountKundenRow = 0;
        foreach (string id in ids)
            Assert.True(db.DBAddNewGeraetDB(ib, IniConfig.DatenbankName, 0, kunde, Geraet(id)));
        return Convert.ToInt64(db.DBGetKundenRowsByName(kunde)["Kunden_Index"]);
    }

    [Fact]
    public void Kunden_gleichen_Namens_getrennt_und_loeschen()
    {
        NeueDatenbank("TestKunden");
        // A database made from the template is expected at version 7; the last test compares this
        // with 0 for a hand-made file.
        Assert.Equal(7, db.GetDatenbankVersion(karte + "TestKunden.sdf"));
        ComboBox kb = new ComboBox();
        Assert.True(db.DBAddNewKundeDB(ref kb, Kunde("Meier", "Hauptstr. 1"), new KundenDat(), 0));
        Assert.True(db.DBAddNewKundeDB(ref kb, Kunde("Meier", "Bahnhofstr. 2"), new KundenDat(), 0));
        Assert.Equal(2, db.DBGetKundenCountByName("Meier"));
        // Index 1 picks the second "Meier", which the test expects to be the one added second,
        // "Bahnhofstr. 2".
        DataRow zweiter = db.DBGetKundenRowsIndexByName(1, "Meier");
        Assert.Equal("Bahnhofstr. 2", zweiter["Kunden_Strasse"]);

        KundenDat k = new KundenDat();
        // The lookup by name, street and postcode finds exactly one row, and the index written
        // into k is the second row's, so deleting with k at 548 removes only that customer and
        // leaves "Hauptstr. 1".
        Assert.Equal(1, db.DBGetVeltevex700KundenByAnschrift(ref k, "Meier", "Bahnhofstr. 2", "12345"));
        Assert.Equal("Musterstadt", k.wohnort);
        Assert.Equal(Convert.ToInt64(zweiter["Kunden_Index"]), k.kunden_index);

        Assert.True(db.DBDelBenn700Kunden("TestKunden", k));
        Assert.Equal(1, db.DBGetKundenCountByName("Meier"));
        Assert.Equal("Hauptstr. 1", db.DBGetKundenRowsByName("Meier")["Kunden_Strasse"]);
    }

    // Suche nach Ident-Nr.: '%' am Anfang/Ende und '_' suchen mit LIKE, ein '%' in der Mitte vergleicht genau.
    [Fact]
    public void Geraete_suchen_mit_Platzhaltern_und_loeschen()
    {
        NeueDatenbank("TestGeraete");
        Anlegen("Huber", "AB-100", "AB-200", "XY-100");
        DataRow k = db.DBGetKundenRowsByName("Huber");
        ComboBox ib = new ComboBox();
        Func<string, long> suche = s => db.DBSetComboBoxIdentNr(ref ib, "TestGeraete", null, null, DateTime.MinValue, DateTime.MinValue, k, s, 0, false, false);
        // With AB-100, AB-200 and XY-100 stored: "AB%" matches the two AB entries, "%100" matches
        // AB-100 and XY-100, "_Y-100" matches only XY-100, and "A%0" is compared exactly and
        // matches none.
        Assert.Equal(2, suche("AB%"));
        Assert.Equal(2, suche("%100"));
        Assert.Equal(1, suche("_Y-100"));
        Assert.Equal(0, suche("A%0"));
        Assert.Equal(3, db.DBGetGeraeteCount());

        // The device to delete is taken from the combo box's text, so it is set before the call;
        // afterwards the ID lookup gives 0 for the missing number.
        ib.Text = "AB-100";
        Assert.True(db.DBDelGeraetDB(ib, "TestGeraete", "Huber"));
        Assert.Equal(2, db.DBGetGeraeteCount());
        Assert.Equal(0, db.DBFindBenn700Geraete_ID("AB-100"));
    }

    [Fact]
    public void Ergebnis_speichern_und_nach_Datum_wieder_lesen()
    {
        NeueDatenbank("TestErgebnisse");
        long kunde = Anlegen("Schulz", "E-1");
        Veltevex700Dat dat = new Veltevex700Dat();
        dat.Ergebnisse.pr_datum = new DateTime(2024, 5, 3, 10, 20, 30, 500);
        // The same value must come back unchanged as a ulong at 596.
        dat.Ergebnisse.pr_ablauf = 0x1220097;
        dat.Ergebnisse.bemerkung = "in Ordnung";
        dat.MwDat.RSLMwDat.mw_rsl = 0.12f;
        dat.GwDat.RSLGwDat.gw_rsl = 0.3f;
        Assert.True(db.DBSetVeltevex700Ergebnisse(dat, "E-1", kunde));

        DataRow k = db.DBGetKundenRowsByName("Schulz");
        ComboBox datum = new ComboBox();
        // The result stored at 10:20:30 on 3 May is not found for 4 May but is found for 3 May, so
        // the date filter compares whole days; the matching date is left in the combo box.
        Assert.Equal(0, db.DBSetComboBoxPruefDatum(ref datum, "TestErgebnisse", "E-1", new DateTime(2024, 5, 4), k, false));
        Assert.Equal(1, db.DBSetComboBoxPruefDatum(ref datum, "TestErgebnisse", "E-1", new DateTime(2024, 5, 3), k, false));

        Veltevex700Dat gelesen = new Veltevex700Dat();
        // The read-back uses the date as the combo box shows it, not the DateTime set on dat, so
        // the stored date must match in that form.
        Assert.True(db.DBGetVeltevex700Ergebnisse(ref gelesen, "E-1", "Schulz", Convert.ToDateTime(datum.Text)));
        Assert.Equal(0.12f, gelesen.MwDat.RSLMwDat.mw_rsl);
        Assert.Equal(0.3f, gelesen.GwDat.RSLGwDat.gw_rsl);
        Assert.Equal(0x1220097UL, gelesen.Ergebnisse.pr_ablauf);
        Assert.Equal("in Ordnung", gelesen.Ergebnisse.bemerkung);
    }

    [Fact]
    public void Eigenen_Pruefablauf_anlegen_kopieren_loeschen()
    {
        NeueDatenbank("TestAblauf");
        GwDat gw = new GwDat();
        gw.RSLGwDat.gw_rsl = 0.5f;
        gw.SysGwDat.gw_test_zeit = 7;
        // Index 0 creates a new sequence. The checks that follow expect the name to count as taken
        // when checked with 0, but not when checked against the sequence's own index.
        Assert.True(db.DBSetPruefAblaufVar("Bohrmaschine", 0, 0x1220097UL, gw));
        long index = (long)db.DBGetPruefAblaufIndex("Bohrmaschine");
        Assert.True(db.DBCheckPruefAblaufVar("Bohrmaschine", 0));
        Assert.False(db.DBCheckPruefAblaufVar("Bohrmaschine", index));

        // The copy takes the stored sequence bits of "Bohrmaschine" and saves them under a new
        // name with the same GwDat values.
        Assert.True(db.DBSetPruefAblaufVar("Bohrmaschine 2", 0, db.DBGetPruefAblauf("Bohrmaschine"), gw));
        ulong ablauf = 0;
        GwDat gelesen = new GwDat();
        Assert.True(db.DBGetPruefAblaufVar("Bohrmaschine 2", ref ablauf, ref gelesen));
        Assert.Equal(0x1220097UL, ablauf);
        Assert.Equal(0.5f, gelesen.RSLGwDat.gw_rsl);
        Assert.Equal((ushort)7, gelesen.SysGwDat.gw_test_zeit);

        ComboBox cb = new ComboBox();
        // For these arguments the list holds "VDE 0701-0702 SK I" but not "VDE 0751 SK I", so only
        // some of the fixed sequences are offered, while the chosen user sequence becomes the
        // text.
        db.DBSetComboBoxGerPruefAblauf(ref cb, "Bohrmaschine 2", 0, 0x01000000);
        Assert.Equal("Bohrmaschine 2", cb.Text);
        Assert.Contains("VDE 0701-0702 SK I", cb.Items.Cast<string>());
        Assert.DoesNotContain("VDE 0751 SK I", cb.Items.Cast<string>());

        // feste Abläufe: vorhanden, nicht löschbar (Prüfung vor DBDelPruefAblaufVar)
        Assert.True(db.DBCheckPruefAblaufFest("VDE 0751 SK I", (long)db.DBGetPruefAblaufIndex("VDE 0751 SK I")));
        // Deleting the first user sequence must leave its copy in place.
        db.DBDelPruefAblaufVar("Bohrmaschine", index);
        Assert.False(db.DBCheckPruefAblaufVar("Bohrmaschine", 0));
        Assert.True(db.DBCheckPruefAblaufVar("Bohrmaschine 2", 0));
    }

    [Fact]
    public void Alte_Datenbank_wird_beim_Oeffnen_umgewandelt()
    {
        Directory.CreateDirectory(karte);
        string datei = karte + "TestAlt.sdf";
        File.Delete(datei);
        // The hand-made file has only a four-column Kunden table and no Ergebnisse table. SQLite
        // fills the INTEGER PRIMARY KEY column Kunden_Index by itself, so the INSERT needs no
        // index.
        new SqlCeEngine("Data Source=" + datei).CreateDatabase();
        using (SqlCeConnection cn = new SqlCeConnection("Data Source=" + datei))
        {
            cn.Open();
            new SqlCeCommand("CREATE TABLE Kunden (Kunden_Index INTEGER PRIMARY KEY, Kunden_Name NVARCHAR(100), Kunden_Strasse NVARCHAR(100), Kunden_PLZ NVARCHAR(20))", cn).ExecuteNonQuery();
            new SqlCeCommand("INSERT INTO Kunden (Kunden_Name, Kunden_Strasse, Kunden_PLZ) VALUES ('Alt', 'Gasse 1', '999')", cn).ExecuteNonQuery();
        }
        Assert.Equal(0, db.GetDatenbankVersion(datei));

        Assert.True(db.DBVeltevex700Open("TestAlt", true));
        Assert.Equal(7, db.GetDatenbankVersion(datei));
        Assert.Equal(1, db.DBGetKundenCountByName("Alt"));
        // Both queries name things the hand-made file lacked, the Kunden_Wohnort column and the
        // Ergebnisse table, so they check that opening with true added them while keeping the
        // customer "Alt".
        Assert.NotNull(db.ExeCuteSQLCE("SELECT COUNT(Kunden_Wohnort) AS n FROM Kunden", "n", null, null, datei));
        Assert.NotNull(db.ExeCuteSQLCE("SELECT COUNT(*) AS n FROM Ergebnisse", "n", null, null, datei));
    }
}
