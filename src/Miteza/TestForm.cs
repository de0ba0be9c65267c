/*
 * Shows one measurement step and drives it across two threads. When the form becomes visible, the
 * UI thread starts MainForm's check loop and sends the start command. The loop thread polls the
 * device every 250 ms, evaluates the result once the device reports the end or the test time runs
 * out, and then sends the stop command. Display updates go back to the UI thread through
 * BeginInvoke. Step settings such as the identifier, limit and result bits are fixed by SetSchritt
 * at each start, and the loop, the evaluation and the display read them until the next start.
 */
using System;
using System.Drawing;
using System.Threading;
using System.Windows.Forms;

namespace Miteza
{
	/// <summary>
	/// Messfenster eines Pruefschritts. Die Pruefschleife (Pruefen, eigener Thread) liest Status und
	/// Messwertblock vom Messgeraet, bis es das Ende meldet; dann wird gegen den Grenzwert bewertet.
	/// Die Messwerte bleiben in MainForm.myDaten fuer MessWertAnzeige, das Ergebnis steht in
	/// pr_ablauf_getestet / pr_ablauf_not_ok und in DialogResult (OK = gut, No = schlecht, Abort).
	/// </summary>
	public class TestForm : Form
	{
		/// <summary>
		/// Set on the first visible change and cleared only in Closing, so hiding and showing the
		/// form again without closing it starts neither the loop nor the measurement a second time.
		/// </summary>
		public bool form_in_aktion = false;

		/// <summary>
		/// Volatile because the UI thread (Starten, Closing) and the loop thread (Stoppen inside
		/// Pruefen) both write it, and the loop reads it on every pass.
		/// </summary>
		private volatile bool test_gestartet = false;
		private volatile bool test_fertig = false;
		/// <summary>
		/// Written on the loop thread just before the volatile test_fertig; Anzeige and the OK
		/// button read it only after test_fertig is true.
		/// </summary>
		private bool test_ok = false;

		private string kenner = "";
		/// <summary>
		/// Block number and mask passed to ReadDaten to fetch this step's measured values; both are
		/// chosen by SetSchritt.
		/// </summary>
		private byte block_kenn = 1;
		private UInt64 block_maske = 0;
		/// <summary>
		/// This step's bits in MainForm.pr_ablauf_getestet and pr_ablauf_not_ok; for RISO the exact
		/// value also selects which measured value MessWert reads.
		/// </summary>
		private UInt64 pr_bits = 0;
		private float grenz_wert = 0f;
		private string einheit = "";

		private Label label_titel;
		private Label label_gw;
		private Label label_mw;
		private Label label_zeit;
		private Panel panel_main_tasten;
		private GradientFilledButton gradientFilledButton_back;
		private GradientFilledButton gradientFilledButton_start;
		private GradientFilledButton gradientFilledButton_ok;

		public TestForm()
		{
			InitializeComponent();
		}

		public bool GetTestGestartet()
		{
			return test_gestartet;
		}

		protected override void OnPaintBackground(PaintEventArgs e)
		{
			// Draws a white-to-dark-gray gradient into a bitmap the size of the form and copies it
			// onto the screen; the base background painting is not called.
			Bitmap bmp = new Bitmap(this.Width, this.Height);
			Graphics graph = Graphics.FromImage(bmp);
			GradientFill.Fill(graph, ClientRectangle, Color.White, Color.DarkGray, GradientFill.FillDirection.TopToBottom);
			e.Graphics.DrawImage(bmp, 0, 0);
			graph.Dispose();
			bmp.Dispose();
		}

		private void TestForm_VisibleChanged(object sender, EventArgs e)
		{
			// Einmal je Anzeige, beim Sichtbarwerden (Activated meldet Mono nicht bei jeder Anzeige, s. MainForm.AktiviertJeAnzeige).
			if (Visible && !form_in_aktion)
			{
				form_in_aktion = true;
				MainForm.StartPruefSchleife();
				Starten();
			}
		}

		private void TestForm_Closing(object sender, System.ComponentModel.CancelEventArgs e)
		{
			// The stop command goes to the device only while a measurement is running, but the
			// check loop is always stopped.
			if (test_gestartet)
			{
				Stoppen();
			}
			MainForm.StopPruefSchleife();
			form_in_aktion = false;
		}

		#region Pruefschritt

