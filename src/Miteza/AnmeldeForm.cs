/*
 * Runs the login dialog, in which a user picks a name from a database-filled combo box and, if
 * that name has a stored password, types it, or logs in as guest. Activating the form clears the
 * password box and counts the users in the database, and it fills the name list only while the
 * static form_in_aktion flag is false. Choosing a name looks up that user's index and password.
 * With no password, the user is accepted at once. A login sets IniConfig.PrueferPruefer and
 * MainForm.benutzer_paswort_ok, then closes the modal form with DialogResult.Abort. The Eingabe
 * button hands the last focused text box or combo box to the shared EingabeForm and writes the
 * edited text back.
 */
using System;
using System.ComponentModel;
using System.Text;
using System.Windows.Forms;
using System.Drawing;
using System.Data;

namespace Miteza
{
    public class AnmeldeForm : Form
    {
        #region ### TEXT_BOX_HIGHT  ###
        /// <summary>
        /// Height shared by the labels and their input boxes. The constructor places each box at
        /// label Y plus this height, so the box starts where its label ends.
        /// </summary>
        private const int TEXT_BOX_HIGHT = 30;
        #endregion

        #region ### key_eing_str  ###
        /// <summary>
        /// erkennen ob irgendeine Enter-Taste
        /// </summary>
        private static string key_eing_str = "";
        #endregion

        /// <summary>
        /// Static, so it survives from one instance of the form to the next. Once true, later
        /// activations skip reloading the name list until other code sets it back to false.
        /// </summary>
        public static bool form_in_aktion = false;

        #region ### Controls  ###
        private IContainer components;
        private MainMenu mainMenu1;
        private Label label_passwort;
        private TextBox textBox_passwort;
        private Panel panel_main_tasten;
        private GradientFilledButton gradientFilledButton_info;
        private GradientFilledButton gradientFilledButton_setup;
        private TransparentLabel transparentLabel_splash_1;
        private Label label_benutzer;
        private ComboBox comboBox_benutzer;
        private GradientFilledButton gradientFilledButton_eingabe;
        private GradientFilledButton gradientFilledButton_gast;
        /// <summary>
        /// The input that last got focus, as recorded by textBox_GotFocus. At most one of
        /// textBoxObj and comboBoxObj is non-null, and the Eingabe button edits that one.
        /// </summary>
        private TextBox textBoxObj;
        private ComboBox comboBoxObj;
        #endregion

        #region ### Dispose  ###
        /// <summary>
        /// Disposes the designer container only on an explicit dispose, then lets the base form
        /// release its own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        #endregion

