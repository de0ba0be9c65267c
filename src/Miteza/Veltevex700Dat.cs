/*
 * Declares the plain value records that hold one tester's data. These are the measuring unit's
 * measured values (MwDat) and limits (GwDat, with a second set of the same layout in
 * DefaultGwDat), its version and calibration blocks, the appliance, customer and result records,
 * and the buffers and flags of the serial ports. The types carry no logic of their own. For the
 * measuring-unit blocks, the byte counts in the comments are the wire layout, so member order and
 * member types must stay in step with those counts. Array and string members start as null in a
 * default struct value and have to be assigned before use.
 */
using System;

namespace Miteza
{
    /// <summary>
    /// The records of the tester. The measuring unit's blocks are moved to and from the wire by
    /// Daten.Write*Dat field by field, in the order written there; the comments give the byte
    /// count of each block on the wire.
    /// </summary>
    public struct Veltevex700Dat
    {
        /// <summary>
        /// Every member is a struct, so copying a Veltevex700Dat copies all floats and integers,
        /// while byte arrays and strings inside are shared references between the copies.
        /// </summary>
        public MwDat MwDat;
        public GwDat GwDat;
        public GerVersDat GerVersDat;
        public ZusatzDat ZusatzDat;
        public GeraeteDat GeraeteDat;
        public KundenDat KundenDat;
        public Ergebnisse Ergebnisse;
    }

    //****************************************
    // Messwerte (450 Byte)
    //****************************************
    public struct MwDat
    {
        /// <summary>
        /// Each count is the sub-block's wire size, with a float taking 4 bytes and a UInt16 taking
        /// 2.
        /// </summary>
        public SteuerDat SteuerDat;                 // 30
        public RSLMwDat RSLMwDat;                   // 40
        public RIsoMwDat RIsoMwDat;                 // 64
        public IEAMwDat IEAMwDat;                   // 32
        public IABLMwDat IABLMwDat;                 // 44
        public IBMwDat IBMwDat;                     // 40
        public FunktMwDat FunktMwDat;               // 56
        public PelvMwDat PelvMwDat;                 // 28
        public KabelMwDat KabelMwDat;               // 40
        public DurchGangMwDat DurchGangMwDat;       // 28
        public ShortLN_PEMwDat ShortLN_PEMwDat;     // 28
        public Spg_PE_Netz_MwDat Spg_PE_Netz_MwDat; // 20
        /// <summary>
        /// KalibrDat is outside the 450 in the header, because the twelve blocks above already add
        /// up to it: 30+40+64+32+44+40+56+28+40+28+28+20 = 450.
        /// </summary>
        public KalibrDat KalibrDat;                 // eigener Block, 133 oder 156
    }

    //****************************************
    // Grenzwerte (348 Byte)
    //****************************************
    public struct GwDat
    {
        /// <summary>
        /// Check of the header figure: 24+40+56+60+56+28+32+20+32 = 348.
        /// </summary>
        public SysGwDat SysGwDat;       // 24
        public RSLGwDat RSLGwDat;       // 40
        public RIsoGwDat RIsoGwDat;     // 56
        public IEAGwDat IEAGwDat;       // 60
        public IABLGwDat IABLGwDat;     // 56
        public IBGwDat IBGwDat;         // 28
        public FunktGwDat FunktGwDat;   // 32
        public PelvGwDat PelvGwDat;     // 20
        public KabelGwDat KabelGwDat;   // 32
    }

    /// <summary>
    /// Has the same members, types and order as GwDat, so it has the same 348-byte layout and can
    /// be copied into GwDat member by member.
    /// </summary>
    public struct DefaultGwDat
    {
        public SysGwDat SysGwDat;
        public RSLGwDat RSLGwDat;
        public RIsoGwDat RIsoGwDat;
        public IEAGwDat IEAGwDat;
        public IABLGwDat IABLGwDat;
        public IBGwDat IBGwDat;
        public FunktGwDat FunktGwDat;
        public PelvGwDat PelvGwDat;
        public KabelGwDat KabelGwDat;
    }

