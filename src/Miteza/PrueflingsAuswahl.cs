/*
 * Lets the user pick a device under test from a database on the storage card and shows or creates
 * its record. The database, customer, department and ident number can be chosen, typed, scanned or
 * read from a transponder. On activation, ReadDatenbank refills the four selection boxes with
 * their SelectedIndexChanged handlers detached. The selection handlers and SetIdentNr then lead to
 * the device panel opened by OpenNewGeraetPanal. Shared state lives in MainForm's static objects
 * and in static flags that this form and AutoForm and SetupForm set for one another. Keys are
 * collected form-wide in key_eing_str before the per-control KeyPress handlers consume them, and
 * form_in_aktion decides whether an activation reinitialises the form.
 */
namespace Miteza
{
	using System;
	using System.ComponentModel;
	using System.Data;
	using System.Drawing;
	using System.IO;
	using System.Threading;
	using System.Windows.Forms;
	using Microsoft.WindowsCE.Forms;

	/// <summary>
	/// Device-under-test selection screen. It is one form with three overlapping panels, and only
	/// one panel is shown at a time: panel_auswahl for choosing a database, customer, department
	/// and ident number, panel_new_ger for showing or entering device data, and panel_new_kunde for
	/// stepping through customers with the same name. Which panel is visible decides what the back,
	/// save and OK buttons do.
	/// </summary>
	public class PrueflingsAuswahl : Form
	{
		/// <summary>
		/// Last text box that got focus and the target of the Eingabe button. textBox_TextChanged
		/// sets it as well, so editing a numeric field also makes that field the target.
		/// </summary>
		private TextBox textBoxObj=null;
		/// <summary>
		/// Last combo box that got focus. textBox_GotFocus sets this to null when a text box gains
		/// focus, and clears textBoxObj when a combo box does.
		/// </summary>
		private ComboBox comboBoxObj=null;
		/// <summary>
		/// Copy of MainForm.selekt_maske_pr_ablauf taken at the last reload, so a changed mask
		/// makes ReadDatenbank reload. It also filters the test sequences in OpenNewGeraetPanal and
		/// picks the default conductor count.
		/// </summary>
		private ulong selekt_maske_pr_ablauf;
		/// <summary>
		/// Becomes true on the first Activated after opening and blocks reinitialisation on later
		/// activations until a closing path clears it again.
		/// </summary>
		private bool form_in_aktion;
		/// <summary>
		/// Interval of the last saved device, used as the default for the next new one. It starts
		/// at 0, so the first new device gets 12 months.
		/// </summary>
		private uint save_pruefintervall;
		/// <summary>
		/// Ident text shown before autofill switched the box to DropDown style. It is written back
		/// when the selection panel is not visible.
		/// </summary>
		private static string ident_nr_save;
		// Text, den der Benutzer zu schreiben versucht hat
		private static string key_eing_str = "";
		/// <summary>
		/// Set to the configured department after reloads and to the device's department after a
		/// successful save.
		/// </summary>
		private string save_abteilung = "";

		/// <summary>
		/// Set by SaveGerDaten here and by the other forms after data changed. ReadDatenbank
		/// reloads when it is true and clears it once the reload has run.
		/// </summary>
		public static bool change_db_daten = false;
		/// <summary>
		/// Set when a database is opened here. GrundstellungGerDatenForm then refills the name,
		/// manufacturer and department lists and clears the flag.
		/// </summary>
		public static bool db_neu_eingelesen = false;
		/// <summary>
		/// Ident number last completed with Enter in the ident box. button_back_Click removes it
		/// from the list again if it was never stored in the database.
		/// </summary>
		public static string akt_ident_nr = null;

		// Variablen mit Vorrang-Sperre
		private object thisLock = new Object();

		// Konstruktor
		public PrueflingsAuswahl()
		{
			// InitializeComponent must run first because everything below overrides its layout.
			// The designer places the three panels side by side on a 955x408 client area, and they
			// are stacked here at the same origin for a 320x240 screen.
			InitializeComponent();
			MainForm.AktiviertJeAnzeige(this, PrueflingsAuswahl_Activated);
			this.Width = 320;
			this.Height = 240;

			// Replaced by the selection title as soon as Load runs.
			this.Text = Program.Texte.GetString("mwanz_frm_str");

			// All three panels start hidden. Load and Activated decide which one is shown.
			panel_auswahl.Bounds = new Rectangle(0, 0, 320, 180);
			panel_auswahl.Visible = false;
			panel_new_ger.Bounds = new Rectangle(0, 0, 320, 180);
			panel_new_ger.Visible = false;
			panel_new_kunde.Bounds = new Rectangle(0, 0, 320, 180);
			panel_new_kunde.Visible = false;
			// The button bar starts at y 179, directly under the 180-pixel panels, and is 36
			// pixels high.
			panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);

			// Start geometry only. Each SetButton method places the buttons again for the panel
			// being shown.
			gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			gradientFilledButton_back.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			gradientFilledButton_back.EndColor = System.Drawing.Color.Green;
			gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");

			gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
			gradientFilledButton_info.StartColor = System.Drawing.Color.FromArgb(192, 192, 255);
			gradientFilledButton_info.EndColor = System.Drawing.Color.Blue;
			gradientFilledButton_info.Text = Program.Texte.GetString("button_info_str");

			gradientFilledButton_save.Bounds = new Rectangle(80, 0, 80, 36);
			gradientFilledButton_save.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			gradientFilledButton_save.EndColor = System.Drawing.Color.Green;
			gradientFilledButton_save.Text = Program.Texte.GetString("button_save_str");

			gradientFilledButton_eingabe.Bounds = new Rectangle(160, 0, 80, 36);
			gradientFilledButton_eingabe.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			gradientFilledButton_eingabe.EndColor = System.Drawing.Color.Green;
			gradientFilledButton_eingabe.Text = Program.Texte.GetString("button_eingabe_str");

			// Left, OK and right get no caption here and keep the "<", "OK" and ">" set by the
			// designer.
			gradientFilledButton_left.Bounds = new Rectangle(80, 0, 53, 36);
			gradientFilledButton_left.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			gradientFilledButton_left.EndColor = System.Drawing.Color.Green;

			gradientFilledButton_ok.Bounds = new Rectangle(133, 0, 54, 36);
			gradientFilledButton_ok.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			gradientFilledButton_ok.EndColor = System.Drawing.Color.Green;

			gradientFilledButton_right.Bounds = new Rectangle(187, 0, 53, 36);
			gradientFilledButton_right.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			gradientFilledButton_right.EndColor = System.Drawing.Color.Green;

			// Moved into the visible area of the device panel. The designer leaves this button
			// disabled and hidden.
			gradientFilledButton_zusatz_pruefung.Bounds = new Rectangle(188, 128, 100, 28);
			gradientFilledButton_zusatz_pruefung.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			gradientFilledButton_zusatz_pruefung.EndColor = System.Drawing.Color.Green;

			// The designer captions are replaced with strings from the resource set held in
			// Program.Texte.
			button_new_ger.Text = Program.Texte.GetString("setup_frm_button_new_geraet_str");
			label_ger_ident_nr.Text = Program.Texte.GetString("setup_frm_label_ger_ident_nr");
			label_ger_bezeichnung.Text = Program.Texte.GetString("setup_frm_label_ger_bezeichnung");
			label_ger_hersteller.Text = Program.Texte.GetString("setup_frm_label_ger_hersteller");
			label_ger_serien_nr.Text = Program.Texte.GetString("setup_frm_label_ger_serien_nr");
			label_ger_abteilung.Text = Program.Texte.GetString("setup_frm_label_ger_abteilung");
			label_ger_pruefintervall.Text = Program.Texte.GetString("setup_frm_label_ger_pruef_intervall");
			label_ger_pnenn.Text = Program.Texte.GetString("setup_frm_label_ger_q_nenn");
			label_ger_leit_laenge.Text = Program.Texte.GetString("setup_frm_label_ger_leit_laenge");
			label_ger_leit_quersch.Text = Program.Texte.GetString("setup_frm_label_ger_leit_quersch");
			label_ger_anz_leiter.Text = Program.Texte.GetString("setup_frm_label_ger_anz_leiter");
			label_ger_u_ausg.Text = Program.Texte.GetString("setup_frm_label_ger_u_ausg");
			label_ger_datum.Text = Program.Texte.GetString("setup_frm_label_ger_datum");
			label_ger_next_pruefung.Text = Program.Texte.GetString("setup_frm_label_ger_next_pruefung");
			label_ger_pr_ablauf.Text = Program.Texte.GetString("setup_frm_label_ger_pr_ablauf");
			label_ger_bemerkung.Text = Program.Texte.GetString("setup_frm_label_ger_bemerkung");

			label_ident_nr.Text = Program.Texte.GetString("auto_frm_label_ident_nr");
			label_datenbank.Text = Program.Texte.GetString("auto_frm_label_datenbank");
			label_kunde.Text = Program.Texte.GetString("auto_frm_label_kunde");
			label_anz_pruefl.Text = Program.Texte.GetString("auto_frm_label_anz_pruefl");
			label_abteil.Text = Program.Texte.GetString("auto_frm_label_abteilung");

			// Each text box and combo box pair shares one rectangle. SetGerDatenFelder shows the
			// combo box when editing and the text box when an existing device is displayed.
			textBox_ger_bezeichnung.Bounds = new Rectangle(120, 22, 180, 19);
			textBox_ger_bezeichnung.Visible = false;
			comboBox_ger_bezeichnung.Bounds = new Rectangle(120, 22, 180, 19);
			textBox_ger_hersteller.Bounds = new Rectangle(120, 42, 180, 19);
			textBox_ger_hersteller.Visible = false;
			comboBox_ger_hersteller.Bounds = new Rectangle(120, 42, 180, 19);
			textBox_ger_abteilung.Bounds = new Rectangle(120, 82, 180, 19);
			textBox_ger_abteilung.Visible = false;
			comboBox_ger_abteilung.Bounds = new Rectangle(120, 82, 180, 19);
			// Unlike the other text boxes, this one is not hidden here. SetGerDatenFelder moves it
			// onto the combo box and toggles it.
			textBox_ger_pr_ablauf.Bounds = new Rectangle(120, 102, 180, 19);
			comboBox_ger_pr_ablauf.Bounds = new Rectangle(120, 102, 180, 19);
		}

		/// <summary>
		/// Draws the white-to-dark-gray gradient into an off-screen bitmap and copies it with one
		/// DrawImage call, so the background appears in one step. The bitmap is sized to the whole
		/// form, while the gradient fills only ClientRectangle, and both objects are created anew
		/// on every paint.
		/// </summary>
		protected override void OnPaintBackground(PaintEventArgs e)
		{
			Bitmap offScreenBmp;
			Graphics offScreenDC;

			// Dop puffering
			offScreenBmp = new Bitmap(this.Width, this.Height);
			offScreenDC = Graphics.FromImage(offScreenBmp);

			GradientFill.Fill(
				offScreenDC,
				this.ClientRectangle,
				Color.White,
				Color.DarkGray,
				GradientFill.FillDirection.TopToBottom
			);

			e.Graphics.DrawImage(offScreenBmp, 0, 0);

			// The Graphics is disposed before the bitmap it draws into.
			offScreenDC.Dispose();
			offScreenBmp.Dispose();
		}

		/// <summary>
		/// The finalizer calls Dispose, which also runs the control teardown on the finalizer
		/// thread.
		/// </summary>
		~PrueflingsAuswahl()
		{
			Dispose();
		}

		/// <summary>
		/// Runs when the form is first shown. Any exception is swallowed, and the finally block
		/// clears the wait cursor in every case.
		/// </summary>
		private void PrueflingsAuswahl_Load(object sender, EventArgs e)
		{
			try
			{
				MainForm.WaitCursorOn();
				this.Text = Program.Texte.GetString("prl_ausw_frm_str");
				panel_auswahl.Visible = true;
				SetButtonBackEingabeInfo();
			}
			catch(Exception)
			{
			}
			finally
			{
				MainForm.WaitCursorClr();
			}
		}