		/// <summary>
		/// Waehlt Messwertblock, Grenzwert und pr_ablauf-Bits nach dem Testkenner in SteuerDat, Norm und
		/// Schutzklasse im Pruefablauf (InfoForm.Skl_2/Skl_3/VDE_751) und den Optionen des InfoForm.
		/// </summary>
		private void SetSchritt()
		{
			GwDat gw = MainForm.myDaten.GetGwDat();
			InfoForm info = MainForm.InfoFrm;
			// Skl_3 takes precedence over Skl_2: if both are set the suffix is "sk3", and if
			// neither is set it is "sk1".
			string sk = info.Skl_3 ? "sk3" : (info.Skl_2 ? "sk2" : "sk1");
			string titel = "";

			kenner = MainForm.myDaten.ByteArrayToString(MainForm.myDaten.GetTestKenner());
			einheit = " mA";

			// An identifier that matches no case keeps the previous step's block, mask, bits and
			// limit and leaves the title empty.
			switch (kenner)
			{
				case Konstanten.TEST_KENN_RSL:
					block_kenn = 3; block_maske = Daten.NACH_1_RSL; pr_bits = 0x0CUL; einheit = " Ω";
					grenz_wert = info.VDE_751 ? gw.RSLGwDat.gw_rsl_751 : gw.RSLGwDat.gw_rsl;
					titel = Program.Texte.GetString("test_frm_rsl_str");
					break;
				case Konstanten.TEST_KENN_RISO:
					block_kenn = 4; block_maske = Daten.NACH_2_RISO; einheit = " MΩ";
					if (info.Skl_3) grenz_wert = gw.RIsoGwDat.gw_sk3;
					else if (info.Skl_2) grenz_wert = info.VDE_751 ? gw.RIsoGwDat.gw_sk2_751 : gw.RIsoGwDat.gw_sk2;
					else grenz_wert = info.VDE_751 ? gw.RIsoGwDat.gw_sk1_751 : gw.RIsoGwDat.gw_sk1;
					// Status 2 is checked before 4, so when both are set the step counts as
					// secondary against PE.
					if (MainForm.myDaten.CheckRisoStatus(2)) { pr_bits = 0x40000000UL; titel = "test_frm_riso2_str_"; }
					else if (MainForm.myDaten.CheckRisoStatus(4)) { pr_bits = 0x80000000UL; titel = "test_frm_riso3_str_"; }
					else { pr_bits = 0x10UL; titel = "test_frm_riso1_str_"; }
					titel = Program.Texte.GetString(titel + sk);
					break;
				case Konstanten.TEST_KENN_IPE:
					block_kenn = 6; block_maske = Daten.NACH_4_IABL; pr_bits = 0x1E0UL;
					grenz_wert = info.Skl_2 ? gw.IABLGwDat.gw_iabl_sk2 : gw.IABLGwDat.gw_iabl_sk1;
					titel = Program.Texte.GetString("test_frm_ifehler_str");
					break;
				case Konstanten.TEST_KENN_IABL:
					block_kenn = 6; block_maske = Daten.NACH_4_IABL; pr_bits = 0x1E000UL;
					grenz_wert = info.Skl_2 ? gw.IABLGwDat.gw_iabl_sk2_751 : gw.IABLGwDat.gw_iabl_sk1_751;
					titel = Program.Texte.GetString("test_frm_iabl_str");
					break;
				case Konstanten.TEST_KENN_PABL:
					// Patientenableitstrom: BF mit dem 0751-Grenzwert der SK II, CF ein Zehntel davon.
					block_kenn = 6; block_maske = Daten.NACH_4_IABL; pr_bits = 0x0C000000UL;
					grenz_wert = info.CF_751 ? gw.IABLGwDat.gw_iabl_sk2_751 / 10f : gw.IABLGwDat.gw_iabl_sk2_751;
					titel = Program.Texte.GetString("test_frm_pabl_str");
					break;
				case Konstanten.TEST_KENN_IBER:
					block_kenn = 7; block_maske = Daten.NACH_5_IB; pr_bits = 0x1E00UL;
					grenz_wert = gw.IBGwDat.gw_ib;
					titel = Program.Texte.GetString("test_frm_ib_str");
					break;
				case Konstanten.TEST_KENN_FUNKT:
					block_kenn = 8; block_maske = Daten.NACH_6_FUNKT; pr_bits = 0x60000UL;
					if (info.Skl_2) grenz_wert = info.VDE_751 ? gw.FunktGwDat.gw_ifehler_sk2_751 : gw.FunktGwDat.gw_ifehler_sk2;
					else grenz_wert = info.VDE_751 ? gw.FunktGwDat.gw_ifehler_sk1_751 : gw.FunktGwDat.gw_ifehler_sk1;
					titel = Program.Texte.GetString("test_frm_funkt_str");
					break;
				case Konstanten.TEST_KENN_PELV:
					block_kenn = 9; block_maske = Daten.NACH_7_PELV; pr_bits = 0x100000UL; einheit = " V";
					grenz_wert = gw.PelvGwDat.gw_pelv_upe;
					titel = Program.Texte.GetString("test_frm_upelv_str");
					break;
				case Konstanten.TEST_KENN_KABEL:
					block_kenn = 10; block_maske = Daten.NACH_8_KABEL; pr_bits = 0x80000UL; einheit = " Ω";
					grenz_wert = gw.KabelGwDat.gw_kabel_rleitung;
					titel = Program.Texte.GetString("test_frm_rleitung_str");
					break;
			}

			// Nur die Bits dieses Schritts, die der Pruefablauf auch enthaelt (z. B. RSL 200 mA oder 10 A).
			UInt64 ablauf = MainForm.myDaten.GetGerPruefAblauf();
			// Example for RSL (0x0C): a test sequence containing only 0x04 narrows pr_bits to
			// 0x04, while a sequence containing neither bit leaves all of 0x0C in place.
			if ((ablauf & pr_bits) != 0)
			{
				pr_bits &= ablauf;
			}

			this.Text = titel;
			label_titel.Text = titel;
			// The comparison sign matches Bewerten: RISO must reach at least the limit, and every
			// other step must stay at or below it.
			label_gw.Text = (kenner == Konstanten.TEST_KENN_RISO ? "≥ " : "≤ ") + grenz_wert.ToString("0.000") + einheit;
		}

