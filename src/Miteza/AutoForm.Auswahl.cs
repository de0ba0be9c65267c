/*
 * Handles customer and device selection on the automatic-test form. The arrow buttons step a
 * shared row index (MainForm.myMitezaDB.DBCountKundenRow) through customer records that share one
 * name. The OK button stores the chosen record in IniConfig and reloads the department list.
 * Choosing a customer, department or ident number refills the dependent combo boxes through the
 * database object, and SelectedIndexChanged handlers are detached during refills so they don't
 * trigger each other. The PrüfAblauf region turns bit flags in a test-sequence value into option
 * flags on MainForm.InfoFrm and RISO status bits on MainForm.myDaten.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.Win32;

namespace Miteza
{
    public partial class AutoForm : Form
    {


        /// <summary>
        /// Steps back one record among the customers named in comboBox_kunde and shows that
        /// record's details, but only while the customer-choice panel is visible. The index never
        /// goes below 0: at 0 the click does nothing, and it doesn't wrap round to the last record.
        /// </summary>
        private void button_left_Click(object sender, EventArgs e)
        {
            if (panel_new_kunde.Visible == true)
            {
                KundenDat kdn_tbl = new KundenDat();
                DataRow dataRow;

                if (MainForm.myMitezaDB.DBCountKundenRow > 0)
                {
                    MainForm.myMitezaDB.DBCountKundenRow--;
                    // The row at the shared index supplies name, street and PLZ, which together
                    // look up the full customer record. The department and ident handlers read the
                    // same index later, so stepping here changes which customer they use.
                    dataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);

                    // A result above 0 counts as found. The record then becomes the current
                    // customer in myDaten and fills every customer and contact field.
                    if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref kdn_tbl, Convert.ToString(dataRow["Kunden_Name"]), Convert.ToString(dataRow["Kunden_Strasse"]), Convert.ToString(dataRow["Kunden_PLZ"])) > 0)
                    {
                        MainForm.myDaten.SetKundenDat(kdn_tbl);
                        textBox_kunde_name.Text = kdn_tbl.name;
                        textBox_kunde_adresse.Text = kdn_tbl.strasse;
                        textBox_kunde_plz.Text = kdn_tbl.plz;
                        textBox_kunde_wohnort.Text = kdn_tbl.wohnort;
                        textBox_kunde_rufnummer.Text = kdn_tbl.ruf_nummer;
                        textBox_kunden_fax.Text = kdn_tbl.kunden_fax;
                        textBox_kunden_email.Text = kdn_tbl.kunden_email;

                        textBox_anspr_partner.Text = kdn_tbl.anspr_partner;
                        textBox_abteilung.Text = kdn_tbl.abteilung;
                        textBox_anspr_rufnummer.Text = kdn_tbl.anspr_rufnummer;
                        textBox_anspr_email.Text = kdn_tbl.anspr_email;

                        textBox_kunde_bemerkung.Text = kdn_tbl.bemerkung;
                    }
                    else
                    {
                        // When the record isn't found, the fields are blanked, but myDaten keeps
                        // the customer it held before and the index stays where it was moved.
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

        /// <summary>
        /// Steps forward; the mirror of button_left_Click. The upper bound is DBMaxKundenAnz - 1,
        /// so with 3 records the index walks 0, 1, 2 and further clicks are ignored.
        /// </summary>
        private void button_rihgt_Click(object sender, EventArgs e)
        {

            if (panel_new_kunde.Visible == true)
            {
                KundenDat kdn_tbl = new KundenDat();
                DataRow dataRow;


                if (MainForm.myMitezaDB.DBCountKundenRow < (MainForm.myMitezaDB.DBMaxKundenAnz - 1))
                {
                    MainForm.myMitezaDB.DBCountKundenRow++;
                    dataRow = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);

                    // Same lookup, found and not-found handling as in button_left_Click.
                    if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref kdn_tbl, Convert.ToString(dataRow["Kunden_Name"]), Convert.ToString(dataRow["Kunden_Strasse"]), Convert.ToString(dataRow["Kunden_PLZ"])) > 0)
                    {
                        MainForm.myDaten.SetKundenDat(kdn_tbl);
                        textBox_kunde_name.Text = kdn_tbl.name;
                        textBox_kunde_adresse.Text = kdn_tbl.strasse;
                        textBox_kunde_plz.Text = kdn_tbl.plz;
                        textBox_kunde_wohnort.Text = kdn_tbl.wohnort;
                        textBox_kunde_rufnummer.Text = kdn_tbl.ruf_nummer;
                        textBox_kunden_fax.Text = kdn_tbl.kunden_fax;
                        textBox_kunden_email.Text = kdn_tbl.kunden_email;

                        textBox_anspr_partner.Text = kdn_tbl.anspr_partner;
                        textBox_abteilung.Text = kdn_tbl.abteilung;
                        textBox_anspr_rufnummer.Text = kdn_tbl.anspr_rufnummer;
                        textBox_anspr_email.Text = kdn_tbl.anspr_email;

                        textBox_kunde_bemerkung.Text = kdn_tbl.bemerkung;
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

        /// <summary>
        /// Confirms the customer shown by the arrow buttons. It hides and disables all three
        /// navigation buttons, stores the chosen index and name in IniConfig, and rebuilds the
        /// department list for that customer row.
        /// </summary>
        private void button_ok_Click(object sender, EventArgs e)
        {

            if (panel_new_kunde.Visible == true)
            {
                gradientFilledButton_left.Enabled = false;
                gradientFilledButton_left.Visible = false;

                gradientFilledButton_ok.Enabled = false;
                gradientFilledButton_ok.Visible = false;

                gradientFilledButton_rihgt.Enabled = false;
                gradientFilledButton_rihgt.Visible = false;

                // The row below is fetched from the two values just stored, so the department list
                // matches what IniConfig now holds.
                IniConfig.DatenbankCountKundenRow = MainForm.myMitezaDB.DBCountKundenRow;
                IniConfig.DatenbankKundenName = comboBox_kunde.Text;

                // Cleared before the department list is rebuilt so that no ident number of the
                // previously shown customer remains.
                comboBox_ident_nr.Items.Clear();

                DataRow kunde_row;

                kunde_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(IniConfig.DatenbankCountKundenRow, IniConfig.DatenbankKundenName);

                // Here the department list is refilled without detaching its SelectedIndexChanged
                // handler, whereas comboBox_Kunde_SelectedIndexChanged detaches it.
                MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_abteilung, comboBox_datenbank.Text, IniConfig.DatenbankAbteilung, kunde_row, 0, true, false);
                SetGrundstellungIdentAuswahl();
            }

        }

        #region PrüfAblauf

        /// <summary>
        /// Sets at most one of the four measurement-kind flags on InfoFrm. All four are cleared
        /// first. The masks are then tried in the order diff, dir, ers, zange, and the first mask
        /// whose bits are all present in pr_ablauf wins. A mask of 0 is skipped, which lets a
        /// caller rule out a kind. Example with the IPE masks: pr_ablauf 0x60 contains both 0x20
        /// and 0x40, so only IDiff becomes true. If no mask matches, all four stay false.
        /// Exceptions are swallowed, which can leave the flags cleared.
        /// </summary>
        private void SetMessArt(UInt64 pr_ablauf, UInt64 maske_diff, UInt64 maske_dir, UInt64 maske_ers, UInt64 maske_zange)
        {

            try
            {
                MainForm.InfoFrm.SetIDiff(false);
                MainForm.InfoFrm.SetIDir(false);
                MainForm.InfoFrm.SetIErs(false);
                MainForm.InfoFrm.SetIZange(false);
                if (maske_diff > 0 && (pr_ablauf & maske_diff) == maske_diff)
                {
                    MainForm.InfoFrm.SetIDiff(true);
                }
                else if (maske_dir > 0 && (pr_ablauf & maske_dir) == maske_dir)
                {
                    MainForm.InfoFrm.SetIDir(true);
                }
                else if (maske_ers > 0 && (pr_ablauf & maske_ers) == maske_ers)
                {
                    MainForm.InfoFrm.SetIErs(true);
                }
                else if (maske_zange > 0 && (pr_ablauf & maske_zange) == maske_zange)
                {
                    MainForm.InfoFrm.SetIZange(true);
                }
            }
            catch (Exception)
            {

            }

        }

        /// <summary>
        /// Maps single bits of pr_ablauf to InfoFrm flags for the RSL sequence: 0x2000000 to
        /// VDE_751, 0x200000 to Skl_1, 0x400000 to Skl_2, 0x100000 to Skl_3, 0x4 to RSL_200 and 0x8
        /// to RSL_10. Every flag is either set or cleared, so no earlier state survives. Example:
        /// 0x200004 turns on Skl_1 and RSL_200 and turns the rest off.
        /// </summary>
        public void SetPruefOptRSL(UInt64 pr_ablauf)
        {

            try
            {
                if ((pr_ablauf & 0x2000000UL) == 0x2000000UL)
                {
                    MainForm.InfoFrm.SetVDE_751(true);
                }
                else
                {
                    MainForm.InfoFrm.SetVDE_751(false);
                }

                if ((pr_ablauf & 0x200000UL) == 0x200000UL)
                {
                    MainForm.InfoFrm.SetSkl_1(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_1(false);
                }

                if ((pr_ablauf & 0x400000UL) == 0x400000UL)
                {
                    MainForm.InfoFrm.SetSkl_2(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_2(false);
                }

                // Unlike the other SetPruefOpt methods, Skl_3 here depends on 0x100000 alone;
                // 0x800000 has no effect.
                if ((pr_ablauf & 0x100000UL) == 0x100000UL)
                {
                    MainForm.InfoFrm.SetSkl_3(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_3(false);
                }
                if ((pr_ablauf & 0x4UL) == 0x4UL)
                {
                    MainForm.InfoFrm.SetRSL_200(true);
                }
                else
                {
                    MainForm.InfoFrm.SetRSL_200(false);
                }
                if ((pr_ablauf & 0x8UL) == 0x8UL)
                {
                    MainForm.InfoFrm.SetRSL_10(true);
                }
                else
                {
                    MainForm.InfoFrm.SetRSL_10(false);
                }
            }
            catch (Exception)
            {

            }

        }

        /// <summary>
        /// Maps VDE_751, Skl_1 and Skl_2 as SetPruefOptRSL does. Skl_3 is set when either 0x800000
        /// or 0x100000 is present. riso_maske selects which bits of pr_ablauf decide the RISO
        /// status.
        /// </summary>
        public void SetPruefOptRISO(UInt64 pr_ablauf, UInt64 riso_maske)
        {

            try
            {
                if ((pr_ablauf & 0x2000000UL) == 0x2000000UL)
                {
                    MainForm.InfoFrm.SetVDE_751(true);
                }
                else
                {
                    MainForm.InfoFrm.SetVDE_751(false);
                }

                if ((pr_ablauf & 0x200000UL) == 0x200000UL)
                {
                    MainForm.InfoFrm.SetSkl_1(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_1(false);
                }

                if ((pr_ablauf & 0x400000UL) == 0x400000UL)
                {
                    MainForm.InfoFrm.SetSkl_2(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_2(false);
                }

                if ((pr_ablauf & 0x800000UL) == 0x800000UL || (pr_ablauf & 0x100000UL) == 0x100000UL)
                {
                    MainForm.InfoFrm.SetSkl_3(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_3(false);
                }

                // The masked value must equal exactly one of 0x10, 0x40000000 or 0x80000000. The
                // matching status bit (1, 2 or 4) is set and the other two are cleared. If several
                // of these bits or none survive the mask, for example 0x40000010, no branch
                // matches and the RISO status stays as it was.
                if ((pr_ablauf & riso_maske) == 0x10UL)
                {
                    MainForm.myDaten.SetRisoStatus(1);
                    MainForm.myDaten.ClrRisoStatus(2);
                    MainForm.myDaten.ClrRisoStatus(4);
                }
                else
                    if ((pr_ablauf & riso_maske) == 0x40000000UL)
                {
                    MainForm.myDaten.SetRisoStatus(2);
                    MainForm.myDaten.ClrRisoStatus(1);
                    MainForm.myDaten.ClrRisoStatus(4);
                }
                else
                            if ((pr_ablauf & riso_maske) == 0x80000000UL)
                {
                    MainForm.myDaten.SetRisoStatus(4);
                    MainForm.myDaten.ClrRisoStatus(1);
                    MainForm.myDaten.ClrRisoStatus(2);
                }
                // RISO_CF_751 follows bit 0x20000000 whatever the RISO status outcome was.
                if ((pr_ablauf & 0x20000000UL) == 0x20000000UL)
                {
                    MainForm.InfoFrm.SetRISO_CF_751(true);
                }
                else
                {
                    MainForm.InfoFrm.SetRISO_CF_751(false);
                }
            }
            catch (Exception)
            {

            }

        }

        /// <summary>
        /// Being static, it reaches the form through MainForm.AutoFrm rather than an instance.
        /// VDE_751 is always cleared for this sequence. The Skl bits are mapped as in the RISO
        /// method, and the measurement kind uses masks 0x20, 0x40, 0x80 and 0x100.
        /// </summary>
        public static void SetPruefOptIPE(UInt64 pr_ablauf)
        {

            try
            {
                MainForm.InfoFrm.SetVDE_751(false);
                if ((pr_ablauf & 0x200000UL) == 0x200000UL)
                {
                    MainForm.InfoFrm.SetSkl_1(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_1(false);
                }

                if ((pr_ablauf & 0x400000UL) == 0x400000UL)
                {
                    MainForm.InfoFrm.SetSkl_2(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_2(false);
                }

                if ((pr_ablauf & 0x800000UL) == 0x800000UL || (pr_ablauf & 0x100000UL) == 0x100000UL)
                {
                    MainForm.InfoFrm.SetSkl_3(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_3(false);
                }
                MainForm.AutoFrm.SetMessArt(pr_ablauf, 0x20UL, 0x40UL, 0x80UL, 0x100UL);
            }
            catch (Exception)
            {

            }

        }

        /// <summary>
        /// VDE_751 is always set here. Besides the Skl bits, 0x10000000 drives BF_751 and
        /// 0x20000000 drives CF_751. The measurement kind uses masks 0x2000, 0x4000, 0x8000 and
        /// 0x10000.
        /// </summary>
        private void SetPruefOptIABL(UInt64 pr_ablauf)
        {

            try
            {
                MainForm.InfoFrm.SetVDE_751(true);
                if ((pr_ablauf & 0x200000UL) == 0x200000UL)
                {
                    MainForm.InfoFrm.SetSkl_1(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_1(false);
                }

                if ((pr_ablauf & 0x400000UL) == 0x400000UL)
                {
                    MainForm.InfoFrm.SetSkl_2(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_2(false);
                }

                if ((pr_ablauf & 0x800000UL) == 0x800000UL || (pr_ablauf & 0x100000UL) == 0x100000UL)
                {
                    MainForm.InfoFrm.SetSkl_3(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_3(false);
                }

                if ((pr_ablauf & 0x10000000UL) == 0x10000000UL)
                {
                    MainForm.InfoFrm.SetBF_751(true);
                }
                else
                {
                    MainForm.InfoFrm.SetBF_751(false);
                }

                if ((pr_ablauf & 0x20000000UL) == 0x20000000UL)
                {
                    MainForm.InfoFrm.SetCF_751(true);
                }
                else
                {
                    MainForm.InfoFrm.SetCF_751(false);
                }

                SetMessArt(pr_ablauf, 0x2000UL, 0x4000UL, 0x8000UL, 0x10000UL);

            }
            catch (Exception)
            {

            }

        }

        /// <summary>
        /// Sets the same flags as SetPruefOptIABL, but SetMessArt gets 0 for the diff and zange
        /// masks. So only IDir (0x4000000) or IErs (0x8000000) can be chosen, and when both bits
        /// are set IDir wins.
        /// </summary>
        private void SetPruefOptPABL(UInt64 pr_ablauf)
        {

            try
            {
                MainForm.InfoFrm.SetVDE_751(true);
                if ((pr_ablauf & 0x200000UL) == 0x200000UL)
                {
                    MainForm.InfoFrm.SetSkl_1(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_1(false);
                }

                if ((pr_ablauf & 0x400000UL) == 0x400000UL)
                {
                    MainForm.InfoFrm.SetSkl_2(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_2(false);
                }

                if ((pr_ablauf & 0x800000UL) == 0x800000UL || (pr_ablauf & 0x100000UL) == 0x100000UL)
                {
                    MainForm.InfoFrm.SetSkl_3(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_3(false);
                }

                if ((pr_ablauf & 0x10000000UL) == 0x10000000UL)
                {
                    MainForm.InfoFrm.SetBF_751(true);
                }
                else
                {
                    MainForm.InfoFrm.SetBF_751(false);
                }

                if ((pr_ablauf & 0x20000000UL) == 0x20000000UL)
                {
                    MainForm.InfoFrm.SetCF_751(true);
                }
                else
                {
                    MainForm.InfoFrm.SetCF_751(false);
                }

                SetMessArt(pr_ablauf, 0, 0x4000000UL, 0x8000000UL, 0);

            }
            catch (Exception)
            {

            }

        }

        /// <summary>
        /// Works like SetPruefOptIABL except that VDE_751 is always cleared. The measurement kind
        /// uses masks 0x200, 0x400, 0x800 and 0x1000.
        /// </summary>
        private void SetPruefOptIBer(UInt64 pr_ablauf)
        {

            try
            {
                MainForm.InfoFrm.SetVDE_751(false);
                if ((pr_ablauf & 0x200000UL) == 0x200000UL)
                {
                    MainForm.InfoFrm.SetSkl_1(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_1(false);
                }

                if ((pr_ablauf & 0x400000UL) == 0x400000UL)
                {
                    MainForm.InfoFrm.SetSkl_2(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_2(false);
                }

                if ((pr_ablauf & 0x800000UL) == 0x800000UL || (pr_ablauf & 0x100000UL) == 0x100000UL)
                {
                    MainForm.InfoFrm.SetSkl_3(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_3(false);
                }

                if ((pr_ablauf & 0x10000000UL) == 0x10000000UL)
                {
                    MainForm.InfoFrm.SetBF_751(true);
                }
                else
                {
                    MainForm.InfoFrm.SetBF_751(false);
                }

                if ((pr_ablauf & 0x20000000UL) == 0x20000000UL)
                {
                    MainForm.InfoFrm.SetCF_751(true);
                }
                else
                {
                    MainForm.InfoFrm.SetCF_751(false);
                }

                SetMessArt(pr_ablauf, 0x200UL, 0x400UL, 0x800UL, 0x1000UL);

            }
            catch (Exception)
            {

            }

        }

        /// <summary>
        /// VDE_751 follows bit 0x2000000, as in the RSL and RISO methods. The measurement kind
        /// doesn't go through SetMessArt: IZange ends up true when 0x10000 is set and IDiff
        /// otherwise, so exactly one of the two is on, and IDir and IErs are always off.
        /// </summary>
        private void SetPruefOptFunkt(UInt64 pr_ablauf)
        {

            try
            {
                if ((pr_ablauf & 0x2000000UL) == 0x2000000UL)
                {
                    MainForm.InfoFrm.SetVDE_751(true);
                }
                else
                {
                    MainForm.InfoFrm.SetVDE_751(false);
                }
                if ((pr_ablauf & 0x200000UL) == 0x200000UL)
                {
                    MainForm.InfoFrm.SetSkl_1(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_1(false);
                }
                if ((pr_ablauf & 0x400000UL) == 0x400000UL)
                {
                    MainForm.InfoFrm.SetSkl_2(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_2(false);
                }
                if ((pr_ablauf & 0x800000UL) == 0x800000UL || (pr_ablauf & 0x100000UL) == 0x100000UL)
                {
                    MainForm.InfoFrm.SetSkl_3(true);
                }
                else
                {
                    MainForm.InfoFrm.SetSkl_3(false);
                }

                // All four are cleared first so that only the flag chosen below stays set.
                MainForm.InfoFrm.SetIDiff(false);
                MainForm.InfoFrm.SetIDir(false);
                MainForm.InfoFrm.SetIErs(false);
                MainForm.InfoFrm.SetIZange(false);
                if ((pr_ablauf & 0x10000UL) == 0x10000UL)
                {
                    MainForm.InfoFrm.SetIZange(true);
                }
                else
                {
                    MainForm.InfoFrm.SetIDiff(true);
                }
            }
            catch (Exception)
            {

            }

        }

        /// <summary>
        /// Builds device data from the current edit fields and the chosen sequence name, then looks
        /// up that name's sequence value and GwDat data. The fixed-sequence table is checked first;
        /// the variable table is tried only when the name isn't in the fixed one.
        /// </summary>
        private void comboBox_ger_pr_ablauf_SelectedIndexChanged(object sender, EventArgs e)
        {

            bool ret = false;
            // GwDat starts from what myDaten currently returns; the lookup then fills it in by
            // ref.
            GwDat tmp_gwdat = MainForm.myDaten.GetGwDat();

            GeraeteDat tmp_geraetedat = new GeraeteDat();
            tmp_geraetedat.ident_nr = textBox_ger_ident_nr.Text;
            tmp_geraetedat.bezeichnung = textBox_ger_bezeichnung.Text;
            tmp_geraetedat.serien_nr = textBox_ger_serien_nr.Text;
            tmp_geraetedat.abteilung = textBox_ger_abteilung.Text;
            tmp_geraetedat.bemerkung = textBox_ger_bemerkung.Text;
            tmp_geraetedat.pr_datum = dateTimePicker_ger.Value;
            tmp_geraetedat.pr_ablauf_name = comboBox_ger_pr_ablauf.Text;

            if (MainForm.myMitezaDB.DBCheckPruefAblaufFest(comboBox_ger_pr_ablauf.Text, 0) == true)
            {
                ret = MainForm.myMitezaDB.DBGetPruefAblaufFest(comboBox_ger_pr_ablauf.Text, ref tmp_geraetedat.pr_ablauf, ref tmp_gwdat);
            }
            else
                if (MainForm.myMitezaDB.DBCheckPruefAblaufVar(comboBox_ger_pr_ablauf.Text, 0) == true)
            {
                ret = MainForm.myMitezaDB.DBGetPruefAblaufVar(comboBox_ger_pr_ablauf.Text, ref tmp_geraetedat.pr_ablauf, ref tmp_gwdat);
            }

            // Only a successful lookup updates myDaten. A name found in neither table, or a failed
            // read, leaves both the device data and the GwDat data unchanged.
            if (ret == true)
            {
                MainForm.myDaten.SetGeraeteDat(tmp_geraetedat);
                MainForm.myDaten.SetGwDat(tmp_gwdat);
            }

        }

        #endregion

        /// <summary>
        /// Reacts to a new customer name by counting the matching records. With none it stops. With
        /// one it selects that record and reloads the departments. With several it shows the first
        /// and opens the customer-choice panel for the arrow buttons. When at least one record is
        /// found, the ident number list is then rebuilt for the row at the current index.
        /// </summary>
        private void comboBox_Kunde_SelectedIndexChanged(object sender, EventArgs e)
        {

            DataRow kunde_row = null;
            KundenDat kdn_tbl = new KundenDat();
            int kunden_anz = 0;

            try
            {
                // Pending window messages are processed before the wait cursor is switched on. The
                // finally block always restores the cursor, also after the early return or an
                // exception.
                Application.DoEvents();
                MainForm.WaitCursorOn();

                // The list is cleared and the counts zeroed first, so an unknown name leaves an
                // empty list and zero counts.
                comboBox_ident_nr.Items.Clear();
                textBox_anz_pruefl.Text = "0";
                textBox_anz_pruefl_ges.Text = "0";

                // Anzahl Kundendatensätze ermitteln
                kunden_anz = MainForm.myMitezaDB.DBGetKundenCountByName(comboBox_kunde.Text);

                if (kunden_anz == 0)
                {
                    return;
                }

                if (kunden_anz == 1)
                {
                    // Resets the shared stepping state so that the arrow buttons and later lookups
                    // start at the only record.
                    MainForm.myMitezaDB.DBMaxKundenAnz = kunden_anz;
                    MainForm.myMitezaDB.DBCountKundenRow = 0;

                    // Kunden Anschrift Name, Strasse, PLZ ermitteln
                    kunde_row = MainForm.myMitezaDB.DBGetKundenRowsByName(comboBox_kunde.Text);

                    // In the single-record case only myDaten is updated; the customer text boxes
                    // aren't filled.
                    if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref kdn_tbl, Convert.ToString(kunde_row["Kunden_Name"]), Convert.ToString(kunde_row["Kunden_Strasse"]), Convert.ToString(kunde_row["Kunden_PLZ"])) > 0)
                    {
                        MainForm.myDaten.SetKundenDat(kdn_tbl);
                    }

                    kunde_row = MainForm.myMitezaDB.DBGetKundenRowsByName(comboBox_kunde.Text);
                    // bei eindeutigem Kundendatensatz den Index in die Inidatei übernehmen
                    IniConfig.DatenbankKundenName = Convert.ToString(kunde_row["Kunden_Name"]);
                    IniConfig.DatenbankKundenIndex = Convert.ToInt64(kunde_row["Kunden_Index"]);

                    // The department handler is detached while the list is refilled; otherwise it
                    // would run and rebuild the ident list itself before this method does.
                    comboBox_abteilung.SelectedIndexChanged -= new EventHandler(comboBox_abteilung_SelectedIndexChanged);
                    MainForm.myMitezaDB.DBSetComboBoxAbteilung(ref comboBox_abteilung, comboBox_datenbank.Text, IniConfig.DatenbankAbteilung, kunde_row, 0, true, false);
                    comboBox_abteilung.SelectedIndexChanged += new EventHandler(comboBox_abteilung_SelectedIndexChanged);
                }
                else // mehrere Datensätze
                {
                    // From here the arrow buttons can walk indices 0 to kunden_anz - 1.
                    MainForm.myMitezaDB.DBMaxKundenAnz = kunden_anz;
                    MainForm.myMitezaDB.DBCountKundenRow = 0;
                    // Kunden Anschrift Name, Strasse, PLZ ermitteln
                    kunde_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(0, comboBox_kunde.Text);

                    // The choice panel opens only when the first record's full data is found.
                    // Otherwise the index is set but the panel stays closed and the text boxes
                    // keep their old content.
                    if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref kdn_tbl, Convert.ToString(kunde_row["Kunden_Name"]), Convert.ToString(kunde_row["Kunden_Strasse"]), Convert.ToString(kunde_row["Kunden_PLZ"])) > 0)
                    {
                        MainForm.myDaten.SetKundenDat(kdn_tbl);

                        textBox_kunde_name.Text = kdn_tbl.name;
                        textBox_kunde_adresse.Text = kdn_tbl.strasse;
                        textBox_kunde_plz.Text = kdn_tbl.plz;
                        textBox_kunde_wohnort.Text = kdn_tbl.wohnort;
                        textBox_kunde_rufnummer.Text = kdn_tbl.ruf_nummer;
                        textBox_kunden_fax.Text = kdn_tbl.kunden_fax;
                        textBox_kunden_email.Text = kdn_tbl.kunden_email;

                        textBox_anspr_partner.Text = kdn_tbl.anspr_partner;
                        textBox_abteilung.Text = kdn_tbl.abteilung;
                        textBox_anspr_rufnummer.Text = kdn_tbl.anspr_rufnummer;
                        textBox_anspr_email.Text = kdn_tbl.anspr_email;

                        textBox_kunde_bemerkung.Text = kdn_tbl.bemerkung;


                        // den dieselben Kundendatensatz(ersten) holen
                        kunde_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(0, comboBox_kunde.Text);
                        // bei mehrere Kundendatensätze den ersten Index in die Inidatei übernehmen
                        IniConfig.DatenbankKundenName = Convert.ToString(kunde_row["Kunden_Name"]);
                        IniConfig.DatenbankKundenIndex = Convert.ToInt64(kunde_row["Kunden_Index"]);
                        // Kundenauswahl öffnen
                        OpenKundenAuswahlPanal();
                    }
                }
                // Detached so that refilling the ident list doesn't trigger device loading in
                // comboBox_ident_nr_SelectedIndexChanged.
                comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);

                // DBCountKundenRow is 0 after either branch above, so the list is built for the
                // first or only record.
                kunde_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);

                long records;
                // When SystemAlleAnzeigen is on, DateTime.MinValue is passed instead of the
                // next-test date from the picker. akt_ident_nr is passed on as the current ident
                // number.
                if (IniConfig.SystemAlleAnzeigen == true)
                {
                    records = MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr, comboBox_datenbank.Text, comboBox_abteilung.Text, akt_ident_nr, DateTime.MinValue, DateTime.MinValue, kunde_row, textBox_suchfeld.Text, 0, true, false);
                }
                else
                {
                    records = MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr, comboBox_datenbank.Text, comboBox_abteilung.Text, akt_ident_nr, dateTimePicker_next_test.Value.Date, DateTime.MinValue, kunde_row, textBox_suchfeld.Text, 0, true, false);
                }
                // The first box shows the number of entries now in the combo box; the second shows
                // the record total that the fill call returns.
                textBox_anz_pruefl.Text = comboBox_ident_nr.Items.Count.ToString();
                textBox_anz_pruefl_ges.Text = records.ToString();
                comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                // save_abteilung takes the department held in IniConfig at this point.
                save_abteilung = IniConfig.DatenbankAbteilung;
            }
            catch (Exception)
            {

            }
            finally
            {
                comboBox_ident_nr.Focus();
                MainForm.WaitCursorClr();
            }
        }

        /// <summary>
        /// Rebuilds the ident number list for the chosen department and the customer row at
        /// DBCountKundenRow, using the same date rule as the customer handler. Unlike that handler,
        /// it passes null as the current ident number. Afterwards akt_ident_nr, both in this form
        /// and in SetupForm, takes whatever text the combo box then shows.
        /// </summary>
        private void comboBox_abteilung_SelectedIndexChanged(object sender, EventArgs e)
        {
            DataRow i_row = null;
            long records = 0;

            try
            {
                Application.DoEvents();
                MainForm.WaitCursorOn();
                // This lookup uses the indexed lookup at DBCountKundenRow.
                i_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);
                comboBox_ident_nr.SelectedIndexChanged -= new EventHandler(comboBox_ident_nr_SelectedIndexChanged);
                if (IniConfig.SystemAlleAnzeigen == true)
                {
                    records = MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr, comboBox_datenbank.Text, comboBox_abteilung.Text, null, DateTime.MinValue, DateTime.MinValue, i_row, textBox_suchfeld.Text, 0, true, false);
                }
                else
                {
                    records = MainForm.myMitezaDB.DBSetComboBoxIdentNr(ref comboBox_ident_nr, comboBox_datenbank.Text, comboBox_abteilung.Text, null, dateTimePicker_next_test.Value.Date, DateTime.MinValue, i_row, textBox_suchfeld.Text, 0, true, false);
                }
                comboBox_ident_nr.SelectedIndexChanged += new EventHandler(comboBox_ident_nr_SelectedIndexChanged);

                akt_ident_nr = comboBox_ident_nr.Text;
                SetupForm.akt_ident_nr = comboBox_ident_nr.Text;

                // When the list shows only the localized no-data text, both counts show 0 rather
                // than counting that entry.
                if (comboBox_ident_nr.Text == Program.Texte.GetString("msg_str_no_data"))
                {
                    textBox_anz_pruefl.Text = "0";
                    textBox_anz_pruefl_ges.Text = "0";
                }
                else
                {
                    textBox_anz_pruefl.Text = comboBox_ident_nr.Items.Count.ToString();
                    textBox_anz_pruefl_ges.Text = records.ToString();
                }
            }
            catch (Exception)
            {

            }
            finally
            {
                comboBox_ident_nr.Focus();
                MainForm.WaitCursorClr();
            }
        }

        /// <summary>
        /// Loads the selected device for the current customer and shows it. It acts only while the
        /// selection panel is visible and the ident combo box itself has focus, so changes made
        /// while the database or customer combo box has focus are ignored.
        /// </summary>
        private void comboBox_ident_nr_SelectedIndexChanged(object sender, EventArgs e)
        {
            GeraeteDat ger_row = new GeraeteDat();
            DataRow i_row = null;

            try
            {
                comboBox_ident_nr.Refresh();
                Application.DoEvents();
                MainForm.WaitCursorOn();

                if (panel_auswahl.Visible == true && comboBox_datenbank.Focused == false && comboBox_kunde.Focused == false && comboBox_ident_nr.Focused == true)
                {
                    // SetRfidReturn is called before the device is read.
                    MainForm.myRfid.SetRfidReturn();

                    i_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(MainForm.myMitezaDB.DBCountKundenRow, comboBox_kunde.Text);
                    // Kunden_Index is converted to Int32 here, while IniConfig holds it as Int64.
                    if (MainForm.myMitezaDB.DBGetBenn700Geraete(ref ger_row, comboBox_ident_nr.Text, Convert.ToInt32(i_row["Kunden_Index"])) == true)
                    {
                        try
                        {
                            // A device without a test sequence (pr_ablauf 0) goes to the VDE
                            // selection panel with its fields filled, and so does any device while
                            // the customer-choice panel is open. In all other cases the new-device
                            // panel is opened with the device data.
                            if (panel_new_kunde.Visible == true || ger_row.pr_ablauf == 0)
                            {
                                GrundstellungGerDatenForm(ger_row.ident_nr, false);
                                SetGerDatenForm(ger_row, true);
                                comboBox_ger_bezeichnung.Text = ger_row.bezeichnung;
                                comboBox_ger_hersteller.Text = ger_row.hersteller;
                                comboBox_ger_abteilung.Text = ger_row.abteilung;
                                // Red marks the missing test sequence; white resets the colour an
                                // earlier device may have left.
                                if (ger_row.pr_ablauf == 0)
                                {
                                    comboBox_ger_pr_ablauf.BackColor = System.Drawing.Color.Red;
                                }
                                else
                                {
                                    comboBox_ger_pr_ablauf.BackColor = System.Drawing.Color.White;
                                }
                                panel_vde_auswahl.Visible = true;
                            }
                            else
                            {
                                SetGerDatenForm(ger_row, false);
                                OpenNewGeraetPanal(false, false);
                            }

                            // akt_ident_nr takes the ident from the loaded record, while
                            // SetupForm's value takes the combo box text.
                            akt_ident_nr = ger_row.ident_nr;
                            SetupForm.akt_ident_nr = comboBox_ident_nr.Text;

                            MainForm.myDaten.SetGeraeteDat(ger_row);
                        }
                        catch (Exception)
                        {
                            // If showing the device fails while the customer-choice panel is
                            // closed, the VDE selection panel is still made visible, and the
                            // device may not have reached myDaten.
                            if (panel_new_kunde.Visible == false)
                            {
                                panel_vde_auswahl.Visible = true;
                            }
                        }
                    }
                }
            }
            catch (Exception)
            {

            }
            finally
            {
                // The wait cursor is cleared on every path, including when the focus guard skips
                // the load.
                MainForm.WaitCursorClr();
            }
        }
    }
}
