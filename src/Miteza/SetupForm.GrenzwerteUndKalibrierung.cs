/*
 * Moves the limit values typed on the setup tabs into the limit data set and starts the
 * calibration runs of the measuring device. The tab method parses one tab's text boxes into the
 * passed data set. It then either reformats the boxes and runs CheckGW on each value, or stores
 * the data set in the defaults, sends it to the device, or both. The two calibration handlers send
 * a command and poll the device in a blocking loop, with the watchdog stopped, until a status flag
 * is set or a time limit runs out. They share the progress bar, the three calibration buttons, and
 * the data and port objects on MainForm.
 */
using Microsoft.WindowsCE.Forms;
using System;
using System.ComponentModel;
using System.Data;
using System.Threading;
using System.Windows.Forms;
namespace Miteza
{
    public partial class SetupForm : Form
    {

        /// <summary>
        /// With write false the values are parsed, shown again in a fixed format and passed to
        /// CheckGW. With write true they are parsed and then saved to the destination that
        /// save_mode chooses. Both paths put the data set into MainForm.myDaten through SetGwDat.
        /// Any conversion error jumps to the catch block, which skips SetGwDat and the saving step,
        /// so a bad entry on the tab keeps the whole tab from being stored.
        /// </summary>
        private void GetTabSetupValue(int index, GwDat mygwdat, byte save_mode, bool write)
        {
            GerVersDat mygervers;
            DefaultGwDat mydefault;
            // The defaults are read once per call and are only used as the second reference value
            // that CheckGW gets for each box.
            mydefault = MainForm.myDaten.GetDefaultGwDat();

            try
            {

                // Only indexes 0 to 7 and 9 have a case. Any other index, 8 included, reads no box
                // and goes straight on to SetGwDat and the save step with the data set as it was
                // passed in.
                switch (index)
                {
                    case 0:        // Widerstände ---------------------------------------
                                   // neue Formel bei geändertem Querschnitt für RSL
                        if (System.Convert.ToSingle(textBox_gw_rsl_leit_quersch.Text) == 1.5f && System.Convert.ToSingle(textBox_gw_rsl_leit_quersch.Text) != mygwdat.RSLGwDat.gw_leit_quersch)
                        {
                            textBox_gw_rsl_701_702.Text = 0.3f.ToString("0.###");
                            textBox_gw_rsl_751.Text = 0.3f.ToString("0.###");
                        }

                        // These reads come after the override, so a forced 0.3 is what lands in
                        // gw_rsl and gw_rsl_751.
                        mygwdat.RSLGwDat.gw_rsl = System.Convert.ToSingle(textBox_gw_rsl_701_702.Text);
                        mygwdat.RSLGwDat.gw_rsl_751 = System.Convert.ToSingle(textBox_gw_rsl_751.Text);
                        mygwdat.RSLGwDat.gw_rslx = System.Convert.ToSingle(textBox_gw_rsl_x.Text);
                        mygwdat.RSLGwDat.gw_leit_laenge = System.Convert.ToSingle(textBox_gw_rsl_laeng.Text);
                        mygwdat.RSLGwDat.gw_leit_quersch = System.Convert.ToSingle(textBox_gw_rsl_leit_quersch.Text);
                        if (!write)
                        {
                            // The recalculation runs only when write is false. On saving, the
                            // typed values, or the 0.3 override, are stored as they stand, without
                            // this step.
                            MainForm.BerechneRSL_Wert(ref mygwdat.RSLGwDat);    // Widerstand berechnen aus den Angaben
                            // Writing the computed values back with "0.###" shows at most three
                            // decimals. For example, 0.29999 becomes "0.3", so the box shows the
                            // rounded value while the data set keeps the full float.
                            textBox_gw_rsl_701_702.Text = mygwdat.RSLGwDat.gw_rsl.ToString("0.###");
                            textBox_gw_rsl_701_702.Text = mygwdat.RSLGwDat.gw_rsl.ToString("0.###");
                            textBox_gw_rsl_751.Text = mygwdat.RSLGwDat.gw_rsl_751.ToString("0.###");
                            textBox_gw_rsl_x.Text = mygwdat.RSLGwDat.gw_rslx.ToString("0.###");
                            // Each box is checked with the value now in the data set and its
                            // counterpart from the defaults, so the check sees the recalculated
                            // value, not the typed text.
                            CheckGW(textBox_gw_rsl_701_702, mygwdat.RSLGwDat.gw_rsl, mydefault.RSLGwDat.gw_rsl);
                            CheckGW(textBox_gw_rsl_751, mygwdat.RSLGwDat.gw_rsl_751, mydefault.RSLGwDat.gw_rsl_751);
                            CheckGW(textBox_gw_rsl_x, mygwdat.RSLGwDat.gw_rslx, mydefault.RSLGwDat.gw_rslx);
                            CheckGW(textBox_gw_rsl_laeng, mygwdat.RSLGwDat.gw_leit_laenge, mydefault.RSLGwDat.gw_leit_laenge);
                            CheckGW(textBox_gw_rsl_leit_quersch, mygwdat.RSLGwDat.gw_leit_quersch, mydefault.RSLGwDat.gw_leit_quersch);
                        }

                        break;

                    case 1:        // Riso --------------------------------------

                        mygwdat.RIsoGwDat.gw_sk1 = System.Convert.ToSingle(textBox_gw_riso_skl1.Text);
                        mygwdat.RIsoGwDat.gw_sk1_heitz = System.Convert.ToSingle(textBox_gw_riso_skl1_heitz.Text);
                        mygwdat.RIsoGwDat.gw_sk2 = System.Convert.ToSingle(textBox_gw_riso_skl2.Text);
                        mygwdat.RIsoGwDat.gw_sk3 = System.Convert.ToSingle(textBox_gw_riso_skl3.Text);
                        mygwdat.RIsoGwDat.gw_sk1_751 = System.Convert.ToSingle(textBox_gw_riso_vde751_skl1.Text);
                        mygwdat.RIsoGwDat.gw_sk2_751 = System.Convert.ToSingle(textBox_gw_riso_vde751_skl2.Text);
                        mygwdat.RIsoGwDat.gw_751_cf = System.Convert.ToSingle(textBox_gw_riso_vde751_cf.Text);
                        mygwdat.RIsoGwDat.gw_uiso_prim_pe = System.Convert.ToSingle(textBox_gw_riso_spg_prim_pe.Text);
                        mygwdat.RIsoGwDat.gw_uiso_sek_pe = System.Convert.ToSingle(textBox_gw_riso_spg_sek_pe.Text);
                        mygwdat.RIsoGwDat.gw_uiso_prim_sek = System.Convert.ToSingle(textBox_gw_riso_spg_prim_sek.Text);
                        if (!write)
                        {
                            // "##0.##" keeps at most two decimals and drops trailing zeros. For
                            // example, 2.0 shows as "2" and 0.456 as "0.46".
                            textBox_gw_riso_skl1.Text = mygwdat.RIsoGwDat.gw_sk1.ToString("##0.##");
                            textBox_gw_riso_skl1_heitz.Text = mygwdat.RIsoGwDat.gw_sk1_heitz.ToString("##0.##");
                            textBox_gw_riso_skl2.Text = mygwdat.RIsoGwDat.gw_sk2.ToString("##0.##");
                            textBox_gw_riso_skl3.Text = mygwdat.RIsoGwDat.gw_sk3.ToString("##0.##");
                            textBox_gw_riso_vde751_skl1.Text = mygwdat.RIsoGwDat.gw_sk1_751.ToString("##0.##");
                            textBox_gw_riso_vde751_skl2.Text = mygwdat.RIsoGwDat.gw_sk2_751.ToString("##0.##");
                            textBox_gw_riso_vde751_cf.Text = mygwdat.RIsoGwDat.gw_751_cf.ToString("##0.##");
                            // The three insulation test voltages use one decimal ("##0.#"). For
                            // example, 500 shows as "500" and 250.25 as "250.3".
                            textBox_gw_riso_spg_prim_pe.Text = mygwdat.RIsoGwDat.gw_uiso_prim_pe.ToString("##0.#");
                            textBox_gw_riso_spg_sek_pe.Text = mygwdat.RIsoGwDat.gw_uiso_sek_pe.ToString("##0.#");
                            textBox_gw_riso_spg_prim_sek.Text = mygwdat.RIsoGwDat.gw_uiso_prim_sek.ToString("##0.#");
                            CheckGW(textBox_gw_riso_skl1, mygwdat.RIsoGwDat.gw_sk1, mydefault.RIsoGwDat.gw_sk1);
                            CheckGW(textBox_gw_riso_skl1_heitz, mygwdat.RIsoGwDat.gw_sk1_heitz, mydefault.RIsoGwDat.gw_sk1_heitz);
                            CheckGW(textBox_gw_riso_skl2, mygwdat.RIsoGwDat.gw_sk2, mydefault.RIsoGwDat.gw_sk2);
                            CheckGW(textBox_gw_riso_skl3, mygwdat.RIsoGwDat.gw_sk3, mydefault.RIsoGwDat.gw_sk3);
                            CheckGW(textBox_gw_riso_vde751_skl1, mygwdat.RIsoGwDat.gw_sk1_751, mydefault.RIsoGwDat.gw_sk1_751);
                            CheckGW(textBox_gw_riso_vde751_skl2, mygwdat.RIsoGwDat.gw_sk2_751, mydefault.RIsoGwDat.gw_sk2_751);
                            CheckGW(textBox_gw_riso_vde751_cf, mygwdat.RIsoGwDat.gw_751_cf, mydefault.RIsoGwDat.gw_751_cf);
                            // Unlike every other check on this tab, these three voltages are
                            // compared with fixed numbers (500, 250, 500) instead of values from
                            // the default data set.
                            CheckGW(textBox_gw_riso_spg_prim_pe, mygwdat.RIsoGwDat.gw_uiso_prim_pe, 500f);
                            CheckGW(textBox_gw_riso_spg_sek_pe, mygwdat.RIsoGwDat.gw_uiso_sek_pe, 250f);
                            CheckGW(textBox_gw_riso_spg_prim_sek, mygwdat.RIsoGwDat.gw_uiso_prim_sek, 500f);
                        }
                        break;



                    case 2:    // IEA ----------------------------------------------

                        // Each of the ten fields is parsed in turn. If one fails, the fields
                        // before it are already set in mygwdat, but SetGwDat is not reached.
                        mygwdat.IEAGwDat.gw_sk1 = System.Convert.ToSingle(textBox_gw_iea_skl1.Text);
                        mygwdat.IEAGwDat.gw_sk2 = System.Convert.ToSingle(textBox_gw_iea_skl2.Text);
                        mygwdat.IEAGwDat.gw_sk1_751 = System.Convert.ToSingle(textBox_gw_iea_vde751_skl1.Text);
                        mygwdat.IEAGwDat.gw_sk2_751 = System.Convert.ToSingle(textBox_gw_iea_vde751_skl2.Text);
                        mygwdat.IEAGwDat.gw_751_anm_1 = System.Convert.ToSingle(textBox_gw_iea_vde751_anm_1.Text);
                        mygwdat.IEAGwDat.gw_751_anm_2 = System.Convert.ToSingle(textBox_gw_iea_vde751_anm_2.Text);
                        mygwdat.IEAGwDat.gw_751_roent_m_sl = System.Convert.ToSingle(textBox_gw_iea_vde751_roent_m_sl.Text);
                        mygwdat.IEAGwDat.gw_751_roent_o_sl = System.Convert.ToSingle(textBox_gw_iea_vde751_roent_o_sl.Text);
                        mygwdat.IEAGwDat.gw_pabl_bf = System.Convert.ToSingle(textBox_gw_iea_pabl_bf.Text);
                        mygwdat.IEAGwDat.gw_pabl_cf = System.Convert.ToSingle(textBox_gw_iea_pabl_cf.Text);

                        if (!write)
                        {
                            // The boxes are rewritten only after all ten values parsed, so a
                            // failing entry leaves every box on this tab as the user typed it.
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

                            CheckGW(textBox_gw_iea_skl1, mygwdat.IEAGwDat.gw_sk1, mydefault.IEAGwDat.gw_sk1);
                            CheckGW(textBox_gw_iea_skl2, mygwdat.IEAGwDat.gw_sk2, mydefault.IEAGwDat.gw_sk2);
                            CheckGW(textBox_gw_iea_vde751_skl1, mygwdat.IEAGwDat.gw_sk1_751, mydefault.IEAGwDat.gw_sk1_751);
                            CheckGW(textBox_gw_iea_vde751_skl2, mygwdat.IEAGwDat.gw_sk2_751, mydefault.IEAGwDat.gw_sk2_751);
                            CheckGW(textBox_gw_iea_vde751_anm_1, mygwdat.IEAGwDat.gw_751_anm_1, mydefault.IEAGwDat.gw_751_anm_1);
                            CheckGW(textBox_gw_iea_vde751_anm_2, mygwdat.IEAGwDat.gw_751_anm_2, mydefault.IEAGwDat.gw_751_anm_2);
                            CheckGW(textBox_gw_iea_vde751_roent_m_sl, mygwdat.IEAGwDat.gw_751_roent_m_sl, mydefault.IEAGwDat.gw_751_roent_m_sl);
                            CheckGW(textBox_gw_iea_vde751_roent_o_sl, mygwdat.IEAGwDat.gw_751_roent_o_sl, mydefault.IEAGwDat.gw_751_roent_o_sl);
                            CheckGW(textBox_gw_iea_pabl_bf, mygwdat.IEAGwDat.gw_pabl_bf, mydefault.IEAGwDat.gw_pabl_bf);
                            CheckGW(textBox_gw_iea_pabl_cf, mygwdat.IEAGwDat.gw_pabl_cf, mydefault.IEAGwDat.gw_pabl_cf);
                        }
                        break;


                    case 3:    // IEA+ ----------------------------------------------

                        // Same pattern as the tabs above, for the eight fields of the IABL block.
                        mygwdat.IABLGwDat.gw_iabl_sk1 = System.Convert.ToSingle(textBox_gw_iabl_skl1.Text);
                        mygwdat.IABLGwDat.gw_iabl_sk2 = System.Convert.ToSingle(textBox_gw_iabl_skl2.Text);
                        mygwdat.IABLGwDat.gw_iabl_sk1_751 = System.Convert.ToSingle(textBox_gw_iabl_vde751_skl1.Text);
                        mygwdat.IABLGwDat.gw_iabl_sk2_751 = System.Convert.ToSingle(textBox_gw_iabl_vde751_skl2.Text);
                        mygwdat.IABLGwDat.gw_iabl_751_anm_1_3 = System.Convert.ToSingle(textBox_gw_iabl_vde751_anm_1_3.Text);
                        mygwdat.IABLGwDat.gw_iabl_751_anm_2 = System.Convert.ToSingle(textBox_gw_iabl_vde751_anm_2.Text);
                        mygwdat.IABLGwDat.gw_iabl_pabl_bf_ac = System.Convert.ToSingle(textBox_gw_iabl_pabl_bf_ac.Text);
                        mygwdat.IABLGwDat.gw_iabl_pabl_cf_ac = System.Convert.ToSingle(textBox_gw_iabl_pabl_cf_ac.Text);

                        if (!write)
                        {
                            textBox_gw_iabl_skl1.Text = mygwdat.IABLGwDat.gw_iabl_sk1.ToString("##0.##");
                            textBox_gw_iabl_skl2.Text = mygwdat.IABLGwDat.gw_iabl_sk2.ToString("##0.##");
                            textBox_gw_iabl_vde751_skl1.Text = mygwdat.IABLGwDat.gw_iabl_sk1_751.ToString("##0.##");
                            textBox_gw_iabl_vde751_skl2.Text = mygwdat.IABLGwDat.gw_iabl_sk2_751.ToString("##0.##");
                            textBox_gw_iabl_vde751_anm_1_3.Text = mygwdat.IABLGwDat.gw_iabl_751_anm_1_3.ToString("##0.##");
                            textBox_gw_iabl_vde751_anm_2.Text = mygwdat.IABLGwDat.gw_iabl_751_anm_2.ToString("##0.##");
                            textBox_gw_iabl_pabl_bf_ac.Text = mygwdat.IABLGwDat.gw_iabl_pabl_bf_ac.ToString("##0.##");
                            textBox_gw_iabl_pabl_cf_ac.Text = mygwdat.IABLGwDat.gw_iabl_pabl_cf_ac.ToString("##0.##");

                            CheckGW(textBox_gw_iabl_skl1, mygwdat.IABLGwDat.gw_iabl_sk1, mydefault.IABLGwDat.gw_iabl_sk1);
                            CheckGW(textBox_gw_iabl_skl2, mygwdat.IABLGwDat.gw_iabl_sk2, mydefault.IABLGwDat.gw_iabl_sk2);
                            CheckGW(textBox_gw_iabl_vde751_skl1, mygwdat.IABLGwDat.gw_iabl_sk1_751, mydefault.IABLGwDat.gw_iabl_sk1_751);
                            CheckGW(textBox_gw_iabl_vde751_skl2, mygwdat.IABLGwDat.gw_iabl_sk2_751, mydefault.IABLGwDat.gw_iabl_sk2_751);
                            CheckGW(textBox_gw_iabl_vde751_anm_1_3, mygwdat.IABLGwDat.gw_iabl_751_anm_1_3, mydefault.IABLGwDat.gw_iabl_751_anm_1_3);
                            CheckGW(textBox_gw_iabl_vde751_anm_2, mygwdat.IABLGwDat.gw_iabl_751_anm_2, mydefault.IABLGwDat.gw_iabl_751_anm_2);
                            CheckGW(textBox_gw_iabl_pabl_bf_ac, mygwdat.IABLGwDat.gw_iabl_pabl_bf_ac, mydefault.IABLGwDat.gw_iabl_pabl_bf_ac);
                            CheckGW(textBox_gw_iabl_pabl_cf_ac, mygwdat.IABLGwDat.gw_iabl_pabl_cf_ac, mydefault.IABLGwDat.gw_iabl_pabl_cf_ac);
                        }
                        break;


                    case 4:    // FI -----------------------------------------------

                        // Three limit values here. All use two-decimal formatting and are checked
                        // against their defaults.
                        mygwdat.IBGwDat.gw_ib_sk1 = System.Convert.ToSingle(textBox_gw_ib_id_skl1.Text);
                        mygwdat.IBGwDat.gw_ib_sk2 = System.Convert.ToSingle(textBox_gw_ib_id_skl2.Text);
                        mygwdat.IBGwDat.gw_ib = System.Convert.ToSingle(textBox_gw_ib.Text);
                        if (!write)
                        {
                            textBox_gw_ib_id_skl1.Text = mygwdat.IBGwDat.gw_ib_sk1.ToString("##0.##");
                            textBox_gw_ib_id_skl2.Text = mygwdat.IBGwDat.gw_ib_sk2.ToString("##0.##");
                            textBox_gw_ib.Text = mygwdat.IBGwDat.gw_ib.ToString("##0.##");

                            CheckGW(textBox_gw_ib_id_skl1, mygwdat.IBGwDat.gw_ib_sk1, mydefault.IBGwDat.gw_ib_sk1);
                            CheckGW(textBox_gw_ib_id_skl2, mygwdat.IBGwDat.gw_ib_sk2, mydefault.IBGwDat.gw_ib_sk2);
                            CheckGW(textBox_gw_ib, mygwdat.IBGwDat.gw_ib, mydefault.IBGwDat.gw_ib);
                        }
                        break;


                    case 5:    // Funktionstest ------------------------------------

                        mygwdat.FunktGwDat.gw_ifehler_sk1 = System.Convert.ToSingle(textBox_gw_funkt_skl1.Text);
                        mygwdat.FunktGwDat.gw_ifehler_sk2 = System.Convert.ToSingle(textBox_gw_funkt_skl2.Text);
                        mygwdat.FunktGwDat.gw_ifehler_sk1_751 = System.Convert.ToSingle(textBox_gw_funkt_vde751_skl1.Text);
                        mygwdat.FunktGwDat.gw_ifehler_sk2_751 = System.Convert.ToSingle(textBox_gw_funkt_vde751_skl2.Text);
                        if (!write)
                        {
                            textBox_gw_funkt_skl1.Text = mygwdat.FunktGwDat.gw_ifehler_sk1.ToString("##0.##");
                            textBox_gw_funkt_skl2.Text = mygwdat.FunktGwDat.gw_ifehler_sk2.ToString("##0.##");
                            textBox_gw_funkt_vde751_skl1.Text = mygwdat.FunktGwDat.gw_ifehler_sk1_751.ToString("##0.##");
                            textBox_gw_funkt_vde751_skl2.Text = mygwdat.FunktGwDat.gw_ifehler_sk2_751.ToString("##0.##");

                            CheckGW(textBox_gw_funkt_skl1, mygwdat.FunktGwDat.gw_ifehler_sk1, mydefault.FunktGwDat.gw_ifehler_sk1);
                            CheckGW(textBox_gw_funkt_skl2, mygwdat.FunktGwDat.gw_ifehler_sk2, mydefault.FunktGwDat.gw_ifehler_sk2);
                            CheckGW(textBox_gw_funkt_vde751_skl1, mygwdat.FunktGwDat.gw_ifehler_sk1_751, mydefault.FunktGwDat.gw_ifehler_sk1_751);
                            CheckGW(textBox_gw_funkt_vde751_skl2, mygwdat.FunktGwDat.gw_ifehler_sk2_751, mydefault.FunktGwDat.gw_ifehler_sk2_751);
                        }
                        break;


                    case 6:    // UPE ----------------------------------------------

                        // A single value, shown with one decimal ("#0.#"). For example, 50 shows
                        // as "50" and 12.34 as "12.3".
                        mygwdat.PelvGwDat.gw_pelv_upe = System.Convert.ToSingle(textBox_gw_upe.Text);

                        if (!write)
                        {
                            textBox_gw_upe.Text = mygwdat.PelvGwDat.gw_pelv_upe.ToString("#0.#");
                            CheckGW(textBox_gw_upe, mygwdat.PelvGwDat.gw_pelv_upe, mydefault.PelvGwDat.gw_pelv_upe);
                        }
                        break;


                    case 7:    // Kabel --------------------------------------------

                        // This tab only parses its four values. There is no reformatting and no
                        // CheckGW call, so the boxes keep the user's text in both modes.
                        mygwdat.KabelGwDat.gw_kabel_rleitung = System.Convert.ToSingle(textBox_gw_rleitung.Text);
                        mygwdat.KabelGwDat.gw_kabel_leit_laenge = System.Convert.ToSingle(textBox_gw_leit_laenge.Text);
                        mygwdat.KabelGwDat.gw_kabel_leit_quersch = System.Convert.ToSingle(textBox_gw_leit_quersch.Text);
                        mygwdat.KabelGwDat.gw_kabel_anz_leiter = System.Convert.ToSingle(textBox_gw_anz_leiter.Text);
                        break;

                    // The device serial number is only handled while its box is still editable. An
                    // empty or null text leaves s_nr as read from the stored device data. The
                    // record is then sent to the device at once, whatever write and save_mode say.
                    case 9:      // System / Gerät  ------------------------------------

                        // Seriennummer nur zurückschreiben wenn noch nicht vorhanden
                        if (!textBox_sys_ger_snr.ReadOnly)
                        {
                            mygervers = new GerVersDat();
                            mygervers = MainForm.myDaten.GetGerVersDat();
                            if (textBox_sys_ger_snr.Text != null && textBox_sys_ger_snr.Text != "")
                            {
                                mygervers.s_nr = MainForm.myDaten.StringToByteArray(textBox_sys_ger_snr.Text);
                            }
                            MainForm.myDaten.SetGerVersDat(mygervers);
                            // Seriennummer sofort zurückschreiben
                            MainForm.myMessPort.SendGerVersDat();
                        }

                        // ToUInt16 throws on negative numbers, values above 65535 and fractions in
                        // the text. The catch below takes any of these, and SetGwDat is then
                        // skipped.
                        mygwdat.SysGwDat.gw_test_zeit = System.Convert.ToUInt16(textBox_gw_test_zeit.Text);
                        mygwdat.SysGwDat.gw_sabsch_zeit = System.Convert.ToUInt16(textBox_gw_sabsch_zeit.Text);
                        mygwdat.SysGwDat.gw_r_stecker_konst = System.Convert.ToSingle(textBox_gw_r_stecker_konst.Text);

                        // The system settings and the serial port are set up again on every call
                        // with index 9. This happens in the display mode with write false as well.
                        IniConfig.SystemEinstellung = SetSysEinstellung();


                        MainForm.InitRS232Port();

                        break;
                }
                // This also runs when write is false, so a display pass updates the data set in
                // memory even though nothing is saved.
                MainForm.myDaten.SetGwDat(mygwdat);

                if (write)
                {
                    // save_mode 1 writes only the stored defaults, 2 only sends the data set to
                    // the device, and 3 does both, sending first. Any other value leaves the
                    // change in memory only.
                    if (save_mode == 1)
                    {   // zurückschreiben   nur in die XML-Datei
                        MainForm.myDaten.SetDefaultGwDat(mygwdat);
                    }
                    else if (save_mode == 2)
                    {
                        MainForm.myMessPort.SendGwDat(31);
                    }
                    else if (save_mode == 3)
                    {   // zurückschreiben   in die Merker des Geräte und in die XML-Datei
                        MainForm.myMessPort.SendGwDat(31);
                        MainForm.myDaten.SetDefaultGwDat(mygwdat);
                    }
                }
            }
            catch (Exception ex)
            {
                // Errors are only reported while saving. During a display pass a half-typed or
                // invalid entry fails silently, and the data set is not stored.
                if (write)
                    MainForm.myMessageBox.Show(ex.Message, Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
            }
        }



        /// <summary>
        /// Null calibration: asks for confirmation, sends the reference calibration command, then
        /// waits for the KALIBR_OK flag for up to 60 seconds. The result is shown in the checkbox.
        /// </summary>
        private void button_null_kalibr_Click(object sender, EventArgs e)
        {


            // All three calibration buttons stay disabled during the run. The polling loop calls
            // Application.DoEvents, so without this a second click could start a nested
            // calibration inside the first.
            button_null_kalibr.Enabled = false;
            button_sonden_kalibr.Enabled = false;
            button_kabel_kalibr.Enabled = false;



            // The confirmation dialog defaults to No (Button2), so a stray Enter does not start a
            // calibration.
            if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_4"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_71"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);

                // prosessBarr mit Anzeige starten--------
                progressBar_kalibr.Minimum = 1;
                // 140 steps at one step per pass of at least 250 ms take about 35 seconds or more.
                // The bar stops at its maximum while the wait may go on to the 60 second limit.
                progressBar_kalibr.Maximum = 140;
                progressBar_kalibr.Value = 1;
                label_fortschrittanzeige.Text = Program.Texte.GetString("msg_str_6");
                progressBar_kalibr.Visible = true;
                label_fortschrittanzeige.Visible = true;

                // The flag is cleared before the command is sent, so an OK left over from an
                // earlier run cannot end the wait loop at once.
                MainForm.myDaten.ClrSysStatus((byte)Status.KALIBR_OK);  // clr Status

                MainForm.myMessPort.SendComand((byte)Kommando.KALIBR_REF);

                // The watchdog is stopped for the duration of the blocking loop and started again
                // right after it, whether the loop ended by success or by timeout.
                MainForm.StopWatchDog();

                checkBox_nullkalibr.Checked = false;

                // A DateTime tick is 100 ns, so 600,000,000 ticks is 60 seconds. Reading the wall
                // clock means a change of the system time during the wait shortens or lengthens
                // it.
                long endetime = DateTime.Now.Ticks + 600000000;
                // The loop ends as soon as KALIBR_OK is set or the deadline has passed. Each pass
                // reads from the measuring port so the flag in the loop condition can change.
                while (!MainForm.myDaten.CheckSysStatus((byte)Status.KALIBR_OK) && endetime > DateTime.Now.Ticks)
                {
                    Application.DoEvents(); // Anzeige aktualisieren zu lassen
                    Thread.Sleep(250);      // 250ms
                    MainForm.myMessPort.ReadDaten(false, 1, Daten.NACH_KEINE);

                    if (progressBar_kalibr.Value < progressBar_kalibr.Maximum)
                        progressBar_kalibr.Value++;


                }

                MainForm.StartWatchDog();


                // After a timeout the flag is still clear, so the checkbox stays unchecked. Unlike
                // the probe calibration, no error message is shown.
                checkBox_nullkalibr.Checked = MainForm.myDaten.CheckSysStatus((byte)Status.KALIBR_OK);

                progressBar_kalibr.Visible = false;    // Anzeigekomponenten ausblenden
                label_fortschrittanzeige.Visible = false;

            }

