using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Miteza;
using Xunit;

// The port classes share MainForm's static devices, so no two tests may run at once.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

// Miteza's port classes against the device stand-ins (stubs/Devices), started in this process.
public class PortsTests
{
    static readonly string Pruefling = Path.GetTempFileName(), Druck = Path.GetTempFileName();
    static Devices.RfidLeser rfid;
    static Devices.Scanner scanner;

    static PortsTests()
    {
        // For example, n = 2 sets MITEZA_COM2 to "50202".
        foreach (int n in new[] { 2, 3, 8 }) Environment.SetEnvironmentVariable("MITEZA_COM" + n, (50200 + n).ToString());
        // Passing null deletes the variable, so no value left in the environment can override
        // COM7.
        Environment.SetEnvironmentVariable("MITEZA_COM7", null);   // the Bluetooth printer: port 50007 from bluetooth-devices.txt
        new Devices.Messgeraet(new Devices.Anschluss(3), Pruefling);
        rfid = new Devices.RfidLeser(new Devices.Anschluss(8));
        // A single Anschluss serves both the scanner and the printer on COM2.
        Devices.Anschluss com2 = new Devices.Anschluss(2);
        scanner = new Devices.Scanner(com2);
        new Devices.Drucker(com2, Druck);
        new Devices.Drucker(new Devices.Anschluss(7), Druck);
    }

    /// <summary>
    /// Reads a private instance field by name; GetField gives null for a wrong name, so a misspelt
    /// field fails here with a NullReferenceException.
    /// </summary>
    static T Feld<T>(object o, string name) =>
        (T)o.GetType().GetField(name, BindingFlags.Instance | BindingFlags.NonPublic).GetValue(o);

    /// <summary>
    /// Each RFID test calls this so that it starts from a newly opened port, whatever an earlier
    /// test, such as the one that silences the reader, left behind.
    /// </summary>
    static void RfidBereit()
    {
        MainForm.myRFIDPort.CloseRFIDPort();
        MainForm.myRFIDPort.InitRFIDPort();
        Thread.Sleep(300);
        MainForm.myRfid.Init();
    }

    [Fact]
    public void Grunddaten_vom_Messgeraet()
    {
        MainForm.myMessPort.InitMessPort();
        Assert.True(MainForm.ReadGrunddaten(true, false));
        Assert.Equal("1.05", MainForm.myDaten.ByteArrayToString(MainForm.myDaten.GetGerVersDat().s_vers));
        Assert.Equal(1, MainForm.myDaten.GetKalibrDat().kalibr_flag);
        Assert.Equal(0.3f, MainForm.myDaten.GetRSLGwDat().gw_rsl);
        // With no test identifier, as after the start, the control block still takes its 30 bytes.
        MainForm.myDaten.SetTestKenner(null);
        SteuerDat steuer = MainForm.myDaten.GetSteuerDat();
        byte[] block = new byte[40];
        // Writing starts at offset 3, so the 30 bytes end at 33 and fit in the 40-byte block.
        Assert.Equal(30, MainForm.myDaten.WriteSteuerDat(ref block, 3, ref steuer, false));
    }

    [Fact]
    public void Gescannte_IdentNr_erreicht_wartende_Form()
    {
        // The setting is turned on only for this test and cleared again at 730.
        MainForm.myDaten.SetSysEinstellung(256);
        MainForm.InitRS232Port();
        PrueflingsAuswahl f = new PrueflingsAuswahl();
        f.Show();
        // The test shows the new-device panel, whose ident text box is where the scanned number is
        // expected to arrive.
        Feld<Panel>(f, "panel_new_ger").Visible = true;
        MainForm.myScanerPort.myPrueflingsAuswahlForm = f;
        TextBox ident = Feld<TextBox>(f, "textBox_ger_ident_nr");
        // At most 50 passes of 100 ms, about 5 s in all, with a scan sent at passes 0, 10, 20, 30
        // and 40. DoEvents lets messages posted to the form run on this thread, so the text box
        // can change while the loop waits.
        for (int i = 0; i < 50 && ident.Text != "4711"; i++)
        {
            if (i % 10 == 0) scanner.Scanne("4711");
            Application.DoEvents();
            Thread.Sleep(100);
        }
        // Cleanup comes before the assertion because a failing Assert throws and would skip it.
        MainForm.myScanerPort.myPrueflingsAuswahlForm = null;
        MainForm.myDaten.ClrSysEinstellung(256);
        f.Close();
        Assert.Equal("4711", ident.Text);
    }

