namespace Miteza {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.ComponentModel.DesignerCategoryAttribute("code")]
    [global::System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema")]
    [global::System.Xml.Serialization.XmlRootAttribute("MitezaDataSet")]
    public partial class MitezaDataSet : global::System.Data.DataSet {
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class ErgebnisseRow : global::System.Data.DataRow {
            
            private ErgebnisseDataTable tableErgebnisse;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_BemerkungNull() {
                this[this.tableErgebnisse.Ergebnisse_BemerkungColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_RSL_mw_uslNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_RSL_mw_uslColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_RSL_mw_uslNull() {
                this[this.tableErgebnisse.Ergebnisse_RSL_mw_uslColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_RSL_mw_islNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_RSL_mw_islColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_RSL_mw_islNull() {
                this[this.tableErgebnisse.Ergebnisse_RSL_mw_islColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_RSL_mw_rslNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_RSL_mw_rslColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_RSL_mw_rslNull() {
                this[this.tableErgebnisse.Ergebnisse_RSL_mw_rslColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_RSL_gw_rslNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_RSL_gw_rslColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_RSL_gw_rslNull() {
                this[this.tableErgebnisse.Ergebnisse_RSL_gw_rslColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_RSL_leit_laengeNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_RSL_leit_laengeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_RSL_leit_laengeNull() {
                this[this.tableErgebnisse.Ergebnisse_RSL_leit_laengeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_RISO_mw_uisoNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_mw_uisoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_RISO_mw_uisoNull() {
                this[this.tableErgebnisse.Ergebnisse_RISO_mw_uisoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_RISO_mw_iisoNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_mw_iisoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_RISO_mw_iisoNull() {
                this[this.tableErgebnisse.Ergebnisse_RISO_mw_iisoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_RISO_mw_risoNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_mw_risoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_RISO_mw_risoNull() {
                this[this.tableErgebnisse.Ergebnisse_RISO_mw_risoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_RISO_gw_uisoNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_gw_uisoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_RISO_gw_uisoNull() {
                this[this.tableErgebnisse.Ergebnisse_RISO_gw_uisoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_RISO_gw_risoNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_gw_risoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_RISO_gw_risoNull() {
                this[this.tableErgebnisse.Ergebnisse_RISO_gw_risoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_IEA_mw_ueaNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_IEA_mw_ueaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_IEA_mw_ueaNull() {
                this[this.tableErgebnisse.Ergebnisse_IEA_mw_ueaColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_IEA_mw_ieaNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_IEA_mw_ieaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_IEA_mw_ieaNull() {
                this[this.tableErgebnisse.Ergebnisse_IEA_mw_ieaColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_IEA_gw_ieaNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_IEA_gw_ieaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_IEA_gw_ieaNull() {
                this[this.tableErgebnisse.Ergebnisse_IEA_gw_ieaColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_IABL_mw_iablNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_mw_iablColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_IABL_mw_iablNull() {
                this[this.tableErgebnisse.Ergebnisse_IABL_mw_iablColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_IABL_mw_uversNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_mw_uversColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_IABL_mw_uversNull() {
                this[this.tableErgebnisse.Ergebnisse_IABL_mw_uversColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_IABL_gw_iablNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_gw_iablColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_IABL_gw_iablNull() {
                this[this.tableErgebnisse.Ergebnisse_IABL_gw_iablColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_IB_mw_ibNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_IB_mw_ibColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_IB_mw_ibNull() {
                this[this.tableErgebnisse.Ergebnisse_IB_mw_ibColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_IB_mw_uversNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_IB_mw_uversColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_IB_mw_uversNull() {
                this[this.tableErgebnisse.Ergebnisse_IB_mw_uversColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_IB_gw_ibNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_IB_gw_ibColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_IB_gw_ibNull() {
                this[this.tableErgebnisse.Ergebnisse_IB_gw_ibColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_FM_mw_ufunktNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_FM_mw_ufunktColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_FM_mw_ufunktNull() {
                this[this.tableErgebnisse.Ergebnisse_FM_mw_ufunktColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_FM_mw_ifunktNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_FM_mw_ifunktColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_FM_mw_ifunktNull() {
                this[this.tableErgebnisse.Ergebnisse_FM_mw_ifunktColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_FM_mw_ifehlerNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_FM_mw_ifehlerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_FM_mw_ifehlerNull() {
                this[this.tableErgebnisse.Ergebnisse_FM_mw_ifehlerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_FM_mw_pfunktNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_FM_mw_pfunktColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_FM_mw_pfunktNull() {
                this[this.tableErgebnisse.Ergebnisse_FM_mw_pfunktColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_FM_gw_ifehlerNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_FM_gw_ifehlerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_FM_gw_ifehlerNull() {
                this[this.tableErgebnisse.Ergebnisse_FM_gw_ifehlerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_KM_mw_ileitungNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_KM_mw_ileitungColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_KM_mw_ileitungNull() {
                this[this.tableErgebnisse.Ergebnisse_KM_mw_ileitungColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_KM_mw_rleitungNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_KM_mw_rleitungColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_KM_mw_rleitungNull() {
                this[this.tableErgebnisse.Ergebnisse_KM_mw_rleitungColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_KM_mw_uleitungNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_KM_mw_uleitungColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_KM_mw_uleitungNull() {
                this[this.tableErgebnisse.Ergebnisse_KM_mw_uleitungColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_KM_leit_laengeNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_KM_leit_laengeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_KM_leit_laengeNull() {
                this[this.tableErgebnisse.Ergebnisse_KM_leit_laengeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_KM_gw_rleitungNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_KM_gw_rleitungColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_KM_gw_rleitungNull() {
                this[this.tableErgebnisse.Ergebnisse_KM_gw_rleitungColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRSL_rslNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRSL_rslColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRSL_rslNull() {
                this[this.tableErgebnisse.Ergebnisse_GRSL_rslColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRSL_rsl_751Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRSL_rsl_751Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRSL_rsl_751Null() {
                this[this.tableErgebnisse.Ergebnisse_GRSL_rsl_751Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRSL_rslxNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRSL_rslxColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRSL_rslxNull() {
                this[this.tableErgebnisse.Ergebnisse_GRSL_rslxColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRSL_islNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRSL_islColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRSL_islNull() {
                this[this.tableErgebnisse.Ergebnisse_GRSL_islColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRSL_leit_laengeNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRSL_leit_laengeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRSL_leit_laengeNull() {
                this[this.tableErgebnisse.Ergebnisse_GRSL_leit_laengeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRISO_sk1Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRISO_sk1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRISO_sk1Null() {
                this[this.tableErgebnisse.Ergebnisse_GRISO_sk1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRISO_sk2Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRISO_sk2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRISO_sk2Null() {
                this[this.tableErgebnisse.Ergebnisse_GRISO_sk2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRISO_sk3Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRISO_sk3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRISO_sk3Null() {
                this[this.tableErgebnisse.Ergebnisse_GRISO_sk3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRISO_sk1_751Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRISO_sk1_751Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRISO_sk1_751Null() {
                this[this.tableErgebnisse.Ergebnisse_GRISO_sk1_751Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRISO_sk2_751Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRISO_sk2_751Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRISO_sk2_751Null() {
                this[this.tableErgebnisse.Ergebnisse_GRISO_sk2_751Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRISO_751_cfNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRISO_751_cfColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRISO_751_cfNull() {
                this[this.tableErgebnisse.Ergebnisse_GRISO_751_cfColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GRISO_uisoNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GRISO_uisoColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GRISO_uisoNull() {
                this[this.tableErgebnisse.Ergebnisse_GRISO_uisoColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIEA_sk1Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_sk1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIEA_sk1Null() {
                this[this.tableErgebnisse.Ergebnisse_GIEA_sk1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIEA_sk2Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_sk2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIEA_sk2Null() {
                this[this.tableErgebnisse.Ergebnisse_GIEA_sk2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIEA_sk1_751Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_sk1_751Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIEA_sk1_751Null() {
                this[this.tableErgebnisse.Ergebnisse_GIEA_sk1_751Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIEA_sk2_751Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_sk2_751Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIEA_sk2_751Null() {
                this[this.tableErgebnisse.Ergebnisse_GIEA_sk2_751Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIABL_sk1Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIABL_sk1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIABL_sk1Null() {
                this[this.tableErgebnisse.Ergebnisse_GIABL_sk1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIABL_sk2Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIABL_sk2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIABL_sk2Null() {
                this[this.tableErgebnisse.Ergebnisse_GIABL_sk2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIABL_sk1_751Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIABL_sk1_751Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIABL_sk1_751Null() {
                this[this.tableErgebnisse.Ergebnisse_GIABL_sk1_751Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIABL_sk2_751Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIABL_sk2_751Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIABL_sk2_751Null() {
                this[this.tableErgebnisse.Ergebnisse_GIABL_sk2_751Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIB_sk1Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIB_sk1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIB_sk1Null() {
                this[this.tableErgebnisse.Ergebnisse_GIB_sk1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIB_sk2Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIB_sk2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIB_sk2Null() {
                this[this.tableErgebnisse.Ergebnisse_GIB_sk2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIB_ibNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIB_ibColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIB_ibNull() {
                this[this.tableErgebnisse.Ergebnisse_GIB_ibColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GFG_ifehler_sk1Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GFG_ifehler_sk1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GFG_ifehler_sk1Null() {
                this[this.tableErgebnisse.Ergebnisse_GFG_ifehler_sk1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GFG_ifehler_sk2Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GFG_ifehler_sk2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GFG_ifehler_sk2Null() {
                this[this.tableErgebnisse.Ergebnisse_GFG_ifehler_sk2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GFG_ifehler_sk1_751Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GFG_ifehler_sk1_751Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GFG_ifehler_sk1_751Null() {
                this[this.tableErgebnisse.Ergebnisse_GFG_ifehler_sk1_751Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GFG_ifehler_sk2_751Null() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GFG_ifehler_sk2_751Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GFG_ifehler_sk2_751Null() {
                this[this.tableErgebnisse.Ergebnisse_GFG_ifehler_sk2_751Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GK_rleitungNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GK_rleitungColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GK_rleitungNull() {
                this[this.tableErgebnisse.Ergebnisse_GK_rleitungColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GK_leit_laengeNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GK_leit_laengeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GK_leit_laengeNull() {
                this[this.tableErgebnisse.Ergebnisse_GK_leit_laengeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GK_leit_querschNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GK_leit_querschColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GK_leit_querschNull() {
                this[this.tableErgebnisse.Ergebnisse_GK_leit_querschColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GP_upeNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GP_upeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GP_upeNull() {
                this[this.tableErgebnisse.Ergebnisse_GP_upeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_Pelv_mw_upeNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_Pelv_mw_upeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_Pelv_mw_upeNull() {
                this[this.tableErgebnisse.Ergebnisse_Pelv_mw_upeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_Pelv_gw_upeNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_Pelv_gw_upeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_Pelv_gw_upeNull() {
                this[this.tableErgebnisse.Ergebnisse_Pelv_gw_upeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIEA_bfNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_bfColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIEA_bfNull() {
                this[this.tableErgebnisse.Ergebnisse_GIEA_bfColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsErgebnisse_GIEA_cfNull() {
                return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_cfColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetErgebnisse_GIEA_cfNull() {
                this[this.tableErgebnisse.Ergebnisse_GIEA_cfColumn] = global::System.Convert.DBNull;
            }
        }
    }
}
#pragma warning restore 1591