    // 30 Byte
    public struct SteuerDat
    {
        /// <summary>
        /// Takes offsets 0–9. The sizes below then place soll_test_zeit at 10, ist_test_zeit at 12,
        /// grenz_wert1 at 14, grenz_wert2 at 18, the five status bytes at 22–26, vde751_status at
        /// 27–28 and err_status at 29, for 30 bytes in all.
        /// </summary>
        public byte[] test_kenner;      // 10
        public UInt16 soll_test_zeit;
        public UInt16 ist_test_zeit;
        public float grenz_wert1;
        public float grenz_wert2;
        /// <summary>
        /// Holds the Status bits: 64 once zero calibration is done, 128 once probe calibration is
        /// done, and 192 with both, so each bit must be tested with a mask rather than by equality.
        /// </summary>
        public byte sys_status;
        public byte skl_status;
        public byte sl_status;
        public byte mess_status;
        public byte riso_status;
        public UInt16 vde751_status;
        public byte err_status;
    }

    // 36 Byte
    public struct GerVersDat
    {
        /// <summary>
        /// The array types don't fix any length; the counts 10 + 6 + 20 = 36 are the wire sizes.
        /// </summary>
        public byte[] g_type;   // 10
        public byte[] s_vers;   // 6
        public byte[] s_nr;     // 20
    }

    // 1 + 33 * 4 = 133 Byte, ab Version 1.02 156 Byte
    public struct KalibrDat
    {
        /// <summary>
        /// One flag byte at offset 0 is followed by the 33 floats at 1 + 4 × i. That puts
        /// ref_r_sonde_10 (i = 32) at 129 and ends the older layout at 133.
        /// </summary>
        public byte kalibr_flag;
        public float kor_faktor_i_rsl_200ma;
        public float kor_faktor_u_rsl_200ma;
        public float kor_faktor_i_iso;
        public float kor_faktor_u_iso;
        public float kor_faktor_u_eabl_str;
        public float kor_faktor_i_eabl_verst_1;
        public float kor_faktor_i_eabl_verst_10;
        public float kor_faktor_i_eabl_verst_100;
        public float kor_faktor_i_verbr;
        public float kor_faktor_u_verbr;
        public float kor_faktor_i_diff_verst_l_1;
        public float kor_faktor_i_diff_verst_l_10;
        public float kor_faktor_i_diff_verst_l_100;
        public float kor_faktor_i_diff_verst_n_1;
        public float kor_faktor_i_diff_verst_n_10;
        public float kor_faktor_i_diff_verst_n_100;
        public float kor_faktor_u_pelv;
        public float kor_faktor_str_zange;
        public float kor_faktor_riso_verst_1;
        public float kor_faktor_riso_verst_10;
        public float kor_faktor_riso_verst_100;
        public float fehler_irsl;
        public float fehler_ursl;
        public float fehler_iiso;
        public float fehler_uiso;
        public float fehler_iea;
        public float fehler_uea;
        public float fehler_iverbr;
        public float fehler_uverbr;
        public float fehler_idiff;
        public float ref_durchg;
        public float ref_r_sonde;
        public float ref_r_sonde_10;
        // ab 1.02
        public float kor_faktor_u_rsl_verst_10;
        public float kor_faktor_u_rsl_verst_100;
        public float ref_kabel_pe;
        public float ref_kabel_n;
        public float ref_kabel_l;
        public byte kalibr_flag1;
        public byte reserve;
        public byte kenn_verst_rsl;
    }

    /// <summary>
    /// Ten floats give 40 bytes; the reserve members are needed to reach the stated block size.
    /// </summary>
    public struct RSLMwDat
    {
        public float mw_usl, mw_isl, mw_rsl, mw_rsl_peak, gw_rsl, mw_rsl_leit_laenge;
        public float mw_rsl_reserve1, mw_rsl_reserve2, mw_rsl_reserve3, mw_rsl_reserve4;
    }

    /// <summary>
    /// Sixteen floats = 64 bytes: three values, three peaks, six limits and four reserves.
    /// </summary>
    public struct RIsoMwDat
    {
        public float mw_uiso, mw_iiso, mw_riso;
        public float mw_riso_peak_prim_pe, mw_riso_peak_sek_pe, mw_riso_peak_prim_sek;
        public float gw_uiso_prim_pe, gw_riso_prim_pe, gw_uiso_sek_pe, gw_riso_sek_pe, gw_uiso_prim_sek, gw_riso_prim_sek;
        public float mw_riso_reserve1, mw_riso_reserve2, mw_riso_reserve3, mw_riso_reserve4;
    }

