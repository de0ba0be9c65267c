/*
 * Fills the limit-value (Grenzwert) tabs of the setup form from a GwDat record and from the
 * default record. SetTabSetupValue handles one tab chosen by index. For each limit field it
 * whitens the text box, passes the box with its current and reference value to CheckGW, writes the
 * formatted value, and then focuses the first field. Index 9 fills device version and system
 * settings, and index 10 sets the calibration check boxes; both read mostly from MainForm.myDaten
 * rather than from the passed record. SetGrenzWerte rewrites the text of tabs 0 to 6 at once, with
 * no checks, colour resets or focus changes. All numbers are formatted with the current culture,
 * so the decimal separator follows it.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.Xml.Serialization;

namespace Miteza
{
    public partial class SetupForm : Form
    {
        #region SetTab mit den Werten aus der Datenbank füllen - Aufruf vom MainForm
        /// <summary>
        /// Fills the one tab selected by index from mygwdat, comparing each field with the database
        /// default through CheckGW. Indexes 0 to 7 are limit tabs, 9 is device and system settings,
        /// and 10 is calibration status. Any other index, such as 8 or 11, leaves every control
        /// untouched apart from the SetButtonBackEingabeSaveInfo call. Exceptions inside the switch
        /// end the method silently.
        /// </summary>
        public void SetTabSetupValue(int index, GwDat mygwdat)
        {
            // Fetched before the try block, so a failure here reaches the caller instead of being
            // swallowed by the catch below. It is fetched for every index, even for 9 and 10,
            // which do not use it.
            DefaultGwDat mydefaultgwdat = MainForm.myDaten.GetDefaultGwDat();

            // Runs for every index, before the switch, and also sits outside the try block.
            SetButtonBackEingabeSaveInfo();

            try
            {
                switch (index)
                {
                    case 0:   //Grenzwert RSL Einstellungen
                        // Each case first resets its boxes to white and only then calls CheckGW
                        // with the same boxes. Any colour left from an earlier display is
                        // therefore cleared before the new check, and whatever CheckGW sets on a
                        // box remains.
                        textBox_gw_rsl_701_702.BackColor = Color.White;
                        textBox_gw_rsl_751.BackColor = Color.White;
                        textBox_gw_rsl_x.BackColor = Color.White;
                        textBox_gw_rsl_laeng.BackColor = Color.White;
                        textBox_gw_rsl_leit_quersch.BackColor = Color.White;

                        //Schutzklasse 701/702 Grenzwerteinschränkung da Datenbank mit allen Klassen
                        if (mygwdat.RSLGwDat.gw_rsl > 1.0F)
                        {
                            // The clamp writes into the passed record itself, not into a copy made
                            // here. Because it happens before CheckGW and before the text is
                            // written, both see the clamped value. Example: a stored 1.5 becomes
                            // 1.0 and is shown as "1".
                            mygwdat.RSLGwDat.gw_rsl = 1.0F;
                        }

                        // CheckGW always gets the box, the current value and the reference value,
                        // in that order. For this tab every reference comes from the RSLGwDat part
                        // of the default record.
                        CheckGW(textBox_gw_rsl_701_702, mygwdat.RSLGwDat.gw_rsl, mydefaultgwdat.RSLGwDat.gw_rsl);
                        CheckGW(textBox_gw_rsl_751, mygwdat.RSLGwDat.gw_rsl_751, mydefaultgwdat.RSLGwDat.gw_rsl_751);
                        CheckGW(textBox_gw_rsl_x, mygwdat.RSLGwDat.gw_rslx, mydefaultgwdat.RSLGwDat.gw_rslx);
                        CheckGW(textBox_gw_rsl_laeng, mygwdat.RSLGwDat.gw_leit_laenge, mydefaultgwdat.RSLGwDat.gw_leit_laenge);
                        CheckGW(textBox_gw_rsl_leit_quersch, mygwdat.RSLGwDat.gw_leit_quersch, mydefaultgwdat.RSLGwDat.gw_leit_quersch);

                        // "0.###" keeps a leading zero and up to three decimals and drops trailing
                        // zeros. Example: 0.3 shows "0.3" and 0.1234 shows "0.123".
                        textBox_gw_rsl_701_702.Text = mygwdat.RSLGwDat.gw_rsl.ToString("0.###");
                        textBox_gw_rsl_751.Text = mygwdat.RSLGwDat.gw_rsl_751.ToString("0.###");
                        textBox_gw_rsl_x.Text = mygwdat.RSLGwDat.gw_rslx.ToString("0.###");
                        textBox_gw_rsl_leit_quersch.Text = mygwdat.RSLGwDat.gw_leit_quersch.ToString("0.###");
                        // The length field uses one decimal only. Example: 12.34 shows "12.3" and
                        // 20 shows "20".
                        textBox_gw_rsl_laeng.Text = mygwdat.RSLGwDat.gw_leit_laenge.ToString("##0.#");

                        //Anzeige RSL Einstellungen
                        textBox_gw_rsl_701_702.Focus();

                        break;

                    case 1:   //Grenzwert RISO Einstellungen
                        textBox_gw_riso_skl1.BackColor = Color.White;
                        textBox_gw_riso_skl1_heitz.BackColor = Color.White;
                        textBox_gw_riso_skl2.BackColor = Color.White;
                        textBox_gw_riso_skl3.BackColor = Color.White;
                        textBox_gw_riso_vde751_skl1.BackColor = Color.White;
                        textBox_gw_riso_vde751_skl2.BackColor = Color.White;
                        textBox_gw_riso_vde751_cf.BackColor = Color.White;
                        textBox_gw_riso_spg_prim_pe.BackColor = Color.White;
                        textBox_gw_riso_spg_sek_pe.BackColor = Color.White;
                        textBox_gw_riso_spg_prim_sek.BackColor = Color.White;

                        // The first seven fields are checked against the RIsoGwDat defaults, field
                        // by matching field.
                        CheckGW(textBox_gw_riso_skl1, mygwdat.RIsoGwDat.gw_sk1, mydefaultgwdat.RIsoGwDat.gw_sk1);
                        CheckGW(textBox_gw_riso_skl1_heitz, mygwdat.RIsoGwDat.gw_sk1_heitz, mydefaultgwdat.RIsoGwDat.gw_sk1_heitz);
                        CheckGW(textBox_gw_riso_skl2, mygwdat.RIsoGwDat.gw_sk2, mydefaultgwdat.RIsoGwDat.gw_sk2);
                        CheckGW(textBox_gw_riso_skl3, mygwdat.RIsoGwDat.gw_sk3, mydefaultgwdat.RIsoGwDat.gw_sk3);
                        CheckGW(textBox_gw_riso_vde751_skl1, mygwdat.RIsoGwDat.gw_sk1_751, mydefaultgwdat.RIsoGwDat.gw_sk1_751);
                        CheckGW(textBox_gw_riso_vde751_skl2, mygwdat.RIsoGwDat.gw_sk2_751, mydefaultgwdat.RIsoGwDat.gw_sk2_751);
                        CheckGW(textBox_gw_riso_vde751_cf, mygwdat.RIsoGwDat.gw_751_cf, mydefaultgwdat.RIsoGwDat.gw_751_cf);
                        // For these three, the reference is a literal rather than a field of the
                        // default record. Changing the default record therefore has no effect on
                        // how they are checked.
                        CheckGW(textBox_gw_riso_spg_prim_pe, mygwdat.RIsoGwDat.gw_uiso_prim_pe, 500);   //Ist keine Variable in der Datenbank, max. PE Spgng = 500 V
                        CheckGW(textBox_gw_riso_spg_sek_pe, mygwdat.RIsoGwDat.gw_uiso_sek_pe, 250);   //Ist keine Variable in der Datenbank, max. Spgng = 250 V
                        CheckGW(textBox_gw_riso_spg_prim_sek, mygwdat.RIsoGwDat.gw_uiso_prim_sek, 500);   //Ist keine Variable in der Datenbank, max. Spgng = 500 V

                        // "##0.##" drops trailing zeros and allows up to two decimals. Example: 2
                        // shows "2", 0.5 shows "0.5" and 1.256 shows "1.26". The three voltage
                        // boxes use this two-decimal format here but one decimal in SetGrenzWerte.
                        textBox_gw_riso_skl1.Text = mygwdat.RIsoGwDat.gw_sk1.ToString("##0.##");
                        textBox_gw_riso_skl1_heitz.Text = mygwdat.RIsoGwDat.gw_sk1_heitz.ToString("##0.##");
                        textBox_gw_riso_skl2.Text = mygwdat.RIsoGwDat.gw_sk2.ToString("##0.##");
                        textBox_gw_riso_skl3.Text = mygwdat.RIsoGwDat.gw_sk3.ToString("##0.##");
                        textBox_gw_riso_vde751_skl1.Text = mygwdat.RIsoGwDat.gw_sk1_751.ToString("##0.##");
                        textBox_gw_riso_vde751_skl2.Text = mygwdat.RIsoGwDat.gw_sk2_751.ToString("##0.##");
                        textBox_gw_riso_vde751_cf.Text = mygwdat.RIsoGwDat.gw_751_cf.ToString("##0.##");
                        textBox_gw_riso_spg_prim_pe.Text = mygwdat.RIsoGwDat.gw_uiso_prim_pe.ToString("##0.##");
                        textBox_gw_riso_spg_sek_pe.Text = mygwdat.RIsoGwDat.gw_uiso_sek_pe.ToString("##0.##");
                        textBox_gw_riso_spg_prim_sek.Text = mygwdat.RIsoGwDat.gw_uiso_prim_sek.ToString("##0.##");

                        //Anzeige RISO Einstellungen
                        textBox_gw_riso_skl1.Focus();
                        break;

                    case 2:   //Grenzwert IEA Einstellungen
                        textBox_gw_iea_skl1.BackColor = Color.White;
                        textBox_gw_iea_skl2.BackColor = Color.White;
                        textBox_gw_iea_vde751_skl1.BackColor = Color.White;
                        textBox_gw_iea_vde751_skl2.BackColor = Color.White;
                        textBox_gw_iea_vde751_anm_1.BackColor = Color.White;
                        textBox_gw_iea_vde751_anm_2.BackColor = Color.White;
                        textBox_gw_iea_vde751_roent_m_sl.BackColor = Color.White;
                        textBox_gw_iea_vde751_roent_o_sl.BackColor = Color.White;
                        textBox_gw_iea_pabl_bf.BackColor = Color.White;
                        textBox_gw_iea_pabl_cf.BackColor = Color.White;

                        // Same pattern for the ten IEA fields: each is checked against its
                        // namesake in the IEAGwDat defaults, and the boxes are whitened above
                        // first.
                        CheckGW(textBox_gw_iea_skl1, mygwdat.IEAGwDat.gw_sk1, mydefaultgwdat.IEAGwDat.gw_sk1);
                        CheckGW(textBox_gw_iea_skl2, mygwdat.IEAGwDat.gw_sk2, mydefaultgwdat.IEAGwDat.gw_sk2);
                        CheckGW(textBox_gw_iea_vde751_skl1, mygwdat.IEAGwDat.gw_sk1_751, mydefaultgwdat.IEAGwDat.gw_sk1_751);
                        CheckGW(textBox_gw_iea_vde751_skl2, mygwdat.IEAGwDat.gw_sk2_751, mydefaultgwdat.IEAGwDat.gw_sk2_751);
                        CheckGW(textBox_gw_iea_vde751_anm_1, mygwdat.IEAGwDat.gw_751_anm_1, mydefaultgwdat.IEAGwDat.gw_751_anm_1);
                        CheckGW(textBox_gw_iea_vde751_anm_2, mygwdat.IEAGwDat.gw_751_anm_2, mydefaultgwdat.IEAGwDat.gw_751_anm_2);
                        CheckGW(textBox_gw_iea_vde751_roent_m_sl, mygwdat.IEAGwDat.gw_751_roent_m_sl, mydefaultgwdat.IEAGwDat.gw_751_roent_m_sl);
                        CheckGW(textBox_gw_iea_vde751_roent_o_sl, mygwdat.IEAGwDat.gw_751_roent_o_sl, mydefaultgwdat.IEAGwDat.gw_751_roent_o_sl);
                        CheckGW(textBox_gw_iea_pabl_bf, mygwdat.IEAGwDat.gw_pabl_bf, mydefaultgwdat.IEAGwDat.gw_pabl_bf);
                        CheckGW(textBox_gw_iea_pabl_cf, mygwdat.IEAGwDat.gw_pabl_cf, mydefaultgwdat.IEAGwDat.gw_pabl_cf);

                        textBox_gw_iea_skl1.Text = mygwdat.IEAGwDat.gw_sk1.ToString("##0.##");
                        textBox_gw_iea_skl2.Text = mygwdat.IEAGwDat.gw_sk2.ToString("##0.##");
                        textBox_gw_iea_vde751_skl1.Text = mygwdat.IEAGwDat.gw_sk1_751.ToString("##0.##");
                        textBox_gw_iea_vde751_skl2.Text = mygwdat.IEAGwDat.gw_sk2_751.ToString("##0.##");
                        textBox_gw_iea_vde751_anm_1.Text = mygwdat.IEAGwDat.gw_751_anm_1.ToString("##0.##");
                        textBox_gw_iea_vde751_anm_2.Text = mygwdat.IEAGwDat.gw_751_anm_2.ToString("##0.##");
                        textBox_gw_iea_vde751_roent_m_sl.Text = mygwdat.IEAGwDat.gw_751_roent_m_sl.ToString("##0.##");
                        textBox_gw_iea_vde751_roent_o_sl.Text = mygwdat.IEAGwDat.gw_751_roent_o_sl.ToString("##0.##");
                        textBox_gw_iea_pabl_bf.Text = mygwdat.IEAGwDat.gw_pabl_bf.ToString("##0.##");
                        textBox_gw_iea_pabl_cf.Text = mygwdat.IEAGwDat.gw_pabl_cf.ToString("##0.##");

                        //Anzeige IEA Einstellungen
                        textBox_gw_iea_skl1.Focus();
                        break;

                    case 3:   //Grenzwert IABL Einstellungen
                        textBox_gw_iabl_skl1.BackColor = Color.White;
                        textBox_gw_iabl_skl2.BackColor = Color.White;
                        textBox_gw_iabl_vde751_skl1.BackColor = Color.White;
                        textBox_gw_iabl_vde751_skl2.BackColor = Color.White;
                        textBox_gw_iabl_vde751_anm_1_3.BackColor = Color.White;
                        textBox_gw_iabl_vde751_anm_2.BackColor = Color.White;
                        textBox_gw_iabl_pabl_bf_ac.BackColor = Color.White;
                        textBox_gw_iabl_pabl_cf_ac.BackColor = Color.White;

                        // Same pattern for the eight IABL fields, each checked against its
                        // namesake in IABLGwDat.
                        CheckGW(textBox_gw_iabl_skl1, mygwdat.IABLGwDat.gw_iabl_sk1, mydefaultgwdat.IABLGwDat.gw_iabl_sk1);
                        CheckGW(textBox_gw_iabl_skl2, mygwdat.IABLGwDat.gw_iabl_sk2, mydefaultgwdat.IABLGwDat.gw_iabl_sk2);
                        CheckGW(textBox_gw_iabl_vde751_skl1, mygwdat.IABLGwDat.gw_iabl_sk1_751, mydefaultgwdat.IABLGwDat.gw_iabl_sk1_751);
                        CheckGW(textBox_gw_iabl_vde751_skl2, mygwdat.IABLGwDat.gw_iabl_sk2_751, mydefaultgwdat.IABLGwDat.gw_iabl_sk2_751);
                        CheckGW(textBox_gw_iabl_vde751_anm_1_3, mygwdat.IABLGwDat.gw_iabl_751_anm_1_3, mydefaultgwdat.IABLGwDat.gw_iabl_751_anm_1_3);
                        CheckGW(textBox_gw_iabl_vde751_anm_2, mygwdat.IABLGwDat.gw_iabl_751_anm_2, mydefaultgwdat.IABLGwDat.gw_iabl_751_anm_2);
                        CheckGW(textBox_gw_iabl_pabl_bf_ac, mygwdat.IABLGwDat.gw_iabl_pabl_bf_ac, mydefaultgwdat.IABLGwDat.gw_iabl_pabl_bf_ac);
                        CheckGW(textBox_gw_iabl_pabl_cf_ac, mygwdat.IABLGwDat.gw_iabl_pabl_cf_ac, mydefaultgwdat.IABLGwDat.gw_iabl_pabl_cf_ac);

                        textBox_gw_iabl_skl1.Text = mygwdat.IABLGwDat.gw_iabl_sk1.ToString("##0.##");
                        textBox_gw_iabl_skl2.Text = mygwdat.IABLGwDat.gw_iabl_sk2.ToString("##0.##");
                        textBox_gw_iabl_vde751_skl1.Text = mygwdat.IABLGwDat.gw_iabl_sk1_751.ToString("##0.##");
                        textBox_gw_iabl_vde751_skl2.Text = mygwdat.IABLGwDat.gw_iabl_sk2_751.ToString("##0.##");
                        textBox_gw_iabl_vde751_anm_1_3.Text = mygwdat.IABLGwDat.gw_iabl_751_anm_1_3.ToString("##0.##");
                        textBox_gw_iabl_vde751_anm_2.Text = mygwdat.IABLGwDat.gw_iabl_751_anm_2.ToString("##0.##");
                        textBox_gw_iabl_pabl_bf_ac.Text = mygwdat.IABLGwDat.gw_iabl_pabl_bf_ac.ToString("##0.##");
                        textBox_gw_iabl_pabl_cf_ac.Text = mygwdat.IABLGwDat.gw_iabl_pabl_cf_ac.ToString("##0.##");

                        //Anzeige IABL Einstellungen
                        textBox_gw_iabl_skl1.Focus();
                        break;

                    case 4:   //Grenzwert IB/Id Einstellungen
                        textBox_gw_ib_id_skl1.BackColor = Color.White;
                        textBox_gw_ib_id_skl2.BackColor = Color.White;
                        textBox_gw_ib.BackColor = Color.White;

                        // Three fields, each checked against its namesake in IBGwDat.
                        CheckGW(textBox_gw_ib_id_skl1, mygwdat.IBGwDat.gw_ib_sk1, mydefaultgwdat.IBGwDat.gw_ib_sk1);
                        CheckGW(textBox_gw_ib_id_skl2, mygwdat.IBGwDat.gw_ib_sk2, mydefaultgwdat.IBGwDat.gw_ib_sk2);
                        CheckGW(textBox_gw_ib, mygwdat.IBGwDat.gw_ib, mydefaultgwdat.IBGwDat.gw_ib);

                        textBox_gw_ib_id_skl1.Text = mygwdat.IBGwDat.gw_ib_sk1.ToString("##0.##");
                        textBox_gw_ib_id_skl2.Text = mygwdat.IBGwDat.gw_ib_sk2.ToString("##0.##");
                        textBox_gw_ib.Text = mygwdat.IBGwDat.gw_ib.ToString("##0.##");

                        //Anzeige iB/id Einstellungen
                        textBox_gw_ib_id_skl1.Focus();
                        break;

                    case 5:   //Grenzwert Funktionskontrolle Einstellungen
                        textBox_gw_funkt_skl1.BackColor = Color.White;
                        textBox_gw_funkt_skl2.BackColor = Color.White;
                        textBox_gw_funkt_vde751_skl1.BackColor = Color.White;
                        textBox_gw_funkt_vde751_skl2.BackColor = Color.White;

                        // Four fields, each checked against its namesake in FunktGwDat.
                        CheckGW(textBox_gw_funkt_skl1, mygwdat.FunktGwDat.gw_ifehler_sk1, mydefaultgwdat.FunktGwDat.gw_ifehler_sk1);
                        CheckGW(textBox_gw_funkt_skl2, mygwdat.FunktGwDat.gw_ifehler_sk2, mydefaultgwdat.FunktGwDat.gw_ifehler_sk2);
                        CheckGW(textBox_gw_funkt_vde751_skl1, mygwdat.FunktGwDat.gw_ifehler_sk1_751, mydefaultgwdat.FunktGwDat.gw_ifehler_sk1_751);
                        CheckGW(textBox_gw_funkt_vde751_skl2, mygwdat.FunktGwDat.gw_ifehler_sk2_751, mydefaultgwdat.FunktGwDat.gw_ifehler_sk2_751);

                        textBox_gw_funkt_skl1.Text = mygwdat.FunktGwDat.gw_ifehler_sk1.ToString("##0.##");
                        textBox_gw_funkt_skl2.Text = mygwdat.FunktGwDat.gw_ifehler_sk2.ToString("##0.##");
                        textBox_gw_funkt_vde751_skl1.Text = mygwdat.FunktGwDat.gw_ifehler_sk1_751.ToString("##0.##");
                        textBox_gw_funkt_vde751_skl2.Text = mygwdat.FunktGwDat.gw_ifehler_sk2_751.ToString("##0.##");

                        //Anzeige Funktionskontrolle Einstellungen
                        textBox_gw_funkt_skl1.Focus();
                        break;

                    case 6:   //Grenzwert Pelv (konstant angelegte) Einstellungen
                        textBox_gw_upe.BackColor = Color.White;

                        // The single field of this tab is checked against the PelvGwDat default.
                        CheckGW(textBox_gw_upe, mygwdat.PelvGwDat.gw_pelv_upe, mydefaultgwdat.PelvGwDat.gw_pelv_upe);

                        // "#0.#" allows one decimal. Example: 12.34 shows "12.3".
                        textBox_gw_upe.Text = mygwdat.PelvGwDat.gw_pelv_upe.ToString("#0.#");

                        //Anzeige Pelv (konstant angelegte) Einstellungen
                        textBox_gw_upe.Focus();
                        break;

                    case 7:   //Grenzwert Kabel Einstellungen
                        // This tab has no CheckGW call, so its boxes stay white whatever their
                        // values. textBox_gw_anz_leiter is filled below but is neither whitened
                        // nor checked.
                        textBox_gw_rleitung.BackColor = Color.White;
                        textBox_gw_leit_laenge.BackColor = Color.White;
                        textBox_gw_leit_quersch.BackColor = Color.White;

                    // Example: a resistance of 0.0125 shows "0.013" with up to three decimals. The
                    // conductor count uses "#0" and shows whole numbers only, for example 3 shows
                    // "3".
                    textBox_gw_rleitung.Text = mygwdat.KabelGwDat.gw_kabel_rleitung.ToString("#0.###");
                        textBox_gw_leit_laenge.Text = mygwdat.KabelGwDat.gw_kabel_leit_laenge.ToString("##0.#");
                        textBox_gw_leit_quersch.Text = mygwdat.KabelGwDat.gw_kabel_leit_quersch.ToString("#0.##");
                        textBox_gw_anz_leiter.Text = mygwdat.KabelGwDat.gw_kabel_anz_leiter.ToString("#0");

                        //Anzeige Kabel Einstellungen
                        textBox_gw_rleitung.Focus();
                        break;

                    case 9: //Geuinne alle Geräteversionsdaten
                        GerVersDat mygervers = new GerVersDat();
                        // Version and serial data come from MainForm.myDaten, not from mygwdat.
                        // Only the three system times and constants further down use the passed
                        // record.
                        mygervers = MainForm.myDaten.GetGerVersDat();

                        textBox_sys_ger_vers.BackColor = Color.White;
                        textBox_sys_ger_snr.BackColor = Color.White;
                        textBox_gw_test_zeit.BackColor = Color.White;
                        textBox_gw_sabsch_zeit.BackColor = Color.White;
                        textBox_gw_r_stecker_konst.BackColor = Color.White;

                        // The version bytes are turned into text by ByteArrayToString.
                        textBox_sys_ger_vers.Text = MainForm.myDaten.ByteArrayToString(mygervers.s_vers);


                        //Seriennummer kann bei leerer Seriennummer oder mit dem Service 2-er Passwort eingegeben werden.
                        if (mygervers.s_nr[0] == 0x00 || MainForm.passwort_status == 2)
                        {
                            // The serial box is unlocked and focused when the first serial byte is
                            // zero or passwort_status is 2. Otherwise it is locked and focus goes
                            // to the test-time box. An s_nr of length zero makes the index check
                            // throw, and the catch then returns with the rest of this tab
                            // unfilled.
                            textBox_sys_ger_snr.Enabled = true;
                            textBox_sys_ger_snr.ReadOnly = false;
                            textBox_sys_ger_snr.Focus();
                        }
                        else
                        {
                            textBox_sys_ger_snr.Enabled = false;
                            textBox_sys_ger_snr.ReadOnly = true;
                            textBox_gw_test_zeit.Focus();
                        }

                        // The serial text is written whatever the lock state, so a locked box
                        // still shows the stored number.
                        textBox_sys_ger_snr.Text = MainForm.myDaten.ByteArrayToString(mygervers.s_nr);

                        // "##0" shows whole numbers with no decimals. Example: 30 shows "30".
                        textBox_gw_test_zeit.Text = mygwdat.SysGwDat.gw_test_zeit.ToString("##0");
                        textBox_gw_sabsch_zeit.Text = mygwdat.SysGwDat.gw_sabsch_zeit.ToString("##0");
                        // The plug constant shows up to three decimals, for example 0.1 shows
                        // "0.1".
                        textBox_gw_r_stecker_konst.Text = mygwdat.SysGwDat.gw_r_stecker_konst.ToString("#0.###");

                        // The radio buttons reflect the setting held in IniConfig, not anything in
                        // mygwdat.
                        SetRadioButtonSysEinstellung(IniConfig.SystemEinstellung);

                        //Anzeige Geräteeinstellungen

                        break;

                    case 10:    //Abignsbuttons setzen 
                        // The zero-calibration box mirrors the status flag that CheckSysStatus
                        // reports for 64.
                        checkBox_nullkalibr.Checked = MainForm.myDaten.CheckSysStatus(64);

                        KalibrDat mydefkalibr;
                        mydefkalibr = MainForm.myDaten.GetKalibrDat();

      

                        // The probe box is checked only when the flag for 128 is set and both
                        // reference resistances are below 10.0. Example: with the flag set,
                        // ref_r_sonde 3.2 and ref_r_sonde_10 12.0 leave it unchecked.
                        if ((MainForm.myDaten.CheckSysStatus(128) && mydefkalibr.ref_r_sonde < 10.0) && (mydefkalibr.ref_r_sonde_10 < 10.0))
                        {
                            checkBox_sondenkalibr.Checked = true;
                        }
                        else
                        {
                            checkBox_sondenkalibr.Checked = false;
                        }

                        // On this tab the input and save buttons are both disabled and hidden.
                        gradientFilledButton_eingabe.Enabled = false;
                        gradientFilledButton_eingabe.Visible = false;
                        gradientFilledButton_save.Enabled = false;
                        gradientFilledButton_save.Visible = false;
                        break;
                }
            }
            catch (Exception)
            {
                // Every exception from the switch ends the call quietly, including out-of-range or
                // null data. Controls already updated before the throw keep their new values, and
                // focus stays wherever it was last set.
                return;
            }
        }
        #endregion

        #region Tab Values setzen nach User Edit Ende
        /// <summary>
        /// Rewrites the text of every limit box on tabs 0 to 6 from mygwdat in one pass. Unlike
        /// SetTabSetupValue, it sets no colours, calls no CheckGW, moves no focus and does not
        /// touch the cable or system boxes.
        /// </summary>
        public void SetGrenzWerte(GwDat mygwdat)
        {
            // No clamp is applied here, so an RSL value above 1 is shown as stored. Example: 1.5
            // shows "1.5".
            textBox_gw_rsl_701_702.Text = mygwdat.RSLGwDat.gw_rsl.ToString("0.###");
            textBox_gw_rsl_751.Text = mygwdat.RSLGwDat.gw_rsl_751.ToString("0.###");
            textBox_gw_rsl_x.Text = mygwdat.RSLGwDat.gw_rslx.ToString("0.###");
            textBox_gw_rsl_leit_quersch.Text = mygwdat.RSLGwDat.gw_leit_quersch.ToString("0.###");
            textBox_gw_rsl_laeng.Text = mygwdat.RSLGwDat.gw_leit_laenge.ToString("##0.#");

            textBox_gw_riso_skl1.Text = mygwdat.RIsoGwDat.gw_sk1.ToString("##0.##");
            textBox_gw_riso_skl1_heitz.Text = mygwdat.RIsoGwDat.gw_sk1_heitz.ToString("##0.##");
            textBox_gw_riso_skl2.Text = mygwdat.RIsoGwDat.gw_sk2.ToString("##0.##");
            textBox_gw_riso_skl3.Text = mygwdat.RIsoGwDat.gw_sk3.ToString("##0.##");
            textBox_gw_riso_vde751_skl1.Text = mygwdat.RIsoGwDat.gw_sk1_751.ToString("##0.##");
            textBox_gw_riso_vde751_skl2.Text = mygwdat.RIsoGwDat.gw_sk2_751.ToString("##0.##");
            textBox_gw_riso_vde751_cf.Text = mygwdat.RIsoGwDat.gw_751_cf.ToString("##0.##");
            // The three voltage boxes use one decimal here, while SetTabSetupValue uses two.
            // Example: 247.36 shows "247.4" here but "247.36" there.
            textBox_gw_riso_spg_prim_pe.Text = mygwdat.RIsoGwDat.gw_uiso_prim_pe.ToString("##0.#");
            textBox_gw_riso_spg_sek_pe.Text = mygwdat.RIsoGwDat.gw_uiso_sek_pe.ToString("##0.#");
            textBox_gw_riso_spg_prim_sek.Text = mygwdat.RIsoGwDat.gw_uiso_prim_sek.ToString("##0.#");

            // The IEA, IABL, IB and function-check boxes use the same "##0.##" format as
            // SetTabSetupValue, so their text matches what that method writes.
            textBox_gw_iea_skl1.Text = mygwdat.IEAGwDat.gw_sk1.ToString("##0.##");
            textBox_gw_iea_skl2.Text = mygwdat.IEAGwDat.gw_sk2.ToString("##0.##");
            textBox_gw_iea_vde751_skl1.Text = mygwdat.IEAGwDat.gw_sk1_751.ToString("##0.##");
            textBox_gw_iea_vde751_skl2.Text = mygwdat.IEAGwDat.gw_sk2_751.ToString("##0.##");
            textBox_gw_iea_vde751_anm_1.Text = mygwdat.IEAGwDat.gw_751_anm_1.ToString("##0.##");
            textBox_gw_iea_vde751_anm_2.Text = mygwdat.IEAGwDat.gw_751_anm_2.ToString("##0.##");
            textBox_gw_iea_vde751_roent_m_sl.Text = mygwdat.IEAGwDat.gw_751_roent_m_sl.ToString("##0.##");
            textBox_gw_iea_vde751_roent_o_sl.Text = mygwdat.IEAGwDat.gw_751_roent_o_sl.ToString("##0.##");
            textBox_gw_iea_pabl_bf.Text = mygwdat.IEAGwDat.gw_pabl_bf.ToString("##0.##");
            textBox_gw_iea_pabl_cf.Text = mygwdat.IEAGwDat.gw_pabl_cf.ToString("##0.##");

            textBox_gw_iabl_skl1.Text = mygwdat.IABLGwDat.gw_iabl_sk1.ToString("##0.##");
            textBox_gw_iabl_skl2.Text = mygwdat.IABLGwDat.gw_iabl_sk2.ToString("##0.##");
            textBox_gw_iabl_vde751_skl1.Text = mygwdat.IABLGwDat.gw_iabl_sk1_751.ToString("##0.##");
            textBox_gw_iabl_vde751_skl2.Text = mygwdat.IABLGwDat.gw_iabl_sk2_751.ToString("##0.##");
            textBox_gw_iabl_vde751_anm_1_3.Text = mygwdat.IABLGwDat.gw_iabl_751_anm_1_3.ToString("##0.##");
            textBox_gw_iabl_vde751_anm_2.Text = mygwdat.IABLGwDat.gw_iabl_751_anm_2.ToString("##0.##");
            textBox_gw_iabl_pabl_bf_ac.Text = mygwdat.IABLGwDat.gw_iabl_pabl_bf_ac.ToString("##0.##");
            textBox_gw_iabl_pabl_cf_ac.Text = mygwdat.IABLGwDat.gw_iabl_pabl_cf_ac.ToString("##0.##");

            textBox_gw_ib_id_skl1.Text = mygwdat.IBGwDat.gw_ib_sk1.ToString("##0.##");
            textBox_gw_ib_id_skl2.Text = mygwdat.IBGwDat.gw_ib_sk2.ToString("##0.##");
            textBox_gw_ib.Text = mygwdat.IBGwDat.gw_ib.ToString("##0.##");


            textBox_gw_funkt_skl1.Text = mygwdat.FunktGwDat.gw_ifehler_sk1.ToString("##0.##");
            textBox_gw_funkt_skl2.Text = mygwdat.FunktGwDat.gw_ifehler_sk2.ToString("##0.##");
            textBox_gw_funkt_vde751_skl1.Text = mygwdat.FunktGwDat.gw_ifehler_sk1_751.ToString("##0.##");
            textBox_gw_funkt_vde751_skl2.Text = mygwdat.FunktGwDat.gw_ifehler_sk2_751.ToString("##0.##");

            // The PELV value keeps the same one-decimal "#0.#" format used in case 6.
            textBox_gw_upe.Text = mygwdat.PelvGwDat.gw_pelv_upe.ToString("#0.#");
        }
        #endregion
    }
}
