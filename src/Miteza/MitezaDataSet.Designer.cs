namespace Miteza {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class MitezaDataSet : System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class ErgebnisseDataTable : global::System.Data.TypedTableBase<ErgebnisseRow> {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRSL_leit_laengeColumn {
                get {
                    return this.columnErgebnisse_GRSL_leit_laenge;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_sk1Column {
                get {
                    return this.columnErgebnisse_GRISO_sk1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_sk2Column {
                get {
                    return this.columnErgebnisse_GRISO_sk2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_sk3Column {
                get {
                    return this.columnErgebnisse_GRISO_sk3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_sk1_751Column {
                get {
                    return this.columnErgebnisse_GRISO_sk1_751;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_sk2_751Column {
                get {
                    return this.columnErgebnisse_GRISO_sk2_751;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_751_cfColumn {
                get {
                    return this.columnErgebnisse_GRISO_751_cf;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_uisoColumn {
                get {
                    return this.columnErgebnisse_GRISO_uiso;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_sk1Column {
                get {
                    return this.columnErgebnisse_GIEA_sk1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_sk2Column {
                get {
                    return this.columnErgebnisse_GIEA_sk2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_sk1_751Column {
                get {
                    return this.columnErgebnisse_GIEA_sk1_751;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_sk2_751Column {
                get {
                    return this.columnErgebnisse_GIEA_sk2_751;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_sk1Column {
                get {
                    return this.columnErgebnisse_GIABL_sk1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_sk2Column {
                get {
                    return this.columnErgebnisse_GIABL_sk2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_sk1_751Column {
                get {
                    return this.columnErgebnisse_GIABL_sk1_751;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_sk2_751Column {
                get {
                    return this.columnErgebnisse_GIABL_sk2_751;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIB_sk1Column {
                get {
                    return this.columnErgebnisse_GIB_sk1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIB_sk2Column {
                get {
                    return this.columnErgebnisse_GIB_sk2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIB_ibColumn {
                get {
                    return this.columnErgebnisse_GIB_ib;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GFG_ifehler_sk1Column {
                get {
                    return this.columnErgebnisse_GFG_ifehler_sk1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GFG_ifehler_sk2Column {
                get {
                    return this.columnErgebnisse_GFG_ifehler_sk2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GFG_ifehler_sk1_751Column {
                get {
                    return this.columnErgebnisse_GFG_ifehler_sk1_751;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GFG_ifehler_sk2_751Column {
                get {
                    return this.columnErgebnisse_GFG_ifehler_sk2_751;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GK_rleitungColumn {
                get {
                    return this.columnErgebnisse_GK_rleitung;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GK_leit_laengeColumn {
                get {
                    return this.columnErgebnisse_GK_leit_laenge;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GK_leit_querschColumn {
                get {
                    return this.columnErgebnisse_GK_leit_quersch;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GP_upeColumn {
                get {
                    return this.columnErgebnisse_GP_upe;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_Pelv_mw_upeColumn {
                get {
                    return this.columnErgebnisse_Pelv_mw_upe;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_Pelv_gw_upeColumn {
                get {
                    return this.columnErgebnisse_Pelv_gw_upe;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_bfColumn {
                get {
                    return this.columnErgebnisse_GIEA_bf;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_cfColumn {
                get {
                    return this.columnErgebnisse_GIEA_cf;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_bf_dcColumn {
                get {
                    return this.columnErgebnisse_GIABL_bf_dc;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_cf_dcColumn {
                get {
                    return this.columnErgebnisse_GIABL_cf_dc;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_bf_acColumn {
                get {
                    return this.columnErgebnisse_GIABL_bf_ac;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_cf_acColumn {
                get {
                    return this.columnErgebnisse_GIABL_cf_ac;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_anm_1_3Column {
                get {
                    return this.columnErgebnisse_GIABL_anm_1_3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_anm_2Column {
                get {
                    return this.columnErgebnisse_GIABL_anm_2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_pabl_defiColumn {
                get {
                    return this.columnErgebnisse_GIEA_pabl_defi;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_751_anm_1Column {
                get {
                    return this.columnErgebnisse_GIEA_751_anm_1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_751_anm_2Column {
                get {
                    return this.columnErgebnisse_GIEA_751_anm_2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_751_roent_m_slColumn {
                get {
                    return this.columnErgebnisse_GIEA_751_roent_m_sl;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_751_roent_o_slColumn {
                get {
                    return this.columnErgebnisse_GIEA_751_roent_o_sl;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_sk1_heitzColumn {
                get {
                    return this.columnErgebnisse_GRISO_sk1_heitz;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRSL_rsl_festColumn {
                get {
                    return this.columnErgebnisse_GRSL_rsl_fest;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRSL_rsl_diffColumn {
                get {
                    return this.columnErgebnisse_GRSL_rsl_diff;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_Pruefablauf_NameColumn {
                get {
                    return this.columnErgebnisse_Pruefablauf_Name;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_Pruefablauf_OkColumn {
                get {
                    return this.columnErgebnisse_Pruefablauf_Ok;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_Softversion_MessgeraetColumn {
                get {
                    return this.columnErgebnisse_Softversion_Messgeraet;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GK_anz_leiterColumn {
                get {
                    return this.columnErgebnisse_GK_anz_leiter;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RSL_mw_rsl_peakColumn {
                get {
                    return this.columnErgebnisse_RSL_mw_rsl_peak;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_mw_riso_peakColumn {
                get {
                    return this.columnErgebnisse_RISO_mw_riso_peak;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IEA_mw_iea_peakColumn {
                get {
                    return this.columnErgebnisse_IEA_mw_iea_peak;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IABL_mw_iabl_peakColumn {
                get {
                    return this.columnErgebnisse_IABL_mw_iabl_peak;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IABL_mw_ifehlerColumn {
                get {
                    return this.columnErgebnisse_IABL_mw_ifehler;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IABL_mw_ifehler_peakColumn {
                get {
                    return this.columnErgebnisse_IABL_mw_ifehler_peak;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IABL_gw_ibColumn {
                get {
                    return this.columnErgebnisse_IABL_gw_ib;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IB_mw_ib_peakColumn {
                get {
                    return this.columnErgebnisse_IB_mw_ib_peak;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IB_mw_ifehlerColumn {
                get {
                    return this.columnErgebnisse_IB_mw_ifehler;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IB_mw_ifehler_peakColumn {
                get {
                    return this.columnErgebnisse_IB_mw_ifehler_peak;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_FM_mw_ifehler_peakColumn {
                get {
                    return this.columnErgebnisse_FM_mw_ifehler_peak;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_KM_mw_rleitung_peakColumn {
                get {
                    return this.columnErgebnisse_KM_mw_rleitung_peak;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_Pelv_mw_upe_peakColumn {
                get {
                    return this.columnErgebnisse_Pelv_mw_upe_peak;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRSL_leit_querschColumn {
                get {
                    return this.columnErgebnisse_GRSL_leit_quersch;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_mw_riso_peak_sek_peColumn {
                get {
                    return this.columnErgebnisse_RISO_mw_riso_peak_sek_pe;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_mw_riso_peak_prim_sekColumn {
                get {
                    return this.columnErgebnisse_RISO_mw_riso_peak_prim_sek;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_gw_uiso_sek_peColumn {
                get {
                    return this.columnErgebnisse_RISO_gw_uiso_sek_pe;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_gw_riso_sek_peColumn {
                get {
                    return this.columnErgebnisse_RISO_gw_riso_sek_pe;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_gw_uiso_prim_sekColumn {
                get {
                    return this.columnErgebnisse_RISO_gw_uiso_prim_sek;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_gw_riso_prim_sekColumn {
                get {
                    return this.columnErgebnisse_RISO_gw_riso_prim_sek;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_uiso_sek_peColumn {
                get {
                    return this.columnErgebnisse_GRISO_uiso_sek_pe;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_uiso_prim_sekColumn {
                get {
                    return this.columnErgebnisse_GRISO_uiso_prim_sek;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_FM_mw_ufunkt_l2Column {
                get {
                    return this.columnErgebnisse_FM_mw_ufunkt_l2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_FM_mw_ufunkt_l3Column {
                get {
                    return this.columnErgebnisse_FM_mw_ufunkt_l3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_FM_mw_ifunkt_l2Column {
                get {
                    return this.columnErgebnisse_FM_mw_ifunkt_l2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_FM_mw_ifunkt_l3Column {
                get {
                    return this.columnErgebnisse_FM_mw_ifunkt_l3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RSL_mw_reserve1Column {
                get {
                    return this.columnErgebnisse_RSL_mw_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RSL_mw_reserve2Column {
                get {
                    return this.columnErgebnisse_RSL_mw_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RSL_mw_reserve3Column {
                get {
                    return this.columnErgebnisse_RSL_mw_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RSL_mw_reserve4Column {
                get {
                    return this.columnErgebnisse_RSL_mw_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_mw_reserve1Column {
                get {
                    return this.columnErgebnisse_RISO_mw_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_mw_reserve2Column {
                get {
                    return this.columnErgebnisse_RISO_mw_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_mw_reserve3Column {
                get {
                    return this.columnErgebnisse_RISO_mw_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_RISO_mw_reserve4Column {
                get {
                    return this.columnErgebnisse_RISO_mw_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IEA_mw_reserve1Column {
                get {
                    return this.columnErgebnisse_IEA_mw_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IEA_mw_reserve2Column {
                get {
                    return this.columnErgebnisse_IEA_mw_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IEA_mw_reserve3Column {
                get {
                    return this.columnErgebnisse_IEA_mw_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IEA_mw_reserve4Column {
                get {
                    return this.columnErgebnisse_IEA_mw_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IABL_mw_reserve1Column {
                get {
                    return this.columnErgebnisse_IABL_mw_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IABL_mw_reserve2Column {
                get {
                    return this.columnErgebnisse_IABL_mw_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IABL_mw_reserve3Column {
                get {
                    return this.columnErgebnisse_IABL_mw_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IABL_mw_reserve4Column {
                get {
                    return this.columnErgebnisse_IABL_mw_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IB_mw_reserve1Column {
                get {
                    return this.columnErgebnisse_IB_mw_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IB_mw_reserve2Column {
                get {
                    return this.columnErgebnisse_IB_mw_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IB_mw_reserve3Column {
                get {
                    return this.columnErgebnisse_IB_mw_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_IB_mw_reserve4Column {
                get {
                    return this.columnErgebnisse_IB_mw_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_FM_mw_reserve1Column {
                get {
                    return this.columnErgebnisse_FM_mw_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_FM_mw_reserve2Column {
                get {
                    return this.columnErgebnisse_FM_mw_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_FM_mw_reserve3Column {
                get {
                    return this.columnErgebnisse_FM_mw_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_FM_mw_reserve4Column {
                get {
                    return this.columnErgebnisse_FM_mw_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_KM_mw_reserve1Column {
                get {
                    return this.columnErgebnisse_KM_mw_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_KM_mw_reserve2Column {
                get {
                    return this.columnErgebnisse_KM_mw_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_KM_mw_reserve3Column {
                get {
                    return this.columnErgebnisse_KM_mw_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_KM_mw_reserve4Column {
                get {
                    return this.columnErgebnisse_KM_mw_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_Pelv_mw_reserve1Column {
                get {
                    return this.columnErgebnisse_Pelv_mw_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_Pelv_mw_reserve2Column {
                get {
                    return this.columnErgebnisse_Pelv_mw_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_Pelv_mw_reserve3Column {
                get {
                    return this.columnErgebnisse_Pelv_mw_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_Pelv_mw_reserve4Column {
                get {
                    return this.columnErgebnisse_Pelv_mw_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRSL_reserve1Column {
                get {
                    return this.columnErgebnisse_GRSL_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRSL_reserve2Column {
                get {
                    return this.columnErgebnisse_GRSL_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRSL_reserve3Column {
                get {
                    return this.columnErgebnisse_GRSL_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRSL_reserve4Column {
                get {
                    return this.columnErgebnisse_GRSL_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_reserve1Column {
                get {
                    return this.columnErgebnisse_GRISO_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_reserve2Column {
                get {
                    return this.columnErgebnisse_GRISO_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_reserve3Column {
                get {
                    return this.columnErgebnisse_GRISO_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GRISO_reserve4Column {
                get {
                    return this.columnErgebnisse_GRISO_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_reserve1Column {
                get {
                    return this.columnErgebnisse_GIEA_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_reserve2Column {
                get {
                    return this.columnErgebnisse_GIEA_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_reserve3Column {
                get {
                    return this.columnErgebnisse_GIEA_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIEA_reserve4Column {
                get {
                    return this.columnErgebnisse_GIEA_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_reserve1Column {
                get {
                    return this.columnErgebnisse_GIABL_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_reserve2Column {
                get {
                    return this.columnErgebnisse_GIABL_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_reserve3Column {
                get {
                    return this.columnErgebnisse_GIABL_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIABL_reserve4Column {
                get {
                    return this.columnErgebnisse_GIABL_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIB_reserve1Column {
                get {
                    return this.columnErgebnisse_GIB_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIB_reserve2Column {
                get {
                    return this.columnErgebnisse_GIB_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIB_reserve3Column {
                get {
                    return this.columnErgebnisse_GIB_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GIB_reserve4Column {
                get {
                    return this.columnErgebnisse_GIB_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GFG_reserve1Column {
                get {
                    return this.columnErgebnisse_GFG_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GFG_reserve2Column {
                get {
                    return this.columnErgebnisse_GFG_reserve2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GFG_reserve3Column {
                get {
                    return this.columnErgebnisse_GFG_reserve3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GFG_reserve4Column {
                get {
                    return this.columnErgebnisse_GFG_reserve4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GK_reserve1Column {
                get {
                    return this.columnErgebnisse_GK_reserve1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ergebnisse_GK_reserve2Column {
                get {
                    return this.columnErgebnisse_GK_reserve2;
                }
            }
        }
    }
}