    public struct IEAMwDat
    {
        public float mw_uea, mw_iea, mw_iea_peak, gw_iea;
        public float mw_iea_reserve1, mw_iea_reserve2, mw_iea_reserve3, mw_iea_reserve4;
    }

    /// <summary>
    /// Eleven floats = 44 bytes, with a single reserve at the end.
    /// </summary>
    public struct IABLMwDat
    {
        public float mw_iabl, mw_iabl_peak, mw_pabl, mw_pabl_peak, mw_uvers, gw_iabl, gw_pabl;
        public float mw_pabl_dc, mw_pabl_dc_peak, gw_pabl_dc, mw_iabl_reserve4;
    }

    public struct IBMwDat
    {
        public float mw_ib, mw_ib_peak, mw_ifehler, mw_ifehler_peak, mw_uvers, gw_ib;
        public float mw_ib_reserve1, mw_ib_reserve2, mw_ib_reserve3, mw_ib_reserve4;
    }

    /// <summary>
    /// Fourteen floats = 56 bytes; mw_funkt_test_ok is stored as a float like its neighbours.
    /// </summary>
    public struct FunktMwDat
    {
        public float mw_funkt_u_l1, mw_funkt_u_l2, mw_funkt_u_l3, mw_funkt_i_l1, mw_funkt_i_l2, mw_funkt_i_l3;
        public float mw_funkt_ifehler, mw_funkt_ifehler_peak, mw_funkt_p, gw_funkt_ifehler, mw_funkt_test_ok;
        public float mw_funkt_reserve2, mw_funkt_reserve3, mw_funkt_reserve4;
    }

    public struct PelvMwDat
    {
        public float mw_pelv_upe, mw_pelv_upe_peak, gw_pelv_upe;
        public float mw_pelv_reserve1, mw_pelv_reserve2, mw_pelv_reserve3, mw_pelv_reserve4;
    }

    /// <summary>
    /// Ten floats = 40 bytes, with no reserve members.
    /// </summary>
    public struct KabelMwDat
    {
        public float mw_kabel_ileitung, mw_kabel_rleitung, mw_kabel_rleitung_peak, mw_kabel_uleitung;
        public float kabel_leit_laenge, gw_kabel_rleitung, mw_kabel_u_verpolt;
        public float mw_kabel_r_l, mw_kabel_r_n, mw_kabel_r_pe;
    }

    public struct DurchGangMwDat
    {
        public float mw_durchg_u, mw_durchg_i, mw_durchg_r;
        public float mw_durchg_reserve1, mw_durchg_reserve2, mw_durchg_reserve3, mw_durchg_reserve4;
    }

    public struct ShortLN_PEMwDat
    {
        public float mw_short_u, mw_short_i, mw_short_r;
        public float mw_short_reserve1, mw_short_reserve2, mw_short_reserve3, mw_short_reserve4;
    }

    /// <summary>
    /// Five floats = 20 bytes, the smallest measured-value block.
    /// </summary>
    public struct Spg_PE_Netz_MwDat
    {
        public float mw_spg_u;
        public float mw_spg_reserve1, mw_spg_reserve2, mw_spg_reserve3, mw_spg_reserve4;
    }

    /// <summary>
    /// Mixes widths as 2+2+4+2+2+3×4 = 24 bytes. This puts gw_r_stecker_konst at offset 4,
    /// sys_einstellung at 8, reserve_1 at 10 and the reserve floats at 12.
    /// </summary>
    public struct SysGwDat
    {
        public UInt16 gw_test_zeit;
        public UInt16 gw_sabsch_zeit;
        public float gw_r_stecker_konst;
        public UInt16 sys_einstellung;
        public UInt16 reserve_1;
        public float reserve_2, reserve_3, reserve_4;
    }

