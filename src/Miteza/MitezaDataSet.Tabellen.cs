/*
 * Builds the in-memory tables for customers, devices and test results, plus the two test procedure
 * tables. Plain tables get their columns from a space-separated name list through Tabelle. The
 * results table instead finds its columns by reflection over its own DataColumn fields and stores
 * each new column back into the field it came from, so its typed accessors work as soon as
 * construction ends. Every column has type object, so cells keep whatever value is put in and
 * readers must cast. The variable procedure data set inherits the fixed set's tables unchanged.
 */
using System;
using System.Data;
using System.Reflection;

namespace Miteza
{
    /// <summary>
    /// Kundendatenbank im Speicher: Kunden, Geraete und Ergebnisse (Schema: Datenbank.sql). Die Spalten
    /// nehmen die Werte so auf, wie die Datenbank sie liefert; die TableAdapter füllen und schreiben sie.
    /// </summary>
    public partial class MitezaDataSet
    {
        /// <summary>
        /// Field initializers run before the constructor body, so this table already exists when
        /// the constructor adds it to Tables; the list yields thirteen columns.
        /// </summary>
        public readonly DataTable Kunden = Tabelle("Kunden", "Kunden_Index Kunden_Name Kunden_Strasse Kunden_PLZ Kunden_Wohnort " +
            "Kunden_Rufnummer Kunden_Fax Kunden_Email Kunden_Ansprechpartner Kunden_Anspr_Rufnummer Kunden_Anspr_Email " +
            "Kunden_Abteilung Kunden_Bemerkung");
        /// <summary>
        /// Each joint of the concatenation must keep its space, or two names merge into one column,
        /// e.g. "Geraete_BemerkungGeraete_Pruefablauf_Name". The last of the 21 columns,
        /// Aenderungsdatum, has no Geraete_ prefix, so readers must use that exact name.
        /// </summary>
        public readonly DataTable Geraete = Tabelle("Geraete", "Geraete_Index Geraete_Kunden_Index Geraete_ID Geraete_Abteilung " +
            "Geraete_Bezeichnung Geraete_Hersteller Geraete_SN Geraete_Bemerkung Geraete_Pruefablauf_Name Geraete_Pruefablauf_Index " +
            "Geraete_Pruefablauf Geraete_Pruefoptionen Geraete_Pruefdatum Geraete_Datum_Naechste_Pruefung Geraete_Pruefintervall " +
            "Geraete_Nennleistung Geraete_Leitungslaenge Geraete_Anz_Leiter Geraete_Leitungsquerschnitt Geraete_U_Ausgang Aenderungsdatum");
        /// <summary>
        /// Unlike the two tables above, Ergebnisse is a typed table whose rows are ErgebnisseRow
        /// objects.
        /// </summary>
        public readonly ErgebnisseDataTable Ergebnisse = new ErgebnisseDataTable();

        public MitezaDataSet()
        {
            // The three tables are added as Kunden, Geraete, Ergebnisse, so index-based access to
            // Tables follows that order.
            this.DataSetName = "MitezaDataSet";
            this.Tables.Add(this.Kunden);
            this.Tables.Add(this.Geraete);
            // Adding a table to Tables binds it to this data set, and a DataTable can belong to
            // only one DataSet, so these instances cannot also be added to another set.
            this.Tables.Add(this.Ergebnisse);
        }

        /// <summary>
        /// Tabelle mit den durch Leerzeichen getrennten Spalten.
        /// </summary>
        internal static DataTable Tabelle(string name, string spalten)
        {
            DataTable tabelle = new DataTable(name);
            // Split(' ') turns a doubled, leading or trailing space into an empty entry.
            // DataColumnCollection gives an empty name a default such as Column1, so a stray space
            // adds an extra column instead of failing. A repeated name throws
            // DuplicateNameException.
            foreach (string spalte in spalten.Split(' '))
            {
                // typeof(object) lets a cell take any value, including DBNull, without conversion;
                // callers cast when reading.
                tabelle.Columns.Add(spalte, typeof(object));
            }
            return tabelle;
        }