    [Fact]
    public void RfidTag_schreiben_und_lesen()
    {
        RfidBereit();
        rfid.Zeige("E004010012345678");
        Thread.Sleep(2000);
        // The device data is cleared before writing, and again at 751 before reading, so the
        // asserted values can only have come from the tag.
        MainForm.myRfid.ClrGeraeteDat();
        GeraeteDat g = MainForm.myRfid.GetGeraeteDat();
        g.ident_nr = "RF-4711";
        g.hersteller = "Hersteller";
        MainForm.myRfid.SetGeraeteDat(g);
        // Each request is raised with SetReadWriteKennung(n, true), and the test waits until the
        // same number is reported back as false before it raises the next one.
        MainForm.myRfid.SetReadWriteKennung(13, true);
        Assert.True(MainForm.myRfid.WaitReadWriteChange(13, false));
        MainForm.myRfid.SetReadWriteKennung(16, true);
        Assert.True(MainForm.myRfid.WaitReadWriteChange(16, false));

        MainForm.myRfid.ClrGeraeteDat();
        MainForm.myRfid.SetReadWriteKennung(5, true);
        Assert.True(MainForm.myRfid.WaitReadWriteChange(5, false));
        Assert.Equal("RF-4711", MainForm.myRfid.GetGeraeteDat().ident_nr);
        Assert.Equal("Hersteller", MainForm.myRfid.GetGeraeteDat().hersteller);
    }

    [Fact]
    public void Ueberwachung_bemerkt_stummen_Leser()
    {
        RfidBereit();
        MainForm.myRfid.StartUeberwachungsTimeOut(500);
        // The reader stops answering after the 500 ms watch has started. The loop polls for up to
        // 80 passes of 100 ms, about 8 s, until the port is seen closed.
        rfid.Stumm = true;
        bool zu = false;
        for (int i = 0; i < 80 && !zu; i++)
        {
            Thread.Sleep(100);
            zu = !MainForm.myRFIDPort.IsOpen;
        }
        // The reader is made to talk again before the assertion, so later tests get an answering
        // reader even if this one fails.
        rfid.Stumm = false;
        Assert.True(zu);
    }

    // Setup: printer settings, search, choose the ASL printer, connect (no reset); then COM7 is bound as at the program's start.
    [Fact]
    public void Ergebnisblatt_ueber_Bluetooth_Drucker()
    {
        // These three settings are changed by the connect step and are restored in the finally
        // block.
        string name = IniConfig.BTDeviceNameDruckerPort, adresse = IniConfig.BTDeviceAdresseDruckerPort, pin = IniConfig.BTDevicePinCodeDruckerPort;
        MainForm.setup_parameter = 0;
        SetupForm s = new SetupForm();
        s.Show();
        // Calls a private click handler by name, with the form itself as sender.
        Action<string> rufe = h => typeof(SetupForm).GetMethod(h, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(s, new object[] { s, EventArgs.Empty });
        System.Windows.Forms.Timer nein = new System.Windows.Forms.Timer { Interval = 300 };
        // Any visible message box is answered No; BeginInvoke sets the result through the box's
        // own message loop.
        nein.Tick += (o, e) => { foreach (Form m in Application.OpenForms.OfType<MyMessageBox>().Where(m => m.Visible).ToList()) m.BeginInvoke(new MethodInvoker(() => m.DialogResult = DialogResult.No)); };
        try
        {
            rufe("button_sys_einst_Click");
            rufe("button_drucker_einst_Click");
            rufe("button_suchen_Click");
            Feld<ComboBox>(s, "comboBox_device_name").SelectedItem = "ASL Drucker";
            nein.Start();
            rufe("button_verbinden_Click");
            nein.Stop();
            // Connecting is expected to have stored the chosen device's address in IniConfig.
            Assert.Equal("0019010A0B0C", IniConfig.BTDeviceAdresseDruckerPort);
            BluetoothPort.CreateVitualPort("COM7", IniConfig.BTDeviceAdresseDruckerPort, IniConfig.BTDevicePinCodeDruckerPort);
            MainForm.myDruckerPort.InitDruckerPort("COM7");
        }
        finally
        {
            s.Close();
            IniConfig.BTDeviceNameDruckerPort = name; IniConfig.BTDeviceAdresseDruckerPort = adresse; IniConfig.BTDevicePinCodeDruckerPort = pin;
        }
        // The ident number set here is what the printed sheet must show.
        GeraeteDat g = MainForm.myDaten.GetGeraeteDat();
        g.ident_nr = "4712";
        MainForm.myDaten.SetGeraeteDat(g);
        try
        {
            MessWertAnzeige anzeige = new MessWertAnzeige();
            // The print handler is called with a null sender.
            typeof(MessWertAnzeige).GetMethod("button_drucken_Click", BindingFlags.Instance | BindingFlags.NonPublic)
                .Invoke(anzeige, new object[] { null, EventArgs.Empty });
        }
        finally
        {
            // The Bluetooth port is closed even if printing throws.
            BluetoothPort.Close();
        }
        // After a short pause the sheet must show 4712 after a colon at a line's end, and again as
        // a barcode marker.
        Thread.Sleep(300);
        string blatt = File.ReadAllText(Druck);
        Assert.Matches(@":\s*4712\n", blatt);
        Assert.Contains("[Barcode 4712]", blatt);
    }
}