    public struct RSLGwDat
    {
        public float gw_rsl, gw_rsl_751, gw_rslx, gw_isl, gw_leit_laenge, gw_leit_quersch;
        public float gw_rsl_reserve1, gw_rsl_reserve2, gw_rsl_reserve3, gw_rsl_reserve4;
    }

    /// <summary>
    /// Fourteen floats = 56 bytes.
    /// </summary>
    public struct RIsoGwDat
    {
        public float gw_sk1, gw_sk1_heitz, gw_sk2, gw_sk3, gw_sk1_751, gw_sk2_751, gw_751_cf;
        public float gw_uiso_prim_pe, gw_uiso_sek_pe, gw_uiso_prim_sek;
        public float gw_riso_reserve1, gw_riso_reserve2, gw_riso_reserve3, gw_riso_reserve4;
    }

    /// <summary>
    /// Fifteen floats = 60 bytes, the largest of the limit blocks.
    /// </summary>
    public struct IEAGwDat
    {
        public float gw_sk1, gw_sk2, gw_sk1_751, gw_sk2_751, gw_751_anm_1, gw_751_anm_2;
        public float gw_751_roent_m_sl, gw_751_roent_o_sl, gw_pabl_bf, gw_pabl_cf, gw_pabl_defi;
        public float gw_iea_reserve1, gw_iea_reserve2, gw_iea_reserve3, gw_iea_reserve4;
    }

    public struct IABLGwDat
    {
        public float gw_iabl_sk1, gw_iabl_sk2, gw_iabl_sk1_751, gw_iabl_sk2_751, gw_iabl_751_anm_1_3, gw_iabl_751_anm_2;
        public float gw_iabl_pabl_bf_ac, gw_iabl_pabl_cf_ac, gw_iabl_pabl_bf_dc, gw_iabl_pabl_cf_dc;
        public float gw_iabl_reserve1, gw_iabl_reserve2, gw_iabl_reserve3, gw_iabl_reserve4;
    }

    public struct IBGwDat
    {
        public float gw_ib_sk1, gw_ib_sk2, gw_ib;
        public float gw_ib_reserve1, gw_ib_reserve2, gw_ib_reserve3, gw_ib_reserve4;
    }

    public struct FunktGwDat
    {
        public float gw_ifehler_sk1, gw_ifehler_sk2, gw_ifehler_sk1_751, gw_ifehler_sk2_751;
        public float gw_funkt_reserve1, gw_funkt_reserve2, gw_funkt_reserve3, gw_funkt_reserve4;
    }

    public struct PelvGwDat
    {
        public float gw_pelv_upe;
        public float gw_pelv_reserve1, gw_pelv_reserve2, gw_pelv_reserve3, gw_pelv_reserve4;
    }

    public struct KabelGwDat
    {
        public float gw_kabel_rleitung, gw_kabel_leit_laenge, gw_kabel_leit_quersch, gw_kabel_anz_leiter;
        public float gw_kabel_reserve1, gw_kabel_reserve2, gw_kabel_reserve3, gw_kabel_reserve4;
    }

    //****************************************
    // Prüfling, Kunde, Ergebnisse
    //****************************************
    public struct ZusatzDat
    {
        /// <summary>
        /// Unlike the blocks above, this record and those after it carry no byte counts, and they
        /// hold strings, DateTime and 64-bit values whose size on any wire is not given here.
        /// </summary>
        public float p_nenn;
        public UInt32 zusatz_pruef;
    }

    public struct GeraeteDat
    {
        public string ident_nr;
        public string hersteller;
        public string serien_nr;
        public string abteilung;
        public string bezeichnung;
        public string bemerkung;
        public string pr_ablauf_name;
        public UInt64 pr_ablauf_index;
        public UInt64 pr_ablauf;
        public UInt32 geraete_index;
        public UInt32 pr_optionen;
        public DateTime pr_datum;
        public DateTime next_pruefung;
        public DateTime aenderungsdatum;
        public UInt32 pruefintervall;
        public float p_nenn;
        public float leit_laenge;
        public float leit_quersch;
        public float anz_leiter;
        public float u_ausg;
    }