		/// <summary>
		/// Startet die Messung: SteuerDat mit Testzeit, Grenzwert und geloeschtem Bit 1 im mess_status
		/// (Geraet im Messbetrieb) an das Messgeraet; die Pruefschleife uebernimmt.
		/// </summary>
		public void Starten()
		{
			// SetSchritt must run first because the grenz_wert it sets is sent below; the Start
			// button calls this method again to repeat the step.
			SetSchritt();
			test_fertig = false;
			test_ok = false;
			gradientFilledButton_ok.Enabled = false;
			gradientFilledButton_start.Enabled = false;
			label_mw.BackColor = Color.White;
			label_mw.Text = "";

			MainForm.myDaten.SetSollTestzeit(MainForm.myDaten.GetSysGwDat().gw_test_zeit);
			// Resetting the elapsed time to zero keeps the loop's time check from ending the new
			// measurement at once.
			MainForm.myDaten.SetIstTestzeit(0);
			MainForm.myDaten.SetGrenzWert1(grenz_wert);
			MainForm.InfoFrm.SetSteuerOptionen();
			MainForm.myDaten.ClrMessStatus(1);
			MainForm.myMessPort.SendSteuerDat();

			// Set only after the control data has been sent, so the loop begins polling only once
			// the device has received the start command.
			test_gestartet = true;
		}

		private void Stoppen()
		{
			// Cleared before sending, so the loop stops reading even while the stop command is
			// still in transit.
			test_gestartet = false;
			MainForm.myDaten.SetMessStatus(1);
			MainForm.myMessPort.SendSteuerDat();
		}

