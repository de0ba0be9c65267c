/*
 * Holds the tester's shared data record and its default limit set in two static fields, and gives
 * the rest of the program locked access to them. The constructor loads factory limits through
 * SetDefaultWerte and then copies selected limits into the measurement groups, so that order
 * matters. The Clr methods reset device, result and measurement groups, and the Set/Clr/Check
 * helpers treat status, setting and test-sequence fields as bit masks. The Write methods move each
 * group to or from a byte array at a given offset and return the byte count; WriteMwDat and
 * WriteGwDat chain the group writers in a fixed order.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Windows.Forms;

namespace Miteza
{
    public partial class Daten : IDisposable
    {
        /// <summary>
        /// Set by the first Dispose call so that later calls do nothing; no other member reads it.
        /// </summary>
        private bool disposed = false;

        /// <summary>
        /// The whole data record (limits, measured values, control data, device, customer and
        /// result data). It is static, so every Daten instance reads and writes the same record,
        /// and each constructor call resets it to the factory values.
        /// </summary>
        private static Veltevex700Dat myVeltevex700Dat;
        /// <summary>
        /// The stored default limit set, filled by SetDefaultWerte and replaced by SetDefaultGwDat.
        /// CopyDefaultGwDat and GetDefaultGwDat read it; the active limits in
        /// myVeltevex700Dat.GwDat are separate.
        /// </summary>
        private static DefaultGwDat myDefaultGwDat;

        /// <summary>
        /// Each accessor, flag helper and group writer locks on this object for the whole of its
        /// work.
        /// </summary>
        private object thisLock = new Object();

        #region Dat

        /// <summary>
        /// Allocates the byte arrays, loads the factory limits, then puts the control status bytes
        /// and the measurement groups into their start state. Later steps read limits that
        /// SetDefaultWerte writes, so SetDefaultWerte has to run before them.
        /// </summary>
        public  Daten()//class Veltevex700Dat constructor
        {            

            // Advances the progress bar on the splash form, so Program.frmSplash must already
            // exist when a Daten is constructed.
            Program.frmSplash.IncProgressBar();
      
            // The GerVersDat arrays get lengths 10, 6 and 6. When WriteGerVersDat writes, it pads
            // g_type to 10, s_vers to 6 and s_nr to 20 bytes, so a 6-byte s_nr goes out with 14
            // zero bytes after it.
            myVeltevex700Dat.MwDat.SteuerDat.test_kenner = new byte[10];
            myVeltevex700Dat.GerVersDat.g_type = new byte[10];
            myVeltevex700Dat.GerVersDat.s_vers = new byte[6];
            myVeltevex700Dat.GerVersDat.s_nr = new byte[6];

            // Fills GwDat with the factory limits and copies them into myDefaultGwDat. The
            // assignments below copy limits from GwDat into MwDat, and without this call they
            // would copy zeros.
            SetDefaultWerte();

            // The identifier ends up null after construction, as after SetTestKenner(null).
            // WriteSteuerDat then writes 10 zero bytes in its place.
            myVeltevex700Dat.MwDat.SteuerDat.test_kenner = null;
            // The start state sets skl_status and mess_status to 1 and sl_status to 0, and sets
            // riso_status to 1 and err_status to 0. sys_status and vde751_status are not set here.
            myVeltevex700Dat.MwDat.SteuerDat.skl_status = 1;        //SKL-Kabel vorhanden
            myVeltevex700Dat.MwDat.SteuerDat.sl_status = 0;         //Prüfleitung nicht in Nullstellung
            myVeltevex700Dat.MwDat.SteuerDat.mess_status = 1;       //Geraet nicht im Messbetrieb
            myVeltevex700Dat.MwDat.SteuerDat.riso_status = 1;       //RISO nicht im Messbetrieb
            myVeltevex700Dat.MwDat.SteuerDat.err_status = 0;        //keine Fehler

            myVeltevex700Dat.MwDat.RSLMwDat.mw_usl = 0f;            //Rund Spannungsmesswert
            myVeltevex700Dat.MwDat.RSLMwDat.mw_rsl = 0f;            //Rund Widerstandsmesswert
            myVeltevex700Dat.MwDat.RSLMwDat.mw_isl = 0f;            //Rund Strommesswert
            // With the factory values, this limit becomes 0.3 (RSLGwDat.gw_rsl).
            myVeltevex700Dat.MwDat.RSLMwDat.gw_rsl = myVeltevex700Dat.GwDat.RSLGwDat.gw_rsl;    //Rund Widerstandsgrenzwert

            myVeltevex700Dat.MwDat.RIsoMwDat.mw_uiso = 0f;          //Isolations Spannungsmesswert
            myVeltevex700Dat.MwDat.RIsoMwDat.mw_riso = 0f;          //Isolations Widerstandsmesswert

            // All three resistance limits take gw_sk1, which is 1.0 by default. The voltage limits
            // take 500, 250 and 500 from the matching RIsoGwDat fields.
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_riso_prim_pe = myVeltevex700Dat.GwDat.RIsoGwDat.gw_sk1;   //Isolations Widerstandsgrenzwert 1
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_uiso_prim_pe = myVeltevex700Dat.GwDat.RIsoGwDat.gw_uiso_prim_pe;   //Isolations Spannungsgrenzwert Hi - PE
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_riso_sek_pe = myVeltevex700Dat.GwDat.RIsoGwDat.gw_sk1;     //Isolations Widerstandsgrenzwert 2
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_uiso_sek_pe = myVeltevex700Dat.GwDat.RIsoGwDat.gw_uiso_sek_pe;   //Isolations Spannungsgrenzwert LoN - PE
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_riso_prim_sek = myVeltevex700Dat.GwDat.RIsoGwDat.gw_sk1;  //Isolations Widerstandsgrenzwert 3
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_uiso_prim_sek = myVeltevex700Dat.GwDat.RIsoGwDat.gw_uiso_prim_sek; //Isolations Spannungsgrenzwert Ho - Lo

            myVeltevex700Dat.MwDat.IEAMwDat.mw_iea = 0f;            //Ersatzableitstrom Messwert
            // Takes gw_sk1, 3.5 by default. gw_sk1_751 (1.0) is not used here.
            myVeltevex700Dat.MwDat.IEAMwDat.gw_iea = myVeltevex700Dat.GwDat.IEAGwDat.gw_sk1;//Ersatzableitstrom Grenzwert

            myVeltevex700Dat.MwDat.IABLMwDat.mw_iabl = 0f;          //AC-Ableitstrom Messwert
            // The AC leakage limit comes from the _751 variant, 0.5 by default, not from
            // gw_iabl_sk1 (3.5).
            myVeltevex700Dat.MwDat.IABLMwDat.gw_iabl = myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_sk1_751;//AC-Ableitstrom Grenzwert

            myVeltevex700Dat.MwDat.IBMwDat.mw_ib = 0f;              //Berührungsstrom Messwert
            myVeltevex700Dat.MwDat.IBMwDat.gw_ib = myVeltevex700Dat.GwDat.IBGwDat.gw_ib;      //Berührungsstrom Grenzwert

            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_ifehler = 0f;    //Funktionsfehlerstrom Messwert
            // Takes gw_ifehler_sk1, 3.5 by default.
            myVeltevex700Dat.MwDat.FunktMwDat.gw_funkt_ifehler = myVeltevex700Dat.GwDat.FunktGwDat.gw_ifehler_sk1;//Funktionsfehlerstrom Grenzwert
        }

        /// <summary>
        /// Only calls Dispose, which sets the flag. GC.SuppressFinalize has no further effect once
        /// the finalizer is already running.
        /// </summary>
        ~Daten()
        {
            Dispose();
        }

        /// <summary>
        /// Releases nothing. It marks the instance as disposed and takes it off the finalization
        /// queue, and a second call finds the flag set and returns at once.
        /// </summary>
        public void Dispose()
        {
        
            if (!this.disposed)
            {              
                // Indicate that the instance has been disposed.
                disposed = true;                
                // Take yourself off of the finalization queue 
                // to prevent finalization code for this object
                // from executing a second time.
				GC.SuppressFinalize(this);
            }
        }


        /// <summary>
        /// Overwrites every active limit group in GwDat with the factory values and then makes
        /// myDefaultGwDat match them. Calling it again later resets both the active limits and the
        /// defaults, but it leaves the measured values in MwDat alone.
        /// </summary>
        public void SetDefaultWerte()
        {
            // sys_einstellung and reserve_1..reserve_4 in SysGwDat are not set here, so they keep
            // whatever value they had before this call.
            myVeltevex700Dat.GwDat.SysGwDat.gw_test_zeit = 5;           // 5 Sekunden
            myVeltevex700Dat.GwDat.SysGwDat.gw_sabsch_zeit = 30;        // 30 Sekunden
            myVeltevex700Dat.GwDat.SysGwDat.gw_r_stecker_konst = 5.0f;  // 5 Ohm
            // ZusatzDat is reset here but is not part of GwDat, so it is not carried into
            // myDefaultGwDat below.
            myVeltevex700Dat.ZusatzDat.p_nenn = 0.0f;                   // Nennleistung 0 W
            myVeltevex700Dat.ZusatzDat.zusatz_pruef = 0;                // Zusatz Status

            // RSL limits: the resistance values are in ohms (0.3 = 300 mΩ), gw_isl is in amperes,
            // and the cable length is 5 m with a 1.5 mm² cross-section.
            myVeltevex700Dat.GwDat.RSLGwDat.gw_rsl = 0.3f;              // 300 m Ohm
            myVeltevex700Dat.GwDat.RSLGwDat.gw_rsl_751 = 0.3f;          // 300 m Ohm in Grenzwertliste EN 751-1
            myVeltevex700Dat.GwDat.RSLGwDat.gw_rslx = 0.1f;             // 100 m Ohm Kurzschlussmessung
            myVeltevex700Dat.GwDat.RSLGwDat.gw_isl = 0.2f;              // 200 mA
            myVeltevex700Dat.GwDat.RSLGwDat.gw_leit_laenge = 5.0f;      // Leitung lang 5 m
            myVeltevex700Dat.GwDat.RSLGwDat.gw_leit_quersch = 1.5f;     // Leitung Querschnitt 1,5mm² 
    
            // The reserve fields are zeroed so that they go out as zero bytes when the group is
            // serialized; WriteRSLGwDat writes all four.
            myVeltevex700Dat.GwDat.RSLGwDat.gw_rsl_reserve1 = 0f;
            myVeltevex700Dat.GwDat.RSLGwDat.gw_rsl_reserve2 = 0f;
            myVeltevex700Dat.GwDat.RSLGwDat.gw_rsl_reserve3 = 0f;
            myVeltevex700Dat.GwDat.RSLGwDat.gw_rsl_reserve4 = 0f;
            
            // Insulation resistance limits in megaohms: 0.25 means 250 kΩ and 7.0 means 7 MΩ.
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_sk1 = 1.0f;             // 1 MOhm
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_sk1_heitz = 0.3f;       // 300 kOhm Heizungsbetrieb
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_sk2 = 2.0f;             // 2 MOhm
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_sk3 = 0.25f;            // 250 kOhm
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_sk1_751 = 2.0f;         // 2 MOhm
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_sk2_751 = 7.0f;         // 7 MOhm
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_751_cf = 70.0f;         // Faktor für 100m = x 70 Ohm/km

            // Integer voltages are stored in fields that WriteRIsoGwDat moves as 4-byte floats, so
            // 500 becomes 500.0f.
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_uiso_prim_pe = 500;      // 500V    Isolationsmessung Primaer  - PE
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_uiso_sek_pe = 250;      // 250V
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_uiso_prim_sek = 500;     // 500V   Isolationsmessung Primaer - Sekundaer
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_riso_reserve1 = 0f;
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_riso_reserve2 = 0f;
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_riso_reserve3 = 0f;
            myVeltevex700Dat.GwDat.RIsoGwDat.gw_riso_reserve4 = 0f;
                      
            // Limits for the substitute leakage current, in milliamperes.
            myVeltevex700Dat.GwDat.IEAGwDat.gw_sk1 = 3.5f;              // 3,5mA Gerätestatus Ok 1
            myVeltevex700Dat.GwDat.IEAGwDat.gw_sk2 = 0.5f;              // 0,5mA Gerätestatus Ok 2
            myVeltevex700Dat.GwDat.IEAGwDat.gw_sk1_751 = 1.0f;          // 1mA Gerätestatus Ok 1
            myVeltevex700Dat.GwDat.IEAGwDat.gw_sk2_751 = 0.5f;          // 0,5mA Gerätestatus Ok 2
            myVeltevex700Dat.GwDat.IEAGwDat.gw_751_anm_1 = 5.0f;        // 5mA Gerätestatus Anmerkung 1
            myVeltevex700Dat.GwDat.IEAGwDat.gw_751_anm_2 = 10.0f;       // 10mA Gerätestatus Anmerkung N-PE Strom
            myVeltevex700Dat.GwDat.IEAGwDat.gw_751_roent_m_sl = 5f;	    // 5mA Prüfung Röntgenstrahlungsstark
            myVeltevex700Dat.GwDat.IEAGwDat.gw_751_roent_o_sl = 2.0f;   // 2mA Prüfung Röntgenstrahlungschwach
            // The count 5 is held as a float, since WriteIEAGwDat serializes gw_pabl_bf with
            // ConvertSingle.
            myVeltevex700Dat.GwDat.IEAGwDat.gw_pabl_bf = 5;             // 5 gültige DC Messungen für Mittelwert 
            myVeltevex700Dat.GwDat.IEAGwDat.gw_pabl_cf = 0.05f;         // DC Tiefpassfilterkonstante
            myVeltevex700Dat.GwDat.IEAGwDat.gw_pabl_defi = 0.1f;        // DC Störabsolutwert
            myVeltevex700Dat.GwDat.IEAGwDat.gw_iea_reserve1 = 0f;
            myVeltevex700Dat.GwDat.IEAGwDat.gw_iea_reserve2 = 0f;
            myVeltevex700Dat.GwDat.IEAGwDat.gw_iea_reserve3 = 0f;
            myVeltevex700Dat.GwDat.IEAGwDat.gw_iea_reserve4 = 0f;

            // AC leakage limits in milliamperes, followed by the averaging and filter constants
            // for the AC and DC paths.
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_sk1 = 3.5f;            // 3,5mA Gerätestatus Ok 1 
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_sk2 = 0.5f;            // 0,5mA Gerätestatus Ok 2
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_sk1_751 = 0.5f;        // 0,5mA Gerätestatus Ok 1
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_sk2_751 = 0.1f;        // 0,1mA Gerätestatus Ok 2
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_751_anm_1_3 = 2.5f;    // 2,5mA Gerätestatus Anmerkung 1-3
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_751_anm_2 = 5.0f;      // 5mA Gerätestatus Anmerkung N-PE Strom
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_pabl_bf_ac = 0.1f;     // AC Messungen für Mittelwert 
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_pabl_cf_ac = 0.01f;    // AC Tiefpassfilterkonstante
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_pabl_bf_dc = 0.01f;         // DC Messungen für Mittelwert 
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_pabl_cf_dc = 0.01f;         // DC Tiefpassfilterkonstante
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_reserve1 = 0f;
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_reserve2 = 0f;
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_reserve3 = 0f;
            myVeltevex700Dat.GwDat.IABLGwDat.gw_iabl_reserve4 = 0f;

            // Touch current limits in milliamperes; gw_ib (0.5) is the one the constructor copies
            // into IBMwDat.
            myVeltevex700Dat.GwDat.IBGwDat.gw_ib_sk1 = 3.5f;            // 3,5mA Gerätestatus Ok1 
            myVeltevex700Dat.GwDat.IBGwDat.gw_ib_sk2 = 0.5f;            // 0,5mA Gerätestatus Ok2
            myVeltevex700Dat.GwDat.IBGwDat.gw_ib = 0.5f;               // 0,5mA Berührungsstrom
            myVeltevex700Dat.GwDat.IBGwDat.gw_ib_reserve1 = 0f;
            myVeltevex700Dat.GwDat.IBGwDat.gw_ib_reserve2 = 0f;
            myVeltevex700Dat.GwDat.IBGwDat.gw_ib_reserve3 = 0f;
            myVeltevex700Dat.GwDat.IBGwDat.gw_ib_reserve4 = 0f;

            // Limits for the fault current in the function test, in milliamperes, with separate
            // _751 variants.
            myVeltevex700Dat.GwDat.FunktGwDat.gw_ifehler_sk1 = 3.5f;            // 3,5mA Gerätestatus Ok1 
            myVeltevex700Dat.GwDat.FunktGwDat.gw_ifehler_sk2 = 0.5f;            // 0,5mA Gerätestatus Ok2
            myVeltevex700Dat.GwDat.FunktGwDat.gw_ifehler_sk1_751 = 0.5f;        // 0,5mA Gerätestatus Ok1 
            myVeltevex700Dat.GwDat.FunktGwDat.gw_ifehler_sk2_751 = 0.1f;        // 0,1mA Gerätestatus Ok2
            myVeltevex700Dat.GwDat.FunktGwDat.gw_funkt_reserve1 = 0f;
            myVeltevex700Dat.GwDat.FunktGwDat.gw_funkt_reserve2 = 0f;
            myVeltevex700Dat.GwDat.FunktGwDat.gw_funkt_reserve3 = 0f;
            myVeltevex700Dat.GwDat.FunktGwDat.gw_funkt_reserve4 = 0f;

            // The PELV voltage limit is 25 V, stored as a float.
            myVeltevex700Dat.GwDat.PelvGwDat.gw_pelv_upe = 25;              // 25 V
            myVeltevex700Dat.GwDat.PelvGwDat.gw_pelv_reserve1 = 0f;
            myVeltevex700Dat.GwDat.PelvGwDat.gw_pelv_reserve2 = 0f;
            myVeltevex700Dat.GwDat.PelvGwDat.gw_pelv_reserve3 = 0f;
            myVeltevex700Dat.GwDat.PelvGwDat.gw_pelv_reserve4 = 0f;

            // Default cable data: 0.179 Ω per conductor, 5 m, 1.5 mm², and 3 conductors held as a
            // float (3.0f). ClrGerDat uses the same length, cross-section and conductor count.
            myVeltevex700Dat.GwDat.KabelGwDat.gw_kabel_rleitung = 0.179f;   //Widerstand einer Leitung
            myVeltevex700Dat.GwDat.KabelGwDat.gw_kabel_leit_laenge = 5.0f;  // Leitung lang 5 m
            myVeltevex700Dat.GwDat.KabelGwDat.gw_kabel_leit_quersch = 1.5f; // Leitung Querschnitt 1,5mm² 
            myVeltevex700Dat.GwDat.KabelGwDat.gw_kabel_anz_leiter = 3.0f;   //Anzahl der Leiter
            myVeltevex700Dat.GwDat.KabelGwDat.gw_kabel_reserve1 = 0f;
            myVeltevex700Dat.GwDat.KabelGwDat.gw_kabel_reserve2 = 0f;
            myVeltevex700Dat.GwDat.KabelGwDat.gw_kabel_reserve3 = 0f;
            myVeltevex700Dat.GwDat.KabelGwDat.gw_kabel_reserve4 = 0f;

            // Copies every limit group into the defaults, so that right after this call
            // myDefaultGwDat matches GwDat. Later changes made through SetGwDat or the group
            // setters do not touch the defaults.
            myDefaultGwDat.SysGwDat = myVeltevex700Dat.GwDat.SysGwDat;
            myDefaultGwDat.RSLGwDat = myVeltevex700Dat.GwDat.RSLGwDat;
            myDefaultGwDat.RIsoGwDat = myVeltevex700Dat.GwDat.RIsoGwDat;
            myDefaultGwDat.IEAGwDat = myVeltevex700Dat.GwDat.IEAGwDat;
            myDefaultGwDat.IABLGwDat = myVeltevex700Dat.GwDat.IABLGwDat;
            myDefaultGwDat.IBGwDat = myVeltevex700Dat.GwDat.IBGwDat;
            myDefaultGwDat.FunktGwDat = myVeltevex700Dat.GwDat.FunktGwDat;
            myDefaultGwDat.PelvGwDat = myVeltevex700Dat.GwDat.PelvGwDat;
            myDefaultGwDat.KabelGwDat = myVeltevex700Dat.GwDat.KabelGwDat;
       }


        /// <summary>
        /// Resets the device record: strings to empty, indexes and sequence flags to 0, and both
        /// dates to the current time. The cable values go back to the same 5 m, 1.5 mm² and 3
        /// conductors as the KabelGwDat defaults.
        /// </summary>
        public void ClrGerDat()
        {
            myVeltevex700Dat.GeraeteDat.ident_nr = "";
            myVeltevex700Dat.GeraeteDat.hersteller = "";
            myVeltevex700Dat.GeraeteDat.serien_nr = "";
            myVeltevex700Dat.GeraeteDat.abteilung = "";
            myVeltevex700Dat.GeraeteDat.bezeichnung= "";
            myVeltevex700Dat.GeraeteDat.bemerkung= "";
            myVeltevex700Dat.GeraeteDat.pr_ablauf_name = "";
            myVeltevex700Dat.GeraeteDat.pr_ablauf_index = 0;
            // Clearing pr_ablauf removes every test-sequence bit, so CheckGerPruefAblauf with any
            // non-zero mask returns false afterwards.
            myVeltevex700Dat.GeraeteDat.pr_ablauf = 0;
            myVeltevex700Dat.GeraeteDat.geraete_index = 0;
            myVeltevex700Dat.GeraeteDat.pr_optionen = 0;
            // Both dates take the current local time, so a cleared record shows today as its test
            // date and as its next test date.
            myVeltevex700Dat.GeraeteDat.pr_datum = DateTime.Now;
            myVeltevex700Dat.GeraeteDat.next_pruefung = DateTime.Now;
            // The test interval goes back to 12; ClrGerDat does not derive next_pruefung from it.
            myVeltevex700Dat.GeraeteDat.pruefintervall = 12;
            myVeltevex700Dat.GeraeteDat.p_nenn = 0.0f;
            myVeltevex700Dat.GeraeteDat.leit_laenge = 5f;  
            myVeltevex700Dat.GeraeteDat.leit_quersch = 1.5f; 
            myVeltevex700Dat.GeraeteDat.anz_leiter = 3f;   
        }


        /// <summary>
        /// Resets the result record for a new test. Apart from landeskenner and the pruefung flags,
        /// every field goes to empty, zero or the current time.
        /// </summary>
        public void ClrErgebnissDat()
        {
            myVeltevex700Dat.Ergebnisse.ger_ident_nr = "";
            myVeltevex700Dat.Ergebnisse.pr_datum = DateTime.Now;
            // The country code is read from the static IniST750 setting at the moment of the call,
            // so it must already be loaded.
            myVeltevex700Dat.Ergebnisse.landeskenner = IniST750.IniST750LandesCode;
            myVeltevex700Dat.Ergebnisse.pr_ablauf_index = 0;
            myVeltevex700Dat.Ergebnisse.pr_ablauf_name = "";
            myVeltevex700Dat.Ergebnisse.pr_ablauf = 0;
            myVeltevex700Dat.Ergebnisse.pr_ablauf_gestestet = 0;
            myVeltevex700Dat.Ergebnisse.pr_ablauf_ok = 0;
            myVeltevex700Dat.Ergebnisse.zusatz_pruefung = 0;
            myVeltevex700Dat.Ergebnisse.auftrags_nr = "";
            myVeltevex700Dat.Ergebnisse.ort_datum = "";
            myVeltevex700Dat.Ergebnisse.messgeraet = "";
            myVeltevex700Dat.Ergebnisse.sn_messgeraet = "";
            myVeltevex700Dat.Ergebnisse.soft_version = "";
            myVeltevex700Dat.Ergebnisse.pruef_firma = "";
            myVeltevex700Dat.Ergebnisse.pruefer_name = "";
            // Only bit 0 stays set, so after this call CheckGerPruefung(1) returns true and
            // CheckGerPruefung(3) returns false.
            myVeltevex700Dat.Ergebnisse.pruefung = 1;    //Geräteprüfung aktiv
            myVeltevex700Dat.Ergebnisse.bemerkung = "";
        }


        /// <summary>
        /// Runs every per-test clear in a fixed order. ShortLN_PEMwDat is not among the groups
        /// reset here, and SteuerDat is left as it is.
        /// </summary>
        public void ClrMessWerte()
        {
            ClrMessWerteRSL();
            ClrMessWerteRISO();
            ClrMessWerteIEA();
            // ClrMessWerteIABL and ClrMessWerteIPABL both zero mw_uvers, the DC fields and
            // mw_iabl_reserve4. Together they cover all 11 fields that WriteIABLMwDat serializes.
            ClrMessWerteIABL();
            ClrMessWerteIPABL();      
            ClrMessWerteIBER();
            ClrMessWerteFUNKT();
            ClrMessWertePELV();
            ClrMessWerteKABEL();
            ClrMessWerteDurchGang();
            ClrMessWerteSpgPE_Netz();
        }


        /// <summary>
        /// Zeroes the RSL measured values, the limit copy and the reserves, so WriteRSLMwDat then
        /// writes 40 zero bytes.
        /// </summary>
        public void ClrMessWerteRSL()
        {
            myVeltevex700Dat.MwDat.RSLMwDat.mw_usl = 0;        
            myVeltevex700Dat.MwDat.RSLMwDat.mw_isl = 0;         
            myVeltevex700Dat.MwDat.RSLMwDat.mw_rsl = 0;         
            myVeltevex700Dat.MwDat.RSLMwDat.mw_rsl_peak = 0;  
            // The limit copy in MwDat is zeroed too, so the value the constructor copied from
            // GwDat (0.3) is gone after a clear.
            myVeltevex700Dat.MwDat.RSLMwDat.gw_rsl = 0;
            myVeltevex700Dat.MwDat.RSLMwDat.mw_rsl_leit_laenge = 0;

            myVeltevex700Dat.MwDat.RSLMwDat.mw_rsl_reserve1 = 0f;
            myVeltevex700Dat.MwDat.RSLMwDat.mw_rsl_reserve2 = 0f;
            myVeltevex700Dat.MwDat.RSLMwDat.mw_rsl_reserve3 = 0f;
            myVeltevex700Dat.MwDat.RSLMwDat.mw_rsl_reserve4 = 0f;         
        }


        /// <summary>
        /// Resets the insulation measured values and all six limit copies in MwDat.
        /// </summary>
        public void ClrMessWerteRISO()
        {
            myVeltevex700Dat.MwDat.RIsoMwDat.mw_uiso = 0;      
            myVeltevex700Dat.MwDat.RIsoMwDat.mw_iiso = 0;      
            myVeltevex700Dat.MwDat.RIsoMwDat.mw_riso = 0;        
            // The three peak values start at 100 rather than 0, unlike the peak fields in the
            // other groups.
            myVeltevex700Dat.MwDat.RIsoMwDat.mw_riso_peak_prim_pe = 100f;
            myVeltevex700Dat.MwDat.RIsoMwDat.mw_riso_peak_sek_pe = 100f;
            myVeltevex700Dat.MwDat.RIsoMwDat.mw_riso_peak_prim_sek = 100f;

            myVeltevex700Dat.MwDat.RIsoMwDat.gw_uiso_prim_pe = 0;
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_riso_prim_pe = 0;
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_uiso_sek_pe = 0;
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_riso_sek_pe = 0;
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_uiso_prim_sek = 0;
            myVeltevex700Dat.MwDat.RIsoMwDat.gw_riso_prim_sek = 0;

            myVeltevex700Dat.MwDat.RIsoMwDat.mw_riso_reserve1 = 0f;
            myVeltevex700Dat.MwDat.RIsoMwDat.mw_riso_reserve2 = 0f;
            myVeltevex700Dat.MwDat.RIsoMwDat.mw_riso_reserve3 = 0f;
            myVeltevex700Dat.MwDat.RIsoMwDat.mw_riso_reserve4 = 0f;         
        }


        /// <summary>
        /// Zeroes the IEA voltage, current, peak, limit copy and the four reserves.
        /// </summary>
        public void ClrMessWerteIEA()
        {
            myVeltevex700Dat.MwDat.IEAMwDat.mw_uea = 0f;        
            myVeltevex700Dat.MwDat.IEAMwDat.mw_iea = 0f;
            myVeltevex700Dat.MwDat.IEAMwDat.mw_iea_peak = 0f;
 
            myVeltevex700Dat.MwDat.IEAMwDat.gw_iea = 0f;

            myVeltevex700Dat.MwDat.IEAMwDat.mw_iea_reserve1 = 0f;
            myVeltevex700Dat.MwDat.IEAMwDat.mw_iea_reserve2 = 0f;
            myVeltevex700Dat.MwDat.IEAMwDat.mw_iea_reserve3 = 0f;
            myVeltevex700Dat.MwDat.IEAMwDat.mw_iea_reserve4 = 0f;
        }


        /// <summary>
        /// Clears the AC leakage fields and the shared DC fields, but not mw_pabl, mw_pabl_peak or
        /// gw_pabl.
        /// </summary>
        public void ClrMessWerteIABL()
        {
            myVeltevex700Dat.MwDat.IABLMwDat.mw_iabl = 0f;
            myVeltevex700Dat.MwDat.IABLMwDat.mw_iabl_peak = 0f;
            // 00f is plain 0f.
            myVeltevex700Dat.MwDat.IABLMwDat.mw_uvers = 00f;

            myVeltevex700Dat.MwDat.IABLMwDat.gw_iabl = 0f;

            myVeltevex700Dat.MwDat.IABLMwDat.mw_pabl_dc = 0f;
            myVeltevex700Dat.MwDat.IABLMwDat.mw_pabl_dc_peak = 0f;
            myVeltevex700Dat.MwDat.IABLMwDat.gw_pabl_dc = 0f;
            myVeltevex700Dat.MwDat.IABLMwDat.mw_iabl_reserve4 = 0f;
        }


        /// <summary>
        /// Clears the mw_pabl, mw_pabl_peak and gw_pabl fields, plus the same shared DC and voltage
        /// fields that ClrMessWerteIABL clears.
        /// </summary>
        public void ClrMessWerteIPABL()
        {
            myVeltevex700Dat.MwDat.IABLMwDat.mw_pabl = 0f;
            myVeltevex700Dat.MwDat.IABLMwDat.mw_pabl_peak = 0f;
            myVeltevex700Dat.MwDat.IABLMwDat.mw_uvers = 0f;

            myVeltevex700Dat.MwDat.IABLMwDat.gw_pabl = 0f;

            myVeltevex700Dat.MwDat.IABLMwDat.mw_pabl_dc = 0f;
            myVeltevex700Dat.MwDat.IABLMwDat.mw_pabl_dc_peak = 0f;
            myVeltevex700Dat.MwDat.IABLMwDat.gw_pabl_dc = 0f;
            myVeltevex700Dat.MwDat.IABLMwDat.mw_iabl_reserve4 = 0f;
        }


        /// <summary>
        /// Zeroes the touch-current and fault-current values and their peaks, along with the supply
        /// voltage, the limit copy and the reserves.
        /// </summary>
        public void ClrMessWerteIBER()
        {
            myVeltevex700Dat.MwDat.IBMwDat.mw_ib = 0f;
            myVeltevex700Dat.MwDat.IBMwDat.mw_ib_peak = 0f;
            myVeltevex700Dat.MwDat.IBMwDat.mw_ifehler = 0f;
            myVeltevex700Dat.MwDat.IBMwDat.mw_ifehler_peak = 0f;
            myVeltevex700Dat.MwDat.IBMwDat.mw_uvers = 0f;

            myVeltevex700Dat.MwDat.IBMwDat.gw_ib = 0f;

            myVeltevex700Dat.MwDat.IBMwDat.mw_ib_reserve1 = 0f;
            myVeltevex700Dat.MwDat.IBMwDat.mw_ib_reserve2 = 0f;
            myVeltevex700Dat.MwDat.IBMwDat.mw_ib_reserve3 = 0f;
            myVeltevex700Dat.MwDat.IBMwDat.mw_ib_reserve4 = 0f;
        }

        /// <summary>
        /// Zeroes the three phase voltages and currents, the fault current and its peak, the power
        /// and the limit copy.
        /// </summary>
        public void ClrMessWerteFUNKT()
        {
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_u_l1 = 0f;
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_u_l2 = 0f;
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_u_l3 = 0f;
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_i_l1 = 0f;
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_i_l2 = 0f;
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_i_l3 = 0f;
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_ifehler = 0f;
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_ifehler_peak = 0f;
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_p = 0f;

            myVeltevex700Dat.MwDat.FunktMwDat.gw_funkt_ifehler = 0f;
            // mw_funkt_test_ok goes to 0f as well. It is a float, because WriteFunktMwDat
            // serializes it with ConvertSingle.
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_test_ok = 0f;

            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_reserve2 = 0f;
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_reserve3 = 0f;
            myVeltevex700Dat.MwDat.FunktMwDat.mw_funkt_reserve4 = 0f;
        }

        /// <summary>
        /// Zeroes the PELV voltage, its peak, the limit copy and the reserves.
        /// </summary>
        public void ClrMessWertePELV()
        {
            myVeltevex700Dat.MwDat.PelvMwDat.mw_pelv_upe = 0f;
            myVeltevex700Dat.MwDat.PelvMwDat.mw_pelv_upe_peak= 0f;

            myVeltevex700Dat.MwDat.PelvMwDat.gw_pelv_upe = 0f;

            myVeltevex700Dat.MwDat.PelvMwDat.mw_pelv_reserve1 = 0f;
            myVeltevex700Dat.MwDat.PelvMwDat.mw_pelv_reserve2 = 0f;
            myVeltevex700Dat.MwDat.PelvMwDat.mw_pelv_reserve3 = 0f;
            myVeltevex700Dat.MwDat.PelvMwDat.mw_pelv_reserve4 = 0f;
        }

        /// <summary>
        /// Zeroes all ten cable fields that WriteKabelMwDat serializes; this group has no reserve
        /// fields.
        /// </summary>
        public void ClrMessWerteKABEL()
        {
            myVeltevex700Dat.MwDat.KabelMwDat.mw_kabel_ileitung = 0f;
            myVeltevex700Dat.MwDat.KabelMwDat.mw_kabel_rleitung = 0f;
            myVeltevex700Dat.MwDat.KabelMwDat.mw_kabel_rleitung_peak = 0f;
            myVeltevex700Dat.MwDat.KabelMwDat.mw_kabel_uleitung = 0f;
            myVeltevex700Dat.MwDat.KabelMwDat.kabel_leit_laenge = 0.0f;          
            myVeltevex700Dat.MwDat.KabelMwDat.gw_kabel_rleitung = 0f;
            myVeltevex700Dat.MwDat.KabelMwDat.mw_kabel_u_verpolt = 0f;

            myVeltevex700Dat.MwDat.KabelMwDat.mw_kabel_r_l = 0f;
            myVeltevex700Dat.MwDat.KabelMwDat.mw_kabel_r_n = 0f;
            myVeltevex700Dat.MwDat.KabelMwDat.mw_kabel_r_pe = 0f;
        }

        /// <summary>
        /// Zeroes the continuity voltage, current and resistance and the reserves.
        /// </summary>
        public void ClrMessWerteDurchGang()
        {
            myVeltevex700Dat.MwDat.DurchGangMwDat.mw_durchg_u = 0f;
            myVeltevex700Dat.MwDat.DurchGangMwDat.mw_durchg_i = 0f;
            myVeltevex700Dat.MwDat.DurchGangMwDat.mw_durchg_r = 0f;

            myVeltevex700Dat.MwDat.DurchGangMwDat.mw_durchg_reserve1 = 0f;
            myVeltevex700Dat.MwDat.DurchGangMwDat.mw_durchg_reserve2 = 0f;
            myVeltevex700Dat.MwDat.DurchGangMwDat.mw_durchg_reserve3 = 0f;
            myVeltevex700Dat.MwDat.DurchGangMwDat.mw_durchg_reserve4 = 0f;
        }

        /// <summary>
        /// Zeroes the PE voltage value and the reserves.
        /// </summary>
        public void ClrMessWerteSpgPE_Netz()
        {
            myVeltevex700Dat.MwDat.Spg_PE_Netz_MwDat.mw_spg_u = 0f;

            myVeltevex700Dat.MwDat.Spg_PE_Netz_MwDat.mw_spg_reserve1 = 0f;
            myVeltevex700Dat.MwDat.Spg_PE_Netz_MwDat.mw_spg_reserve2 = 0f;
            myVeltevex700Dat.MwDat.Spg_PE_Netz_MwDat.mw_spg_reserve3 = 0f;
            myVeltevex700Dat.MwDat.Spg_PE_Netz_MwDat.mw_spg_reserve4 = 0f;
        }

        #endregion



        #region get/ set
        /// <summary>
        /// Replaces or returns the whole record under the lock. After SetVeltevex700Dat, the
        /// constructor's start values and the SetDefaultWerte limits in myVeltevex700Dat are gone;
        /// myDefaultGwDat stays as it was.
        /// </summary>
        public Veltevex700Dat GetVeltevex700Dat() { lock (thisLock) { return myVeltevex700Dat; } }
        public void SetVeltevex700Dat(Veltevex700Dat daten) { lock (thisLock) { myVeltevex700Dat = daten; } }

        /// <summary>
        /// Each getter and setter pair moves one group of the shared record under the lock.
        /// </summary>
        public ZusatzDat GetZusatzDat() { lock (thisLock) { return myVeltevex700Dat.ZusatzDat; } }
        public void SetZusatzDat(ZusatzDat daten) { lock (thisLock) { myVeltevex700Dat.ZusatzDat = daten; } }

        public MwDat GetMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat; } }
        public void SetMwDat(MwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat = daten; } }

        public GwDat GetGwDat() { lock (thisLock) { return myVeltevex700Dat.GwDat; } }
        public void SetGwDat(GwDat daten) { lock (thisLock) { myVeltevex700Dat.GwDat = daten; } }

        /// <summary>
        /// Returns the stored defaults, unlike CopyDefaultGwDat, which builds a GwDat from them.
        /// </summary>
        public DefaultGwDat GetDefaultGwDat() { lock (thisLock) { return myDefaultGwDat; } }
        /// <summary>
        /// Takes a GwDat and stores its groups as the new defaults. The active limits in
        /// myVeltevex700Dat.GwDat are not changed.
        /// </summary>
        public void SetDefaultGwDat(GwDat daten)
        { 
            // All nine groups are assigned under one lock, so another locked Daten call on this
            // instance cannot see the defaults half replaced.
            lock (thisLock) 
            { 
             myDefaultGwDat.SysGwDat = daten.SysGwDat;
             myDefaultGwDat.RSLGwDat = daten.RSLGwDat;
             myDefaultGwDat.RIsoGwDat = daten.RIsoGwDat;
             myDefaultGwDat.IEAGwDat = daten.IEAGwDat;
             myDefaultGwDat.IABLGwDat = daten.IABLGwDat;
             myDefaultGwDat.IBGwDat = daten.IBGwDat;
             myDefaultGwDat.FunktGwDat = daten.FunktGwDat;
             myDefaultGwDat.PelvGwDat = daten.PelvGwDat;
             myDefaultGwDat.KabelGwDat = daten.KabelGwDat;
            }
        }

        /// <summary>
        /// Builds a new GwDat and fills its nine groups from the defaults under the lock. The
        /// result has the shape WriteDefaultGwDat and SetGwDat take.
        /// </summary>
        public GwDat CopyDefaultGwDat()
        {
           // The allocation happens before the lock is taken; only reading the defaults needs to
           // be locked.
           GwDat copyDefault=new GwDat();

            lock (thisLock)
            {
                copyDefault.SysGwDat = myDefaultGwDat.SysGwDat;
                copyDefault.RSLGwDat = myDefaultGwDat.RSLGwDat;
                copyDefault.RIsoGwDat = myDefaultGwDat.RIsoGwDat;
                copyDefault.IEAGwDat = myDefaultGwDat.IEAGwDat;
                copyDefault.IABLGwDat = myDefaultGwDat.IABLGwDat;
                copyDefault.IBGwDat = myDefaultGwDat.IBGwDat;
                copyDefault.FunktGwDat = myDefaultGwDat.FunktGwDat;
                copyDefault.PelvGwDat = myDefaultGwDat.PelvGwDat;
                copyDefault.KabelGwDat = myDefaultGwDat.KabelGwDat;
            }

            return copyDefault;
        }

        public GerVersDat GetGerVersDat() { lock (thisLock) { return myVeltevex700Dat.GerVersDat; } }
        /// <summary>
        /// The control data group holds the test times, the two limit values and the status bytes
        /// that the flag helpers below change.
        /// </summary>
        public SteuerDat GetSteuerDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat; } }
        /// <summary>
        /// Reads the static MainForm.test_kenn, not SteuerDat.test_kenner. The two only agree when
        /// the identifier was last set through SetTestKenner.
        /// </summary>
        public byte[] GetTestKenner() { lock (thisLock) { return MainForm.test_kenn; } }       
        /// <summary>
        /// Test times are 16-bit unsigned, so the range is 0 to 65535.
        /// </summary>
        public UInt16 GetIstTestzeit() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat.ist_test_zeit;}}               
        public UInt16 GetSollTestzeit() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat.soll_test_zeit; }}                
        public float GetGrenzWert1() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat.grenz_wert1; } }               
        public float GetGrenzWert2() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat.grenz_wert2; } }              
        /// <summary>
        /// The status getters return the raw bytes. To test single bits, use the Check methods.
        /// </summary>
        public byte GetSysStatus() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat.sys_status; } }          
        public byte GetSklStatus() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat.skl_status; } }
        public byte GetSlStatus() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat.sl_status; } }
        public byte GetMessStatus() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat.mess_status; } }
        public byte GetRisoStatus() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat.riso_status; } }
        public byte GetErrStatus() { lock (thisLock) { return myVeltevex700Dat.MwDat.SteuerDat.err_status; } }

        public KalibrDat GetKalibrDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.KalibrDat; } }
        /// <summary>
        /// Replaces only KalibrDat inside MwDat; the rest of the measurement data is left as it is.
        /// </summary>
        public void SetKalibrDat(KalibrDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.KalibrDat = daten; } }

        public Ergebnisse GetErgebnisse() { lock (thisLock) { return myVeltevex700Dat.Ergebnisse; } }
        public void SetErgebnisse(Ergebnisse daten) { lock (thisLock) { myVeltevex700Dat.Ergebnisse = daten; } }
 
        /// <summary>
        /// Replaces the version block that WriteKalibrDat reads s_vers from, so a new version
        /// string changes which calibration fields it moves.
        /// </summary>
        public void SetGerVersDat(GerVersDat daten) { lock (thisLock) { myVeltevex700Dat.GerVersDat = daten; } }             
        /// <summary>
        /// Replaces the whole SteuerDat, including test_kenner, all status bytes and the times.
        /// </summary>
        public void SetSteuerDat(SteuerDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.SteuerDat = daten; } }
        /// <summary>
        /// Stores the same array object in SteuerDat and in MainForm.test_kenn, so later changes to
        /// the array's contents show in both. Passing null leaves both null.
        /// </summary>
        public void SetTestKenner(byte[] arr) { lock (thisLock) { myVeltevex700Dat.MwDat.SteuerDat.test_kenner = arr; MainForm.test_kenn = arr; } }        
        public void SetIstTestzeit(UInt16 ist_zeit) { lock (thisLock) { myVeltevex700Dat.MwDat.SteuerDat.ist_test_zeit = ist_zeit;}}                
        public void SetSollTestzeit(UInt16 soll_zeit) { lock (thisLock) { myVeltevex700Dat.MwDat.SteuerDat.soll_test_zeit = soll_zeit;} }
        public void SetGrenzWert1(float grenz_wert) { lock (thisLock) { myVeltevex700Dat.MwDat.SteuerDat.grenz_wert1 = grenz_wert;} }
        public void SetGrenzWert2(float grenz_wert) { lock (thisLock) { myVeltevex700Dat.MwDat.SteuerDat.grenz_wert2 = grenz_wert;} }





        /// <summary>
        /// Sets the bits of maske in Ergebnisse.pruefung with OR and leaves the other bits as they
        /// are; for example 0x1 | 0x4 gives 0x5.
        /// </summary>
        public void SetGerPruefung(UInt32 maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.Ergebnisse.pruefung |= maske;
            }
        }


        /// <summary>
        /// Clears only the bits of maske. With pruefung 0x5 and maske 0x4, the result is 0x1.
        /// </summary>
        public void ClrGerPruefung(UInt32 maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.Ergebnisse.pruefung &= ~maske;
            }
        }


        /// <summary>
        /// Returns true only when every bit of maske is set. pruefung 0x5 gives true for 0x4 and
        /// false for 0x6, and maske 0 always gives true.
        /// </summary>
        public bool CheckGerPruefung(UInt32 maske)
        {
            lock (thisLock)
            {
                if ((myVeltevex700Dat.Ergebnisse.pruefung & maske) == maske) return true;

                return false;
            }
        }



        /// <summary>
        /// Changes the static IniST750.IniST750Einstellungen setting rather than the data record.
        /// The lock covers only callers that go through Daten.
        /// </summary>
        public void SetHerstEinstellung(UInt32 maske)
        {
            lock (thisLock)
            {
                IniST750.IniST750Einstellungen |= maske;
            }
        }


        public void ClrHerstEinstellung(UInt32 maske)
        {
            lock (thisLock)
            {
                IniST750.IniST750Einstellungen &= ~maske;
            }
        }


        /// <summary>
        /// Returns true only if all bits of maske are set in IniST750Einstellungen; maske 0 gives
        /// true.
        /// </summary>
        public bool CheckHerstEinstellung(UInt32 maske)
        {
            lock (thisLock)
            {              
                if ((IniST750.IniST750Einstellungen & maske) == maske) return true;

                return false;
            }
        }



        /// <summary>
        /// Works on the 16-bit IniConfig.SystemEinstellung setting, not on
        /// SysGwDat.sys_einstellung.
        /// </summary>
        public void SetSysEinstellung(UInt16 maske)
        {
            lock (thisLock)
            {
                IniConfig.SystemEinstellung |= maske;
            }
        }


        public void ClrSysEinstellung(UInt16 maske)
        {
            lock (thisLock)
            {
                // ~ on a UInt16 produces an int, so it is cast back; maske 0x0004 gives 0xFFFB,
                // which keeps every other bit.
                IniConfig.SystemEinstellung &= (UInt16)~maske;
            }
        }


        /// <summary>
        /// Returns true only if every bit of maske is set; maske 0 gives true.
        /// </summary>
        public bool CheckSysEinstellung(UInt16 maske)
        {
            lock (thisLock)
            {
                if ((IniConfig.SystemEinstellung & maske) == maske) return true;

                return false;
            }
        }



        /// <summary>
        /// ORs maske into sys_status. The status helpers below all follow the same set, clear and
        /// all-bits check pattern.
        /// </summary>
        public void SetSysStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.sys_status |= maske;
            }
        }


        public void ClrSysStatus(byte maske)
        {
            lock (thisLock)
            {
                // ~ turns the byte into an int, so the result is cast back: maske 0x02 gives 0xFD,
                // which clears bit 1 only.
                myVeltevex700Dat.MwDat.SteuerDat.sys_status &= (byte)(~maske);
            }
        }


        public bool CheckSysStatus(byte maske)
        {
            lock (thisLock)
            {
                // Returns true only if every bit of maske is set in sys_status.
                if ((myVeltevex700Dat.MwDat.SteuerDat.sys_status & maske) == maske) return true;

                return false;
            }
        }      


        /// <summary>
        /// skl_status is 1 after construction, so CheckSklStatus(1) is true until that bit is
        /// cleared.
        /// </summary>
        public void SetSklStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.skl_status |= maske;
            }
        }


        public void ClrSklStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.skl_status &= (byte)(~maske);
            }
        }


        public bool CheckSklStatus(byte maske)
        {
            lock (thisLock)
            {
                if ((myVeltevex700Dat.MwDat.SteuerDat.skl_status & maske) == maske) return true;

                return false;
            }
        }


        /// <summary>
        /// vde751_status is 16 bits wide, unlike the byte-sized status fields.
        /// </summary>
        public void Set751Status(UInt16 maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.vde751_status |= maske;
            }
        }


        public void Clr751Status(UInt16 maske)
        {
            lock (thisLock)
            {
                // The cast back to UInt16 keeps the AND mask 16 bits wide; maske 0x0100 gives
                // 0xFEFF.
                myVeltevex700Dat.MwDat.SteuerDat.vde751_status &= (UInt16)~maske;
            }
        }


        public bool Check751Status(UInt16 maske)
        {
            lock (thisLock)
            {
                if ((myVeltevex700Dat.MwDat.SteuerDat.vde751_status & maske) == maske) return true;

                return false;
            }
        }


        /// <summary>
        /// ORs maske into sl_status. When MainForm.auto_test is true, bit value 2 is also set,
        /// whatever maske was.
        /// </summary>
        public void SetSlStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.sl_status |= maske;

                //für Automatiktest schalte Prüfleitungsstatus immer auf OK
                if (MainForm.auto_test == true)
                    myVeltevex700Dat.MwDat.SteuerDat.sl_status |= 2; //Nullstellung Prüfleitung bestätigt      
            }
        }


        /// <summary>
        /// In an automatic test, bit value 2 is set again after the clear, so ClrSlStatus(2) does
        /// not clear it while auto_test is true.
        /// </summary>
        public void ClrSlStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.sl_status &= (byte)~maske;

                //für Automatiktest schalte Prüfleitungsstatus immer auf OK
                if (MainForm.auto_test == true)
                    myVeltevex700Dat.MwDat.SteuerDat.sl_status |= 2; //Nullstellung Prüfleitung bestätigt      
            }
        }


        /// <summary>
        /// A mask of exactly 2 never reads the stored byte and returns MainForm.auto_test instead.
        /// Any other mask, including combinations such as 3, is checked against sl_status.
        /// </summary>
        public bool CheckSlStatus(byte maske)
        {
            lock (thisLock)
            {
                //Nullstellung Prüfleitung gilt nur im Automatiktest als bestätigt
                if (maske == 2)
                    return MainForm.auto_test;

                // Example: sl_status 0x03 with maske 0x01 returns true; the same byte with maske
                // 0x04 returns false.
                if ((myVeltevex700Dat.MwDat.SteuerDat.sl_status & maske) == maske) return true;

                return false;
            }
        }



        /// <summary>
        /// mess_status starts at 1 after construction.
        /// </summary>
        public void SetMessStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.mess_status |= maske;
            }
        }
     

        public void ClrMessStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.mess_status &= (byte)~maske;
            }
        }


        public bool CheckMessStatus(byte maske)
        {
            lock (thisLock)
            {
                if ((myVeltevex700Dat.MwDat.SteuerDat.mess_status & maske) == maske) return true;

                return false;
            }
        }


        /// <summary>
        /// riso_status starts at 1 after construction.
        /// </summary>
        public void SetRisoStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.riso_status |= maske;
            }
        }


        public void ClrRisoStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.riso_status &= (byte)~maske;
            }
        }


        public bool CheckRisoStatus(byte maske)
        {
            lock (thisLock)
            {
                if ((myVeltevex700Dat.MwDat.SteuerDat.riso_status & maske) == maske) return true;

                return false;
            }
        }


        /// <summary>
        /// err_status starts at 0, so CheckErrStatus(0) is true and every non-zero mask is false
        /// until a bit is set.
        /// </summary>
        public void SetErrStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.err_status |= maske;
            }
        }


        public void ClrErrStatus(byte maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.MwDat.SteuerDat.err_status &= (byte)~maske;
            }
        }


        /// <summary>
        /// Returns true only if all bits of maske are set in err_status.
        /// </summary>
        public bool CheckErrStatus(byte maske)
        {
            lock (thisLock)
            {
                if ((myVeltevex700Dat.MwDat.SteuerDat.err_status & maske) == maske) return true;

                return false;
            }
        }


        /// <summary>
        /// Changes the active SysGwDat only; the copy in myDefaultGwDat stays as it is.
        /// </summary>
        public SysGwDat GetSysGwDat() { lock (thisLock) { return myVeltevex700Dat.GwDat.SysGwDat; } }
        public void SetSysGwDat(SysGwDat daten) { lock (thisLock) { myVeltevex700Dat.GwDat.SysGwDat = daten; } }
 
        /// <summary>
        /// Getters and setters for each measured-value group in MwDat, each under the lock; the
        /// Write methods serialize the same groups.
        /// </summary>
        public RSLMwDat GetRSLMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.RSLMwDat; } }
        public void SetRSLMwDat(RSLMwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.RSLMwDat = daten; } }

        public RIsoMwDat GetRIsoMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.RIsoMwDat; } }
        public void SetRIsoMwDat(RIsoMwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.RIsoMwDat = daten; } }

        public IEAMwDat GetIEAMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.IEAMwDat; } }
        public void SetIEAMwDat(IEAMwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.IEAMwDat = daten; } }

        public IABLMwDat GetIABLMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.IABLMwDat; } }
        public void SetIABLMwDat(IABLMwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.IABLMwDat = daten; } }

        public IBMwDat GetIBMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.IBMwDat; } }
        public void SetIBMwDat(IBMwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.IBMwDat = daten; } }

        public FunktMwDat GetFunktMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.FunktMwDat; } }
        public void SetFunktMwDat(FunktMwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.FunktMwDat = daten; } }

        public PelvMwDat GetPelvMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.PelvMwDat; } }
        public void SetPelvMwDat(PelvMwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.PelvMwDat = daten; } }

        public KabelMwDat GetKabelMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.KabelMwDat; } }
        public void SetKabelMwDat(KabelMwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.KabelMwDat = daten; } }

        public DurchGangMwDat GetDurchGangMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.DurchGangMwDat; } }
        public void SetDurchGangMwDat(DurchGangMwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.DurchGangMwDat = daten; } }

        public ShortLN_PEMwDat GetShortLN_PEMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.ShortLN_PEMwDat; } }
        public void SetShortLN_PEMwDat(ShortLN_PEMwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.ShortLN_PEMwDat = daten; } }

        public Spg_PE_Netz_MwDat GetSpgPE_NetzMwDat() { lock (thisLock) { return myVeltevex700Dat.MwDat.Spg_PE_Netz_MwDat; } }
        public void SetSpgPE_NetzMwDat(Spg_PE_Netz_MwDat daten) { lock (thisLock) { myVeltevex700Dat.MwDat.Spg_PE_Netz_MwDat = daten; } }

              
        /// <summary>
        /// Active limit groups in GwDat. Setting a group here does not change myDefaultGwDat or the
        /// limit copies in MwDat, which the constructor filled.
        /// </summary>
        public RSLGwDat GetRSLGwDat() { lock (thisLock) { return myVeltevex700Dat.GwDat.RSLGwDat; } }
        public void SetRSLGwDat(RSLGwDat daten) { lock (thisLock) { myVeltevex700Dat.GwDat.RSLGwDat = daten; } }

        public RIsoGwDat GetRIsoGwDat() { lock (thisLock) { return myVeltevex700Dat.GwDat.RIsoGwDat; } }
        public void SetRIsoGwDat(RIsoGwDat daten) { lock (thisLock) { myVeltevex700Dat.GwDat.RIsoGwDat = daten; } }

        public IEAGwDat GetIEAGwDat() { lock (thisLock) { return myVeltevex700Dat.GwDat.IEAGwDat; } }
        public void SetIEAGwDat(IEAGwDat daten) { lock (thisLock) { myVeltevex700Dat.GwDat.IEAGwDat = daten; } }

        public IABLGwDat GetIABLGwDat() { lock (thisLock) { return myVeltevex700Dat.GwDat.IABLGwDat; } }
        public void SetIABLGwDat(IABLGwDat daten) { lock (thisLock) { myVeltevex700Dat.GwDat.IABLGwDat = daten; } }

        public IBGwDat GetIBGwDat() { lock (thisLock) { return myVeltevex700Dat.GwDat.IBGwDat; } }
        public void SetIBGwDat(IBGwDat daten) { lock (thisLock) { myVeltevex700Dat.GwDat.IBGwDat = daten; } }

        public FunktGwDat GetFunktGwDat() { lock (thisLock) { return myVeltevex700Dat.GwDat.FunktGwDat; } }
        public void SetFunktGwDat(FunktGwDat daten) { lock (thisLock) { myVeltevex700Dat.GwDat.FunktGwDat = daten; } }

        public PelvGwDat GetPelvGwDat() { lock (thisLock) { return myVeltevex700Dat.GwDat.PelvGwDat; } }
        public void SetPelvGwDat(PelvGwDat daten) { lock (thisLock) { myVeltevex700Dat.GwDat.PelvGwDat = daten; } }

        public KabelGwDat GetKabelGwDat() { lock (thisLock) { return myVeltevex700Dat.GwDat.KabelGwDat; } }
        public void SetKabelGwDat(KabelGwDat daten) { lock (thisLock) { myVeltevex700Dat.GwDat.KabelGwDat = daten; } }

        /// <summary>
        /// Customer data has no clear or serialize method among these members; only this getter and
        /// setter touch it.
        /// </summary>
        public KundenDat GetKundenDat() { lock (thisLock) { return myVeltevex700Dat.KundenDat; } }
        public void SetKundenDat(KundenDat daten) { lock (thisLock) { myVeltevex700Dat.KundenDat = daten; } }

        public GeraeteDat GetGeraeteDat() { lock (thisLock) { return myVeltevex700Dat.GeraeteDat; } }
        public void SetGeraeteDat(GeraeteDat daten) { lock (thisLock) { myVeltevex700Dat.GeraeteDat = daten; } }



        /// <summary>
        /// ORs 64-bit sequence bits into GeraeteDat.pr_ablauf, which ClrGerDat resets to 0.
        /// </summary>
        public void SetGerPruefAblauf(UInt64 maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.GeraeteDat.pr_ablauf |= maske;
            }
        }

        /// <summary>
        /// Returns all 64 sequence bits as they are.
        /// </summary>
        public UInt64 GetGerPruefAblauf()
        {
            lock (thisLock)
            {
                return myVeltevex700Dat.GeraeteDat.pr_ablauf;
            }
        }


        /// <summary>
        /// Returns true only if every bit of maske is set in pr_ablauf; maske 0 gives true.
        /// </summary>
        public bool CheckGerPruefAblauf(UInt64 maske)
        {
            lock (thisLock)
            {
                if ((myVeltevex700Dat.GeraeteDat.pr_ablauf & maske) == maske) return true;

                return false;
            }
        }



        /// <summary>
        /// Clears the bits of maske; ~ on a UInt64 stays a UInt64, so no cast is needed.
        /// </summary>
        public void ClrGerPruefAblauf(UInt64 maske)
        {
            lock (thisLock)
            {
                myVeltevex700Dat.GeraeteDat.pr_ablauf &= ~maske;
            }
        }

        #endregion

        /// <summary>
        /// Encodes a string as ASCII bytes, one byte per character, with no terminating zero. An
        /// empty string gives an empty array.
        /// </summary>
        public byte[] StringToByteArray(String str)
        {
            lock (thisLock)
            {
                if (str != null)
                {                    
                    System.Text.ASCIIEncoding enc = new System.Text.ASCIIEncoding();                    
                    // ASCIIEncoding writes '?' for characters outside 0 to 127, so "Ä1" becomes
                    // the bytes 0x3F 0x31.
                    byte[] arr = enc.GetBytes(str);                    
                    return arr;
                }

                // A null string gives null rather than an empty array, and callers must handle
                // that.
                return null;
            }
         }
       

        /// <summary>
        /// Decodes a zero-terminated byte buffer into a string; a null array gives an empty string.
        /// </summary>
        public String ByteArrayToString(byte[] arr)
        {
            int i;
            lock (thisLock)
            {
                System.Text.StringBuilder strb = new System.Text.StringBuilder();

                if (arr != null)
                {
                    for (i = 0; i < arr.Length; i++)
                    {
                        // Stops at the first zero byte, so the bytes 0x41 0x42 0x00 0x43 give
                        // "AB". This is how padded fields such as s_vers lose their trailing
                        // zeros.
                        if (arr[i] == 0) break;
                        // Each byte maps to the char with the same code, so bytes above 127 become
                        // Latin-1 characters rather than '?'.
                        strb.Append(Convert.ToChar(arr[i]));
                    }
                }
                return strb.ToString();
            }
        }
      
        
        #region write Dat structures to array

       /// <summary>
       /// For every Write method in this file, mode false copies the group into arr starting at
       /// index and mode true fills the group from arr. The return value is the number of bytes
       /// covered, and arr must hold that many bytes after index.
       /// </summary>
       public int WriteSysGwDat(ref byte[] arr, int index, ref SysGwDat gwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;

                size += ConvertUInt16(ref arr, size, ref gwdat.gw_test_zeit, mode);   //2   
                size += ConvertUInt16(ref arr, size, ref gwdat.gw_sabsch_zeit, mode); //2
                size += ConvertSingle(ref arr, size, ref gwdat.gw_r_stecker_konst, mode);// 4

                // sys_einstellung is serialized as part of SysGwDat, but the SysEinstellung
                // helpers change IniConfig.SystemEinstellung instead.
                size += ConvertUInt16(ref arr, size, ref gwdat.sys_einstellung, mode); //2
                size += ConvertUInt16(ref arr, size, ref gwdat.reserve_1, mode);   //2  
                size += ConvertSingle(ref arr, size, ref gwdat.reserve_2, mode);  //4
                size += ConvertSingle(ref arr, size, ref gwdat.reserve_3, mode);  //4
                size += ConvertSingle(ref arr, size, ref gwdat.reserve_4, mode);  //4

                // 2 + 2 + 4 + 2 + 2 + 4 + 4 + 4 = 24 bytes.
                return (size - index);   //=24
             }        
        }


        /// <summary>
        /// Moves the calibration block: one flag byte and 33 floats make 133 bytes. When the device
        /// version string sorts after "1.02", five more floats and three more bytes follow, for 156
        /// bytes in total.
        /// </summary>
        public int WriteKalibrDat(ref byte[] arr, int index, ref KalibrDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;

                // The version comes from MainForm.myDaten. lock is re-entrant for the same thread,
                // so if that object is this instance the nested lock does not block.
                GerVersDat gerdat = MainForm.myDaten.GetGerVersDat();


                // The flag byte is moved by hand because there is no byte converter; size++ moves
                // past it in both modes.
                if (mode == false) //write
                    arr[size++] = mwdat.kalibr_flag;     //1
                else
                    mwdat.kalibr_flag = arr[size++];

                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_rsl_200ma, mode);  // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_u_rsl_200ma, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_iso, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_u_iso, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_u_eabl_str, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_eabl_verst_1, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_eabl_verst_10, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_eabl_verst_100, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_verbr, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_u_verbr, mode); // 4                
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_diff_verst_l_1, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_diff_verst_l_10, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_diff_verst_l_100, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_diff_verst_n_1, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_diff_verst_n_10, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_i_diff_verst_n_100, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_u_pelv, mode); // 4                  
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_str_zange, mode); // 4                      
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_riso_verst_1, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_riso_verst_10, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_riso_verst_100, mode); // 4        
                size += ConvertSingle(ref arr, size, ref mwdat.fehler_irsl, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.fehler_ursl, mode); // 4         
                size += ConvertSingle(ref arr, size, ref mwdat.fehler_iiso, mode); // 4 
                size += ConvertSingle(ref arr, size, ref mwdat.fehler_uiso, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.fehler_iea, mode); // 4 
                size += ConvertSingle(ref arr, size, ref mwdat.fehler_uea, mode); // 4 
                size += ConvertSingle(ref arr, size, ref mwdat.fehler_iverbr, mode); // 4 
                size += ConvertSingle(ref arr, size, ref mwdat.fehler_uverbr, mode); // 4 
                size += ConvertSingle(ref arr, size, ref mwdat.fehler_idiff, mode); // 4 

                // After the 30 correction and error floats come three reference values; this
                // 133-byte part does not depend on the version.
                size += ConvertSingle(ref arr, size, ref mwdat.ref_durchg, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.ref_r_sonde, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.ref_r_sonde_10, mode); // 4
               
                // String.Compare compares the zero-terminated s_vers text with "1.02": "1.03" adds
                // the extra fields, while "1.02" itself and "1.01" do not. Reading and writing
                // must see the same version, or the byte count will not match the peer.
                if (String.Compare(MainForm.myDaten.ByteArrayToString(gerdat.s_vers),"1.02")>0)
                {
                     size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_u_rsl_verst_10, mode); // 4 //ab 1.02
                     size += ConvertSingle(ref arr, size, ref mwdat.kor_faktor_u_rsl_verst_100, mode); // 4 //ab 1.02

                     size += ConvertSingle(ref arr, size, ref mwdat.ref_kabel_pe, mode); // 4 //ab 1.02
                     size += ConvertSingle(ref arr, size, ref mwdat.ref_kabel_n, mode); // 4 //ab 1.02
                     size += ConvertSingle(ref arr, size, ref mwdat.ref_kabel_l, mode); // 4 //ab 1.02                    

                    // The three trailing bytes are moved by hand in the same order for both modes,
                    // so the layout is the same for reading and writing.
                    if (mode == false) //write
                    {
                        arr[size++] = mwdat.kalibr_flag1;     //1    //ab 1.02
                        arr[size++] = mwdat.reserve;     //1    //ab 1.02
                        arr[size++] = mwdat.kenn_verst_rsl;     //1    //ab 1.02
                    }
                    else
                    {
                        mwdat.kalibr_flag1 = arr[size++];     //ab 1.02
                        mwdat.reserve = arr[size++];     //ab 1.02
                        mwdat.kenn_verst_rsl = arr[size++];     //ab 1.02
                    }


                }  //ab 1.02
               
                // Returns 133 or 156 depending on the version check above.
                return (size - index);
            }
        }






        /// <summary>
        /// Moves the version block as three fixed-width fields: 10 bytes type, 6 bytes version, 20
        /// bytes serial number, 36 bytes in total when each array is no longer than its field.
        /// </summary>
        public int WriteGerVersDat(ref byte[] arr, int index, ref GerVersDat mwdat, bool mode)
        {
            int size, size_d;

            lock (thisLock)
            {
                size = index;

                if (mode == false) //write
                {
                    // CopyTo copies the whole array, so an array longer than its field moves every
                    // later field along.
                    mwdat.g_type.CopyTo(arr, size);
                    size += mwdat.g_type.Length;
                    size_d = mwdat.g_type.Length; //10
                    // Pads with zeros up to the field width; a 4-byte g_type is followed by 6 zero
                    // bytes.
                    for (; size_d < 10; size_d++) arr[size++] = 0;
                    mwdat.s_vers.CopyTo(arr, size);
                    size += mwdat.s_vers.Length;
                    size_d = mwdat.s_vers.Length; //6
                    for (; size_d < 6; size_d++) arr[size++] = 0;
                    mwdat.s_nr.CopyTo(arr, size);
                    size += mwdat.s_nr.Length;
                    // With the 6-byte s_nr from the constructor, 6 bytes are copied and 14 zero
                    // bytes follow, giving 20.
                    size_d = mwdat.s_nr.Length; //20
                    for (; size_d < 20; size_d++) arr[size++] = 0;
                }
                else
                {                
                    // Fresh arrays of exactly 10, 6 and 20 bytes are allocated, so each Array.Copy
                    // below reads a whole field.
                    mwdat.g_type = new byte[10];
                    mwdat.s_vers = new byte[6];
                    mwdat.s_nr = new byte[20];
                    Array.Copy(arr, size, mwdat.g_type, 0, mwdat.g_type.Length);
                    size += mwdat.g_type.Length;
                    size_d = mwdat.g_type.Length; //10
                    // The arrays were just sized to the field widths, so these padding loops run
                    // zero times when reading.
                    for (; size_d < 10; size_d++) arr[size++] = 0;
                    Array.Copy(arr, size, mwdat.s_vers, 0, mwdat.s_vers.Length);
                    size += mwdat.s_vers.Length;
                    size_d = mwdat.s_vers.Length; //6
                    for (; size_d < 6; size_d++) arr[size++] = 0;
                    Array.Copy(arr, size, mwdat.s_nr, 0, mwdat.s_nr.Length);
                    size += mwdat.s_nr.Length;
                    size_d = mwdat.s_nr.Length; //20
                    for (; size_d < 20; size_d++) arr[size++] = 0;
                 
                }

                // 10 + 6 + 20 = 36 bytes in read mode.
                return (size - index);
            }
        }



        /// <summary>
        /// Moves the 30-byte control block: 10 bytes identifier, two UInt16 times, two float
        /// limits, five status bytes, a UInt16 status and one more byte. When reading, several
        /// fields come from the current SteuerDat instead of from arr.
        /// </summary>
        public int WriteSteuerDat(ref byte[] arr, int index, ref SteuerDat mwdat, bool mode)
        {
            int size;
            int i;
            lock (thisLock)
            {
                size = index;
                // Fetched before the try so that the read branch and the catch can both use the
                // stored control data.
                SteuerDat steuerdat=MainForm.myDaten.GetSteuerDat();

                try
                {
                    if (mode == false) //write
                    {
                        // A null identifier becomes an empty array in the caller's SteuerDat, so
                        // after a write its test_kenner is no longer null.
                        if (mwdat.test_kenner == null) mwdat.test_kenner = new byte[0];
                        // The copy starts at index, which still equals size at this point.
                        mwdat.test_kenner.CopyTo(arr, index);  //10
                        size += mwdat.test_kenner.Length;

                        // Pads the identifier to 10 bytes; a 3-byte identifier is followed by 7
                        // zero bytes. An identifier longer than 10 bytes gets no padding and
                        // lengthens the block.
                        for (i = mwdat.test_kenner.Length; i < 10; i++)
                            arr[size++] = 0x00;

                        size += ConvertUInt16(ref arr, size, ref mwdat.soll_test_zeit, mode); //2
                        size += ConvertUInt16(ref arr, size, ref mwdat.ist_test_zeit, mode); //2
                        size += ConvertSingle(ref arr, size, ref mwdat.grenz_wert1, mode); //4
                        size += ConvertSingle(ref arr, size, ref mwdat.grenz_wert2, mode); //4

                        // The status bytes follow in a fixed order, with vde751_status as a UInt16
                        // between riso_status and err_status; reading uses the same offsets.
                        arr[size++] = mwdat.sys_status;
                        arr[size++] = mwdat.skl_status;
                        arr[size++] = mwdat.sl_status;
                        arr[size++] = mwdat.mess_status;
                        arr[size++] = mwdat.riso_status;
                        size += ConvertUInt16(ref arr, size, ref mwdat.vde751_status, mode); //2
                        arr[size++] = mwdat.err_status; //                     
                    }
                    else
                    {
                        // When reading, the 10 identifier bytes are skipped and test_kenner comes
                        // from the stored SteuerDat.
                        mwdat.test_kenner = steuerdat.test_kenner;
                        size += 10;// ST700_MAX_KENNER;

                        // The same applies to soll_test_zeit, grenz_wert1, grenz_wert2, skl_status
                        // and vde751_status: their bytes are skipped and the stored values kept.
                        mwdat.soll_test_zeit = steuerdat.soll_test_zeit; //ST 700       
                        size += 2;

                        // ist_test_zeit is one of the six fields taken from arr; the others are
                        // sys_status, sl_status, mess_status, riso_status and err_status.
                        size += ConvertUInt16(ref arr, size, ref mwdat.ist_test_zeit, mode); //2                      

                        mwdat.grenz_wert1 = steuerdat.grenz_wert1; //ST 700
                        size += 4;

                        mwdat.grenz_wert2 = steuerdat.grenz_wert2; //ST 700
                        size += 4;

                        // The stored bytes give the offsets: 10 + 2 + 2 + 4 + 4 = 22, so
                        // sys_status is the 23rd byte of the block.
                        mwdat.sys_status = arr[size++];

                        mwdat.skl_status = steuerdat.skl_status;  //ST 700
                        size++;

                        mwdat.sl_status = arr[size++];
                        mwdat.mess_status = arr[size++];
                        mwdat.riso_status = arr[size++];
                    

                        mwdat.vde751_status = steuerdat.vde751_status;    //ST 700
                        size += 2;

                        mwdat.err_status = arr[size++];
                    }   
                }
                catch (Exception)
                {
                    // On any exception, such as arr being too short, the caller's SteuerDat is
                    // replaced by the stored one. The byte count returned covers only what was
                    // processed before the failure.
                    mwdat = steuerdat;
                    // The failure is logged only when MainForm.testlauf is set; otherwise it
                    // passes silently.
                    if(MainForm.testlauf) MainForm.Log("Fehler WriteSteuerDat");
                }

                // 30 when both modes complete and the identifier is at most 10 bytes long.
                return (size - index); //30
            }
        }

        /// <summary>
        /// Ten floats at 4 bytes each make 40 bytes.
        /// </summary>
        public int WriteRSLMwDat(ref byte[] arr, int index, ref RSLMwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;

                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_usl, mode);            // 4   
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_isl, mode);          // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_rsl, mode);        // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_rsl_peak, mode);   // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.gw_rsl, mode);   // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_rsl_leit_laenge, mode);  // 4 
                size += ConvertSingle(ref arr, size, ref mwdat.mw_rsl_reserve1, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_rsl_reserve2, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_rsl_reserve3, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_rsl_reserve4, mode); // 4
        
                return (size - index);//40
            }
        }

        /// <summary>
        /// Ten floats make 40 bytes, in the order SetDefaultWerte fills them.
        /// </summary>
        public int WriteRSLGwDat(ref byte[] arr, int index, ref RSLGwDat gwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;
                size += ConvertSingle(ref arr, size, ref gwdat.gw_rsl, mode);  //4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_rsl_751, mode);  //4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_rslx, mode);  //4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_isl, mode);  //4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_leit_laenge, mode); //4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_leit_quersch, mode); //4

                size += ConvertSingle(ref arr, size, ref gwdat.gw_rsl_reserve1, mode);   // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_rsl_reserve2, mode);   // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_rsl_reserve3, mode);   // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_rsl_reserve4, mode);   // 4

                return (size - index); //40
            }
        }



        /// <summary>
        /// Sixteen floats make 64 bytes: three values, three peaks, six limit copies and four
        /// reserves.
        /// </summary>
        public int WriteRIsoMwDat(ref byte[] arr, int index, ref RIsoMwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;

                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_uiso, mode);       // 4 
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_iiso, mode);       // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_riso, mode);      // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_riso_peak_prim_pe, mode);      // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_riso_peak_sek_pe, mode);      // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_riso_peak_prim_sek, mode);      // 4
                size += ConvertSingle(ref arr, size, ref mwdat.gw_uiso_prim_pe, mode);      // 4
                size += ConvertSingle(ref arr, size, ref mwdat.gw_riso_prim_pe, mode);      // 4
                size += ConvertSingle(ref arr, size, ref mwdat.gw_uiso_sek_pe, mode);       // 4
                size += ConvertSingle(ref arr, size, ref mwdat.gw_riso_sek_pe, mode);       // 4
                size += ConvertSingle(ref arr, size, ref mwdat.gw_uiso_prim_sek, mode);       // 4
                size += ConvertSingle(ref arr, size, ref mwdat.gw_riso_prim_sek, mode);       // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_riso_reserve1, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_riso_reserve2, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_riso_reserve3, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_riso_reserve4, mode); // 4

                return (size - index); //64
            }
        }




        /// <summary>
        /// Fourteen floats make 56 bytes; the voltage limits are stored as floats here even though
        /// the defaults are written as integers.
        /// </summary>
        public int WriteRIsoGwDat(ref byte[] arr, int index, ref RIsoGwDat gwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;
                size += ConvertSingle(ref arr, size, ref gwdat.gw_sk1, mode);          // 4    
                size += ConvertSingle(ref arr, size, ref gwdat.gw_sk1_heitz, mode); // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_sk2, mode);      // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_sk3, mode);      // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_sk1_751, mode);        // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_sk2_751, mode);        // 4                        
                size += ConvertSingle(ref arr, size, ref gwdat.gw_751_cf, mode);        // 4                       
                size += ConvertSingle(ref arr, size, ref gwdat.gw_uiso_prim_pe, mode); // 4                      
                size += ConvertSingle(ref arr, size, ref gwdat.gw_uiso_sek_pe, mode);  // 4               
                size += ConvertSingle(ref arr, size, ref gwdat.gw_uiso_prim_sek, mode);   // 4               
                size += ConvertSingle(ref arr, size, ref gwdat.gw_riso_reserve1, mode);  // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_riso_reserve2, mode);  // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_riso_reserve3, mode);  // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_riso_reserve4, mode);  // 4

                return (size - index); //56
            }
        }


        /// <summary>
        /// Eight floats make 32 bytes.
        /// </summary>
        public int WriteIEAMwDat(ref byte[] arr, int index, ref IEAMwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {                
                size = index;

                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_uea, mode);          // 4  
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_iea, mode);          // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_iea_peak, mode);          // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.gw_iea, mode);      // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_iea_reserve1, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_iea_reserve2, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_iea_reserve3, mode); // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_iea_reserve4, mode); // 4

                return (size - index); //32
            }
        }



        /// <summary>
        /// Fifteen floats make 60 bytes, including gw_pabl_bf, which is stored as a float.
        /// </summary>
        public int WriteIEAGwDat(ref byte[] arr, int index, ref IEAGwDat gwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;
                size += ConvertSingle(ref arr, size, ref gwdat.gw_sk1, mode);        // 4   
                size += ConvertSingle(ref arr, size, ref gwdat.gw_sk2, mode);    // 4  
                size += ConvertSingle(ref arr, size, ref gwdat.gw_sk1_751, mode);   // 4              
                size += ConvertSingle(ref arr, size, ref gwdat.gw_sk2_751, mode);    // 4  
                size += ConvertSingle(ref arr, size, ref gwdat.gw_751_anm_1, mode);       // 4 
                size += ConvertSingle(ref arr, size, ref gwdat.gw_751_anm_2, mode);      // 4  
                size += ConvertSingle(ref arr, size, ref gwdat.gw_751_roent_m_sl, mode);      // 4          
                size += ConvertSingle(ref arr, size, ref gwdat.gw_751_roent_o_sl, mode);       // 4              
                size += ConvertSingle(ref arr, size, ref gwdat.gw_pabl_bf, mode);        // 4              
                size += ConvertSingle(ref arr, size, ref gwdat.gw_pabl_cf, mode);         // 4   
                size += ConvertSingle(ref arr, size, ref gwdat.gw_pabl_defi, mode);       // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iea_reserve1, mode);   // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iea_reserve2, mode);   // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iea_reserve3, mode);   // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iea_reserve4, mode);   // 4
                return (size - index);
            }
        }


        /// <summary>
        /// Eleven floats make 44 bytes. The fields appear in a different order from the one the two
        /// clear methods use.
        /// </summary>
        public int WriteIABLMwDat(ref byte[] arr, int index, ref IABLMwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;

                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_iabl, mode);            // 4   
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_iabl_peak, mode);      // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_pabl, mode);            // 4   
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_pabl_peak, mode);      // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_uvers, mode);           // 4  
                size +=  ConvertSingle(ref arr, size, ref mwdat.gw_iabl, mode);         // 4
                size += ConvertSingle(ref arr, size, ref mwdat.gw_pabl, mode);         // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_pabl_dc, mode);        // 4          
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_pabl_dc_peak, mode);  // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.gw_pabl_dc, mode);       // 4   
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_iabl_reserve4, mode);// 4

                return (size - index); //44
            }
        }



        /// <summary>
        /// Fourteen floats make 56 bytes.
        /// </summary>
        public int WriteIABLGwDat(ref byte[] arr, int index, ref IABLGwDat gwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_sk1, mode);      // 4   
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_sk2, mode);        // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_sk1_751, mode);   // 4   
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_sk2_751, mode);    // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_751_anm_1_3, mode);     // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_751_anm_2, mode);  // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_pabl_bf_ac, mode); // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_pabl_cf_ac, mode); // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_pabl_bf_dc, mode); // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_pabl_cf_dc, mode); // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_reserve1, mode);  // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_reserve2, mode);      // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_reserve3, mode);      // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_iabl_reserve4, mode);      // 4
                return (size - index);
            }
        }



        /// <summary>
        /// Ten floats make 40 bytes.
        /// </summary>
        public int WriteIBMwDat(ref byte[] arr, int index, ref IBMwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;
            
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_ib, mode);            // 4   
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_ib_peak, mode);      // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_ifehler, mode);            // 4   
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_ifehler_peak, mode);      // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_uvers, mode);           // 4  
                size +=  ConvertSingle(ref arr, size, ref mwdat.gw_ib, mode);           // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_ib_reserve1, mode); // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_ib_reserve2, mode); // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_ib_reserve3, mode); // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_ib_reserve4, mode); // 4
                return (size - index);
            }
        }

        
        /// <summary>
        /// Seven floats make 28 bytes.
        /// </summary>
        public int WriteIBGwDat(ref byte[] arr, int index, ref IBGwDat gwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ib_sk1, mode);      // 4   
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ib_sk2, mode);         // 4 
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ib, mode);           // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ib_reserve1, mode);            // 4   
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ib_reserve2, mode);      // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ib_reserve3, mode);          // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ib_reserve4, mode);     // 4

                return (size - index);
            }
        } 




        /// <summary>
        /// Fourteen floats make 56 bytes; mw_funkt_test_ok sits between the limit copy and
        /// reserve2.
        /// </summary>
        public int WriteFunktMwDat(ref byte[] arr, int index, ref FunktMwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
            
                size = index;

                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_funkt_u_l1, mode);            // 4   
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_funkt_u_l2, mode);      // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_funkt_u_l3, mode);            // 4   
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_funkt_i_l1, mode);      // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_funkt_i_l2, mode);           // 4  
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_funkt_i_l3, mode);           // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_funkt_ifehler, mode);   // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_funkt_ifehler_peak, mode);  // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_funkt_p, mode);  // 4                                 
                size +=  ConvertSingle(ref arr, size, ref mwdat.gw_funkt_ifehler, mode);  // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_funkt_test_ok, mode); // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_funkt_reserve2, mode); // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_funkt_reserve3, mode); // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_funkt_reserve4, mode); // 4

                return (size - index); //56
            }
        }




        /// <summary>
        /// Eight floats make 32 bytes.
        /// </summary>
        public int WriteFunktGwDat(ref byte[] arr, int index, ref FunktGwDat gwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ifehler_sk1, mode);      // 4   
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ifehler_sk2, mode);   // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ifehler_sk1_751, mode);   // 4   
                size += ConvertSingle(ref arr, size, ref gwdat.gw_ifehler_sk2_751, mode);   // 4 
                size += ConvertSingle(ref arr, size, ref gwdat.gw_funkt_reserve1, mode);  // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_funkt_reserve2, mode);  // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_funkt_reserve3, mode);      // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_funkt_reserve4, mode);      // 4
                return (size - index);
            }
        }



        /// <summary>
        /// Seven floats make 28 bytes.
        /// </summary>
        public int WritePelvMwDat(ref byte[] arr, int index, ref PelvMwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;

                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_pelv_upe, mode);           // 4  
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_pelv_upe_peak, mode);  // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.gw_pelv_upe, mode);         // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_pelv_reserve1, mode);// 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_pelv_reserve2, mode);// 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_pelv_reserve3, mode);// 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_pelv_reserve4, mode);// 4

                return (size - index); //28
            }
        }


        /// <summary>
        /// Five floats make 20 bytes.
        /// </summary>
        public int WritePelvGwDat(ref byte[] arr, int index, ref PelvGwDat gwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;
                size += ConvertSingle(ref arr, size, ref gwdat.gw_pelv_upe, mode);   // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_pelv_reserve1, mode);   // 4  
                size += ConvertSingle(ref arr, size, ref gwdat.gw_pelv_reserve2, mode);      // 4  
                size += ConvertSingle(ref arr, size, ref gwdat.gw_pelv_reserve3, mode);      // 4
                size += ConvertSingle(ref arr, size, ref gwdat.gw_pelv_reserve4, mode);     // 4
                return (size - index);    
            }
        }




        /// <summary>
        /// Ten floats make 40 bytes; kabel_leit_laenge is in fifth place.
        /// </summary>
        public int WriteKabelMwDat(ref byte[] arr, int index, ref KabelMwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;

                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_kabel_ileitung, mode);            // 4   
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_kabel_rleitung, mode);      // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_kabel_rleitung_peak, mode);      // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_kabel_uleitung, mode);           // 4  
                size +=  ConvertSingle(ref arr, size, ref mwdat.kabel_leit_laenge, mode);  // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.gw_kabel_rleitung, mode);         // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_kabel_u_verpolt, mode); // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_kabel_r_l, mode);          // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_kabel_r_n, mode);   // 4
                size +=  ConvertSingle(ref arr, size, ref mwdat.mw_kabel_r_pe, mode); // 4

                return (size - index); //40 
            }
        }


        /// <summary>
        /// Eight floats make 32 bytes; gw_kabel_anz_leiter is a float count.
        /// </summary>
        public int WriteKabelGwDat(ref byte[] arr, int index, ref KabelGwDat gwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;
                size +=  ConvertSingle(ref arr, size, ref gwdat.gw_kabel_rleitung, mode);    //4     
                size +=  ConvertSingle(ref arr, size, ref gwdat.gw_kabel_leit_laenge, mode); // 4   
                size +=  ConvertSingle(ref arr, size, ref gwdat.gw_kabel_leit_quersch, mode); //  4    
                size +=  ConvertSingle(ref arr, size, ref gwdat.gw_kabel_anz_leiter, mode);  // 4   
                size +=  ConvertSingle(ref arr, size, ref gwdat.gw_kabel_reserve1, mode); // 4  
                size +=  ConvertSingle(ref arr, size, ref gwdat.gw_kabel_reserve2, mode); // 4
                size +=  ConvertSingle(ref arr, size, ref gwdat.gw_kabel_reserve3, mode);    // 4     
                size +=  ConvertSingle(ref arr, size, ref gwdat.gw_kabel_reserve4, mode); // 4      
                return (size - index);
            }
        }

        /// <summary>
        /// Seven floats make 28 bytes.
        /// </summary>
        public int WriteDurchGangMwDat(ref byte[] arr, int index, ref DurchGangMwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;

                size += ConvertSingle(ref arr, size, ref mwdat.mw_durchg_u, mode);  // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_durchg_i, mode);  // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_durchg_r, mode);  // 4

                size += ConvertSingle(ref arr, size, ref mwdat.mw_durchg_reserve1, mode);// 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_durchg_reserve2, mode);// 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_durchg_reserve3, mode);// 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_durchg_reserve4, mode);// 4

                return (size - index); //28
            }
        }


        /// <summary>
        /// Seven floats make 28 bytes. This group is serialized even though ClrMessWerte does not
        /// reset it.
        /// </summary>
        public int WriteShortLN_PEMwDat(ref byte[] arr, int index, ref ShortLN_PEMwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;

                size += ConvertSingle(ref arr, size, ref mwdat.mw_short_u, mode);  // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_short_i, mode);  // 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_short_r, mode);  // 4

                size += ConvertSingle(ref arr, size, ref mwdat.mw_short_reserve1, mode);// 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_short_reserve2, mode);// 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_short_reserve3, mode);// 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_short_reserve4, mode);// 4

                return (size - index); //28
            }
        }


        /// <summary>
        /// Five floats make 20 bytes.
        /// </summary>
        public int WriteSpgPE_NetzMwDat(ref byte[] arr, int index, ref Spg_PE_Netz_MwDat mwdat, bool mode)
        {
            int size;

            lock (thisLock)
            {
                size = index;

                size += ConvertSingle(ref arr, size, ref mwdat.mw_spg_u, mode);  // 4

                size += ConvertSingle(ref arr, size, ref mwdat.mw_spg_reserve1, mode);// 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_spg_reserve2, mode);// 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_spg_reserve3, mode);// 4
                size += ConvertSingle(ref arr, size, ref mwdat.mw_spg_reserve4, mode);// 4

                return (size - index); 
            }
        }



        /// <summary>
        /// Chains the twelve measurement group writers, each starting where the last one ended. The
        /// lock is taken inside each group writer, so it is released between groups.
        /// </summary>
        public int WriteMwDat(ref byte[] arr, int index, ref MwDat mwdat, bool mode)
        {
            int size;

            size = index;

            // The order fixes the layout: control block, RSL, RIso, IEA, IABL, IB, Funkt, Pelv,
            // Kabel, DurchGang, ShortLN_PE, then Spg. Reading must use the same sequence.
            size += WriteSteuerDat(ref arr, size, ref mwdat.SteuerDat, mode);
            size += WriteRSLMwDat(ref arr, size, ref mwdat.RSLMwDat, mode);
            size += WriteRIsoMwDat(ref arr, size, ref mwdat.RIsoMwDat, mode);
            size += WriteIEAMwDat(ref arr, size, ref mwdat.IEAMwDat, mode);
            size += WriteIABLMwDat(ref arr, size, ref mwdat.IABLMwDat, mode);
            size += WriteIBMwDat(ref arr, size, ref mwdat.IBMwDat, mode);
            size += WriteFunktMwDat(ref arr, size, ref mwdat.FunktMwDat, mode);
            size += WritePelvMwDat(ref arr, size, ref mwdat.PelvMwDat, mode);
            size += WriteKabelMwDat(ref arr, size, ref mwdat.KabelMwDat, mode);
            size += WriteDurchGangMwDat(ref arr, size, ref mwdat.DurchGangMwDat, mode);
            size += WriteShortLN_PEMwDat(ref arr, size, ref mwdat.ShortLN_PEMwDat, mode);
            size += WriteSpgPE_NetzMwDat(ref arr, size, ref mwdat.Spg_PE_Netz_MwDat, mode);
 
            // With a 30-byte control block: 30 + 40 + 64 + 32 + 44 + 40 + 56 + 28 + 40 + 28 + 28 +
            // 20 = 450 bytes.
            return (size - index);
        }

        #endregion
 
        #region write Gw structures to array
        /// <summary>
        /// Chains the nine limit group writers; the total is 24 + 40 + 56 + 60 + 56 + 28 + 32 + 20
        /// + 32 = 348 bytes.
        /// </summary>
        public int WriteGwDat(ref byte[] arr, int index, ref GwDat gwdat, bool mode)
        {
            int size;

            size = index;

            size += WriteSysGwDat(ref arr, size, ref gwdat.SysGwDat, mode);
            size += WriteRSLGwDat(ref arr, size, ref gwdat.RSLGwDat, mode);
            size += WriteRIsoGwDat(ref arr, size, ref gwdat.RIsoGwDat, mode);
            size += WriteIEAGwDat(ref arr, size, ref gwdat.IEAGwDat, mode);
            size += WriteIABLGwDat(ref arr, size, ref gwdat.IABLGwDat, mode);
            size += WriteIBGwDat(ref arr, size, ref gwdat.IBGwDat, mode);
            size += WriteFunktGwDat(ref arr, size, ref gwdat.FunktGwDat, mode);
            size += WritePelvGwDat(ref arr, size, ref gwdat.PelvGwDat, mode);
            size += WriteKabelGwDat(ref arr, size, ref gwdat.KabelGwDat, mode);

            return (size - index);
        }


        /// <summary>
        /// Same layout and size (348 bytes) as WriteGwDat. It takes a GwDat, such as the one
        /// CopyDefaultGwDat returns, and not the stored DefaultGwDat itself.
        /// </summary>
        public int WriteDefaultGwDat(ref byte[] arr, int index, ref GwDat gwdat, bool mode)
        {
            int size;

            size = index;

            size += WriteSysGwDat(ref arr, size, ref gwdat.SysGwDat, mode);
            size += WriteRSLGwDat(ref arr, size, ref gwdat.RSLGwDat, mode);
            size += WriteRIsoGwDat(ref arr, size, ref gwdat.RIsoGwDat, mode);
            size += WriteIEAGwDat(ref arr, size, ref gwdat.IEAGwDat, mode);
            size += WriteIABLGwDat(ref arr, size, ref gwdat.IABLGwDat, mode);
            size += WriteIBGwDat(ref arr, size, ref gwdat.IBGwDat, mode);
            size += WriteFunktGwDat(ref arr, size, ref gwdat.FunktGwDat, mode);
            size += WritePelvGwDat(ref arr, size, ref gwdat.PelvGwDat, mode);
            size += WriteKabelGwDat(ref arr, size, ref gwdat.KabelGwDat, mode);

            return (size - index);
        }


        /// <summary>
        /// Moves one float as 4 bytes in the byte order of the running machine, which
        /// BitConverter.IsLittleEndian reports. On a little-endian machine, 1.0f is written as 00
        /// 00 80 3F.
        /// </summary>
        private int ConvertSingle( ref byte[] arr, int index, ref float wert, bool mode)
        {
            int size;

            if (mode == false) //write
            {
                 byte[] warr = BitConverter.GetBytes(wert);
                 Array.Copy(warr, 0, arr, index, warr.Length);
                 size = warr.Length;
            }
            else
            {
                // ToSingle throws when fewer than 4 bytes remain after index, and the exception
                // reaches the calling Write method.
                wert = BitConverter.ToSingle(arr, index);
                size = 4;
            }
            
            return size;
        }


        /// <summary>
        /// Moves one UInt16 as 2 bytes in machine byte order; 300 becomes 2C 01 on a little-endian
        /// machine.
        /// </summary>
        private int ConvertUInt16( ref byte[] arr, int index, ref UInt16 wert, bool mode)
        {
            int size;

            if (mode == false) //write
            {
                 byte[] warr = BitConverter.GetBytes(wert);
                 Array.Copy(warr, 0, arr, index, warr.Length);
                 size = warr.Length;
            }
            else
            {
                wert = BitConverter.ToUInt16(arr, index);
                size = 2;
            }
            
            return size;
        }

        /// <summary>
        /// Moves one UInt32 as 4 bytes in machine byte order; 5 becomes 05 00 00 00 on a
        /// little-endian machine.
        /// </summary>
        private int ConvertUInt32( ref byte[] arr, int index, ref UInt32 wert, bool mode)
        {
            int size;

            if (mode == false) //write
            {
                 byte[] warr = BitConverter.GetBytes(wert);
                 Array.Copy(warr, 0, arr, index, warr.Length);
                 size = warr.Length;
            }
            else
            {
                wert = BitConverter.ToUInt32(arr, index);
                size = 4;
            }
            
            return size;
        }

        #endregion
    }
}
