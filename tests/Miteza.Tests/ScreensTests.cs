/*
 * Drives three screens directly, without a running message loop. Klick calls the protected OnClick
 * by reflection, so Click handlers run just as for a tap. Finde searches nested controls by name
 * and takes the first match. The tests cover the on-screen keyboard filling a field,
 * TransparentLabel painting compared pixel by pixel with a plain DrawString, and a region choice
 * being stored as a numeric locale identifier.
 */
using System;
using System.Drawing;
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

    /// <summary>
    /// The search includes child controls; if no control has the name, index 0 throws instead of
    /// returning null.
    /// </summary>
    static Control Finde(Form f, string name)
    {
        return f.Controls.Find(name, true)[0];
    }

    // Bildschirmtastatur: Tasten fuellen das Feld bis zur Feldlaenge, ← loescht das letzte Zeichen.
    [Fact]
    public void TastaturFuelltFeld()
    {
        EingabeForm eg = new EingabeForm();
        // The field starts as "7" with length 3. Keys 1, 2 and 3 then give "71", "712", and "712"
        // again, because the third key no longer fits.
        eg.PutInputText("7", 3, '\0');
        eg.SetInputForm('N', 0f, 0f);
        Klick(Finde(eg, "taste_1"));
        Klick(Finde(eg, "taste_2"));
        Klick(Finde(eg, "taste_3"));
        Assert.Equal("712", eg.GetInputText);
        Klick(Finde(eg, "button_del"));
        Assert.Equal("71", eg.GetInputText);
    }

    class Zeichner : TransparentLabel
    {
        /// <summary>
        /// Exposes the protected OnPaint, so the label can draw over its client rectangle onto any
        /// Graphics.
        /// </summary>
        public void Male(Graphics g) { OnPaint(new PaintEventArgs(g, ClientRectangle)); }
    }

    static Bitmap Bild(Action<Graphics> malen)
    {
        // Made the same 40×40 size as the label, so that every pixel the label can paint is
        // compared.
        Bitmap b = new Bitmap(40, 40);
        using (Graphics g = Graphics.FromImage(b)) { g.Clear(Color.White); malen(g); }
        return b;
    }

    // Transparente Beschriftung: ein Wort breiter als das Feld steht ganz in der ersten Zeile.
    [Fact]
    public void LangesWortBleibtGanz()
    {
        Form f = new Form();
        Zeichner l = new Zeichner { Text = "Schutzleiterwiderstand", ForeColor = Color.Black, Width = 40, Height = 40 };
        f.Controls.Add(l);
        f.Show();
        // The label paints twice onto one bitmap, so the pixel check also requires a repeated
        // paint to leave the same image as a single DrawString.
        Bitmap ist = Bild(g => { l.Male(g); l.Male(g); });
        Bitmap soll = Bild(g => g.DrawString(l.Text, l.Font, Brushes.Black, 0, 0));
        f.Close();
        for (int x = 0; x < 40; x++)
            for (int y = 0; y < 40; y++) Assert.Equal(soll.GetPixel(x, y), ist.GetPixel(x, y));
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
                // de-CH has the Windows LCID 2055, which is what the assertion expects.
                if (eintrag.StartsWith("de-CH ")) liste.SelectedItem = eintrag;
            }
            Klick(Finde(f, "gradientFilledButton_ok"));
            Assert.Equal(2055u, IniST750.IniST750LandesCode);
        }
        finally
        {
            // Restored in finally because the value is static and the other tests read it.
            IniST750.IniST750LandesCode = vorher;
        }
    }
}