    public struct KundenDat
    {
        public long kunden_index;
        public string name;
        public string strasse;
        public string plz;
        public string wohnort;
        public string ruf_nummer;
        public string kunden_fax;
        public string kunden_email;
        public string anspr_partner;
        public string anspr_rufnummer;
        public string anspr_email;
        public string abteilung;
        public string bemerkung;
    }

    /// <summary>
    /// Keeps its own appliance identity, date and sequence values rather than a GeraeteDat
    /// reference, so a later change to the appliance record leaves a stored result as it was.
    /// </summary>
    public struct Ergebnisse
    {
        public string ger_ident_nr;
        public DateTime pr_datum;
        public UInt32 landeskenner;
        public UInt64 pr_ablauf_index;
        public string pr_ablauf_name;
        public UInt64 pr_ablauf;
        public UInt64 pr_ablauf_gestestet;
        public UInt64 pr_ablauf_ok;
        public UInt32 pruefung;
        public UInt32 zusatz_pruefung;
        public string auftrags_nr;
        public string ort_datum;
        public string messgeraet;
        public string sn_messgeraet;
        public string soft_version;
        public string pruef_firma;
        public string pruefer_name;
        public string bemerkung;
    }

    //****************************************
    // Schnittstellen
    //****************************************
    public struct SerDatMessPort
    {
        /// <summary>
        /// Both buffers are null in a default value. A receive buffer needs room for
        /// Konstante.PROTOKOLL_LEN_GROSS bytes to take the longest message.
        /// </summary>
        public byte[] r_buf;
        public byte[] t_buf;
        public int r_index;
        public short r_message_len;
        /// <summary>
        /// Because it is a signed short, a 16-bit sum of 32768 or more reads as negative; casting
        /// to ushort gives the range 0 to 65535 again.
        /// </summary>
        public short check_sum;         // 16 Bit
        public bool r_start;
        public bool r_ready;
        public bool t_ready;
        public bool r_timeout;
        public bool busy;
        public bool flash_flag;
        public int anz_svers;
        public UInt64 flag_nach_ok;
    }

    /// <summary>
    /// Like the other port records, a copy of this struct shares r_buf and t_buf with the original,
    /// since arrays are references, while the flags and counters are copied.
    /// </summary>
    public struct SerDatRFIDPort
    {
        public byte[] r_buf;
        public byte[] t_buf;
        public bool r_ready;
        public bool t_ready;
        public bool r_timeout;
        public int data_len;
        public int read_page;
        public string send_message;
        public string empf_message;
        public string uid;
        public byte trp_type;
    }

    public struct SerDatDruckerPort
    {
        public byte[] r_buf;
        public byte[] t_buf;
        public bool r_ready;
        public bool t_ready;
    }

    public struct RfidHF40Dat
    {
        public string reader_version;
        public string uid;
        public byte trp_type;
        public byte scan_typ;
        public int read_write;
        public bool result;
    }

    //****************************************
    // Messgerät: Statusbits, Kommandos, Blöcke
    //****************************************
    public enum Status
    {
        /// <summary>
        /// The values are single bits (0x40 and 0x80), so both can be set in one byte without
        /// touching the lower six bits.
        /// </summary>
        KALIBR_OK = 64,     // sys_status Nullkalibrierung
        KALIBR_OK1 = 128    // sys_status Sondenkalibrierung
    }

    public enum Kommando
    {
        KALIBR_REF = 0x30,
        KALIBR_R1 = 0x31
    }

    public enum Block
    {
        /// <summary>
        /// This enum mixes a block id (47) with a byte length (156), so both members are used as
        /// numbers through an int cast. The size equals the extended KalibrDat layout.
        /// </summary>
        KALIBR_DAT = 47,
        KALIBR_DAT_SIZE = 156
    }

    /// <summary>
    /// 523 = 3 header bytes + 518 data bytes + 2 checksum bytes. The largest data part is therefore
    /// 518 bytes, more than the 450-byte MwDat or 348-byte GwDat.
    /// </summary>
    public static class Konstante
    {
        // größte Nachricht des Messgeräts: 3 Byte Kopf, Daten, 2 Byte Prüfsumme (SeriellerMessPort bricht nach 523 ab)
        public const int PROTOKOLL_LEN_GROSS = 523;
    }
}
