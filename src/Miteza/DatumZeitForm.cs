/*
 * Dialog that sets the device's local clock. Both pickers start at the current time. OK joins the
 * date part of one with the time of day of the other, passes the result to SetLocalTime and closes
 * with OK. Back closes with Cancel and changes nothing.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Datum und Uhrzeit des Geraets einstellen (SetLocalTime des Handgeraets).
	/// </summary>
	public class DatumZeitForm : Form
	{
		private DateTimePicker dateTimePicker_datum;
		private DateTimePicker dateTimePicker_zeit;
		private Panel panel_main_tasten;
		private GradientFilledButton gradientFilledButton_back;
		private GradientFilledButton gradientFilledButton_ok;

		public DatumZeitForm()
		{
			InitializeComponent();
			dateTimePicker_datum.Value = DateTime.Now;
			dateTimePicker_zeit.Value = DateTime.Now;
		}

		private void gradientFilledButton_ok_Click(object sender, EventArgs e)
		{
			// Only the first picker's date and the second picker's time are used, e.g. that day at
			// midnight plus a TimeOfDay of 14:30:00 gives that day at 14:30.
			DateTime d = dateTimePicker_datum.Value.Date + dateTimePicker_zeit.Value.TimeOfDay;
			Win32ApiPInvoke.SetLocalTime(d);
			this.DialogResult = DialogResult.OK;
		}

		protected override void OnPaintBackground(PaintEventArgs e)
		{
			// The gradient is drawn into an off-screen bitmap the size of the form and copied with
			// one DrawImage call, then both are disposed.
			Bitmap bmp = new Bitmap(this.Width, this.Height);
			Graphics graph = Graphics.FromImage(bmp);
			GradientFill.Fill(graph, ClientRectangle, Color.White, Color.DarkGray, GradientFill.FillDirection.TopToBottom);
			e.Graphics.DrawImage(bmp, 0, 0);
			graph.Dispose();
			bmp.Dispose();
		}

		private void InitializeComponent()
		{
			this.dateTimePicker_datum = new DateTimePicker();
			this.dateTimePicker_zeit = new DateTimePicker();
			this.panel_main_tasten = new Panel();
			this.gradientFilledButton_back = new GradientFilledButton();
			this.gradientFilledButton_ok = new GradientFilledButton();
			this.SuspendLayout();

			this.dateTimePicker_datum.Font = new Font("Arial", 10F, FontStyle.Bold);
			this.dateTimePicker_datum.Format = DateTimePickerFormat.Short;
			this.dateTimePicker_datum.Bounds = new Rectangle(70, 16, 180, 24);

			this.dateTimePicker_zeit.Font = new Font("Arial", 10F, FontStyle.Bold);
			this.dateTimePicker_zeit.Format = DateTimePickerFormat.Time;
			this.dateTimePicker_zeit.ShowUpDown = true;
			this.dateTimePicker_zeit.Bounds = new Rectangle(70, 70, 180, 24);

			this.panel_main_tasten.Name = "panel_main_tasten";
			this.panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_ok);

			this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			this.gradientFilledButton_back.StartColor = Konstanten.BackButtonStartColor;
			this.gradientFilledButton_back.EndColor = Konstanten.BackButtonEndColor;
			this.gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");
			this.gradientFilledButton_back.DialogResult = DialogResult.Cancel;

			this.gradientFilledButton_ok.Bounds = new Rectangle(240, 0, 80, 36);
			this.gradientFilledButton_ok.StartColor = Konstanten.OkButtonStartColor;
			this.gradientFilledButton_ok.EndColor = Konstanten.OkButtonEndColor;
			this.gradientFilledButton_ok.Text = "OK";
			this.gradientFilledButton_ok.Click += new EventHandler(this.gradientFilledButton_ok_Click);

			this.ControlBox = false;
			this.FormBorderStyle = FormBorderStyle.FixedSingle;
			this.Width = 320;
			this.Height = 240;
			this.Controls.Add(this.dateTimePicker_datum);
			this.Controls.Add(this.dateTimePicker_zeit);
			this.Controls.Add(this.panel_main_tasten);
			this.Name = "DatumZeitForm";
			this.Text = Program.Texte.GetString("setup_frm_label_ger_datum");
			this.ResumeLayout(false);
		}
	}
}
