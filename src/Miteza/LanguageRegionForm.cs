/*
 * Shows either the UI language list or the list of specific cultures, depending on which panel
 * opened the form, and stores the choice when OK is pressed. The constructor fills the list and
 * preselects the current setting; the OK handler parses the selected entry back. Back closes with
 * Cancel and changes nothing.
 */
using System;
using System.Drawing;
using System.Globalization;
using System.Threading;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Auswahl der Sprache (aus dem System-Setup) oder, aus den Herstellerdaten (panel_hersteller_dat),
	/// der Landeskennung (LCID, IniST750LandesCode, geht in Ergebnisse.landeskenner).
	/// </summary>
	public class LanguageRegionForm : Form
	{
		private static readonly string[] sprachen = { "deutsch" };
		private static readonly string[] sprach_kultur = { "de" };

		private bool region;
		private ListBox listBox_auswahl;
		private Panel panel_main_tasten;
		private GradientFilledButton gradientFilledButton_back;
		private GradientFilledButton gradientFilledButton_ok;

		public LanguageRegionForm(string panel_name)
		{
			InitializeComponent();
			// Only the exact name panel_hersteller_dat selects region mode; any other name,
			// including null, shows the language list.
			region = (panel_name == "panel_hersteller_dat");

			if (region)
			{
				this.Text = Program.Texte.GetString("setup_frm_button_landeskennung_str");
				foreach (CultureInfo c in CultureInfo.GetCultures(CultureTypes.SpecificCultures))
				{
					// Each entry starts with the culture name followed by two spaces, e.g. "de-DE
					// German (Germany)  (1031)". The OK handler relies on the name ending at the
					// first space.
					int i = listBox_auswahl.Items.Add(c.Name + "  " + c.DisplayName + "  (" + c.LCID + ")");
					if (c.LCID == IniST750.IniST750LandesCode)
					{
						listBox_auswahl.SelectedIndex = i;
					}
				}
			}
			else
			{
				this.Text = Program.Texte.GetString("setup_frm_button_sprache_str");
				listBox_auswahl.Items.AddRange(sprachen);
				// IndexOf returns -1 when the stored language is not in sprachen; Math.Max turns
				// that into 0, so the first language is preselected.
				listBox_auswahl.SelectedIndex = Math.Max(0, Array.IndexOf(sprachen, IniConfig.SystemSprache));
			}
		}

		private void gradientFilledButton_ok_Click(object sender, EventArgs e)
		{
			if (listBox_auswahl.SelectedItem != null)
			{
				string auswahl = (string)listBox_auswahl.SelectedItem;
				if (region)
				{
					// Substring up to the first space recovers the name, e.g. "de-DE", and its
					// LCID (1031) is what gets stored.
					IniST750.IniST750LandesCode = (uint)CultureInfo.GetCultureInfo(auswahl.Substring(0, auswahl.IndexOf(' '))).LCID;
				}
				else
				{
					IniConfig.SystemSprache = auswahl;
					// sprachen and sprach_kultur are parallel arrays, so the list index picks the
					// matching culture code. Both arrays must grow together.
					Thread.CurrentThread.CurrentUICulture = new CultureInfo(sprach_kultur[listBox_auswahl.SelectedIndex]);
				}
			}
			// OK closes the form even when nothing is selected, and the settings then stay
			// unchanged.
			this.DialogResult = DialogResult.OK;
		}

		protected override void OnPaintBackground(PaintEventArgs e)
		{
			Bitmap bmp = new Bitmap(this.Width, this.Height);
			Graphics graph = Graphics.FromImage(bmp);
			GradientFill.Fill(graph, ClientRectangle, Color.White, Color.DarkGray, GradientFill.FillDirection.TopToBottom);
			e.Graphics.DrawImage(bmp, 0, 0);
			graph.Dispose();
			bmp.Dispose();
		}

		private void InitializeComponent()
		{
			this.listBox_auswahl = new ListBox();
			this.panel_main_tasten = new Panel();
			this.gradientFilledButton_back = new GradientFilledButton();
			this.gradientFilledButton_ok = new GradientFilledButton();
			this.SuspendLayout();

			this.listBox_auswahl.Name = "listBox_auswahl";
			this.listBox_auswahl.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.listBox_auswahl.Bounds = new Rectangle(10, 8, 300, 164);
			this.listBox_auswahl.HorizontalScrollbar = true;

			// Tastenleiste wie in den Formularen des Handgeraets: 320 breit, Tasten 80x36.
			this.panel_main_tasten.Name = "panel_main_tasten";
			this.panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_ok);

			this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			this.gradientFilledButton_back.StartColor = Konstanten.BackButtonStartColor;
			this.gradientFilledButton_back.EndColor = Konstanten.BackButtonEndColor;
			this.gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");
			this.gradientFilledButton_back.DialogResult = DialogResult.Cancel;

			this.gradientFilledButton_ok.Name = "gradientFilledButton_ok";
			this.gradientFilledButton_ok.Bounds = new Rectangle(240, 0, 80, 36);
			this.gradientFilledButton_ok.StartColor = Konstanten.OkButtonStartColor;
			this.gradientFilledButton_ok.EndColor = Konstanten.OkButtonEndColor;
			this.gradientFilledButton_ok.Text = "OK";
			this.gradientFilledButton_ok.Click += new EventHandler(this.gradientFilledButton_ok_Click);

			this.ControlBox = false;
			this.FormBorderStyle = FormBorderStyle.FixedSingle;
			// Bildschirm des Handgeraets: 320x240.
			this.Width = 320;
			this.Height = 240;
			this.Controls.Add(this.listBox_auswahl);
			this.Controls.Add(this.panel_main_tasten);
			this.Name = "LanguageRegionForm";
			this.ResumeLayout(false);
		}
	}
}