        /// <summary>
        /// Prüfergebnisse: eine Spalte je Feld column&lt;Name&gt;, angelegt im Konstruktor.
        /// </summary>
        public partial class ErgebnisseDataTable
        {
#pragma warning disable 0169, 0649 // gesetzt im Konstruktor
            /// <summary>
            /// The constructor turns each field name into a column name by stripping the "column"
            /// prefix, so renaming a field renames its column; for example,
            /// columnErgebnisse_RSL_mw_rsl becomes the column Ergebnisse_RSL_mw_rsl.
            /// </summary>
            private DataColumn columnErgebnisse_Index, columnErgebnisse_Geraete_Index, columnErgebnisse_Datum,
                columnErgebnisse_Ident_Nr, columnErgebnisse_Landeskenner, columnErgebnisse_Pruefablauf_Index,
                columnErgebnisse_Pruefablauf_Name, columnErgebnisse_Pruefablauf, columnErgebnisse_Pruefablauf_Gestestet,
                columnErgebnisse_Pruefablauf_Ok, columnErgebnisse_Pruefung, columnErgebnisse_Zusatzpruefung,
                columnErgebnisse_Auftrags_Nr, columnErgebnisse_Ort_Datum, columnErgebnisse_Messgeraet,
                columnErgebnisse_SN_Messgeraet, columnErgebnisse_Softversion_Messgeraet, columnErgebnisse_Pruef_Firma,
                columnErgebnisse_Pruefer_Name, columnErgebnisse_Bemerkung, columnErgebnisse_RSL_mw_usl,
                columnErgebnisse_RSL_mw_isl, columnErgebnisse_RSL_mw_rsl, columnErgebnisse_RSL_gw_rsl,
                columnErgebnisse_RSL_leit_laenge, columnErgebnisse_RSL_mw_rsl_peak, columnErgebnisse_RSL_mw_reserve1,
                columnErgebnisse_RSL_mw_reserve2, columnErgebnisse_RSL_mw_reserve3, columnErgebnisse_RSL_mw_reserve4,
                columnErgebnisse_RISO_mw_uiso, columnErgebnisse_RISO_mw_iiso, columnErgebnisse_RISO_mw_riso,
                columnErgebnisse_RISO_gw_uiso, columnErgebnisse_RISO_gw_riso, columnErgebnisse_RISO_mw_riso_peak,
                columnErgebnisse_RISO_mw_riso_peak_prim_sek, columnErgebnisse_RISO_mw_riso_peak_sek_pe,
                columnErgebnisse_RISO_gw_uiso_prim_sek, columnErgebnisse_RISO_gw_riso_prim_sek,
                columnErgebnisse_RISO_gw_uiso_sek_pe, columnErgebnisse_RISO_gw_riso_sek_pe, columnErgebnisse_RISO_mw_reserve1,
                columnErgebnisse_RISO_mw_reserve2, columnErgebnisse_RISO_mw_reserve3, columnErgebnisse_RISO_mw_reserve4,
                columnErgebnisse_IEA_mw_uea, columnErgebnisse_IEA_mw_iea, columnErgebnisse_IEA_gw_iea,
                columnErgebnisse_IEA_mw_iea_peak, columnErgebnisse_IEA_mw_reserve1, columnErgebnisse_IEA_mw_reserve2,
                columnErgebnisse_IEA_mw_reserve3, columnErgebnisse_IEA_mw_reserve4, columnErgebnisse_IABL_mw_iabl,
                columnErgebnisse_IABL_mw_uvers, columnErgebnisse_IABL_gw_iabl, columnErgebnisse_IABL_mw_iabl_peak,
                columnErgebnisse_IABL_mw_ifehler, columnErgebnisse_IABL_mw_ifehler_peak, columnErgebnisse_IABL_gw_ib,
                columnErgebnisse_IABL_mw_reserve1, columnErgebnisse_IABL_mw_reserve2, columnErgebnisse_IABL_mw_reserve3,
                columnErgebnisse_IABL_mw_reserve4, columnErgebnisse_IB_mw_ib, columnErgebnisse_IB_mw_uvers,
                columnErgebnisse_IB_gw_ib, columnErgebnisse_IB_mw_ib_peak, columnErgebnisse_IB_mw_ifehler,
                columnErgebnisse_IB_mw_ifehler_peak, columnErgebnisse_IB_mw_reserve1, columnErgebnisse_IB_mw_reserve2,
                columnErgebnisse_IB_mw_reserve3, columnErgebnisse_IB_mw_reserve4, columnErgebnisse_FM_mw_ufunkt,
                columnErgebnisse_FM_mw_ufunkt_l2, columnErgebnisse_FM_mw_ufunkt_l3, columnErgebnisse_FM_mw_ifunkt,
                columnErgebnisse_FM_mw_ifunkt_l2, columnErgebnisse_FM_mw_ifunkt_l3, columnErgebnisse_FM_mw_ifehler,
                columnErgebnisse_FM_mw_ifehler_peak, columnErgebnisse_FM_mw_pfunkt, columnErgebnisse_FM_gw_ifehler,
                columnErgebnisse_FM_mw_reserve1, columnErgebnisse_FM_mw_reserve2, columnErgebnisse_FM_mw_reserve3,
                columnErgebnisse_FM_mw_reserve4, columnErgebnisse_KM_mw_rleitung, columnErgebnisse_KM_mw_rleitung_peak,
                columnErgebnisse_KM_mw_uleitung, columnErgebnisse_KM_mw_ileitung, columnErgebnisse_KM_gw_rleitung,
                columnErgebnisse_KM_leit_laenge, columnErgebnisse_KM_mw_reserve1, columnErgebnisse_KM_mw_reserve2,
                columnErgebnisse_KM_mw_reserve3, columnErgebnisse_KM_mw_reserve4, columnErgebnisse_Pelv_mw_upe,
                columnErgebnisse_Pelv_gw_upe, columnErgebnisse_Pelv_mw_upe_peak, columnErgebnisse_Pelv_mw_reserve1,
                columnErgebnisse_Pelv_mw_reserve2, columnErgebnisse_Pelv_mw_reserve3, columnErgebnisse_Pelv_mw_reserve4,
                columnErgebnisse_GRSL_rsl, columnErgebnisse_GRSL_rsl_751, columnErgebnisse_GRSL_rslx, columnErgebnisse_GRSL_isl,
                columnErgebnisse_GRSL_leit_laenge, columnErgebnisse_GRSL_leit_quersch, columnErgebnisse_GRSL_reserve1,
                columnErgebnisse_GRSL_reserve2, columnErgebnisse_GRSL_reserve3, columnErgebnisse_GRSL_reserve4,
                columnErgebnisse_GRISO_sk1, columnErgebnisse_GRISO_sk1_heitz, columnErgebnisse_GRISO_sk2,
                columnErgebnisse_GRISO_sk3, columnErgebnisse_GRISO_sk1_751, columnErgebnisse_GRISO_sk2_751,
                columnErgebnisse_GRISO_751_cf, columnErgebnisse_GRISO_uiso, columnErgebnisse_GRISO_uiso_sek_pe,
                columnErgebnisse_GRISO_uiso_prim_sek, columnErgebnisse_GRISO_reserve1, columnErgebnisse_GRISO_reserve2,
                columnErgebnisse_GRISO_reserve3, columnErgebnisse_GRISO_reserve4, columnErgebnisse_GIEA_sk1,
                columnErgebnisse_GIEA_sk2, columnErgebnisse_GIEA_sk1_751, columnErgebnisse_GIEA_sk2_751,
                columnErgebnisse_GIEA_751_anm_1, columnErgebnisse_GIEA_751_anm_2, columnErgebnisse_GIEA_751_roent_m_sl,
                columnErgebnisse_GIEA_751_roent_o_sl, columnErgebnisse_GIEA_bf, columnErgebnisse_GIEA_cf,
                columnErgebnisse_GIEA_pabl_defi, columnErgebnisse_GIEA_reserve1, columnErgebnisse_GIEA_reserve2,
                columnErgebnisse_GIEA_reserve3, columnErgebnisse_GIEA_reserve4, columnErgebnisse_GIABL_sk1,
                columnErgebnisse_GIABL_sk2, columnErgebnisse_GIABL_sk1_751, columnErgebnisse_GIABL_sk2_751,
                columnErgebnisse_GIABL_anm_1_3, columnErgebnisse_GIABL_anm_2, columnErgebnisse_GIABL_bf_ac,
                columnErgebnisse_GIABL_cf_ac, columnErgebnisse_GIABL_bf_dc, columnErgebnisse_GIABL_cf_dc,
                columnErgebnisse_GIABL_reserve1, columnErgebnisse_GIABL_reserve2, columnErgebnisse_GIABL_reserve3,
                columnErgebnisse_GIABL_reserve4, columnErgebnisse_GIB_sk1, columnErgebnisse_GIB_sk2, columnErgebnisse_GIB_ib,
                columnErgebnisse_GIB_reserve1, columnErgebnisse_GIB_reserve2, columnErgebnisse_GIB_reserve3,
                columnErgebnisse_GIB_reserve4, columnErgebnisse_GFG_ifehler_sk1, columnErgebnisse_GFG_ifehler_sk2,
                columnErgebnisse_GFG_ifehler_sk1_751, columnErgebnisse_GFG_ifehler_sk2_751, columnErgebnisse_GFG_reserve1,
                columnErgebnisse_GFG_reserve2, columnErgebnisse_GFG_reserve3, columnErgebnisse_GFG_reserve4,
                columnErgebnisse_GK_rleitung, columnErgebnisse_GK_leit_laenge, columnErgebnisse_GK_leit_quersch,
                columnErgebnisse_GK_anz_leiter, columnErgebnisse_GK_reserve1, columnErgebnisse_GK_reserve2,
                columnErgebnisse_GP_upe, columnErgebnisse_GRSL_rsl_fest, columnErgebnisse_GRSL_rsl_diff;
#pragma warning restore 0169, 0649