        #region ### InitializeComponent  ###
        /// <summary>
        /// Builds the designer layout and wires every event handler except MouseMove. The
        /// constructor then overrides the form size, positions, texts and colours, so the values
        /// here are only defaults.
        /// </summary>
        private void InitializeComponent()
        {
            this.mainMenu1 = new MainMenu();
            this.label_passwort = new Label();
            this.textBox_passwort = new TextBox();
            this.panel_main_tasten = new Panel();
            this.gradientFilledButton_gast = new GradientFilledButton();
            this.gradientFilledButton_eingabe = new GradientFilledButton();
            this.gradientFilledButton_info = new GradientFilledButton();
            this.gradientFilledButton_setup = new GradientFilledButton();
            this.label_benutzer = new Label();
            this.comboBox_benutzer = new ComboBox();
            this.transparentLabel_splash_1 = new TransparentLabel();
            this.panel_main_tasten.SuspendLayout();
            this.SuspendLayout();
            // 
            // label_passwort
            // 
            this.label_passwort.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.label_passwort.Location = new Point(72, 110);
            this.label_passwort.Name = "label_passwort";
            this.label_passwort.Size = new Size(240, TEXT_BOX_HIGHT);
            this.label_passwort.Text = "Bitte Passwort eingeben";
            this.label_passwort.TextAlign = ContentAlignment.TopCenter;
            // 
            // textBox_passwort
            // 
            this.textBox_passwort.BorderStyle = BorderStyle.Fixed3D;
            this.textBox_passwort.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.textBox_passwort.Location = new Point(72, 140);
            this.textBox_passwort.Name = "textBox_passwort";
            this.textBox_passwort.PasswordChar = '*';
            this.textBox_passwort.Size = new Size(240, 20);
            this.textBox_passwort.TabIndex = 2;
            this.textBox_passwort.GotFocus += new EventHandler(this.textBox_GotFocus);
            this.textBox_passwort.KeyPress += new KeyPressEventHandler(this.textBoxKeyPress);
            // 
            // panel_main_tasten
            // 
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_gast);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_eingabe);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_info);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_setup);
            this.panel_main_tasten.Dock = DockStyle.Bottom;
            this.panel_main_tasten.Location = new Point(0, 419);
            this.panel_main_tasten.Name = "panel_main_tasten";
            this.panel_main_tasten.Size = new Size(638, 36);
            // 
            // gradientFilledButton_gast
            // 
            this.gradientFilledButton_gast.EndColor = Color.Green;
            this.gradientFilledButton_gast.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.gradientFilledButton_gast.Location = new Point(0, 1);
            this.gradientFilledButton_gast.Name = "gradientFilledButton_gast";
            this.gradientFilledButton_gast.Size = new Size(106, 36);
            this.gradientFilledButton_gast.StartColor = Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_gast.TabIndex = 45;
            this.gradientFilledButton_gast.Text = "Gast";
            this.gradientFilledButton_gast.Click += new EventHandler(this.button_gast_Click);
            // 
            // gradientFilledButton_eingabe
            // 
            this.gradientFilledButton_eingabe.EndColor = Color.Green;
            this.gradientFilledButton_eingabe.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.gradientFilledButton_eingabe.Location = new Point(213, 1);
            this.gradientFilledButton_eingabe.Name = "gradientFilledButton_eingabe";
            this.gradientFilledButton_eingabe.Size = new Size(107, 36);
            this.gradientFilledButton_eingabe.StartColor = Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_eingabe.TabIndex = 35;
            this.gradientFilledButton_eingabe.Text = "Eingabe";
            this.gradientFilledButton_eingabe.Click += new EventHandler(this.button_eingabe_Click);
            // 
            // gradientFilledButton_info
            // 
            this.gradientFilledButton_info.EndColor = Color.Blue;
            this.gradientFilledButton_info.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.gradientFilledButton_info.Location = new Point(320, 1);
            this.gradientFilledButton_info.Name = "gradientFilledButton_info";
            this.gradientFilledButton_info.Size = new Size(106, 36);
            this.gradientFilledButton_info.StartColor = Color.FromArgb(192, 192, 255);
            this.gradientFilledButton_info.TabIndex = 5;
            this.gradientFilledButton_info.Text = "Info";
            this.gradientFilledButton_info.Click += new EventHandler(this.button_info_Click);
            // 
            // gradientFilledButton_setup
            // 
            this.gradientFilledButton_setup.EndColor = Color.Green;
            this.gradientFilledButton_setup.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.gradientFilledButton_setup.Location = new Point(106, 1);
            this.gradientFilledButton_setup.Name = "gradientFilledButton_setup";
            this.gradientFilledButton_setup.Size = new Size(107, 36);
            this.gradientFilledButton_setup.StartColor = Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_setup.TabIndex = 4;
            this.gradientFilledButton_setup.Text = "Setup";
            this.gradientFilledButton_setup.Click += new EventHandler(this.button_setup_Click);
            // 
            // label_benutzer
            // 
            this.label_benutzer.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.label_benutzer.Location = new Point(72, 46);
            this.label_benutzer.Name = "label_benutzer";
            this.label_benutzer.Size = new Size(240, TEXT_BOX_HIGHT);
            this.label_benutzer.Text = "Bitte Namen auswählen";
            this.label_benutzer.TextAlign = ContentAlignment.TopCenter;
            // 
            // comboBox_benutzer
            // 
            this.comboBox_benutzer.Font = new Font("Arial", 9F, FontStyle.Bold);
            this.comboBox_benutzer.Location = new Point(72, 79);
            this.comboBox_benutzer.Name = "comboBox_benutzer";
            this.comboBox_benutzer.Size = new Size(240, 20);
            this.comboBox_benutzer.TabIndex = 9;
            this.comboBox_benutzer.SelectedIndexChanged += new EventHandler(this.comboBox_benutzer_SelectedIndexChanged);
            this.comboBox_benutzer.GotFocus += new EventHandler(this.textBox_GotFocus);
            this.comboBox_benutzer.KeyDown += new KeyEventHandler(this.comboBoxKeyDown);
            // 
            // transparentLabel_splash_1
            // 
            this.transparentLabel_splash_1.Font = new Font("Arial", 20F, FontStyle.Bold | FontStyle.Italic);
            this.transparentLabel_splash_1.ForeColor = Color.RoyalBlue;
            this.transparentLabel_splash_1.Location = new Point(72, 3);
            this.transparentLabel_splash_1.Name = "transparentLabel_splash_1";
            this.transparentLabel_splash_1.Size = new Size(240, 35);
            this.transparentLabel_splash_1.TabIndex = 6;
            this.transparentLabel_splash_1.Text = "TELVEREN ST 750";
            this.transparentLabel_splash_1.TextAlign = ContentAlignment.TopCenter;
            // 
            // AnmeldeForm
            // 
            this.AutoScaleDimensions = new SizeF(96F, 96F);
            this.AutoScaleMode = AutoScaleMode.Dpi;
            this.ClientSize = new Size(638, 455);
            this.ControlBox = false;
            this.Controls.Add(this.comboBox_benutzer);
            this.Controls.Add(this.label_benutzer);
            this.Controls.Add(this.transparentLabel_splash_1);
            this.Controls.Add(this.panel_main_tasten);
            this.Controls.Add(this.label_passwort);
            this.Controls.Add(this.textBox_passwort);
            this.Name = "AnmeldeForm";
            this.Text = "Anmeldung";
            this.WindowState = FormWindowState.Maximized;
            this.Activated += new EventHandler(this.AnmeldeForm_Activated);
            this.panel_main_tasten.ResumeLayout(false);
            this.ResumeLayout(false);
        }
        #endregion

        #region ### Konstruktor Dekonstruktor  ###

        public AnmeldeForm(string name)
        {
            InitializeComponent();
            //Konstruktoren
            #region _Resize für Display Iphone und Desktop_
            this.Width = 320;
            // The four bottom buttons are each 80 wide (see SetButtonOkSetupEingabeInfo), which
            // fills exactly this 320-pixel width.
            this.Height = 240;
            #endregion

            #region _Label-, TextBox- Startposition_
            transparentLabel_splash_1.Bounds = new Rectangle(35, 3, 250, 35);
            // The visible texts are replaced by strings fetched from Program.Texte by key, so the
            // German literals in InitializeComponent never reach the screen.
            transparentLabel_splash_1.Text = Program.Texte.GetString("main_frm_pruefderaete_name_str");

            label_benutzer.Text = Program.Texte.GetString("anmeld_frm_str_label_name");
            label_benutzer.Bounds = new Rectangle(35, 46, 250, TEXT_BOX_HIGHT);
            // The combo box starts right under its label: 46 + 30 = 76.
            comboBox_benutzer.Bounds = new Rectangle(35, label_benutzer.Location.Y + label_benutzer.Height, 250, TEXT_BOX_HIGHT);

            label_passwort.Text = Program.Texte.GetString("pass_frm_str_label_passwort1_1");
            label_passwort.Bounds = new Rectangle(60, 110, 200, TEXT_BOX_HIGHT);
            // The same stacking places the password box at 110 + 30 = 140. Both password controls
            // stay hidden until a password turns out to be required.
            textBox_passwort.Bounds = new Rectangle(60, label_passwort.Location.Y + label_passwort.Height, 200, TEXT_BOX_HIGHT);
            label_passwort.Visible = false;
            textBox_passwort.Visible = false;
            #endregion

            #region _Startposition der Buttons siehe SetButtonOkSetupEingabeInfo()_
            gradientFilledButton_gast.StartColor = Konstanten.GastButtonStartColor;
            gradientFilledButton_gast.EndColor = Konstanten.GastButtonEndColor;
            gradientFilledButton_gast.Text = Program.Texte.GetString("button_gast_str");

            gradientFilledButton_setup.StartColor = Konstanten.SetupButtonStartColor;
            gradientFilledButton_setup.EndColor = Konstanten.SetupButtonEndColor;
            gradientFilledButton_setup.Text = Program.Texte.GetString("button_setup_str");

            gradientFilledButton_eingabe.StartColor = Konstanten.EingabeButtonStartColor;
            gradientFilledButton_eingabe.EndColor = Konstanten.EingabeButtonEndColor;
            gradientFilledButton_eingabe.Text = Program.Texte.GetString("button_eingabe_str");

            gradientFilledButton_info.StartColor = Konstanten.InfoButtonStartColor;
            gradientFilledButton_info.EndColor = Konstanten.InfoButtonEndColor;
            gradientFilledButton_info.Text = Program.Texte.GetString("button_info_str");
            #endregion

            #region _TextBox events_
            // Nothing counts as focused yet, so the Eingabe button shows its message until a name
            // or password field gets focus.
            textBoxObj = null;
            comboBoxObj = null;
            #region _ComboBox events_
            comboBox_benutzer.MouseMove += new MouseEventHandler(comboBox_name_MouseMove);
            #endregion
            #endregion

            #region _Focus Benutzer- oder Passwort- Textbox_

            // Uses the password held in IniConfig from the last selected user. If one exists, the
            // login is reset and the user must enter it. Otherwise the stored name is accepted as
            // logged in right away.
            if (IniConfig.DatenbankBenutzerPasswort != "")
            {//Passwordeingabe erwünscht
                label_passwort.Visible = true;
                textBox_passwort.Visible = true;
                IniConfig.PrueferPruefer = "";
                MainForm.benutzer_paswort_ok = false;
                textBox_passwort.Focus();
            }
            else
            {//Passwordeingabe nicht erwünscht
                label_passwort.Visible = false;
                textBox_passwort.Visible = false;
                IniConfig.PrueferPruefer = IniConfig.DatenbankBenutzerName;
                MainForm.benutzer_paswort_ok = true;
                comboBox_benutzer.Focus();
            }
            #endregion

            SetButtonOkSetupEingabeInfo();
        }

        /// <summary>
        /// Passes false, so the components container is left alone and only the base form's cleanup
        /// runs.
        /// </summary>
        ~AnmeldeForm()
        {
            Dispose(false);
        }
        #endregion

        #region ### AnmeldeForm_Activated  ###

        private void AnmeldeForm_Activated(object sender, EventArgs e)
        {
            // Clears any password typed earlier, so returning to the form always asks for it
            // again.
            textBox_passwort.Text = "";

            // If the Benutzer table has no rows, there is nothing to edit or select. The Eingabe
            // button is greyed out and any login state is reset.
            if (Convert.ToInt64(MainForm.myMitezaDB.ExeCuteSQLCE("SELECT COUNT(Benutzer_ID) AS Expr1 FROM Benutzer", "Expr1", null, null, Konstanten.DB_Benutzer_Path)) == 0)
            {//keine Benutzer vorhanden
                gradientFilledButton_eingabe.Enabled = false;
                gradientFilledButton_eingabe.ForeColor = Color.Gray;
                label_passwort.Visible = false;
                textBox_passwort.Visible = false;
                IniConfig.PrueferPruefer = "";
                MainForm.benutzer_paswort_ok = false;
            }
            else
            {//Benutzerdaten verfügbar
                gradientFilledButton_eingabe.Enabled = true;
                gradientFilledButton_eingabe.ForeColor = Color.Black;
            }
            if (form_in_aktion == false)
            {
                // The handler is detached while the list is filled because it runs on every
                // selection change. A filled selection of a user without a password would
                // otherwise log in and close the form before the user does anything.
                comboBox_benutzer.SelectedIndexChanged -= new EventHandler(comboBox_benutzer_SelectedIndexChanged);
                MainForm.myMitezaDB.DBSelectComboBoxBenutzer(comboBox_benutzer, IniConfig.DatenbankBenutzerName);
                comboBox_benutzer.SelectedIndexChanged += new EventHandler(comboBox_benutzer_SelectedIndexChanged);
                form_in_aktion = true;
            }
        }
        #endregion

        #region ### AnmeldeForm_Deactivate  ###

        private void AnmeldeForm_Deactivate(object sender, System.EventArgs e)
        {
            Application.DoEvents();
        }
        #endregion

        #region ### SetButtonOkSetupEingabeInfo  ###

        /// <summary>
        /// Lays the four buttons side by side at X = 0, 80, 160 and 240 and makes them visible.
        /// Eingabe's Enabled state is left to AnmeldeForm_Activated, which depends on whether any
        /// users exist.
        /// </summary>
        private void SetButtonOkSetupEingabeInfo()
        {
            #region _Button Gast_
            gradientFilledButton_gast.Bounds = new Rectangle(0, 0, 80, 36);
            gradientFilledButton_gast.Refresh();
            #endregion

            #region _Button Setup_
            gradientFilledButton_setup.Bounds = new Rectangle(80, 0, 80, 36);
            gradientFilledButton_setup.Refresh();
            #endregion

            #region _Button Eingabe_
            gradientFilledButton_eingabe.Bounds = new Rectangle(160, 0, 80, 36);
            gradientFilledButton_eingabe.Refresh();
            #endregion

            #region _Button Info_
            gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
            gradientFilledButton_info.Refresh();
            #endregion

            gradientFilledButton_gast.Enabled = true;
            gradientFilledButton_gast.Visible = true;

            gradientFilledButton_setup.Enabled = true;
            gradientFilledButton_setup.Visible = true;

            gradientFilledButton_eingabe.Visible = true;

            gradientFilledButton_info.Enabled = true;
            gradientFilledButton_info.Visible = true;

            // Processes pending messages so the repositioned buttons are drawn before the
            // constructor returns.
            Application.DoEvents();
        }

        #endregion

        #region ### button_gast_Click  ###

        private void button_gast_Click(object sender, System.EventArgs e)
        {
            try
            {
                // A guest login stores the localised guest caption as the tester name and needs no
                // password. Any exception here is swallowed, and the dialog then stays open.
                IniConfig.PrueferPruefer = Program.Texte.GetString("button_gast_str");
                MainForm.benutzer_paswort_ok = true;
                DialogResult = DialogResult.Abort;
            }
            catch
            {
                ;
            }
        }
        #endregion

        #region ### button_eingabe_Click  ###

        private void button_eingabe_Click(object sender, System.EventArgs e)
        {
            // The input form is created lazily and kept on MainForm, so later clicks reuse the
            // same instance.
            if (MainForm.egFrm == null) MainForm.egFrm = new EingabeForm();
            TextBox myTextBox = textBoxObj;
            ComboBox myComboBox = comboBoxObj;
            if (myTextBox != null || myComboBox != null)
            {
                if (myTextBox != null)
                {
                    // A text box passes its length limit and mask character, so a password stays
                    // masked during entry. A combo box is given a fixed limit of 50 and no mask.
                    MainForm.egFrm.PutInputText(textBoxObj.Text, textBoxObj.MaxLength, textBoxObj.PasswordChar);
                    MainForm.egFrm.SetInputForm('A');
                }
                else if (myComboBox != null)
                {
                    MainForm.egFrm.PutInputText(comboBoxObj.Text, 50, (char)0);
                    MainForm.egFrm.SetInputForm('A');
                }
                else
                {
                    MainForm.egFrm.SetInputForm('A');
                }
                if (MainForm.egFrm.ShowDialog() == DialogResult.OK)
                {
                    Application.DoEvents();
                    if (myTextBox != null)
                    {
                        // textBox_passwort is the only TextBox wired to textBox_GotFocus, so
                        // myTextBox is always the password box. Its new text is checked
                        // immediately, as Enter does in textBoxKeyPress.
                        myTextBox.Text = MainForm.egFrm.GetInputText;
                        // Moves the caret past the text just inserted.
                        myTextBox.SelectionStart += myTextBox.Text.Length;
                        //Passwort abprüfen.
                        if (textBox_passwort.Text == IniConfig.DatenbankBenutzerPasswort)
                        {
                            IniConfig.PrueferPruefer = IniConfig.DatenbankBenutzerName;
                            MainForm.benutzer_paswort_ok = true;
                            DialogResult = DialogResult.Abort;
                        }
                        else
                        {
                            MainForm.myMessageBox.Show(
                                Program.Texte.GetString("msg_str_37"),
                                Program.Texte.GetString("msg_str_caption_3"),
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Asterisk,
                                MessageBoxDefaultButton.Button1);
                            textBox_passwort.Focus();
                        }
                    }
                    else if (myComboBox != null)
                    {
                        myComboBox.Text = MainForm.egFrm.GetInputText;
                        // The selection handler is called directly so that the typed name is
                        // looked up, along with its password, exactly as if it had been chosen
                        // from the list.
                        if (myComboBox.Name == comboBox_benutzer.Name)
                        {
                            comboBox_benutzer_SelectedIndexChanged(this, e);
                        }
                    }
                }
                // Focus goes back to the edited control whether or not the dialog was confirmed.
                // This also makes it the target again for the next click.
                if (myTextBox != null)
                {
                    myTextBox.Focus();
                }
                else if (myComboBox != null)
                {
                    myComboBox.Focus();
                }
            }
            else
            {
                // Shown when no name or password field has had focus since the form was built.
                MainForm.myMessageBox.Show(
                       Program.Texte.GetString("msg_str_2"),
                       Program.Texte.GetString("msg_str_caption_3"),
                       MessageBoxButtons.OK,
                       MessageBoxIcon.Asterisk,
                       MessageBoxDefaultButton.Button1);
            }
        }
        #endregion

        #region ### button_setup_Click  ###

        private void button_setup_Click(object sender, System.EventArgs e)
        {
            // The button stays disabled while the modal setup dialog is open, which blocks a
            // second click, and is enabled again once ShowDialog returns.
            gradientFilledButton_setup.Enabled = false;
            MainForm.WaitCursorOn();
            MainForm.setup_parameter = 0;

            // Sets the test marker from a byte array built from a null string before setup opens.
            // setup_parameter is also reset to 0 just before this.
            MainForm.myDaten.SetTestKenner(MainForm.myDaten.StringToByteArray(null));

            // Like the input form, the setup form is created once on MainForm and reused.
            if (MainForm.setupFrm == null) MainForm.setupFrm = new SetupForm();
            MainForm.setupFrm.ShowDialog();
            gradientFilledButton_setup.Enabled = true;
        }
        #endregion

        #region ### button_info_Click  ###

        private void button_info_Click(object sender, System.EventArgs e)
        {
            gradientFilledButton_info.Enabled = false;
            int ind = 5;
            // Opens help with the fixed index 5. The form is disposed afterwards because a form
            // shown with ShowDialog is hidden, not disposed, when it closes.
            HilfeForm hlpFrm = new HilfeForm(ind);
            hlpFrm.ShowDialog();
            hlpFrm.Dispose();
            gradientFilledButton_info.Enabled = true;
        }
        #endregion

        #region ### comboBoxKeyDown  ###

        /// <summary>
        /// Pfeiltasten wechseln den ausgewählten Eintrag der ComboBox
        /// </summary>
        private void comboBoxKeyDown(object sender, KeyEventArgs e)
        {
            // Handles only the arrow keys, and only while the box is in DropDownList style, which
            // it first switches to DropDown. Up and Left step back unless the box is at index 0.
            // Down and Right step forward unless it is at the last item. For example, with 3 items
            // at index 2, Down changes nothing.
            ComboBox objComboBox = (ComboBox)sender;
            //Pfeiltasten auswerten
            if ((e.KeyCode == Keys.Up) || (e.KeyCode == Keys.Down) || (e.KeyCode == Keys.Left) || (e.KeyCode == Keys.Right))
            {
                if (objComboBox.DropDownStyle == ComboBoxStyle.DropDownList)
                {
                    objComboBox.DropDownStyle = ComboBoxStyle.DropDown;

                    if ((e.KeyCode == Keys.Up) || (e.KeyCode == Keys.Left))
                    {
                        if (objComboBox.SelectedIndex > 0)
                        {
                            objComboBox.SelectedIndex--;
                            return;
                        }
                    }
                    if ((e.KeyCode == Keys.Down) || (e.KeyCode == Keys.Right))
                    {
                        if (objComboBox.SelectedIndex < objComboBox.Items.Count - 1)
                        {
                            objComboBox.SelectedIndex++;
                            return;
                        }
                    }
                }
            }
        }
        #endregion

        #region ### comboBox_benutzer_SelectedIndexChanged  ###

        /// <summary>
        /// Selecting a name fetches that user's index and password by the displayed text and clears
        /// any typed password. A user with a password must enter it. A user without one is logged
        /// in and the dialog closes with Abort at once.
        /// </summary>
        private void comboBox_benutzer_SelectedIndexChanged(object sender, System.EventArgs e)
        {
            IniConfig.DatenbankBenutzerName = comboBox_benutzer.Text;
            IniConfig.DatenbankBenutzerIndex = MainForm.myMitezaDB.DBSucheBenutzerIndex(comboBox_benutzer.Text);
            IniConfig.DatenbankBenutzerPasswort = MainForm.myMitezaDB.DBSucheBenutzerPasswort(comboBox_benutzer.Text);
            textBox_passwort.Text = "";
            //ggf. Passwordabfrage aufheben.
            if (IniConfig.DatenbankBenutzerPasswort != "")
            {//Passwordeingabe erwünscht
                label_passwort.Visible = true;
                textBox_passwort.Visible = true;
                IniConfig.PrueferPruefer = "";
                MainForm.benutzer_paswort_ok = false;
                textBox_passwort.Focus();
            }
            else
            {//Passwordeingabe nicht erwünscht
                label_passwort.Visible = false;
                textBox_passwort.Visible = false;
                IniConfig.PrueferPruefer = IniConfig.DatenbankBenutzerName;
                MainForm.benutzer_paswort_ok = true;
                comboBox_benutzer.Focus();
                IniConfig.PrueferPruefer = IniConfig.DatenbankBenutzerName;
                MainForm.benutzer_paswort_ok = true;
                DialogResult = DialogResult.Abort;
            }
        }
        #endregion

        #region ### textBox_GotFocus  ###

        /// <summary>
        /// Remembers which input got focus for the Eingabe button and clears the other reference.
        /// When a combo box gains focus, the keystroke buffer is also reset.
        /// </summary>
        private void textBox_GotFocus(object sender, EventArgs e)
        {
            if (sender is TextBox)
            {//sender is Textbox
                TextBox myTextBox = (TextBox)sender;
                if (myTextBox != null) textBoxObj = myTextBox;
                else textBoxObj = null;
                comboBoxObj = null;
            }
            else if (sender is ComboBox)
            {//sender is ComboBox
                ComboBox myComboBox = (ComboBox)sender;
                if (myComboBox != null) comboBoxObj = myComboBox;
                else comboBoxObj = null;
                textBoxObj = null;
                key_eing_str = "";
            }
        }
        #endregion

        #region ### textBoxKeyPress  ###

        /// <summary>
        /// Enter (0xd) checks the typed password against the stored one for the selected user. A
        /// match logs in and closes with Abort. A mismatch shows a message and puts focus back in
        /// the password box. The buffer is trimmed of spaces and '0' at both ends, so " 7" becomes
        /// "7", length 1, and any further non-Enter key then clears the box.
        /// </summary>
        private void textBoxKeyPress(object sender, KeyPressEventArgs e)
        {
            TextBox myObj = (TextBox)sender;
            char[] delnull = { ' ', '0' };
            key_eing_str = key_eing_str.Trim(delnull);
            //Nur ein Null-, Leer- Zeichen erlauben
            if ((e.KeyChar != 0xd) && (e.KeyChar != 0xa) && (key_eing_str.Length == 1)) myObj.Text = "";
            //Abfrage ob Enter-Druck
            if (e.KeyChar == 0xd)
            {
                key_eing_str = "";
                //Passwort abprüfen.
                if (textBox_passwort.Text == IniConfig.DatenbankBenutzerPasswort)
                {
                    IniConfig.PrueferPruefer = IniConfig.DatenbankBenutzerName;
                    MainForm.benutzer_paswort_ok = true;
                    DialogResult = DialogResult.Abort;
                }
                else
                {
                    MainForm.myMessageBox.Show(
                        Program.Texte.GetString("msg_str_37"),
                        Program.Texte.GetString("msg_str_caption_3"),
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Asterisk,
                        MessageBoxDefaultButton.Button1);
                    textBox_passwort.Focus();
                }
            }
        }
        #endregion

        #region ### comboBox_name_MouseMove  ###

        /// <summary>
        /// Attached to the name combo box in the constructor, but its body is empty, so mouse
        /// movement has no effect.
        /// </summary>
        private void comboBox_name_MouseMove(object sender, MouseEventArgs e)
        {
        }
        #endregion
    }
}

/// <summary>
/// Holds one user's record: numeric id, first name, last name and password, all as public fields.
/// </summary>
public struct BenutzerDat
{
    public long benutzer_id;
    public string vorname;
    public string nachname;
    public string passwort;
}