		/// <summary>
		/// Refills the database, customer, department and ident lists from MainForm.myMitezaDB, but
		/// only when the current selection is stale. Otherwise it does nothing. Example: with
		/// IniConfig naming database D, customer A and department X, the boxes showing D, A and X,
		/// a non-empty ident, the same customer count and mask, and no change flag, nothing is
		/// reloaded.
		/// </summary>
		private void ReadDatenbank()
		{
			DataRow myDataRow = null;

			// Neues Einlesen, falls Datenbank von CF-Karte noch noch nicht geöffnet wurde.
			if((!comboBox_datenbank.Text.Equals(IniConfig.DatenbankName)) ||
				(!comboBox_kunde.Text.Equals(IniConfig.DatenbankKundenName)) ||
				(!comboBox_abteilung.Text.Equals(IniConfig.DatenbankAbteilung)) ||
				comboBox_ident_nr.Text.Equals("") ||
				(comboBox_kunde.Items.Count != MainForm.myMitezaDB.DBGetKundenCount() ||
				(selekt_maske_pr_ablauf != MainForm.selekt_maske_pr_ablauf) ||
				change_db_daten == true))
			{
				// Set only on the reload path. If nothing needs reloading, no wait cursor is
				// shown.
				MainForm.WaitCursorOn();

				// Taken before the reload, so the mask comparison in the condition above matches
				// on the next call.
				selekt_maske_pr_ablauf = MainForm.selekt_maske_pr_ablauf;

				// The ident list and its count are cleared before any handler is detached. If the
				// database call later fails, no idents from the old selection remain.
				comboBox_ident_nr.Items.Clear();
				textBox_anz_pruefl.Text = "0";
				// All three selection handlers are detached while the boxes are refilled.
				// Otherwise each Items change would cascade into customer, department and ident
				// reloads with half-filled boxes.
				comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
				comboBox_abteilung.SelectedIndexChanged -= new EventHandler(comboBox_abteilung_SelectedIndexChanged);
				comboBox_kunde.SelectedIndexChanged -= new EventHandler(comboBox_Kunde_SelectedIndexChanged);
				// Datenbankname aus neuer Datenbank suchen und Kundennamenbox setzen
				comboBox_datenbank.Items.Clear();
				// The second argument receives the customer selection, and the detached customer
				// handler keeps that change from starting its own full reload.
				MainForm.myMitezaDB.DBSelectComboBox(comboBox_datenbank, comboBox_kunde, true);
				// The customer handler is reattached early; the department and ident handlers stay
				// detached until both lists are filled.
				comboBox_kunde.SelectedIndexChanged += new EventHandler(comboBox_Kunde_SelectedIndexChanged);

				// hole Kundendaten passend zum Kundennamen aus dem SetupForm-Comboboxkunde.Text 
				myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);

				// Setze Combobox mit akt. Abteilung
				MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_abteilung,
					comboBox_datenbank.Text,
					IniConfig.DatenbankAbteilung,
					myDataRow, 0, true, false);
				// hole Kundendaten passend zum Kundennamen aus dem SetupForm-Comboboxkunde.Text 
				myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName
				(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);
				// Follows the configured department rather than the text the department box ended
				// up showing.
				save_abteilung = IniConfig.DatenbankAbteilung;
				// Setze Combobox mit akt. Ident-Nr zurück
				MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr,
					comboBox_datenbank.Text, comboBox_abteilung.Text,
					null, DateTime.MinValue, DateTime.MinValue, myDataRow, "",
					MainForm.selekt_maske_pr_ablauf, true, false);

				// Reattached only after both lists hold their final content, so the next user
				// selection runs a normal lookup.
				comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
				comboBox_abteilung.SelectedIndexChanged += new EventHandler(comboBox_abteilung_SelectedIndexChanged);
				// The list holds a single "no data" placeholder when there are no devices, so the
				// count would otherwise show 1.
				if(comboBox_ident_nr.Text == Program.Texte.GetString("msg_str_no_data"))
					textBox_anz_pruefl.Text = "0";
				else
					textBox_anz_pruefl.Text = comboBox_ident_nr.Items.Count.ToString();


				// Kundendaten in globale Variable setzen
				try
				{
					// A fresh KundenDat is filled by reference and reaches MainForm.myDaten only
					// when the lookup returns more than 0. If myDataRow is null, indexing it
					// throws and the catch below swallows it.
					KundenDat kundendata;
					kundendata = new KundenDat();
					// The customer lookup may fail, for example with a null row or missing
					// columns. The global customer data is then simply left unchanged.
					if(MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref kundendata,
						Convert.ToString(myDataRow["Kunden_Name"]), Convert.ToString(myDataRow["Kunden_Strasse"]),
						Convert.ToString(myDataRow["Kunden_PLZ"])) > 0)
						MainForm.myDaten.SetKundenDat(kundendata);
				}
				catch(Exception)
				{
				}
				// Cleared only after a successful reload, so a failed reload is retried on the
				// next activation.
				change_db_daten = false;
				// Paired with the WaitCursorOn at the start of this branch.
				MainForm.WaitCursorClr();
			}
		}

		/// <summary>
		/// Runs on every activation. The scanner and RFID registration always happens, but the
		/// panel reset and the database read happen only on the first activation after the form
		/// opened.
		/// </summary>
		private void PrueflingsAuswahl_Activated(object sender, EventArgs e)
		{
			// Registered again on each activation because Deactivate clears these references
			// whenever another window comes to the front.
			MainForm.myScanerPort.myPrueflingsAuswahlForm = this;
			MainForm.myRfid.myPrueflingsAuswahlForm = this;
			// form_in_aktion guards against re-initializing on every activation, for example after
			// a dialog or message box returns focus. It is reset wherever the form closes with OK
			// or Cancel.
			if(form_in_aktion == false)
			{
				form_in_aktion = true;
				panel_auswahl.Visible = true;
				panel_new_ger.Visible = false;
				panel_new_kunde.Visible = false;
				// Lets the panel switch paint before the possibly slow database read.
				Application.DoEvents();

				// Without the storage-card folder the lists are emptied instead of read, so no
				// entries from an earlier card stay selectable.
				if(Directory.Exists(Konstanten.LW_StorageCard) == true)
					// lese Datenbank
					ReadDatenbank();
				else
				{
					comboBox_datenbank.Items.Clear();
					comboBox_kunde.Items.Clear();
					comboBox_abteilung.Items.Clear();
					comboBox_ident_nr.Items.Clear();
					textBox_anz_pruefl.Text = "0";
				}
				// Focus is set through a timer because Focus() inside Activated does not reliably
				// stick. The timer fires once and disables itself.
				timer_fokus_ident_nr.Enabled = true;
			}
		}

		private void PrueflingsAuswahl_Deactivate(object sender, EventArgs e)
		{
			// Detaches from the scanner and RFID objects so input arriving while another form is
			// active is not routed into this one.
			MainForm.myScanerPort.myPrueflingsAuswahlForm = null;
			MainForm.myRfid.myPrueflingsAuswahlForm = null;
			// Lets pending messages be handled before the other window takes over.
			Application.DoEvents();
		}

		private void textBox_GotFocus(object sender, EventArgs e)
		{
			// Tracks the last focused input for the Eingabe button. Exactly one of textBoxObj and
			// comboBoxObj is non-null after a GotFocus.
			if(sender is TextBox)
			{
				if(((TextBox)sender) != null)
					textBoxObj = (TextBox)sender;
				comboBoxObj = null;
			}
			else if(sender is ComboBox)
			{
				if(((ComboBox)sender) != null)
					comboBoxObj = (ComboBox)sender;
				textBoxObj = null;
				// The autofill buffer is reset when focus moves to a combo box, so keystrokes from
				// the previous field do not leak into it.
				key_eing_str = "";
			}
		}

		/// <summary>
		/// The button stays disabled while the modal help dialog runs, so a second tap cannot open
		/// another one. The value 33 is passed to HilfeForm unchanged.
		/// </summary>
		private void button_info_Click(object sender, EventArgs e)
		{
			gradientFilledButton_info.Enabled = false;
			int option = 33;
			HilfeForm myHilfeForm = new HilfeForm(option);
			myHilfeForm.ShowDialog();
			myHilfeForm.Dispose();

			gradientFilledButton_info.Enabled = true;
		}

		/// <summary>
		/// Opens the shared on-screen keyboard for the last focused text box or combo box,
		/// prefilled with its text and length limit, and writes the accepted result back. The
		/// EingabeForm is created once and kept in MainForm.egFrm, so every later call reuses the
		/// same instance.
		/// </summary>
		private void button_eingabe_Click(object sender, EventArgs e)
		{
			gradientFilledButton_eingabe.Enabled = false;

			if(MainForm.egFrm == null)
				MainForm.egFrm = new EingabeForm();

			// Either reference may be null, for example before any input has had focus. With both
			// null, only the message box at the end is shown.
			TextBox myTextBox = this.textBoxObj as TextBox;
			ComboBox myComboBox = this.comboBoxObj as ComboBox;

			if(myTextBox != null || myComboBox != null)
			{
				if(myTextBox != null)
				{
					// The text box's own MaxLength and PasswordChar are passed on, so the keyboard
					// applies the same limits as the field.
					MainForm.egFrm.PutInputText(textBoxObj.Text, textBoxObj.MaxLength, textBoxObj.PasswordChar);

					// Numeric fields get keypad mode 'N', the ident field gets 'n', and all other
					// fields get 'A'. The exact meaning of these mode letters lives in
					// EingabeForm.
					if(textBoxObj.Name == textBox_ger_pruefintervall.Name ||
						textBoxObj.Name == textBox_ger_pnenn.Name ||
						textBoxObj.Name == textBox_ger_leit_laenge.Name ||
						textBoxObj.Name == textBox_ger_leit_quersch.Name ||
						textBoxObj.Name == textBox_ger_anz_leiter.Name ||
						textBoxObj.Name == textBox_ger_u_ausg.Name)
						MainForm.egFrm.SetInputForm('N', 0, 0);
					else if(textBoxObj.Name == textBox_ger_ident_nr.Name)
						MainForm.egFrm.SetInputForm('n', 0, 0);
					else  // numerische Eingabe wird nicht zugelassen, d.h. anders als beim Ident-Textfeld
						MainForm.egFrm.SetInputForm('A', 0, 0);
				}
				else if(myComboBox != null)
				{
					// Device name, manufacturer and department are limited to 50 characters. Other
					// combo boxes allow up to 500.
					if(comboBoxObj.Name == comboBox_ger_abteilung.Name ||
						comboBoxObj.Name == comboBox_ger_hersteller.Name ||
						comboBoxObj.Name == comboBox_ger_bezeichnung.Name)
						MainForm.egFrm.PutInputText(comboBoxObj.Text, 50, '\0');
					else
						MainForm.egFrm.PutInputText(comboBoxObj.Text, 500, '\0');

					if(comboBoxObj.Name == comboBox_ident_nr.Name)
						MainForm.egFrm.SetInputForm('n', 0, 0);
					else  // numerische Eingabe wird nicht zugelassen, d.h. anders als beim Ident-Textfeld
						MainForm.egFrm.SetInputForm('A', 0, 0);
				}
				else
					MainForm.egFrm.SetInputForm('A', 0, 0);

				// Only OK writes back. On cancel the field keeps its text and only gets focus
				// again below.
				if(MainForm.egFrm.ShowDialog() == DialogResult.OK)
				{
					if(myTextBox != null)
					{
						myTextBox.Text = MainForm.egFrm.GetInputText;
						myTextBox.SelectionStart += myTextBox.Text.Length;
					}
					else if(myComboBox != null)
					{
						if(myComboBox.Name == comboBox_ger_bezeichnung.Name ||
							myComboBox.Name == comboBox_ger_hersteller.Name ||
							myComboBox.Name == comboBox_ger_abteilung.Name)
						{
							// New free-text values are added to the list, and the other forms are
							// flagged to reload theirs so they see the new entry.
							if(!(myComboBox.Items.Contains(MainForm.egFrm.GetInputText)))
							{
								myComboBox.Items.Add(MainForm.egFrm.GetInputText);
								AutoForm.db_neu_eingelesen = true;
								SetupForm.db_neu_eingelesen = true;
							}
						}
						else if(!(myComboBox.Items.Contains(MainForm.egFrm.GetInputText)))
							myComboBox.Items.Add(MainForm.egFrm.GetInputText);
						// The text is set after the entry has been made sure to exist in Items, so
						// a list-style box can show it.
						myComboBox.Text = MainForm.egFrm.GetInputText;
						// Entering text does not raise SelectedIndexChanged, so the matching
						// follow-up action is called directly for the ident, customer and database
						// boxes.
						if(myComboBox.Name == comboBox_ident_nr.Name)
							SetIdentNr(MainForm.egFrm.GetInputText);
						else if(myComboBox.Name == comboBox_kunde.Name)
							comboBox_Kunde_SelectedIndexChanged(this, e);
						else if(myComboBox.Name == comboBox_datenbank.Name)
							comboBox_datenbank_SelectedIndexChanged(this, e);
						// Clearing myComboBox here means only a text box gets focus back after an
						// accepted entry.
						myComboBox = null;
					}
				}


				if(myTextBox != null)
					myTextBox.Focus();
				else if(myComboBox != null)
					myComboBox.Focus();
			}
			else
			{
				MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_2"),
				Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk,
				MessageBoxDefaultButton.Button1);
			}
			// Enabled again on every path, including when no field had focus.
			gradientFilledButton_eingabe.Enabled = true;
		}

		/// <summary>
		/// The meaning of this button depends on the visible panel. On the device panel it saves or
		/// accepts. When the selection panel is also hidden, it returns to the selection and
		/// refreshes the database, customer and ident lists for the current department.
		/// </summary>
		private void button_save_Click(object sender, EventArgs e)
		{
			gradientFilledButton_save.Enabled = false;

			try
			{
				MainForm.WaitCursorOn();

				// On the data panel, save closes with OK. If the fields are read-only (an existing
				// device is being shown) nothing is written; otherwise the data is stored first
				// and the form only closes when storing succeeded.
				if(panel_new_ger.Visible == true)
				{
					// The two disabled fields are taken as the sign of display mode, because
					// SetGerDatenFelder(false) disables both of them.
					if(textBox_ger_ident_nr.Enabled == false && textBox_ger_bezeichnung.Enabled == false)
						DialogResult = DialogResult.OK;
					else if(SaveGerDaten() == DialogResult.OK)
						DialogResult = DialogResult.OK;
					// Cleared even when the save did not return OK and the form stays open, so the
					// next Activated resets the panels.
					form_in_aktion = false;
				}
				else if(panel_auswahl.Visible == false)
				{
					this.Text = Program.Texte.GetString("prl_ausw_frm_str");
					panel_auswahl.Visible = true;

					SetButtonBackEingabeInfo();

					// The customer handler is detached so that refreshing the database and
					// customer boxes does not start a full customer reload.
					comboBox_kunde.SelectedIndexChanged -= new EventHandler(comboBox_Kunde_SelectedIndexChanged);
					MainForm.myMitezaDB.DBSelectComboBox(comboBox_datenbank, comboBox_kunde, true);
					comboBox_kunde.SelectedIndexChanged += new EventHandler(comboBox_Kunde_SelectedIndexChanged);
					// hole Kundendaten passend zum Kundennamen aus dem SetupForm-Comboboxkunde.Text 
					DataRow myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(
						MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);

					comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);

					// Prüflingseinlesen einlesen
					MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr,
					comboBox_datenbank.Text, comboBox_abteilung.Text, null,
					DateTime.MinValue, DateTime.MinValue, myDataRow, "",
					MainForm.selekt_maske_pr_ablauf, true, false);

					comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);

					// The no-data placeholder is counted as 0, as in ReadDatenbank.
					if(comboBox_ident_nr.Text == Program.Texte.GetString("msg_str_no_data"))
						textBox_anz_pruefl.Text = "0";
					else
						textBox_anz_pruefl.Text = comboBox_ident_nr.Items.Count.ToString();
					comboBox_ident_nr.Focus();
				}
			}
			catch(Exception ex)
			{
				// Exceptions from SaveGerDaten end here, for example a non-numeric interval. The
				// message shows ex.Message, and the form stays on its panel.
				MainForm.myMessageBox.Show(ex.Message, Program.Texte.GetString("msg_str_caption_3"),
					MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1);
			}
			finally
			{
				// Runs after the message box too, so the button and the cursor are restored on
				// every path.
				gradientFilledButton_save.Enabled = true;
				MainForm.WaitCursorClr();
			}
		}

		private void button_back_Click(object sender, EventArgs e)
		{
			// Back from the data panel returns to the selection. An ident that was added for a new
			// device but never saved, and is therefore not found in the database, is removed from
			// the list again.
			if(panel_new_ger.Visible == true)  // warum auch immer -
			{
				panel_auswahl.Visible = true;
				panel_new_ger.Visible = false;

				SetButtonBackEingabeInfo();
				this.Text = Program.Texte.GetString("prl_ausw_frm_str");

				try
				{
					// A result of 0 from DBFindBenn700Geraete_ID is treated as not stored. The
					// Contains check limits the removal and the reselection to idents that are
					// actually in the list.
					if(MainForm.myMitezaDB.DBFindBenn700Geraete_ID(akt_ident_nr) == 0 &&
						comboBox_ident_nr.Items.Contains(akt_ident_nr))
					{
						comboBox_ident_nr.Items.Remove(akt_ident_nr);
						comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
						// Index 0 is set with the handler detached, so the device panel does not
						// reopen right away; an emptied list keeps no selection.
						if(comboBox_ident_nr.Items.Count > 0)
							comboBox_ident_nr.SelectedIndex = 0;
						comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
					}
				}
				catch(Exception)
				{
				}
				comboBox_ident_nr.Focus();
			}
			else if(panel_new_kunde.Visible == true)  // Kundenanzeige
			{
				// Leaves DBCountKundenRow at the customer reached with the arrow buttons.
				SetGrundstellungGerAuswahl();
				this.Text = Program.Texte.GetString("prl_ausw_frm_str");
			}
			else
			{
				// On the selection panel, back closes the form with Cancel. form_in_aktion is
				// cleared first so the next Activated starts fresh.
				form_in_aktion = false;
				DialogResult = DialogResult.Cancel;
			}
			// Resets the RFID state on every back action, whichever panel was showing.
			MainForm.myRfid.SetRfidReturn();
		}

		/// <summary>
		/// Loads the device record for the selected ident and for the customer at DBCountKundenRow.
		/// If it is found, the device is shown read-only on the device panel and stored in
		/// MainForm.myDaten.
		/// </summary>
		private void comboBox_ident_nr_SelectedIndexChanged(object sender, EventArgs e)
		{
			GeraeteDat mygeraeteDat;
			mygeraeteDat = new GeraeteDat();

			DataRow myDataRow = null;

			try
			{
				// Forces a repaint because the displayed text may lag behind the selection right
				// after choosing. DoEvents lets that repaint happen before the lookup.
				comboBox_ident_nr.Refresh();	// manchmal stranges Anzeigeverhalten bezüglich richtigem Text nach anfänglichem Auswählen 
				Application.DoEvents();
				MainForm.WaitCursorOn();

				// Only a user selection in the ident box on the selection panel loads the device.
				// Programmatic changes while other boxes have focus are ignored.
				if(panel_auswahl.Visible == true &&
					!comboBox_datenbank.Focused &&
					!comboBox_kunde.Focused &&
					comboBox_ident_nr.Focused)
				{
					MainForm.myRfid.SetRfidReturn();
					// hole Kundendaten passend zum Kundennamen aus dem PrueflingsAuswahlForm-Comboboxkunde.Text 
					myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(
								MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);

					// Kunden_Index from the customer row limits the lookup, so the same ident
					// stored under another customer is not found. If no row came back, indexing it
					// throws and the outer catch swallows it.
					if(MainForm.myMitezaDB.DBGetBenn700Geraete(ref mygeraeteDat,
						comboBox_ident_nr.Text, Convert.ToInt32(myDataRow["Kunden_Index"])) == true)
					{
						try
						{
							// false selects display mode: the text boxes replace the combo boxes,
							// and the test sequence is shown as plain text.
							SetGerDatenForm(mygeraeteDat, false);
							MainForm.myDaten.SetGeraeteDat(mygeraeteDat);

							// The device panel opens only while the customer panel is hidden.
							if(panel_new_kunde.Visible == false)
								OpenNewGeraetPanal(false, false);
						}
						catch(Exception)
						{
						}
					}
				}
			}
			catch(Exception)
			{
			}
			finally
			{
				MainForm.WaitCursorClr();
			}
		}

		/// <summary>
		/// Opens the chosen database file. On success, it flags all forms to reload and selects the
		/// configured customer name in the new database.
		/// </summary>
		private void comboBox_datenbank_SelectedIndexChanged(object sender, EventArgs e)
		{
			try
			{
				// DoEvents lets the box finish painting the new selection before the database is
				// opened.
				Application.DoEvents();
				MainForm.WaitCursorOn();

				// lese Datenbank
				if(MainForm.myMitezaDB.DBVeltevex700Open(comboBox_datenbank.Text, true) == true)
				{
					// All three forms are flagged so each reloads its own lists after a database
					// switch.
					db_neu_eingelesen = true;  // Globale Variable zurücksetzen
					AutoForm.db_neu_eingelesen = true;
					SetupForm.db_neu_eingelesen = true;

					// When the configured customer cannot be set in the new database, the
					// dependent lists are cleared to avoid showing stale departments and idents.
					if(MainForm.myMitezaDB.DBSetComboBoxKunde(ref comboBox_kunde, IniConfig.DatenbankKundenName) == false)
					{
						comboBox_abteilung.Items.Clear();
						comboBox_ident_nr.Items.Clear();
						textBox_anz_pruefl.Text = "";
						MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_20"),
						Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK,
						MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
					}
				}
			}
			catch(Exception)
			{
			}
			finally
			{
				// Focus returns to the ident box on every outcome, including a failed open or a
				// swallowed exception.
				comboBox_ident_nr.Focus();
				MainForm.WaitCursorClr();
			}
		}

		/// <summary>
		/// Branches on how many customers share the selected name. None leaves the ident list
		/// empty. One loads that customer and its departments directly. Several open the customer
		/// panel on the first of them. Afterwards it refills the idents for the customer at
		/// DBCountKundenRow and offers a new device when that refill returns 0.
		/// </summary>
		private void comboBox_Kunde_SelectedIndexChanged(object sender, EventArgs e)
		{
			DataRow myDataRow = null;
			KundenDat mykundendat;
			mykundendat = new KundenDat();
			int anz_kunden = 0;

			try
			{
				Application.DoEvents();
				MainForm.WaitCursorOn();

				// Cleared first, so an early return for an unknown name leaves no idents from the
				// previous customer.
				comboBox_ident_nr.Items.Clear();
				textBox_anz_pruefl.Text = "0";
				// hole Kundendaten passend zum Kundennamen aus dem SetupForm-Comboboxkunde.Text 
				anz_kunden = MainForm.myMitezaDB.DBGetKundenCountByName(comboBox_kunde.Text);

				// No customer with this name leaves the ident list empty. The finally block still
				// restores focus and the cursor.
				if(anz_kunden == 0)
					return;
				else if(anz_kunden == 1)
				{
					// DBMaxKundenAnz and DBCountKundenRow describe the current group of customers
					// with the same name. Row 0 is the first of them, and the left and right
					// buttons step within 0 to DBMaxKundenAnz - 1.
					MainForm.myMitezaDB.DBMaxKundenAnz = anz_kunden;
					MainForm.myMitezaDB.DBCountKundenRow = 0;
					// Fetches the row again after loading the address data, because IniConfig
					// needs the stored name and index.
					myDataRow = MainForm.myMitezaDB.DBGetKundenRowsByName(comboBox_kunde.Text);
					if(MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref mykundendat,
						Convert.ToString(myDataRow["Kunden_Name"]), Convert.ToString(myDataRow["Kunden_Strasse"]),
						Convert.ToString(myDataRow["Kunden_PLZ"])) > 0)
						MainForm.myDaten.SetKundenDat(mykundendat);

					// hole Kundendaten passend zum Kundennamen aus dem SetupForm-Comboboxkunde.Text 
					myDataRow = MainForm.myMitezaDB.DBGetKundenRowsByName(comboBox_kunde.Text);
					// Writing the name back to IniConfig makes ReadDatenbank see this customer as
					// current on the next activation, so it does not reload.
					IniConfig.DatenbankKundenName = Convert.ToString(myDataRow["Kunden_Name"]);
					IniConfig.DatenbankKundenIndex = Convert.ToInt64(myDataRow["Kunden_Index"]);

					// nur nöttig, wenn kunde bestehen bleibt
					comboBox_abteilung.SelectedIndexChanged -= new EventHandler(comboBox_abteilung_SelectedIndexChanged);
					// Refills the departments with the configured one preselected. The detached
					// handler keeps this from loading the ident list here as well as below.
					MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_abteilung,
						comboBox_datenbank.Text, IniConfig.DatenbankAbteilung,
						myDataRow, 0, true, false);
					comboBox_abteilung.SelectedIndexChanged += new EventHandler(comboBox_abteilung_SelectedIndexChanged);
				}
				else  // mehrere Kunden haben denselben Namen, also Auswahl bereit stellen
				{
					MainForm.myMitezaDB.DBMaxKundenAnz = anz_kunden;
					MainForm.myMitezaDB.DBCountKundenRow = 0;
					// Row 0 is the first customer with this name. Its address is shown on the
					// customer panel, where the arrow buttons step to the others.
					myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(0, comboBox_kunde.Text);
					if(MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref mykundendat,
						Convert.ToString(myDataRow["Kunden_Name"]), Convert.ToString(myDataRow["Kunden_Strasse"]),
						Convert.ToString(myDataRow["Kunden_PLZ"])) > 0)
					{
						MainForm.myDaten.SetKundenDat(mykundendat);
						textBox_kunde_name.Text = mykundendat.name;
						textBox_kunde_adresse.Text = mykundendat.strasse;
						textBox_kunde_plz.Text = mykundendat.plz;
						textBox_kunde_wohnort.Text = mykundendat.wohnort;
						textBox_kunde_rufnummer.Text = mykundendat.ruf_nummer;
						textBox_kunden_fax.Text =  mykundendat.kunden_fax;
						textBox_kunden_email.Text = mykundendat.kunden_email;
						textBox_anspr_partner.Text = mykundendat.anspr_partner;
						textBox_abteilung.Text = mykundendat.abteilung;
						textBox_anspr_rufnummer.Text = mykundendat.anspr_rufnummer;
						textBox_anspr_email.Text = mykundendat.anspr_email;
						textBox_kunde_bemerkung.Text = mykundendat.bemerkung;

						// hole Kundendaten passend zum Kundennamen aus dem SetupForm-Comboboxkunde.Text 
						myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(0, comboBox_kunde.Text);
						IniConfig.DatenbankKundenName = Convert.ToString(myDataRow["Kunden_Name"]);
						IniConfig.DatenbankKundenIndex = Convert.ToInt64(myDataRow["Kunden_Index"]);
						// Hides the selection panel, but the method goes on to refill the idents
						// for row 0 before the user picks a customer.
						OpenKundenAuswahlPanal();
					}
				}

				// Die neu hinzugefügte Prüflinge sind auch in der neu ausgewählten Kunde/DB zu finden.
				comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
				// Both branches above set DBCountKundenRow to 0, so this is the first or only
				// customer with the name.
				myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow,
					comboBox_kunde.Text);
				// A return of 0 is treated as no devices. Answering Yes goes straight to the empty
				// new-device form.
				if(MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr,
					comboBox_datenbank.Text, comboBox_abteilung.Text,
					null, DateTime.MinValue, DateTime.MinValue, myDataRow, "",
					MainForm.selekt_maske_pr_ablauf, true, false) == 0)
					if(MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_58"),
					Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk,
					MessageBoxDefaultButton.Button2) == DialogResult.Yes)
						button_new_ger_Click(this, EventArgs.Empty);
				// Unlike the other reload paths, this count does not exclude the "no data"
				// placeholder.
				textBox_anz_pruefl.Text = Convert.ToString(comboBox_ident_nr.Items.Count);
				comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
				save_abteilung = IniConfig.DatenbankAbteilung;
			}
			catch(Exception)
			{
			}
			finally
			{
				// Focus returns to the ident box even after the early return for an unknown name,
				// because finally runs then too.
				comboBox_ident_nr.Focus();
				MainForm.WaitCursorClr();
			}
		}

		/// <summary>
		/// Refills the idents for the chosen department and the customer at DBCountKundenRow, and
		/// shows their count excluding the no-data placeholder.
		/// </summary>
		private void comboBox_abteilung_SelectedIndexChanged(object sender, EventArgs e)
		{
			DataRow myDataRow = null;

			try
			{
				Application.DoEvents();
				MainForm.WaitCursorOn();

				// Uses the customer row at DBCountKundenRow, i.e. the customer selected among
				// several with the same name.
				myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow,
					comboBox_kunde.Text);

				comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
				MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr, comboBox_datenbank.Text,
					comboBox_abteilung.Text, null, DateTime.MinValue, DateTime.MinValue, myDataRow, "",
					MainForm.selekt_maske_pr_ablauf, true, false);
				comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);

				if(comboBox_ident_nr.Text == Program.Texte.GetString("msg_str_no_data"))
					textBox_anz_pruefl.Text = "0";
				else
					textBox_anz_pruefl.Text = comboBox_ident_nr.Items.Count.ToString();
			}
			catch(Exception)
			{
			}
			finally
			{
				comboBox_ident_nr.Focus();
				MainForm.WaitCursorClr();
			}
		}

		// Aus Pruefling_Auswahl-Form
		// Neue Prüflingsdaten einetragen
		private void button_new_ger_Click(object sender, EventArgs e)
		{
			// Fills the device panel with defaults and opens it for entry. The true argument
			// forces the name, manufacturer and department lists to be refilled.
			MainForm.WaitCursorOn();
			GrundstellungGerDatenForm("", true);
			OpenNewGeraetPanal(true, false);
			MainForm.WaitCursorClr();
		}

		// Grundstellung
		private void SetGrundstellungGerAuswahl()
		{
			// Returns from the customer panel to the selection and registers the form with scanner
			// and RFID again, as Activated does.
			panel_auswahl.Visible = true;
			panel_new_kunde.Visible = false;

			SetButtonBackEingabeInfo();

			MainForm.myScanerPort.myPrueflingsAuswahlForm = this;
			MainForm.myRfid.myPrueflingsAuswahlForm = this;
		}

		// Buttons: back + info
		private void SetButtonBackInfo()
		{
			// Back is stretched to 240 pixels because only back and info are shown.
			gradientFilledButton_back.Bounds = new Rectangle(0, 0, 240, 36);
			gradientFilledButton_back.Refresh();
			gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
			gradientFilledButton_info.Refresh();

			// Every bar button is made explicitly visible or hidden, so the result does not depend
			// on the layout that was active before.
			gradientFilledButton_back.Enabled = true;
			gradientFilledButton_back.Visible = true;
			gradientFilledButton_info.Enabled = true;
			gradientFilledButton_info.Visible = true;

			gradientFilledButton_save.Enabled = false;
			gradientFilledButton_save.Visible = false;
			gradientFilledButton_eingabe.Enabled = false;
			gradientFilledButton_eingabe.Visible = false;
			gradientFilledButton_left.Enabled = false;
			gradientFilledButton_left.Visible = false;
			gradientFilledButton_ok.Enabled = false;
			gradientFilledButton_ok.Visible = false;
			gradientFilledButton_right.Enabled = false;
			gradientFilledButton_right.Visible = false;

			// DoEvents lets the new layout paint before the caller goes on with possibly slow
			// database work.
			Application.DoEvents();
		}

		// Buttons: setup, save + info
		private void SetButtonBackSetupSaveInfo()
		{
			// Back covers 0 to 80 and save 160 to 240, which leaves 80 to 160 without a button.
			gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			gradientFilledButton_back.Refresh();
			gradientFilledButton_save.Bounds = new Rectangle(160, 0, 80, 36);
			gradientFilledButton_save.Refresh();
			gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
			gradientFilledButton_info.Refresh();

			gradientFilledButton_back.Enabled = true;
			gradientFilledButton_back.Visible = true;
			gradientFilledButton_save.Enabled = true;
			gradientFilledButton_save.Visible = true;
			gradientFilledButton_info.Enabled = true;
			gradientFilledButton_info.Visible = true;


			gradientFilledButton_eingabe.Enabled = false;
			gradientFilledButton_eingabe.Visible = false;
			gradientFilledButton_left.Enabled = false;
			gradientFilledButton_left.Visible = false;
			gradientFilledButton_ok.Enabled = false;
			gradientFilledButton_ok.Visible = false;
			gradientFilledButton_right.Enabled = false;
			gradientFilledButton_right.Visible = false;

			Application.DoEvents();
		}

		// Buttons: setup, eingabe + info
		private void SetButtonBackEingabeInfo()
		{
			// Three buttons share the bar as 106, 107 and 106 pixels, ending at 319.
			gradientFilledButton_back.Bounds = new Rectangle(0, 0, 106, 36);
			gradientFilledButton_back.Refresh();
			gradientFilledButton_eingabe.Bounds = new Rectangle(106, 0, 107, 36);
			gradientFilledButton_eingabe.Refresh();
			gradientFilledButton_info.Bounds = new Rectangle(213, 0, 106, 36);
			gradientFilledButton_info.Refresh();

			gradientFilledButton_back.Enabled = true;
			gradientFilledButton_back.Visible = true;
			gradientFilledButton_eingabe.Enabled = true;
			gradientFilledButton_eingabe.Visible = true;
			gradientFilledButton_info.Enabled = true;
			gradientFilledButton_info.Visible = true;

			gradientFilledButton_save.Enabled = false;
			gradientFilledButton_save.Visible = false;
			gradientFilledButton_left.Enabled = false;
			gradientFilledButton_left.Visible = false;
			gradientFilledButton_ok.Enabled = false;
			gradientFilledButton_ok.Visible = false;
			gradientFilledButton_right.Enabled = false;
			gradientFilledButton_right.Visible = false;

			Application.DoEvents();
		}

		// Buttons: back, save + info
		private void SetButtonBackSaveInfo()
		{
			// The same three-way split as SetButtonBackEingabeInfo, with save in the middle.
			gradientFilledButton_back.Bounds = new Rectangle(0, 0, 106, 36);
			gradientFilledButton_back.Refresh();
			gradientFilledButton_save.Bounds = new Rectangle(106, 0, 107, 36);
			gradientFilledButton_save.Refresh();
			gradientFilledButton_info.Bounds = new Rectangle(213, 0, 106, 36);
			gradientFilledButton_info.Refresh();

			gradientFilledButton_back.Enabled = true;
			gradientFilledButton_back.Visible = true;
			gradientFilledButton_save.Enabled = true;
			gradientFilledButton_save.Visible = true;
			gradientFilledButton_info.Enabled = true;
			gradientFilledButton_info.Visible = true;

			gradientFilledButton_eingabe.Enabled = false;
			gradientFilledButton_eingabe.Visible = false;
			gradientFilledButton_left.Enabled = false;
			gradientFilledButton_left.Visible = false;
			gradientFilledButton_ok.Enabled = false;
			gradientFilledButton_ok.Visible = false;
			gradientFilledButton_right.Enabled = false;
			gradientFilledButton_right.Visible = false;

			Application.DoEvents();
		}

		// Buttons: setup, eingabe, save + info
		private void SetButtonBackEingabeSaveInfo()
		{
			// Four buttons of 80 pixels fill the 320-pixel bar.
			gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			gradientFilledButton_back.Refresh();
			gradientFilledButton_save.Bounds = new Rectangle(80, 0, 80, 36);
			gradientFilledButton_save.Refresh();
			gradientFilledButton_eingabe.Bounds = new Rectangle(160, 0, 80, 36);
			gradientFilledButton_eingabe.Refresh();
			gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
			gradientFilledButton_info.Refresh();

			gradientFilledButton_back.Enabled = true;
			gradientFilledButton_back.Visible = true;
			gradientFilledButton_eingabe.Enabled = true;
			gradientFilledButton_eingabe.Visible = true;
			gradientFilledButton_save.Enabled = true;
			gradientFilledButton_save.Visible = true;
			gradientFilledButton_info.Enabled = true;
			gradientFilledButton_info.Visible = true;

			gradientFilledButton_left.Enabled = false;
			gradientFilledButton_left.Visible = false;
			gradientFilledButton_ok.Enabled = false;
			gradientFilledButton_ok.Visible = false;
			gradientFilledButton_right.Enabled = false;
			gradientFilledButton_right.Visible = false;

			Application.DoEvents();
		}

		// Buttons: back, left, ok, right + info
		private void SetButtonBackLeftOkRightInfo()
		{
			// Left, OK and right take 53, 54 and 53 pixels: 80 + 53 = 133, 133 + 54 = 187 and 187
			// + 53 = 240, so they fill the space between back and info.
			gradientFilledButton_left.Bounds = new Rectangle(80, 0, 53, 36);
			gradientFilledButton_left.Refresh();
			gradientFilledButton_ok.Bounds = new Rectangle(133, 0, 54, 36);
			gradientFilledButton_ok.Refresh();
			gradientFilledButton_right.Bounds = new Rectangle(187, 0, 53, 36);
			gradientFilledButton_right.Refresh();
			gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
			gradientFilledButton_info.Refresh();

			gradientFilledButton_left.Enabled = true;
			gradientFilledButton_left.Visible = true;
			gradientFilledButton_ok.Enabled = true;
			gradientFilledButton_ok.Visible = true;
			gradientFilledButton_right.Enabled = true;
			gradientFilledButton_right.Visible = true;
			gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			gradientFilledButton_back.Refresh();
			gradientFilledButton_back.Enabled = true;
			gradientFilledButton_back.Visible = true;

			gradientFilledButton_info.Enabled = true;
			gradientFilledButton_info.Visible = true;
			gradientFilledButton_eingabe.Enabled = false;
			gradientFilledButton_eingabe.Visible = false;
			gradientFilledButton_save.Enabled = false;
			gradientFilledButton_save.Visible = false;

			Application.DoEvents();
		}

		// Oeffne neues Geraet Panel
		private void OpenNewGeraetPanal(bool mode, bool err_mode)
		{
			// mode true opens the panel for entry with the Eingabe button. false offers only back,
			// save and info, as used when an existing device is displayed.
			this.Text = Program.Texte.GetString("setup_frm_str_new_dat");
			if(mode == true)
				// geänderte Buttons: setup, eingabe, save + info
				SetButtonBackEingabeSaveInfo();
			else
				// geänderte Buttons: setup, save + info
				SetButtonBackSaveInfo();

			// The panels are switched and painted before the test-sequence list is queried, so the
			// panel is already visible during the database call.
			panel_auswahl.Visible = false;
			panel_new_ger.Visible = true;
			panel_new_ger.Refresh();
			Application.DoEvents();

			// hole Prüfabläufe
			MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref comboBox_ger_pr_ablauf,
				IniConfig.DatenbankPruefablauf, 0, selekt_maske_pr_ablauf);
			// control error message if user can't write data in DB
			if(err_mode == true)
			{
				MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_25"),
					Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.OK, MessageBoxIcon.Warning,
					MessageBoxDefaultButton.Button1);
			}
			textBox_ger_ident_nr.Focus();
		}

		// Grundstellung Prüflingsdaten eintragen
		private void GrundstellungGerDatenForm(string ident_nr, bool set_iniconfig)
		{
			// Resets the device panel for a new entry. It fills in the given ident, clears the
			// texts, and sets the last interval or 12 months, length 5, cross-section 1.5, and 2
			// or 3 conductors by the mask. The output voltage comes from the default limit data,
			// and the date is set to the untested placeholder. All fields are left editable.
			DataRow myDataRow = null;

			MainForm.WaitCursorOn();
			// Fetched first because the output-voltage default near the end comes from it.
			DefaultGwDat defaultGwDat = MainForm.myDaten.GetDefaultGwDat();
			textBox_ger_ident_nr.Text = ident_nr;
			textBox_ger_bezeichnung.Text = "";
			textBox_ger_hersteller.Text = "";
			textBox_ger_serien_nr.Text = "";
			// hole Kundendaten passend zum Kundennamen aus dem SetupForm-Comboboxkunde.Text 
			myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(
				MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);

			// The three lists are refilled only after a database change or when the caller asks
			// for it. Otherwise they keep the entries from before, including ones added by hand.
			if(db_neu_eingelesen == true || set_iniconfig == true)
			{
				MainForm.myMitezaDB.DBSetComboBoxBezeichnung(ref comboBox_ger_bezeichnung,
					comboBox_datenbank.Text, Program.Texte.GetString("auto_frm_alle_anzeigen"),
					IniConfig.DatenbankBezeichnung, myDataRow, false, false);
				MainForm.myMitezaDB.DBSetComboBoxHersteller(ref comboBox_ger_hersteller,
					comboBox_datenbank.Text, Program.Texte.GetString("auto_frm_alle_anzeigen"),
					IniConfig.DatenbankHersteller, myDataRow, false, false);
				MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_ger_abteilung,
					comboBox_datenbank.Text, comboBox_abteilung.Text, myDataRow, 0, false, true);
				db_neu_eingelesen = false;
			}
			// "Show all" is a filter entry, not a real department, so it is not used as a default.
			if(comboBox_abteilung.Text != Program.Texte.GetString("auto_frm_alle_anzeigen"))
				textBox_ger_abteilung.Text = comboBox_abteilung.Text;
			else
				textBox_ger_abteilung.Text = "";
			textBox_ger_bemerkung.Text = "";
			// The interval from the last saved device is carried over. The default is 12 months.
			// If 0 was saved, the default is used again.
			if(save_pruefintervall != 0)
				textBox_ger_pruefintervall.Text = save_pruefintervall.ToString();  // Wert von Prüfling davor einlesen
			else
			{
				textBox_ger_pruefintervall.Text = "12";			// 12 Monate als Vorgabe
				save_pruefintervall = 12;
			}
			textBox_ger_pnenn.Text = "";
			textBox_ger_leit_laenge.Text = "5";
			// When this bit of the test-sequence mask is set, 3 conductors are the default instead
			// of 2.
			if((selekt_maske_pr_ablauf & 2097152ul) == 2097152ul)
				textBox_ger_anz_leiter.Text = "3";
			else
				textBox_ger_anz_leiter.Text = "2";
			// ToString uses the current culture, giving "1.5" or "1,5". SaveGerDaten parses the
			// field under the same culture with Convert.ToSingle.
			float zk = (float)1.5;
			textBox_ger_leit_quersch.Text = zk.ToString("##0.##");
			textBox_ger_u_ausg.Text = defaultGwDat.PelvGwDat.gw_pelv_upe.ToString();
			// Placeholder date for "not tested yet". The next-test date starts as today.
			dateTimePicker_ger.Value = Konstanten.MYNULLDATE;
			// Set after the interval text, so whatever the interval TextChanged handler computed
			// from the old picker date is overwritten with today.
			textBox_ger_next_pruefung.Text = DateTime.Now.Date.ToShortDateString();

			// Cleared so that SaveGerDaten, which copies these two values, does not carry over
			// those of the previous device.
			MainForm.eingabe_zusatzdat.p_nenn = 0;
			MainForm.eingabe_zusatzdat.zusatz_pruef = 0;
			SetGerDatenFelder(true);
			MainForm.WaitCursorClr();
		}

		// Setze Prüflingsdaten eintragen
		private void SetGerDatenForm(GeraeteDat mygeraeteDat, bool mode)
		{
			// Copies a device record into the panel fields. Numeric values of 0 are shown as empty
			// fields instead of 0.
			try
			{
				textBox_ger_ident_nr.Text = mygeraeteDat.ident_nr;
				textBox_ger_bezeichnung.Text = mygeraeteDat.bezeichnung;
				textBox_ger_hersteller.Text = mygeraeteDat.hersteller;
				textBox_ger_serien_nr.Text = mygeraeteDat.serien_nr;
				textBox_ger_abteilung.Text = mygeraeteDat.abteilung;
				textBox_ger_bemerkung.Text = mygeraeteDat.bemerkung;
				// The format ####0 prints 0 as "0", so an interval of 0 is shown, unlike the zero
				// checks below.
				textBox_ger_pruefintervall.Text = mygeraeteDat.pruefintervall.ToString("####0");
				// Example: 2.5 gives "2.5" and 2.555 gives "2.56" under ##0.##, with a comma
				// instead where the culture uses one.
				if(mygeraeteDat.p_nenn == 0)
					textBox_ger_pnenn.Text = "";
				else
					textBox_ger_pnenn.Text = mygeraeteDat.p_nenn.ToString("##0.##");
				// This field keeps one decimal, so 10.26 is shown as "10.3".
				if(mygeraeteDat.leit_laenge == 0)
					textBox_ger_leit_laenge.Text = "";
				else
					textBox_ger_leit_laenge.Text = mygeraeteDat.leit_laenge.ToString("##0.#");
				if(mygeraeteDat.anz_leiter == 0)
					textBox_ger_anz_leiter.Text = "";
				else
					textBox_ger_anz_leiter.Text = mygeraeteDat.anz_leiter.ToString("####0");
				if(mygeraeteDat.leit_quersch == 0)
					textBox_ger_leit_quersch.Text = "";
				else
					textBox_ger_leit_quersch.Text = mygeraeteDat.leit_quersch.ToString("##0.##");
				if(mygeraeteDat.u_ausg == 0)
					textBox_ger_u_ausg.Text = "";
				else
					textBox_ger_u_ausg.Text = mygeraeteDat.u_ausg.ToString("####0");
				// The date picker may throw for dates outside its range. The catch leaves the
				// remaining fields unset.
				dateTimePicker_ger.Value = mygeraeteDat.pr_datum;
				// Reached only if the date picker accepted the test date above.
				textBox_ger_next_pruefung.Text = mygeraeteDat.next_pruefung.ToShortDateString();
			}
			catch(Exception)
			{
			}

			// mode true fills the selectable sequence list with this device's sequence
			// preselected. false only shows its name in the read-only text box.
			if(mode == true)
			{
				// hole Prüfabläufe
				MainForm.myMitezaDB.DBSetComboBoxGerPruefAblauf(ref comboBox_ger_pr_ablauf,
				mygeraeteDat.pr_ablauf_name, mygeraeteDat.pr_ablauf_index, MainForm.selekt_maske_pr_ablauf);
			}
			else
				textBox_ger_pr_ablauf.Text = mygeraeteDat.pr_ablauf_name;
			// Assigned after the text fields, so the exact p_nenn replaces the value that the
			// pnenn TextChanged handler parsed back from the rounded text. It runs whether or not
			// the copy above threw.
			MainForm.eingabe_zusatzdat.p_nenn = mygeraeteDat.p_nenn;
			MainForm.eingabe_zusatzdat.zusatz_pruef = mygeraeteDat.pr_optionen;
			SetGerDatenFelder(mode);
		}

		// setze Prüflingsdaten eintragen bzw. deaktivieren
		private void SetGerDatenFelder(bool mode)
		{
			// mode true enables every field and shows the combo-box twins of name, manufacturer
			// and department. false disables the fields and shows the text-box twins in the same
			// place.
			textBox_ger_ident_nr.Enabled = mode;
			textBox_ger_bezeichnung.Enabled = mode;
			textBox_ger_bezeichnung.Visible = !mode;

			comboBox_ger_bezeichnung.Enabled = mode;
			comboBox_ger_bezeichnung.Visible = mode;

			textBox_ger_hersteller.Enabled = mode;
			textBox_ger_hersteller.Visible = !mode;

			comboBox_ger_hersteller.Enabled = mode;
			comboBox_ger_hersteller.Visible = mode;
			textBox_ger_serien_nr.Enabled = mode;
			textBox_ger_abteilung.Enabled = mode;
			textBox_ger_abteilung.Visible = !mode;

			comboBox_ger_abteilung.Enabled = mode;
			comboBox_ger_abteilung.Visible = mode;
			textBox_ger_bemerkung.Enabled = mode;
			textBox_ger_pruefintervall.Enabled = mode;
			textBox_ger_pnenn.Enabled = mode;
			textBox_ger_leit_laenge.Enabled = mode;
			textBox_ger_anz_leiter.Enabled = mode;
			textBox_ger_leit_quersch.Enabled = mode;
			textBox_ger_u_ausg.Enabled = mode;
			dateTimePicker_ger.Enabled = mode;
			textBox_ger_next_pruefung.Enabled = mode;
			comboBox_ger_pr_ablauf.Enabled = mode;
			// Keeps the read-only sequence box over the combo box. It is never enabled and is only
			// visible when mode is false.
			textBox_ger_pr_ablauf.Location = this.comboBox_ger_pr_ablauf.Location;
			textBox_ger_pr_ablauf.Enabled = false;
			textBox_ger_pr_ablauf.Visible = !mode;
		}

		// Setze Ident-Nr
		public void SetIdentNr(string ident_nr)
		{
			// In this form it is called from the ident box's Enter key and from the Eingabe
			// keyboard. Depending on the state, it only fills the ident field, reads data from a
			// transponder, opens an existing device, or offers to create a new one.
			GeraeteDat mygeraeteDat;
			// Serializes calls, since this is public and is also reached through the scanner and
			// RFID objects that get a reference to this form in Activated. The lock does not move
			// the work onto the UI thread.
			lock(this.thisLock)
			{
				mygeraeteDat = new GeraeteDat();

				try
				{
					MainForm.WaitCursorOn();
					// When the data panel is open, a scanned ID only fills the ident field and no
					// lookup is done.
					if(panel_new_ger.Visible == true)
					{
						textBox_ger_ident_nr.Text = ident_nr;
					}
					else if(MainForm.CheckStorageCard(!MainForm.myDeviceNotifications.Com8, true) != 0)
					{
						// This branch runs when CheckStorageCard returns non-zero. The lists are
						// emptied, and with Com8 set the device data comes from the transponder
						// instead of the database.
						comboBox_datenbank.Items.Clear();
						comboBox_kunde.Items.Clear();
						comboBox_abteilung.Items.Clear();
						comboBox_ident_nr.Items.Clear();
						textBox_anz_pruefl.Text = "";
						if(MainForm.myDeviceNotifications.Com8)
						{
							MainForm.myRfid.SetReadWriteKennung(5, true);

							// Blocks until the RFID read/write state changes. form_in_aktion is
							// checked afterwards because the form may have been closed while
							// waiting.
							MainForm.myRfid.WaitReadWriteChange(5, false);

							if(form_in_aktion == true)
							{
								mygeraeteDat = MainForm.myRfid.GetGeraeteDat();
								MainForm.myDaten.SetGeraeteDat(mygeraeteDat);
								SetGerDatenForm(mygeraeteDat, false);

								OpenNewGeraetPanal(false, false);
							}
						}
					}
					else
					{
						// Reloads the database first if the selection is stale, so the ID lookup
						// and the ident list below use the current database, customer and
						// department.
						ReadDatenbank(); // ist keine Datenbank eingelesen bzw. bereits Datenbank, Kunde und Abteilung gewählt
						// A result above 0 means the ident exists in the current database. The
						// device then opens only if the ident is also in the filtered list;
						// otherwise nothing happens.
						if(MainForm.myMitezaDB.DBFindBenn700Geraete_ID(ident_nr) > 0)
						{
							if(comboBox_ident_nr.Items.Contains(ident_nr))
							{
								comboBox_ident_nr.Focus();
								// Setting Text to the value it already has raises no
								// SelectedIndexChanged. The handler is therefore called directly
								// to still open the device data.
								if(!(comboBox_ident_nr.Text.Equals(ident_nr)))
									comboBox_ident_nr.Text = ident_nr;
								else
									comboBox_ident_nr_SelectedIndexChanged(this, EventArgs.Empty);
							}
						}
						else if(MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_55"),
							Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.YesNo,
							MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
						{
							// With Com8 set, the user is first offered reading the device data
							// from a transponder instead of entering it.
							if(MainForm.myDeviceNotifications.Com8)
							{

								if(MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_63"),
									Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo,
									MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
								{
									// Lese Prüflingsdaten aus Transponder
									MainForm.myRfid.SetReadWriteKennung(5, false);

									MainForm.myRfid.WaitReadWriteChange(5, false);

									if(form_in_aktion == true)
									{
										mygeraeteDat = MainForm.myRfid.GetGeraeteDat();
										MainForm.myDaten.SetGeraeteDat(mygeraeteDat);
										// With an empty ident number the transponder data is
										// stored globally but not shown.
										if(ident_nr != "")
										{
											SetGerDatenForm(mygeraeteDat, false);
											OpenNewGeraetPanal(false, false);
										}
									}
									MainForm.WaitCursorClr();
									// Returns early, skipping the empty new-device form below. The
									// finally block clears the wait cursor a second time, which is
									// harmless.
									return;
								}
							}
							// Opens the new-device form with the scanned or typed ident already
							// filled in and the lists refilled.
							GrundstellungGerDatenForm(ident_nr, true);
							OpenNewGeraetPanal(true, false);
						}
						else
						{
							// The user declined to create the device, so the temporarily added
							// ident is removed again. The selection is reset to index 0 with the
							// handler detached, unless the list is now empty.
							if(comboBox_ident_nr.Items.Contains(ident_nr))
								comboBox_ident_nr.Items.Remove(ident_nr);
							comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
							if(comboBox_ident_nr.Items.Count > 0)
								comboBox_ident_nr.SelectedIndex = 0;
							comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);

							form_in_aktion = false;
							DialogResult = DialogResult.Cancel;
						}
					}
				}
				catch(Exception)
				{
					// Any failure during lookup closes the form with Cancel instead of leaving it
					// half updated.
					DialogResult = DialogResult.Cancel;
				}
				finally
				{
					MainForm.WaitCursorClr();
				}
			}
		}

		// Oeffne Kunden Auswahl
		private void OpenKundenAuswahlPanal()
		{
			// geänderte Buttons: back, ok, left, right + info
			SetButtonBackLeftOkRightInfo();

			// Shows the customer panel with left, OK and right. DBCountKundenRow, set by the
			// caller, decides which same-name customer is displayed.
			panel_auswahl.Visible = false;
			this.Text = Program.Texte.GetString("setup_frm_str_auswahl_kunde");
			panel_new_kunde.Visible = true;
			textBox_kunde_name.Focus();
		}

		// Speichere neues Prüflingsdaten
		private DialogResult SaveGerDaten()
		{
			// Builds a GeraeteDat from the panel fields and inserts it with DBAddNewGeraetDB. It
			// returns OK when the insert succeeds or a transponder write was confirmed, and None
			// when the ident is refused or neither happened. Conversion errors are not caught
			// here.
			DialogResult myResult = DialogResult.None;
			GeraeteDat mygeraeteDat;

			mygeraeteDat = new GeraeteDat();

			// The ident must be non-empty and start with a letter or digit, so "-12" and " A" are
			// refused with a message.
			if(textBox_ger_ident_nr.Text != "" && char.IsLetterOrDigit(textBox_ger_ident_nr.Text, 0))
			{
				MainForm.WaitCursorOn();
				// control werte für mygeraeteDat
				mygeraeteDat.ident_nr = textBox_ger_ident_nr.Text;
				// Name, manufacturer and department are read from the combo boxes, which are the
				// visible twins in edit mode.
				mygeraeteDat.bezeichnung = comboBox_ger_bezeichnung.Text;
				mygeraeteDat.hersteller = comboBox_ger_hersteller.Text;
				mygeraeteDat.serien_nr = textBox_ger_serien_nr.Text;
				mygeraeteDat.abteilung = comboBox_ger_abteilung.Text;
				mygeraeteDat.bemerkung = textBox_ger_bemerkung.Text;
				// Example: "24" becomes 24 and "" becomes 0. "1.5" and "-1" throw, and
				// button_save_Click shows the message.
				if(textBox_ger_pruefintervall.Text != "")
					mygeraeteDat.pruefintervall = Convert.ToUInt32(textBox_ger_pruefintervall.Text);
				else
					mygeraeteDat.pruefintervall = 0;
				// Remembered for GrundstellungGerDatenForm so the next new device gets the same
				// interval.
				save_pruefintervall = mygeraeteDat.pruefintervall;	// Wert von Prüfling davor sichern für Eingabe des nächsten Prüflings
				if(textBox_ger_pnenn.Text != "")
					mygeraeteDat.p_nenn = Convert.ToSingle(textBox_ger_pnenn.Text);
				else
					mygeraeteDat.p_nenn = 0;
				// Like the optional fields, an empty field here is read as 0; a non-numeric text
				// throws, and button_save_Click shows the error and leaves the form open.
				mygeraeteDat.leit_laenge = (textBox_ger_leit_laenge.Text != "") ? Convert.ToSingle(textBox_ger_leit_laenge.Text) : 0;
				mygeraeteDat.anz_leiter = (textBox_ger_anz_leiter.Text != "") ? Convert.ToSingle(textBox_ger_anz_leiter.Text) : 0;
				mygeraeteDat.leit_quersch = (textBox_ger_leit_quersch.Text != "") ? Convert.ToSingle(textBox_ger_leit_quersch.Text) : 0;
				if(textBox_ger_u_ausg.Text != "")
					mygeraeteDat.u_ausg = Convert.ToSingle(textBox_ger_u_ausg.Text);
				else
					mygeraeteDat.u_ausg = 0;
				mygeraeteDat.pr_datum = dateTimePicker_ger.Value;
				if(textBox_ger_next_pruefung.Text != "")
					mygeraeteDat.next_pruefung = Convert.ToDateTime(textBox_ger_next_pruefung.Text);
				mygeraeteDat.pr_ablauf_name = comboBox_ger_pr_ablauf.Text;
				// The index and the sequence data are both looked up by the sequence name shown in
				// the combo box.
				mygeraeteDat.pr_ablauf_index = MainForm.myMitezaDB.DBGetPruefAblaufIndex(comboBox_ger_pr_ablauf.Text);
				mygeraeteDat.pr_ablauf = MainForm.myMitezaDB.DBGetPruefAblauf(comboBox_ger_pr_ablauf.Text);
				// Overrides the p_nenn just parsed with the value from eingabe_zusatzdat. That
				// value is kept in sync by textBox_ger_pnenn_TextChanged and by the
				// additional-test dialog.
				mygeraeteDat.p_nenn = MainForm.eingabe_zusatzdat.p_nenn;
				mygeraeteDat.pr_optionen = MainForm.eingabe_zusatzdat.zusatz_pruef;
				// Stored globally before the insert, so MainForm.myDaten holds the entered data
				// whether or not the insert succeeds.
				MainForm.myDaten.SetGeraeteDat(mygeraeteDat);
				// The insert uses the customer at DBCountKundenRow among those with the shown
				// name.
				if(MainForm.myMitezaDB.DBAddNewGeraetDB(comboBox_ident_nr, comboBox_datenbank.Text,
					MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text, mygeraeteDat) == true)
				{
					myResult = DialogResult.OK;
					DataRow myDataRow = null;
					myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow,
						comboBox_kunde.Text);
					// The departments are refilled so a newly entered department can appear. The
					// detached handler keeps this from reloading the idents here.
					comboBox_abteilung.SelectedIndexChanged -= new EventHandler(comboBox_abteilung_SelectedIndexChanged);
					MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_abteilung,
						comboBox_datenbank.Text, IniConfig.DatenbankAbteilung,
						myDataRow, 0, true, false);
					comboBox_abteilung.SelectedIndexChanged += new EventHandler(comboBox_abteilung_SelectedIndexChanged);

					// After a successful insert, name, manufacturer and test sequence are kept as
					// defaults for the next device. All forms are flagged so ReadDatenbank
					// reloads.
					IniConfig.DatenbankBezeichnung = comboBox_ger_bezeichnung.Text;
					IniConfig.DatenbankHersteller = comboBox_ger_hersteller.Text;
					IniConfig.DatenbankPruefablauf = comboBox_ger_pr_ablauf.Text;
					save_abteilung = comboBox_ger_abteilung.Text;

					change_db_daten = true;
					AutoForm.change_db_daten = true;
					SetupForm.change_db_daten = true;
				}

				// The transponder write is offered whatever the database insert returned. A
				// confirmed write sets the result to OK either way.
				if(MainForm.myDeviceNotifications.Com8)
				{
					if(MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_62"),
						Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo,
						MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
					{
						MainForm.myRfid.SetGeraeteDat(mygeraeteDat);
						// Optionally writes the saved data to the transponder and waits until the
						// RFID write state changes.
						MainForm.myRfid.SetReadWriteKennung(13, false);
						MainForm.myRfid.WaitReadWriteChange(13, true);
						myResult = DialogResult.OK;
					}
				}
				// Not reached when a conversion above throws. button_save_Click's finally then
				// clears the cursor.
				MainForm.WaitCursorClr();
			}
			else
			{
				MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_18"),
					Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk,
					MessageBoxDefaultButton.Button1);
			}
			textBox_ger_ident_nr.Focus();
			return myResult;
		}

		// Kunde OK-Button (kein Kundenwechsel)
		private void button_ok_Click(object sender, EventArgs e)
		{
			// Accepts the customer shown on the customer panel. It clears the idents, refills the
			// departments for the customer at DBCountKundenRow and returns to the selection. The
			// department refill runs with its handler attached, so a department change it causes
			// can fill the idents again.
			if(panel_new_kunde.Visible == true)
			{
				DataRow myDataRow = null;
				MainForm.WaitCursorOn();
				comboBox_ident_nr.Items.Clear();
				// hole Kundendaten passend zum Kundennamen aus dem SetupForm-Comboboxkunde.Text 
				myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow,
					comboBox_kunde.Text);
				// nur nöttig, wenn kunde bestehen bleibt
				MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_abteilung,
					comboBox_datenbank.Text, IniConfig.DatenbankAbteilung,
					myDataRow, 0, true, false);
				SetGrundstellungGerAuswahl();
				MainForm.WaitCursorClr();
			}
		}

		// Kunde Rechts-Button
		private void button_rihgt_Click(object sender, EventArgs e)
		{
			if(panel_new_kunde.Visible == true)
			{
				KundenDat mykundendat;
				mykundendat = new KundenDat();

				// Steps through customers with the same name and stops at the last one. If the
				// address lookup fails, the fields are cleared so no other customer's data is left
				// showing.
				if(MainForm.myMitezaDB.DBCountKundenRow < (MainForm.myMitezaDB.DBMaxKundenAnz - 1))
				{
					// Example: with DBMaxKundenAnz 3 the index goes from 0 to 1 to 2, and further
					// presses leave it at 2.
					MainForm.myMitezaDB.DBCountKundenRow = MainForm.myMitezaDB.DBCountKundenRow + 1;
					DataRow myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);
					if(MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref mykundendat,
							Convert.ToString(myDataRow["Kunden_Name"]), Convert.ToString(myDataRow["Kunden_Strasse"]),
							Convert.ToString(myDataRow["Kunden_PLZ"])) > 0)
					{
						MainForm.myDaten.SetKundenDat(mykundendat);
						textBox_kunde_name.Text = mykundendat.name;
						textBox_kunde_adresse.Text = mykundendat.strasse;
						textBox_kunde_plz.Text = mykundendat.plz;
						textBox_kunde_wohnort.Text = mykundendat.wohnort;
						textBox_kunde_rufnummer.Text = mykundendat.ruf_nummer;
						textBox_kunden_fax.Text =  mykundendat.kunden_fax;
						textBox_kunden_email.Text = mykundendat.kunden_email;
						textBox_anspr_partner.Text = mykundendat.anspr_partner;
						textBox_abteilung.Text = mykundendat.abteilung;
						textBox_anspr_rufnummer.Text = mykundendat.anspr_rufnummer;
						textBox_anspr_email.Text = mykundendat.anspr_email;
						textBox_kunde_bemerkung.Text = mykundendat.bemerkung;
					}
					else
					{
						textBox_kunde_name.Text = "";
						textBox_kunde_adresse.Text = "";
						textBox_kunde_plz.Text = "";
						textBox_kunde_wohnort.Text = "";
						textBox_kunde_rufnummer.Text = "";
						textBox_kunden_fax.Text = "";
						textBox_kunden_email.Text = "";
						textBox_anspr_partner.Text = "";
						textBox_abteilung.Text = "";
						textBox_anspr_rufnummer.Text = "";
						textBox_anspr_email.Text = "";
						textBox_kunde_bemerkung.Text = "";
					}
				}
			}
		}

		// Kunde Links-Button
		private void button_left_Click(object sender, EventArgs e)
		{
			// Mirrors button_rihgt_Click. It steps back, stops at row 0, and clears the fields
			// when the address lookup fails.
			if(panel_new_kunde.Visible == true)
			{
				KundenDat mykundendat;
				mykundendat = new KundenDat();
				if(MainForm.myMitezaDB.DBCountKundenRow > 0)
				{
					// Example: from row 2, two presses reach row 0, and a third does nothing.
					MainForm.myMitezaDB.DBCountKundenRow = MainForm.myMitezaDB.DBCountKundenRow - 1;
					DataRow myDataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);
					if(MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref mykundendat,
							Convert.ToString(myDataRow["Kunden_Name"]), Convert.ToString(myDataRow["Kunden_Strasse"]),
							Convert.ToString(myDataRow["Kunden_PLZ"])) > 0)
					{
						MainForm.myDaten.SetKundenDat(mykundendat);
						textBox_kunde_name.Text = mykundendat.name;
						textBox_kunde_adresse.Text = mykundendat.strasse;
						textBox_kunde_plz.Text = mykundendat.plz;
						textBox_kunde_wohnort.Text = mykundendat.wohnort;
						textBox_kunde_rufnummer.Text = mykundendat.ruf_nummer;
						textBox_kunden_fax.Text = mykundendat.kunden_fax;
						textBox_kunden_email.Text = mykundendat.kunden_email;
						textBox_anspr_partner.Text = mykundendat.anspr_partner;
						textBox_abteilung.Text = mykundendat.abteilung;
						textBox_anspr_rufnummer.Text = mykundendat.anspr_rufnummer;
						textBox_anspr_email.Text = mykundendat.anspr_email;
						textBox_kunde_bemerkung.Text = mykundendat.bemerkung;
					}
					else
					{
						textBox_kunde_name.Text = "";
						textBox_kunde_adresse.Text = "";
						textBox_kunde_plz.Text = "";
						textBox_kunde_wohnort.Text = "";
						textBox_kunde_rufnummer.Text = "";
						textBox_kunden_fax.Text = "";
						textBox_kunden_email.Text = "";
						textBox_anspr_partner.Text = "";
						textBox_abteilung.Text = "";
						textBox_anspr_rufnummer.Text = "";
						textBox_anspr_email.Text = "";
						textBox_kunde_bemerkung.Text = "";
					}
				}
			}
		}

		private void gradientFilledButton_zusatz_pruefung_Click(object sender, EventArgs e)
		{
			// The current measurement and additional-test data is saved, the values being entered
			// are put into place while the setup dialog runs, and the saved data is restored
			// afterwards. Only p_nenn and the additional-test data are taken over into this form.
			MainForm.save_gwdat = MainForm.myDaten.GetGwDat();
			MainForm.save_zusatzdat = MainForm.myDaten.GetZusatzDat();
			MainForm.myDaten.SetZusatzDat(MainForm.eingabe_zusatzdat);
			MainForm.setup_parameter = 6;
			// SetupForm is created once and reused through MainForm.setupFrm.
			if(MainForm.setupFrm == null)
				MainForm.setupFrm = new SetupForm();
			MainForm.setupFrm.ShowDialog();
			if(MainForm.setupFrm.DialogResult == DialogResult.OK)
			{
				ZusatzDat mydata = MainForm.myDaten.GetZusatzDat();
				if(mydata.p_nenn == 0)
					textBox_ger_pnenn.Text = "";
				else
					textBox_ger_pnenn.Text = mydata.p_nenn.ToString();
				// Takes over the whole additional-test data, not only p_nenn, as the values for
				// this device.
				MainForm.eingabe_zusatzdat = MainForm.myDaten.GetZusatzDat();
			}
			// Restored after OK and cancel alike.
			MainForm.myDaten.SetGwDat(MainForm.save_gwdat);
			MainForm.myDaten.SetZusatzDat(MainForm.save_zusatzdat);
		}

		/// <summary>
		/// Keeps MainForm.eingabe_zusatzdat.p_nenn in step with the field on every change, using 0
		/// when the field is empty. Text that does not parse leaves the previous value.
		/// </summary>
		private void textBox_ger_pnenn_TextChanged(object sender, EventArgs e)
		{
			try
			{
				if(textBox_ger_pnenn.Text != "")
					MainForm.eingabe_zusatzdat.p_nenn = Convert.ToSingle(textBox_ger_pnenn.Text);
				else
					MainForm.eingabe_zusatzdat.p_nenn = 0;
			}
			catch
			{
				// textBox_TextChanged meldet die ungültige Zahl schon
			}
		}

		// Datum für nächste Prüfung neu berechnen
		private void textBox_ger_pruefintervall_TextChanged(object sender, EventArgs e)
		{
			// Example: an interval of "12" adds 12 months to the picker date, and "" uses the
			// picker date unchanged. "99999" exceeds Int16 and shows the message.
			try
			{
				if(textBox_ger_pruefintervall.Text != "")
					textBox_ger_next_pruefung.Text = dateTimePicker_ger.Value.AddMonths(Convert.ToInt16(textBox_ger_pruefintervall.Text)).ToShortDateString();
				else
					textBox_ger_next_pruefung.Text = dateTimePicker_ger.Value.ToShortDateString();
			}
			catch
			{
				MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_50"),
					Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK,
					MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
			}
		}

		// TextBox mit numerischen Wert als Eingabe
		private void textBox_num_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Characters refused by MainForm.IsDecimalEingabe are marked as handled and do not
			// reach the text box.
			if(!MainForm.IsDecimalEingabe(e.KeyChar))
				e.Handled = true;
		}

		/// <summary>
		/// Shared by the numeric fields. It makes the changed field the Eingabe target and warns
		/// when the text does not parse as a number, without changing the text. Values set by code
		/// from formatted numbers pass this check.
		/// </summary>
		private void textBox_TextChanged(object sender, EventArgs e)
		{
			if(sender is TextBox)
				if(((TextBox)sender) != null)
				{
					textBoxObj = (TextBox)sender;
					if(textBoxObj.Text != "")
					{
						try
						{
							// default option text in textBoxs muss überprüft werden !!
							Convert.ToSingle(textBoxObj.Text);
						}
						catch
						{
							MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_50"),
								Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK,
								MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
						}
					}
				}
		}

		// bei Getfocus Timer aktivieren für Anzeige über Combobox
		private void comboBox_ger_pr_ablauf_GotFocus(object sender, EventArgs e)
		{
			// Polling starts on focus. timercombobox_Tick stops it once the list is seen open.
			this.timer_combobox.Enabled = true;
		}

		// Lostfocus: deaktiviere Timer und ComboBox ist schmal und offen hinter anderen sichtbaren Feldern
		private void comboBox_ger_pr_ablauf_LostFocus(object sender, EventArgs e)
		{
			this.timer_combobox.Enabled = false;
			// Returns to the normal width and puts the read-only text box back on top.
			this.comboBox_ger_pr_ablauf.Left = 120;
			this.comboBox_ger_pr_ablauf.Width = 180;
			this.textBox_ger_pr_ablauf.BringToFront();
		}

		// Prüfe ob Combobox offen ist
		private bool ComboBoxDroppDown(ComboBox comboBox)
		{
			// Win32 CB_GETDROPPEDSTATE (0x0157). A non-zero result means the list is open.
			const int CB_GETDROPPEDSTATE = 343;
			// SendMessage delivers the message synchronously, and the reply is read from m.Result.
			Microsoft.WindowsCE.Forms.Message m = Microsoft.WindowsCE.Forms.Message.Create(comboBox.Handle, CB_GETDROPPEDSTATE, IntPtr.Zero, IntPtr.Zero);
			MessageWindow.SendMessage(ref m);
			return m.Result != IntPtr.Zero;
		}

		// prüfe ob Combobox Prüfablauf offen ist und stelle Comboboxbreite 300 ein
		private void timercombobox_Tick(object sender, EventArgs e)
		{
			// Polls until the test-sequence list is opened, then widens the box to 300 pixels so
			// long names fit, and stops polling.
			if(ComboBoxDroppDown(this.comboBox_ger_pr_ablauf))
			{
				ComboBoxGross(this.comboBox_ger_pr_ablauf);
				this.timer_combobox.Enabled = false;
			}
		}

		// stelle Comboxbreite 300 ein
		private void ComboBoxGross(ComboBox comboBox)
		{
			// Moves the box to x 0 and widens it to 300, so it spans 0 to 300 instead of 120 to
			// 300. LostFocus restores the normal size.
			this.comboBox_ger_pr_ablauf.Left = 0;
			this.comboBox_ger_pr_ablauf.Width = 300;
			this.comboBox_ger_pr_ablauf.BringToFront();
			// Win32 CB_SHOWDROPDOWN (0x014F) with wParam 1 keeps the list open after resizing.
			// Resizing alone would close it.
			const int CB_SHOWDROPDOWN = 335;
			Microsoft.WindowsCE.Forms.Message m = Microsoft.WindowsCE.Forms.Message.Create(comboBox.Handle, CB_SHOWDROPDOWN, new IntPtr(1), IntPtr.Zero);
			MessageWindow.SendMessage(ref m);
		}

		// Combobox Hersteller Textfeld bekommt Combobox Text bei Selectiert
		private void comboBox_ger_hersteller_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Keeps the hidden text-box twin in step with the selection, so display mode shows the
			// same value.
			this.textBox_ger_hersteller.Text = this.comboBox_ger_hersteller.Text;
		}

		// Combobox Bezeichnung Textfeld bekommt Combobox Text bei Selectiert
		private void comboBox_ger_bezeichnung_SelectedIndexChanged(object sender, EventArgs e)
		{
			this.textBox_ger_bezeichnung.Text = this.comboBox_ger_bezeichnung.Text;
		}

		// Combobox Abteilung Textfeld bekommt Combobox Text bei Selectiert
		private void comboBox_ger_abteilung_SelectedIndexChanged(object sender, EventArgs e)
		{
			this.textBox_ger_abteilung.Text = this.comboBox_ger_abteilung.Text;
		}

		// OnKeyDown Prüflinsauswahlformular - werden Zahlen und Buchstaben (Autofill) in Tastatur eingegeben
		// werden diese in der Variable key_eing_str gesammelt.
		// Ident_nr: Auswahl nach Auto-Fill: bei Enter wird key_eing_str angehängt.
		private void PrueflingsAuswahl_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Form-wide KeyPreview collector. Printable ASCII from 32 to 126 is added to
			// key_eing_str. Enter (CR or LF) only trims the buffer, and the combo box and text box
			// handlers that run later clear it.
			if(e.KeyChar != '\r' && e.KeyChar != '\n')
			{
				// Example: typing A, B and 1 gives "AB1". Tab and other control characters below
				// 32 are not added.
				if(e.KeyChar >= 32 && e.KeyChar < 127)
					key_eing_str = key_eing_str + (e.KeyChar).ToString();
			}
			else
				key_eing_str = key_eing_str.Trim();
		}

		// OnKeyDown Textboxen - Autofill wird unterdrückt bei Sonderzeichen, wird dagegen Enter gedrückt und ist
		// "key_eing_str" aktiv, d.h. es wurden vorher Zahlen und Buchstaben eingegeben, dann wird key_eing_str 
		// angehängt an den Combobox.Text; sofern ein bestehender Prüfling damit gemeint ist, wird auch der Prüfling
		// zur weiteren Bearbeitung ausgewählt.
		private void comboBox_ident_nr_KeyPress(object sender, KeyPressEventArgs e)
		{
			// Strips leading and trailing separator characters so they never end up in an ident
			// number typed through the autofill buffer. If only such characters were typed, the
			// buffer ends up empty and the autofill branch below is skipped.
			key_eing_str = key_eing_str.Trim(" <>?:*;,!#~&|@".ToCharArray());
			// The selection handler is detached for the whole keystroke. Switching DropDownStyle
			// and setting Text would otherwise fire a database lookup for every character. It is
			// reattached only when Enter completes a non-empty entry, so other keys leave it
			// detached until some other path attaches it again.
			comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);

			// nur bei Combobox im Autofill-Modus und nicht bei Enter-Taste
			if(comboBox_ident_nr.DropDownStyle == ComboBoxStyle.DropDownList && e.KeyChar != '\n' && key_eing_str.Length > 0)
			{
				// Only the first autofill key switches to DropDown, because afterwards the style
				// is no longer DropDownList. Later keys go straight into the editable box.
				ident_nr_save = comboBox_ident_nr.Text;
				comboBox_ident_nr.DropDownStyle = ComboBoxStyle.DropDown;
				if(panel_auswahl.Visible == true)
				{
					comboBox_ident_nr.Text = key_eing_str;
					// Places the caret after the first character, so the next keystroke continues
					// the buffer rather than replacing it.
					comboBox_ident_nr.SelectionStart = 1;
				}
				else
					comboBox_ident_nr.Text = ident_nr_save;
			}
			else if(e.KeyChar == '\r')  // nur bei der Enter-Taste
			{
				if(panel_auswahl.Visible == true)
					key_eing_str = comboBox_ident_nr.Text;
				// Enter switches back to DropDownList. On the selection panel, the typed text has
				// just been copied into key_eing_str, so it outlives the style change.
				comboBox_ident_nr.DropDownStyle = ComboBoxStyle.DropDownList;
				if(panel_auswahl.Visible != true)
					comboBox_ident_nr.Text = ident_nr_save;
			}

			// key_eing_str is tested again because the Enter branch above may have replaced it
			// with the box text.
			if(e.KeyChar == '\r' && key_eing_str != "")
			{
				if(panel_auswahl.Visible == true && key_eing_str != "")
				{
					// An ident number that is not in the list yet is added, so it can be selected
					// and handed on to SetIdentNr. If SetIdentNr decides not to create the device,
					// that path removes the number again.
					if(!(comboBox_ident_nr.Items.Contains(key_eing_str)))
						comboBox_ident_nr.Items.Add(key_eing_str);
					comboBox_ident_nr.Text = key_eing_str;
					akt_ident_nr = key_eing_str;
					comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
					// The handler is reattached before SetIdentNr, because SetIdentNr may call
					// comboBox_ident_nr_SelectedIndexChanged itself to open the device data.
					SetIdentNr(key_eing_str);
				}
				else
					comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
				// Emptied after every Enter that reaches here, ready for the next entry.
				key_eing_str = "";
			}
		}

		/// <summary>
		/// For the editable name, manufacturer and department boxes, Enter turns the collected text
		/// into a list entry if it is new, selects it, and flags the other forms to reload their
		/// lists.
		/// </summary>
		private void comboBoxDropDownKeyPress(object sender, KeyPressEventArgs e)
		{
			ComboBox mycombobox = (ComboBox)sender;

			// nur bei der Enter-Taste
			if(e.KeyChar == '\r' && key_eing_str != "")
			{
				if(!mycombobox.Items.Contains(key_eing_str))
				{
					mycombobox.Items.Add(key_eing_str);
					AutoForm.db_neu_eingelesen = true;
					SetupForm.db_neu_eingelesen = true;
				}
				mycombobox.Text = key_eing_str;
				key_eing_str = "";
			}
		}

		// OnKeyDown Comboboxen - Combobox verhält wie Textbox im Autofill-Modus, d.h. nimmt nur die 
		// eingegebenen Buchstaben als cursor an mit selects vom string mit Index 0 bis buchstabe
		// Bei Pfeilrunter wird es einfach hochgezählt.
		private void comboBoxKeyDown(object sender, KeyEventArgs e)
		{
			// Arrow keys step the selection with the lookup handler detached. It is not reattached
			// here, so the selection opens a device only after a later Enter or another path
			// reattaches the handler.
			ComboBox mycombobox = (ComboBox)sender;

			// Example: with 4 items at index 3, Down leaves the index at 3 and Up moves it to 2.
			if(e.KeyCode == Keys.Up || e.KeyCode == Keys.Down || e.KeyCode == Keys.Left || e.KeyCode == Keys.Right)
			{
				comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
				// nur bei Auto-Fill-Combobox
				if(mycombobox.DropDownStyle == ComboBoxStyle.DropDownList)
				{
					mycombobox.DropDownStyle = ComboBoxStyle.DropDown;
					// The arrow keys step the selection by hand, within 0 to Count - 1. The list
					// is switched to DropDown style first, so it behaves the same as after typing.
					if((e.KeyCode == Keys.Up || e.KeyCode == Keys.Left) && mycombobox.SelectedIndex > 0)
					{
						mycombobox.SelectedIndex--;
					}
					else if((e.KeyCode == Keys.Down || e.KeyCode == Keys.Right) && mycombobox.SelectedIndex < mycombobox.Items.Count - 1)
					{
						mycombobox.SelectedIndex++;
					}
				}
			}
		}

		// OnKeyDown Textboxen - Autofill wird unterdrückt bei Sonderzeichen, wird dagegen Enter gedrückt und ist
		// "key_eing_str" aktiv, d.h. es wurden vorher Zahlen und Buchstaben eingegeben, dann wird key_eing_str 
		// angehängt an den Textbox.Text
		private void textBoxKeyPress(object sender, KeyPressEventArgs e)
		{
			// Used by the ident and serial-number text boxes. Because of KeyPreview, the
			// form-level handler has already added the key to key_eing_str. Example: after typing
			// "7" the buffer has length 1, so the old ident text is cleared before the 7 is
			// inserted.
			string express;
			TextBox myTextbox = (TextBox)sender;
			// Autofill am Anfang unterdrücken
			if(myTextbox.Name == textBox_ger_ident_nr.Name)
			{
				express = " <>?:*;,!#~&|@";
				key_eing_str = key_eing_str.Trim(express.ToCharArray());
				// When the first autofill character arrives in the ident field, its old text is
				// cleared, so a new scan or typed entry replaces the value instead of being
				// appended.
				if(e.KeyChar != '\r' && e.KeyChar != '\n' && key_eing_str.Length == 1)
					myTextbox.Text = "";
			}
			if(e.KeyChar == '\r')
				key_eing_str = "";
		}

		// Beim Anzeigen der Formular wird bisher der Fokus immer auf comboBox_ident_nr gesetzt !!
		private void timer_fokus_Tick(object sender, EventArgs e)
		{
			// Disabled first, so the timer fires once per activation.
			timer_fokus_ident_nr.Enabled = false;
			comboBox_ident_nr.Focus();
		}

		/// <summary>
		/// Releases the component container only when disposing is true and it exists. The base
		/// Form then disposes the form and its controls.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if(disposing && (components != null))
				components.Dispose();
			base.Dispose(disposing);
		}

		/// <summary>
		/// Layout and event wiring, most of which the constructor later overrides in size, position
		/// and caption. KeyPreview makes PrueflingsAuswahl_KeyPress see every key before the
		/// focused control. The SelectedIndexChanged handlers wired here are the ones that are
		/// detached and reattached at run time.
		/// </summary>
		private void InitializeComponent()
		{
			this.panel_main_tasten = new System.Windows.Forms.Panel();
			this.gradientFilledButton_ok = new GradientFilledButton();
			this.gradientFilledButton_right = new GradientFilledButton();
			this.gradientFilledButton_left = new GradientFilledButton();
			this.gradientFilledButton_info = new GradientFilledButton();
			this.gradientFilledButton_eingabe = new GradientFilledButton();
			this.gradientFilledButton_save = new GradientFilledButton();
			this.gradientFilledButton_back = new GradientFilledButton();
			this.panel_auswahl = new System.Windows.Forms.Panel();
			this.label_abteil = new System.Windows.Forms.Label();
			this.comboBox_abteilung = new System.Windows.Forms.ComboBox();
			this.textBox_anz_pruefl = new System.Windows.Forms.TextBox();
			this.label_anz_pruefl = new System.Windows.Forms.Label();
			this.label_kunde = new System.Windows.Forms.Label();
			this.comboBox_kunde = new System.Windows.Forms.ComboBox();
			this.label_datenbank = new System.Windows.Forms.Label();
			this.comboBox_datenbank = new System.Windows.Forms.ComboBox();
			this.label_ident_nr = new System.Windows.Forms.Label();
			this.button_new_ger = new System.Windows.Forms.Button();
			this.comboBox_ident_nr = new System.Windows.Forms.ComboBox();
			this.panel_new_ger = new System.Windows.Forms.Panel();
			this.comboBox_ger_abteilung = new System.Windows.Forms.ComboBox();
			this.comboBox_ger_hersteller = new System.Windows.Forms.ComboBox();
			this.comboBox_ger_bezeichnung = new System.Windows.Forms.ComboBox();
			this.label_ger_u_ausg = new System.Windows.Forms.Label();
			this.textBox_ger_u_ausg = new System.Windows.Forms.TextBox();
			this.textBox_ger_pr_ablauf = new System.Windows.Forms.TextBox();
			this.label_ger_leit_quersch = new System.Windows.Forms.Label();
			this.textBox_ger_leit_quersch = new System.Windows.Forms.TextBox();
			this.label_ger_anz_leiter = new System.Windows.Forms.Label();
			this.textBox_ger_anz_leiter = new System.Windows.Forms.TextBox();
			this.label_ger_leit_laenge = new System.Windows.Forms.Label();
			this.textBox_ger_leit_laenge = new System.Windows.Forms.TextBox();
			this.label_ger_hersteller = new System.Windows.Forms.Label();
			this.textBox_ger_hersteller = new System.Windows.Forms.TextBox();
			this.label_ger_serien_nr = new System.Windows.Forms.Label();
			this.textBox_ger_serien_nr = new System.Windows.Forms.TextBox();
			this.gradientFilledButton_zusatz_pruefung = new GradientFilledButton();
			this.textBox_ger_next_pruefung = new System.Windows.Forms.TextBox();
			this.label_ger_pnenn = new System.Windows.Forms.Label();
			this.textBox_ger_pnenn = new System.Windows.Forms.TextBox();
			this.label_ger_pruefintervall = new System.Windows.Forms.Label();
			this.textBox_ger_pruefintervall = new System.Windows.Forms.TextBox();
			this.label_ger_next_pruefung = new System.Windows.Forms.Label();
			this.label_ger_datum = new System.Windows.Forms.Label();
			this.dateTimePicker_ger = new System.Windows.Forms.DateTimePicker();
			this.label_ger_pr_ablauf = new System.Windows.Forms.Label();
			this.comboBox_ger_pr_ablauf = new System.Windows.Forms.ComboBox();
			this.label_ger_bemerkung = new System.Windows.Forms.Label();
			this.textBox_ger_bemerkung = new System.Windows.Forms.TextBox();
			this.label_ger_bezeichnung = new System.Windows.Forms.Label();
			this.textBox_ger_bezeichnung = new System.Windows.Forms.TextBox();
			this.label_ger_abteilung = new System.Windows.Forms.Label();
			this.label_ger_ident_nr = new System.Windows.Forms.Label();
			this.textBox_ger_abteilung = new System.Windows.Forms.TextBox();
			this.textBox_ger_ident_nr = new System.Windows.Forms.TextBox();
			this.panel_new_kunde = new System.Windows.Forms.Panel();
			this.label_anspr_rufnummer = new System.Windows.Forms.Label();
			this.textBox_anspr_rufnummer = new System.Windows.Forms.TextBox();
			this.label_abteilung = new System.Windows.Forms.Label();
			this.textBox_abteilung = new System.Windows.Forms.TextBox();
			this.label_anspr_partner = new System.Windows.Forms.Label();
			this.textBox_anspr_partner = new System.Windows.Forms.TextBox();
			this.label_kunden_email = new System.Windows.Forms.Label();
			this.textBox_kunden_email = new System.Windows.Forms.TextBox();
			this.label_kunden_fax = new System.Windows.Forms.Label();
			this.textBox_kunden_fax = new System.Windows.Forms.TextBox();
			this.label_anspr_email = new System.Windows.Forms.Label();
			this.textBox_anspr_email = new System.Windows.Forms.TextBox();
			this.label_kunde_plz = new System.Windows.Forms.Label();
			this.textBox_kunde_plz = new System.Windows.Forms.TextBox();
			this.label_kunde_bemerkung = new System.Windows.Forms.Label();
			this.textBox_kunde_bemerkung = new System.Windows.Forms.TextBox();
			this.label_kunde_rufnummer = new System.Windows.Forms.Label();
			this.textBox_kunde_rufnummer = new System.Windows.Forms.TextBox();
			this.label_kunde_strasse = new System.Windows.Forms.Label();
			this.textBox_kunde_adresse = new System.Windows.Forms.TextBox();
			this.label_kunde_wohnort = new System.Windows.Forms.Label();
			this.label_kunde_name = new System.Windows.Forms.Label();
			this.textBox_kunde_wohnort = new System.Windows.Forms.TextBox();
			this.textBox_kunde_name = new System.Windows.Forms.TextBox();
			this.timer_combobox = new System.Windows.Forms.Timer();
			this.timer_fokus_ident_nr = new System.Windows.Forms.Timer();
			this.panel_main_tasten.SuspendLayout();
			this.panel_auswahl.SuspendLayout();
			this.panel_new_ger.SuspendLayout();
			this.panel_new_kunde.SuspendLayout();
			this.SuspendLayout();
			// 
			// panel_main_tasten
			// 
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_ok);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_right);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_left);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_info);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_eingabe);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_save);
			this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
			this.panel_main_tasten.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.panel_main_tasten.Location = new System.Drawing.Point(0, 372);
			this.panel_main_tasten.Name = "panel_main_tasten";
			this.panel_main_tasten.Size = new System.Drawing.Size(955, 36);
			// 
			// gradientFilledButton_ok
			// 
			this.gradientFilledButton_ok.EndColor = System.Drawing.Color.Green;
			this.gradientFilledButton_ok.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
			this.gradientFilledButton_ok.Location = new System.Drawing.Point(442, 0);
			this.gradientFilledButton_ok.Name = "gradientFilledButton_ok";
			this.gradientFilledButton_ok.Size = new System.Drawing.Size(70, 36);
			this.gradientFilledButton_ok.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			this.gradientFilledButton_ok.TabIndex = 49;
			this.gradientFilledButton_ok.Text = "OK";
			this.gradientFilledButton_ok.Click += new System.EventHandler(this.button_ok_Click);
			// 
			// gradientFilledButton_right
			// 
			this.gradientFilledButton_right.EndColor = System.Drawing.Color.Green;
			this.gradientFilledButton_right.Font = new System.Drawing.Font("Arial", 14F, System.Drawing.FontStyle.Bold);
			this.gradientFilledButton_right.Location = new System.Drawing.Point(513, 0);
			this.gradientFilledButton_right.Name = "gradientFilledButton_right";
			this.gradientFilledButton_right.ShowTextIn3D = false;
			this.gradientFilledButton_right.Size = new System.Drawing.Size(70, 36);
			this.gradientFilledButton_right.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			this.gradientFilledButton_right.TabIndex = 48;
			this.gradientFilledButton_right.Text = ">";
			this.gradientFilledButton_right.Click += new System.EventHandler(this.button_rihgt_Click);
			// 
			// gradientFilledButton_left
			// 
			this.gradientFilledButton_left.EndColor = System.Drawing.Color.Green;
			this.gradientFilledButton_left.Font = new System.Drawing.Font("Arial", 14F, System.Drawing.FontStyle.Bold);
			this.gradientFilledButton_left.Location = new System.Drawing.Point(372, 0);
			this.gradientFilledButton_left.Name = "gradientFilledButton_left";
			this.gradientFilledButton_left.Size = new System.Drawing.Size(70, 36);
			this.gradientFilledButton_left.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			this.gradientFilledButton_left.TabIndex = 47;
			this.gradientFilledButton_left.Text = "<";
			this.gradientFilledButton_left.Click += new System.EventHandler(this.button_left_Click);
			// 
			// gradientFilledButton_info
			// 
			this.gradientFilledButton_info.EndColor = System.Drawing.Color.Blue;
			this.gradientFilledButton_info.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
			this.gradientFilledButton_info.Location = new System.Drawing.Point(240, 0);
			this.gradientFilledButton_info.Name = "gradientFilledButton_info";
			this.gradientFilledButton_info.Size = new System.Drawing.Size(80, 36);
			this.gradientFilledButton_info.StartColor = System.Drawing.Color.FromArgb(192, 192, 255);
			this.gradientFilledButton_info.TabIndex = 46;
			this.gradientFilledButton_info.Text = "Info";
			this.gradientFilledButton_info.Click += new System.EventHandler(this.button_info_Click);
			// 
			// gradientFilledButton_eingabe
			// 
			this.gradientFilledButton_eingabe.EndColor = System.Drawing.Color.Green;
			this.gradientFilledButton_eingabe.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
			this.gradientFilledButton_eingabe.Location = new System.Drawing.Point(160, 0);
			this.gradientFilledButton_eingabe.Name = "gradientFilledButton_eingabe";
			this.gradientFilledButton_eingabe.Size = new System.Drawing.Size(80, 36);
			this.gradientFilledButton_eingabe.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			this.gradientFilledButton_eingabe.TabIndex = 29;
			this.gradientFilledButton_eingabe.Text = "Eingabe";
			this.gradientFilledButton_eingabe.Click += new System.EventHandler(this.button_eingabe_Click);
			// 
			// gradientFilledButton_save
			// 
			this.gradientFilledButton_save.EndColor = System.Drawing.Color.Green;
			this.gradientFilledButton_save.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
			this.gradientFilledButton_save.Location = new System.Drawing.Point(80, 0);
			this.gradientFilledButton_save.Name = "gradientFilledButton_save";
			this.gradientFilledButton_save.Size = new System.Drawing.Size(80, 36);
			this.gradientFilledButton_save.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			this.gradientFilledButton_save.TabIndex = 28;
			this.gradientFilledButton_save.Text = "Speichern";
			this.gradientFilledButton_save.Click += new System.EventHandler(this.button_save_Click);
			// 
			// gradientFilledButton_back
			// 
			this.gradientFilledButton_back.EndColor = System.Drawing.Color.Green;
			this.gradientFilledButton_back.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
			this.gradientFilledButton_back.Location = new System.Drawing.Point(0, 0);
			this.gradientFilledButton_back.Name = "gradientFilledButton_back";
			this.gradientFilledButton_back.Size = new System.Drawing.Size(80, 36);
			this.gradientFilledButton_back.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			this.gradientFilledButton_back.TabIndex = 27;
			this.gradientFilledButton_back.Text = "Zurück";
			this.gradientFilledButton_back.Click += new System.EventHandler(this.button_back_Click);
			// 
			// panel_auswahl
			// 
			this.panel_auswahl.BackColor = System.Drawing.Color.LemonChiffon;
			this.panel_auswahl.Controls.Add(this.label_abteil);
			this.panel_auswahl.Controls.Add(this.comboBox_abteilung);
			this.panel_auswahl.Controls.Add(this.textBox_anz_pruefl);
			this.panel_auswahl.Controls.Add(this.label_anz_pruefl);
			this.panel_auswahl.Controls.Add(this.label_kunde);
			this.panel_auswahl.Controls.Add(this.comboBox_kunde);
			this.panel_auswahl.Controls.Add(this.label_datenbank);
			this.panel_auswahl.Controls.Add(this.comboBox_datenbank);
			this.panel_auswahl.Controls.Add(this.label_ident_nr);
			this.panel_auswahl.Controls.Add(this.button_new_ger);
			this.panel_auswahl.Controls.Add(this.comboBox_ident_nr);
			this.panel_auswahl.Location = new System.Drawing.Point(3, 3);
			this.panel_auswahl.Name = "panel_auswahl";
			this.panel_auswahl.Size = new System.Drawing.Size(320, 178);
			// 
			// label_abteil
			// 
			this.label_abteil.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_abteil.Location = new System.Drawing.Point(5, 78);
			this.label_abteil.Name = "label_abteil";
			this.label_abteil.Size = new System.Drawing.Size(170, 15);
			this.label_abteil.Text = "Abteilung";
			// 
			// comboBox_abteilung
			// 
			this.comboBox_abteilung.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.comboBox_abteilung.Location = new System.Drawing.Point(5, 94);
			this.comboBox_abteilung.Name = "comboBox_abteilung";
			this.comboBox_abteilung.Size = new System.Drawing.Size(175, 22);
			this.comboBox_abteilung.TabIndex = 3;
			this.comboBox_abteilung.SelectedIndexChanged += new System.EventHandler(this.comboBox_abteilung_SelectedIndexChanged);
			this.comboBox_abteilung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// textBox_anz_pruefl
			// 
			this.textBox_anz_pruefl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_anz_pruefl.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_anz_pruefl.Location = new System.Drawing.Point(111, 157);
			this.textBox_anz_pruefl.MaxLength = 10;
			this.textBox_anz_pruefl.Name = "textBox_anz_pruefl";
			this.textBox_anz_pruefl.Size = new System.Drawing.Size(50, 19);
			this.textBox_anz_pruefl.TabIndex = 5;
			this.textBox_anz_pruefl.TabStop = false;
			// 
			// label_anz_pruefl
			// 
			this.label_anz_pruefl.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_anz_pruefl.Location = new System.Drawing.Point(5, 159);
			this.label_anz_pruefl.Name = "label_anz_pruefl";
			this.label_anz_pruefl.Size = new System.Drawing.Size(100, 15);
			this.label_anz_pruefl.Text = "Anz.-Prüflinge";
			// 
			// label_kunde
			// 
			this.label_kunde.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_kunde.Location = new System.Drawing.Point(5, 40);
			this.label_kunde.Name = "label_kunde";
			this.label_kunde.Size = new System.Drawing.Size(126, 15);
			this.label_kunde.Text = "Kunde";
			// 
			// comboBox_kunde
			// 
			this.comboBox_kunde.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.comboBox_kunde.Location = new System.Drawing.Point(5, 55);
			this.comboBox_kunde.Name = "comboBox_kunde";
			this.comboBox_kunde.Size = new System.Drawing.Size(175, 22);
			this.comboBox_kunde.TabIndex = 2;
			this.comboBox_kunde.SelectedIndexChanged += new System.EventHandler(this.comboBox_Kunde_SelectedIndexChanged);
			this.comboBox_kunde.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_datenbank
			// 
			this.label_datenbank.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_datenbank.Location = new System.Drawing.Point(5, 2);
			this.label_datenbank.Name = "label_datenbank";
			this.label_datenbank.Size = new System.Drawing.Size(126, 15);
			this.label_datenbank.Text = "Datenbank";
			// 
			// comboBox_datenbank
			// 
			this.comboBox_datenbank.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.comboBox_datenbank.Location = new System.Drawing.Point(5, 17);
			this.comboBox_datenbank.Name = "comboBox_datenbank";
			this.comboBox_datenbank.Size = new System.Drawing.Size(175, 22);
			this.comboBox_datenbank.TabIndex = 1;
			this.comboBox_datenbank.SelectedIndexChanged += new System.EventHandler(this.comboBox_datenbank_SelectedIndexChanged);
			this.comboBox_datenbank.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_ident_nr
			// 
			this.label_ident_nr.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ident_nr.Location = new System.Drawing.Point(5, 116);
			this.label_ident_nr.Name = "label_ident_nr";
			this.label_ident_nr.Size = new System.Drawing.Size(126, 15);
			this.label_ident_nr.Text = "Ident-Nr. Prüfling";
			// 
			// button_new_ger
			// 
			this.button_new_ger.BackColor = System.Drawing.Color.LemonChiffon;
			this.button_new_ger.Font = new System.Drawing.Font("Arial", 9F, System.Drawing.FontStyle.Bold);
			this.button_new_ger.ForeColor = System.Drawing.Color.FromArgb(0, 0, 0);
			this.button_new_ger.Location = new System.Drawing.Point(187, 10);
			this.button_new_ger.Name = "button_new_ger";
			this.button_new_ger.Size = new System.Drawing.Size(130, 36);
			this.button_new_ger.TabIndex = 4;
			this.button_new_ger.Text = "neuer Prüfling";
			this.button_new_ger.Click += new System.EventHandler(this.button_new_ger_Click);
			// 
			// comboBox_ident_nr
			// 
			this.comboBox_ident_nr.Font = new System.Drawing.Font("Arial", 10F, System.Drawing.FontStyle.Bold);
			this.comboBox_ident_nr.Location = new System.Drawing.Point(5, 133);
			this.comboBox_ident_nr.Name = "comboBox_ident_nr";
			this.comboBox_ident_nr.Size = new System.Drawing.Size(175, 22);
			this.comboBox_ident_nr.TabIndex = 0;
			this.comboBox_ident_nr.SelectedIndexChanged += new System.EventHandler(this.comboBox_ident_nr_SelectedIndexChanged);
			this.comboBox_ident_nr.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.comboBox_ident_nr_KeyPress);
			this.comboBox_ident_nr.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			this.comboBox_ident_nr.KeyDown += new System.Windows.Forms.KeyEventHandler(this.comboBoxKeyDown);
			// 
			// panel_new_ger
			// 
			this.panel_new_ger.AutoScroll = true;
			this.panel_new_ger.BackColor = System.Drawing.Color.LemonChiffon;
			this.panel_new_ger.Controls.Add(this.comboBox_ger_abteilung);
			this.panel_new_ger.Controls.Add(this.comboBox_ger_hersteller);
			this.panel_new_ger.Controls.Add(this.comboBox_ger_bezeichnung);
			this.panel_new_ger.Controls.Add(this.label_ger_u_ausg);
			this.panel_new_ger.Controls.Add(this.textBox_ger_u_ausg);
			this.panel_new_ger.Controls.Add(this.textBox_ger_pr_ablauf);
			this.panel_new_ger.Controls.Add(this.label_ger_leit_quersch);
			this.panel_new_ger.Controls.Add(this.textBox_ger_leit_quersch);
			this.panel_new_ger.Controls.Add(this.label_ger_anz_leiter);
			this.panel_new_ger.Controls.Add(this.textBox_ger_anz_leiter);
			this.panel_new_ger.Controls.Add(this.label_ger_leit_laenge);
			this.panel_new_ger.Controls.Add(this.textBox_ger_leit_laenge);
			this.panel_new_ger.Controls.Add(this.label_ger_hersteller);
			this.panel_new_ger.Controls.Add(this.textBox_ger_hersteller);
			this.panel_new_ger.Controls.Add(this.label_ger_serien_nr);
			this.panel_new_ger.Controls.Add(this.textBox_ger_serien_nr);
			this.panel_new_ger.Controls.Add(this.gradientFilledButton_zusatz_pruefung);
			this.panel_new_ger.Controls.Add(this.textBox_ger_next_pruefung);
			this.panel_new_ger.Controls.Add(this.label_ger_pnenn);
			this.panel_new_ger.Controls.Add(this.textBox_ger_pnenn);
			this.panel_new_ger.Controls.Add(this.label_ger_pruefintervall);
			this.panel_new_ger.Controls.Add(this.textBox_ger_pruefintervall);
			this.panel_new_ger.Controls.Add(this.label_ger_next_pruefung);
			this.panel_new_ger.Controls.Add(this.label_ger_datum);
			this.panel_new_ger.Controls.Add(this.dateTimePicker_ger);
			this.panel_new_ger.Controls.Add(this.label_ger_pr_ablauf);
			this.panel_new_ger.Controls.Add(this.comboBox_ger_pr_ablauf);
			this.panel_new_ger.Controls.Add(this.label_ger_bemerkung);
			this.panel_new_ger.Controls.Add(this.textBox_ger_bemerkung);
			this.panel_new_ger.Controls.Add(this.label_ger_bezeichnung);
			this.panel_new_ger.Controls.Add(this.textBox_ger_bezeichnung);
			this.panel_new_ger.Controls.Add(this.label_ger_abteilung);
			this.panel_new_ger.Controls.Add(this.label_ger_ident_nr);
			this.panel_new_ger.Controls.Add(this.textBox_ger_abteilung);
			this.panel_new_ger.Controls.Add(this.textBox_ger_ident_nr);
			this.panel_new_ger.Location = new System.Drawing.Point(329, 3);
			this.panel_new_ger.Name = "panel_new_ger";
			this.panel_new_ger.Size = new System.Drawing.Size(320, 178);
			// 
			// comboBox_ger_abteilung
			// 
			this.comboBox_ger_abteilung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
			this.comboBox_ger_abteilung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.comboBox_ger_abteilung.Location = new System.Drawing.Point(92, 83);
			this.comboBox_ger_abteilung.Name = "comboBox_ger_abteilung";
			this.comboBox_ger_abteilung.Size = new System.Drawing.Size(180, 19);
			this.comboBox_ger_abteilung.TabIndex = 4;
			this.comboBox_ger_abteilung.SelectedIndexChanged += new System.EventHandler(this.comboBox_ger_abteilung_SelectedIndexChanged);
			this.comboBox_ger_abteilung.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.comboBoxDropDownKeyPress);
			this.comboBox_ger_abteilung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// comboBox_ger_hersteller
			// 
			this.comboBox_ger_hersteller.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
			this.comboBox_ger_hersteller.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.comboBox_ger_hersteller.Location = new System.Drawing.Point(92, 42);
			this.comboBox_ger_hersteller.Name = "comboBox_ger_hersteller";
			this.comboBox_ger_hersteller.Size = new System.Drawing.Size(180, 19);
			this.comboBox_ger_hersteller.TabIndex = 2;
			this.comboBox_ger_hersteller.SelectedIndexChanged += new System.EventHandler(this.comboBox_ger_hersteller_SelectedIndexChanged);
			this.comboBox_ger_hersteller.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.comboBoxDropDownKeyPress);
			this.comboBox_ger_hersteller.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// comboBox_ger_bezeichnung
			// 
			this.comboBox_ger_bezeichnung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown;
			this.comboBox_ger_bezeichnung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.comboBox_ger_bezeichnung.Location = new System.Drawing.Point(92, 22);
			this.comboBox_ger_bezeichnung.Name = "comboBox_ger_bezeichnung";
			this.comboBox_ger_bezeichnung.Size = new System.Drawing.Size(180, 19);
			this.comboBox_ger_bezeichnung.TabIndex = 1;
			this.comboBox_ger_bezeichnung.SelectedIndexChanged += new System.EventHandler(this.comboBox_ger_bezeichnung_SelectedIndexChanged);
			this.comboBox_ger_bezeichnung.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.comboBoxDropDownKeyPress);
			this.comboBox_ger_bezeichnung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_ger_u_ausg
			// 
			this.label_ger_u_ausg.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_u_ausg.Location = new System.Drawing.Point(166, 143);
			this.label_ger_u_ausg.Name = "label_ger_u_ausg";
			this.label_ger_u_ausg.Size = new System.Drawing.Size(85, 26);
			this.label_ger_u_ausg.Text = "U-Ausgang";
			// 
			// textBox_ger_u_ausg
			// 
			this.textBox_ger_u_ausg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_u_ausg.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_u_ausg.Location = new System.Drawing.Point(255, 143);
			this.textBox_ger_u_ausg.MaxLength = 5;
			this.textBox_ger_u_ausg.Name = "textBox_ger_u_ausg";
			this.textBox_ger_u_ausg.Size = new System.Drawing.Size(45, 19);
			this.textBox_ger_u_ausg.TabIndex = 9;
			this.textBox_ger_u_ausg.TextChanged += new System.EventHandler(this.textBox_TextChanged);
			this.textBox_ger_u_ausg.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			this.textBox_ger_u_ausg.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
			// 
			// textBox_ger_pr_ablauf
			// 
			this.textBox_ger_pr_ablauf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_pr_ablauf.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_pr_ablauf.Location = new System.Drawing.Point(120, 93);
			this.textBox_ger_pr_ablauf.MaxLength = 50;
			this.textBox_ger_pr_ablauf.Name = "textBox_ger_pr_ablauf";
			this.textBox_ger_pr_ablauf.Size = new System.Drawing.Size(180, 19);
			this.textBox_ger_pr_ablauf.TabIndex = 50;
			// 
			// label_ger_leit_quersch
			// 
			this.label_ger_leit_quersch.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_leit_quersch.Location = new System.Drawing.Point(3, 170);
			this.label_ger_leit_quersch.Name = "label_ger_leit_quersch";
			this.label_ger_leit_quersch.Size = new System.Drawing.Size(115, 26);
			this.label_ger_leit_quersch.Text = "L.-Quersch. (mm²)";
			// 
			// textBox_ger_leit_quersch
			// 
			this.textBox_ger_leit_quersch.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_leit_quersch.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_leit_quersch.Location = new System.Drawing.Point(120, 170);
			this.textBox_ger_leit_quersch.MaxLength = 5;
			this.textBox_ger_leit_quersch.Name = "textBox_ger_leit_quersch";
			this.textBox_ger_leit_quersch.Size = new System.Drawing.Size(45, 19);
			this.textBox_ger_leit_quersch.TabIndex = 10;
			this.textBox_ger_leit_quersch.TextChanged += new System.EventHandler(this.textBox_TextChanged);
			this.textBox_ger_leit_quersch.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			this.textBox_ger_leit_quersch.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
			// 
			// label_ger_anz_leiter
			// 
			this.label_ger_anz_leiter.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_anz_leiter.Location = new System.Drawing.Point(166, 170);
			this.label_ger_anz_leiter.Name = "label_ger_anz_leiter";
			this.label_ger_anz_leiter.Size = new System.Drawing.Size(85, 26);
			this.label_ger_anz_leiter.Text = "Anzahl Leiter";
			// 
			// textBox_ger_anz_leiter
			// 
			this.textBox_ger_anz_leiter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_anz_leiter.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_anz_leiter.Location = new System.Drawing.Point(255, 170);
			this.textBox_ger_anz_leiter.MaxLength = 5;
			this.textBox_ger_anz_leiter.Name = "textBox_ger_anz_leiter";
			this.textBox_ger_anz_leiter.Size = new System.Drawing.Size(45, 19);
			this.textBox_ger_anz_leiter.TabIndex = 11;
			this.textBox_ger_anz_leiter.TextChanged += new System.EventHandler(this.textBox_TextChanged);
			this.textBox_ger_anz_leiter.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			this.textBox_ger_anz_leiter.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
			// 
			// label_ger_leit_laenge
			// 
			this.label_ger_leit_laenge.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_leit_laenge.Location = new System.Drawing.Point(3, 143);
			this.label_ger_leit_laenge.Name = "label_ger_leit_laenge";
			this.label_ger_leit_laenge.Size = new System.Drawing.Size(115, 19);
			this.label_ger_leit_laenge.Text = "Leitungslänge (m)";
			// 
			// textBox_ger_leit_laenge
			// 
			this.textBox_ger_leit_laenge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_leit_laenge.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_leit_laenge.Location = new System.Drawing.Point(120, 143);
			this.textBox_ger_leit_laenge.MaxLength = 5;
			this.textBox_ger_leit_laenge.Name = "textBox_ger_leit_laenge";
			this.textBox_ger_leit_laenge.Size = new System.Drawing.Size(45, 19);
			this.textBox_ger_leit_laenge.TabIndex = 8;
			this.textBox_ger_leit_laenge.TextChanged += new System.EventHandler(this.textBox_TextChanged);
			this.textBox_ger_leit_laenge.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			this.textBox_ger_leit_laenge.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
			// 
			// label_ger_hersteller
			// 
			this.label_ger_hersteller.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_hersteller.Location = new System.Drawing.Point(3, 43);
			this.label_ger_hersteller.Name = "label_ger_hersteller";
			this.label_ger_hersteller.Size = new System.Drawing.Size(115, 19);
			this.label_ger_hersteller.Text = "Hersteller";
			// 
			// textBox_ger_hersteller
			// 
			this.textBox_ger_hersteller.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_hersteller.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_hersteller.Location = new System.Drawing.Point(120, 42);
			this.textBox_ger_hersteller.MaxLength = 50;
			this.textBox_ger_hersteller.Name = "textBox_ger_hersteller";
			this.textBox_ger_hersteller.Size = new System.Drawing.Size(180, 19);
			this.textBox_ger_hersteller.TabIndex = 52;
			this.textBox_ger_hersteller.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_ger_serien_nr
			// 
			this.label_ger_serien_nr.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_serien_nr.Location = new System.Drawing.Point(3, 63);
			this.label_ger_serien_nr.Name = "label_ger_serien_nr";
			this.label_ger_serien_nr.Size = new System.Drawing.Size(115, 19);
			this.label_ger_serien_nr.Text = "Serien-Nr.";
			// 
			// textBox_ger_serien_nr
			// 
			this.textBox_ger_serien_nr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_serien_nr.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_serien_nr.Location = new System.Drawing.Point(120, 62);
			this.textBox_ger_serien_nr.MaxLength = 50;
			this.textBox_ger_serien_nr.Name = "textBox_ger_serien_nr";
			this.textBox_ger_serien_nr.Size = new System.Drawing.Size(180, 19);
			this.textBox_ger_serien_nr.TabIndex = 3;
			this.textBox_ger_serien_nr.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			this.textBox_ger_serien_nr.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
			// 
			// gradientFilledButton_zusatz_pruefung
			// 
			this.gradientFilledButton_zusatz_pruefung.Enabled = false;
			this.gradientFilledButton_zusatz_pruefung.EndColor = System.Drawing.Color.Green;
			this.gradientFilledButton_zusatz_pruefung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.gradientFilledButton_zusatz_pruefung.Location = new System.Drawing.Point(200, 281);
			this.gradientFilledButton_zusatz_pruefung.Name = "gradientFilledButton_zusatz_pruefung";
			this.gradientFilledButton_zusatz_pruefung.Size = new System.Drawing.Size(100, 28);
			this.gradientFilledButton_zusatz_pruefung.StartColor = System.Drawing.Color.FromArgb(192, 255, 192);
			this.gradientFilledButton_zusatz_pruefung.TabIndex = 40;
			this.gradientFilledButton_zusatz_pruefung.Text = "Zusatzprüfung";
			this.gradientFilledButton_zusatz_pruefung.Visible = false;
			this.gradientFilledButton_zusatz_pruefung.Click += new System.EventHandler(this.gradientFilledButton_zusatz_pruefung_Click);
			// 
			// textBox_ger_next_pruefung
			// 
			this.textBox_ger_next_pruefung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_next_pruefung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_next_pruefung.Location = new System.Drawing.Point(120, 220);
			this.textBox_ger_next_pruefung.MaxLength = 20;
			this.textBox_ger_next_pruefung.Name = "textBox_ger_next_pruefung";
			this.textBox_ger_next_pruefung.ReadOnly = true;
			this.textBox_ger_next_pruefung.Size = new System.Drawing.Size(85, 19);
			this.textBox_ger_next_pruefung.TabIndex = 13;
			// 
			// label_ger_pnenn
			// 
			this.label_ger_pnenn.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_pnenn.Location = new System.Drawing.Point(166, 123);
			this.label_ger_pnenn.Name = "label_ger_pnenn";
			this.label_ger_pnenn.Size = new System.Drawing.Size(85, 19);
			this.label_ger_pnenn.Text = "P-Nenn (kW)";
			// 
			// textBox_ger_pnenn
			// 
			this.textBox_ger_pnenn.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_pnenn.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_pnenn.Location = new System.Drawing.Point(255, 122);
			this.textBox_ger_pnenn.MaxLength = 6;
			this.textBox_ger_pnenn.Name = "textBox_ger_pnenn";
			this.textBox_ger_pnenn.Size = new System.Drawing.Size(45, 19);
			this.textBox_ger_pnenn.TabIndex = 7;
			this.textBox_ger_pnenn.TextChanged += new System.EventHandler(this.textBox_TextChanged);
			this.textBox_ger_pnenn.TextChanged += new System.EventHandler(this.textBox_ger_pnenn_TextChanged);
			this.textBox_ger_pnenn.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			this.textBox_ger_pnenn.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
			// 
			// label_ger_pruefintervall
			// 
			this.label_ger_pruefintervall.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_pruefintervall.Location = new System.Drawing.Point(3, 123);
			this.label_ger_pruefintervall.Name = "label_ger_pruefintervall";
			this.label_ger_pruefintervall.Size = new System.Drawing.Size(115, 19);
			this.label_ger_pruefintervall.Text = "Prüfintervall (Mon.)";
			// 
			// textBox_ger_pruefintervall
			// 
			this.textBox_ger_pruefintervall.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_pruefintervall.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_pruefintervall.Location = new System.Drawing.Point(120, 122);
			this.textBox_ger_pruefintervall.MaxLength = 5;
			this.textBox_ger_pruefintervall.Name = "textBox_ger_pruefintervall";
			this.textBox_ger_pruefintervall.Size = new System.Drawing.Size(45, 19);
			this.textBox_ger_pruefintervall.TabIndex = 6;
			this.textBox_ger_pruefintervall.TextChanged += new System.EventHandler(this.textBox_ger_pruefintervall_TextChanged);
			this.textBox_ger_pruefintervall.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			this.textBox_ger_pruefintervall.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBox_num_KeyPress);
			// 
			// label_ger_next_pruefung
			// 
			this.label_ger_next_pruefung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_next_pruefung.Location = new System.Drawing.Point(3, 219);
			this.label_ger_next_pruefung.Name = "label_ger_next_pruefung";
			this.label_ger_next_pruefung.Size = new System.Drawing.Size(115, 26);
			this.label_ger_next_pruefung.Text = "Nächste Prüf.";
			// 
			// label_ger_datum
			// 
			this.label_ger_datum.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_datum.Location = new System.Drawing.Point(3, 198);
			this.label_ger_datum.Name = "label_ger_datum";
			this.label_ger_datum.Size = new System.Drawing.Size(115, 19);
			this.label_ger_datum.Text = "Prüfdatum";
			// 
			// dateTimePicker_ger
			// 
			this.dateTimePicker_ger.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.dateTimePicker_ger.Format = System.Windows.Forms.DateTimePickerFormat.Short;
			this.dateTimePicker_ger.Location = new System.Drawing.Point(120, 198);
			this.dateTimePicker_ger.Name = "dateTimePicker_ger";
			this.dateTimePicker_ger.Size = new System.Drawing.Size(110, 20);
			this.dateTimePicker_ger.TabIndex = 12;
			// 
			// label_ger_pr_ablauf
			// 
			this.label_ger_pr_ablauf.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_pr_ablauf.Location = new System.Drawing.Point(3, 103);
			this.label_ger_pr_ablauf.Name = "label_ger_pr_ablauf";
			this.label_ger_pr_ablauf.Size = new System.Drawing.Size(115, 19);
			this.label_ger_pr_ablauf.Text = "Prüfablauf";
			// 
			// comboBox_ger_pr_ablauf
			// 
			this.comboBox_ger_pr_ablauf.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.comboBox_ger_pr_ablauf.Location = new System.Drawing.Point(120, 102);
			this.comboBox_ger_pr_ablauf.Name = "comboBox_ger_pr_ablauf";
			this.comboBox_ger_pr_ablauf.Size = new System.Drawing.Size(180, 19);
			this.comboBox_ger_pr_ablauf.TabIndex = 5;
			this.comboBox_ger_pr_ablauf.LostFocus += new System.EventHandler(this.comboBox_ger_pr_ablauf_LostFocus);
			this.comboBox_ger_pr_ablauf.GotFocus += new System.EventHandler(this.comboBox_ger_pr_ablauf_GotFocus);
			// 
			// label_ger_bemerkung
			// 
			this.label_ger_bemerkung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_bemerkung.Location = new System.Drawing.Point(3, 247);
			this.label_ger_bemerkung.Name = "label_ger_bemerkung";
			this.label_ger_bemerkung.Size = new System.Drawing.Size(115, 19);
			this.label_ger_bemerkung.Text = "Bemerkung";
			// 
			// textBox_ger_bemerkung
			// 
			this.textBox_ger_bemerkung.AcceptsReturn = true;
			this.textBox_ger_bemerkung.AcceptsTab = true;
			this.textBox_ger_bemerkung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_bemerkung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_bemerkung.Location = new System.Drawing.Point(120, 247);
			this.textBox_ger_bemerkung.MaxLength = 500;
			this.textBox_ger_bemerkung.Multiline = true;
			this.textBox_ger_bemerkung.Name = "textBox_ger_bemerkung";
			this.textBox_ger_bemerkung.Size = new System.Drawing.Size(180, 50);
			this.textBox_ger_bemerkung.TabIndex = 14;
			this.textBox_ger_bemerkung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_ger_bezeichnung
			// 
			this.label_ger_bezeichnung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_bezeichnung.Location = new System.Drawing.Point(3, 23);
			this.label_ger_bezeichnung.Name = "label_ger_bezeichnung";
			this.label_ger_bezeichnung.Size = new System.Drawing.Size(115, 19);
			this.label_ger_bezeichnung.Text = "Bezeichnung";
			// 
			// textBox_ger_bezeichnung
			// 
			this.textBox_ger_bezeichnung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_bezeichnung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_bezeichnung.Location = new System.Drawing.Point(120, 22);
			this.textBox_ger_bezeichnung.MaxLength = 50;
			this.textBox_ger_bezeichnung.Name = "textBox_ger_bezeichnung";
			this.textBox_ger_bezeichnung.Size = new System.Drawing.Size(180, 19);
			this.textBox_ger_bezeichnung.TabIndex = 51;
			this.textBox_ger_bezeichnung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_ger_abteilung
			// 
			this.label_ger_abteilung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_abteilung.Location = new System.Drawing.Point(3, 83);
			this.label_ger_abteilung.Name = "label_ger_abteilung";
			this.label_ger_abteilung.Size = new System.Drawing.Size(115, 19);
			this.label_ger_abteilung.Text = "Abteilung";
			// 
			// label_ger_ident_nr
			// 
			this.label_ger_ident_nr.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_ger_ident_nr.Location = new System.Drawing.Point(3, 3);
			this.label_ger_ident_nr.Name = "label_ger_ident_nr";
			this.label_ger_ident_nr.Size = new System.Drawing.Size(115, 19);
			this.label_ger_ident_nr.Text = "Ident-Nr.";
			// 
			// textBox_ger_abteilung
			// 
			this.textBox_ger_abteilung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_abteilung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_abteilung.Location = new System.Drawing.Point(120, 82);
			this.textBox_ger_abteilung.MaxLength = 50;
			this.textBox_ger_abteilung.Name = "textBox_ger_abteilung";
			this.textBox_ger_abteilung.Size = new System.Drawing.Size(180, 19);
			this.textBox_ger_abteilung.TabIndex = 54;
			this.textBox_ger_abteilung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// textBox_ger_ident_nr
			// 
			this.textBox_ger_ident_nr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_ger_ident_nr.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_ger_ident_nr.Location = new System.Drawing.Point(120, 2);
			this.textBox_ger_ident_nr.MaxLength = 50;
			this.textBox_ger_ident_nr.Name = "textBox_ger_ident_nr";
			this.textBox_ger_ident_nr.Size = new System.Drawing.Size(180, 19);
			this.textBox_ger_ident_nr.TabIndex = 0;
			this.textBox_ger_ident_nr.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			this.textBox_ger_ident_nr.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.textBoxKeyPress);
			// 
			// panel_new_kunde
			// 
			this.panel_new_kunde.AutoScroll = true;
			this.panel_new_kunde.BackColor = System.Drawing.Color.LemonChiffon;
			this.panel_new_kunde.Controls.Add(this.label_anspr_rufnummer);
			this.panel_new_kunde.Controls.Add(this.textBox_anspr_rufnummer);
			this.panel_new_kunde.Controls.Add(this.label_abteilung);
			this.panel_new_kunde.Controls.Add(this.textBox_abteilung);
			this.panel_new_kunde.Controls.Add(this.label_anspr_partner);
			this.panel_new_kunde.Controls.Add(this.textBox_anspr_partner);
			this.panel_new_kunde.Controls.Add(this.label_kunden_email);
			this.panel_new_kunde.Controls.Add(this.textBox_kunden_email);
			this.panel_new_kunde.Controls.Add(this.label_kunden_fax);
			this.panel_new_kunde.Controls.Add(this.textBox_kunden_fax);
			this.panel_new_kunde.Controls.Add(this.label_anspr_email);
			this.panel_new_kunde.Controls.Add(this.textBox_anspr_email);
			this.panel_new_kunde.Controls.Add(this.label_kunde_plz);
			this.panel_new_kunde.Controls.Add(this.textBox_kunde_plz);
			this.panel_new_kunde.Controls.Add(this.label_kunde_bemerkung);
			this.panel_new_kunde.Controls.Add(this.textBox_kunde_bemerkung);
			this.panel_new_kunde.Controls.Add(this.label_kunde_rufnummer);
			this.panel_new_kunde.Controls.Add(this.textBox_kunde_rufnummer);
			this.panel_new_kunde.Controls.Add(this.label_kunde_strasse);
			this.panel_new_kunde.Controls.Add(this.textBox_kunde_adresse);
			this.panel_new_kunde.Controls.Add(this.label_kunde_wohnort);
			this.panel_new_kunde.Controls.Add(this.label_kunde_name);
			this.panel_new_kunde.Controls.Add(this.textBox_kunde_wohnort);
			this.panel_new_kunde.Controls.Add(this.textBox_kunde_name);
			this.panel_new_kunde.Location = new System.Drawing.Point(3, 187);
			this.panel_new_kunde.Name = "panel_new_kunde";
			this.panel_new_kunde.Size = new System.Drawing.Size(320, 178);
			// 
			// label_anspr_rufnummer
			// 
			this.label_anspr_rufnummer.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_anspr_rufnummer.Location = new System.Drawing.Point(3, 218);
			this.label_anspr_rufnummer.Name = "label_anspr_rufnummer";
			this.label_anspr_rufnummer.Size = new System.Drawing.Size(100, 20);
			this.label_anspr_rufnummer.Text = "Anspr.-Rufn.";
			// 
			// textBox_anspr_rufnummer
			// 
			this.textBox_anspr_rufnummer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_anspr_rufnummer.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_anspr_rufnummer.Location = new System.Drawing.Point(110, 217);
			this.textBox_anspr_rufnummer.MaxLength = 30;
			this.textBox_anspr_rufnummer.Name = "textBox_anspr_rufnummer";
			this.textBox_anspr_rufnummer.Size = new System.Drawing.Size(190, 19);
			this.textBox_anspr_rufnummer.TabIndex = 9;
			this.textBox_anspr_rufnummer.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_abteilung
			// 
			this.label_abteilung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_abteilung.Location = new System.Drawing.Point(3, 194);
			this.label_abteilung.Name = "label_abteilung";
			this.label_abteilung.Size = new System.Drawing.Size(100, 20);
			this.label_abteilung.Text = "Abteilung";
			// 
			// textBox_abteilung
			// 
			this.textBox_abteilung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_abteilung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_abteilung.Location = new System.Drawing.Point(110, 193);
			this.textBox_abteilung.MaxLength = 50;
			this.textBox_abteilung.Name = "textBox_abteilung";
			this.textBox_abteilung.Size = new System.Drawing.Size(190, 19);
			this.textBox_abteilung.TabIndex = 8;
			this.textBox_abteilung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_anspr_partner
			// 
			this.label_anspr_partner.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_anspr_partner.Location = new System.Drawing.Point(3, 170);
			this.label_anspr_partner.Name = "label_anspr_partner";
			this.label_anspr_partner.Size = new System.Drawing.Size(100, 20);
			this.label_anspr_partner.Text = "Anspr.-Partn.";
			// 
			// textBox_anspr_partner
			// 
			this.textBox_anspr_partner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_anspr_partner.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_anspr_partner.Location = new System.Drawing.Point(110, 169);
			this.textBox_anspr_partner.MaxLength = 50;
			this.textBox_anspr_partner.Name = "textBox_anspr_partner";
			this.textBox_anspr_partner.Size = new System.Drawing.Size(190, 19);
			this.textBox_anspr_partner.TabIndex = 7;
			this.textBox_anspr_partner.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_kunden_email
			// 
			this.label_kunden_email.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_kunden_email.Location = new System.Drawing.Point(3, 146);
			this.label_kunden_email.Name = "label_kunden_email";
			this.label_kunden_email.Size = new System.Drawing.Size(100, 20);
			this.label_kunden_email.Text = "Kunden-Email";
			// 
			// textBox_kunden_email
			// 
			this.textBox_kunden_email.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_kunden_email.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_kunden_email.Location = new System.Drawing.Point(110, 145);
			this.textBox_kunden_email.MaxLength = 50;
			this.textBox_kunden_email.Name = "textBox_kunden_email";
			this.textBox_kunden_email.Size = new System.Drawing.Size(190, 19);
			this.textBox_kunden_email.TabIndex = 6;
			this.textBox_kunden_email.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_kunden_fax
			// 
			this.label_kunden_fax.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_kunden_fax.Location = new System.Drawing.Point(3, 122);
			this.label_kunden_fax.Name = "label_kunden_fax";
			this.label_kunden_fax.Size = new System.Drawing.Size(100, 20);
			this.label_kunden_fax.Text = "Kunden-Fax";
			// 
			// textBox_kunden_fax
			// 
			this.textBox_kunden_fax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_kunden_fax.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_kunden_fax.Location = new System.Drawing.Point(110, 121);
			this.textBox_kunden_fax.MaxLength = 30;
			this.textBox_kunden_fax.Name = "textBox_kunden_fax";
			this.textBox_kunden_fax.Size = new System.Drawing.Size(190, 19);
			this.textBox_kunden_fax.TabIndex = 5;
			this.textBox_kunden_fax.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_anspr_email
			// 
			this.label_anspr_email.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_anspr_email.Location = new System.Drawing.Point(3, 242);
			this.label_anspr_email.Name = "label_anspr_email";
			this.label_anspr_email.Size = new System.Drawing.Size(100, 20);
			this.label_anspr_email.Text = "Anspr.-Email";
			// 
			// textBox_anspr_email
			// 
			this.textBox_anspr_email.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_anspr_email.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_anspr_email.Location = new System.Drawing.Point(110, 241);
			this.textBox_anspr_email.MaxLength = 50;
			this.textBox_anspr_email.Name = "textBox_anspr_email";
			this.textBox_anspr_email.Size = new System.Drawing.Size(190, 19);
			this.textBox_anspr_email.TabIndex = 10;
			this.textBox_anspr_email.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_kunde_plz
			// 
			this.label_kunde_plz.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_kunde_plz.Location = new System.Drawing.Point(3, 53);
			this.label_kunde_plz.Name = "label_kunde_plz";
			this.label_kunde_plz.Size = new System.Drawing.Size(100, 20);
			this.label_kunde_plz.Text = "PLZ";
			// 
			// textBox_kunde_plz
			// 
			this.textBox_kunde_plz.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_kunde_plz.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_kunde_plz.Location = new System.Drawing.Point(110, 52);
			this.textBox_kunde_plz.MaxLength = 10;
			this.textBox_kunde_plz.Name = "textBox_kunde_plz";
			this.textBox_kunde_plz.Size = new System.Drawing.Size(110, 19);
			this.textBox_kunde_plz.TabIndex = 2;
			this.textBox_kunde_plz.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_kunde_bemerkung
			// 
			this.label_kunde_bemerkung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_kunde_bemerkung.Location = new System.Drawing.Point(3, 265);
			this.label_kunde_bemerkung.Name = "label_kunde_bemerkung";
			this.label_kunde_bemerkung.Size = new System.Drawing.Size(100, 20);
			this.label_kunde_bemerkung.Text = "Bemerkung";
			// 
			// textBox_kunde_bemerkung
			// 
			this.textBox_kunde_bemerkung.AcceptsReturn = true;
			this.textBox_kunde_bemerkung.AcceptsTab = true;
			this.textBox_kunde_bemerkung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_kunde_bemerkung.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_kunde_bemerkung.Location = new System.Drawing.Point(110, 264);
			this.textBox_kunde_bemerkung.MaxLength = 500;
			this.textBox_kunde_bemerkung.Multiline = true;
			this.textBox_kunde_bemerkung.Name = "textBox_kunde_bemerkung";
			this.textBox_kunde_bemerkung.Size = new System.Drawing.Size(190, 50);
			this.textBox_kunde_bemerkung.TabIndex = 11;
			this.textBox_kunde_bemerkung.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_kunde_rufnummer
			// 
			this.label_kunde_rufnummer.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_kunde_rufnummer.Location = new System.Drawing.Point(3, 99);
			this.label_kunde_rufnummer.Name = "label_kunde_rufnummer";
			this.label_kunde_rufnummer.Size = new System.Drawing.Size(100, 20);
			this.label_kunde_rufnummer.Text = "Rufnummer";
			// 
			// textBox_kunde_rufnummer
			// 
			this.textBox_kunde_rufnummer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_kunde_rufnummer.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_kunde_rufnummer.Location = new System.Drawing.Point(110, 98);
			this.textBox_kunde_rufnummer.MaxLength = 30;
			this.textBox_kunde_rufnummer.Name = "textBox_kunde_rufnummer";
			this.textBox_kunde_rufnummer.Size = new System.Drawing.Size(190, 19);
			this.textBox_kunde_rufnummer.TabIndex = 4;
			this.textBox_kunde_rufnummer.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_kunde_strasse
			// 
			this.label_kunde_strasse.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_kunde_strasse.Location = new System.Drawing.Point(3, 30);
			this.label_kunde_strasse.Name = "label_kunde_strasse";
			this.label_kunde_strasse.Size = new System.Drawing.Size(100, 20);
			this.label_kunde_strasse.Text = "Strasse";
			// 
			// textBox_kunde_adresse
			// 
			this.textBox_kunde_adresse.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_kunde_adresse.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_kunde_adresse.Location = new System.Drawing.Point(110, 29);
			this.textBox_kunde_adresse.MaxLength = 50;
			this.textBox_kunde_adresse.Name = "textBox_kunde_adresse";
			this.textBox_kunde_adresse.Size = new System.Drawing.Size(190, 19);
			this.textBox_kunde_adresse.TabIndex = 1;
			this.textBox_kunde_adresse.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// label_kunde_wohnort
			// 
			this.label_kunde_wohnort.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_kunde_wohnort.Location = new System.Drawing.Point(3, 77);
			this.label_kunde_wohnort.Name = "label_kunde_wohnort";
			this.label_kunde_wohnort.Size = new System.Drawing.Size(100, 20);
			this.label_kunde_wohnort.Text = "Wohnort";
			// 
			// label_kunde_name
			// 
			this.label_kunde_name.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.label_kunde_name.Location = new System.Drawing.Point(3, 7);
			this.label_kunde_name.Name = "label_kunde_name";
			this.label_kunde_name.Size = new System.Drawing.Size(100, 20);
			this.label_kunde_name.Text = "Name";
			// 
			// textBox_kunde_wohnort
			// 
			this.textBox_kunde_wohnort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_kunde_wohnort.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_kunde_wohnort.Location = new System.Drawing.Point(110, 75);
			this.textBox_kunde_wohnort.MaxLength = 50;
			this.textBox_kunde_wohnort.Name = "textBox_kunde_wohnort";
			this.textBox_kunde_wohnort.Size = new System.Drawing.Size(190, 19);
			this.textBox_kunde_wohnort.TabIndex = 3;
			this.textBox_kunde_wohnort.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// textBox_kunde_name
			// 
			this.textBox_kunde_name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.textBox_kunde_name.Font = new System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Bold);
			this.textBox_kunde_name.Location = new System.Drawing.Point(110, 6);
			this.textBox_kunde_name.MaxLength = 50;
			this.textBox_kunde_name.Name = "textBox_kunde_name";
			this.textBox_kunde_name.Size = new System.Drawing.Size(190, 19);
			this.textBox_kunde_name.TabIndex = 0;
			this.textBox_kunde_name.GotFocus += new System.EventHandler(this.textBox_GotFocus);
			// 
			// timer_combobox
			// 
			this.timer_combobox.Tick += new System.EventHandler(this.timercombobox_Tick);
			// 
			// timer_fokus_ident_nr
			// 
			this.timer_fokus_ident_nr.Tick += new System.EventHandler(this.timer_fokus_Tick);
			// 
			// PrueflingsAuswahl
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.ClientSize = new System.Drawing.Size(955, 408);
			this.ControlBox = false;
			this.Controls.Add(this.panel_new_kunde);
			this.Controls.Add(this.panel_new_ger);
			this.Controls.Add(this.panel_auswahl);
			this.Controls.Add(this.panel_main_tasten);
			this.KeyPreview = true;
			this.Name = "PrueflingsAuswahl";
			this.Text = "PrueflingsAuswahl";
			this.Deactivate += new System.EventHandler(this.PrueflingsAuswahl_Deactivate);
			this.Load += new System.EventHandler(this.PrueflingsAuswahl_Load);
			this.Activated += new System.EventHandler(this.PrueflingsAuswahl_Activated);
			this.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.PrueflingsAuswahl_KeyPress);
			this.panel_main_tasten.ResumeLayout(false);
			this.panel_auswahl.ResumeLayout(false);
			this.panel_new_ger.ResumeLayout(false);
			this.panel_new_kunde.ResumeLayout(false);
			this.ResumeLayout(false);
		}

		/// <summary>
		/// Dispose releases it only when it is non-null.
		/// </summary>
		private System.ComponentModel.IContainer components = null;
		private System.Windows.Forms.Panel panel_main_tasten;
		private GradientFilledButton gradientFilledButton_info;
		private GradientFilledButton gradientFilledButton_eingabe;
		private GradientFilledButton gradientFilledButton_save;
		private GradientFilledButton gradientFilledButton_back;
		private System.Windows.Forms.Panel panel_auswahl;
		private System.Windows.Forms.Label label_kunde;
		private System.Windows.Forms.ComboBox comboBox_kunde;
		private System.Windows.Forms.Label label_datenbank;
		private System.Windows.Forms.Label label_ident_nr;
		private System.Windows.Forms.Button button_new_ger;
		private System.Windows.Forms.ComboBox comboBox_ident_nr;
		private System.Windows.Forms.Panel panel_new_ger;
		private System.Windows.Forms.Label label_ger_hersteller;
		private System.Windows.Forms.TextBox textBox_ger_hersteller;
		private System.Windows.Forms.Label label_ger_serien_nr;
		private System.Windows.Forms.TextBox textBox_ger_serien_nr;
		private GradientFilledButton gradientFilledButton_zusatz_pruefung;
		private System.Windows.Forms.TextBox textBox_ger_next_pruefung;
		private System.Windows.Forms.Label label_ger_pnenn;
		private System.Windows.Forms.TextBox textBox_ger_pnenn;
		private System.Windows.Forms.Label label_ger_pruefintervall;
		private System.Windows.Forms.TextBox textBox_ger_pruefintervall;
		private System.Windows.Forms.Label label_ger_next_pruefung;
		private System.Windows.Forms.Label label_ger_datum;
		private System.Windows.Forms.DateTimePicker dateTimePicker_ger;
		private System.Windows.Forms.Label label_ger_pr_ablauf;
		private System.Windows.Forms.ComboBox comboBox_ger_pr_ablauf;
		private System.Windows.Forms.Label label_ger_bemerkung;
		private System.Windows.Forms.TextBox textBox_ger_bemerkung;
		private System.Windows.Forms.Label label_ger_bezeichnung;
		private System.Windows.Forms.TextBox textBox_ger_bezeichnung;
		private System.Windows.Forms.Label label_ger_abteilung;
		private System.Windows.Forms.Label label_ger_ident_nr;
		private System.Windows.Forms.TextBox textBox_ger_abteilung;
		private System.Windows.Forms.TextBox textBox_ger_ident_nr;
		private System.Windows.Forms.Panel panel_new_kunde;
		private System.Windows.Forms.Label label_anspr_rufnummer;
		private System.Windows.Forms.TextBox textBox_anspr_rufnummer;
		private System.Windows.Forms.Label label_abteilung;
		private System.Windows.Forms.TextBox textBox_abteilung;
		private System.Windows.Forms.Label label_anspr_partner;
		private System.Windows.Forms.TextBox textBox_anspr_partner;
		private System.Windows.Forms.Label label_kunden_email;
		private System.Windows.Forms.TextBox textBox_kunden_email;
		private System.Windows.Forms.Label label_kunden_fax;
		private System.Windows.Forms.TextBox textBox_kunden_fax;
		private System.Windows.Forms.Label label_anspr_email;
		private System.Windows.Forms.TextBox textBox_anspr_email;
		private System.Windows.Forms.Label label_kunde_plz;
		private System.Windows.Forms.TextBox textBox_kunde_plz;
		private System.Windows.Forms.Label label_kunde_bemerkung;
		private System.Windows.Forms.TextBox textBox_kunde_bemerkung;
		private System.Windows.Forms.Label label_kunde_rufnummer;
		private System.Windows.Forms.TextBox textBox_kunde_rufnummer;
		private System.Windows.Forms.Label label_kunde_strasse;
		private System.Windows.Forms.TextBox textBox_kunde_adresse;
		private System.Windows.Forms.Label label_kunde_wohnort;
		private System.Windows.Forms.Label label_kunde_name;
		private System.Windows.Forms.TextBox textBox_kunde_wohnort;
		private System.Windows.Forms.TextBox textBox_kunde_name;
		private GradientFilledButton gradientFilledButton_ok;
		private GradientFilledButton gradientFilledButton_right;
		private GradientFilledButton gradientFilledButton_left;
		private System.Windows.Forms.TextBox textBox_anz_pruefl;
		private System.Windows.Forms.Label label_anz_pruefl;
		private System.Windows.Forms.Label label_ger_leit_quersch;
		private System.Windows.Forms.TextBox textBox_ger_leit_quersch;
		private System.Windows.Forms.Label label_ger_anz_leiter;
		private System.Windows.Forms.TextBox textBox_ger_anz_leiter;
		private System.Windows.Forms.Label label_ger_leit_laenge;
		private System.Windows.Forms.TextBox textBox_ger_leit_laenge;
		private System.Windows.Forms.TextBox textBox_ger_pr_ablauf;
		private System.Windows.Forms.Label label_ger_u_ausg;
		private System.Windows.Forms.TextBox textBox_ger_u_ausg;
		/// <summary>
		/// Polls the open state of the test-sequence list. No Interval is set, so it ticks at the
		/// timer's default interval.
		/// </summary>
		private System.Windows.Forms.Timer timer_combobox;
		private System.Windows.Forms.ComboBox comboBox_datenbank;
		private System.Windows.Forms.Label label_abteil;
		private System.Windows.Forms.ComboBox comboBox_abteilung;
		private System.Windows.Forms.ComboBox comboBox_ger_hersteller;
		private System.Windows.Forms.ComboBox comboBox_ger_bezeichnung;
		private System.Windows.Forms.ComboBox comboBox_ger_abteilung;
		/// <summary>
		/// One-shot timer started by Activated to move focus to the ident box.
		/// </summary>
		private System.Windows.Forms.Timer timer_fokus_ident_nr;
	}
}
