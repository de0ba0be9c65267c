/*
 * Shows the title, help text and option checkboxes for one test step. The step is chosen by the
 * test identifier in the shared data, which is read each time the form becomes visible.
 * SetSteuerOptionen packs the checkboxes into a bit mask for the device. AnschlussTest sends that
 * mask and checks the continuity reading before a step runs. For a visual check, OK and No end the
 * dialog directly. For a measuring step, OK opens MainForm.TestFrm modally, and this form then
 * closes with Abort only if that dialog aborted. form_in_aktion limits the display setup to once
 * per showing and is cleared on closing.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Hinweise und Pruefoptionen vor jedem Pruefschritt. Der Testkenner in SteuerDat waehlt den
	/// Schritt. Sichtkontrolle: OK = gut, No = schlecht. Messschritte: OK startet TestForm, danach
	/// schliesst das Fenster mit OK (Ergebnis in TestFrm.DialogResult) oder Abort.
	/// </summary>
	public class InfoForm : Form
	{
		/// <summary>
		/// While this is true, further VisibleChanged events do not rebuild the display. It is
		/// cleared only in InfoForm_Closing.
		/// </summary>
		public bool form_in_aktion = false;

		// Reihenfolge der Optionen = Bits im vde751_status, das an das Messgeraet geht.
		private const int SKL_1 = 0, SKL_2 = 1, SKL_3 = 2, VDE_751_OPT = 3, RSL_200 = 4, RSL_10 = 5, I_DIFF = 6,
			I_DIR = 7, I_ERS = 8, I_ZANGE = 9, PABL_751 = 10, RISO_CF_751 = 11, BF_751 = 12, CF_751_OPT = 13;
		/// <summary>
		/// Entry i labels checkbox i, so the order must stay in step with the index constants above
		/// and with their bit positions.
		/// </summary>
		private static readonly string[] opt_namen = { "SK I", "SK II", "SK III", "VDE 0751", "RSL 200 mA", "RSL 10 A",
			"I Diff", "I Direkt", "I Ersatz", "I Zange", "PABL 0751", "RISO CF", "BF", "CF" };

		/// <summary>
		/// Filled by SetAnzeige and compared by the OK handler to choose between ending a visual
		/// check and starting TestForm.
		/// </summary>
		private string kenner = "";

		private Label label_titel;
		private TextBox textBox_info;
		private FlowLayoutPanel panel_optionen;
		private Panel panel_main_tasten;
		/// <summary>
		/// The boxes are created in InitializeComponent. Each array index is also the box's bit
		/// position in the mask that SetSteuerOptionen builds.
		/// </summary>
		private CheckBox[] checkBox_opt = new CheckBox[14];
		private GradientFilledButton gradientFilledButton_back;
		private GradientFilledButton gradientFilledButton_schlecht;
		private GradientFilledButton gradientFilledButton_ok;

		public InfoForm()
		{
			InitializeComponent();
		}

		#region Optionen

		public void SetSkl_1(bool on) { checkBox_opt[SKL_1].Checked = on; }
		public void SetSkl_2(bool on) { checkBox_opt[SKL_2].Checked = on; }
		public void SetSkl_3(bool on) { checkBox_opt[SKL_3].Checked = on; }
		public void SetVDE_751(bool on) { checkBox_opt[VDE_751_OPT].Checked = on; }
		public void SetRSL_200(bool on) { checkBox_opt[RSL_200].Checked = on; }
		public void SetRSL_10(bool on) { checkBox_opt[RSL_10].Checked = on; }
		public void SetIDiff(bool on) { checkBox_opt[I_DIFF].Checked = on; }
		public void SetIDir(bool on) { checkBox_opt[I_DIR].Checked = on; }
		public void SetIErs(bool on) { checkBox_opt[I_ERS].Checked = on; }
		public void SetIZange(bool on) { checkBox_opt[I_ZANGE].Checked = on; }
		public void SetPABL_751(bool on) { checkBox_opt[PABL_751].Checked = on; }
		public void SetRISO_CF_751(bool on) { checkBox_opt[RISO_CF_751].Checked = on; }
		public void SetBF_751(bool on) { checkBox_opt[BF_751].Checked = on; }
		public void SetCF_751(bool on) { checkBox_opt[CF_751_OPT].Checked = on; }

		// Schutzklasse und Norm des Prueflings stehen im Pruefablauf (Bits wie SetupForm.SetPruefAblauf),
		// wo MainForm und AutoForm sie waehlen und MessWertAnzeige sie liest.
		public bool Skl_2 { get { return MainForm.myDaten.CheckGerPruefAblauf(0x00400000UL); } }
		public bool Skl_3 { get { return MainForm.myDaten.CheckGerPruefAblauf(0x00800000UL); } }
		public bool VDE_751 { get { return MainForm.myDaten.CheckGerPruefAblauf(0x02000000UL); } }
		/// <summary>
		/// Unlike the three properties above, this one reads the checkbox, so it reflects what is
		/// ticked on this form rather than the test sequence.
		/// </summary>
		public bool CF_751 { get { return checkBox_opt[CF_751_OPT].Checked; } }

		/// <summary>
		/// Schreibt die Optionen als Bitmaske (Bit i = Option i) in vde751_status von SteuerDat.
		/// </summary>
		public void SetSteuerOptionen()
		{
			// A UInt16 is enough because only bits 0 to 13 are used.
			UInt16 maske = 0;
			for (int i = 0; i < checkBox_opt.Length; i++)
			{
				if (checkBox_opt[i].Checked)
				{
					maske |= (UInt16)(1 << i);
				}
			}
			// The whole 16-bit status is cleared before the mask is set, so the result depends
			// only on the boxes ticked now.
			MainForm.myDaten.Clr751Status(0xFFFF);
			MainForm.myDaten.Set751Status(maske);
		}

		#endregion

		#region Anschlusstest

		/// <summary>
		/// Prueft, ob der Pruefling angeschlossen und eingeschaltet ist (Durchgang kleiner als
		/// Konstanten.GW_EING_RES). Bei Fehler: Ja = wiederholen, Nein = Ablauf verlassen (No),
		/// Abbrechen = Schritt schlecht (Cancel).
		/// </summary>
		public DialogResult AnschlussTest()
		{
			// The identifier is set before anything is sent, so every SteuerDat in the loop
			// carries the connection test. The value 2 is ORed into MainForm.pr_ablauf_getestet.
			MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray(Konstanten.TEST_KENN_ANSCHL_TEST));
			MainForm.pr_ablauf_getestet |= 2UL;

			// The loop repeats only after a Yes answer. A good reading or any other answer
			// returns.
			while (true)
			{
				MainForm.myDaten.SetIstTestzeit(0);
				SetSteuerOptionen();
				// Message status bit 1 is cleared and sent before the read. It is set and sent
				// again afterwards, whether or not the reading succeeded.
				MainForm.myDaten.ClrMessStatus(1);
				MainForm.myMessPort.SendSteuerDat();

				// Both conditions must hold. Because && short-circuits, the continuity value is
				// not looked at when ReadDaten fails.
				bool ok = MainForm.myMessPort.ReadDaten(false, 11, Daten.NACH_9_DURCH)
				          && MainForm.myDaten.GetDurchGangMwDat().mw_durchg_r < Konstanten.GW_EING_RES;

				MainForm.myDaten.SetMessStatus(1);
				MainForm.myMessPort.SendSteuerDat();

				if (ok)
				{
					MainForm.anschl_test_ok = true;
					return DialogResult.OK;
				}

				DialogResult r = MainForm.myMessageBox.Show(Program.Texte.GetString("info_frm_anschl_fehler_str"), Program.Texte.GetString("msg_str_caption_2"),
				                                            MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1);
				if (r != DialogResult.Yes)
				{
					MainForm.anschl_test_ok = false;
					// No is passed on unchanged. Any other answer than Yes or No, such as Cancel,
					// becomes Cancel.
					return (r == DialogResult.No) ? DialogResult.No : DialogResult.Cancel;
				}
			}
		}

		#endregion

		/// <summary>
		/// The white-to-dark-gray gradient is painted into a bitmap the size of the form and then
		/// copied in a single draw.
		/// </summary>
		protected override void OnPaintBackground(PaintEventArgs e)
		{
			Bitmap bmp = new Bitmap(this.Width, this.Height);
			Graphics graph = Graphics.FromImage(bmp);
			GradientFill.Fill(graph, ClientRectangle, Color.White, Color.DarkGray, GradientFill.FillDirection.TopToBottom);
			e.Graphics.DrawImage(bmp, 0, 0);
			graph.Dispose();
			bmp.Dispose();
		}

		private void InfoForm_VisibleChanged(object sender, EventArgs e)
		{
			// Einmal je Anzeige, beim Sichtbarwerden (Activated meldet Mono nicht bei jeder Anzeige, s. MainForm.AktiviertJeAnzeige).
			if (Visible && !form_in_aktion)
			{
				form_in_aktion = true;
				SetAnzeige();
			}
		}

		private void InfoForm_Closing(object sender, System.ComponentModel.CancelEventArgs e)
		{
			form_in_aktion = false;
			// Die Optionen oben lassen: eine gescrollt verlassene Liste stapelt Mono beim naechsten Anzeigen an einer Stelle.
			panel_optionen.AutoScrollPosition = new Point(0, 0);
		}

		/// <summary>
		/// Titel- und Hinweistext nach dem Testkenner.
		/// </summary>
		private void SetAnzeige()
		{
			string titel, hilfe;
			// The identifier is kept in kenner because gradientFilledButton_ok_Click decides on it
			// later.
			kenner = MainForm.myDaten.ByteArrayToString(MainForm.myDaten.GetTestKenner());

			switch (kenner)
			{
				case Konstanten.TEST_KENN_SICHTK: titel = "info_frm_sicht_tst_str"; hilfe = "sichtkont"; break;
				case Konstanten.TEST_KENN_RSL: titel = "test_frm_rsl_str"; hilfe = "rpe"; break;
				case Konstanten.TEST_KENN_RISO:
					// The text key is built from parts. For example, RISO status 2 with Skl_3
					// gives test_frm_riso2_str_sk3, and neither status with Skl_2 gives
					// test_frm_riso1_str_sk2. Status 2 is checked before status 4.
					titel = "test_frm_riso" + (MainForm.myDaten.CheckRisoStatus(2) ? "2" : (MainForm.myDaten.CheckRisoStatus(4) ? "3" : "1"))
					        + "_str_" + (Skl_3 ? "sk3" : (Skl_2 ? "sk2" : "sk1"));
					hilfe = "riso"; break;
				case Konstanten.TEST_KENN_IPE: titel = "test_frm_ifehler_str"; hilfe = "ipe"; break;
				case Konstanten.TEST_KENN_IABL: titel = "test_frm_iabl_str"; hilfe = "iabl"; break;
				case Konstanten.TEST_KENN_PABL: titel = "test_frm_pabl_str"; hilfe = "pabl"; break;
				case Konstanten.TEST_KENN_IBER: titel = "test_frm_ib_str"; hilfe = "iber"; break;
				case Konstanten.TEST_KENN_FUNKT: titel = "test_frm_funkt_str"; hilfe = "funkt"; break;
				case Konstanten.TEST_KENN_PELV: titel = "test_frm_upelv_str"; hilfe = "pelv"; break;
				// Any identifier not listed, including an empty one, shows the cable texts.
				default: titel = "test_frm_rleitung_str"; hilfe = "kabel"; break;
			}

			// Von Hand gewaehlt (MainForm) zeigen die Optionen die Schutzklasse des Pruefablaufs; AutoForm setzt sie selbst.
			if (!MainForm.auto_test) { SetSkl_1(!Skl_2 && !Skl_3); SetSkl_2(Skl_2); SetSkl_3(Skl_3); }

			// The title is shown both in the window caption and in label_titel, because the form
			// has no control box and the label is what appears on the screen.
			this.Text = Program.Texte.GetString(titel);
			label_titel.Text = this.Text;
			textBox_info.Text = Program.Texte.GetString("hilfs_frm_str_text_" + hilfe);

			// A visual check hides the options, shows the Schlecht button and labels OK with the
			// "good" text. Every other step shows the options and labels OK as Start.
			bool sichtk = (kenner == Konstanten.TEST_KENN_SICHTK);
			panel_optionen.Visible = !sichtk;
			gradientFilledButton_schlecht.Visible = sichtk;
			gradientFilledButton_ok.Text = sichtk ? Program.Texte.GetString("auto_frm_str_label_gut") : "Start";
		}

		private void gradientFilledButton_back_Click(object sender, EventArgs e)
		{
			// Setting DialogResult on a modal form closes it with that result.
			this.DialogResult = DialogResult.Abort;
		}

		private void gradientFilledButton_schlecht_Click(object sender, EventArgs e)
		{
			this.DialogResult = DialogResult.No;
		}

		private void gradientFilledButton_ok_Click(object sender, EventArgs e)
		{
			if (kenner == Konstanten.TEST_KENN_SICHTK)
			{
				this.DialogResult = DialogResult.OK;
				return;
			}

			// The call blocks until TestForm closes.
			MainForm.TestFrm.ShowDialog();
			// Only Abort is passed on. Every other TestForm result, Cancel included, closes this
			// form with OK.
			this.DialogResult = (MainForm.TestFrm.DialogResult == DialogResult.Abort) ? DialogResult.Abort : DialogResult.OK;
		}

		/// <summary>
		/// Lays out the controls by code on a 320x240 form. The checkboxes take their labels from
		/// opt_namen by index.
		/// </summary>
		private void InitializeComponent()
		{
			this.label_titel = new Label();
			this.textBox_info = new TextBox();
			this.panel_optionen = new FlowLayoutPanel();
			this.panel_main_tasten = new Panel();
			this.gradientFilledButton_back = new GradientFilledButton();
			this.gradientFilledButton_schlecht = new GradientFilledButton();
			this.gradientFilledButton_ok = new GradientFilledButton();
			this.SuspendLayout();

			// Hand-held-Bildschirm 320 x 240: Inhalt oberhalb y 179, darunter die Tastenleiste.
			this.label_titel.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.label_titel.Bounds = new Rectangle(4, 2, 312, 18);
			this.label_titel.BackColor = Color.Transparent;

			this.textBox_info.Multiline = true;
			this.textBox_info.ReadOnly = true;
			this.textBox_info.ScrollBars = ScrollBars.Vertical;
			this.textBox_info.Font = new Font("Arial", 8F, FontStyle.Regular);
			this.textBox_info.Bounds = new Rectangle(4, 22, 148, 154);

			// Die 14 Optionen untereinander, erreichbar ueber die Bildlaufleiste.
			this.panel_optionen.Bounds = new Rectangle(156, 22, 156, 154);
			this.panel_optionen.AutoScroll = true;
			this.panel_optionen.BackColor = Color.Transparent;
			for (int i = 0; i < checkBox_opt.Length; i++)
			{
				checkBox_opt[i] = new CheckBox();
				checkBox_opt[i].Text = opt_namen[i];
				checkBox_opt[i].Size = new Size(124, 20);
				checkBox_opt[i].Font = new Font("Arial", 8F, FontStyle.Bold);
				this.panel_optionen.Controls.Add(checkBox_opt[i]);
			}

			this.panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);
			this.panel_main_tasten.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_schlecht);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_ok);

			this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			this.gradientFilledButton_back.StartColor = Konstanten.BackButtonStartColor;
			this.gradientFilledButton_back.EndColor = Konstanten.BackButtonEndColor;
			this.gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");
			this.gradientFilledButton_back.Click += new EventHandler(this.gradientFilledButton_back_Click);

			this.gradientFilledButton_schlecht.Bounds = new Rectangle(160, 0, 80, 36);
			this.gradientFilledButton_schlecht.StartColor = Konstanten.StopButtonStartColor;
			this.gradientFilledButton_schlecht.EndColor = Konstanten.StopButtonEndColor;
			this.gradientFilledButton_schlecht.Text = Program.Texte.GetString("auto_frm_str_label_schlecht");
			this.gradientFilledButton_schlecht.Click += new EventHandler(this.gradientFilledButton_schlecht_Click);

			this.gradientFilledButton_ok.Bounds = new Rectangle(240, 0, 80, 36);
			this.gradientFilledButton_ok.StartColor = Konstanten.StartButtonStartColor;
			this.gradientFilledButton_ok.EndColor = Konstanten.StartButtonEndColor;
			this.gradientFilledButton_ok.Click += new EventHandler(this.gradientFilledButton_ok_Click);

			this.Width = 320;
			this.Height = 240;
			this.ControlBox = false;
			this.FormBorderStyle = FormBorderStyle.FixedSingle;
			this.Controls.Add(this.label_titel);
			this.Controls.Add(this.textBox_info);
			this.Controls.Add(this.panel_optionen);
			this.Controls.Add(this.panel_main_tasten);
			this.Name = "InfoForm";
			this.VisibleChanged += new EventHandler(this.InfoForm_VisibleChanged);
			this.Closing += new System.ComponentModel.CancelEventHandler(this.InfoForm_Closing);
			this.ResumeLayout(false);
		}
	}
}
