/*
 * Lets the user pick one float field of KalibrDat whose name starts with kor_faktor, view its
 * value and send a new one to the device. The list is built by reflection once in the constructor.
 * Each time the form becomes visible, block 47 is read and the shown value is refreshed. Sending
 * writes the field into the data, stores it back, sends block 47 and reads it again, so the text
 * box shows what the device then holds.
 */
using System;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Endwertkalibrierung: die Korrekturfaktoren (kor_faktor_*) der KalibrDat werden vom Messgeraet
	/// gelesen (Block 47), einzeln geaendert und zurueckgesendet.
	/// </summary>
	public class KalibrierForm : Form
	{
		private ComboBox comboBox_faktor;
		private TextBox textBox_wert;
		private Panel panel_main_tasten;
		private GradientFilledButton gradientFilledButton_back;
		private GradientFilledButton gradientFilledButton_eingabe;
		private GradientFilledButton gradientFilledButton_senden;

		public KalibrierForm()
		{
			InitializeComponent();
			// GetFields without arguments returns only public fields, so only public kor_faktor
			// floats are listed.
			foreach (FieldInfo f in typeof(KalibrDat).GetFields())
			{
				if (f.FieldType == typeof(float) && f.Name.StartsWith("kor_faktor"))
				{
					comboBox_faktor.Items.Add(f.Name);
				}
			}
		}

		private void KalibrierForm_VisibleChanged(object sender, EventArgs e)
		{
			if (this.Visible)
			{
				MainForm.myMessPort.ReadDaten(false, 47, Daten.NACH_11_KALIB);
				if (comboBox_faktor.SelectedIndex < 0 && comboBox_faktor.Items.Count > 0)
				{
					// This assignment already raises SelectedIndexChanged. The explicit call below
					// also refreshes the value when the index was set before, after the new read.
					comboBox_faktor.SelectedIndex = 0;
				}
				comboBox_faktor_SelectedIndexChanged(this, EventArgs.Empty);
			}
		}

		private void comboBox_faktor_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (comboBox_faktor.SelectedItem != null)
			{
				// Holding the data as object lets GetValue here, and SetValue in the send handler,
				// work on one instance, which is the one passed on to SetKalibrDat.
				object kalibr = MainForm.myDaten.GetKalibrDat();
				// The value is shown with five decimals, so 1.0234567 reads 1.02346.
				textBox_wert.Text = ((float)typeof(KalibrDat).GetField((string)comboBox_faktor.SelectedItem).GetValue(kalibr)).ToString("0.00000");
			}
		}

		private void gradientFilledButton_eingabe_Click(object sender, EventArgs e)
		{
			if (MainForm.egFrm == null)
			{
				MainForm.egFrm = new EingabeForm();
			}
			MainForm.egFrm.PutInputText(textBox_wert.Text, 12, '\0');
			MainForm.egFrm.SetInputForm('N', 0f, 0f);
			// Only OK copies the entered text into the box. Cancelling leaves the old value.
			if (MainForm.egFrm.ShowDialog() == DialogResult.OK)
			{
				textBox_wert.Text = MainForm.egFrm.GetInputText;
			}
		}

		private void gradientFilledButton_senden_Click(object sender, EventArgs e)
		{
			float wert;
			// Nothing is sent if no factor is selected or the text does not parse as a float in
			// the current culture.
			if (comboBox_faktor.SelectedItem == null || !float.TryParse(textBox_wert.Text, out wert))
			{
				return;
			}
			object kalibr = MainForm.myDaten.GetKalibrDat();
			typeof(KalibrDat).GetField((string)comboBox_faktor.SelectedItem).SetValue(kalibr, wert);
			MainForm.myDaten.SetKalibrDat((KalibrDat)kalibr);
			MainForm.myMessPort.SendKalibrDat(47);
			// Reading block 47 back after sending lets the refresh below show the value the device
			// returns, not the one typed.
			MainForm.myMessPort.ReadDaten(false, 47, Daten.NACH_11_KALIB);
			comboBox_faktor_SelectedIndexChanged(this, EventArgs.Empty);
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

		/// <summary>
		/// The back button has no Click handler. It closes the form only through its DialogResult
		/// of Cancel, which GradientFilledButton.OnClick passes to the form.
		/// </summary>
		private void InitializeComponent()
		{
			this.comboBox_faktor = new ComboBox();
			this.textBox_wert = new TextBox();
			this.panel_main_tasten = new Panel();
			this.gradientFilledButton_back = new GradientFilledButton();
			this.gradientFilledButton_eingabe = new GradientFilledButton();
			this.gradientFilledButton_senden = new GradientFilledButton();
			this.SuspendLayout();

			this.comboBox_faktor.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.comboBox_faktor.DropDownStyle = ComboBoxStyle.DropDownList;
			this.comboBox_faktor.Bounds = new Rectangle(10, 60, 210, 22);
			this.comboBox_faktor.SelectedIndexChanged += new EventHandler(this.comboBox_faktor_SelectedIndexChanged);

			this.textBox_wert.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.textBox_wert.Bounds = new Rectangle(230, 60, 80, 22);

			// Tastenleiste wie in den Formularen des Handgeraets: 320 breit, Tasten 80x36.
			this.panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_eingabe);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_senden);

			this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			this.gradientFilledButton_back.StartColor = Konstanten.BackButtonStartColor;
			this.gradientFilledButton_back.EndColor = Konstanten.BackButtonEndColor;
			this.gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");
			this.gradientFilledButton_back.DialogResult = DialogResult.Cancel;

			this.gradientFilledButton_eingabe.Bounds = new Rectangle(160, 0, 80, 36);
			this.gradientFilledButton_eingabe.StartColor = Konstanten.EingabeButtonStartColor;
			this.gradientFilledButton_eingabe.EndColor = Konstanten.EingabeButtonEndColor;
			this.gradientFilledButton_eingabe.Text = Program.Texte.GetString("button_eingabe_str");
			this.gradientFilledButton_eingabe.Click += new EventHandler(this.gradientFilledButton_eingabe_Click);

			this.gradientFilledButton_senden.Bounds = new Rectangle(240, 0, 80, 36);
			this.gradientFilledButton_senden.StartColor = Konstanten.SaveButtonStartColor;
			this.gradientFilledButton_senden.EndColor = Konstanten.SaveButtonEndColor;
			this.gradientFilledButton_senden.Text = "OK";
			this.gradientFilledButton_senden.Click += new EventHandler(this.gradientFilledButton_senden_Click);

			this.ControlBox = false;
			this.FormBorderStyle = FormBorderStyle.FixedSingle;
			// Bildschirm des Handgeraets: 320x240.
			this.Width = 320;
			this.Height = 240;
			this.Controls.Add(this.comboBox_faktor);
			this.Controls.Add(this.textBox_wert);
			this.Controls.Add(this.panel_main_tasten);
			this.Name = "KalibrierForm";
			this.Text = Program.Texte.GetString("setup_frm_button_full_scall_kalibr_str");
			this.VisibleChanged += new EventHandler(this.KalibrierForm_VisibleChanged);
			this.ResumeLayout(false);
		}
	}
}