		/// <summary>
		/// Pruefschleife (Thread, MainForm.StartPruefSchleife). Liest waehrend einer Messung Status und
		/// Messwerte, bis das Geraet Bit 1 im mess_status setzt oder die Testzeit erreicht ist.
		/// </summary>
		public void Pruefen()
		{
			try
			{
				// Runs until MainForm clears pruef_schleife_ready; send_pruef_schleife_stop only
				// pauses reading, and the 250 ms sleep continues even when no measurement is
				// active.
				while (MainForm.pruef_schleife_ready)
				{
					if (test_gestartet && !MainForm.send_pruef_schleife_stop)
					{
						// Block 1 is read first because it holds the status bits and elapsed time
						// checked just below, and then the step's own value block is read.
						MainForm.myMessPort.ReadDaten(false, 1, Daten.NACH_0_STEUER);
						MainForm.myMessPort.ReadDaten(false, block_kenn, block_maske);

						// Example: with a set time of 5 s, an elapsed time of 5 ends the step even
						// if the device has not yet set bit 1.
						if (MainForm.myDaten.CheckMessStatus(1) || MainForm.myDaten.GetIstTestzeit() >= MainForm.myDaten.GetSollTestzeit())
						{
							// Erst bewerten, dann stoppen: GetTestGestartet() meldet das Ende erst mit Ergebnis.
							test_ok = Bewerten();
							test_fertig = true;
							Stoppen();
						}

						// BeginInvoke needs a window handle, and because it does not wait for the
						// UI, the loop keeps its polling rhythm.
						if (IsHandleCreated)
						{
							BeginInvoke(new MethodInvoker(Anzeige));
						}
					}
					Thread.Sleep(250);
				}
			}
			catch (ThreadAbortException)
			{
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Messwert des Schritts aus dem Messwertblock; der Grenzwert des Schritts wird in den Block
		/// geschrieben, den MessWertAnzeige anzeigt.
		/// </summary>
		private float MessWert(ref MwDat mw)
		{
			// mw is passed by ref so that Bewerten can store the written limit with SetMwDat.
			switch (kenner)
			{
				case Konstanten.TEST_KENN_RSL:
					mw.RSLMwDat.gw_rsl = grenz_wert;
					return mw.RSLMwDat.mw_rsl_peak;
				case Konstanten.TEST_KENN_RISO:
					// For RISO, pr_bits is one of three single bits from SetSchritt; narrowing
					// leaves a single bit unchanged, so these exact comparisons hold.
					if (pr_bits == 0x40000000UL) { mw.RIsoMwDat.gw_riso_sek_pe = grenz_wert; return mw.RIsoMwDat.mw_riso_peak_sek_pe; }
					if (pr_bits == 0x80000000UL) { mw.RIsoMwDat.gw_riso_prim_sek = grenz_wert; return mw.RIsoMwDat.mw_riso_peak_prim_sek; }
					mw.RIsoMwDat.gw_riso_prim_pe = grenz_wert;
					return mw.RIsoMwDat.mw_riso_peak_prim_pe;
				case Konstanten.TEST_KENN_PABL:
					mw.IABLMwDat.gw_pabl = grenz_wert;
					return mw.IABLMwDat.mw_pabl_peak;
				case Konstanten.TEST_KENN_IBER:
					mw.IBMwDat.gw_ib = grenz_wert;
					return mw.IBMwDat.mw_ib_peak;
				case Konstanten.TEST_KENN_FUNKT:
					mw.FunktMwDat.gw_funkt_ifehler = grenz_wert;
					return mw.FunktMwDat.mw_funkt_ifehler_peak;
				case Konstanten.TEST_KENN_PELV:
					mw.PelvMwDat.gw_pelv_upe = grenz_wert;
					return mw.PelvMwDat.mw_pelv_upe_peak;
				case Konstanten.TEST_KENN_KABEL:
					mw.KabelMwDat.gw_kabel_rleitung = grenz_wert;
					return mw.KabelMwDat.mw_kabel_rleitung_peak;
				default: // IPE, IABL
					mw.IABLMwDat.gw_iabl = grenz_wert;
					return mw.IABLMwDat.mw_iabl_peak;
			}
		}

		/// <summary>
		/// Isolationswiderstand gut ab dem Grenzwert, alle anderen Werte bis zum Grenzwert; Messfehler
		/// (err_status 1/2), Funktionsfehler und vertauschte Leiter sind schlecht.
		/// </summary>
		private bool Bewerten()
		{
			MwDat mw = MainForm.myDaten.GetMwDat();
			float wert = MessWert(ref mw);
			MainForm.myDaten.SetMwDat(mw);

			// A value equal to the limit passes in both directions; for example, RISO with a 2.0
			// limit passes at 2.0 and fails at 1.9.
			bool ok = (kenner == Konstanten.TEST_KENN_RISO) ? wert >= grenz_wert : wert <= grenz_wert;
			// These checks can only turn a pass into a fail, never the other way round.
			if (kenner == Konstanten.TEST_KENN_FUNKT && mw.FunktMwDat.mw_funkt_test_ok < 0f) ok = false;
			if (kenner == Konstanten.TEST_KENN_KABEL && mw.KabelMwDat.mw_kabel_u_verpolt < 0f) ok = false;
			if (MainForm.myDaten.CheckErrStatus(1) || MainForm.myDaten.CheckErrStatus(2)) ok = false;

			// The bits are always marked as tested, and not_ok is set or cleared so that a passing
			// repeat removes an earlier failure; for example, pr_bits 0x04 with not_ok 0x14 gives
			// 0x10.
			MainForm.pr_ablauf_getestet |= pr_bits;
			if (ok)
			{
				MainForm.pr_ablauf_not_ok &= ~pr_bits;
			}
			else
			{
				MainForm.pr_ablauf_not_ok |= pr_bits;
			}
			return ok;
		}

		private void Anzeige()
		{
			// Runs on the UI thread and shows the live peak value on each poll, not only the final
			// one.
			MwDat mw = MainForm.myDaten.GetMwDat();
			label_mw.Text = MessWert(ref mw).ToString("0.000") + einheit;
			label_zeit.Text = MainForm.myDaten.GetIstTestzeit() + " / " + MainForm.myDaten.GetSollTestzeit() + " s";

			if (test_fertig)
			{
				// Only here, after evaluation, are OK and Start re-enabled, so OK can never return
				// a result that has not been evaluated.
				label_mw.BackColor = test_ok ? Color.Lime : Color.Red;
				gradientFilledButton_ok.Enabled = true;
				gradientFilledButton_start.Enabled = true;
			}
		}

		#endregion

		private void gradientFilledButton_back_Click(object sender, EventArgs e)
		{
			// Abort returns without a result; closing the form then triggers Closing, which stops
			// the measurement and the loop.
			this.DialogResult = DialogResult.Abort;
		}

		private void gradientFilledButton_start_Click(object sender, EventArgs e)
		{
			Starten();
		}

		private void gradientFilledButton_ok_Click(object sender, EventArgs e)
		{
			// OK means the step passed and No means it failed; test_ok is already final because
			// this button is enabled only after evaluation.
			this.DialogResult = test_ok ? DialogResult.OK : DialogResult.No;
		}

		private void InitializeComponent()
		{
			this.label_titel = new Label();
			this.label_gw = new Label();
			this.label_mw = new Label();
			this.label_zeit = new Label();
			this.panel_main_tasten = new Panel();
			this.gradientFilledButton_back = new GradientFilledButton();
			this.gradientFilledButton_start = new GradientFilledButton();
			this.gradientFilledButton_ok = new GradientFilledButton();
			this.SuspendLayout();

			// Hand-held-Bildschirm 320 x 240: Inhalt oberhalb y 179, darunter die Tastenleiste.
			this.label_titel.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.label_titel.Bounds = new Rectangle(4, 2, 312, 20);
			this.label_titel.BackColor = Color.Transparent;

			this.label_gw.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.label_gw.Bounds = new Rectangle(4, 26, 312, 20);
			this.label_gw.BackColor = Color.Transparent;

			this.label_mw.Font = new Font("Arial", 20F, FontStyle.Bold);
			this.label_mw.Bounds = new Rectangle(30, 56, 260, 60);
			this.label_mw.TextAlign = ContentAlignment.MiddleCenter;
			this.label_mw.BackColor = Color.White;

			this.label_zeit.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.label_zeit.Bounds = new Rectangle(30, 124, 260, 24);
			this.label_zeit.TextAlign = ContentAlignment.MiddleCenter;
			this.label_zeit.BackColor = Color.Transparent;

			this.panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);
			this.panel_main_tasten.Font = new Font("Arial", 9F, FontStyle.Bold);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_start);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_ok);

