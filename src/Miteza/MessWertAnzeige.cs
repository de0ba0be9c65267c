/*
 * Shows the outcome of one test run on a 320×240 form and lets the user save, print or leave it.
 * Other code sets the static bitmasks and flags before showing the form. The Activated handler
 * then fills the shared Ergebnisse record once per run and builds the view through
 * ErgebnisAnzeige. The form opens on a verdict panel, and the Messwerte button swaps in a
 * scrolling panel of up to 16 caption, value and limit rows chosen by pr_ablauf bits. Save writes
 * to the database and optionally to MainForm.myRfid, printing repeats the bit checks on
 * MainForm.myDrucker, and Back clears the shared state.
 */
#define TRACE
using Microsoft.WindowsCE.Forms;
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlServerCe;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using Miteza;
using InTheHand.Net.Bluetooth;

namespace Miteza
{
	public class MessWertAnzeige : Form
	{
        private IContainer components;

        private Panel panel_main_tasten;

        private GradientFilledButton gradientFilledButton_info;

        private GradientFilledButton gradientFilledButton_eingabe;

        private GradientFilledButton gradientFilledButton_save;

        private GradientFilledButton gradientFilledButton_back;

        private Panel panel_testende;

        private Label label_testende;

        private GradientFilledButton gradientFilledButton_messwerte;

        private Panel panel_gut_schlecht;

        private TransparentLabel transparentLabel_gut_schlecht;

        private Panel panel_ergebnis;

        private Label label_erg_bemerkung;

        private TextBox textBox_erg_bemerkung;

        private Label gw_label;

        private Label mw_label;

        private TextBox gw_textBox7;

        private TextBox gw_textBox6;

        private TextBox gw_textBox5;

        private TextBox gw_textBox4;

        private TextBox gw_textBox3;

        private TextBox gw_textBox2;

        private TextBox gw_textBox1;

        private TextBox mw_textBox7;

        private Label mw_label7;

        private TextBox mw_textBox6;

        private Label mw_label6;

        private TextBox mw_textBox5;

        private Label mw_label5;

        private TextBox mw_textBox4;

        private Label mw_label4;

        private TextBox mw_textBox3;

        private Label mw_label3;

        private TextBox mw_textBox2;

        private Label mw_label2;

        private TextBox mw_textBox1;

        private Label mw_label1;

        private TextBox gw_textBox10;

        private TextBox mw_textBox10;

        private Label mw_label10;

        private TextBox gw_textBox9;

        private TextBox mw_textBox9;

        private Label mw_label9;

        private TextBox gw_textBox8;

        private TextBox mw_textBox8;

        private Label mw_label8;

        private GradientFilledButton gradientFilledButton_drucken;

        private RadioButton radioButton_ger_wiederholung;

        private RadioButton radioButton_ger_aenderung;

        private Panel panel_pruefung;

        private RadioButton radioButton_ger_instandsetzung;

        private RadioButton radioButton_ger_eingang;

        private Label label_pruefungs_art;

        private Label label_datum;

        private Label label_pruef_datum;

        private Label label_text_prueffirma;

        private Label label_pruefer;

        private Label label_pruefer_firma;

        private Label label_text_pruefer;

        private TextBox gw_textBox11;

        private TextBox mw_textBox11;

        private Label mw_label11;

        private TextBox gw_textBox14;

        private TextBox mw_textBox14;

        private Label mw_label14;

        private TextBox gw_textBox13;

        private TextBox mw_textBox13;

        private Label mw_label13;

        private TextBox gw_textBox12;

        private TextBox mw_textBox12;

        private Label mw_label12;

        private TextBox gw_textBox16;

        private TextBox mw_textBox16;

        private Label mw_label16;

        private TextBox gw_textBox15;

        private TextBox mw_textBox15;

        private Label mw_label15;

        /// <summary>
        /// Last text box that gained focus through textBox_GotFocus; the Eingabe button edits this
        /// box. The handler clears it when a combo box takes focus, so that handler leaves at most
        /// one of textBoxObj and comboBoxObj set.
        /// </summary>
        private TextBox textBoxObj;

        /// <summary>
        /// Combo-box counterpart of textBoxObj. When it is set and no text box is, the Eingabe
        /// button edits it with a fixed limit of 500 characters.
        /// </summary>
        private ComboBox comboBoxObj;

        /// <summary>
        /// True while a result view is built and shown. The Activated handler does nothing while it
        /// is set, so coming back to this form from a dialog does not reset the test date or
        /// rebuild the rows. Save and Back clear it, which lets the next activation start a fresh
        /// view.
        /// </summary>
        public static bool form_in_aktion;

        /// <summary>
        /// Bitmask of steps that failed. Bits inside the mask 3424649215 decide the overall verdict
        /// and whether saving sets a next test date. Single bits color each result row red or
        /// green.
        /// </summary>
        public static ulong mypr_ablauf_not_ok;

        /// <summary>
        /// Bitmask of steps that actually ran. A result row appears only when its bit is set both
        /// here and in Ergebnisse.pr_ablauf, so a planned step that did not run produces no row.
        /// </summary>
        public static ulong mypr_ablauf_test;

        /// <summary>
        /// Step selection that the Activated handler copies into Ergebnisse.pr_ablauf when saving
        /// is allowed. With no_save set, the stored pr_ablauf stays as it was, and the display uses
        /// that value.
        /// </summary>
        public static ulong mypr_ablauf;

        /// <summary>
        /// When set, saving first asks the user to pick the device under test through
        /// PrueflingsAuswahl. Any result other than OK from that step aborts the save.
        /// </summary>
        public static bool mysel_identnr;

        /// <summary>
        /// View-only mode. The Activated handler leaves Ergebnisse unchanged, the Prüfungsart radio
        /// buttons and the remark box are disabled, and the save button is hidden. Back then closes
        /// with Abort and does not ask to save.
        /// </summary>
        public static bool no_save;

