/*
 * Shows a small help browser: a list of topics up to three levels deep and, for a chosen topic, a
 * read-only text with an optional picture. The constructor either builds the top-level list or,
 * when given one specific topic identifier, marks the form to jump straight to that topic's text
 * once it is activated. List builders fill the list box and a parallel identifier array. The
 * selection handler copies the chosen identifier and row into slots for the current level. OK then
 * either descends one level by rebuilding the list or renders the text, and Back climbs up again
 * or ends the dialog. All navigation state lives in static fields, so every instance shares it and
 * it keeps its values between openings.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Miteza
{
    public partial class HilfeForm : Form
    {
        #region VARIABLEN
        /// <summary>
        /// Identifier of the topic selected at each level, indexed by hilfe_stufe. OK descends at
        /// most twice, from level 0 and from level 1, so only slots 0 to 2 are reached through
        /// navigation.
        /// </summary>
        static int[] hilfe_kenner = new int[5];
        /// <summary>
        /// Row selected at each level, kept so that Back can rebuild a parent list with the same
        /// entry highlighted. For example, selecting row 6 at level 0, pressing OK and then Back
        /// highlights row 6 again.
        /// </summary>
        static int[] hilfe_index = new int[5];

        /// <summary>
        /// Maps each list-box row to its topic identifier. Every list builder writes entry
        /// Items.Count - 1 right after adding a row, so row n and listen_kenner[n] correspond for
        /// the list being shown. The longest list has 12 rows, well within 50. Entries beyond the
        /// current row count keep values from earlier lists, but no row can select them.
        /// </summary>
        static int[] listen_kenner = new int[50];

        /// <summary>
        /// Current depth in the topic tree: 0 is the main list, 1 is a sub-list opened from it, and
        /// 2 is a sub-list opened from the Setup list.
        /// </summary>
        static int hilfe_stufe = 0;
        /// <summary>
        /// True when the form was opened for one specific topic rather than for browsing. In that
        /// mode activation shows the topic's text directly, and Back ends the dialog instead of
        /// returning to a list.
        /// </summary>
        static bool text_direckt = false;

        //------------------------------------------
        #endregion VARIABLEN

        //------------------------------------------
        #region METHODEN
        public HilfeForm(int text_index)
        {
            //
            // Erforderlich für die Unterstützung des Windows Form-Designers
            //
            InitializeComponent();
            // Passes this form and HilfeForm_Activated to the main form. The designer file also
            // attaches the same handler to the Activated event.
            MainForm.AktiviertJeAnzeige(this, HilfeForm_Activated);

            #region SCREEN
            //----------------------------
            this.Width = 320;
            // Replaces the designer's 638 by 455 layout with a fixed 320 by 240 window. Every
            // control rectangle below is set again to fit that size.
            this.Height = 240;

            // Captions are looked up by key through Program.Texte, not taken from the designer's
            // literal strings.
            this.Text = Program.Texte.GetString("hilfs_frm_str");

            //----------------- Panel_main_auswahl
            this.listBox_hilfe_auswahl.Bounds = new Rectangle(0, 0, 320, 180);

            //----------------- Panel_main_tasten
            this.panel_main_tasten.Bounds = new Rectangle(0, 179, 320, 36);

            // The button bar sits at y 179, under the 180-pixel-high content area. Back starts in
            // its narrow 107-pixel slot; AuswahlButtonOff widens it while a text is shown.
            this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 107, 36);
            // Gradient colors come from Konstanten and replace the colors set in the designer
            // file.
            this.gradientFilledButton_back.StartColor = Konstanten.BackButtonStartColor;
            this.gradientFilledButton_back.EndColor = Konstanten.BackButtonEndColor;
            this.gradientFilledButton_back.Text = Program.Texte.GetString("button_back_str");

            // The picture/text toggle covers x 250 to 320, which overlaps the right-arrow slot
            // from 248 to 318. AuswahlButtonOn and AuswahlButtonOff always make exactly one of the
            // two visible.
            this.gradientFilledButton_bild_text.Bounds = new Rectangle(250, 0, 70, 36);
            this.gradientFilledButton_bild_text.StartColor = Konstanten.BildTextButtonStartColor;
            this.gradientFilledButton_bild_text.EndColor = Konstanten.BildTextButtonEndColor;
            this.gradientFilledButton_bild_text.Text = Program.Texte.GetString("button_bild_str");

            // Left, OK and right follow Back without gaps: 107 to 177, 177 to 248 (OK is 71 pixels
            // wide), and 248 to 318.
            this.gradientFilledButton_left.Bounds = new Rectangle(107, 0, 70, 36);
            this.gradientFilledButton_left.StartColor = Konstanten.LeftButtonStartColor;
            this.gradientFilledButton_left.EndColor = Konstanten.LeftButtonEndColor;

            this.gradientFilledButton_ok.Bounds = new Rectangle(177, 0, 71, 36);
            this.gradientFilledButton_ok.StartColor = Konstanten.OkButtonStartColor;
            this.gradientFilledButton_ok.EndColor = Konstanten.OkButtonEndColor;

            // The right arrow shares the last slot with the picture toggle, as described above.
            this.gradientFilledButton_right.Bounds = new Rectangle(248, 0, 70, 36);
            this.gradientFilledButton_right.StartColor = Konstanten.RightButtonStartColor;
            this.gradientFilledButton_right.EndColor = Konstanten.RightButtonEndColor;

            //------------------ panel_main_auswahl
            this.panel_main_auswahl.Bounds = new Rectangle(0, 0, 320, 180);

            //------------------ panel_text_box
            this.panel_text_box.Bounds = new Rectangle(0, 0, 320, 180);
            // The selection panel, the text panel and the picture box all use the same rectangle
            // at 0,0. Visibility decides which one the user sees, and the list is shown first.
            this.panel_text_box.Visible = false;

            //------------------ hilfe_pictureBox
            this.hilfe_pictureBox.Bounds = new Rectangle(0, 0, 320, 180);
            // The picture box starts hidden and appears only through the picture/text toggle. It
            // is the first entry in the form's Controls collection, so it lies in front of the
            // text when it is visible.
            this.hilfe_pictureBox.Visible = false;

            //-----------------------------
            #endregion
            //----------------------------
            hilfe_kenner[hilfe_stufe] = text_index;
            // Records the requested topic and row 0 in the slots of whatever level the static
            // hilfe_stufe holds at this point.
            hilfe_index[hilfe_stufe] = 0;

            // The ALLGEMEIN identifier means browsing. Any other identifier is treated as a direct
            // request for that topic's text.
            if (text_index == Konstanten.ALLGEMEIN)
            {
                text_direckt = false;
                // Selecting row 0 raises SelectedIndexChanged. The handler writes ALLGEMEIN and
                // index 0 into the same slots again, so they agree with the list.
                SetMainAuswahlListe(0);
            }
            else
            {
                // No list is built in this mode. HilfeForm_Activated renders the stored identifier
                // and hides the arrows and OK.
                text_direckt = true;
            }            
        }

        ~HilfeForm()
        {
            // The finalizer calls the public Dispose, which runs the Dispose(bool) override in the
            // designer file.
            this.Dispose();
        }       
        //----------------------------------------------
        private void HilfeForm_Load(object sender, EventArgs e)
        {
            // Replaces the image loaded from the form's resources with help image 0 from the main
            // form's image list. This ensures a picture exists before any topic sets its own.
            SetPictureBox(0);
        }

        /// <summary>
        /// Runs on every activation, not just the first. Each time the form regains focus, Back is
        /// enabled again and a directly requested topic is rendered again. This is also the step
        /// that first shows such a topic.
        /// </summary>
        private void HilfeForm_Activated(object sender, EventArgs e)
        {
            MainForm.WaitCursorClr();

            // button_back_Click disables Back just before it ends the dialog. Enabling it here
            // makes it usable again when the form is activated anew.
            this.gradientFilledButton_back.Enabled = true;
            this.gradientFilledButton_back.Visible = true;
            
            if (text_direckt == true)
            {
                // Renders the identifier stored for the current level. SetAusgabeText also swaps
                // the selection panel for the text panel.
                SetAusgabeText(hilfe_kenner[hilfe_stufe]);
                // Text layout: Back is widened, and the arrows and OK are replaced by the picture
                // toggle.
                AuswahlButtonOff();
            }
            else
            {
                // Browsing layout: Back, left, OK and right are shown, and the picture toggle is
                // hidden.
                AuswahlButtonOn();
            }
        }

        private void HilfeForm_Deactivate(object sender, EventArgs e)
        {
        }
        //------------------------------------------
        #region - AUSWAHL-LISTE
        /// <summary>
        /// Listen
        /// </summary>
        private void SetMainAuswahlListe(int listen_index)
        {
            // Builds the twelve-row top-level list. While the list is cleared, SelectedIndex is
            // -1, which the selection handler ignores. The stored slots therefore change only at
            // the final SelectedIndex assignment.
            this.listBox_hilfe_auswahl.Items.Clear();

            //----- ALLGEMEIN
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_allgem"));
            // Items.Count - 1 is the index of the row just added, here 0. The same pattern keeps
            // the identifier array aligned for every following row.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.ALLGEMEIN;

            //----- GERAET IN BETRIEB
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_geraet_in_betrieb"));
            // GERAET_IN_BETRIEB has no case in the level-0 switch of button_ok_Click. OK on it
            // shows its text directly, as it does for ALLGEMEIN and PC.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.GERAET_IN_BETRIEB;

            //----- MESSUNGEN
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_messungen_701_702"));
            // MESSUNGEN and MESSUNGEN_MANUELL are separate rows. OK opens SetMessungenAuswahlListe
            // for the first and SetMessungenManuellAuswahlListe for the second.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_messungen"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_MANUELL;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_auto_messungen"));
            // AUTO appears here and again as the first row of its own sub-list. At level 0, OK on
            // AUTO opens the sub-list. At level 1 the same identifier falls to the default branch
            // and shows the group's text.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.AUTO;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pruefablaeufe"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PRUEFABLAUF;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_auswahl_setup"));
            // SETUP is the only top-level entry whose sub-list leads one level deeper, to the
            // database, system and expert lists.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.SETUP;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_auswahl_datenbank"));
            // DATENBANK opens SetDBAuswahlListe at level 1. The Setup list reaches the same list
            // at level 2 through DATENBANK_SETUP.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DATENBANK;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_auswahl_pc"));
            // PC ends in text immediately, and SetAusgabeText gives it picture 0.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PC;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_auswahl_barcode_leser"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.BARCODE_LESER;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_auswahl_rfid_leser"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.RFID_LESER;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_auswahl_drucker"));
            // Row 11, the last. The listen_index passed in must lie between 0 and 11, because
            // ListBox rejects a SelectedIndex outside its rows. Callers pass 0 or a row remembered
            // in hilfe_index.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DRUCKER;

            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetMessungenAuswahlListe(int listen_index)
        {
            // Six measurement topics. The first row is MESSUNGEN_ALLGEMEIN, not the parent
            // MESSUNGEN, so OK on it shows the general measurement text.
            this.listBox_hilfe_auswahl.Items.Clear();

            //----- MESSUNGEN
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_messung_allgemein"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_ALLGEMEIN;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_sichtkont"));
            // The visual-check topic picks its picture from the protection-class and
            // measuring-module status in SetAusgabeText.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_SICHTKONTROLLE;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_anschluss_test"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_ANSCHLUSSTEST;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_rpe_701_702"));
            // The three 701_702 rows choose their picture in SetAusgabeText, depending on whether
            // the USB measuring module is reported.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_RPE_701_702;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_riso_701_702"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_RISO_701_702;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_iabl_701_702"));
            // Row 5, the last. None of these identifiers is matched in the level-1 switch of
            // button_ok_Click, so OK shows their text.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_IABL_701_702;

            
            
            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetMessungenManuellAuswahlListe(int listen_index)
        {
            // Ten manual-measurement topics. The level-1 switch of button_ok_Click matches none of
            // them, so OK on any row shows its text.
            this.listBox_hilfe_auswahl.Items.Clear();

            //----- MESSUNGEN-SPEZIELLE
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_manuelle_messung"));
            // The overview row of this group always gets picture 8.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_MANUELL_ALLGEMEIN;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_rpe"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_RPE;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_riso"));
            // MESSUNGEN_RISO has the most detailed picture selection in SetAusgabeText. It depends
            // on test sequence, protection class, module and RISO mode.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_RISO;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_ipe"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_IPE;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_iber"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_IBER;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_iabl"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_IABL;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pabl"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_PABL;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_funkt"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_FUNKTIONSPRUEFUNG;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_kabel"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_KABEL;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pelv"));
            // Row 9, the last of this list.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.MESSUNGEN_SK_MERKER_PELV;

            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetAutoAuswahlListe(int listen_index)
        {
            // Five rows, reached from AUTO at level 1. OK on any of them shows text.
            this.listBox_hilfe_auswahl.Items.Clear();
           
            //----- AUTO MESSUNGEN
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_auto"));
            // The first row repeats AUTO, so the overview text of the group can be reached from
            // inside it.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.AUTO;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_suche_ger"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.SUCHEN;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_new_ger_db"));
            // The same identifier and caption key also appear in the database list.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.NEUEN_PRUEFLING;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_new_pruefer"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.NEUER_PRUEFER;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_kunden_auswahl"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.KUNDEN;

            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetPruefablaufAuswahlListe(int listen_index)
        {
            // Six test-sequence topics. SetAusgabeText sets no picture for any of them, so the
            // picture box keeps the image of the previous topic.
            this.listBox_hilfe_auswahl.Items.Clear();
            
            //----- PRUEFABLAUF
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pruefablauf"));
            // The first row repeats PRUEFABLAUF. At level 1 it falls to the default branch and
            // shows the overview text.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PRUEFABLAUF;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pruefabl_701_sk1"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PRUEFABLAUF_701_SK1;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pruefabl_701_sk2"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PRUEFABLAUF_701_SK2;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pruefabl_701_sk3"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PRUEFABLAUF_701_SK3;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pruefabl_751_sk1"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PRUEFABLAUF_751_SK1;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pruefabl_751_sk2"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PRUEFABLAUF_751_SK2;

            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetSetupAuswahlListe(int listen_index)
        {
            // Seven setup topics. DATENBANK_SETUP, SYSTEM and EXPERTEN_EINSTELLUNGEN are matched
            // by the level-1 switch in button_ok_Click and open level-2 lists. The other four rows
            // show text.
            this.listBox_hilfe_auswahl.Items.Clear();
            
            //---- SETUP
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_setup"));
            // The first row repeats SETUP. Because it is not one of the three level-1 cases, OK
            // shows the setup overview.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.SETUP;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_grenzw_setup"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.GRENZWERTVORGABEN;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_sys_setup"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.SYSTEM;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_db_setup"));
            // Row 2. After visiting the database list, Back rebuilds this list with row 2
            // highlighted, taken from hilfe_index[1].
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DATENBANK_SETUP;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_exp_sys_setup"));
            // Row 4. Entering the expert list from here and then pressing Back restores row 4, and
            // hilfe_kenner[1] still holds EXPERTEN_EINSTELLUNGEN.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.EXPERTEN_EINSTELLUNGEN;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_sys_date_time"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.SYSTEM_DATE_TIME;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_sys_kalibrierung"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.SYSTEM_KALIBRIEREN;

            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetDBAuswahlListe(int listen_index)
        {
            // Eleven database topics, reached by two paths. DATENBANK at level 0 shows this list
            // at level 1, and DATENBANK_SETUP at level 1 shows it at level 2. Back therefore
            // returns to the main list in the first case and to the Setup list in the second.
            this.listBox_hilfe_auswahl.Items.Clear();

            //----- DATENBANK
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_datenbank"));
            // At either depth the first row's identifier is not a group case in button_ok_Click,
            // so OK shows the database overview text.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DATENBANK;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_db_inhalt"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DATENBANK_INHALT;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_db_anlegen"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DATENBANK_NEUANLEGEN;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_new_db"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.NEUE_DATENBANK;
            
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_new_kunde"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.NEUER_KUNDE;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_new_ger_db"));
            // NEUEN_PRUEFLING also appears in the Auto list with the same caption key.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.NEUEN_PRUEFLING;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_db_bearbeiten"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DATENBANK_BEARBEITEN;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_db_kunde"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DATENBANK_KUNDE;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_db_pruefling"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DATENBANK_PRUEFLING;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_db_empfehlung"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DATENBANK_EMPFEHLUNGEN;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_db_sichern"));
            // Row 10, the last.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DB_SICHERN;

            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetSystemAuswahlListe(int listen_index)
        {
            // Five system topics, shown at level 2 from the Setup list.
            this.listBox_hilfe_auswahl.Items.Clear();
            
            //---- SYSTEM SETUP - KOMMUNIKATION
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_sys_setup"));
            // The first row repeats SYSTEM. At level 2 every identifier goes to the default
            // branch, so this shows the system overview text.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.SYSTEM;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_sys_dat"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.SYSTEM_DAT;
            
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_default_werte"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DEFAULT_WERTE;
             
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_sprach_setup"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.SPRACH_SETUP;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_passwort_setup"));
            // Row 4, the last.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PASSWORT_SETUP;

            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetExpertenAuswahlListe(int listen_index)
        {
            // Seven expert topics, shown at level 2 from the Setup list.
            this.listBox_hilfe_auswahl.Items.Clear();

            //--- EXPERTEN EINSTELLUNGEN
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_exp_sys_setup"));
            // The first row repeats EXPERTEN_EINSTELLUNGEN and shows the expert overview text at
            // level 2.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.EXPERTEN_EINSTELLUNGEN;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_sys_gw"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.GRENZWERTVORGABEN_EXPERTE;
            
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pruefabl"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PRUEFABLAEUFE_EXPERTE;
            
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_pruef_firma"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.PRUEFLISTE_FIRMA;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_boot_contr"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.BOOT_KONTROLLER_EXPERTE;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_boot_ce"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.BOOT_CE_EXPERTE;
           
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_sys_reset"));
            // Row 6, the last.
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.SYSTEM_LOESCHEN;

            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetBarcodeLeserAuswahlListe(int listen_index)
        {
            // Four barcode-reader topics. SetAusgabeText gives every one of them picture 17.
            this.listBox_hilfe_auswahl.Items.Clear();
            
            //----- BARCODE LESER
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_barcode_leser"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.BARCODE_LESER;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_barcode_spez"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.BARCODE_SPEZIELLE;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_barcode_bedienung"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.BARCODE_BEDIENUNG;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_barcode_prog"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.BARCODE_PROGRAMMIERUNG;

            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetRfidLeserAuswahlListe(int listen_index)
        {
            // Three RFID-reader topics. SetAusgabeText gives each of them picture 18.
            this.listBox_hilfe_auswahl.Items.Clear();

            //----- RFID LESER
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_rfid_leser"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.RFID_LESER;
            
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_rfid_spez"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.RFID_SPEZIELLE;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_rfid_bedienung"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.RFID_BEDIENUNG;
                        
            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }

        /// <summary>
        /// Liste
        /// </summary>
        private void SetDruckerAuswahlListe(int listen_index)
        {
            // Five printer topics. SetAusgabeText gives each of them picture 19.
            this.listBox_hilfe_auswahl.Items.Clear();
            
            //----- DRUCKER
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_drucker"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DRUCKER;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_drucker_batt"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DRUCKER_BATTERIE;
            
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_drucker_papier"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DRUCKER_ROLLE_WECHSEL;
            
            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_drucker_spez"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DRUCKER_SPEZIELLE;

            this.listBox_hilfe_auswahl.Items.Add(Program.Texte.GetString("hilfs_frm_str_liste_drucker_bedienung"));
            listen_kenner[this.listBox_hilfe_auswahl.Items.Count - 1] = Konstanten.DRUCKER_BEDIENUNG;                       
            
            //-------------------
            this.listBox_hilfe_auswahl.SelectedIndex = listen_index;
        }
        #endregion - AUSWAHL-LISTE
        //------------------------------------------
        #region - BUTTON-EVENTS
        private void button_back_Click(object sender, EventArgs e)
        {
            // Leaving any view hides the picture and resets the toggle label to the picture
            // caption. The next text therefore opens with the text in front.
            this.hilfe_pictureBox.Visible = false;
            this.gradientFilledButton_bild_text.Text = Program.Texte.GetString("button_bild_str");
            
            // Two states count as being in a list: the selection panel is visible, or the form was
            // opened for one topic, whose text stands in for the list. Otherwise a text opened
            // while browsing is showing, and Back returns to the list at the same level.
            if ((panel_main_auswahl.Visible == true) || (text_direckt == true))
            {
                if (hilfe_stufe == 0)
                {
                    // At the top level Back is disabled here and ends the dialog.
                    // HilfeForm_Activated enables it again on the next activation.
                    gradientFilledButton_back.Enabled = false;

                    // Setting DialogResult on a form shown with ShowDialog closes that form and
                    // returns Abort to the caller.
                    this.DialogResult = DialogResult.Abort;
                }
                else
                {
                    if (hilfe_stufe == 1)
                    {
                        // Every level-1 list is opened from the main list, so going back rebuilds
                        // it at the row stored in hilfe_index[0]. The rebuild raises the selection
                        // event while hilfe_stufe is still 1, so that write lands in the level
                        // being left and the parent's slots stay unchanged.
                        SetMainAuswahlListe(hilfe_index[hilfe_stufe - 1]);
                    }
                    else if (hilfe_stufe == 2)
                    {
                        // Level-2 lists are opened only from the Setup list, so going back
                        // rebuilds it at the row stored in hilfe_index[1].
                        SetSetupAuswahlListe(hilfe_index[hilfe_stufe - 1]);
                    }
                    // The level is decremented after the rebuild, which keeps the rebuild's
                    // selection event out of the parent slot. Example: from level 2 with
                    // hilfe_index[1] = 4, Setup is rebuilt at row 4, and only then does the level
                    // become 1.
                    hilfe_stufe --;
                }
            }
            else
            {
                // This leaves a text that was opened while browsing. hilfe_stufe and the stored
                // slots are not changed, so the list still highlights the row whose text was
                // shown.
                AuswahlButtonOn();
                panel_main_auswahl.Visible = true;
                panel_text_box.Visible = false;
            }            
        }
        //------------------------------------
        private void button_left_Click(object sender, EventArgs e)
        {
            // Moves one row up. At row 0, or with no selection (-1), nothing happens. Each move
            // raises SelectedIndexChanged, which updates the slots of the current level.
            if (this.listBox_hilfe_auswahl.SelectedIndex > 0)
            {
                this.listBox_hilfe_auswahl.SelectedIndex--;
            }
        }

        private void button_rihgt_Click(object sender, EventArgs e)
        {
            // Moves one row down unless the last row is selected. For an empty list, Count - 1 is
            // -1 and the first test already stops the move.
            if ((this.listBox_hilfe_auswahl.Items.Count > 0)
                    && (this.listBox_hilfe_auswahl.SelectedIndex < (this.listBox_hilfe_auswahl.Items.Count - 1)))
            {
                this.listBox_hilfe_auswahl.SelectedIndex++;
            }
        }
        //----------------- Panel_main_tasten
        private void gradientFilledButton_bild_Click(object sender, EventArgs e)
        {
            // Toggles the picture in front of the text. The label names what the next press will
            // show: the picture caption while text is visible, the text caption while the picture
            // is visible.
            if (this.hilfe_pictureBox.Visible == true)
            {
                this.gradientFilledButton_bild_text.Text = Program.Texte.GetString("button_bild_str");
                this.hilfe_pictureBox.Visible = false;
            }
            else
            {
                this.gradientFilledButton_bild_text.Text = Program.Texte.GetString("button_text_str");
                this.hilfe_pictureBox.Visible = true;
            }
        }

        /// <summary>
        /// OK acts on the identifier stored for the current level by the selection handler, not on
        /// the list box directly. For group entries the level is raised first and the sub-list is
        /// then built from row 0. That way the new list's selection event writes into the new
        /// level's slots, and the parent's choice is kept for Back.
        /// </summary>
        private void button_ok_Click(object sender, EventArgs e)
        {
            switch (hilfe_stufe)
            {
                case 0:
                    // At level 0, nine group identifiers open sub-lists. ALLGEMEIN,
                    // GERAET_IN_BETRIEB and PC fall to the default branch and show their text.
                    switch (hilfe_kenner[hilfe_stufe])
                    {
                        case Konstanten.MESSUNGEN:
                            hilfe_stufe++;
                            SetMessungenAuswahlListe(0);
                            break;
                        case Konstanten.MESSUNGEN_MANUELL:
                            hilfe_stufe++;
                            SetMessungenManuellAuswahlListe(0);
                            break;
                        case Konstanten.AUTO:
                            hilfe_stufe++;
                            SetAutoAuswahlListe(0);
                            break;
                        case Konstanten.PRUEFABLAUF:
                            hilfe_stufe++;
                            SetPruefablaufAuswahlListe(0);
                            break;
                        case Konstanten.SETUP:
                            hilfe_stufe++;
                            SetSetupAuswahlListe(0);
                            break;
                        case Konstanten.BARCODE_LESER:
                            hilfe_stufe++;
                            SetBarcodeLeserAuswahlListe(0);
                            break;
                        case Konstanten.RFID_LESER:
                            hilfe_stufe++;
                            SetRfidLeserAuswahlListe(0);
                            break;
                        case Konstanten.DRUCKER:
                            hilfe_stufe++;
                            SetDruckerAuswahlListe(0);
                            break;
                        case Konstanten.DATENBANK:
                            hilfe_stufe++;
                            SetDBAuswahlListe(0);
                            break;
                        default:
                            // Switches the buttons to the text layout, then writes the text.
                            // SetAusgabeText also hides the list and shows the text panel.
                            AuswahlButtonOff();
                            SetAusgabeText(hilfe_kenner[hilfe_stufe]);
                            break;
                    }
                    break;
                case 1:
                    // At level 1 only the three Setup groups descend further. Every other
                    // identifier shows its text, including the group heading repeated in the first
                    // row of each sub-list.
                    switch (hilfe_kenner[hilfe_stufe])
                    {
                        case Konstanten.DATENBANK_SETUP:
                            hilfe_stufe++;
                            SetDBAuswahlListe(0);
                            // Database setup reuses the same list as the top-level DATENBANK
                            // entry, one level deeper.
                            break;
                        case Konstanten.SYSTEM:
                            hilfe_stufe++;
                            SetSystemAuswahlListe(0);
                            break;
                        case Konstanten.EXPERTEN_EINSTELLUNGEN:
                            hilfe_stufe++;
                            SetExpertenAuswahlListe(0);
                            break;
                        default:
                            AuswahlButtonOff();
                            SetAusgabeText(hilfe_kenner[hilfe_stufe]);
                            break;
                    }
                    break;
                case 2:
                    // Level 2 has no deeper lists, so any identifier shows its text. A level above
                    // 2 matches no case, and OK then does nothing.
                    switch (hilfe_kenner[hilfe_stufe])
                    {
                        default:
                            AuswahlButtonOff();
                            SetAusgabeText(hilfe_kenner[hilfe_stufe]);
                            break;
                    }
                    break;
            }
        }
        #endregion - BUTTON-EVENTS
        //------------------------------------------
        #region - DROP EVENT
        private void listBox_main_auswahl_SelectedIndexChanged(object sender, EventArgs e)
        {
            // A negative index occurs while a list is cleared or empty. Returning early keeps the
            // stored identifier and row from being overwritten with an invalid row.
            if (this.listBox_hilfe_auswahl.SelectedIndex < 0)
            {
                return;
            }
            // Translates the row through the parallel array. For example, row 3 of the main list
            // stores MESSUNGEN_MANUELL in hilfe_kenner[hilfe_stufe].
            hilfe_kenner[hilfe_stufe] = listen_kenner[this.listBox_hilfe_auswahl.SelectedIndex];
            // The row number is kept as well, so Back can restore the highlight in a parent list.
            hilfe_index[hilfe_stufe] = this.listBox_hilfe_auswahl.SelectedIndex;
        }
        //---------------
        #endregion - DROP EVENT
        //------------------------------------------
        #region - ANZEIGE
        /// <summary>
        /// Anzeige mit Text
        /// </summary>
        private void SetAusgabeText(int mytext_index)
        {
            // Looks up the help text for a topic identifier. For device and measurement topics it
            // also chooses a picture index from the main form's help image list. An identifier
            // without a case gets an empty text.
            switch (mytext_index)
            {
                // The literal 99 shows the general text, a line of five dashes, and the RPE
                // 701/702 text, separated by CR LF breaks. C# rejects duplicate case labels, so
                // none of the Konstanten values used below equals 99.
                case 99:
                        this.textBox_hilfe.Text = (Program.Texte.GetString("hilfs_frm_str_text_allgem") + "\r\n-----\r\n" 
                            + Program.Texte.GetString("hilfs_frm_str_text_rpe_701_702"));
                    SetPictureBox(0);
                    break;
                case Konstanten.ALLGEMEIN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_allgem");
                    SetPictureBox(0);
                    break;
                case Konstanten.PC:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pc");
                    SetPictureBox(0);
                    break;
                case Konstanten.BARCODE_LESER:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_barcode_leser");
                    // All four barcode topics share picture 17, in the same way the RFID topics
                    // share 18 and the printer topics share 19.
                    SetPictureBox(17);
                    break;
                case Konstanten.BARCODE_SPEZIELLE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_barcode_spez");
                    SetPictureBox(17);
                    break;
                case Konstanten.BARCODE_BEDIENUNG:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_barcode_bedienung");
                    SetPictureBox(17);
                    break;
                case Konstanten.BARCODE_PROGRAMMIERUNG:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_barcode_prog");
                    SetPictureBox(17);
                    break;
                case Konstanten.RFID_LESER:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_rfid_leser");
                    SetPictureBox(18);
                    break;
                case Konstanten.RFID_SPEZIELLE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_rfid_spez");
                    SetPictureBox(18);
                    break;
                case Konstanten.RFID_BEDIENUNG:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_rfid_bedienung");
                    SetPictureBox(18);
                    break;
                case Konstanten.DRUCKER:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_drucker");
                    SetPictureBox(19);
                    break;
                case Konstanten.DRUCKER_BATTERIE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_drucker_batt");
                    SetPictureBox(19);
                    break;
                case Konstanten.DRUCKER_ROLLE_WECHSEL:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_drucker_papier");
                    SetPictureBox(19);
                    break;
                case Konstanten.DRUCKER_SPEZIELLE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_drucker_spez");
                    SetPictureBox(19);
                    break;
                case Konstanten.DRUCKER_BEDIENUNG:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_drucker_bedienung");
                    SetPictureBox(19);
                    break;
                case Konstanten.MESSUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_messungen");
                    SetPictureBox(0);
                    break;
                case Konstanten.MESSUNGEN_ALLGEMEIN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_messung_allgemein");
                    SetPictureBox(0);
                    break;
                case Konstanten.MESSUNGEN_SICHTKONTROLLE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_sichtkont");
                    // Picture 0 is set first as the fallback and is then replaced according to the
                    // device status. The checks are ordered, and the first one that holds wins.
                    SetPictureBox(0);
                    // With the USB measuring module, SK1_701 gives picture 5 and SK2_702 gives 6;
                    // if neither holds, 0 stays. Without the module, SK1_701 keeps 0, SK2_702
                    // gives 1 and SK1251 gives 4. Example: module present, SK1_701 false, SK2_702
                    // true gives 6.
                    if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                    {
                        if (MainForm.myDaten.CheckSklStatus(Konstanten.SK1_701) == true)
                        {
                            SetPictureBox(5);
                        }
                        else if (MainForm.myDaten.CheckSklStatus(Konstanten.SK2_702) == true)
                        {
                            SetPictureBox(6);
                        }
                    }
                    else if (MainForm.myDaten.CheckSklStatus(Konstanten.SK1_701) == true)
                    {
                        SetPictureBox(0);
                    }
                    else if (MainForm.myDaten.CheckSklStatus(Konstanten.SK2_702) == true)
                    {
                        SetPictureBox(1);
                    }
                    else if (MainForm.myDaten.CheckSklStatus(Konstanten.SK1251) == true)
                    {
                        SetPictureBox(4);
                    }
                    break;
                case Konstanten.MESSUNGEN_ANSCHLUSSTEST:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_anschlusstest");
                    SetPictureBox(0);
                    break;
                case Konstanten.MESSUNGEN_RPE_701_702:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_rpe_701_702");
                    // RPE 701/702 uses picture 6 with the USB measuring module and 3 without it.
                    // The manual RPE topic further down makes the same choice.
                    if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                    {
                        SetPictureBox(6);
                    }
                    else
                    {
                        SetPictureBox(3);
                    }
                    break;
                case Konstanten.MESSUNGEN_RISO_701_702:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_riso_701_702");
                    // RISO 701/702 and IABL 701/702 both use picture 5 with the module and 0
                    // without it.
                    if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                    {
                        SetPictureBox(5);
                    }
                    else
                    {
                        SetPictureBox(0);
                    }
                    break;
                case Konstanten.MESSUNGEN_IABL_701_702:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_iabl_701_702");
                    if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                    {
                        SetPictureBox(5);
                    }
                    else
                    {
                        SetPictureBox(0);
                    }
                    break;
                case Konstanten.GERAET_IN_BETRIEB:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_ger_in_betrieb");
                    SetPictureBox(0);
                    break;
                case Konstanten.MESSUNGEN_MANUELL_ALLGEMEIN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_man_test");
                    // The manual-measurement overview always uses picture 8.
                    SetPictureBox(8);
                    break;
                case Konstanten.MESSUNGEN_RPE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_rpe");
                    if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                    {
                        SetPictureBox(6);
                    }
                    else
                    {
                        SetPictureBox(3);
                    }
                    break;
                case Konstanten.MESSUNGEN_RISO:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_riso");
                    // Manual RISO starts from fallback 0. A PELV test sequence reported by
                    // CheckGerPruefAblauf is checked first and wins over every protection-class
                    // check. It gives 7 with the module or 10 without.
                    SetPictureBox(0);
                    if (MainForm.myDaten.CheckGerPruefAblauf(Konstanten.MESS_SK_MERKER_SK1_PELV) == true)
                    {
                        if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                        {
                            SetPictureBox(7);
                        }
                        else
                        {
                            SetPictureBox(10);
                        }
                    }
                    else if (MainForm.myDaten.CheckSklStatus(Konstanten.SK1_701) == true)
                    {
                        // SK1_701 with the module: either RISO mode, two-adapter or direct, gives
                        // 7, and neither mode gives 5.
                        if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                        {
                            if (MainForm.myDaten.CheckRisoStatus(Konstanten.RISO_2_ADAPTER) == true)
                            {
                                SetPictureBox(7);
                            }
                            else if (MainForm.myDaten.CheckRisoStatus(Konstanten.RISO_DIREKT) == true)
                            {
                                SetPictureBox(7);
                            }
                            else
                            {
                                SetPictureBox(5);
                            }
                        }
                        else
                        {
                            // SK1_701 without the module: two-adapter gives 9, direct gives 10,
                            // otherwise 0. Example: no PELV sequence, SK1_701 true, no module,
                            // RISO_2_ADAPTER false, RISO_DIREKT true gives 10.
                            if (MainForm.myDaten.CheckRisoStatus(Konstanten.RISO_2_ADAPTER) == true)
                            {
                                SetPictureBox(9);
                            }
                            else if (MainForm.myDaten.CheckRisoStatus(Konstanten.RISO_DIREKT) == true)
                            {
                                SetPictureBox(10);
                            }
                            else
                            {
                                SetPictureBox(0);
                            }
                        }
                    }
                    else if (MainForm.myDaten.CheckSklStatus(Konstanten.SK2_702) == true)
                    {
                        // SK2_702 with the module: two-adapter gives 14, direct gives 7, otherwise
                        // 6. Without the module the same checks give 9, 10 or 8.
                        if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                        {
                            if (MainForm.myDaten.CheckRisoStatus(Konstanten.RISO_2_ADAPTER) == true)
                            {
                                SetPictureBox(14);
                            }
                            else if (MainForm.myDaten.CheckRisoStatus(Konstanten.RISO_DIREKT) == true)
                            {
                                SetPictureBox(7);
                            }
                            else
                            {
                                SetPictureBox(6);
                            }
                        }
                        else
                        {
                            if (MainForm.myDaten.CheckRisoStatus(Konstanten.RISO_2_ADAPTER) == true)
                            {
                                SetPictureBox(9);
                            }
                            else if (MainForm.myDaten.CheckRisoStatus(Konstanten.RISO_DIREKT) == true)
                            {
                                SetPictureBox(10);
                            }
                            else
                            {
                                SetPictureBox(8);
                            }
                        }
                    }
                    else if (MainForm.myDaten.CheckSklStatus(Konstanten.SK1251) == true)
                    {
                        // SK1251 with the module shows 6, whatever the RISO mode. Without the
                        // module, two-adapter gives 12, direct gives 13, otherwise 11.
                        if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                        {
                            SetPictureBox(6);
                        }
                        else
                        {
                            if (MainForm.myDaten.CheckRisoStatus(Konstanten.RISO_2_ADAPTER) == true)
                            {
                                SetPictureBox(12);
                            }
                            else if (MainForm.myDaten.CheckRisoStatus(Konstanten.RISO_DIREKT) == true)
                            {
                                SetPictureBox(13);
                            }
                            else
                            {
                                SetPictureBox(11);
                            }
                        }
                    }
                    // If no protection-class check holds, the fallback picture 0 remains.
                    break;
                case Konstanten.MESSUNGEN_IPE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_ipe");
                    // IPE, IABL and IBER switch to picture 16 when the IPE_UEBERPRUEFEN
                    // measurement status is set. Otherwise they use 0, 6 and 1 respectively.
                    if (MainForm.myDaten.CheckMessStatus(Konstanten.IPE_UEBERPRUEFEN) == true)
                    {
                        SetPictureBox(16);
                    }
                    else
                    {
                        SetPictureBox(0);
                    }
                    break;
                case Konstanten.MESSUNGEN_IABL:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_iabl");
                    if (MainForm.myDaten.CheckMessStatus(Konstanten.IPE_UEBERPRUEFEN) == true)
                    {
                        SetPictureBox(16);
                    }
                    else
                    {
                        SetPictureBox(6);
                    }
                    break;
                case Konstanten.MESSUNGEN_PABL:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pabl");
                    // Leakage-power help always uses picture 7, whatever the status.
                    SetPictureBox(7);
                    break;
                case Konstanten.MESSUNGEN_IBER:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_iber");
                    if (MainForm.myDaten.CheckMessStatus(Konstanten.IPE_UEBERPRUEFEN) == true)
                    {
                        SetPictureBox(16);
                    }
                    else
                    {
                        SetPictureBox(1);
                    }
                    break;
                case Konstanten.MESSUNGEN_FUNKTIONSPRUEFUNG:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_funkt");
                    // Function test starts from fallback 0. SK1_701 gives 5 with the module and 0
                    // without it. SK2_702 gives 6 or 1. Other classes keep 0.
                    SetPictureBox(0);
                    if (MainForm.myDaten.CheckSklStatus(Konstanten.SK1_701) == true)
                    {
                        if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                        {
                            SetPictureBox(5);
                        }
                        else
                        {
                            SetPictureBox(0);
                        }
                    }
                    else if (MainForm.myDaten.CheckSklStatus(Konstanten.SK2_702) == true)
                    {
                        if (MainForm.myDaten.CheckSklStatus(Konstanten.USB_MESS_MODUL) == true)
                        {
                            SetPictureBox(6);
                        }
                        else
                        {
                            SetPictureBox(1);
                        }
                    }
                    break;
                case Konstanten.MESSUNGEN_SK_MERKER_PELV:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pelv");
                    // This case has no fallback call. SK1_701 or SK2_702 give 15 and SK1251 gives
                    // 4. With none of them, the previous picture stays.
                    if (MainForm.myDaten.CheckSklStatus(Konstanten.SK1_701) == true)
                    {
                        SetPictureBox(15);
                    }
                    else if (MainForm.myDaten.CheckSklStatus(Konstanten.SK2_702) == true)
                    {
                        SetPictureBox(15);
                    }
                    else if (MainForm.myDaten.CheckSklStatus(Konstanten.SK1251) == true)
                    {
                        SetPictureBox(4);
                    }
                    break;
                case Konstanten.MESSUNGEN_KABEL:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_kabel");
                    // Cable test always uses picture 2.
                    SetPictureBox(2);
                    break;
                case Konstanten.AUTO:
                    // From here on no case calls SetPictureBox. These topics keep the last picture
                    // set, either from an earlier topic or from HilfeForm_Load.
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_auto");
                    break;
                case Konstanten.SUCHEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_suche_ger");
                    break;
                case Konstanten.NEUANLEGEN:
                // Two identifiers share one text. Stacked case labels with no statements between
                // them are allowed to fall through in C#.
                case Konstanten.NEUAUFNAHME:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_new_ger");
                    break;
                case Konstanten.NEUER_PRUEFER:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_new_pruefer");
                    break;
                case Konstanten.KUNDEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_kunden_auswahl");
                    break;
                case Konstanten.PRUEFABLAUF:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pruefabl");
                    break;
                case Konstanten.PRUEFABLAUF_701_SK1:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pruefabl_701_sk1");
                    break;
                case Konstanten.PRUEFABLAUF_701_SK2:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pruefabl_701_sk2");
                    break;
                case Konstanten.PRUEFABLAUF_701_SK3:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pruefabl_701_sk3");
                    break;
                case Konstanten.PRUEFABLAUF_751_SK1:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pruefabl_751_sk1");
                    break;
                case Konstanten.PRUEFABLAUF_751_SK2:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pruefabl_751_sk2");
                    break;
                case Konstanten.SETUP:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_setup");
                    break;
                case Konstanten.GRENZWERTVORGABEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_grenzw_setup");
                    break;
                case Konstanten.RPE_EINSTELLUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_rpe_setup");
                    break;
                case Konstanten.RISO_EINSTELLUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_riso_setup");
                    break;
                case Konstanten.IPE_EINSTELLUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_iea_setup");
                    break;
                case Konstanten.IABL_EINSTELLUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_iabl_setup");
                    break;
                case Konstanten.IBER_EINSTELLUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_iber_setup");
                    break;
                case Konstanten.FUNKT_EINSTELLUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_funkt_setup");
                    break;
                case Konstanten.PELV_EINSTELLUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pelv_setup");
                    break;
                case Konstanten.KABEL_EINSTELLUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_kabel_setup");
                    break;
                case Konstanten.DATENBANK_SETUP:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_db_setup");
                    break;
                case Konstanten.DATENBANK:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_datenbank");
                    break;
                case Konstanten.DATENBANK_INHALT:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_db_inhalt");
                    break;
                case Konstanten.DATENBANK_NEUANLEGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_db_anlegen");
                    break;
                case Konstanten.NEUE_DATENBANK:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_new_db");
                    break;
                case Konstanten.NEUER_KUNDE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_new_kunde");
                    break;
                case Konstanten.DATENBANK_BEARBEITEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_db_bearbeiten");
                    break;
                case Konstanten.DATENBANK_KUNDE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_db_kunde");
                    break;
                case Konstanten.DATENBANK_PRUEFLING:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_db_pruefling");
                    break;
                case Konstanten.DATENBANK_EMPFEHLUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_db_empfehlung");
                    break;
                case Konstanten.DB_SICHERN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_db_sichern");
                    break;
                case Konstanten.SYSTEM:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_sys_setup");
                    break;
                case Konstanten.EXPERTEN_EINSTELLUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_exp_setup");
                    break;
                case Konstanten.SYSTEM_DATE_TIME:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_sys_date_time");
                    break;
                case Konstanten.SYSTEM_KALIBRIEREN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_sys_kalibrierung");
                    break;
                case Konstanten.SYSTEM_DAT:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_sys_dat");
                    break;
                case Konstanten.COM1:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_rs232_setup");
                    break;
                case Konstanten.SPRACH_SETUP:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_sprach_setup");
                    break;
                case Konstanten.PASSWORT_SETUP:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_passwort_setup");
                    break;
                case Konstanten.GRENZWERTVORGABEN_EXPERTE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_sys_gw");
                    break;
                case Konstanten.PRUEFABLAEUFE_EXPERTE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pruef_abl");
                    break;
                case Konstanten.PRUEFLISTE_FIRMA:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_pruef_firma");
                    break;
                case Konstanten.SYSTEM_LOESCHEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_sys_reset");
                    break;
                case Konstanten.DEFAULT_WERTE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_default_werte");
                    break;
                case Konstanten.BOOT_CE_EXPERTE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_boot_ce");
                    break;
                case Konstanten.BOOT_KONTROLLER_EXPERTE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_boot_contr");
                    break;
                default:
                    // An identifier without a case clears the text rather than keeping the
                    // previous one.
                    this.textBox_hilfe.Text = "";
                    break;
            }

            // Runs after every branch, default included. The list is hidden and the text panel
            // shown, and button_back_Click reads this state through panel_main_auswahl.Visible.
            panel_main_auswahl.Visible = false;
            panel_text_box.Visible = true;
        }
        //========================
        public void SetPictureBox(byte index)
        {
            // Any exception from disposing, the image lookup or the assignment is caught and
            // ignored, so callers never see a failure from changing the picture.
            try
            {
                // The current image is disposed before its replacement is assigned, which expects
                // an image to be present. The first call, from HilfeForm_Load, disposes the image
                // loaded from the designer resources.
                this.hilfe_pictureBox.Image.Dispose();
                this.hilfe_pictureBox.Image = MainForm.MainFormInstance.GetImageListHilfe(index);
                // Processes pending window messages at once, so the new picture is painted before
                // the caller continues.
                Application.DoEvents();
            }
            catch
            {
            }
        }

        //========================
        /// <summary>
        /// Liste
        /// </summary>
        private void SetMessungenAusgabeText(int mytext_index)
        {
            switch (mytext_index)
            {
                case Konstanten.MESSUNGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_messungen");
                    break;
                case Konstanten.MESSUNGEN_SICHTKONTROLLE:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_sichtkont");
                    break;
                case Konstanten.MESSUNGEN_RPE_701_702:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_rpe_701_702");
                    break;
                case Konstanten.MESSUNGEN_RISO_701_702:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_riso_701_702");
                    break;
                default:
                    this.textBox_hilfe.Text = "";
                    break;
            }
        }

        private void SetAutoAusgabeText(int mytext_index)
        {
            switch (mytext_index)
            {
                case Konstanten.AUTO:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_auto");
                    break;
                case Konstanten.NEUANLEGEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_new_ger");
                    break;
                case Konstanten.NEUER_PRUEFER:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_new_pruefer");
                    break;
                case Konstanten.KUNDEN:
                    this.textBox_hilfe.Text = Program.Texte.GetString("hilfs_frm_str_text_kunden_auswahl");
                    break;
                default:
                    this.textBox_hilfe.Text = "";
                    break;
            }
        }

        private void AuswahlButtonOn()
        {

            // Browsing layout: Back shrinks to its 107-pixel slot, and Refresh repaints it
            // immediately at the new bounds.
            this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 107, 36);
            this.gradientFilledButton_back.Refresh();
            // The picture toggle is hidden because the right arrow takes over the overlapping slot
            // at x 248.
            this.gradientFilledButton_bild_text.Enabled = false;
            this.gradientFilledButton_bild_text.Visible = false;
            this.gradientFilledButton_left.Enabled = true;
            this.gradientFilledButton_left.Visible = true;
            this.gradientFilledButton_ok.Enabled = true;
            this.gradientFilledButton_ok.Visible = true;
            this.gradientFilledButton_right.Enabled = true;
            this.gradientFilledButton_right.Visible = true;
        }

        private void AuswahlButtonOff()
        {
            // Text layout: Back grows to 250 pixels and covers the slots of the left arrow and OK,
            // which are hidden below. Refresh redraws it at its new width.
            this.gradientFilledButton_back.Bounds = new Rectangle(0, 0, 250, 36);
            this.gradientFilledButton_back.Refresh();
            // The picture toggle appears at x 250. The right arrow, which would overlap it, is
            // hidden a few lines further down.
            this.gradientFilledButton_bild_text.Enabled = true;
            this.gradientFilledButton_bild_text.Visible = true;
            this.gradientFilledButton_left.Enabled = false;
            this.gradientFilledButton_left.Visible = false;
            this.gradientFilledButton_ok.Enabled = false;
            this.gradientFilledButton_ok.Visible = false;
            this.gradientFilledButton_right.Enabled = false;
            this.gradientFilledButton_right.Visible = false;
        }
        //-----------------------------
        #endregion - ANZEIGE
        //------------------------------------------
        #endregion METHODEN
    }
}
