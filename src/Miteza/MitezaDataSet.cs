/*
 * Gives each column of the Ergebnisse row type a pair of null helpers: one asks the row whether
 * that column currently holds DBNull, the other stores DBNull in it. Every helper reaches its
 * column through the row's tableErgebnisse reference, so checks and writes use the DataColumn
 * object itself rather than a search by column name. The only state the pairs share is the row's
 * own value storage: a Set call changes what the matching Is call reports next, and no other call
 * order is required. Reads leave the row untouched, while writes go through the ordinary DataRow
 * indexer with its events and change tracking.
 */
namespace Miteza
    {
        /// <summary>
        ///Represents a strongly typed in-memory cache of data.
        ///</summary>
        public partial class MitezaDataSet : global::System.Data.DataSet {

            /// <summary>
            ///Represents strongly named DataRow class.
            ///</summary>
            public partial class ErgebnisseRow : global::System.Data.DataRow {
                /// <summary>
                /// Returns true only when the stored value is DBNull; a real value such as 0 in
                /// Ergebnisse_GIABL_bf_dc makes it return false. The attribute lets a debugger
                /// running with Just My Code step over this helper instead of into it.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIABL_bf_dcNull() {
                    // Reading through IsNull changes neither RowState nor any value and raises no
                    // column events, so the check can be made as often as needed before a value is
                    // read.
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIABL_bf_dcColumn);
                }

                /// <summary>
                /// Clears Ergebnisse_GIABL_bf_dc. Traced: the column holds 12, this method runs,
                /// and IsErgebnisse_GIABL_bf_dcNull then returns true until another value is
                /// written.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIABL_bf_dcNull() {
                    // Convert.DBNull is the same object as DBNull.Value, so the stored value
                    // compares equal to either. The indexer write raises the table's
                    // ColumnChanging and ColumnChanged events just as any other assignment would.
                    this[this.tableErgebnisse.Ergebnisse_GIABL_bf_dcColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The DataColumn overload of IsNull goes straight to the column it is given, with
                /// no by-name search as the string overload would need.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIABL_cf_dcNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIABL_cf_dcColumn);
                }

                /// <summary>
                /// Writing through the indexer moves an Unchanged row to Modified, while a row
                /// still in the Added state stays Added.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIABL_cf_dcNull() {
                    // If the Ergebnisse_GIABL_cf_dc column has AllowDBNull set to false, the row
                    // refuses this value and throws instead of storing it.
                    this[this.tableErgebnisse.Ergebnisse_GIABL_cf_dcColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// On a row that has been deleted there is no current value left to inspect, so
                /// DataRow throws here rather than returning true or false.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIABL_bf_acNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIABL_bf_acColumn);
                }

                /// <summary>
                /// After this write, AcceptChanges makes DBNull the original value of
                /// Ergebnisse_GIABL_bf_ac, while RejectChanges brings back the value held before
                /// the write.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIABL_bf_acNull() {
                    this[this.tableErgebnisse.Ergebnisse_GIABL_bf_acColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Each pair covers one column only: a true result for Ergebnisse_GIABL_cf_ac tells
                /// nothing about Ergebnisse_GIABL_bf_ac or any other column of the same row.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIABL_cf_acNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIABL_cf_acColumn);
                }

                /// <summary>
                /// If the row is later saved through a DataAdapter, DBNull placed here is sent to
                /// the database as NULL for Ergebnisse_GIABL_cf_ac.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIABL_cf_acNull() {
                    this[this.tableErgebnisse.Ergebnisse_GIABL_cf_acColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Only DBNull counts as null here; whatever else Ergebnisse_GIABL_anm_1_3 holds,
                /// the method does not look at its type or content.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIABL_anm_1_3Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIABL_anm_1_3Column);
                }

                /// <summary>
                /// Calling this when Ergebnisse_GIABL_anm_1_3 already holds DBNull leaves the
                /// stored value as it was, but the call still passes through the indexer.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIABL_anm_1_3Null() {
                    this[this.tableErgebnisse.Ergebnisse_GIABL_anm_1_3Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The column object comes from tableErgebnisse at each call, so the check always
                /// targets the Ergebnisse_GIABL_anm_2 column of that table and not a column found
                /// by name.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIABL_anm_2Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIABL_anm_2Column);
                }

                /// <summary>
                /// Between BeginEdit and EndEdit the DBNull goes into the row's proposed version
                /// and becomes current only when the edit ends; CancelEdit discards it.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIABL_anm_2Null() {
                    this[this.tableErgebnisse.Ergebnisse_GIABL_anm_2Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Worked case: a freshly added row whose Ergebnisse_GIEA_pabl_defi column has no
                /// default keeps DBNull there, so this returns true until a value is assigned.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIEA_pabl_defiNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_pabl_defiColumn);
                }

                /// <summary>
                /// Unlike deleting the row, this clears one field and keeps the row and all its
                /// other columns in place.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIEA_pabl_defiNull() {
                    this[this.tableErgebnisse.Ergebnisse_GIEA_pabl_defiColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The result reflects the row at the moment of the call; a later assignment to
                /// Ergebnisse_GIEA_751_anm_1 turns the answer false without any notice to earlier
                /// callers.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIEA_751_anm_1Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_751_anm_1Column);
                }

                /// <summary>
                /// Because the write goes through the indexer, handlers attached to ColumnChanging
                /// on the table see DBNull as the proposed value and can react before it is stored.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIEA_751_anm_1Null() {
                    this[this.tableErgebnisse.Ergebnisse_GIEA_751_anm_1Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Gives the same kind of answer for Ergebnisse_GIEA_751_anm_2 as its sibling check
                /// does for Ergebnisse_GIEA_751_anm_1, but reads only its own column.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIEA_751_anm_2Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_751_anm_2Column);
                }

                /// <summary>
                /// A column marked ReadOnly rejects this write with an exception, as it does any
                /// other assignment after the row has been added to its table.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIEA_751_anm_2Null() {
                    this[this.tableErgebnisse.Ergebnisse_GIEA_751_anm_2Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Returns a plain bool, so callers can branch on it directly; no value of
                /// Ergebnisse_GIEA_751_roent_m_sl is read or converted on the way.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIEA_751_roent_m_slNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_751_roent_m_slColumn);
                }

                /// <summary>
                /// Clears only Ergebnisse_GIEA_751_roent_m_sl; Ergebnisse_GIEA_751_roent_o_sl in
                /// the same row keeps its value.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIEA_751_roent_m_slNull() {
                    this[this.tableErgebnisse.Ergebnisse_GIEA_751_roent_m_slColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Traced: a value of 3 in Ergebnisse_GIEA_751_roent_o_sl gives false; after
                /// SetErgebnisse_GIEA_751_roent_o_slNull the same call gives true.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GIEA_751_roent_o_slNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GIEA_751_roent_o_slColumn);
                }

                /// <summary>
                /// The write is immediate unless the row is inside BeginEdit, in which case the
                /// DBNull waits in the proposed version until EndEdit.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GIEA_751_roent_o_slNull() {
                    this[this.tableErgebnisse.Ergebnisse_GIEA_751_roent_o_slColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Checks Ergebnisse_GRISO_sk1_heitz; the same test on a row removed from its table
                /// with Delete throws instead of answering.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GRISO_sk1_heitzNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GRISO_sk1_heitzColumn);
                }

                /// <summary>
                /// After this call the row counts as changed, so GetChanges on the DataSet includes
                /// it when it was Unchanged before.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GRISO_sk1_heitzNull() {
                    this[this.tableErgebnisse.Ergebnisse_GRISO_sk1_heitzColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Answers for Ergebnisse_GRSL_rsl_fest only; its neighbour
                /// Ergebnisse_GRSL_rsl_diff has its own pair below.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GRSL_rsl_festNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GRSL_rsl_festColumn);
                }

                /// <summary>
                /// Any value previously in Ergebnisse_GRSL_rsl_fest stays available as the original
                /// version until AcceptChanges runs.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GRSL_rsl_festNull() {
                    this[this.tableErgebnisse.Ergebnisse_GRSL_rsl_festColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// A stored 0 in Ergebnisse_GRSL_rsl_diff is a value, not a null, so this returns
                /// false for it.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GRSL_rsl_diffNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GRSL_rsl_diffColumn);
                }

                /// <summary>
                /// Clears the column by assigning DBNull; nothing else in the row is touched, and
                /// RowState follows the usual indexer rules.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GRSL_rsl_diffNull() {
                    this[this.tableErgebnisse.Ergebnisse_GRSL_rsl_diffColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Text columns follow the same rule as numeric ones: only DBNull makes this return
                /// true for Ergebnisse_Pruefablauf_Name.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_Pruefablauf_NameNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_Pruefablauf_NameColumn);
                }

                /// <summary>
                /// Writing DBNull here and then calling RejectChanges on an Unchanged-then-Modified
                /// row restores the previous content of Ergebnisse_Pruefablauf_Name.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_Pruefablauf_NameNull() {
                    this[this.tableErgebnisse.Ergebnisse_Pruefablauf_NameColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Reports whether Ergebnisse_Pruefablauf_Ok holds DBNull; for a column that holds
                /// a flag, this is how a missing value is told apart from a stored false.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_Pruefablauf_OkNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_Pruefablauf_OkColumn);
                }

                /// <summary>
                /// After this write, Ergebnisse_Pruefablauf_Ok holds neither true nor false but
                /// DBNull, which the matching check reports as true.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_Pruefablauf_OkNull() {
                    this[this.tableErgebnisse.Ergebnisse_Pruefablauf_OkColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The lookup goes through the column object each time, so it stays valid even if
                /// the column's name in the table is changed.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_Softversion_MessgeraetNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_Softversion_MessgeraetColumn);
                }

                /// <summary>
                /// When the column rejects nulls, the exception surfaces from this call or, inside
                /// an edit, from EndEdit.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_Softversion_MessgeraetNull() {
                    this[this.tableErgebnisse.Ergebnisse_Softversion_MessgeraetColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Traced: Ergebnisse_GK_anz_leiter set to 4 returns false here; after the matching
                /// Set call it returns true.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GK_anz_leiterNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GK_anz_leiterColumn);
                }

                /// <summary>
                /// Replacing a count with DBNull removes the value rather than storing 0; callers
                /// reading the column afterwards need to check for null first.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GK_anz_leiterNull() {
                    this[this.tableErgebnisse.Ergebnisse_GK_anz_leiterColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The check answers for the default version of the row: the proposed value during
                /// an edit, the current value otherwise.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RSL_mw_rsl_peakNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RSL_mw_rsl_peakColumn);
                }

                /// <summary>
                /// Change events on the table fire for Ergebnisse_RSL_mw_rsl_peak during this call,
                /// before the method returns.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RSL_mw_rsl_peakNull() {
                    this[this.tableErgebnisse.Ergebnisse_RSL_mw_rsl_peakColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Independent of the RSL pair above: Ergebnisse_RISO_mw_riso_peak is tested
                /// through its own column object.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_mw_riso_peakNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_mw_riso_peakColumn);
                }

                /// <summary>
                /// A row in the Added state stays Added after this write; only an Unchanged row
                /// moves to Modified.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_mw_riso_peakNull() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_mw_riso_peakColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// A row that was just filled from a database with NULL in
                /// Ergebnisse_IEA_mw_iea_peak returns true here.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IEA_mw_iea_peakNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IEA_mw_iea_peakColumn);
                }

                /// <summary>
                /// The stored DBNull will be written back as NULL if a DataAdapter later updates
                /// this row.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IEA_mw_iea_peakNull() {
                    this[this.tableErgebnisse.Ergebnisse_IEA_mw_iea_peakColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Read-only check on Ergebnisse_IABL_mw_iabl_peak; calling it on a Detached row
                /// with a current version works like on an attached one.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IABL_mw_iabl_peakNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_mw_iabl_peakColumn);
                }

                /// <summary>
                /// Clears Ergebnisse_IABL_mw_iabl_peak and leaves the neighbouring IABL columns as
                /// they were.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IABL_mw_iabl_peakNull() {
                    this[this.tableErgebnisse.Ergebnisse_IABL_mw_iabl_peakColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Ergebnisse_IABL_mw_ifehler and Ergebnisse_IABL_mw_ifehler_peak are separate
                /// columns; a true result here says nothing about the other.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IABL_mw_ifehlerNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_mw_ifehlerColumn);
                }

                /// <summary>
                /// RejectChanges after this call undoes the clear, as long as AcceptChanges has not
                /// run in between.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IABL_mw_ifehlerNull() {
                    this[this.tableErgebnisse.Ergebnisse_IABL_mw_ifehlerColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Returns true only for DBNull in Ergebnisse_IABL_mw_ifehler_peak; a negative
                /// value or 0 gives false.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IABL_mw_ifehler_peakNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_mw_ifehler_peakColumn);
                }

                /// <summary>
                /// During BeginEdit the check for this column sees the pending DBNull at once, even
                /// before EndEdit commits it.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IABL_mw_ifehler_peakNull() {
                    this[this.tableErgebnisse.Ergebnisse_IABL_mw_ifehler_peakColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Uses the column object from tableErgebnisse, the same one the matching Set
                /// method writes to, so the pair stays consistent.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IABL_gw_ibNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_gw_ibColumn);
                }

                /// <summary>
                /// Handlers on ColumnChanged see Ergebnisse_IABL_gw_ib after it has become DBNull.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IABL_gw_ibNull() {
                    this[this.tableErgebnisse.Ergebnisse_IABL_gw_ibColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The IB group follows the same pattern as IABL; Ergebnisse_IB_mw_ib_peak is
                /// checked on its own column.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IB_mw_ib_peakNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IB_mw_ib_peakColumn);
                }

                /// <summary>
                /// A second call in a row leaves the column DBNull; the first call already made the
                /// row count as changed.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IB_mw_ib_peakNull() {
                    this[this.tableErgebnisse.Ergebnisse_IB_mw_ib_peakColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Traced: Ergebnisse_IB_mw_ifehler holds 7, this returns false; after
                /// SetErgebnisse_IB_mw_ifehlerNull it returns true.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IB_mw_ifehlerNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IB_mw_ifehlerColumn);
                }

                /// <summary>
                /// On a deleted row this write throws, since a deleted row accepts no new values.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IB_mw_ifehlerNull() {
                    this[this.tableErgebnisse.Ergebnisse_IB_mw_ifehlerColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Tests only Ergebnisse_IB_mw_ifehler_peak, not Ergebnisse_IB_mw_ifehler above.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IB_mw_ifehler_peakNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IB_mw_ifehler_peakColumn);
                }

                /// <summary>
                /// AcceptChanges after this call fixes DBNull as the original value of the column,
                /// so RejectChanges no longer restores the old one.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IB_mw_ifehler_peakNull() {
                    this[this.tableErgebnisse.Ergebnisse_IB_mw_ifehler_peakColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The FM group's checks work like the others: true only when DBNull is stored in
                /// Ergebnisse_FM_mw_ifehler_peak.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_FM_mw_ifehler_peakNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_FM_mw_ifehler_peakColumn);
                }

                /// <summary>
                /// If the column disallows nulls, the exception comes from this call when the row
                /// is not in an edit.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_FM_mw_ifehler_peakNull() {
                    this[this.tableErgebnisse.Ergebnisse_FM_mw_ifehler_peakColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Read-only; no event fires and RowState stays what it was for
                /// Ergebnisse_KM_mw_rleitung_peak.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_KM_mw_rleitung_peakNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_KM_mw_rleitung_peakColumn);
                }

                /// <summary>
                /// Clears Ergebnisse_KM_mw_rleitung_peak through the indexer, so a row that was
                /// Unchanged afterwards shows up in GetChanges.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_KM_mw_rleitung_peakNull() {
                    this[this.tableErgebnisse.Ergebnisse_KM_mw_rleitung_peakColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// A fresh row with no value for Ergebnisse_Pelv_mw_upe_peak and no column default
                /// returns true here.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_Pelv_mw_upe_peakNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_Pelv_mw_upe_peakColumn);
                }

                /// <summary>
                /// Stores DBNull, the value Convert.DBNull names, in Ergebnisse_Pelv_mw_upe_peak.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_Pelv_mw_upe_peakNull() {
                    this[this.tableErgebnisse.Ergebnisse_Pelv_mw_upe_peakColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Checks Ergebnisse_GRSL_leit_quersch; GRSL columns earlier in the row each have
                /// their own check.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GRSL_leit_querschNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GRSL_leit_querschColumn);
                }

                /// <summary>
                /// Worked case: Ergebnisse_GRSL_leit_quersch holds 2.5; after this call the check
                /// above gives true and the earlier value stays as the original version.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GRSL_leit_querschNull() {
                    this[this.tableErgebnisse.Ergebnisse_GRSL_leit_querschColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The sek_pe and prim_sek columns of the RISO group each have their own pair; this
                /// one answers for Ergebnisse_RISO_mw_riso_peak_sek_pe only.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_mw_riso_peak_sek_peNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_mw_riso_peak_sek_peColumn);
                }

                /// <summary>
                /// Clears only Ergebnisse_RISO_mw_riso_peak_sek_pe; Ergebnisse_RISO_mw_riso_peak
                /// keeps its value.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_mw_riso_peak_sek_peNull() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_mw_riso_peak_sek_peColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// True only for DBNull in Ergebnisse_RISO_mw_riso_peak_prim_sek, checked in the
                /// row's default version.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_mw_riso_peak_prim_sekNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_mw_riso_peak_prim_sekColumn);
                }

                /// <summary>
                /// Inside an edit the clear stays pending until EndEdit; CancelEdit brings back the
                /// earlier value.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_mw_riso_peak_prim_sekNull() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_mw_riso_peak_prim_sekColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Checks Ergebnisse_RISO_gw_uiso_sek_pe, which is separate from the measured RISO
                /// columns above.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_gw_uiso_sek_peNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_gw_uiso_sek_peColumn);
                }

                /// <summary>
                /// Handlers on the table's ColumnChanging event may see and act on the DBNull
                /// before it is stored here.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_gw_uiso_sek_peNull() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_gw_uiso_sek_peColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Traced: Ergebnisse_RISO_gw_riso_sek_pe holds 500, this returns false; once
                /// cleared it returns true.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_gw_riso_sek_peNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_gw_riso_sek_peColumn);
                }

                /// <summary>
                /// Clears the column; a later DataAdapter update writes it as NULL.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_gw_riso_sek_peNull() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_gw_riso_sek_peColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Reads only Ergebnisse_RISO_gw_uiso_prim_sek; the sek_pe variant has its own
                /// check.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_gw_uiso_prim_sekNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_gw_uiso_prim_sekColumn);
                }

                /// <summary>
                /// A ReadOnly column refuses this write, as it refuses any assignment.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_gw_uiso_prim_sekNull() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_gw_uiso_prim_sekColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// A stored 0 in Ergebnisse_RISO_gw_riso_prim_sek is a value, so this returns false
                /// for it.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_gw_riso_prim_sekNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_gw_riso_prim_sekColumn);
                }

                /// <summary>
                /// Clears Ergebnisse_RISO_gw_riso_prim_sek; RejectChanges before AcceptChanges
                /// restores it.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_gw_riso_prim_sekNull() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_gw_riso_prim_sekColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The GRISO columns are separate from the RISO ones: this looks only at
                /// Ergebnisse_GRISO_uiso_sek_pe.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GRISO_uiso_sek_peNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GRISO_uiso_sek_peColumn);
                }

                /// <summary>
                /// Stores DBNull in Ergebnisse_GRISO_uiso_sek_pe and marks an Unchanged row as
                /// Modified.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GRISO_uiso_sek_peNull() {
                    this[this.tableErgebnisse.Ergebnisse_GRISO_uiso_sek_peColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// True only for DBNull in Ergebnisse_GRISO_uiso_prim_sek, at the moment of the
                /// call.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_GRISO_uiso_prim_sekNull() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_GRISO_uiso_prim_sekColumn);
                }

                /// <summary>
                /// Clears only Ergebnisse_GRISO_uiso_prim_sek, not its sek_pe sibling.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_GRISO_uiso_prim_sekNull() {
                    this[this.tableErgebnisse.Ergebnisse_GRISO_uiso_prim_sekColumn] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The l2 and l3 columns of the FM group are checked separately; this one reads
                /// Ergebnisse_FM_mw_ufunkt_l2.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_FM_mw_ufunkt_l2Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_FM_mw_ufunkt_l2Column);
                }

                /// <summary>
                /// Clearing l2 leaves Ergebnisse_FM_mw_ufunkt_l3 as it was.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_FM_mw_ufunkt_l2Null() {
                    this[this.tableErgebnisse.Ergebnisse_FM_mw_ufunkt_l2Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Traced: Ergebnisse_FM_mw_ufunkt_l3 holds 230, this returns false; after the
                /// matching Set call it returns true.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_FM_mw_ufunkt_l3Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_FM_mw_ufunkt_l3Column);
                }

                /// <summary>
                /// Clears l3 through the indexer; a row in the Added state stays Added.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_FM_mw_ufunkt_l3Null() {
                    this[this.tableErgebnisse.Ergebnisse_FM_mw_ufunkt_l3Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Reads only Ergebnisse_FM_mw_ifunkt_l2, the current-type column, not the ufunkt
                /// columns above.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_FM_mw_ifunkt_l2Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_FM_mw_ifunkt_l2Column);
                }

                /// <summary>
                /// If AllowDBNull is false for this column the row throws instead of storing
                /// DBNull.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_FM_mw_ifunkt_l2Null() {
                    this[this.tableErgebnisse.Ergebnisse_FM_mw_ifunkt_l2Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Answers for Ergebnisse_FM_mw_ifunkt_l3; on a deleted row it throws instead.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_FM_mw_ifunkt_l3Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_FM_mw_ifunkt_l3Column);
                }

                /// <summary>
                /// Clears Ergebnisse_FM_mw_ifunkt_l3; table change events fire during the call.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_FM_mw_ifunkt_l3Null() {
                    this[this.tableErgebnisse.Ergebnisse_FM_mw_ifunkt_l3Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The four reserve columns of each group are checked one by one; this reads
                /// Ergebnisse_RSL_mw_reserve1.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RSL_mw_reserve1Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RSL_mw_reserve1Column);
                }

                /// <summary>
                /// Clears Ergebnisse_RSL_mw_reserve1 only; reserve2 to reserve4 keep their values.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RSL_mw_reserve1Null() {
                    this[this.tableErgebnisse.Ergebnisse_RSL_mw_reserve1Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// True only for DBNull in Ergebnisse_RSL_mw_reserve2.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RSL_mw_reserve2Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RSL_mw_reserve2Column);
                }

                /// <summary>
                /// After AcceptChanges, DBNull becomes the original value of
                /// Ergebnisse_RSL_mw_reserve2.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RSL_mw_reserve2Null() {
                    this[this.tableErgebnisse.Ergebnisse_RSL_mw_reserve2Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// A fresh row with no default for Ergebnisse_RSL_mw_reserve3 returns true until a
                /// value is set.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RSL_mw_reserve3Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RSL_mw_reserve3Column);
                }

                /// <summary>
                /// Clears Ergebnisse_RSL_mw_reserve3; inside an edit the change waits for EndEdit.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RSL_mw_reserve3Null() {
                    this[this.tableErgebnisse.Ergebnisse_RSL_mw_reserve3Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Reads Ergebnisse_RSL_mw_reserve4, the last RSL reserve column.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RSL_mw_reserve4Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RSL_mw_reserve4Column);
                }

                /// <summary>
                /// Clears Ergebnisse_RSL_mw_reserve4 and, for an Unchanged row, sets RowState to
                /// Modified.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RSL_mw_reserve4Null() {
                    this[this.tableErgebnisse.Ergebnisse_RSL_mw_reserve4Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// The RISO reserve columns mirror the RSL ones; this checks
                /// Ergebnisse_RISO_mw_reserve1.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_mw_reserve1Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_mw_reserve1Column);
                }

                /// <summary>
                /// Clears Ergebnisse_RISO_mw_reserve1; RejectChanges before AcceptChanges undoes
                /// it.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_mw_reserve1Null() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_mw_reserve1Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Traced: Ergebnisse_RISO_mw_reserve2 holds 1, result false; after clearing, true.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_mw_reserve2Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_mw_reserve2Column);
                }

                /// <summary>
                /// Stores DBNull in Ergebnisse_RISO_mw_reserve2; a DataAdapter update later sends
                /// it as NULL.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_mw_reserve2Null() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_mw_reserve2Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Reads Ergebnisse_RISO_mw_reserve3 without changing the row.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_mw_reserve3Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_mw_reserve3Column);
                }

                /// <summary>
                /// Clears Ergebnisse_RISO_mw_reserve3; a column with AllowDBNull false throws
                /// instead.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_mw_reserve3Null() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_mw_reserve3Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// True only for DBNull in Ergebnisse_RISO_mw_reserve4.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_RISO_mw_reserve4Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_RISO_mw_reserve4Column);
                }

                /// <summary>
                /// Clears Ergebnisse_RISO_mw_reserve4; ColumnChanging and ColumnChanged fire during
                /// the call.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_RISO_mw_reserve4Null() {
                    this[this.tableErgebnisse.Ergebnisse_RISO_mw_reserve4Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// IEA reserve columns start here; this checks Ergebnisse_IEA_mw_reserve1.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IEA_mw_reserve1Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IEA_mw_reserve1Column);
                }

                /// <summary>
                /// Clears Ergebnisse_IEA_mw_reserve1 only, leaving the measured IEA columns
                /// untouched.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IEA_mw_reserve1Null() {
                    this[this.tableErgebnisse.Ergebnisse_IEA_mw_reserve1Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// A stored 0 in Ergebnisse_IEA_mw_reserve2 gives false here; only DBNull gives
                /// true.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IEA_mw_reserve2Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IEA_mw_reserve2Column);
                }

                /// <summary>
                /// Clears Ergebnisse_IEA_mw_reserve2; on a deleted row the write throws.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IEA_mw_reserve2Null() {
                    this[this.tableErgebnisse.Ergebnisse_IEA_mw_reserve2Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Reads Ergebnisse_IEA_mw_reserve3 in the row's default version.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IEA_mw_reserve3Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IEA_mw_reserve3Column);
                }

                /// <summary>
                /// Clears Ergebnisse_IEA_mw_reserve3; CancelEdit inside an edit drops the pending
                /// DBNull.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IEA_mw_reserve3Null() {
                    this[this.tableErgebnisse.Ergebnisse_IEA_mw_reserve3Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// True only for DBNull in Ergebnisse_IEA_mw_reserve4, the last IEA reserve column.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IEA_mw_reserve4Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IEA_mw_reserve4Column);
                }

                /// <summary>
                /// Clears Ergebnisse_IEA_mw_reserve4; the previous value remains the original
                /// version until AcceptChanges.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IEA_mw_reserve4Null() {
                    this[this.tableErgebnisse.Ergebnisse_IEA_mw_reserve4Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// IABL reserve columns; this reads Ergebnisse_IABL_mw_reserve1.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IABL_mw_reserve1Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_mw_reserve1Column);
                }

                /// <summary>
                /// Clears Ergebnisse_IABL_mw_reserve1 and makes an Unchanged row Modified.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IABL_mw_reserve1Null() {
                    this[this.tableErgebnisse.Ergebnisse_IABL_mw_reserve1Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Traced: Ergebnisse_IABL_mw_reserve2 holds 9, result false; after the matching
                /// Set call, true.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IABL_mw_reserve2Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_mw_reserve2Column);
                }

                /// <summary>
                /// Clears Ergebnisse_IABL_mw_reserve2 through the indexer.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IABL_mw_reserve2Null() {
                    this[this.tableErgebnisse.Ergebnisse_IABL_mw_reserve2Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Reads Ergebnisse_IABL_mw_reserve3 and leaves RowState as it is.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IABL_mw_reserve3Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_mw_reserve3Column);
                }

                /// <summary>
                /// Clears Ergebnisse_IABL_mw_reserve3; a ReadOnly column refuses the write.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IABL_mw_reserve3Null() {
                    this[this.tableErgebnisse.Ergebnisse_IABL_mw_reserve3Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// True only for DBNull in Ergebnisse_IABL_mw_reserve4.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IABL_mw_reserve4Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IABL_mw_reserve4Column);
                }

                /// <summary>
                /// Clears Ergebnisse_IABL_mw_reserve4; a later DataAdapter update writes NULL.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IABL_mw_reserve4Null() {
                    this[this.tableErgebnisse.Ergebnisse_IABL_mw_reserve4Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// IB reserve columns; this reads Ergebnisse_IB_mw_reserve1.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IB_mw_reserve1Null() {
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IB_mw_reserve1Column);
                }

                /// <summary>
                /// Clears Ergebnisse_IB_mw_reserve1 only; other IB columns keep their values.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public void SetErgebnisse_IB_mw_reserve1Null() {
                    this[this.tableErgebnisse.Ergebnisse_IB_mw_reserve1Column] = global::System.Convert.DBNull;
                }

                /// <summary>
                /// Checks Ergebnisse_IB_mw_reserve2; a stored 0 gives false, DBNull gives true.
                /// </summary>
                [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
                public bool IsErgebnisse_IB_mw_reserve2Null() {
                    // Like the other checks, this reads through the DataColumn object, so it is a
                    // read only and fires no events.
                    return this.IsNull(this.tableErgebnisse.Ergebnisse_IB_mw_reserve2Column);
                }
            }
        }
    }