        /// <summary>
        /// Releases the designer container's components only when disposing is true and the
        /// container exists. The base class then frees the form's own resources.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && this.components != null)
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the designer layout for a 955×408 window and wires the event handlers: the five
        /// bottom buttons, the Messwerte button, GotFocus for the remark box, and the form's Load,
        /// Activated and Deactivate events. The constructor overwrites most sizes, positions and
        /// texts for the 320×240 screen, and ErgebnisAnzeige moves the lower result controls again.
        /// The 32 value and limit boxes are read-only and skip tab stops, so of the boxes in the
        /// results panel only the remark box takes keyboard input.
        /// </summary>
        private void InitializeComponent()
        {
            this.panel_main_tasten = new Panel();
            this.gradientFilledButton_back = new GradientFilledButton();
            this.panel_testende = new Panel();
            this.label_testende = new Label();
            this.gradientFilledButton_messwerte = new GradientFilledButton();
            this.panel_gut_schlecht = new Panel();
            this.transparentLabel_gut_schlecht = new TransparentLabel();
            this.panel_ergebnis = new Panel();
            this.label_text_pruefer = new Label();
            this.label_pruefer = new Label();
            this.label_pruefer_firma = new Label();
            this.label_erg_bemerkung = new Label();
            this.textBox_erg_bemerkung = new TextBox();
            this.label_datum = new Label();
            this.label_pruef_datum = new Label();
            this.panel_pruefung = new Panel();
            this.label_pruefungs_art = new Label();
            this.radioButton_ger_eingang = new RadioButton();
            this.radioButton_ger_instandsetzung = new RadioButton();
            this.radioButton_ger_wiederholung = new RadioButton();
            this.radioButton_ger_aenderung = new RadioButton();
            this.gw_label = new Label();
            this.mw_label = new Label();
            this.gw_textBox7 = new TextBox();
            this.gw_textBox6 = new TextBox();
            this.gw_textBox5 = new TextBox();
            this.gw_textBox4 = new TextBox();
            this.gw_textBox3 = new TextBox();
            this.gw_textBox2 = new TextBox();
            this.gw_textBox1 = new TextBox();
            this.mw_textBox7 = new TextBox();
            this.mw_label7 = new Label();
            this.mw_textBox6 = new TextBox();
            this.mw_label6 = new Label();
            this.mw_textBox5 = new TextBox();
            this.mw_label5 = new Label();
            this.mw_textBox4 = new TextBox();
            this.mw_label4 = new Label();
            this.mw_textBox3 = new TextBox();
            this.mw_label3 = new Label();
            this.mw_textBox2 = new TextBox();
            this.mw_label2 = new Label();
            this.mw_textBox1 = new TextBox();
            this.mw_label1 = new Label();
            this.gw_textBox10 = new TextBox();
            this.mw_textBox10 = new TextBox();
            this.mw_label10 = new Label();
            this.gw_textBox9 = new TextBox();
            this.mw_textBox9 = new TextBox();
            this.mw_label9 = new Label();
            this.gw_textBox8 = new TextBox();
            this.mw_textBox8 = new TextBox();
            this.mw_label8 = new Label();
            this.gw_textBox11 = new TextBox();
            this.mw_textBox11 = new TextBox();
            this.mw_label11 = new Label();
            this.gw_textBox14 = new TextBox();
            this.mw_textBox14 = new TextBox();
            this.mw_label14 = new Label();
            this.gw_textBox13 = new TextBox();
            this.mw_textBox13 = new TextBox();
            this.mw_label13 = new Label();
            this.gw_textBox12 = new TextBox();
            this.mw_textBox12 = new TextBox();
            this.mw_label12 = new Label();
            this.gw_textBox16 = new TextBox();
            this.mw_textBox16 = new TextBox();
            this.mw_label16 = new Label();
            this.gw_textBox15 = new TextBox();
            this.mw_textBox15 = new TextBox();
            this.mw_label15 = new Label();
            this.label_text_prueffirma = new Label();
            this.gradientFilledButton_drucken = new GradientFilledButton();
            this.gradientFilledButton_info = new GradientFilledButton();
            this.gradientFilledButton_eingabe = new GradientFilledButton();
            this.gradientFilledButton_save = new GradientFilledButton();
            this.panel_main_tasten.SuspendLayout();
            this.panel_testende.SuspendLayout();
            this.panel_gut_schlecht.SuspendLayout();
            this.panel_ergebnis.SuspendLayout();
            this.panel_pruefung.SuspendLayout();
            base.SuspendLayout();
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_drucken);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_info);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_eingabe);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_save);
            this.panel_main_tasten.Controls.Add(this.gradientFilledButton_back);
            this.panel_main_tasten.Dock = DockStyle.Bottom;
            this.panel_main_tasten.Location = new Point(0, 372);
            this.panel_main_tasten.Name = "panel_main_tasten";
            this.panel_main_tasten.Size = new Size(955, 36);
            this.gradientFilledButton_back.EndColor = Color.Green;
            this.gradientFilledButton_back.Font = new Font("Arial", 9f, FontStyle.Bold);
            this.gradientFilledButton_back.Location = new Point(0, 0);
            this.gradientFilledButton_back.Name = "gradientFilledButton_back";
            this.gradientFilledButton_back.Size = new Size(80, 36);
            this.gradientFilledButton_back.StartColor = Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_back.TabIndex = 27;
            this.gradientFilledButton_back.Text = "Zurück";
            this.gradientFilledButton_back.Click += this.button_back_Click;
            this.panel_testende.AutoScroll = true;
            this.panel_testende.BackColor = Color.LemonChiffon;
            this.panel_testende.Controls.Add(this.label_testende);
            this.panel_testende.Controls.Add(this.gradientFilledButton_messwerte);
            this.panel_testende.Controls.Add(this.panel_gut_schlecht);
            this.panel_testende.Location = new Point(3, 3);
            this.panel_testende.Name = "panel_testende";
            this.panel_testende.Size = new Size(320, 178);
            this.label_testende.Font = new Font("Arial", 14f, FontStyle.Bold | FontStyle.Underline);
            this.label_testende.Location = new Point(49, 13);
            this.label_testende.Name = "label_testende";
            this.label_testende.Size = new Size(225, 25);
            this.label_testende.Text = "Testende";
            this.label_testende.TextAlign = ContentAlignment.TopCenter;
            this.gradientFilledButton_messwerte.EndColor = Color.Green;
            this.gradientFilledButton_messwerte.Font = new Font("Arial", 9f, FontStyle.Bold);
            this.gradientFilledButton_messwerte.Location = new Point(95, 132);
            this.gradientFilledButton_messwerte.Name = "gradientFilledButton_messwerte";
            this.gradientFilledButton_messwerte.Size = new Size(130, 36);
            this.gradientFilledButton_messwerte.StartColor = Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_messwerte.TabIndex = 39;
            this.gradientFilledButton_messwerte.Text = "Messwerte";
            this.gradientFilledButton_messwerte.Click += this.gradientFilledButton_messwerte_Click;
            this.panel_gut_schlecht.BackColor = Color.Lime;
            this.panel_gut_schlecht.Controls.Add(this.transparentLabel_gut_schlecht);
            this.panel_gut_schlecht.Location = new Point(47, 50);
            this.panel_gut_schlecht.Name = "panel_gut_schlecht";
            this.panel_gut_schlecht.Size = new Size(226, 70);
            this.transparentLabel_gut_schlecht.Font = new Font("Arial", 14f, FontStyle.Bold);
            this.transparentLabel_gut_schlecht.Location = new Point(17, 17);
            this.transparentLabel_gut_schlecht.Name = "transparentLabel_gut_schlecht";
            this.transparentLabel_gut_schlecht.Size = new Size(198, 34);
            this.transparentLabel_gut_schlecht.TabIndex = 0;
            this.transparentLabel_gut_schlecht.Text = "Prüfling in Ordnung";
            this.transparentLabel_gut_schlecht.TextAlign = ContentAlignment.TopCenter;
            this.panel_ergebnis.AutoScroll = true;
            this.panel_ergebnis.BackColor = Color.LemonChiffon;
            this.panel_ergebnis.Controls.Add(this.gw_textBox16);
            this.panel_ergebnis.Controls.Add(this.mw_textBox16);
            this.panel_ergebnis.Controls.Add(this.mw_label16);
            this.panel_ergebnis.Controls.Add(this.gw_textBox15);
            this.panel_ergebnis.Controls.Add(this.mw_textBox15);
            this.panel_ergebnis.Controls.Add(this.mw_label15);
            this.panel_ergebnis.Controls.Add(this.gw_textBox14);
            this.panel_ergebnis.Controls.Add(this.mw_textBox14);
            this.panel_ergebnis.Controls.Add(this.mw_label14);
            this.panel_ergebnis.Controls.Add(this.label_text_pruefer);
            this.panel_ergebnis.Controls.Add(this.gw_textBox13);
            this.panel_ergebnis.Controls.Add(this.mw_textBox13);
            this.panel_ergebnis.Controls.Add(this.mw_label13);
            this.panel_ergebnis.Controls.Add(this.gw_textBox12);
            this.panel_ergebnis.Controls.Add(this.mw_textBox12);
            this.panel_ergebnis.Controls.Add(this.mw_label12);
            this.panel_ergebnis.Controls.Add(this.gw_textBox11);
            this.panel_ergebnis.Controls.Add(this.mw_textBox11);
            this.panel_ergebnis.Controls.Add(this.mw_label11);
            this.panel_ergebnis.Controls.Add(this.label_text_prueffirma);
            this.panel_ergebnis.Controls.Add(this.label_pruefer);
            this.panel_ergebnis.Controls.Add(this.label_pruefer_firma);
            this.panel_ergebnis.Controls.Add(this.label_datum);
            this.panel_ergebnis.Controls.Add(this.label_pruef_datum);
            this.panel_ergebnis.Controls.Add(this.panel_pruefung);
            this.panel_ergebnis.Controls.Add(this.gw_textBox10);
            this.panel_ergebnis.Controls.Add(this.mw_textBox10);
            this.panel_ergebnis.Controls.Add(this.mw_label10);
            this.panel_ergebnis.Controls.Add(this.gw_textBox9);
            this.panel_ergebnis.Controls.Add(this.mw_textBox9);
            this.panel_ergebnis.Controls.Add(this.mw_label9);
            this.panel_ergebnis.Controls.Add(this.gw_textBox8);
            this.panel_ergebnis.Controls.Add(this.mw_textBox8);
            this.panel_ergebnis.Controls.Add(this.mw_label8);
            this.panel_ergebnis.Controls.Add(this.label_erg_bemerkung);
            this.panel_ergebnis.Controls.Add(this.textBox_erg_bemerkung);
            this.panel_ergebnis.Controls.Add(this.gw_label);
            this.panel_ergebnis.Controls.Add(this.mw_label);
            this.panel_ergebnis.Controls.Add(this.gw_textBox7);
            this.panel_ergebnis.Controls.Add(this.gw_textBox6);
            this.panel_ergebnis.Controls.Add(this.gw_textBox5);
            this.panel_ergebnis.Controls.Add(this.gw_textBox4);
            this.panel_ergebnis.Controls.Add(this.gw_textBox3);
            this.panel_ergebnis.Controls.Add(this.gw_textBox2);
            this.panel_ergebnis.Controls.Add(this.gw_textBox1);
            this.panel_ergebnis.Controls.Add(this.mw_textBox7);
            this.panel_ergebnis.Controls.Add(this.mw_label7);
            this.panel_ergebnis.Controls.Add(this.mw_textBox6);
            this.panel_ergebnis.Controls.Add(this.mw_label6);
            this.panel_ergebnis.Controls.Add(this.mw_textBox5);
            this.panel_ergebnis.Controls.Add(this.mw_label5);
            this.panel_ergebnis.Controls.Add(this.mw_textBox4);
            this.panel_ergebnis.Controls.Add(this.mw_label4);
            this.panel_ergebnis.Controls.Add(this.mw_textBox3);
            this.panel_ergebnis.Controls.Add(this.mw_label3);
            this.panel_ergebnis.Controls.Add(this.mw_textBox2);
            this.panel_ergebnis.Controls.Add(this.mw_label2);
            this.panel_ergebnis.Controls.Add(this.mw_textBox1);
            this.panel_ergebnis.Controls.Add(this.mw_label1);
            this.panel_ergebnis.Location = new Point(332, 3);
            this.panel_ergebnis.Name = "panel_ergebnis";
            this.panel_ergebnis.Size = new Size(320, 192);
            this.label_text_pruefer.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.label_text_pruefer.Location = new Point(97, 487);
            this.label_text_pruefer.Name = "label_text_pruefer";
            this.label_text_pruefer.Size = new Size(200, 19);
            this.label_pruefer.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.label_pruefer.Location = new Point(1, 490);
            this.label_pruefer.Name = "label_pruefer";
            this.label_pruefer.Size = new Size(94, 19);
            this.label_pruefer.Text = "Prüfer";
            this.label_pruefer_firma.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.label_pruefer_firma.Location = new Point(1, 469);
            this.label_pruefer_firma.Name = "label_pruefer_firma";
            this.label_pruefer_firma.Size = new Size(94, 19);
            this.label_pruefer_firma.Text = "Prüffirma";
            this.label_erg_bemerkung.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.label_erg_bemerkung.Location = new Point(1, 411);
            this.label_erg_bemerkung.Name = "label_erg_bemerkung";
            this.label_erg_bemerkung.Size = new Size(94, 19);
            this.label_erg_bemerkung.Text = "Bemerkung";
            this.textBox_erg_bemerkung.AcceptsReturn = true;
            this.textBox_erg_bemerkung.AcceptsTab = true;
            this.textBox_erg_bemerkung.BorderStyle = BorderStyle.FixedSingle;
            this.textBox_erg_bemerkung.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.textBox_erg_bemerkung.Location = new Point(98, 411);
            this.textBox_erg_bemerkung.MaxLength = 500;
            this.textBox_erg_bemerkung.Multiline = true;
            this.textBox_erg_bemerkung.Name = "textBox_erg_bemerkung";
            this.textBox_erg_bemerkung.Size = new Size(200, 50);
            this.textBox_erg_bemerkung.TabIndex = 78;
            this.textBox_erg_bemerkung.GotFocus += this.textBox_GotFocus;
            this.label_datum.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.label_datum.Location = new Point(73, 4);
            this.label_datum.Name = "label_datum";
            this.label_datum.Size = new Size(70, 15);
            this.label_pruef_datum.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.label_pruef_datum.Location = new Point(3, 4);
            this.label_pruef_datum.Name = "label_pruef_datum";
            this.label_pruef_datum.Size = new Size(65, 15);
            this.label_pruef_datum.Text = "Prüfdatum:";
            this.panel_pruefung.BackColor = Color.LemonChiffon;
            this.panel_pruefung.Controls.Add(this.label_pruefungs_art);
            this.panel_pruefung.Controls.Add(this.radioButton_ger_eingang);
            this.panel_pruefung.Controls.Add(this.radioButton_ger_instandsetzung);
            this.panel_pruefung.Controls.Add(this.radioButton_ger_wiederholung);
            this.panel_pruefung.Controls.Add(this.radioButton_ger_aenderung);
            this.panel_pruefung.Location = new Point(-2, 345);
            this.panel_pruefung.Name = "panel_pruefung";
            this.panel_pruefung.Size = new Size(302, 60);
            this.label_pruefungs_art.Font = new Font("Arial", 8f, FontStyle.Bold | FontStyle.Underline);
            this.label_pruefungs_art.Location = new Point(3, 2);
            this.label_pruefungs_art.Name = "label_pruefungs_art";
            this.label_pruefungs_art.Size = new Size(94, 20);
            this.label_pruefungs_art.Text = "Prüfungsart";
            this.radioButton_ger_eingang.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.radioButton_ger_eingang.Location = new Point(152, 41);
            this.radioButton_ger_eingang.Name = "radioButton_ger_eingang";
            this.radioButton_ger_eingang.Size = new Size(147, 15);
            this.radioButton_ger_eingang.TabIndex = 115;
            this.radioButton_ger_eingang.TabStop = false;
            this.radioButton_ger_eingang.Text = "Eingangsprüfung";
            this.radioButton_ger_instandsetzung.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.radioButton_ger_instandsetzung.Location = new Point(1, 41);
            this.radioButton_ger_instandsetzung.Name = "radioButton_ger_instandsetzung";
            this.radioButton_ger_instandsetzung.Size = new Size(148, 15);
            this.radioButton_ger_instandsetzung.TabIndex = 114;
            this.radioButton_ger_instandsetzung.TabStop = false;
            this.radioButton_ger_instandsetzung.Text = "Instandsetzungsprüfung";
            this.radioButton_ger_wiederholung.Checked = true;
            this.radioButton_ger_wiederholung.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.radioButton_ger_wiederholung.Location = new Point(1, 22);
            this.radioButton_ger_wiederholung.Name = "radioButton_ger_wiederholung";
            this.radioButton_ger_wiederholung.Size = new Size(148, 15);
            this.radioButton_ger_wiederholung.TabIndex = 112;
            this.radioButton_ger_wiederholung.Text = "Wiederholungsprüfung";
            this.radioButton_ger_aenderung.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.radioButton_ger_aenderung.Location = new Point(152, 22);
            this.radioButton_ger_aenderung.Name = "radioButton_ger_aenderung";
            this.radioButton_ger_aenderung.Size = new Size(147, 15);
            this.radioButton_ger_aenderung.TabIndex = 113;
            this.radioButton_ger_aenderung.TabStop = false;
            this.radioButton_ger_aenderung.Text = "Änderungsprüfung";
            this.gw_label.Font = new Font("Arial", 8f, FontStyle.Bold | FontStyle.Underline);
            this.gw_label.Location = new Point(231, 4);
            this.gw_label.Name = "gw_label";
            this.gw_label.Size = new Size(68, 18);
            this.gw_label.Text = "Grenzwerte";
            this.gw_label.TextAlign = ContentAlignment.TopCenter;
            this.mw_label.Font = new Font("Arial", 8f, FontStyle.Bold | FontStyle.Underline);
            this.mw_label.Location = new Point(145, 4);
            this.mw_label.Name = "mw_label";
            this.mw_label.Size = new Size(80, 18);
            this.mw_label.Text = "Messwerte";
            this.mw_label.TextAlign = ContentAlignment.TopCenter;
            this.gw_textBox7.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox7.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox7.Location = new Point(229, 143);
            this.gw_textBox7.MaxLength = 15;
            this.gw_textBox7.Name = "gw_textBox7";
            this.gw_textBox7.ReadOnly = true;
            this.gw_textBox7.Size = new Size(70, 19);
            this.gw_textBox7.TabIndex = 69;
            this.gw_textBox7.TabStop = false;
            this.gw_textBox6.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox6.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox6.Location = new Point(229, 123);
            this.gw_textBox6.MaxLength = 15;
            this.gw_textBox6.Name = "gw_textBox6";
            this.gw_textBox6.ReadOnly = true;
            this.gw_textBox6.Size = new Size(70, 19);
            this.gw_textBox6.TabIndex = 68;
            this.gw_textBox6.TabStop = false;
            this.gw_textBox5.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox5.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox5.Location = new Point(229, 103);
            this.gw_textBox5.MaxLength = 15;
            this.gw_textBox5.Name = "gw_textBox5";
            this.gw_textBox5.ReadOnly = true;
            this.gw_textBox5.Size = new Size(70, 19);
            this.gw_textBox5.TabIndex = 67;
            this.gw_textBox5.TabStop = false;
            this.gw_textBox4.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox4.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox4.Location = new Point(229, 83);
            this.gw_textBox4.MaxLength = 15;
            this.gw_textBox4.Name = "gw_textBox4";
            this.gw_textBox4.ReadOnly = true;
            this.gw_textBox4.Size = new Size(70, 19);
            this.gw_textBox4.TabIndex = 66;
            this.gw_textBox4.TabStop = false;
            this.gw_textBox3.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox3.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox3.Location = new Point(229, 63);
            this.gw_textBox3.MaxLength = 15;
            this.gw_textBox3.Name = "gw_textBox3";
            this.gw_textBox3.ReadOnly = true;
            this.gw_textBox3.Size = new Size(70, 19);
            this.gw_textBox3.TabIndex = 65;
            this.gw_textBox3.TabStop = false;
            this.gw_textBox2.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox2.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox2.Location = new Point(229, 43);
            this.gw_textBox2.MaxLength = 15;
            this.gw_textBox2.Name = "gw_textBox2";
            this.gw_textBox2.ReadOnly = true;
            this.gw_textBox2.Size = new Size(70, 19);
            this.gw_textBox2.TabIndex = 64;
            this.gw_textBox2.TabStop = false;
            this.gw_textBox1.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox1.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox1.Location = new Point(229, 23);
            this.gw_textBox1.MaxLength = 15;
            this.gw_textBox1.Name = "gw_textBox1";
            this.gw_textBox1.ReadOnly = true;
            this.gw_textBox1.Size = new Size(70, 19);
            this.gw_textBox1.TabIndex = 63;
            this.gw_textBox1.TabStop = false;
            this.mw_textBox7.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox7.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox7.Location = new Point(145, 143);
            this.mw_textBox7.MaxLength = 15;
            this.mw_textBox7.Name = "mw_textBox7";
            this.mw_textBox7.ReadOnly = true;
            this.mw_textBox7.Size = new Size(80, 19);
            this.mw_textBox7.TabIndex = 60;
            this.mw_textBox7.TabStop = false;
            this.mw_label7.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label7.Location = new Point(3, 143);
            this.mw_label7.Name = "mw_label7";
            this.mw_label7.Size = new Size(140, 18);
            this.mw_label7.Text = "MW7";
            this.mw_textBox6.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox6.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox6.Location = new Point(145, 123);
            this.mw_textBox6.MaxLength = 15;
            this.mw_textBox6.Name = "mw_textBox6";
            this.mw_textBox6.ReadOnly = true;
            this.mw_textBox6.Size = new Size(80, 19);
            this.mw_textBox6.TabIndex = 59;
            this.mw_textBox6.TabStop = false;
            this.mw_label6.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label6.Location = new Point(3, 123);
            this.mw_label6.Name = "mw_label6";
            this.mw_label6.Size = new Size(140, 18);
            this.mw_label6.Text = "MW6";
            this.mw_textBox5.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox5.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox5.Location = new Point(145, 103);
            this.mw_textBox5.MaxLength = 15;
            this.mw_textBox5.Name = "mw_textBox5";
            this.mw_textBox5.ReadOnly = true;
            this.mw_textBox5.Size = new Size(80, 19);
            this.mw_textBox5.TabIndex = 50;
            this.mw_textBox5.TabStop = false;
            this.mw_label5.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label5.Location = new Point(3, 103);
            this.mw_label5.Name = "mw_label5";
            this.mw_label5.Size = new Size(140, 18);
            this.mw_label5.Text = "MW5";
            this.mw_textBox4.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox4.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox4.Location = new Point(145, 83);
            this.mw_textBox4.MaxLength = 15;
            this.mw_textBox4.Name = "mw_textBox4";
            this.mw_textBox4.ReadOnly = true;
            this.mw_textBox4.Size = new Size(80, 19);
            this.mw_textBox4.TabIndex = 49;
            this.mw_textBox4.TabStop = false;
            this.mw_label4.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label4.Location = new Point(3, 83);
            this.mw_label4.Name = "mw_label4";
            this.mw_label4.Size = new Size(140, 18);
            this.mw_label4.Text = "MW4";
            this.mw_textBox3.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox3.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox3.Location = new Point(145, 63);
            this.mw_textBox3.MaxLength = 15;
            this.mw_textBox3.Name = "mw_textBox3";
            this.mw_textBox3.ReadOnly = true;
            this.mw_textBox3.Size = new Size(80, 19);
            this.mw_textBox3.TabIndex = 48;
            this.mw_textBox3.TabStop = false;
            this.mw_label3.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label3.Location = new Point(3, 63);
            this.mw_label3.Name = "mw_label3";
            this.mw_label3.Size = new Size(140, 18);
            this.mw_label3.Text = "MW3";
            this.mw_textBox2.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox2.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox2.Location = new Point(145, 43);
            this.mw_textBox2.MaxLength = 15;
            this.mw_textBox2.Name = "mw_textBox2";
            this.mw_textBox2.ReadOnly = true;
            this.mw_textBox2.Size = new Size(80, 19);
            this.mw_textBox2.TabIndex = 47;
            this.mw_textBox2.TabStop = false;
            this.mw_label2.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label2.Location = new Point(3, 43);
            this.mw_label2.Name = "mw_label2";
            this.mw_label2.Size = new Size(140, 18);
            this.mw_label2.Text = "MW2";
            this.mw_textBox1.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox1.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox1.Location = new Point(145, 23);
            this.mw_textBox1.MaxLength = 15;
            this.mw_textBox1.Name = "mw_textBox1";
            this.mw_textBox1.ReadOnly = true;
            this.mw_textBox1.Size = new Size(80, 19);
            this.mw_textBox1.TabIndex = 45;
            this.mw_textBox1.TabStop = false;
            this.mw_label1.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label1.Location = new Point(3, 23);
            this.mw_label1.Name = "mw_label1";
            this.mw_label1.Size = new Size(140, 18);
            this.mw_label1.Text = "MW1";
            this.gw_textBox10.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox10.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox10.Location = new Point(229, 203);
            this.gw_textBox10.MaxLength = 15;
            this.gw_textBox10.Name = "gw_textBox10";
            this.gw_textBox10.ReadOnly = true;
            this.gw_textBox10.Size = new Size(70, 19);
            this.gw_textBox10.TabIndex = 98;
            this.gw_textBox10.TabStop = false;
            this.mw_textBox10.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox10.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox10.Location = new Point(145, 203);
            this.mw_textBox10.MaxLength = 15;
            this.mw_textBox10.Name = "mw_textBox10";
            this.mw_textBox10.ReadOnly = true;
            this.mw_textBox10.Size = new Size(80, 19);
            this.mw_textBox10.TabIndex = 97;
            this.mw_textBox10.TabStop = false;
            this.mw_label10.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label10.Location = new Point(3, 203);
            this.mw_label10.Name = "mw_label10";
            this.mw_label10.Size = new Size(140, 18);
            this.mw_label10.Text = "MW10";
            this.gw_textBox9.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox9.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox9.Location = new Point(229, 183);
            this.gw_textBox9.MaxLength = 15;
            this.gw_textBox9.Name = "gw_textBox9";
            this.gw_textBox9.ReadOnly = true;
            this.gw_textBox9.Size = new Size(70, 19);
            this.gw_textBox9.TabIndex = 94;
            this.gw_textBox9.TabStop = false;
            this.mw_textBox9.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox9.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox9.Location = new Point(145, 183);
            this.mw_textBox9.MaxLength = 15;
            this.mw_textBox9.Name = "mw_textBox9";
            this.mw_textBox9.ReadOnly = true;
            this.mw_textBox9.Size = new Size(80, 19);
            this.mw_textBox9.TabIndex = 93;
            this.mw_textBox9.TabStop = false;
            this.mw_label9.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label9.Location = new Point(3, 183);
            this.mw_label9.Name = "mw_label9";
            this.mw_label9.Size = new Size(140, 18);
            this.mw_label9.Text = "MW9";
            this.gw_textBox8.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox8.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox8.Location = new Point(229, 163);
            this.gw_textBox8.MaxLength = 15;
            this.gw_textBox8.Name = "gw_textBox8";
            this.gw_textBox8.ReadOnly = true;
            this.gw_textBox8.Size = new Size(70, 19);
            this.gw_textBox8.TabIndex = 90;
            this.gw_textBox8.TabStop = false;
            this.mw_textBox8.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox8.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox8.Location = new Point(145, 163);
            this.mw_textBox8.MaxLength = 15;
            this.mw_textBox8.Name = "mw_textBox8";
            this.mw_textBox8.ReadOnly = true;
            this.mw_textBox8.Size = new Size(80, 19);
            this.mw_textBox8.TabIndex = 89;
            this.mw_textBox8.TabStop = false;
            this.mw_label8.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label8.Location = new Point(3, 163);
            this.mw_label8.Name = "mw_label8";
            this.mw_label8.Size = new Size(140, 18);
            this.mw_label8.Text = "MW8";
            this.gw_textBox11.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox11.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox11.Location = new Point(229, 223);
            this.gw_textBox11.MaxLength = 15;
            this.gw_textBox11.Name = "gw_textBox11";
            this.gw_textBox11.ReadOnly = true;
            this.gw_textBox11.Size = new Size(70, 19);
            this.gw_textBox11.TabIndex = 114;
            this.gw_textBox11.TabStop = false;
            this.mw_textBox11.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox11.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox11.Location = new Point(145, 223);
            this.mw_textBox11.MaxLength = 15;
            this.mw_textBox11.Name = "mw_textBox11";
            this.mw_textBox11.ReadOnly = true;
            this.mw_textBox11.Size = new Size(80, 19);
            this.mw_textBox11.TabIndex = 113;
            this.mw_textBox11.TabStop = false;
            this.mw_label11.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label11.Location = new Point(3, 223);
            this.mw_label11.Name = "mw_label11";
            this.mw_label11.Size = new Size(140, 18);
            this.mw_label11.Text = "MW11";
            this.label_text_prueffirma.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.label_text_prueffirma.Location = new Point(97, 468);
            this.label_text_prueffirma.Name = "label_text_prueffirma";
            this.label_text_prueffirma.Size = new Size(200, 19);
            this.gw_textBox14.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox14.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox14.Location = new Point(229, 283);
            this.gw_textBox14.MaxLength = 15;
            this.gw_textBox14.Name = "gw_textBox14";
            this.gw_textBox14.ReadOnly = true;
            this.gw_textBox14.Size = new Size(70, 19);
            this.gw_textBox14.TabIndex = 146;
            this.gw_textBox14.TabStop = false;
            this.mw_textBox14.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox14.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox14.Location = new Point(145, 283);
            this.mw_textBox14.MaxLength = 15;
            this.mw_textBox14.Name = "mw_textBox14";
            this.mw_textBox14.ReadOnly = true;
            this.mw_textBox14.Size = new Size(80, 19);
            this.mw_textBox14.TabIndex = 145;
            this.mw_textBox14.TabStop = false;
            this.mw_label14.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label14.Location = new Point(3, 283);
            this.mw_label14.Name = "mw_label14";
            this.mw_label14.Size = new Size(140, 18);
            this.mw_label14.Text = "MW14";
            this.gw_textBox13.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox13.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox13.Location = new Point(229, 263);
            this.gw_textBox13.MaxLength = 15;
            this.gw_textBox13.Name = "gw_textBox13";
            this.gw_textBox13.ReadOnly = true;
            this.gw_textBox13.Size = new Size(70, 19);
            this.gw_textBox13.TabIndex = 142;
            this.gw_textBox13.TabStop = false;
            this.mw_textBox13.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox13.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox13.Location = new Point(145, 263);
            this.mw_textBox13.MaxLength = 15;
            this.mw_textBox13.Name = "mw_textBox13";
            this.mw_textBox13.ReadOnly = true;
            this.mw_textBox13.Size = new Size(80, 19);
            this.mw_textBox13.TabIndex = 141;
            this.mw_textBox13.TabStop = false;
            this.mw_label13.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label13.Location = new Point(3, 263);
            this.mw_label13.Name = "mw_label13";
            this.mw_label13.Size = new Size(140, 18);
            this.mw_label13.Text = "MW13";
            this.gw_textBox12.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox12.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox12.Location = new Point(229, 243);
            this.gw_textBox12.MaxLength = 15;
            this.gw_textBox12.Name = "gw_textBox12";
            this.gw_textBox12.ReadOnly = true;
            this.gw_textBox12.Size = new Size(70, 19);
            this.gw_textBox12.TabIndex = 138;
            this.gw_textBox12.TabStop = false;
            this.mw_textBox12.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox12.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox12.Location = new Point(145, 243);
            this.mw_textBox12.MaxLength = 15;
            this.mw_textBox12.Name = "mw_textBox12";
            this.mw_textBox12.ReadOnly = true;
            this.mw_textBox12.Size = new Size(80, 19);
            this.mw_textBox12.TabIndex = 137;
            this.mw_textBox12.TabStop = false;
            this.mw_label12.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label12.Location = new Point(3, 243);
            this.mw_label12.Name = "mw_label12";
            this.mw_label12.Size = new Size(140, 18);
            this.mw_label12.Text = "MW12";
            this.gw_textBox16.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox16.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox16.Location = new Point(229, 323);
            this.gw_textBox16.MaxLength = 15;
            this.gw_textBox16.Name = "gw_textBox16";
            this.gw_textBox16.ReadOnly = true;
            this.gw_textBox16.Size = new Size(70, 19);
            this.gw_textBox16.TabIndex = 176;
            this.gw_textBox16.TabStop = false;
            this.mw_textBox16.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox16.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox16.Location = new Point(145, 323);
            this.mw_textBox16.MaxLength = 15;
            this.mw_textBox16.Name = "mw_textBox16";
            this.mw_textBox16.ReadOnly = true;
            this.mw_textBox16.Size = new Size(80, 19);
            this.mw_textBox16.TabIndex = 175;
            this.mw_textBox16.TabStop = false;
            this.mw_label16.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label16.Location = new Point(3, 323);
            this.mw_label16.Name = "mw_label16";
            this.mw_label16.Size = new Size(140, 18);
            this.mw_label16.Text = "MW16";
            this.gw_textBox15.BorderStyle = BorderStyle.FixedSingle;
            this.gw_textBox15.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.gw_textBox15.Location = new Point(229, 303);
            this.gw_textBox15.MaxLength = 15;
            this.gw_textBox15.Name = "gw_textBox15";
            this.gw_textBox15.ReadOnly = true;
            this.gw_textBox15.Size = new Size(70, 19);
            this.gw_textBox15.TabIndex = 174;
            this.gw_textBox15.TabStop = false;
            this.mw_textBox15.BorderStyle = BorderStyle.FixedSingle;
            this.mw_textBox15.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_textBox15.Location = new Point(145, 303);
            this.mw_textBox15.MaxLength = 15;
            this.mw_textBox15.Name = "mw_textBox15";
            this.mw_textBox15.ReadOnly = true;
            this.mw_textBox15.Size = new Size(80, 19);
            this.mw_textBox15.TabIndex = 173;
            this.mw_textBox15.TabStop = false;
            this.mw_label15.Font = new Font("Arial", 8f, FontStyle.Bold);
            this.mw_label15.Location = new Point(3, 303);
            this.mw_label15.Name = "mw_label15";
            this.mw_label15.Size = new Size(140, 18);
            this.mw_label15.Text = "MW15";
            this.gradientFilledButton_drucken.EndColor = Color.Green;
            this.gradientFilledButton_drucken.Font = new Font("Arial", 9f, FontStyle.Bold);
            this.gradientFilledButton_drucken.Location = new Point(332, 0);
            this.gradientFilledButton_drucken.Name = "gradientFilledButton_drucken";
            this.gradientFilledButton_drucken.Size = new Size(80, 36);
            this.gradientFilledButton_drucken.StartColor = Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_drucken.TabIndex = 47;
            this.gradientFilledButton_drucken.Text = "Drucken";
            this.gradientFilledButton_drucken.Click += this.button_drucken_Click;
            this.gradientFilledButton_info.EndColor = Color.Blue;
            this.gradientFilledButton_info.Font = new Font("Arial", 9f, FontStyle.Bold);
            this.gradientFilledButton_info.Location = new Point(240, 0);
            this.gradientFilledButton_info.Name = "gradientFilledButton_info";
            this.gradientFilledButton_info.Size = new Size(80, 36);
            this.gradientFilledButton_info.StartColor = Color.FromArgb(192, 192, 255);
            this.gradientFilledButton_info.TabIndex = 46;
            this.gradientFilledButton_info.Text = "Info";
            this.gradientFilledButton_info.Click += this.button_info_Click;
            this.gradientFilledButton_eingabe.EndColor = Color.Green;
            this.gradientFilledButton_eingabe.Font = new Font("Arial", 9f, FontStyle.Bold);
            this.gradientFilledButton_eingabe.Location = new Point(160, 0);
            this.gradientFilledButton_eingabe.Name = "gradientFilledButton_eingabe";
            this.gradientFilledButton_eingabe.Size = new Size(80, 36);
            this.gradientFilledButton_eingabe.StartColor = Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_eingabe.TabIndex = 29;
            this.gradientFilledButton_eingabe.Text = "Eingabe";
            this.gradientFilledButton_eingabe.Click += this.button_eingabe_Click;
            this.gradientFilledButton_save.EndColor = Color.Green;
            this.gradientFilledButton_save.Font = new Font("Arial", 9f, FontStyle.Bold);
            this.gradientFilledButton_save.Location = new Point(80, 0);
            this.gradientFilledButton_save.Name = "gradientFilledButton_save";
            this.gradientFilledButton_save.Size = new Size(80, 36);
            this.gradientFilledButton_save.StartColor = Color.FromArgb(192, 255, 192);
            this.gradientFilledButton_save.TabIndex = 28;
            this.gradientFilledButton_save.Text = "Speichern";
            this.gradientFilledButton_save.Click += this.button_save_Click;
            base.AutoScaleDimensions = new SizeF(96f, 96f);
            base.AutoScaleMode = AutoScaleMode.Dpi;
            base.ClientSize = new Size(955, 408);
            base.ControlBox = false;
            base.Controls.Add(this.panel_ergebnis);
            base.Controls.Add(this.panel_testende);
            base.Controls.Add(this.panel_main_tasten);
            base.Name = "MessWertAnzeige";
            this.Text = "Messwertanzeige";
            base.Deactivate += this.MessWertAnzeige_Deactivate;
            base.Load += this.MessWertAnzeige_Load;
            base.Activated += this.MessWertAnzeige_Activated;
            this.panel_main_tasten.ResumeLayout(false);
            this.panel_testende.ResumeLayout(false);
            this.panel_gut_schlecht.ResumeLayout(false);
            this.panel_ergebnis.ResumeLayout(false);
            this.panel_pruefung.ResumeLayout(false);
            base.ResumeLayout(false);
        }

		/// <summary>
		/// The designer setup runs first, because every later line resizes or relabels controls it
		/// creates. The form is then shrunk to 320×240 and the button bar placed at Y 179 with
		/// 80-pixel buttons. Visible strings are read from Program.Texte, so the text follows the
		/// loaded language resources.
		/// </summary>
		public MessWertAnzeige()
		{
			this.InitializeComponent();
			MainForm.AktiviertJeAnzeige(this, MessWertAnzeige_Activated);
			base.Width = 320;
			base.Height = 240;
			this.Text = Program.Texte.GetString("mwanz_frm_str");
			this.panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);
			this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			this.gradientFilledButton_back.StartColor = Konstanten.BackButtonStartColor;
			this.gradientFilledButton_back.EndColor = Konstanten.BackButtonEndColor;
			this.gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");
			this.gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
			this.gradientFilledButton_info.StartColor = Konstanten.InfoButtonStartColor;
			this.gradientFilledButton_info.EndColor = Konstanten.InfoButtonEndColor;
			this.gradientFilledButton_info.Text = Program.Texte.GetString("button_info_str");
			this.gradientFilledButton_save.Bounds = new Rectangle(80, 0, 80, 36);
			this.gradientFilledButton_save.StartColor = Konstanten.SaveButtonStartColor;
			this.gradientFilledButton_save.EndColor = Konstanten.SaveButtonEndColor;
			this.gradientFilledButton_save.Text = Program.Texte.GetString("button_save_str");
			this.gradientFilledButton_eingabe.Bounds = new Rectangle(160, 0, 80, 36);
			this.gradientFilledButton_eingabe.StartColor = Konstanten.EingabeButtonStartColor;
			this.gradientFilledButton_eingabe.EndColor = Konstanten.EingabeButtonEndColor;
			this.gradientFilledButton_eingabe.Text = Program.Texte.GetString("button_eingabe_str");
			this.gradientFilledButton_drucken.Bounds = new Rectangle(160, 0, 80, 36);
			this.gradientFilledButton_drucken.StartColor = Konstanten.EingabeButtonStartColor;
			this.gradientFilledButton_drucken.EndColor = Konstanten.EingabeButtonEndColor;
			this.gradientFilledButton_drucken.Text = Program.Texte.GetString("button_drucken_str");
			this.gradientFilledButton_messwerte.Bounds = new Rectangle(100, 132, 120, 36);
			this.gradientFilledButton_messwerte.StartColor = Konstanten.MesswerteButtonStartColor;
			this.gradientFilledButton_messwerte.EndColor = Konstanten.MesswerteButtonEndColor;
			this.gradientFilledButton_messwerte.Text = Program.Texte.GetString("button_messwert_anzeige_str");
			this.label_testende.Text = Program.Texte.GetString("auto_frm_label_testende");
			this.mw_label.Text = Program.Texte.GetString("mwanz_frm_mw_label");
			this.gw_label.Text = Program.Texte.GetString("mwanz_frm_gw_label");
			this.label_erg_bemerkung.Text = Program.Texte.GetString("mwanz_frm_label_bemerkung");
			this.label_pruefungs_art.Text = Program.Texte.GetString("mwanz_frm_label_pruefung_art");
			this.radioButton_ger_wiederholung.Text = Program.Texte.GetString("mwanz_frm_label_wiederholung");
			this.radioButton_ger_aenderung.Text = Program.Texte.GetString("mwanz_frm_label_aenderung");
			this.radioButton_ger_instandsetzung.Text = Program.Texte.GetString("mwanz_frm_label_instandsetzung");
			this.radioButton_ger_eingang.Text = Program.Texte.GetString("mwanz_frm_label_eingang");
			// The three field captions get a colon appended to the localized text, so a resource
			// value "Prüfdatum" is shown as "Prüfdatum:".
			this.label_pruef_datum.Text = Program.Texte.GetString("setup_frm_label_ger_datum") + ":";
			this.label_pruefer_firma.Text = Program.Texte.GetString("setup_frm_label_pruefer_firma") + ":";
			this.label_pruefer.Text = Program.Texte.GetString("setup_frm_label_pruefer_pruefer") + ":";
			// Both panels cover the same area above the button bar and start hidden. The Activated
			// handler shows the verdict panel, and the Messwerte button swaps in the results
			// panel.
			this.panel_ergebnis.Bounds = new Rectangle(0, 0, 320, 180);
			this.panel_ergebnis.Visible = false;
			this.panel_testende.Bounds = new Rectangle(0, 0, 320, 180);
			this.panel_testende.Visible = false;
		}

		/// <summary>
		/// Paints the white-to-dark-gray vertical gradient into an off-screen bitmap the size of
		/// the form, copies it to the screen with one DrawImage call, and then releases the
		/// Graphics and the bitmap. The base background paint is not called, so the gradient is the
		/// whole background.
		/// </summary>
		protected override void OnPaintBackground(PaintEventArgs e)
		{
			Bitmap bitmap = new Bitmap(base.Width, base.Height);
			Graphics graphics = Graphics.FromImage(bitmap);
			GradientFill.Fill(graphics, base.ClientRectangle, Color.White, Color.DarkGray, GradientFill.FillDirection.TopToBottom);
			e.Graphics.DrawImage(bitmap, 0, 0);
			graphics.Dispose();
			bitmap.Dispose();
		}

		~MessWertAnzeige()
		{
			base.Dispose();
		}

		/// <summary>
		/// Clears the wait cursor through MainForm once the form has loaded.
		/// </summary>
		private void MessWertAnzeige_Load(object sender, EventArgs e)
		{
			MainForm.WaitCursorClr();
		}

		/// <summary>
		/// Prepares a new result view once per run. Later activations return at once until Save or
		/// Back clears form_in_aktion.
		/// </summary>
		private void MessWertAnzeige_Activated(object sender, EventArgs e)
		{
			if (!MessWertAnzeige.form_in_aktion)
			{
				this.panel_gut_schlecht.BackColor = Color.Lime;
				this.panel_ergebnis.Visible = false;
				this.panel_testende.Visible = true;
				// Lets the verdict panel paint before the data reads and row building below, which
				// may also show message boxes.
				Application.DoEvents();
				// Marks the run as unsaved. Back uses this flag to ask whether to save, and a
				// successful database or RFID write sets it true again.
				MainForm.data_save = false;
				GerVersDat gerVersDat = MainForm.myDaten.GetGerVersDat();
				Ergebnisse ergebnisse = MainForm.myDaten.GetErgebnisse();
				GeraeteDat geraeteDat = MainForm.myDaten.GetGeraeteDat();
				// The flag is set before the rows are built, so an activation that happens while
				// ErgebnisAnzeige shows a message box returns at once.
				MessWertAnzeige.form_in_aktion = true;
				// In view-only mode the test type and the remark are locked, because nothing can
				// be saved.
				this.radioButton_ger_wiederholung.Enabled = !MessWertAnzeige.no_save;
				this.radioButton_ger_aenderung.Enabled = !MessWertAnzeige.no_save;
				this.radioButton_ger_eingang.Enabled = !MessWertAnzeige.no_save;
				this.radioButton_ger_instandsetzung.Enabled = !MessWertAnzeige.no_save;
				this.textBox_erg_bemerkung.Enabled = !MessWertAnzeige.no_save;
				// Fills the shared Ergebnisse record for a new run: the current time, the device
				// ident and sequence name, the three static bitmasks, the instrument name and
				// serial, and the tester data from IniConfig. SetErgebnisse writes the record
				// back, so ErgebnisAnzeige and the save path read these values from
				// MainForm.myDaten.
				if (!MessWertAnzeige.no_save)
				{
					ergebnisse.pr_datum = DateTime.Now;
					ergebnisse.ger_ident_nr = geraeteDat.ident_nr;
					ergebnisse.pr_ablauf_name = geraeteDat.pr_ablauf_name;
					ergebnisse.pr_ablauf = MessWertAnzeige.mypr_ablauf;
					ergebnisse.pr_ablauf_gestestet = MessWertAnzeige.mypr_ablauf_test;
					ergebnisse.pr_ablauf_ok = MessWertAnzeige.mypr_ablauf_not_ok;
					ergebnisse.messgeraet = Program.Texte.GetString("main_frm_pruefderaete_name_str");
					// The instrument serial is held as a byte array in the version record and is
					// turned into text by myDaten.
					ergebnisse.sn_messgeraet = MainForm.myDaten.ByteArrayToString(gerVersDat.s_nr);
					ergebnisse.soft_version = "Version 1.30";
					ergebnisse.pruef_firma = IniConfig.PrueferFirma;
					ergebnisse.pruefer_name = IniConfig.PrueferPruefer;
					ergebnisse.auftrags_nr = IniConfig.PrueferAuftragsNr;
					ergebnisse.ort_datum = IniConfig.PrueferPLZOrt;
					ergebnisse.landeskenner = IniST750.IniST750LandesCode;
					MainForm.myDaten.SetErgebnisse(ergebnisse);
				}
				// Builds the verdict and rows from the device data and the two static masks. The
				// form stays on the verdict panel until Messwerte is pressed.
				this.ErgebnisAnzeige(geraeteDat, MessWertAnzeige.mypr_ablauf_not_ok, MessWertAnzeige.mypr_ablauf_test);
			}
		}

		/// <summary>
		/// Pumps pending window messages when the form loses activation.
		/// </summary>
		private void MessWertAnzeige_Deactivate(object sender, EventArgs e)
		{
			Application.DoEvents();
		}

		/// <summary>
		/// Records which field the Eingabe button should edit. In the designer code, only the
		/// remark box wires this handler. Each branch clears the other field, so after a text box
		/// gains focus the button no longer edits a combo box, and the reverse.
		/// </summary>
		private void textBox_GotFocus(object sender, EventArgs e)
		{
			if (sender is TextBox)
			{
				TextBox textBox = (TextBox)sender;
				if (textBox != null)
				{
					this.textBoxObj = textBox;
				}
				this.comboBoxObj = null;
				return;
			}
			if (sender is ComboBox)
			{
				ComboBox comboBox = (ComboBox)sender;
				if (comboBox != null)
				{
					this.comboBoxObj = comboBox;
				}
				this.textBoxObj = null;
			}
		}

		/// <summary>
		/// Opens the help dialog at a fixed position for this form, waits for it to close, and then
		/// disposes it.
		/// </summary>
		private void button_info_Click(object sender, EventArgs e)
		{
			int position = 33;
			HilfeForm hilfeForm = new HilfeForm(position);
			hilfeForm.ShowDialog();
			hilfeForm.Dispose();
		}

		/// <summary>
		/// Edits the last focused field in the shared input form MainForm.egFrm, which is created
		/// on first use and reused afterwards. The current text, length limit and password
		/// character are handed over. On OK the edited text replaces the field, and focus returns
		/// to the field in either case. If no field has been recorded, an information message is
		/// shown instead.
		/// </summary>
		private void button_eingabe_Click(object sender, EventArgs e)
		{
			if (MainForm.egFrm == null)
			{
				MainForm.egFrm = new EingabeForm();
			}
			TextBox textBox = this.textBoxObj;
			ComboBox comboBox = this.comboBoxObj;
			if (textBox != null || comboBox != null)
			{
				if (textBox != null)
				{
					// Passes the box's own MaxLength, which is 500 for the remark box, together
					// with its password character.
					MainForm.egFrm.PutInputText(this.textBoxObj.Text, this.textBoxObj.MaxLength, this.textBoxObj.PasswordChar);
					MainForm.egFrm.SetInputForm('A', 0f, 0f);
				}
				else if (comboBox != null)
				{
					MainForm.egFrm.PutInputText(this.comboBoxObj.Text, 500, '\0');
					MainForm.egFrm.SetInputForm('A', 0f, 0f);
				}
				else
				{
					MainForm.egFrm.SetInputForm('A', 0f, 0f);
				}
				// The field changes only when the input form returns OK; a cancelled edit leaves
				// the text as it was.
				if (MainForm.egFrm.ShowDialog() == DialogResult.OK)
				{
					if (textBox != null)
					{
						textBox.Text = MainForm.egFrm.GetInputText;
						// Moves the caret forward by the length of the text, so the caret lands
						// after the inserted text.
						textBox.SelectionStart += textBox.Text.Length;
					}
					else if (comboBox != null)
					{
						if (comboBox.Text != MainForm.egFrm.GetInputText)
						{
							comboBox.Text = MainForm.egFrm.GetInputText;
						}
						// Clearing the local reference makes the focus step below skip the combo
						// box after a confirmed edit.
						comboBox = null;
					}
				}
				if (textBox != null)
				{
					textBox.Focus();
					return;
				}
				if (comboBox != null)
				{
					comboBox.Focus();
					return;
				}
			}
			else
			{
				// Reached when no field has taken focus yet, so there is nothing to edit.
				MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_2"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
			}
		}

		/// <summary>
		/// Saves the run. If neither panel is visible, it only sets Abort. Otherwise it may ask for
		/// the device under test, completes the device and result records, writes them to the
		/// database when the storage check returns 0, and offers a write to myRfid when Com8 is
		/// reported. Any exception is caught and dropped. The finally block returns the form to the
		/// verdict panel and clears form_in_aktion, so the next activation builds a fresh view.
		/// </summary>
		private void button_save_Click(object sender, EventArgs e)
		{
			try
			{
				try
				{
					// Starts as None, so the device selection below runs whenever mysel_identnr is
					// set and either the storage check returns 0 or Com8 is reported.
					DialogResult dialogResult = DialogResult.None;
					if (!this.panel_testende.Visible && !this.panel_ergebnis.Visible)
					{
						base.DialogResult = DialogResult.Abort;
					}
					else
					{
						if (MessWertAnzeige.mysel_identnr && dialogResult != DialogResult.OK && (MainForm.CheckStorageCard(true, true) == 0 || MainForm.myDeviceNotifications.Com8))
						{
							if (MainForm.PrueflAuswahlFrm == null)
							{
								MainForm.PrueflAuswahlFrm = new PrueflingsAuswahl();
							}
							dialogResult = MainForm.PrueflAuswahlFrm.ShowDialog();
						}
						// With mysel_identnr set, any result other than OK from the selection
						// aborts the save. That includes a selection that never opened because
						// neither the storage check nor Com8 allowed it.
						if (dialogResult != DialogResult.OK && MessWertAnzeige.mysel_identnr)
						{
							base.DialogResult = DialogResult.Abort;
						}
						else
						{
							MainForm.WaitCursorOn();
							Veltevex700Dat veltevex700Dat = MainForm.myDaten.GetVeltevex700Dat();
							// The device's last test date is taken from the result, so both
							// records carry the same date; the result carries the ident of the
							// device it is stored under, which a manual test picks only here.
							veltevex700Dat.GeraeteDat.pr_datum = veltevex700Dat.Ergebnisse.pr_datum;
							veltevex700Dat.Ergebnisse.ger_ident_nr = veltevex700Dat.GeraeteDat.ident_nr;
							// The device gets a next test date only when no masked failure bit is
							// set. The date is pruefintervall months from now, so 12 gives a date
							// one year ahead. A failed run keeps the device's earlier
							// next_pruefung.
							if ((MessWertAnzeige.mypr_ablauf_not_ok & 3424649215uL) == 0L)
							{
								veltevex700Dat.GeraeteDat.next_pruefung = DateTime.Now.AddMonths(Convert.ToInt16(veltevex700Dat.GeraeteDat.pruefintervall));
							}
							// Packs the four Prüfungsart radio buttons into the bit field stored
							// with the result, and stores the remark as it appears in the box.
							veltevex700Dat.Ergebnisse.pruefung = this.SetMaskeGerPruefung();
							veltevex700Dat.Ergebnisse.bemerkung = this.textBox_erg_bemerkung.Text;
							// The body runs once unless DialogResult holds a value other than OK,
							// None or Abort when the loop test is reached. If the storage check
							// returns anything but 0, both database writes are skipped and
							// data_save stays false.
							do
							{
								if (MainForm.CheckStorageCard(true, true) == 0)
								{
									// The device record is updated first. Results are written only
									// if that update succeeds, keyed by the device ident and the
									// customer index.
									if (MainForm.myMitezaDB.DBAktGeraetDB(IniConfig.DatenbankKundenName, IniConfig.DatenbankCountKundenRow, veltevex700Dat.GeraeteDat))
									{
										if (!MainForm.myMitezaDB.DBSetVeltevex700Ergebnisse(veltevex700Dat, veltevex700Dat.GeraeteDat.ident_nr, veltevex700Dat.KundenDat.kunden_index))
										{
											// After a failed write, answering No (the default
											// button) sets Abort. Yes leaves DialogResult
											// unchanged, and the code moves on to the RFID offer.
											if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_75"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.No)
											{
												base.DialogResult = DialogResult.Abort;
											}
										}
										else
										{
											// data_save tells Back that this run is stored, so
											// Back does not ask to save again.
											MainForm.data_save = true;
											base.DialogResult = DialogResult.OK;
										}
									}
									else if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_75"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.No)
									{
										base.DialogResult = DialogResult.Abort;
									}
								}
							}
							while (base.DialogResult != DialogResult.OK && base.DialogResult != DialogResult.None && base.DialogResult != DialogResult.Abort);
							// When Com8 is reported, the user may also hand the device data,
							// result and measured values to MainForm.myRfid; No is the default. A
							// Yes marks the run saved and sets OK, even if no database write took
							// place.
							if (MainForm.myDeviceNotifications.Com8 && MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_62"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
							{
								MainForm.myRfid.SetGeraeteDat(veltevex700Dat.GeraeteDat);
								MainForm.myRfid.SetErgebnisse(veltevex700Dat.Ergebnisse);
								MainForm.myRfid.SetMwDat(veltevex700Dat.MwDat);
								// Hands the write off with SetReadWriteKennung and then blocks in
								// WaitReadWriteChange on the same identifier before the run is
								// marked saved.
								MainForm.myRfid.SetReadWriteKennung(16, false);
								MainForm.myRfid.WaitReadWriteChange(16, true);
								MainForm.data_save = true;
								base.DialogResult = DialogResult.OK;
							}
						}
					}
				}
				catch (Exception)
				{
				}
			}
			finally
			{
				// Runs after success, abort or a caught exception. It hides the results panel,
				// shows the verdict panel, clears form_in_aktion and removes the wait cursor.
				this.panel_ergebnis.Visible = false;
				this.panel_testende.Visible = true;
				MessWertAnzeige.form_in_aktion = false;
				MainForm.WaitCursorClr();
			}
		}

		/// <summary>
		/// Leaves the form. For an unsaved run with saving allowed, it asks whether to save, with
		/// No as the default: Yes runs the save handler and No sets Abort. In view-only mode it
		/// sets Abort directly. For a run already saved, DialogResult keeps whatever the save set.
		/// The shared run state is reset in every case, so this run's masks and flags do not carry
		/// over to the next showing.
		/// </summary>
		private void button_back_Click(object sender, EventArgs e)
		{
			if (!MainForm.data_save && !MessWertAnzeige.no_save)
			{
				if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_11"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
				{
					this.button_save_Click(this, EventArgs.Empty);
				}
				else
				{
					base.DialogResult = DialogResult.Abort;
				}
			}
			else if (MessWertAnzeige.no_save)
			{
				base.DialogResult = DialogResult.Abort;
			}
			// Resetting the panels and form_in_aktion here lets the next activation rebuild the
			// view, even when the form stays open after this handler.
			this.panel_ergebnis.Visible = false;
			this.panel_testende.Visible = true;
			MessWertAnzeige.form_in_aktion = false;
			// Clears the failure mask, the tested mask and both mode flags. mypr_ablauf keeps its
			// value until the caller sets it again.
			MessWertAnzeige.mypr_ablauf_not_ok = 0uL;
			MessWertAnzeige.mypr_ablauf_test = 0uL;
			MessWertAnzeige.mysel_identnr = false;
			MessWertAnzeige.no_save = false;
			// Reports the return to myRfid through SetRfidReturn, then pumps pending messages.
			MainForm.myRfid.SetRfidReturn();
			Application.DoEvents();
		}

		/// <summary>
		/// Prints the report. The printer port is opened for each print and closed in the finally
		/// block, even if printing throws. Exceptions are caught and dropped. When the port does
		/// not report IsOpen, a message is shown and nothing is sent.
		/// </summary>
		private void button_drucken_Click(object sender, EventArgs e)
		{
			try
			{
				try
				{
					MainForm.myDruckerPort.OpenDruckerPort();
					if (MainForm.myDruckerPort.IsOpen)
					{
						MainForm.myDrucker.Init();
						// Prints from the current device record in myDaten and the two static
						// masks, the same sources the screen view used.
						this.ErgebnisDrucken(MainForm.myDaten.GetGeraeteDat(), MessWertAnzeige.mypr_ablauf_not_ok, MessWertAnzeige.mypr_ablauf_test);
					}
					else
					{
						MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_52"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
					}
				}
				catch (Exception)
				{
				}
			}
			finally
			{
				MainForm.myDruckerPort.CloseDruckerPort();
			}
		}

		/// <summary>
		/// Switches from the verdict panel to the results panel. View-only runs get Back, Print and
		/// Info. Other runs get the five-button bar with Eingabe, so the remark can be edited.
		/// </summary>
		private void gradientFilledButton_messwerte_Click(object sender, EventArgs e)
		{
			this.panel_testende.Visible = false;
			this.panel_ergebnis.Visible = true;
			if (MessWertAnzeige.no_save)
			{
				this.SetButtonBackDruckenInfo();
				return;
			}
			this.SetButtonBackSaveDruckenEingabeInfo();
		}

		/// <summary>
		/// Fills the verdict panel and the result rows for one run. All rows are hidden first. Each
		/// result block then takes the next row through zeile, and only when its bit is set in both
		/// ergebnisse.pr_ablauf and mypr_ablauf_test. A value box turns red when its failure bit in
		/// mypr_ablauf_not_ok is set, otherwise green. Afterwards the Prüfungsart panel, the remark
		/// and the tester lines are moved directly below the last row.
		/// </summary>
		private void ErgebnisAnzeige(GeraeteDat myGerDaten, ulong mypr_ablauf_not_ok, ulong mypr_ablauf_test)
		{
			MwDat mwDat = MainForm.myDaten.GetMwDat();
			Ergebnisse ergebnisse = MainForm.myDaten.GetErgebnisse();
			// zeile is the next free 1-based row among the 16 label, limit and value slots. Each
			// shown result takes one row, and zeile ends one past the last used row.
			int zeile = 1;
			bool iabl_gezeigt = false;
			bool ib_gezeigt = false;
			// Hiding all 48 row controls first keeps rows from an earlier run from staying visible
			// when this run shows fewer rows.
			this.mw_label1.Visible = false;
			this.mw_label2.Visible = false;
			this.mw_label3.Visible = false;
			this.mw_label4.Visible = false;
			this.mw_label5.Visible = false;
			this.mw_label6.Visible = false;
			this.mw_label7.Visible = false;
			this.mw_label8.Visible = false;
			this.mw_label9.Visible = false;
			this.mw_label10.Visible = false;
			this.mw_label11.Visible = false;
			this.mw_label12.Visible = false;
			this.mw_label13.Visible = false;
			this.mw_label14.Visible = false;
			this.mw_label15.Visible = false;
			this.mw_label16.Visible = false;
			this.gw_textBox1.Visible = false;
			this.gw_textBox2.Visible = false;
			this.gw_textBox3.Visible = false;
			this.gw_textBox4.Visible = false;
			this.gw_textBox5.Visible = false;
			this.gw_textBox6.Visible = false;
			this.gw_textBox7.Visible = false;
			this.gw_textBox8.Visible = false;
			this.gw_textBox9.Visible = false;
			this.gw_textBox10.Visible = false;
			this.gw_textBox11.Visible = false;
			this.gw_textBox12.Visible = false;
			this.gw_textBox13.Visible = false;
			this.gw_textBox14.Visible = false;
			this.gw_textBox15.Visible = false;
			this.gw_textBox16.Visible = false;
			this.mw_textBox1.Visible = false;
			this.mw_textBox2.Visible = false;
			this.mw_textBox3.Visible = false;
			this.mw_textBox4.Visible = false;
			this.mw_textBox5.Visible = false;
			this.mw_textBox6.Visible = false;
			this.mw_textBox7.Visible = false;
			this.mw_textBox8.Visible = false;
			this.mw_textBox9.Visible = false;
			this.mw_textBox10.Visible = false;
			this.mw_textBox11.Visible = false;
			this.mw_textBox12.Visible = false;
			this.mw_textBox13.Visible = false;
			this.mw_textBox14.Visible = false;
			this.mw_textBox15.Visible = false;
			this.mw_textBox16.Visible = false;
			// Replaces the constructor's title with the result title for as long as the view is
			// shown.
			this.Text = Program.Texte.GetString("auto_frm_str_ergebnis_anzeige");
			// Sets the bottom bar for the verdict panel without Eingabe; in view-only mode Save is
			// left out as well.
			if (MessWertAnzeige.no_save)
			{
				this.SetButtonBackDruckenInfo();
			}
			else
			{
				this.SetButtonBackSaveDruckenInfo();
			}
			// The verdict depends only on failure bits inside the mask 3424649215. The same test
			// decides the printed verdict and whether saving sets a next test date.
			if ((mypr_ablauf_not_ok & 3424649215uL) == 0L)
			{
				this.transparentLabel_gut_schlecht.Text = Program.Texte.GetString("auto_frm_str_label_ergebnis_gut");
				this.panel_gut_schlecht.BackColor = Color.Lime;
			}
			else
			{
				this.transparentLabel_gut_schlecht.Text = Program.Texte.GetString("auto_frm_str_label_ergebnis_schlecht");
				this.panel_gut_schlecht.BackColor = Color.Red;
				// For a failed run, one extra message may follow: msg_str_39 when error status 2
				// or 1 is reported, otherwise msg_str_44 for status 8. It appears while the
				// verdict panel is shown.
				if (MainForm.myDaten.CheckErrStatus(2) || MainForm.myDaten.CheckErrStatus(1))
				{
					MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_39"), Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1);
				}
				else if (MainForm.myDaten.CheckErrStatus(8))
				{
					MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_44"), Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1);
				}
			}
			// ableit_min is the floor shown for leakage currents. With firmware below 2.0, a reading
			// under 0.085 mA is shown as "<0.085 mA". With firmware 2.0 or later the floor is 0,
			// so no reading falls under it and "<" never appears.
			float ableit_min;
			if (MainForm.ReadFirmwareVersion() < 2f)
			{
				ableit_min = 0.085f;
			}
			else
			{
				ableit_min = 0f;
			}
			// The date, firm, tester and remark come from the Ergebnisse record, so in view-only
			// mode they show the stored run rather than the current settings.
			this.label_datum.Text = ergebnisse.pr_datum.ToShortDateString();
			this.label_text_prueffirma.Text = ergebnisse.pruef_firma;
			this.label_text_pruefer.Text = ergebnisse.pruefer_name;
			this.textBox_erg_bemerkung.Text = ergebnisse.bemerkung;
			// Restores the Prüfungsart radio buttons from the stored bit field.
			this.SetRadioButtonGerPruefung(ergebnisse.pruefung);
			// A pass/fail row with no limit: the limit box text is cleared but the box stays
			// hidden, and the value box shows the localized good or bad text.
			if ((ergebnisse.pr_ablauf & 1uL) == 1uL && (mypr_ablauf_test & 1uL) == 1uL)
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_mw.Visible = true;
				label.Text = Program.Texte.GetString("info_frm_sicht_tst_str");
				textBox_gw.Text = "";
				if ((mypr_ablauf_not_ok & 1uL) == 1uL)
				{
					textBox_mw.Text = Program.Texte.GetString("auto_frm_str_label_schlecht");
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.Text = Program.Texte.GetString("auto_frm_str_label_gut");
					textBox_mw.BackColor = Color.Lime;
				}
			}
			if ((ergebnisse.pr_ablauf & 2uL) == 2uL && (mypr_ablauf_test & 2uL) == 2uL)
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_mw.Visible = true;
				label.Text = Program.Texte.GetString("info_frm_anschl_tst_str");
				textBox_gw.Text = "";
				if ((mypr_ablauf_not_ok & 2uL) == 2uL)
				{
					textBox_mw.Text = Program.Texte.GetString("auto_frm_str_label_schlecht");
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.Text = Program.Texte.GetString("auto_frm_str_label_gut");
					textBox_mw.BackColor = Color.Lime;
				}
			}
			// Steps 4 and 8 share one row that shows a single reading, mw_rsl_peak. A failure bit
			// for either step turns the row red.
			if (((ergebnisse.pr_ablauf & 4uL) == 4uL && (mypr_ablauf_test & 4uL) == 4uL) || ((ergebnisse.pr_ablauf & 8uL) == 8uL && (mypr_ablauf_test & 8uL) == 8uL))
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_gw.Visible = true;
				textBox_mw.Visible = true;
				label.Text = Program.Texte.GetString("test_frm_rsl_str");
				// Readings of 30 or more get a ">" prefix, so 31.2 is shown as ">31.200 Ω". The
				// prefix is written first and the number and unit are appended after it.
				if (mwDat.RSLMwDat.mw_rsl_peak >= 30f)
				{
					textBox_mw.Text = ">";
				}
				else
				{
					textBox_mw.Text = "";
				}
				textBox_gw.Text = mwDat.RSLMwDat.gw_rsl.ToString("0.000") + " Ω";
				textBox_mw.Text += mwDat.RSLMwDat.mw_rsl_peak.ToString("0.000");
				textBox_mw.Text += " Ω";
				if ((mypr_ablauf_not_ok & 4uL) == 4uL || (mypr_ablauf_not_ok & 8uL) == 8uL)
				{
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.BackColor = Color.Lime;
				}
			}
			if ((ergebnisse.pr_ablauf & 16uL) == 16uL && (mypr_ablauf_test & 16uL) == 16uL)
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_gw.Visible = true;
				textBox_mw.Visible = true;
				// Bit 8388608 of pr_ablauf picks the sk3 caption; otherwise bit 4194304 picks sk2;
				// otherwise sk1 is used. The next two RIsoMwDat rows use the same choice. The ">"
				// threshold here is 100, so 120 is shown as ">120.0 MΩ".
				if ((ergebnisse.pr_ablauf & 8388608u) == 8388608u)
				{
					label.Text = Program.Texte.GetString("test_frm_riso1_str_sk3");
				}
				else if ((ergebnisse.pr_ablauf & 4194304u) == 4194304u)
				{
					label.Text = Program.Texte.GetString("test_frm_riso1_str_sk2");
				}
				else
				{
					label.Text = Program.Texte.GetString("test_frm_riso1_str_sk1");
				}
				if (mwDat.RIsoMwDat.mw_riso_peak_prim_pe >= 100f)
				{
					textBox_mw.Text = ">";
				}
				else
				{
					textBox_mw.Text = "";
				}
				textBox_gw.Text = mwDat.RIsoMwDat.gw_riso_prim_pe.ToString("##0.0") + " MΩ";
				textBox_mw.Text += mwDat.RIsoMwDat.mw_riso_peak_prim_pe.ToString("##0.0");
				textBox_mw.Text += " MΩ";
				if ((mypr_ablauf_not_ok & 16uL) == 16uL)
				{
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.BackColor = Color.Lime;
				}
			}
			if ((ergebnisse.pr_ablauf & 1073741824u) == 1073741824u && (mypr_ablauf_test & 1073741824u) == 1073741824u)
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_gw.Visible = true;
				textBox_mw.Visible = true;
				if ((ergebnisse.pr_ablauf & 8388608u) == 8388608u)
				{
					label.Text = Program.Texte.GetString("test_frm_riso2_str_sk3");
				}
				else if ((ergebnisse.pr_ablauf & 4194304u) == 4194304u)
				{
					label.Text = Program.Texte.GetString("test_frm_riso2_str_sk2");
				}
				else
				{
					label.Text = Program.Texte.GetString("test_frm_riso2_str_sk1");
				}
				if (mwDat.RIsoMwDat.mw_riso_peak_sek_pe >= 100f)
				{
					textBox_mw.Text = ">";
				}
				else
				{
					textBox_mw.Text = "";
				}
				textBox_gw.Text = mwDat.RIsoMwDat.gw_riso_sek_pe.ToString("##0.0") + " MΩ";
				textBox_mw.Text += mwDat.RIsoMwDat.mw_riso_peak_sek_pe.ToString("##0.0");
				textBox_mw.Text += " MΩ";
				if ((mypr_ablauf_not_ok & 1073741824u) == 1073741824u)
				{
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.BackColor = Color.Lime;
				}
			}
			if ((ergebnisse.pr_ablauf & 2147483648u) == 2147483648u && (mypr_ablauf_test & 2147483648u) == 2147483648u)
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_gw.Visible = true;
				textBox_mw.Visible = true;
				if ((ergebnisse.pr_ablauf & 8388608u) == 8388608u)
				{
					label.Text = Program.Texte.GetString("test_frm_riso3_str_sk3");
				}
				else if ((ergebnisse.pr_ablauf & 4194304u) == 4194304u)
				{
					label.Text = Program.Texte.GetString("test_frm_riso3_str_sk2");
				}
				else
				{
					label.Text = Program.Texte.GetString("test_frm_riso3_str_sk1");
				}
				if (mwDat.RIsoMwDat.mw_riso_peak_prim_sek >= 100f)
				{
					textBox_mw.Text = ">";
				}
				else
				{
					textBox_mw.Text = "";
				}
				textBox_gw.Text = mwDat.RIsoMwDat.gw_riso_prim_sek.ToString("##0.0") + " MΩ";
				textBox_mw.Text += mwDat.RIsoMwDat.mw_riso_peak_prim_sek.ToString("##0.0");
				textBox_mw.Text += " MΩ";
				if ((mypr_ablauf_not_ok & 2147483648u) == 2147483648u)
				{
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.BackColor = Color.Lime;
				}
			}
			// Steps 32 to 256 share one row fed by IABLMwDat. The "<" floor case applies only when
			// step 32 ran; otherwise readings of 25 or more get ">".
			if (((ergebnisse.pr_ablauf & 32uL) == 32uL && (mypr_ablauf_test & 32uL) == 32uL) || ((ergebnisse.pr_ablauf & 64uL) == 64uL && (mypr_ablauf_test & 64uL) == 64uL) || ((ergebnisse.pr_ablauf & 128uL) == 128uL && (mypr_ablauf_test & 128uL) == 128uL) || ((ergebnisse.pr_ablauf & 256uL) == 256uL && (mypr_ablauf_test & 256uL) == 256uL))
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_gw.Visible = true;
				textBox_mw.Visible = true;
				if ((ergebnisse.pr_ablauf & 32uL) == 32uL && (mypr_ablauf_test & 32uL) == 32uL && mwDat.IABLMwDat.mw_iabl_peak < ableit_min)
				{
					textBox_mw.Text = "<";
					// The reading is replaced by the floor before formatting. So with firmware
					// below 2.0, a reading of 0.02 is shown as "<0.085 mA".
					mwDat.IABLMwDat.mw_iabl_peak = ableit_min;
				}
				else if (mwDat.IABLMwDat.mw_iabl_peak >= 25f)
				{
					textBox_mw.Text = ">";
				}
				else
				{
					textBox_mw.Text = "";
				}
				if ((ergebnisse.pr_ablauf & 2097152u) == 2097152u)
				{
					label.Text = Program.Texte.GetString("test_frm_ifehler_str");
				}
				else
				{
					label.Text = Program.Texte.GetString("test_frm_ib_str");
				}
				label.Text = Program.Texte.GetString("test_frm_ifehler_str");
				// The current formats include the unit in the format string: 0.5 becomes "0.500
				// mA" and 12.3456 becomes "12.346 mA".
				textBox_gw.Text = mwDat.IABLMwDat.gw_iabl.ToString("#0.000 mA");
				textBox_mw.Text += mwDat.IABLMwDat.mw_iabl_peak.ToString("#0.000 mA");
				// Any of the four failure bits of this shared row turns it red, even if another of
				// the four steps passed.
				if ((mypr_ablauf_not_ok & 32uL) == 32uL || (mypr_ablauf_not_ok & 64uL) == 64uL || (mypr_ablauf_not_ok & 128uL) == 128uL || (mypr_ablauf_not_ok & 256uL) == 256uL)
				{
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.BackColor = Color.Lime;
				}
				// iabl_gezeigt and ib_gezeigt record that a leakage row and a bypass-current row were already
				// shown. The function-test block uses them so the same current is not listed
				// twice.
				iabl_gezeigt = true;
			}
			// Steps 8192 to 65536 form a second IABLMwDat row with the test_frm_iabl_str caption.
			// Its "<" case still tests step 32, not these bits.
			if (((ergebnisse.pr_ablauf & 8192uL) == 8192uL && (mypr_ablauf_test & 8192uL) == 8192uL) || ((ergebnisse.pr_ablauf & 16384uL) == 16384uL && (mypr_ablauf_test & 16384uL) == 16384uL) || ((ergebnisse.pr_ablauf & 32768uL) == 32768uL && (mypr_ablauf_test & 32768uL) == 32768uL) || ((ergebnisse.pr_ablauf & 65536uL) == 65536uL && (mypr_ablauf_test & 65536uL) == 65536uL))
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_gw.Visible = true;
				textBox_mw.Visible = true;
				if ((ergebnisse.pr_ablauf & 32uL) == 32uL && (mypr_ablauf_test & 32uL) == 32uL && mwDat.IABLMwDat.mw_iabl_peak < ableit_min)
				{
					textBox_mw.Text = "<";
					mwDat.IABLMwDat.mw_iabl_peak = ableit_min;
				}
				else if (mwDat.IABLMwDat.mw_iabl_peak >= 25f)
				{
					textBox_mw.Text = ">";
				}
				else
				{
					textBox_mw.Text = "";
				}
				label.Text = Program.Texte.GetString("test_frm_iabl_str");
				textBox_gw.Text = mwDat.IABLMwDat.gw_iabl.ToString("#0.000 mA");
				textBox_mw.Text += mwDat.IABLMwDat.mw_iabl_peak.ToString("#0.000 mA");
				if ((mypr_ablauf_not_ok & 8192uL) == 8192uL || (mypr_ablauf_not_ok & 16384uL) == 16384uL || (mypr_ablauf_not_ok & 32768uL) == 32768uL || (mypr_ablauf_not_ok & 65536uL) == 65536uL)
				{
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.BackColor = Color.Lime;
				}
				iabl_gezeigt = true;
			}
			// Steps 67108864 and 134217728 show mw_pabl_peak against gw_pabl, with ">" from 25 and
			// no lower floor.
			if (((ergebnisse.pr_ablauf & 67108864u) == 67108864u && (mypr_ablauf_test & 67108864u) == 67108864u) || ((ergebnisse.pr_ablauf & 134217728u) == 134217728u && (mypr_ablauf_test & 134217728u) == 134217728u))
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_gw.Visible = true;
				textBox_mw.Visible = true;
				if (mwDat.IABLMwDat.mw_pabl_peak >= 25f)
				{
					textBox_mw.Text = ">";
				}
				else
				{
					textBox_mw.Text = "";
				}
				label.Text = Program.Texte.GetString("test_frm_pabl_str");
				textBox_gw.Text = mwDat.IABLMwDat.gw_pabl.ToString("#0.000 mA");
				textBox_mw.Text += mwDat.IABLMwDat.mw_pabl_peak.ToString("#0.000 mA");
				if ((mypr_ablauf_not_ok & 67108864u) == 67108864u || (mypr_ablauf_not_ok & 134217728u) == 134217728u)
				{
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.BackColor = Color.Lime;
				}
			}
			// Steps 512 to 4096 show IBMwDat. The "<" floor applies only when step 512 ran.
			// Showing this row sets ib_gezeigt.
			if (((ergebnisse.pr_ablauf & 512uL) == 512uL && (mypr_ablauf_test & 512uL) == 512uL) || ((ergebnisse.pr_ablauf & 1024uL) == 1024uL && (mypr_ablauf_test & 1024uL) == 1024uL) || ((ergebnisse.pr_ablauf & 2048uL) == 2048uL && (mypr_ablauf_test & 2048uL) == 2048uL) || ((ergebnisse.pr_ablauf & 4096uL) == 4096uL && (mypr_ablauf_test & 4096uL) == 4096uL))
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_gw.Visible = true;
				textBox_mw.Visible = true;
				if ((ergebnisse.pr_ablauf & 512uL) == 512uL && (mypr_ablauf_test & 512uL) == 512uL && mwDat.IBMwDat.mw_ib_peak < ableit_min)
				{
					textBox_mw.Text = "<";
					mwDat.IBMwDat.mw_ib_peak = ableit_min;
				}
				else if (mwDat.IBMwDat.mw_ib_peak >= 25f)
				{
					textBox_mw.Text = ">";
				}
				else
				{
					textBox_mw.Text = "";
				}
				label.Text = Program.Texte.GetString("test_frm_ib_str");
				textBox_gw.Text = mwDat.IBMwDat.gw_ib.ToString("#0.000 mA");
				textBox_mw.Text += mwDat.IBMwDat.mw_ib_peak.ToString("#0.000 mA");
				if ((mypr_ablauf_not_ok & 512uL) == 512uL || (mypr_ablauf_not_ok & 1024uL) == 1024uL || (mypr_ablauf_not_ok & 2048uL) == 2048uL || (mypr_ablauf_not_ok & 4096uL) == 4096uL)
				{
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.BackColor = Color.Lime;
				}
				ib_gezeigt = true;
			}
			// Steps 131072 and 262144 produce up to five rows: an optional current row and
			// function result, then input voltage, input current and power.
			if (((ergebnisse.pr_ablauf & 131072uL) == 131072uL && (mypr_ablauf_test & 131072uL) == 131072uL) || ((ergebnisse.pr_ablauf & 262144uL) == 262144uL && (mypr_ablauf_test & 262144uL) == 262144uL))
			{
				// The fault-current and function-result rows appear only when no matching current
				// row was shown earlier. That means no iabl_gezeigt when bit 2097152 is set, or no ib_gezeigt
				// when bit 4194304 is set. Voltage, current and power below always appear.
				if ((!iabl_gezeigt && (ergebnisse.pr_ablauf & 2097152u) == 2097152u) || (!ib_gezeigt && (ergebnisse.pr_ablauf & 4194304u) == 4194304u))
				{
					Label label = this.FindMwLabel(zeile);
					TextBox textBox_gw = this.FindGwTextBox(zeile);
					TextBox textBox_mw = this.FindMwTextBox(zeile);
					zeile++;
					label.Visible = true;
					textBox_gw.Visible = true;
					textBox_mw.Visible = true;
					// Bit 33554432 takes precedence over bit 2097152 when the current caption is
					// chosen; with neither set, test_frm_ib_str is used.
					if ((ergebnisse.pr_ablauf & 33554432u) == 33554432u)
					{
						label.Text = Program.Texte.GetString("test_frm_iabl_str");
					}
					else if ((ergebnisse.pr_ablauf & 2097152u) == 2097152u)
					{
						label.Text = Program.Texte.GetString("test_frm_ifehler_str");
					}
					else
					{
						label.Text = Program.Texte.GetString("test_frm_ib_str");
					}
					if ((ergebnisse.pr_ablauf & 131072uL) == 131072uL && (mypr_ablauf_test & 131072uL) == 131072uL && mwDat.FunktMwDat.mw_funkt_ifehler_peak < ableit_min)
					{
						textBox_mw.Text = "<";
						mwDat.FunktMwDat.mw_funkt_ifehler_peak = ableit_min;
					}
					else if (mwDat.FunktMwDat.mw_funkt_ifehler_peak >= 25f)
					{
						textBox_mw.Text = ">";
					}
					else
					{
						textBox_mw.Text = "";
					}
					textBox_gw.Text = mwDat.FunktMwDat.gw_funkt_ifehler.ToString("#0.000 mA");
					textBox_mw.Text += mwDat.FunktMwDat.mw_funkt_ifehler_peak.ToString("#0.000 mA");
					if ((mypr_ablauf_not_ok & 131072uL) == 131072uL || (mypr_ablauf_not_ok & 262144uL) == 262144uL)
					{
						// Even with a failure bit set, the current row stays green when
						// mw_funkt_test_ok is negative and the peak is at or below the limit;
						// otherwise it is red.
						if (mwDat.FunktMwDat.mw_funkt_test_ok < 0f && mwDat.FunktMwDat.mw_funkt_ifehler_peak <= mwDat.FunktMwDat.gw_funkt_ifehler)
						{
							textBox_mw.BackColor = Color.Lime;
						}
						else
						{
							textBox_mw.BackColor = Color.Red;
						}
					}
					else
					{
						textBox_mw.BackColor = Color.Lime;
					}
					// The function result row has no limit. A negative mw_funkt_test_ok shows the
					// not-ok text in red; zero or more shows the ok text in green.
					label = this.FindMwLabel(zeile);
					textBox_gw = this.FindGwTextBox(zeile);
					textBox_mw = this.FindMwTextBox(zeile);
					zeile++;
					label.Visible = true;
					textBox_mw.Visible = true;
					label.Text = Program.Texte.GetString("test_frm_funkt_str");
					if (mwDat.FunktMwDat.mw_funkt_test_ok < 0f)
					{
						textBox_mw.Text = Program.Texte.GetString("test_frm_funkt_not_ok_test_str");
						textBox_mw.BackColor = Color.Red;
					}
					else
					{
						textBox_mw.Text = Program.Texte.GetString("test_frm_funkt_ok_test_str");
						textBox_mw.BackColor = Color.Lime;
					}
				}
				// These three rows carry no limit and no pass/fail check, so they are shown green.
				// Voltage uses "##0.0 V" (230.04 becomes "230.0 V"), current uses "#0.00 A", and
				// power uses "###0 W" (1500.4 becomes "1500 W").
				Label label_info = this.FindMwLabel(zeile);
				TextBox textBox_gw_info = this.FindGwTextBox(zeile);
				TextBox textBox_mw_info = this.FindMwTextBox(zeile);
				zeile++;
				label_info.Visible = true;
				textBox_mw_info.Visible = true;
				textBox_mw_info.BackColor = Color.Lime;
				label_info.Text = Program.Texte.GetString("test_frm_u_eing_str");
				textBox_mw_info.Text = mwDat.FunktMwDat.mw_funkt_u_l1.ToString("##0.0 V");
				label_info = this.FindMwLabel(zeile);
				textBox_gw_info = this.FindGwTextBox(zeile);
				textBox_mw_info = this.FindMwTextBox(zeile);
				zeile++;
				label_info.Visible = true;
				textBox_mw_info.Visible = true;
				textBox_mw_info.BackColor = Color.Lime;
				label_info.Text = Program.Texte.GetString("test_frm_i_eing_str");
				textBox_mw_info.Text = mwDat.FunktMwDat.mw_funkt_i_l1.ToString("#0.00 A");
				label_info = this.FindMwLabel(zeile);
				textBox_gw_info = this.FindGwTextBox(zeile);
				textBox_mw_info = this.FindMwTextBox(zeile);
				zeile++;
				label_info.Visible = true;
				textBox_mw_info.Visible = true;
				textBox_mw_info.BackColor = Color.Lime;
				label_info.Text = Program.Texte.GetString("test_frm_pverbr_str");
				textBox_mw_info.Text = mwDat.FunktMwDat.mw_funkt_p.ToString("###0 W");
			}
			// Step 524288 shows mw_kabel_rleitung_peak against gw_kabel_rleitung. The ">" prefix
			// from 30 is set first. The value is appended in every branch below except the one
			// that replaces the whole text.
			if ((ergebnisse.pr_ablauf & 524288uL) == 524288uL && (mypr_ablauf_test & 524288uL) == 524288uL)
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_gw.Visible = true;
				textBox_mw.Visible = true;
				if (mwDat.KabelMwDat.mw_kabel_rleitung_peak >= 30f)
				{
					textBox_mw.Text = ">";
				}
				else
				{
					textBox_mw.Text = "";
				}
				label.Text = Program.Texte.GetString("test_frm_rleitung_str");
				textBox_gw.Text = mwDat.KabelMwDat.gw_kabel_rleitung.ToString("#0.000");
				textBox_gw.Text += " Ω";
				// On a failure, landeskenner values 2055, 3081 and 5129 get an extra check: a
				// negative mw_kabel_u_verpolt replaces the value with the test_frm_l_n_verpolt_str
				// text in red. All other values, and those three with mw_kabel_u_verpolt at 0 or
				// above, show the reading and turn red only when it exceeds the limit.
				if ((mypr_ablauf_not_ok & 524288uL) == 524288uL)
				{
					bool kabel_fehler = false;
					uint landeskenner = ergebnisse.landeskenner;
					if (landeskenner != 2055u && landeskenner != 3081u && landeskenner != 5129u)
					{
						textBox_mw.Text += mwDat.KabelMwDat.mw_kabel_rleitung_peak.ToString("#0.000");
						textBox_mw.Text += " Ω";
						if (mwDat.KabelMwDat.mw_kabel_rleitung_peak > mwDat.KabelMwDat.gw_kabel_rleitung)
						{
							kabel_fehler = true;
						}
					}
					else if (mwDat.KabelMwDat.mw_kabel_u_verpolt >= 0.0)
					{
						textBox_mw.Text += mwDat.KabelMwDat.mw_kabel_rleitung_peak.ToString("#0.000");
						textBox_mw.Text += " Ω";
						if (mwDat.KabelMwDat.mw_kabel_rleitung_peak > mwDat.KabelMwDat.gw_kabel_rleitung)
						{
							kabel_fehler = true;
						}
					}
					else
					{
						textBox_mw.Text = Program.Texte.GetString("test_frm_l_n_verpolt_str");
						textBox_mw.BackColor = Color.Red;
						kabel_fehler = true;
					}
					if (kabel_fehler)
					{
						textBox_mw.BackColor = Color.Red;
					}
				}
				else
				{
					// Without a failure bit, the reading is shown in green.
					textBox_mw.Text += mwDat.KabelMwDat.mw_kabel_rleitung_peak.ToString("#0.000");
					textBox_mw.Text += " Ω";
					textBox_mw.BackColor = Color.Lime;
				}
				// Firmware 2.0 or later adds three rows for the L, N and PE readings, each checked
				// against gw_r_leiter.
				if (MainForm.ReadFirmwareVersion() >= 2f)
				{
					// The per-conductor limit is the cable limit divided by anz_leiter, so 0.3 Ω
					// over 3 conductors gives 0.100 Ω. The division is done in double, so a count
					// of 0 gives an infinite or NaN limit rather than an exception.
					float gw_r_leiter = (float)(mwDat.KabelMwDat.gw_kabel_rleitung / (double)myGerDaten.anz_leiter);
					label = this.FindMwLabel(zeile);
					textBox_gw = this.FindGwTextBox(zeile);
					textBox_mw = this.FindMwTextBox(zeile);
					zeile++;
					label.Visible = true;
					textBox_gw.Visible = true;
					textBox_mw.Visible = true;
					label.Text = Program.Texte.GetString("test_frm_rleitung_l_str");
					textBox_gw.Text = gw_r_leiter.ToString("#0.000") + " Ω";
					textBox_mw.Text = mwDat.KabelMwDat.mw_kabel_r_l.ToString("#0.000") + " Ω";
					// A reading equal to gw_r_leiter passes; only larger values turn red.
					if (mwDat.KabelMwDat.mw_kabel_r_l <= gw_r_leiter)
					{
						textBox_mw.BackColor = Color.Lime;
					}
					else
					{
						textBox_mw.BackColor = Color.Red;
					}
					label = this.FindMwLabel(zeile);
					textBox_gw = this.FindGwTextBox(zeile);
					textBox_mw = this.FindMwTextBox(zeile);
					zeile++;
					label.Visible = true;
					textBox_gw.Visible = true;
					textBox_mw.Visible = true;
					label.Text = Program.Texte.GetString("test_frm_rleitung_n_str");
					textBox_gw.Text = gw_r_leiter.ToString("#0.000") + " Ω";
					textBox_mw.Text = mwDat.KabelMwDat.mw_kabel_r_n.ToString("#0.000") + " Ω";
					if (mwDat.KabelMwDat.mw_kabel_r_n <= gw_r_leiter)
					{
						textBox_mw.BackColor = Color.Lime;
					}
					else
					{
						textBox_mw.BackColor = Color.Red;
					}
					label = this.FindMwLabel(zeile);
					textBox_gw = this.FindGwTextBox(zeile);
					textBox_mw = this.FindMwTextBox(zeile);
					zeile++;
					label.Visible = true;
					textBox_gw.Visible = true;
					textBox_mw.Visible = true;
					label.Text = Program.Texte.GetString("test_frm_rleitung_pe_str");
					textBox_gw.Text = gw_r_leiter.ToString("#0.000") + " Ω";
					textBox_mw.Text = mwDat.KabelMwDat.mw_kabel_r_pe.ToString("#0.000") + " Ω";
					if (mwDat.KabelMwDat.mw_kabel_r_pe <= gw_r_leiter)
					{
						textBox_mw.BackColor = Color.Lime;
					}
					else
					{
						textBox_mw.BackColor = Color.Red;
					}
				}
			}
			// Step 1048576 shows mw_pelv_upe_peak against gw_pelv_upe. An mw_pelv_reserve4 of 1
			// appends " AC", 2 appends " DC", and any other value adds no suffix.
			if ((ergebnisse.pr_ablauf & 1048576uL) == 1048576uL && (mypr_ablauf_test & 1048576uL) == 1048576uL)
			{
				Label label = this.FindMwLabel(zeile);
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				TextBox textBox_mw = this.FindMwTextBox(zeile);
				zeile++;
				label.Visible = true;
				textBox_gw.Visible = true;
				textBox_mw.Visible = true;
				label.Text = Program.Texte.GetString("test_frm_upelv_str");
				textBox_gw.Text = mwDat.PelvMwDat.gw_pelv_upe.ToString("##0.0 V");
				textBox_mw.Text = mwDat.PelvMwDat.mw_pelv_upe_peak.ToString("##0.0 V");
				if (mwDat.PelvMwDat.mw_pelv_reserve4 == 1f)
				{
					textBox_mw.Text = mwDat.PelvMwDat.mw_pelv_upe_peak.ToString("##0.0 V") + " AC";
				}
				else if (mwDat.PelvMwDat.mw_pelv_reserve4 == 2f)
				{
					textBox_mw.Text = mwDat.PelvMwDat.mw_pelv_upe_peak.ToString("##0.0 V") + " DC";
				}
				else
				{
					textBox_mw.Text = mwDat.PelvMwDat.mw_pelv_upe_peak.ToString("##0.0 V");
				}
				if ((mypr_ablauf_not_ok & 1048576uL) == 1048576uL)
				{
					textBox_mw.BackColor = Color.Red;
				}
				else
				{
					textBox_mw.BackColor = Color.Lime;
				}
			}
			// At this point zeile is one past the last used row, so it is 6 when five rows are
			// shown. The block is skipped when all 16 rows are used, and the lower controls then
			// stay at their designer positions.
			if (zeile <= 16)
			{
				TextBox textBox_gw = this.FindGwTextBox(zeile);
				// Continuing the example, gw_textBox6 at Y 123 puts the Prüfungsart panel at 123.
				// The remark caption and box go to 183 (123 + 60), the Prüffirma line to 233 (183
				// + 50), and the Prüfer line to 252.
				this.panel_pruefung.Bounds = new Rectangle(0, textBox_gw.Bounds.Location.Y, 300, 60);
				this.label_erg_bemerkung.Bounds = new Rectangle(4, this.panel_pruefung.Bounds.Location.Y + this.panel_pruefung.Height, 94, 20);
				this.textBox_erg_bemerkung.Bounds = new Rectangle(100, this.panel_pruefung.Bounds.Location.Y + this.panel_pruefung.Height, 200, 50);
				this.label_pruefer_firma.Bounds = new Rectangle(3, this.textBox_erg_bemerkung.Location.Y + this.textBox_erg_bemerkung.Height, 94, 19);
				this.label_text_prueffirma.Bounds = new Rectangle(100, this.textBox_erg_bemerkung.Location.Y + this.textBox_erg_bemerkung.Height, 200, 19);
				this.label_pruefer.Bounds = new Rectangle(3, this.label_pruefer_firma.Location.Y + this.label_pruefer_firma.Height, 94, 19);
				this.label_text_pruefer.Bounds = new Rectangle(100, this.label_pruefer_firma.Location.Y + this.label_pruefer_firma.Height, 200, 19);
			}
		}

		/// <summary>
		/// Prints the report as text through MainForm.myDrucker, using the same bit tests as
		/// ErgebnisAnzeige but without pass/fail marks on the measured rows. The order is: header,
		/// ident, name, test date and next date, verdict, good/bad for steps 1 and 2, a value/limit
		/// table, tester data, remark, an optional barcode and blank lines. The caller opens the
		/// port and runs Init before this.
		/// </summary>
		private void ErgebnisDrucken(GeraeteDat myGerDaten, ulong mypr_ablauf_not_ok, ulong mypr_ablauf_test)
		{
			MwDat mwDat = MainForm.myDaten.GetMwDat();
			Ergebnisse ergebnisse = MainForm.myDaten.GetErgebnisse();
			bool iabl_gedruckt = false;
			float ableit_min;
			if (MainForm.ReadFirmwareVersion() < 2f)
			{
				ableit_min = 0.085f;
			}
			else
			{
				ableit_min = 0f;
			}
			// The German character set is chosen first. The header is printed centered in height
			// mode, then the printer returns to left alignment and normal mode for the body.
			MainForm.myDrucker.SetCharGermany();
			MainForm.myDrucker.SetCenter();
			MainForm.myDrucker.SetHeightMode();
			MainForm.myDrucker.WriteString(Program.Texte.GetString("main_frm_pruefderaete_name_str") + " Version 1.30");
			MainForm.myDrucker.SetLeft();
			MainForm.myDrucker.SetNormalMode();
			MainForm.myDrucker.WriteString("\r\n");
			MainForm.myDrucker.WriteString("\r\n");
			MainForm.myDrucker.WriteString(Program.Texte.GetString("setup_frm_label_ger_ident_nr") + ":");
			// Tab 16 puts each value in a fixed column after its caption.
			MainForm.myDrucker.SetHorizTab(16);
			MainForm.myDrucker.WriteString(myGerDaten.ident_nr + "\r\n");
			MainForm.myDrucker.WriteString(Program.Texte.GetString("setup_frm_label_ger_bezeichnung") + ":");
			MainForm.myDrucker.SetHorizTab(16);
			MainForm.myDrucker.WriteString(myGerDaten.bezeichnung + "\r\n");
			MainForm.myDrucker.WriteString(Program.Texte.GetString("setup_frm_label_ger_datum") + ":");
			MainForm.myDrucker.SetHorizTab(16);
			MainForm.myDrucker.WriteString(ergebnisse.pr_datum.ToShortDateString() + "\r\n");
			MainForm.myDrucker.WriteString(Program.Texte.GetString("setup_frm_label_ger_next_pruefung") + ":");
			MainForm.myDrucker.SetHorizTab(16);
			// The printed next date is the test date plus pruefintervall months, computed here
			// rather than read from next_pruefung, so it is printed for failed runs too.
			MainForm.myDrucker.WriteString(ergebnisse.pr_datum.AddMonths((int)myGerDaten.pruefintervall).ToShortDateString() + "\r\n");
			MainForm.myDrucker.WriteString("________________________________\r\n");
			MainForm.myDrucker.WriteString(Program.Texte.GetString("auto_frm_str_ergebnis_anzeige") + ":\r\n");
			// Uses the same mask test as the on-screen verdict.
			if ((mypr_ablauf_not_ok & 3424649215uL) == 0L)
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("auto_frm_str_label_ergebnis_gut") + "\r\n");
			}
			else
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("auto_frm_str_label_ergebnis_schlecht") + "\r\n");
			}
			if ((ergebnisse.pr_ablauf & 1uL) == 1uL && (mypr_ablauf_test & 1uL) == 1uL)
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("info_frm_sicht_tst_str") + ":");
				MainForm.myDrucker.SetHorizTab(16);
				if ((mypr_ablauf_not_ok & 1uL) == 1uL)
				{
					MainForm.myDrucker.WriteString(Program.Texte.GetString("auto_frm_str_label_schlecht") + "\r\n");
				}
				else
				{
					MainForm.myDrucker.WriteString(Program.Texte.GetString("auto_frm_str_label_gut") + "\r\n");
				}
			}
			if ((ergebnisse.pr_ablauf & 2uL) == 2uL && (mypr_ablauf_test & 2uL) == 2uL)
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("info_frm_anschl_tst_str") + ":");
				MainForm.myDrucker.SetHorizTab(16);
				if ((mypr_ablauf_not_ok & 2uL) == 2uL)
				{
					MainForm.myDrucker.WriteString(Program.Texte.GetString("auto_frm_str_label_schlecht") + "\r\n");
				}
				else
				{
					MainForm.myDrucker.WriteString(Program.Texte.GetString("auto_frm_str_label_gut") + "\r\n");
				}
			}
			// Prints the underlined column headers, measured values at tab 14 and limits at tab
			// 23. The rows below put values at tab 15 and limits at tab 25.
			MainForm.myDrucker.SetHorizTab(14);
			MainForm.myDrucker.SetUnderline();
			MainForm.myDrucker.WriteString(Program.Texte.GetString("mwanz_frm_mw_label"));
			MainForm.myDrucker.SetHorizTab(23);
			MainForm.myDrucker.WriteString(Program.Texte.GetString("mwanz_frm_gw_label") + "\r\n");
			MainForm.myDrucker.SetNotUnderline();
			if (((ergebnisse.pr_ablauf & 4uL) == 4uL && (mypr_ablauf_test & 4uL) == 4uL) || ((ergebnisse.pr_ablauf & 8uL) == 8uL && (mypr_ablauf_test & 8uL) == 8uL))
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_rsl_str") + ":");
				MainForm.myDrucker.SetHorizTab(15);
				if (mwDat.RSLMwDat.mw_rsl_peak >= 30f)
				{
					MainForm.myDrucker.WriteString(">" + mwDat.RSLMwDat.mw_rsl_peak.ToString("#0.000") + " Ω");
				}
				else
				{
					MainForm.myDrucker.WriteString(mwDat.RSLMwDat.mw_rsl_peak.ToString("#0.000") + " Ω");
				}
				MainForm.myDrucker.SetHorizTab(25);
				// Limits use "#0.0##", which keeps one to three decimals: 0.3 prints as "0.3" and
				// 0.125 as "0.125".
				MainForm.myDrucker.WriteString(mwDat.RSLMwDat.gw_rsl.ToString("#0.0##") + " Ω\r\n");
			}
			if ((ergebnisse.pr_ablauf & 16uL) == 16uL && (mypr_ablauf_test & 16uL) == 16uL)
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_riso1_str_sk1") + ":");
				MainForm.myDrucker.SetHorizTab(15);
				if (mwDat.RIsoMwDat.mw_riso_peak_prim_pe >= 100f)
				{
					MainForm.myDrucker.WriteString(">" + mwDat.RIsoMwDat.mw_riso_peak_prim_pe.ToString("##0.0") + " MΩ");
				}
				else
				{
					MainForm.myDrucker.WriteString(mwDat.RIsoMwDat.mw_riso_peak_prim_pe.ToString("##0.0") + " MΩ");
				}
				MainForm.myDrucker.SetHorizTab(25);
				MainForm.myDrucker.WriteString(mwDat.RIsoMwDat.gw_riso_prim_pe.ToString("##0.0") + " MΩ\r\n");
			}
			if ((ergebnisse.pr_ablauf & 1073741824u) == 1073741824u && (mypr_ablauf_test & 1073741824u) == 1073741824u)
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_riso2_str_sk1") + ":");
				MainForm.myDrucker.SetHorizTab(15);
				if (mwDat.RIsoMwDat.mw_riso_peak_sek_pe >= 100f)
				{
					MainForm.myDrucker.WriteString(">" + mwDat.RIsoMwDat.mw_riso_peak_sek_pe.ToString("##0.0") + " MΩ");
				}
				else
				{
					MainForm.myDrucker.WriteString(mwDat.RIsoMwDat.mw_riso_peak_sek_pe.ToString("##0.0") + " MΩ");
				}
				MainForm.myDrucker.SetHorizTab(25);
				MainForm.myDrucker.WriteString(mwDat.RIsoMwDat.gw_riso_sek_pe.ToString("##0.0") + " MΩ\r\n");
			}
			if ((ergebnisse.pr_ablauf & 2147483648u) == 2147483648u && (mypr_ablauf_test & 2147483648u) == 2147483648u)
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_riso3_str_sk1") + ":");
				MainForm.myDrucker.SetHorizTab(15);
				if (mwDat.RIsoMwDat.mw_riso_peak_prim_sek >= 100f)
				{
					MainForm.myDrucker.WriteString(">" + mwDat.RIsoMwDat.mw_riso_peak_prim_sek.ToString("##0.0") + " MΩ");
				}
				else
				{
					MainForm.myDrucker.WriteString(mwDat.RIsoMwDat.mw_riso_peak_prim_sek.ToString("##0.0") + " MΩ");
				}
				MainForm.myDrucker.SetHorizTab(25);
				MainForm.myDrucker.WriteString(mwDat.RIsoMwDat.gw_riso_prim_sek.ToString("##0.0") + " MΩ\r\n");
			}
			if (((ergebnisse.pr_ablauf & 32uL) == 32uL && (mypr_ablauf_test & 32uL) == 32uL) || ((ergebnisse.pr_ablauf & 64uL) == 64uL && (mypr_ablauf_test & 64uL) == 64uL) || ((ergebnisse.pr_ablauf & 128uL) == 128uL && (mypr_ablauf_test & 128uL) == 128uL) || ((ergebnisse.pr_ablauf & 256uL) == 256uL && (mypr_ablauf_test & 256uL) == 256uL))
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_ifehler_str") + ":");
				MainForm.myDrucker.SetHorizTab(15);
				// For the "<" case the floor itself is printed, not the reading (for example
				// "<0.085 mA"), and the reading in mwDat is not changed here.
				if ((ergebnisse.pr_ablauf & 32uL) == 32uL && (mypr_ablauf_test & 32uL) == 32uL && mwDat.IABLMwDat.mw_iabl_peak < ableit_min)
				{
					MainForm.myDrucker.WriteString("<" + ableit_min.ToString("#0.000 mA"));
				}
				else if (mwDat.IABLMwDat.mw_iabl_peak >= 25f)
				{
					MainForm.myDrucker.WriteString(">" + mwDat.IABLMwDat.mw_iabl_peak.ToString("#0.000 mA"));
				}
				else
				{
					MainForm.myDrucker.WriteString(mwDat.IABLMwDat.mw_iabl_peak.ToString("#0.000 mA"));
				}
				MainForm.myDrucker.SetHorizTab(25);
				MainForm.myDrucker.WriteString(mwDat.IABLMwDat.gw_iabl.ToString("#0.0## mA") + "\r\n");
				// Either of the two IABLMwDat rows sets iabl_gedruckt, which makes the function
				// block below leave out its current and result lines.
				iabl_gedruckt = true;
			}
			if (((ergebnisse.pr_ablauf & 8192uL) == 8192uL && (mypr_ablauf_test & 8192uL) == 8192uL) || ((ergebnisse.pr_ablauf & 16384uL) == 16384uL && (mypr_ablauf_test & 16384uL) == 16384uL) || ((ergebnisse.pr_ablauf & 32768uL) == 32768uL && (mypr_ablauf_test & 32768uL) == 32768uL) || ((ergebnisse.pr_ablauf & 65536uL) == 65536uL && (mypr_ablauf_test & 65536uL) == 65536uL))
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_iabl_str") + ":");
				MainForm.myDrucker.SetHorizTab(15);
				if ((ergebnisse.pr_ablauf & 8192uL) == 8192uL && (mypr_ablauf_test & 8192uL) == 8192uL && mwDat.IABLMwDat.mw_iabl_peak < ableit_min)
				{
					MainForm.myDrucker.WriteString("<" + ableit_min.ToString("#0.000 mA"));
				}
				else if (mwDat.IABLMwDat.mw_iabl_peak >= 25f)
				{
					MainForm.myDrucker.WriteString(">" + mwDat.IABLMwDat.mw_iabl_peak.ToString("#0.000 mA"));
				}
				else
				{
					MainForm.myDrucker.WriteString(mwDat.IABLMwDat.mw_iabl_peak.ToString("#0.000 mA"));
				}
				MainForm.myDrucker.SetHorizTab(25);
				MainForm.myDrucker.WriteString(mwDat.IABLMwDat.gw_iabl.ToString("#0.0## mA") + "\r\n");
				iabl_gedruckt = true;
			}
			if (((ergebnisse.pr_ablauf & 67108864u) == 67108864u && (mypr_ablauf_test & 67108864u) == 67108864u) || ((ergebnisse.pr_ablauf & 134217728u) == 134217728u && (mypr_ablauf_test & 134217728u) == 134217728u))
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_pabl_str") + ":");
				MainForm.myDrucker.SetHorizTab(15);
				if (mwDat.IABLMwDat.mw_pabl_peak >= 25f)
				{
					MainForm.myDrucker.WriteString(">" + mwDat.IABLMwDat.mw_pabl_peak.ToString("#0.000 mA"));
				}
				else
				{
					MainForm.myDrucker.WriteString(mwDat.IABLMwDat.mw_pabl_peak.ToString("#0.000 mA"));
				}
				MainForm.myDrucker.SetHorizTab(25);
				MainForm.myDrucker.WriteString(mwDat.IABLMwDat.gw_pabl.ToString("#0.0## mA") + "\r\n");
			}
			if (((ergebnisse.pr_ablauf & 512uL) == 512uL && (mypr_ablauf_test & 512uL) == 512uL) || ((ergebnisse.pr_ablauf & 1024uL) == 1024uL && (mypr_ablauf_test & 1024uL) == 1024uL) || ((ergebnisse.pr_ablauf & 2048uL) == 2048uL && (mypr_ablauf_test & 2048uL) == 2048uL) || ((ergebnisse.pr_ablauf & 4096uL) == 4096uL && (mypr_ablauf_test & 4096uL) == 4096uL))
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_ib_str") + ":");
				MainForm.myDrucker.SetHorizTab(15);
				if ((ergebnisse.pr_ablauf & 512uL) == 512uL && (mypr_ablauf_test & 512uL) == 512uL && mwDat.IBMwDat.mw_ib_peak < ableit_min)
				{
					MainForm.myDrucker.WriteString("<" + ableit_min.ToString("#0.000 mA"));
				}
				else if (mwDat.IBMwDat.mw_ib_peak >= 25f)
				{
					MainForm.myDrucker.WriteString(">" + mwDat.IBMwDat.mw_ib_peak.ToString("#0.000 mA"));
				}
				else
				{
					MainForm.myDrucker.WriteString(mwDat.IBMwDat.mw_ib_peak.ToString("#0.000 mA"));
				}
				MainForm.myDrucker.SetHorizTab(25);
				MainForm.myDrucker.WriteString(mwDat.IBMwDat.gw_ib.ToString("#0.0## mA") + "\r\n");
			}
			if (((ergebnisse.pr_ablauf & 131072uL) == 131072uL && (mypr_ablauf_test & 131072uL) == 131072uL) || ((ergebnisse.pr_ablauf & 262144uL) == 262144uL && (mypr_ablauf_test & 262144uL) == 262144uL))
			{
				// Only the two IABLMwDat rows suppress these two lines here. Bit 33554432 picks
				// the test_frm_iabl_str caption; otherwise test_frm_ifehler_str is used.
				if (!iabl_gedruckt)
				{
					if ((ergebnisse.pr_ablauf & 33554432u) == 33554432u)
					{
						MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_iabl_str") + ":");
					}
					else
					{
						MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_ifehler_str") + ":");
					}
					MainForm.myDrucker.SetHorizTab(15);
					if ((ergebnisse.pr_ablauf & 131072uL) == 131072uL && (mypr_ablauf_test & 131072uL) == 131072uL && mwDat.FunktMwDat.mw_funkt_ifehler_peak < ableit_min)
					{
						MainForm.myDrucker.WriteString("<" + ableit_min.ToString("#0.000 mA"));
					}
					else if (mwDat.FunktMwDat.mw_funkt_ifehler_peak >= 25f)
					{
						MainForm.myDrucker.WriteString(">" + mwDat.FunktMwDat.mw_funkt_ifehler_peak.ToString("#0.000 mA"));
					}
					else
					{
						MainForm.myDrucker.WriteString(mwDat.FunktMwDat.mw_funkt_ifehler_peak.ToString("#0.000 mA"));
					}
					MainForm.myDrucker.SetHorizTab(25);
					MainForm.myDrucker.WriteString(mwDat.FunktMwDat.gw_funkt_ifehler.ToString("#0.0## mA") + "\r\n");
					MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_funkt_str") + ":");
					MainForm.myDrucker.SetHorizTab(15);
					if (mwDat.FunktMwDat.mw_funkt_test_ok < 0f)
					{
						MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_funkt_not_ok_test_str") + "\r\n");
					}
					else
					{
						MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_funkt_ok_test_str") + "\r\n");
					}
				}
				// Input voltage, input current and power are printed at tab 17 whenever the step
				// ran, with no limit column.
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_u_eing_str") + ":");
				MainForm.myDrucker.SetHorizTab(17);
				MainForm.myDrucker.WriteString(mwDat.FunktMwDat.mw_funkt_u_l1.ToString("##0.0 V") + "\r\n");
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_i_eing_str") + ":");
				MainForm.myDrucker.SetHorizTab(17);
				MainForm.myDrucker.WriteString(mwDat.FunktMwDat.mw_funkt_i_l1.ToString("#0.00 A") + "\r\n");
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_pverbr_str") + ":");
				MainForm.myDrucker.SetHorizTab(17);
				MainForm.myDrucker.WriteString(mwDat.FunktMwDat.mw_funkt_p.ToString("###0 W") + "\r\n");
			}
			if ((ergebnisse.pr_ablauf & 524288uL) == 524288uL && (mypr_ablauf_test & 524288uL) == 524288uL)
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_rleitung_str") + ":");
				MainForm.myDrucker.SetHorizTab(15);
				// Follows the same landeskenner rule as the screen. For 2055, 3081 and 5129 on a
				// failed run with a negative mw_kabel_u_verpolt, the verpolt text is printed in
				// place of the value; every other case prints the reading with ">" from 30.
				if ((mypr_ablauf_not_ok & 524288uL) == 524288uL)
				{
					uint landeskenner = ergebnisse.landeskenner;
					if (landeskenner != 2055u && landeskenner != 3081u && landeskenner != 5129u)
					{
						if (mwDat.KabelMwDat.mw_kabel_rleitung_peak >= 30f)
						{
							MainForm.myDrucker.WriteString(">" + mwDat.KabelMwDat.mw_kabel_rleitung_peak.ToString("#0.000") + " Ω");
						}
						else
						{
							MainForm.myDrucker.WriteString(mwDat.KabelMwDat.mw_kabel_rleitung_peak.ToString("#0.000") + " Ω");
						}
					}
					else if (mwDat.KabelMwDat.mw_kabel_u_verpolt >= 0.0)
					{
						if (mwDat.KabelMwDat.mw_kabel_rleitung_peak >= 30f)
						{
							MainForm.myDrucker.WriteString(">" + mwDat.KabelMwDat.mw_kabel_rleitung_peak.ToString("#0.000") + " Ω");
						}
						else
						{
							MainForm.myDrucker.WriteString(mwDat.KabelMwDat.mw_kabel_rleitung_peak.ToString("#0.000") + " Ω");
						}
					}
					else
					{
						MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_l_n_verpolt_str"));
					}
				}
				else if (mwDat.KabelMwDat.mw_kabel_rleitung_peak >= 30f)
				{
					MainForm.myDrucker.WriteString(">" + mwDat.KabelMwDat.mw_kabel_rleitung_peak.ToString("#0.000") + " Ω");
				}
				else
				{
					MainForm.myDrucker.WriteString(mwDat.KabelMwDat.mw_kabel_rleitung_peak.ToString("#0.000") + " Ω");
				}
				MainForm.myDrucker.SetHorizTab(25);
				MainForm.myDrucker.WriteString(mwDat.KabelMwDat.gw_kabel_rleitung.ToString("#0.0##") + " Ω\r\n");
				// Firmware 2.0 or later adds L, N and PE lines against the same per-conductor
				// limit as on screen.
				if (MainForm.ReadFirmwareVersion() >= 2f)
				{
					float gw_r_leiter = (float)(mwDat.KabelMwDat.gw_kabel_rleitung / (double)myGerDaten.anz_leiter);
					MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_rleitung_l_str") + ":");
					MainForm.myDrucker.SetHorizTab(15);
					MainForm.myDrucker.WriteString(mwDat.KabelMwDat.mw_kabel_r_l.ToString("#0.000") + " Ω");
					MainForm.myDrucker.SetHorizTab(25);
					MainForm.myDrucker.WriteString(gw_r_leiter.ToString("#0.0##") + " Ω\r\n");
					MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_rleitung_n_str") + ":");
					MainForm.myDrucker.SetHorizTab(15);
					MainForm.myDrucker.WriteString(mwDat.KabelMwDat.mw_kabel_r_n.ToString("#0.000") + " Ω");
					MainForm.myDrucker.SetHorizTab(25);
					MainForm.myDrucker.WriteString(gw_r_leiter.ToString("#0.0##") + " Ω\r\n");
					MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_rleitung_pe_str") + ":");
					MainForm.myDrucker.SetHorizTab(15);
					MainForm.myDrucker.WriteString(mwDat.KabelMwDat.mw_kabel_r_pe.ToString("#0.000") + " Ω");
					MainForm.myDrucker.SetHorizTab(25);
					MainForm.myDrucker.WriteString(gw_r_leiter.ToString("#0.0##") + " Ω\r\n");
				}
			}
			if ((ergebnisse.pr_ablauf & 1048576uL) == 1048576uL && (mypr_ablauf_test & 1048576uL) == 1048576uL)
			{
				MainForm.myDrucker.WriteString(Program.Texte.GetString("test_frm_upelv_str") + ":");
				MainForm.myDrucker.SetHorizTab(15);
				if (mwDat.PelvMwDat.mw_pelv_reserve4 == 1f)
				{
					MainForm.myDrucker.WriteString(mwDat.PelvMwDat.mw_pelv_upe_peak.ToString("##0.0 V") + " AC");
				}
				else if (mwDat.PelvMwDat.mw_pelv_reserve4 == 2f)
				{
					MainForm.myDrucker.WriteString(mwDat.PelvMwDat.mw_pelv_upe_peak.ToString("##0.0 V") + " DC");
				}
				else
				{
					MainForm.myDrucker.WriteString(mwDat.PelvMwDat.mw_pelv_upe_peak.ToString("##0.0 V"));
				}
				MainForm.myDrucker.SetHorizTab(25);
				MainForm.myDrucker.WriteString(mwDat.PelvMwDat.gw_pelv_upe.ToString("##0.0 V") + "\r\n");
			}
			MainForm.myDrucker.WriteString("\r\n");
			// Tester firm and name are printed from IniConfig at print time, while the screen
			// shows the copies stored in Ergebnisse.
			MainForm.myDrucker.WriteString(Program.Texte.GetString("mwanz_frm_label_prueffirma") + ":");
			MainForm.myDrucker.SetHorizTab(14);
			MainForm.myDrucker.WriteString(IniConfig.PrueferFirma + "\r\n");
			MainForm.myDrucker.WriteString(Program.Texte.GetString("mwanz_frm_label_pruefer") + ":");
			MainForm.myDrucker.SetHorizTab(14);
			MainForm.myDrucker.WriteString(IniConfig.PrueferPruefer + "\r\n");
			MainForm.myDrucker.WriteString("\r\n");
			MainForm.myDrucker.WriteString(Program.Texte.GetString("mwanz_frm_label_bemerkung") + ":\r\n");
			// The remark is taken from the text box, so an edit that has not been saved is still
			// printed.
			MainForm.myDrucker.WriteString(this.textBox_erg_bemerkung.Text + "\r\n");
			MainForm.myDrucker.SetHorizTab(8);
			// The ident is printed as a barcode only when it is not the empty string.
			if (myGerDaten.ident_nr != "")
			{
				MainForm.myDrucker.BarCode(myGerDaten.ident_nr);
			}
			// Six blank lines end the report.
			MainForm.myDrucker.WriteString("\r\n");
			MainForm.myDrucker.WriteString("\r\n");
			MainForm.myDrucker.WriteString("\r\n");
			MainForm.myDrucker.WriteString("\r\n");
			MainForm.myDrucker.WriteString("\r\n");
			MainForm.myDrucker.WriteString("\r\n");
		}

		/// <summary>
		/// Maps a 1-based row number to its caption label, from 1 (mw_label1) to 16 (mw_label16).
		/// Any other number returns null. ErgebnisAnzeige uses the result at once, so the row
		/// numbers it passes must stay within 1 to 16.
		/// </summary>
		private Label FindMwLabel(int label_nr)
		{
			int num = label_nr;
			switch (num)
			{
			case 1:
				return this.mw_label1;
			case 2:
				return this.mw_label2;
			case 3:
				return this.mw_label3;
			case 4:
				return this.mw_label4;
			case 5:
				return this.mw_label5;
			case 6:
				return this.mw_label6;
			case 7:
				return this.mw_label7;
			case 8:
				return this.mw_label8;
			case 9:
				return this.mw_label9;
			case 10:
				return this.mw_label10;
			case 11:
				return this.mw_label11;
			case 12:
				return this.mw_label12;
			case 13:
				return this.mw_label13;
			case 14:
				return this.mw_label14;
			case 15:
				return this.mw_label15;
			case 16:
				return this.mw_label16;
			}
			return null;
		}

		/// <summary>
		/// Maps a row number to its measured-value box in the same way; any number outside 1 to 16
		/// returns null.
		/// </summary>
		private TextBox FindMwTextBox(int box)
		{
			int num = box;
			switch (num)
			{
			case 1:
				return this.mw_textBox1;
			case 2:
				return this.mw_textBox2;
			case 3:
				return this.mw_textBox3;
			case 4:
				return this.mw_textBox4;
			case 5:
				return this.mw_textBox5;
			case 6:
				return this.mw_textBox6;
			case 7:
				return this.mw_textBox7;
			case 8:
				return this.mw_textBox8;
			case 9:
				return this.mw_textBox9;
			case 10:
				return this.mw_textBox10;
			case 11:
				return this.mw_textBox11;
			case 12:
				return this.mw_textBox12;
			case 13:
				return this.mw_textBox13;
			case 14:
				return this.mw_textBox14;
			case 15:
				return this.mw_textBox15;
			case 16:
				return this.mw_textBox16;
			}
			return null;
		}

		/// <summary>
		/// Maps a row number to its limit box in the same way. ErgebnisAnzeige also uses the Y
		/// position of the returned box to place the controls below the last row.
		/// </summary>
		private TextBox FindGwTextBox(int box)
		{
			int num = box;
			switch (num)
			{
			case 1:
				return this.gw_textBox1;
			case 2:
				return this.gw_textBox2;
			case 3:
				return this.gw_textBox3;
			case 4:
				return this.gw_textBox4;
			case 5:
				return this.gw_textBox5;
			case 6:
				return this.gw_textBox6;
			case 7:
				return this.gw_textBox7;
			case 8:
				return this.gw_textBox8;
			case 9:
				return this.gw_textBox9;
			case 10:
				return this.gw_textBox10;
			case 11:
				return this.gw_textBox11;
			case 12:
				return this.gw_textBox12;
			case 13:
				return this.gw_textBox13;
			case 14:
				return this.gw_textBox14;
			case 15:
				return this.gw_textBox15;
			case 16:
				return this.gw_textBox16;
			}
			return null;
		}

		/// <summary>
		/// Three-button bar for view-only runs. Back, Print and Info are 106, 107 and 106 pixels
		/// wide and fill the row; Save and Eingabe are hidden and disabled. Refresh repaints each
		/// moved button at once, and DoEvents lets the bar update before the caller goes on.
		/// </summary>
		private void SetButtonBackDruckenInfo()
		{
			this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 106, 36);
			this.gradientFilledButton_back.Refresh();
			this.gradientFilledButton_drucken.Bounds = new Rectangle(106, 0, 107, 36);
			this.gradientFilledButton_drucken.Refresh();
			this.gradientFilledButton_info.Bounds = new Rectangle(213, 0, 106, 36);
			this.gradientFilledButton_info.Refresh();
			this.gradientFilledButton_back.Enabled = true;
			this.gradientFilledButton_back.Visible = true;
			this.gradientFilledButton_drucken.Enabled = true;
			this.gradientFilledButton_drucken.Visible = true;
			this.gradientFilledButton_info.Enabled = true;
			this.gradientFilledButton_info.Visible = true;
			this.gradientFilledButton_save.Enabled = false;
			this.gradientFilledButton_save.Visible = false;
			this.gradientFilledButton_eingabe.Enabled = false;
			this.gradientFilledButton_eingabe.Visible = false;
			Application.DoEvents();
		}

		/// <summary>
		/// Four 80-pixel buttons (Back, Save, Print, Info) fill the 320-pixel row, and Eingabe is
		/// hidden. ErgebnisAnzeige uses this bar for the verdict panel of a run that can be saved.
		/// </summary>
		private void SetButtonBackSaveDruckenInfo()
		{
			this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 80, 36);
			this.gradientFilledButton_back.Refresh();
			this.gradientFilledButton_save.Bounds = new Rectangle(80, 0, 80, 36);
			this.gradientFilledButton_save.Refresh();
			this.gradientFilledButton_drucken.Bounds = new Rectangle(160, 0, 80, 36);
			this.gradientFilledButton_drucken.Refresh();
			this.gradientFilledButton_info.Bounds = new Rectangle(240, 0, 80, 36);
			this.gradientFilledButton_info.Refresh();
			this.gradientFilledButton_back.Enabled = true;
			this.gradientFilledButton_back.Visible = true;
			this.gradientFilledButton_save.Enabled = true;
			this.gradientFilledButton_save.Visible = true;
			this.gradientFilledButton_drucken.Enabled = true;
			this.gradientFilledButton_drucken.Visible = true;
			this.gradientFilledButton_info.Enabled = true;
			this.gradientFilledButton_info.Visible = true;
			this.gradientFilledButton_eingabe.Enabled = false;
			this.gradientFilledButton_eingabe.Visible = false;
			Application.DoEvents();
		}

		/// <summary>
		/// Five-button bar for the results panel of a run that can be saved. The widths 62, 68, 64,
		/// 64 and 62 add up to 320, and Eingabe is included so the remark can be edited.
		/// </summary>
		private void SetButtonBackSaveDruckenEingabeInfo()
		{
			this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 62, 36);
			this.gradientFilledButton_back.Refresh();
			this.gradientFilledButton_save.Bounds = new Rectangle(62, 0, 68, 36);
			this.gradientFilledButton_save.Refresh();
			this.gradientFilledButton_drucken.Bounds = new Rectangle(130, 0, 64, 36);
			this.gradientFilledButton_drucken.Refresh();
			this.gradientFilledButton_eingabe.Bounds = new Rectangle(194, 0, 64, 36);
			this.gradientFilledButton_eingabe.Refresh();
			this.gradientFilledButton_info.Bounds = new Rectangle(258, 0, 62, 36);
			this.gradientFilledButton_info.Refresh();
			this.gradientFilledButton_back.Enabled = true;
			this.gradientFilledButton_back.Visible = true;
			this.gradientFilledButton_eingabe.Enabled = true;
			this.gradientFilledButton_eingabe.Visible = true;
			this.gradientFilledButton_save.Enabled = true;
			this.gradientFilledButton_save.Visible = true;
			this.gradientFilledButton_info.Enabled = true;
			this.gradientFilledButton_info.Visible = true;
			Application.DoEvents();
		}

		/// <summary>
		/// Packs the radio buttons into bits: bit 0 wiederholung, bit 1 aenderung, bit 2
		/// instandsetzung, bit 3 eingang. With only aenderung checked the result is 2; with only
		/// eingang it is 8.
		/// </summary>
		private uint SetMaskeGerPruefung()
		{
			uint num = 0u;
			num |= Convert.ToUInt32(this.radioButton_ger_wiederholung.Checked);
			num |= Convert.ToUInt32(this.radioButton_ger_aenderung.Checked) << 1;
			num |= Convert.ToUInt32(this.radioButton_ger_instandsetzung.Checked) << 2;
			return num | Convert.ToUInt32(this.radioButton_ger_eingang.Checked) << 3;
		}

		/// <summary>
		/// Reverses SetMaskeGerPruefung: each radio button takes its own bit, so 4 checks
		/// instandsetzung and sets the other three false. A value of 0 unchecks all four.
		/// </summary>
		private void SetRadioButtonGerPruefung(uint ger_pruefung)
		{
			this.radioButton_ger_wiederholung.Checked = Convert.ToBoolean(ger_pruefung & 1u);
			this.radioButton_ger_aenderung.Checked = Convert.ToBoolean(ger_pruefung >> 1 & 1u);
			this.radioButton_ger_instandsetzung.Checked = Convert.ToBoolean(ger_pruefung >> 2 & 1u);
			this.radioButton_ger_eingang.Checked = Convert.ToBoolean(ger_pruefung >> 3 & 1u);
		}
	}
}
