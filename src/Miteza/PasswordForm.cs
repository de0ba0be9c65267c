/*
 * Reads a password through one or two masked text boxes and lets the shared on-screen keyboard
 * edit whichever box last had focus. Each time the form becomes visible it refills the first box
 * from Passwort1 and clears the second. Callers therefore set Passwort1 and PasswortCheck before
 * ShowDialog and read Passwort1 afterwards.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Passworteingabe. Ohne PasswortCheck wird Passwort1 geprueft: das Systempasswort gibt
	/// passwort_status 1, das Herstellerpasswort 2, ein falsches laesst das Fenster offen (kein OK).
	/// Mit PasswortCheck wird ein neues Passwort zweimal eingegeben; OK nur, wenn beide gleich sind.
	/// </summary>
	public class PasswordForm : Form
	{
		public string Passwort1 = "";
		public bool PasswortCheck = false;

		private Label label_passwort1;
		private Label label_passwort2;
		private TextBox textBox_passwort1;
		private TextBox textBox_passwort2;
		private Panel panel_main_tasten;
		private GradientFilledButton gradientFilledButton_back;
		private GradientFilledButton gradientFilledButton_eingabe;
		private GradientFilledButton gradientFilledButton_ok;
		/// <summary>
		/// The box the Eingabe button edits; it follows focus and is reset to the first box on each
		/// show.
		/// </summary>
		private TextBox textBoxObj;

		public PasswordForm(bool passwort_check)
		{
			PasswortCheck = passwort_check;
			InitializeComponent();
		}

		private void PasswordForm_VisibleChanged(object sender, EventArgs e)
		{
			if (!this.Visible)
			{
				return;
			}
			// Runs on every show, so a reused instance starts again with Passwort1 and an empty
			// confirmation box.
			textBox_passwort1.Text = Passwort1;
			textBox_passwort2.Text = "";
			label_passwort2.Visible = PasswortCheck;
			textBox_passwort2.Visible = PasswortCheck;
			textBoxObj = textBox_passwort1;
			textBox_passwort1.Focus();
		}

		private void textBox_GotFocus(object sender, EventArgs e)
		{
			textBoxObj = (TextBox)sender;
		}

		private void gradientFilledButton_eingabe_Click(object sender, EventArgs e)
		{
			if (MainForm.egFrm == null)
			{
				// The keyboard form is created once and then kept in MainForm.egFrm for later
				// calls.
				MainForm.egFrm = new EingabeForm();
			}
			MainForm.egFrm.PutInputText(textBoxObj.Text, textBoxObj.MaxLength, textBoxObj.PasswordChar);
			MainForm.egFrm.SetInputForm('A');
			if (MainForm.egFrm.ShowDialog() == DialogResult.OK)
			{
				// Cancel in the keyboard leaves the text box unchanged.
				textBoxObj.Text = MainForm.egFrm.GetInputText;
			}
		}

		private void gradientFilledButton_ok_Click(object sender, EventArgs e)
		{
			Passwort1 = textBox_passwort1.Text;

			if (PasswortCheck)
			{
				if (Passwort1 != "" && Passwort1 == textBox_passwort2.Text)
				{
					this.DialogResult = DialogResult.OK;
					return;
				}
			}
			else if (Passwort1 == Konstanten.GeheimPasswort)
			{
				// The fixed password is tested before the system password, so if both were equal,
				// status 2 would be set.
				MainForm.passwort_status = 2;
				this.DialogResult = DialogResult.OK;
				return;
			}
			else if (Passwort1 == IniConfig.SystemPasswort)
			{
				MainForm.passwort_status = 1;
				this.DialogResult = DialogResult.OK;
				return;
			}

			// Reached on a wrong password, and in check mode on an empty or mismatched pair.
			// DialogResult stays unset, so the form stays open, and both boxes are cleared.
			MainForm.myMessageBox.Show(Program.Texte.GetString("pass_frm_str_falsch"), Program.Texte.GetString("msg_str_caption_2"),
			                           MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1);
			textBox_passwort1.Text = "";
			textBox_passwort2.Text = "";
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
			this.label_passwort1 = new Label();
			this.label_passwort2 = new Label();
			this.textBox_passwort1 = new TextBox();
			this.textBox_passwort2 = new TextBox();
			this.panel_main_tasten = new Panel();
			this.gradientFilledButton_back = new GradientFilledButton();
			this.gradientFilledButton_eingabe = new GradientFilledButton();
			this.gradientFilledButton_ok = new GradientFilledButton();
			this.SuspendLayout();

			this.label_passwort1.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.label_passwort1.Bounds = new Rectangle(4, 42, 146, 20);
			this.label_passwort1.BackColor = Color.Transparent;
			this.label_passwort1.Text = Program.Texte.GetString("pass_frm_str_label_passwort1_1");

			this.label_passwort2.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.label_passwort2.Bounds = new Rectangle(4, 92, 146, 20);
			this.label_passwort2.BackColor = Color.Transparent;
			this.label_passwort2.Text = Program.Texte.GetString("pass_frm_str_label_passwort2");

			this.textBox_passwort1.Name = "textBox_passwort1";
			this.textBox_passwort1.Font = new Font("Arial", 10F, FontStyle.Bold);
			this.textBox_passwort1.Bounds = new Rectangle(150, 40, 160, 22);
			this.textBox_passwort1.PasswordChar = '*';
			this.textBox_passwort1.MaxLength = 20;
			this.textBox_passwort1.GotFocus += new EventHandler(this.textBox_GotFocus);

			this.textBox_passwort2.Name = "textBox_passwort2";
			this.textBox_passwort2.Font = new Font("Arial", 10F, FontStyle.Bold);
			this.textBox_passwort2.Bounds = new Rectangle(150, 90, 160, 22);
			this.textBox_passwort2.PasswordChar = '*';
			this.textBox_passwort2.MaxLength = 20;
			this.textBox_passwort2.GotFocus += new EventHandler(this.textBox_GotFocus);

			this.panel_main_tasten.Name = "panel_main_tasten";
			this.panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_eingabe);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_ok);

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

			this.gradientFilledButton_ok.Name = "gradientFilledButton_ok";
			this.gradientFilledButton_ok.Bounds = new Rectangle(240, 0, 80, 36);
			this.gradientFilledButton_ok.StartColor = Konstanten.OkButtonStartColor;
			this.gradientFilledButton_ok.EndColor = Konstanten.OkButtonEndColor;
			this.gradientFilledButton_ok.Text = "OK";
			this.gradientFilledButton_ok.Click += new EventHandler(this.gradientFilledButton_ok_Click);

			this.ControlBox = false;
			this.FormBorderStyle = FormBorderStyle.FixedSingle;
			this.Width = 320;
			this.Height = 240;
			this.Controls.Add(this.label_passwort1);
			this.Controls.Add(this.label_passwort2);
			this.Controls.Add(this.textBox_passwort1);
			this.Controls.Add(this.textBox_passwort2);
			this.Controls.Add(this.panel_main_tasten);
			this.Name = "PasswordForm";
			this.Text = Program.Texte.GetString("setup_frm_button_passwort_str");
			this.VisibleChanged += new EventHandler(this.PasswordForm_VisibleChanged);
			this.ResumeLayout(false);
		}
	}
}
