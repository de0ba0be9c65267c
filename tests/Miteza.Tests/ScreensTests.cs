using System;
using System.Reflection;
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
}