            // The buttons are enabled again on both paths, including when the user answered No.
            button_null_kalibr.Enabled = true;
            button_sonden_kalibr.Enabled = true;
            button_kabel_kalibr.Enabled = true;

            // The wait cursor is cleared on both paths, whether or not a calibration ran.
            MainForm.WaitCursorClr();

        }

        /// <summary>
        /// Probe calibration: same sequence as the null calibration, with the KALIBR_R1 command,
        /// the KALIBR_OK1 flag and a 30 second limit. Success also needs both probe reference
        /// values read back afterwards to be below 10.0.
        /// </summary>
        private void button_sonden_kalibr_Click(object sender, EventArgs e)
        {

            button_null_kalibr.Enabled = false;
            button_sonden_kalibr.Enabled = false;
            button_kabel_kalibr.Enabled = false;

            KalibrDat mykalibr = new KalibrDat();

            if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_5"), Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
            {
                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_72"), Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);

                // prosessBarr mit Anzeige starten--------
                progressBar_kalibr.Minimum = 1;
                // Sixty steps: see the comment in the loop for how this compares to the time
                // limit.
                progressBar_kalibr.Maximum = 60;
                progressBar_kalibr.Value = 1;
                label_fortschrittanzeige.Text = Program.Texte.GetString("msg_str_7");
                progressBar_kalibr.Visible = true;
                label_fortschrittanzeige.Visible = true;


                // The flag is cleared before the command for the same reason as in the null
                // calibration: a stale OK would end the wait at once.
                MainForm.myDaten.ClrSysStatus((byte)Status.KALIBR_OK1);  // clr Status
                MainForm.myMessPort.SendComand((byte)Kommando.KALIBR_R1);
                MainForm.StopWatchDog();

                checkBox_sondenkalibr.Checked = false;

                // 300,000,000 ticks of 100 ns each is 30 seconds.
                long endetime = DateTime.Now.Ticks + 300000000;
                while (!MainForm.myDaten.CheckSysStatus((byte)Status.KALIBR_OK1) && endetime > DateTime.Now.Ticks)
                {
                    Application.DoEvents(); // Anzeige aktualisieren zu lassen
                    // Here the port is read before the pause, so a status that arrives right away
                    // is seen on the first check of the loop condition.
                    MainForm.myMessPort.ReadDaten(false, 1, Daten.NACH_KEINE);

                    Thread.Sleep(250);      // 250ms
                    // With 60 steps at 250 ms plus the read time, the bar is full after about 15
                    // seconds and then stays full while the wait may go on to the 30 second limit.
                    if (progressBar_kalibr.Value < progressBar_kalibr.Maximum)
                        progressBar_kalibr.Value++;

                }
                // The watchdog is restarted before the result is read back, so the following block
                // read runs with it active again.
                MainForm.StartWatchDog();
                // aktuelle Werte auswerten !
                MainForm.myMessPort.ReadDaten(false, (byte)Block.KALIBR_DAT, (uint)Block.KALIBR_DAT_SIZE);

                mykalibr = MainForm.myDaten.GetKalibrDat();
                // The flag alone is not enough: both reference values must also be below 10.0.
                // Example: flag set, ref_r_sonde 3.2, ref_r_sonde_10 12.5, so the box is unchecked
                // and the error message is shown.
                if (MainForm.myDaten.CheckSysStatus((byte)Status.KALIBR_OK1) && mykalibr.ref_r_sonde < 10.0f && mykalibr.ref_r_sonde_10 < 10.0f)
                {
                    checkBox_sondenkalibr.Checked = true;
                }
                else
                {
                    // The same branch covers a timeout and a run whose results are out of range.
                    // The user gets one message for both cases.
                    checkBox_sondenkalibr.Checked = false;
                    MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_43"), Program.Texte.GetString("msg_str_caption_2"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);

                }


                // Fortschrittsanzeige ausblemden ---------------
                progressBar_kalibr.Visible = false;
                // The progress display is hidden only inside the Yes branch. It was only shown
                // there, so nothing needs hiding after a No.
                label_fortschrittanzeige.Visible = false;

            }

            // The buttons are enabled again on every path, matching the null calibration handler.
            button_null_kalibr.Enabled = true;
            button_sonden_kalibr.Enabled = true;
            button_kabel_kalibr.Enabled = true;

            MainForm.WaitCursorClr();

        }
    }
}