			this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			this.gradientFilledButton_back.StartColor = Konstanten.BackButtonStartColor;
			this.gradientFilledButton_back.EndColor = Konstanten.BackButtonEndColor;
			this.gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");
			this.gradientFilledButton_back.Click += new EventHandler(this.gradientFilledButton_back_Click);

			this.gradientFilledButton_start.Bounds = new Rectangle(160, 0, 80, 36);
			this.gradientFilledButton_start.StartColor = Konstanten.StartButtonStartColor;
			this.gradientFilledButton_start.EndColor = Konstanten.StartButtonEndColor;
			this.gradientFilledButton_start.Text = "Start";
			this.gradientFilledButton_start.Click += new EventHandler(this.gradientFilledButton_start_Click);

			this.gradientFilledButton_ok.Bounds = new Rectangle(240, 0, 80, 36);
			this.gradientFilledButton_ok.StartColor = Konstanten.OkButtonStartColor;
			this.gradientFilledButton_ok.EndColor = Konstanten.OkButtonEndColor;
			this.gradientFilledButton_ok.Text = "OK";
			this.gradientFilledButton_ok.Click += new EventHandler(this.gradientFilledButton_ok_Click);

			this.Width = 320;
			this.Height = 240;
			this.ControlBox = false;
			this.FormBorderStyle = FormBorderStyle.FixedSingle;
			this.Controls.Add(this.label_titel);
			this.Controls.Add(this.label_gw);
			this.Controls.Add(this.label_mw);
			this.Controls.Add(this.label_zeit);
			this.Controls.Add(this.panel_main_tasten);
			this.Name = "TestForm";
			this.VisibleChanged += new EventHandler(this.TestForm_VisibleChanged);
			this.Closing += new System.ComponentModel.CancelEventHandler(this.TestForm_Closing);
			this.ResumeLayout(false);
		}
	}
}
