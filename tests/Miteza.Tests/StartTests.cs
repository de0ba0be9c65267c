using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Miteza;
using Xunit;

// The start of Miteza and the hand-held's platform, driven through MainForm as a user would.
public class StartTests : IClassFixture<StartTests.Ende>
{
    static MainForm main;

    // Disposes the forms after the class: their finalizers would dispose them on another thread when the test domain unloads.
    public class Ende : IDisposable { public void Dispose() => main?.Dispose(); }

    // The device stand-ins of PortsTests (one set per process: fixed ports), before MainForm's ports open.
    static StartTests() => System.Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(typeof(PortsTests).TypeHandle);

    static MainForm Main()
    {
        if (main == null)
        {
            Program.frmSplash.Show();
            MainForm.myMessPort.InitMessPort();   // to the stand-in, if an earlier class opened the port before it was set
            main = new MainForm();
            MitDialog(main.Show);
            Application.DoEvents();
            MainForm.StopWatchDog();
        }
        return main;
    }

    static T Feld<T>(object o, string name) =>
        (T)o.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public).GetValue(o);

    static void Klick(Control c) =>
        typeof(Control).GetMethod("OnClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(c, new object[] { EventArgs.Empty });

    static List<Form> KlickMitDialog(Control c, Action<Form> imDialog = null) => MitDialog(() => Klick(c), imDialog);

    // Runs a and closes every dialog it opens (a message box of a missing device, too), after imDialog has worked in it;
    // returns the dialogs seen.
    static List<Form> MitDialog(Action a, Action<Form> imDialog = null)
    {
        var gesehen = new List<Form>();
        var t = new Timer { Interval = 300 };
        t.Tick += (s, e) =>
        {
            foreach (Form f in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList())
            {
                gesehen.Add(f);
                imDialog?.Invoke(f);
                f.Close();
            }
        };
        t.Start();
        a();
        t.Stop();
        return gesehen;
    }

    [Fact]
    public void Splash_laeuft_und_MainForm_erscheint()
    {
        MainForm m = Main();
        Assert.True(Program.frmSplash.IsDisposed);
        Assert.True(m.Visible);
        Assert.True(Feld<Panel>(m, "main_panel").Visible);
    }

    [Fact]
    public void VDE_und_Schutzklasse_waehlen()
    {
        MainForm m = Main();
        Klick(Feld<GradientFilledButton>(m, "gradientFilledButton_vde_751"));
        Assert.True(Feld<Panel>(m, "sk_panel").Visible);
        Assert.False(Feld<GradientFilledButton>(m, "gradientFilledButton_sk3").Visible);
        KlickMitDialog(Feld<GradientFilledButton>(m, "gradientFilledButton_sk1"));
        Assert.True(Feld<Panel>(m, "panel_man_test").Visible);
        Assert.EndsWith(Program.Texte.GetString("main_frm_sk1_str"), m.Text);
        Klick(Feld<GradientFilledButton>(m, "gradientFilledButton_back"));
        Klick(Feld<GradientFilledButton>(m, "gradientFilledButton_back"));
        Assert.True(Feld<Panel>(m, "main_panel").Visible);
    }

    [Fact]
    public void Setup_und_Hilfe_oeffnen()
    {
        MainForm m = Main();
        Assert.Contains(KlickMitDialog(Feld<GradientFilledButton>(m, "gradientFilledButton_setup")), f => f is SetupForm);
        MainForm.setupFrm.Dispose();
        MainForm.setupFrm = null;
        ListBox liste = null;
        int rechts = -1, links = -1;
        TextBox text = null;
        bool bild = false;
        KlickMitDialog(Feld<GradientFilledButton>(m, "gradientFilledButton_info"), h =>
        {
            liste = Feld<ListBox>(h, "listBox_hilfe_auswahl");
            Klick(Feld<GradientFilledButton>(h, "gradientFilledButton_right"));
            rechts = liste.SelectedIndex;
            Klick(Feld<GradientFilledButton>(h, "gradientFilledButton_left"));
            links = liste.SelectedIndex;
            Klick(Feld<GradientFilledButton>(h, "gradientFilledButton_ok"));
            text = Feld<TextBox>(h, "textBox_hilfe");
            Klick(Feld<GradientFilledButton>(h, "gradientFilledButton_bild_text"));
            bild = Feld<PictureBox>(h, "hilfe_pictureBox").Visible;
        });
        Assert.True(liste.Items.Count > 5);
        Assert.Equal(1, rechts);
        Assert.Equal(0, links);
        Assert.Equal(Program.Texte.GetString("hilfs_frm_str_text_allgem"), text.Text);
        Assert.True(bild);
    }

    // Help on a new appliance (topic 0x23, as AutoForm's Info on its appliance panel and the help lists open it).
    [Fact]
    public void Hilfe_zum_neuen_Geraet()
    {
        using (HilfeForm h = new HilfeForm(0x23))
        {
            h.Show();
            Assert.Equal(Program.Texte.GetString("hilfs_frm_str_text_new_ger"), Feld<TextBox>(h, "textBox_hilfe").Text);
        }
    }

    [Fact]
    public void Akkuwarnung_mit_Countdown()
    {
        Main();
        string datei = Path.GetTempFileName();
        Environment.SetEnvironmentVariable("MITEZA_PLATFORM_STATE", datei);
        try
        {
            File.WriteAllText(datei, "netz=0\nakku_leer=0\n");
            MainForm.Akku_Check(true);
            Assert.True(MainForm.AkkuFrm.Visible);
            Assert.Equal(Program.Texte.GetString("akku_msg_1"), MainForm.AkkuFrm.Text);
            File.WriteAllText(datei, "netz=0\nakku_leer=1\n");
            MainForm.Akku_Check(true);
            Assert.Equal(Program.Texte.GetString("akku_msg_3"), MainForm.AkkuFrm.Text);
            Assert.StartsWith("00:29:", MainForm.AkkuFrm.label_zeit.Text);
            // The second stage waits 30 s after the first.
            MainForm.Akku_Check(true);
            Assert.Equal(Program.Texte.GetString("akku_msg_3"), MainForm.AkkuFrm.Text);
        }
        finally
        {
            Environment.SetEnvironmentVariable("MITEZA_PLATFORM_STATE", null);
            MainForm.batterie_betrieb_on = MainForm.low_batterie1 = MainForm.low_batterie2 = false;
            MainForm.AkkuFrm.Dispose();
            MainForm.AkkuFrm = null;
            File.Delete(datei);
        }
    }
}