            public ErgebnisseDataTable()
            {
                // TableName is set first, so the table already carries its name while its columns
                // are added.
                this.TableName = "Ergebnisse";
                // DeclaredOnly limits the scan to fields declared in ErgebnisseDataTable itself,
                // so private fields of the DataTable base class are not picked up. GetFields
                // promises no particular field order, so read columns by name or through the
                // accessors below rather than by position.
                foreach (FieldInfo feld in typeof(ErgebnisseDataTable).GetFields(BindingFlags.NonPublic | BindingFlags.Instance | BindingFlags.DeclaredOnly))
                {
                    // The type check keeps any non-column private instance field of this class
                    // from becoming a column.
                    if (feld.FieldType == typeof(DataColumn))
                    {
                        // Columns.Add returns the new column and SetValue stores it in the field,
                        // which is how the private fields get set without any direct assignment.
                        // "column".Length is 6, so Substring(6) drops the prefix.
                        feld.SetValue(this, this.Columns.Add(feld.Name.Substring("column".Length), typeof(object)));
                    }
                }
            }

            /// <summary>
            /// Only some columns have an accessor; any other column is reached by name, e.g.
            /// Columns["Ergebnisse_Datum"].
            /// </summary>
            public DataColumn Ergebnisse_BemerkungColumn { get { return this.columnErgebnisse_Bemerkung; } }
            public DataColumn Ergebnisse_FM_gw_ifehlerColumn { get { return this.columnErgebnisse_FM_gw_ifehler; } }
            public DataColumn Ergebnisse_FM_mw_ifehlerColumn { get { return this.columnErgebnisse_FM_mw_ifehler; } }
            public DataColumn Ergebnisse_FM_mw_ifunktColumn { get { return this.columnErgebnisse_FM_mw_ifunkt; } }
            public DataColumn Ergebnisse_FM_mw_pfunktColumn { get { return this.columnErgebnisse_FM_mw_pfunkt; } }
            public DataColumn Ergebnisse_FM_mw_ufunktColumn { get { return this.columnErgebnisse_FM_mw_ufunkt; } }
            public DataColumn Ergebnisse_GRSL_islColumn { get { return this.columnErgebnisse_GRSL_isl; } }
            public DataColumn Ergebnisse_GRSL_rslColumn { get { return this.columnErgebnisse_GRSL_rsl; } }
            public DataColumn Ergebnisse_GRSL_rsl_751Column { get { return this.columnErgebnisse_GRSL_rsl_751; } }
            public DataColumn Ergebnisse_GRSL_rslxColumn { get { return this.columnErgebnisse_GRSL_rslx; } }
            public DataColumn Ergebnisse_IABL_gw_iablColumn { get { return this.columnErgebnisse_IABL_gw_iabl; } }
            public DataColumn Ergebnisse_IABL_mw_iablColumn { get { return this.columnErgebnisse_IABL_mw_iabl; } }
            public DataColumn Ergebnisse_IABL_mw_uversColumn { get { return this.columnErgebnisse_IABL_mw_uvers; } }
            public DataColumn Ergebnisse_IB_gw_ibColumn { get { return this.columnErgebnisse_IB_gw_ib; } }
            public DataColumn Ergebnisse_IB_mw_ibColumn { get { return this.columnErgebnisse_IB_mw_ib; } }
            public DataColumn Ergebnisse_IB_mw_uversColumn { get { return this.columnErgebnisse_IB_mw_uvers; } }
            public DataColumn Ergebnisse_IEA_gw_ieaColumn { get { return this.columnErgebnisse_IEA_gw_iea; } }
            public DataColumn Ergebnisse_IEA_mw_ieaColumn { get { return this.columnErgebnisse_IEA_mw_iea; } }
            public DataColumn Ergebnisse_IEA_mw_ueaColumn { get { return this.columnErgebnisse_IEA_mw_uea; } }
            public DataColumn Ergebnisse_KM_gw_rleitungColumn { get { return this.columnErgebnisse_KM_gw_rleitung; } }
            public DataColumn Ergebnisse_KM_leit_laengeColumn { get { return this.columnErgebnisse_KM_leit_laenge; } }
            public DataColumn Ergebnisse_KM_mw_ileitungColumn { get { return this.columnErgebnisse_KM_mw_ileitung; } }
            public DataColumn Ergebnisse_KM_mw_rleitungColumn { get { return this.columnErgebnisse_KM_mw_rleitung; } }
            public DataColumn Ergebnisse_KM_mw_uleitungColumn { get { return this.columnErgebnisse_KM_mw_uleitung; } }
            public DataColumn Ergebnisse_RISO_gw_risoColumn { get { return this.columnErgebnisse_RISO_gw_riso; } }
            public DataColumn Ergebnisse_RISO_gw_uisoColumn { get { return this.columnErgebnisse_RISO_gw_uiso; } }
            public DataColumn Ergebnisse_RISO_mw_iisoColumn { get { return this.columnErgebnisse_RISO_mw_iiso; } }
            public DataColumn Ergebnisse_RISO_mw_risoColumn { get { return this.columnErgebnisse_RISO_mw_riso; } }
            public DataColumn Ergebnisse_RISO_mw_uisoColumn { get { return this.columnErgebnisse_RISO_mw_uiso; } }
            public DataColumn Ergebnisse_RSL_gw_rslColumn { get { return this.columnErgebnisse_RSL_gw_rsl; } }
            public DataColumn Ergebnisse_RSL_leit_laengeColumn { get { return this.columnErgebnisse_RSL_leit_laenge; } }
            public DataColumn Ergebnisse_RSL_mw_islColumn { get { return this.columnErgebnisse_RSL_mw_isl; } }
            public DataColumn Ergebnisse_RSL_mw_rslColumn { get { return this.columnErgebnisse_RSL_mw_rsl; } }
            public DataColumn Ergebnisse_RSL_mw_uslColumn { get { return this.columnErgebnisse_RSL_mw_usl; } }

