/*
 * On-screen keyboard dialog for editing one text field. The caller presets text, length limit and
 * password character with PutInputText, picks the layout with SetInputForm, shows the form and
 * reads GetInputText after OK. SetTasten rebuilds the key panel whenever the layout or the shift
 * state changes. Letter and digit keys insert their own caption, so the shift state decides the
 * inserted case. The bottom row of space, delete and clear keys sits on the form itself and is
 * never rebuilt.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Bildschirmtastatur. PutInputText uebergibt Text, Laenge und Passwortzeichen des Feldes,
	/// SetInputForm die Tastatur: 'N' Zifferntastatur, 'n' Ziffern zuerst (Buchstaben umschaltbar),
	/// 'A' Buchstaben. GetInputText liefert die Eingabe nach OK.
	/// </summary>
	public class EingabeForm : Form
	{
		/// <summary>
		/// SetTasten cuts this into the rows "789", "456", "123" and "-0", and adds the decimal
		/// separator to the last row.
		/// </summary>
		private const string TASTEN_NUM = "789456123-0";
		private static readonly string[] TASTEN_ALPHA = { "1234567890ß", "qwertzuiopü", "asdfghjklöä", "yxcvbnm,.-_" };

		/// <summary>
		/// Holds the mode from SetInputForm. After that it only decides whether the letters/digits
		/// toggle is shown.
		/// </summary>
		private char input_form = 'A';
		/// <summary>
		/// When true, SetTasten upper-cases the key captions. Each SetInputForm call resets it to
		/// false.
		/// </summary>
		private bool shift = false;

		private TextBox textBox_eingabe;
		private Panel panel_tasten;
		private Panel panel_main_tasten;
		private Button button_shift;
		private Button button_umschalt;
		private GradientFilledButton gradientFilledButton_back;
		private GradientFilledButton gradientFilledButton_ok;

		public EingabeForm()
		{
			InitializeComponent();
		}

		public string GetInputText
		{
			get { return textBox_eingabe.Text; }
		}

		public void PutInputText(string text, int max_laenge, char passwort_char)
		{
			textBox_eingabe.MaxLength = max_laenge;
			textBox_eingabe.PasswordChar = passwort_char;
			textBox_eingabe.Text = text;
		}

		public void SetInputForm(char form)
		{
			input_form = form;
			shift = false;
			// Only 'A' starts with letters; 'n' and 'N' both start on the digit pad.
			SetTasten(form == 'A');
		}

		/// <summary>
		/// min/max: Eingabebereich fuer 'N'; alle Aufrufer uebergeben 0, 0 (kein Bereich).
		/// </summary>
		public void SetInputForm(char form, float min, float max)
		{
			// min and max are not used; the call behaves like the one-argument overload.
			SetInputForm(form);
		}

		/// <summary>
		/// Baut die Tasten neu auf: Buchstabentastatur oder Ziffernblock (mit Dezimaltrennzeichen).
		/// </summary>
		private void SetTasten(bool alpha)
		{
			panel_tasten.Controls.Clear();
			string[] reihen = alpha ? TASTEN_ALPHA
			                        : new string[] { TASTEN_NUM.Substring(0, 3), TASTEN_NUM.Substring(3, 3), TASTEN_NUM.Substring(6, 3), TASTEN_NUM.Substring(9) + MainForm.DecimalSeparator() };
			// Widths fill the 306-pixel panel: 11 letter keys end at 10 × 28 + 26 = 306, and 3
			// digit keys end at 2 × 102 + 100 = 304.
			int breite = alpha ? 26 : 100;
			for (int r = 0; r < reihen.Length; r++)
			{
				for (int i = 0; i < reihen[r].Length; i++)
				{
					string zeichen = reihen[r].Substring(i, 1);
					Button taste = new Button();
					// The caption is the inserted text, because taste_Click passes Text to
					// Einfuegen.
					taste.Text = shift ? zeichen.ToUpper() : zeichen;
					taste.Name = "taste_" + zeichen;
					taste.Font = new Font("Arial", 10F, FontStyle.Bold);
					taste.Bounds = new Rectangle(i * (breite + 2), r * 30, breite, 28);
					taste.Click += new EventHandler(this.taste_Click);
					panel_tasten.Controls.Add(taste);
				}
			}
			// Buchstaben lassen sich nur bei 'A' und 'n' zuschalten, bei 'N' nicht.
			button_umschalt.Visible = (input_form != 'N');
			// The caption names the layout that a click switches to.
			button_umschalt.Text = alpha ? "123" : "ABC";
			button_shift.Visible = alpha;
		}

		private void taste_Click(object sender, EventArgs e)
		{
			Einfuegen(((Button)sender).Text);
		}

		private void Einfuegen(string zeichen)
		{
			// A key that would push the text past MaxLength is dropped whole, not cut short.
			if (textBox_eingabe.Text.Length + zeichen.Length <= textBox_eingabe.MaxLength)
			{
				textBox_eingabe.Text += zeichen;
			}
		}

		private void button_space_Click(object sender, EventArgs e)
		{
			Einfuegen(" ");
		}

		private void button_del_Click(object sender, EventArgs e)
		{
			if (textBox_eingabe.Text.Length > 0)
			{
				textBox_eingabe.Text = textBox_eingabe.Text.Substring(0, textBox_eingabe.Text.Length - 1);
			}
		}

		private void button_clr_Click(object sender, EventArgs e)
		{
			textBox_eingabe.Text = "";
		}

		private void button_shift_Click(object sender, EventArgs e)
		{
			shift = !shift;
			// Shift exists only on the letter layout, so the letters are rebuilt with the new
			// case.
			SetTasten(true);
		}

		private void button_umschalt_Click(object sender, EventArgs e)
		{
			// "ABC" means digits are showing, so this switches to letters; SetTasten then sets the
			// caption to "123".
			SetTasten(button_umschalt.Text == "ABC");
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

		private Button NeueTaste(string name, string text, Rectangle bounds, EventHandler click)
		{
			Button b = new Button();
			b.Name = name;
			b.Text = text;
			b.Font = new Font("Arial", 10F, FontStyle.Bold);
			b.Bounds = bounds;
			b.Click += click;
			// These keys go on the form, not on panel_tasten, so the Controls.Clear in SetTasten
			// leaves them in place.
			this.Controls.Add(b);
			return b;
		}

		/// <summary>
		/// Ends by building the letter layout, so a form shown without SetInputForm matches the 'A'
		/// default of input_form.
		/// </summary>
		private void InitializeComponent()
		{
			this.textBox_eingabe = new TextBox();
			this.panel_tasten = new Panel();
			this.panel_main_tasten = new Panel();
			this.gradientFilledButton_back = new GradientFilledButton();
			this.gradientFilledButton_ok = new GradientFilledButton();
			this.SuspendLayout();

			this.textBox_eingabe.Name = "textBox_eingabe";
			this.textBox_eingabe.Font = new Font("Arial", 10F, FontStyle.Bold);
			this.textBox_eingabe.Bounds = new Rectangle(3, 2, 306, 22);

			this.panel_tasten.Name = "panel_tasten";
			this.panel_tasten.Bounds = new Rectangle(3, 27, 306, 120);
			this.panel_tasten.BackColor = Color.Transparent;
			this.Controls.Add(this.textBox_eingabe);
			this.Controls.Add(this.panel_tasten);

			this.button_shift = NeueTaste("button_shift", "⇧", new Rectangle(3, 148, 54, 28), new EventHandler(this.button_shift_Click));
			this.button_umschalt = NeueTaste("button_umschalt", "ABC", new Rectangle(59, 148, 54, 28), new EventHandler(this.button_umschalt_Click));
			NeueTaste("button_space", " ", new Rectangle(115, 148, 82, 28), new EventHandler(this.button_space_Click));
			NeueTaste("button_del", "←", new Rectangle(199, 148, 54, 28), new EventHandler(this.button_del_Click));
			NeueTaste("button_clr", "C", new Rectangle(255, 148, 54, 28), new EventHandler(this.button_clr_Click));

			this.panel_main_tasten.Name = "panel_main_tasten";
			this.panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);

			this.gradientFilledButton_back.Name = "gradientFilledButton_back";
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
			this.gradientFilledButton_ok.DialogResult = DialogResult.OK;

			this.ControlBox = false;
			this.FormBorderStyle = FormBorderStyle.FixedSingle;
			this.Width = 320;
			this.Height = 240;
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_ok);
			this.Controls.Add(this.panel_main_tasten);
			this.Name = "EingabeForm";
			this.Text = Program.Texte.GetString("button_eingabe_str");
			this.ResumeLayout(false);
			SetTasten(true);
		}
	}
}
