using System;
using System.IO;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Miteza;
using Xunit;

public class ScreensTests
{
    static void Klick(Control c)
    {
        typeof(Control).GetMethod("OnClick", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(c, new object[] { EventArgs.Empty });
    }

    static Control Finde(Form f, string name)
    {
        return f.Controls.Find(name, true)[0];
    }

    // Bildschirmtastatur: Tasten fuellen das Feld bis zur Feldlaenge, ← loescht das letzte Zeichen.
    [Fact]
    public void TastaturFuelltFeld()
    {
        EingabeForm eg = new EingabeForm();
        eg.PutInputText("7", 3, '\0');
        eg.SetInputForm('N', 0f, 0f);
        Klick(Finde(eg, "taste_1"));
        Klick(Finde(eg, "taste_2"));
        Klick(Finde(eg, "taste_3"));
        Assert.Equal("712", eg.GetInputText);
        Klick(Finde(eg, "button_del"));
        Assert.Equal("71", eg.GetInputText);
    }

    // Passwortfenster wie SetupForm.button_experten_Click: falsches Passwort -> kein OK, Status bleibt 0;
    // Systempasswort -> OK, Status 1.
    static DialogResult Passwort(string pw)
    {
        PasswordForm f = new PasswordForm(false);
        Thread bediener = new Thread(() =>
        {
            Thread.Sleep(500);
            f.BeginInvoke(new MethodInvoker(() => { Finde(f, "textBox_passwort1").Text = pw; Klick(Finde(f, "gradientFilledButton_ok")); }));
            Thread.Sleep(1000);
            // Fehlermeldung (MyMessageBox) bestaetigen, dann das offen gebliebene Fenster schliessen.
            foreach (Form o in new System.Collections.ArrayList(Application.OpenForms))
            {
                if (o is MyMessageBox) o.BeginInvoke(new MethodInvoker(() => o.DialogResult = DialogResult.OK));
            }
            Thread.Sleep(500);
            if (f.Visible) f.BeginInvoke(new MethodInvoker(() => f.DialogResult = DialogResult.Cancel));
        });
        bediener.IsBackground = true;
        bediener.Start();
        f.ShowDialog();
        return f.DialogResult;
    }

    [Fact]
    public void FalschesPasswortHaeltExpertenmenueZu()
    {
        MainForm.passwort_status = 0;
        Assert.NotEqual(DialogResult.OK, Passwort("falsch"));
        Assert.Equal(0, MainForm.passwort_status);
        Assert.Equal(DialogResult.OK, Passwort(IniConfig.SystemPasswort));
        Assert.Equal(1, MainForm.passwort_status);
    }

    // Landeskennung aus den Herstellerdaten: die gewaehlte Region wird als LCID gespeichert.
    [Fact]
    public void LandeskennungWirdGespeichert()
    {
        uint vorher = IniST750.IniST750LandesCode;
        try
        {
            LanguageRegionForm f = new LanguageRegionForm("panel_hersteller_dat");
            ListBox liste = (ListBox)Finde(f, "listBox_auswahl");
            foreach (string eintrag in liste.Items)
            {
                if (eintrag.StartsWith("de-CH ")) liste.SelectedItem = eintrag;
            }
            Klick(Finde(f, "gradientFilledButton_ok"));
            Assert.Equal(2055u, IniST750.IniST750LandesCode);
        }
        finally
        {
            IniST750.IniST750LandesCode = vorher;
        }
    }

    // Pruefschritt RSL ueber TestForm gegen den Messgeraet-Stellvertreter: 0,5 Ω ueber 0,3 Ω ist schlecht,
    // 0,1 Ω gut; Messwert und Grenzwert bleiben fuer MessWertAnzeige in Daten.
    [Fact]
    public void PruefschrittRslBewertetGegenGrenzwert()
    {
        Environment.SetEnvironmentVariable("MITEZA_COM3", "50103");
        string datei = Path.GetTempFileName();
        new Devices.Messgeraet(new Devices.Anschluss(3), datei);
        MainForm.myMessPort.InitMessPort();

        MainForm.myDaten.SetGwDat(MainForm.myDaten.CopyDefaultGwDat());
        SysGwDat sys = MainForm.myDaten.GetSysGwDat();
        sys.gw_test_zeit = 1;
        MainForm.myDaten.SetSysGwDat(sys);
        MainForm.myDaten.ClrGerPruefAblauf(ulong.MaxValue);
        MainForm.myDaten.SetGerPruefAblauf(0x4UL);
        MainForm.SetDefaultPruefOpt();
        MainForm.StartPruefSchleife();
        try
        {
            foreach (float wert in new[] { 0.5f, 0.1f })
            {
                File.WriteAllText(datei, "RSL = " + wert.ToString(System.Globalization.CultureInfo.InvariantCulture));
                MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray("RSL"));
                MainForm.pr_ablauf_not_ok = 0;
                MainForm.pr_ablauf_getestet = 0;
                MainForm.TestFrm.Starten();
                for (int i = 0; i < 100 && MainForm.TestFrm.GetTestGestartet(); i++) Thread.Sleep(100);

                Assert.False(MainForm.TestFrm.GetTestGestartet());
                Assert.Equal(0x4UL, MainForm.pr_ablauf_getestet);
                Assert.Equal(wert > 0.3f ? 0x4UL : 0UL, MainForm.pr_ablauf_not_ok);
                Assert.Equal(wert, MainForm.myDaten.GetRSLMwDat().mw_rsl_peak);
                Assert.Equal(0.3f, MainForm.myDaten.GetRSLMwDat().gw_rsl);
            }
        }
        finally
        {
            MainForm.StopPruefSchleife();
        }
    }
}