            /// <summary>
            /// DataTable calls this for every new row, so each row of this table is an
            /// ErgebnisseRow.
            /// </summary>
            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new ErgebnisseRow(builder);
            }

            /// <summary>
            /// GetRowType must name the same class that NewRowFromBuilder creates, or the typed
            /// rows and the declared row type disagree.
            /// </summary>
            protected override Type GetRowType()
            {
                return typeof(ErgebnisseRow);
            }
        }

        public partial class ErgebnisseRow
        {
            /// <summary>
            /// The constructor is internal, so code outside the assembly gets rows only through the
            /// table's NewRow.
            /// </summary>
            internal ErgebnisseRow(DataRowBuilder builder) : base(builder)
            {
                // Caches the owning table cast to its typed class so the row can reach the column
                // fields and accessors. The cast holds for rows built through NewRowFromBuilder
                // above.
                this.tableErgebnisse = (ErgebnisseDataTable)this.Table;
            }
        }
    }

    /// <summary>
    /// Feste Prüfabläufe (Pruefablauf_fest.sdf, Schema Pruefablauf_fest.sql): Pruefung und Grenzwerte.
    /// </summary>
    public class Pruefablauf_festDataSet : DataSet
    {
        /// <summary>
        /// Reuses MitezaDataSet.Tabelle, so these columns also have type object.
        /// </summary>
        public readonly DataTable Pruefung = MitezaDataSet.Tabelle("Pruefung", "Pruefung_Index Pruefung_Name Pruefung_Pruefablauf");
        /// <summary>
        /// No DataRelation is created between Grenzwerte and Pruefung, so matching limit rows to a
        /// test by Grenzwerte_Pruefung_Index is left to the code that reads them.
        /// </summary>
        public readonly DataTable Grenzwerte = MitezaDataSet.Tabelle("Grenzwerte", "Grenzwerte_Index Grenzwerte_Pruefung_Index Grenzwerte_Name Grenzwerte_Wert");

        public Pruefablauf_festDataSet()
        {
            // Pruefablauf_varDataSet adds nothing of its own, so its constructor also produces
            // exactly these two tables, in this order.
            this.Tables.Add(this.Pruefung);
            this.Tables.Add(this.Grenzwerte);
        }
    }

    /// <summary>
    /// Benutzerdefinierte Prüfabläufe: dieselben Tabellen, in der Kundendatenbank.
    /// </summary>
    public class Pruefablauf_varDataSet : Pruefablauf_festDataSet
    {
    }
}
