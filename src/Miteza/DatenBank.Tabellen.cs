/*
 * Handles the customer, device, result, test-procedure, schema, backup and user storage behind the
 * forms, over the shared mitezaDataSet tables and their table adapters. Customer records, test
 * results and limit sets move between structs and DataRows by reflection: Uebertragen walks field
 * maps such as kunden_felder and ergebnisse_felder, and GrenzwerteLesen / DBSetPruefAblaufVar use
 * "Block.Feld" names. Device and result lookups find the customer through count_kunden_row, the
 * position among same-named customers, so that position must be set before those calls. Most
 * methods catch every exception and report it only as 0, null or false. Schema upgrades run the
 * .sql template statement by statement, creating missing tables and adding missing columns.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlServerCe;
using System.IO;
using System.Reflection;
using System.Windows.Forms;

namespace Miteza
{
    public partial class DatenBank
    {
        #region "Datenbank: Kunden Tabelle"
        /// <summary>
        /// Position des gewählten Kunden unter den Kunden gleichen Namens (0 = erster).
        /// </summary>
        public int DBCountKundenRow
        {
            get { return count_kunden_row; }
            // No range check here. DBDelGeraetDB and DBGetVeltevex700Ergebnisse pass this value to
            // DBGetKundenRowsIndexByName, so a value past the number of same-named customers makes
            // those calls fail and return false.
            set { count_kunden_row = value; }
        }

        /// <summary>
        /// Anzahl der Kunden mit dem gewählten Namen.
        /// </summary>
        public int DBMaxKundenAnz
        {
            get { return max_kunden_anz; }
            set { max_kunden_anz = value; }
        }

        /// <summary>
        /// One block with an empty path (": ") means the fields sit directly on KundenDat. With the
        /// prefix "Kunden_", a pair such as "Rufnummer=ruf_nummer" maps column Kunden_Rufnummer to
        /// field ruf_nummer. Kunden_Index is not listed and is handled separately. Pairs must be
        /// separated by single spaces, because Uebertragen splits on ' '.
        /// </summary>
        private static readonly string[] kunden_felder = { ": Name=name Strasse=strasse PLZ=plz Wohnort=wohnort Rufnummer=ruf_nummer " +
            "Fax=kunden_fax Email=kunden_email Ansprechpartner=anspr_partner Anspr_Rufnummer=anspr_rufnummer Anspr_Email=anspr_email " +
            "Abteilung=abteilung Bemerkung=bemerkung" };

        /// <summary>
        /// Zählt mit einer COUNT-Abfrage; ohne geöffnete Datenbank 0.
        /// </summary>
        private static int Anzahl(TableAdapterBasis adapter, string sql, params object[] werte)
        {
            try
            {
                // Convert.ToInt32 turns a null scalar into 0.
                return Convert.ToInt32(adapter.Scalar(sql, werte));
            }
            catch (Exception)
            {
                // Any failure, for example no open database, also gives 0, so callers cannot tell
                // "none found" from "could not count".
                return 0;
            }
        }

        public int DBGetKundenCount()
        {
            return Anzahl(kunden_table_adapter, "SELECT COUNT(*) FROM Kunden");
        }

        public int DBGetKundenCountByName(string name)
        {
            // The values in werte bind by position to @p0, @p1 and so on, in the order they are
            // passed.
            return Anzahl(kunden_table_adapter, "SELECT COUNT(*) FROM Kunden WHERE Kunden_Name = @p0", name);
        }

        public int DBGetKundenCountByName_Strasse_PLZ(string name, string strasse, string plz)
        {
            // Name, street and postcode together are the identity that DBSetBenn700Kunden uses to
            // decide between changing a record and adding one.
            return Anzahl(kunden_table_adapter, "SELECT COUNT(*) FROM Kunden WHERE Kunden_Name = @p0 AND Kunden_Strasse = @p1 AND Kunden_PLZ = @p2",
                          name, strasse, plz);
        }

        /// <summary>
        /// Der index-te Kunde mit diesem Namen (nach Kunden_Index geordnet), null wenn es ihn nicht gibt.
        /// Die Zeile gehört einer eigenen Tabelle und bleibt gültig, wenn die Datenbank weiter gelesen wird.
        /// </summary>
        public DataRow DBGetKundenRowsIndexByName(int index, string name)
        {
            try
            {
                // Clone copies only the schema, so the rows land in a private table rather than in
                // mitezaDataSet.Kunden, which other methods refill.
                DataTable kunden = mitezaDataSet.Kunden.Clone();
                kunden_table_adapter.FillBy(kunden, "WHERE Kunden_Name = @p0 ORDER BY Kunden_Index", name);
                // An index outside 0..Count-1, including a negative one, throws and yields null.
                // Callers that then read row["Kunden_Index"] fail inside their own try blocks.
                return kunden.Rows[index];
            }
            catch (Exception)
            {
                return null;
            }
        }

        public DataRow DBGetKundenRowsByName(string name)
        {
            // Takes position 0, which is the same-named customer with the lowest Kunden_Index.
            return DBGetKundenRowsIndexByName(0, name);
        }

        /// <summary>
        /// Liest den ersten Kunden mit dieser Anschrift nach kundenDat und gibt die Zahl der Treffer zurück.
        /// </summary>
        public int DBGetVeltevex700KundenByAnschrift(ref KundenDat kundenDat, string name, string strasse, string plz)
        {
            try
            {
                // Fills the shared mitezaDataSet.Kunden table. The returned count is the number of
                // matches reported by the adapter.
                int count = kunden_table_adapter.FillByKunden_Name_Kunden_Strasse_Kunden_PLZ(mitezaDataSet.Kunden, name, strasse, plz);
                if (count > 0)
                {
                    DataRow row = mitezaDataSet.Kunden.Rows[0];
                    // Uebertragen sets fields by reflection on the object it is given. Working on
                    // one box and unboxing it afterwards keeps those changes. Passing a struct
                    // directly would only change a temporary boxed copy.
                    object box = kundenDat;
                    Uebertragen(box, row, false, "Kunden_", kunden_felder);
                    kundenDat = (KundenDat)box;
                    // Remembering the index lets a later DBSetBenn700Kunden call with this record
                    // as old_kundenDat update the same row.
                    kundenDat.kunden_index = Convert.ToInt64(row["Kunden_Index"]);
                }
                return count;
            }
            catch (Exception)
            {
                return 0;
            }
        }

        /// <summary>
        /// Speichert new_kundenDat. Hat er dieselbe Anschrift wie der bisher gezeigte old_kundenDat, wird dieser
        /// Datensatz geändert, sonst ein neuer angelegt (so bleiben gleichnamige Kunden getrennt).
        /// </summary>
        public bool DBSetBenn700Kunden(KundenDat new_kundenDat, KundenDat old_kundenDat)
        {
            try
            {
                int count = 0;
                // Example: old_kundenDat has index 12 and the same name, street and postcode, so
                // row 12 is reloaded and changed. If only the street differs, count stays 0 and a
                // new row is added while the old one is kept. Index 0 (never loaded) always adds a
                // new row.
                if (old_kundenDat.kunden_index > 0 && new_kundenDat.name == old_kundenDat.name &&
                    new_kundenDat.strasse == old_kundenDat.strasse && new_kundenDat.plz == old_kundenDat.plz)
                {
                    // If row 12 no longer exists, the fill returns 0 and the code falls back to
                    // adding a new row.
                    count = kunden_table_adapter.FillByKunden_Index(mitezaDataSet.Kunden, old_kundenDat.kunden_index);
                }
                DataRow row = (count > 0) ? mitezaDataSet.Kunden.Rows[0] : mitezaDataSet.Kunden.NewRow();
                // Fields are only read from new_kundenDat here, so passing it unboxed is enough.
                // Kunden_Index is not in the list and is not written.
                Uebertragen(new_kundenDat, row, true, "Kunden_", kunden_felder);
                if (count == 0)
                {
                    mitezaDataSet.Kunden.Rows.Add(row);
                }
                // Only this single row is handed to the adapter, not the whole Kunden table.
                kunden_table_adapter.Update(row);
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        #endregion

        #region "Datenbank: Geraete Tabelle"
        /// <summary>
        /// Anzahl der Geräte des gewählten Kunden (IniConfig.DatenbankKundenIndex).
        /// </summary>
        public long DBGetGeraeteCount()
        {
            // The int result of Anzahl is widened to long. The customer comes from
            // IniConfig.DatenbankKundenIndex, not from count_kunden_row.
            return Anzahl(geraete_table_adapter, "SELECT COUNT(*) FROM Geraete WHERE Geraete_Kunden_Index = @p0", IniConfig.DatenbankKundenIndex);
        }

        /// <summary>
        /// Speichert das Gerät beim kunden_row-ten Kunden dieses Namens (ein vorhandenes gleicher ID wird
        /// überschrieben) und füllt die ID-Liste neu, mit dem Gerät gewählt.
        /// </summary>
        public bool DBAddNewGeraetDB(ComboBox ident_nr, string dbank_name, int kunden_row, string kunden_name, GeraeteDat geraeteDat)
        {
            try
            {
                // If this check fails, nothing is written and the method falls through to return
                // false without the message below.
                if (MainForm.CheckStorageCard_DB(true))
                {
                    // A null row, when kunden_row is out of range, makes the Convert below throw,
                    // and the method ends as false.
                    DataRow row = DBGetKundenRowsIndexByName(kunden_row, kunden_name);
                    if (DBSetBenn700Geraete(geraeteDat, geraeteDat.ident_nr, Convert.ToInt64(row["Kunden_Index"])))
                    {
                        // Refills the ID list for the same customer row, selecting the ID that was
                        // just saved.
                        DBSetComboBoxIdentNr(ref ident_nr, dbank_name, null, geraeteDat.ident_nr, DateTime.MinValue, DateTime.MinValue,
                                             row, "", 0, false, false);
                        return true;
                    }
                    // Fehler: konnte nicht auf Karte schreiben
                    MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_21"), Program.Texte.GetString("msg_str_caption_3"),
                        MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                }
            }
            catch (Exception)
            {
            }
            // Reached when the storage check fails, when saving fails (after the message) or on
            // any exception.
            return false;
        }

        /// <summary>
        /// Schreibt die Gerätedaten nach einer Prüfung zurück.
        /// </summary>
        public bool DBAktGeraetDB(string kunden_name, int kunden_row, GeraeteDat geraeteDat)
        {
            try
            {
                // Same lookup and save as DBAddNewGeraetDB, but without the storage-card check and
                // without refilling the ID list.
                DataRow row = DBGetKundenRowsIndexByName(kunden_row, kunden_name);
                return DBSetBenn700Geraete(geraeteDat, geraeteDat.ident_nr, Convert.ToInt64(row["Kunden_Index"]));
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// Löscht das gewählte Gerät des gewählten Kunden mit seinen Ergebnissen und füllt die ID-Liste neu.
        /// </summary>
        public bool DBDelGeraetDB(ComboBox ident_nr, string dbank_name, string kunden_name)
        {
            try
            {
                // Uses the count_kunden_row field rather than a parameter, so DBCountKundenRow
                // must already point at the customer being shown.
                DataRow row = DBGetKundenRowsIndexByName(count_kunden_row, kunden_name);
                // The device to delete is whatever text the ID box currently shows.
                if (DBDelBenn700Geraete(ident_nr.Text, Convert.ToInt64(row["Kunden_Index"]), dbank_name))
                {
                    // Passing null for the ID rebuilds the list without choosing the deleted
                    // entry.
                    DBSetComboBoxIdentNr(ref ident_nr, dbank_name, null, null, DateTime.MinValue, DateTime.MinValue, row, "", 0, false, false);
                    return true;
                }
            }
            catch (Exception)
            {
            }
            return false;
        }
        #endregion

        #region "Datenbank: Ergebnisse Tabelle"
        /// <summary>
        /// Spalten der Tabelle Ergebnisse (ohne "Ergebnisse_") zu den Feldern von Veltevex700Dat, je Block:
        /// "Pfad: Spalte=Feld ...". GRSL_rsl_fest und GRSL_rsl_diff haben kein Feld und bleiben leer.
        /// </summary>
        private static readonly string[] ergebnisse_felder = {
            "Ergebnisse: Datum=pr_datum Ident_Nr=ger_ident_nr Landeskenner=landeskenner Pruefablauf_Index=pr_ablauf_index " +
                "Pruefablauf_Name=pr_ablauf_name Pruefablauf=pr_ablauf Pruefablauf_Gestestet=pr_ablauf_gestestet Pruefablauf_Ok=pr_ablauf_ok " +
                "Pruefung=pruefung Zusatzpruefung=zusatz_pruefung Auftrags_Nr=auftrags_nr Ort_Datum=ort_datum Messgeraet=messgeraet " +
                "SN_Messgeraet=sn_messgeraet Softversion_Messgeraet=soft_version Pruef_Firma=pruef_firma Pruefer_Name=pruefer_name Bemerkung=bemerkung",
            "MwDat.RSLMwDat: RSL_mw_usl=mw_usl RSL_mw_isl=mw_isl RSL_mw_rsl=mw_rsl RSL_gw_rsl=gw_rsl RSL_leit_laenge=mw_rsl_leit_laenge " +
                "RSL_mw_rsl_peak=mw_rsl_peak RSL_mw_reserve1=mw_rsl_reserve1 RSL_mw_reserve2=mw_rsl_reserve2 RSL_mw_reserve3=mw_rsl_reserve3 " +
                "RSL_mw_reserve4=mw_rsl_reserve4",
            "MwDat.RIsoMwDat: RISO_mw_uiso=mw_uiso RISO_mw_iiso=mw_iiso RISO_mw_riso=mw_riso RISO_gw_uiso=gw_uiso_prim_pe " +
                "RISO_gw_riso=gw_riso_prim_pe RISO_mw_riso_peak=mw_riso_peak_prim_pe RISO_mw_riso_peak_prim_sek=mw_riso_peak_prim_sek " +
                "RISO_mw_riso_peak_sek_pe=mw_riso_peak_sek_pe RISO_gw_uiso_prim_sek=gw_uiso_prim_sek RISO_gw_riso_prim_sek=gw_riso_prim_sek " +
                "RISO_gw_uiso_sek_pe=gw_uiso_sek_pe RISO_gw_riso_sek_pe=gw_riso_sek_pe RISO_mw_reserve1=mw_riso_reserve1 " +
                "RISO_mw_reserve2=mw_riso_reserve2 RISO_mw_reserve3=mw_riso_reserve3 RISO_mw_reserve4=mw_riso_reserve4",
            "MwDat.IEAMwDat: IEA_mw_uea=mw_uea IEA_mw_iea=mw_iea IEA_gw_iea=gw_iea IEA_mw_iea_peak=mw_iea_peak IEA_mw_reserve1=mw_iea_reserve1 " +
                "IEA_mw_reserve2=mw_iea_reserve2 IEA_mw_reserve3=mw_iea_reserve3 IEA_mw_reserve4=mw_iea_reserve4",
            "MwDat.IABLMwDat: IABL_mw_iabl=mw_iabl IABL_mw_uvers=mw_uvers IABL_gw_iabl=gw_iabl IABL_mw_iabl_peak=mw_iabl_peak " +
                "IABL_mw_ifehler=mw_pabl IABL_mw_ifehler_peak=mw_pabl_peak IABL_gw_ib=gw_pabl IABL_mw_reserve1=mw_pabl_dc " +
                "IABL_mw_reserve2=mw_pabl_dc_peak IABL_mw_reserve3=gw_pabl_dc IABL_mw_reserve4=mw_iabl_reserve4",
            "MwDat.IBMwDat: IB_mw_ib=mw_ib IB_mw_uvers=mw_uvers IB_gw_ib=gw_ib IB_mw_ib_peak=mw_ib_peak IB_mw_ifehler=mw_ifehler " +
                "IB_mw_ifehler_peak=mw_ifehler_peak IB_mw_reserve1=mw_ib_reserve1 IB_mw_reserve2=mw_ib_reserve2 IB_mw_reserve3=mw_ib_reserve3 " +
                "IB_mw_reserve4=mw_ib_reserve4",
            "MwDat.FunktMwDat: FM_mw_ufunkt=mw_funkt_u_l1 FM_mw_ufunkt_l2=mw_funkt_u_l2 FM_mw_ufunkt_l3=mw_funkt_u_l3 FM_mw_ifunkt=mw_funkt_i_l1 " +
                "FM_mw_ifunkt_l2=mw_funkt_i_l2 FM_mw_ifunkt_l3=mw_funkt_i_l3 FM_mw_ifehler=mw_funkt_ifehler FM_mw_ifehler_peak=mw_funkt_ifehler_peak " +
                "FM_mw_pfunkt=mw_funkt_p FM_gw_ifehler=gw_funkt_ifehler FM_mw_reserve1=mw_funkt_test_ok FM_mw_reserve2=mw_funkt_reserve2 " +
                "FM_mw_reserve3=mw_funkt_reserve3 FM_mw_reserve4=mw_funkt_reserve4",
            "MwDat.KabelMwDat: KM_mw_rleitung=mw_kabel_rleitung KM_mw_rleitung_peak=mw_kabel_rleitung_peak KM_mw_uleitung=mw_kabel_uleitung " +
                "KM_mw_ileitung=mw_kabel_ileitung KM_gw_rleitung=gw_kabel_rleitung KM_leit_laenge=kabel_leit_laenge KM_mw_reserve1=mw_kabel_r_l " +
                "KM_mw_reserve2=mw_kabel_r_n KM_mw_reserve3=mw_kabel_r_pe KM_mw_reserve4=mw_kabel_u_verpolt",
            "MwDat.PelvMwDat: Pelv_mw_upe=mw_pelv_upe Pelv_gw_upe=gw_pelv_upe Pelv_mw_upe_peak=mw_pelv_upe_peak Pelv_mw_reserve1=mw_pelv_reserve1 " +
                "Pelv_mw_reserve2=mw_pelv_reserve2 Pelv_mw_reserve3=mw_pelv_reserve3 Pelv_mw_reserve4=mw_pelv_reserve4",
            "GwDat.RSLGwDat: GRSL_rsl=gw_rsl GRSL_rsl_751=gw_rsl_751 GRSL_rslx=gw_rslx GRSL_isl=gw_isl GRSL_leit_laenge=gw_leit_laenge " +
                "GRSL_leit_quersch=gw_leit_quersch GRSL_reserve1=gw_rsl_reserve1 GRSL_reserve2=gw_rsl_reserve2 GRSL_reserve3=gw_rsl_reserve3 " +
                "GRSL_reserve4=gw_rsl_reserve4",
            "GwDat.RIsoGwDat: GRISO_sk1=gw_sk1 GRISO_sk1_heitz=gw_sk1_heitz GRISO_sk2=gw_sk2 GRISO_sk3=gw_sk3 GRISO_sk1_751=gw_sk1_751 " +
                "GRISO_sk2_751=gw_sk2_751 GRISO_751_cf=gw_751_cf GRISO_uiso=gw_uiso_prim_pe GRISO_uiso_sek_pe=gw_uiso_sek_pe " +
                "GRISO_uiso_prim_sek=gw_uiso_prim_sek GRISO_reserve1=gw_riso_reserve1 GRISO_reserve2=gw_riso_reserve2 " +
                "GRISO_reserve3=gw_riso_reserve3 GRISO_reserve4=gw_riso_reserve4",
            "GwDat.IEAGwDat: GIEA_sk1=gw_sk1 GIEA_sk2=gw_sk2 GIEA_sk1_751=gw_sk1_751 GIEA_sk2_751=gw_sk2_751 GIEA_751_anm_1=gw_751_anm_1 " +
                "GIEA_751_anm_2=gw_751_anm_2 GIEA_751_roent_m_sl=gw_751_roent_m_sl GIEA_751_roent_o_sl=gw_751_roent_o_sl GIEA_bf=gw_pabl_bf " +
                "GIEA_cf=gw_pabl_cf GIEA_pabl_defi=gw_pabl_defi GIEA_reserve1=gw_iea_reserve1 GIEA_reserve2=gw_iea_reserve2 " +
                "GIEA_reserve3=gw_iea_reserve3 GIEA_reserve4=gw_iea_reserve4",
            "GwDat.IABLGwDat: GIABL_sk1=gw_iabl_sk1 GIABL_sk2=gw_iabl_sk2 GIABL_sk1_751=gw_iabl_sk1_751 GIABL_sk2_751=gw_iabl_sk2_751 " +
                "GIABL_anm_1_3=gw_iabl_751_anm_1_3 GIABL_anm_2=gw_iabl_751_anm_2 GIABL_bf_ac=gw_iabl_pabl_bf_ac GIABL_cf_ac=gw_iabl_pabl_cf_ac " +
                "GIABL_bf_dc=gw_iabl_pabl_bf_dc GIABL_cf_dc=gw_iabl_pabl_cf_dc GIABL_reserve1=gw_iabl_reserve1 GIABL_reserve2=gw_iabl_reserve2 " +
                "GIABL_reserve3=gw_iabl_reserve3 GIABL_reserve4=gw_iabl_reserve4",
            "GwDat.IBGwDat: GIB_sk1=gw_ib_sk1 GIB_sk2=gw_ib_sk2 GIB_ib=gw_ib GIB_reserve1=gw_ib_reserve1 GIB_reserve2=gw_ib_reserve2 " +
                "GIB_reserve3=gw_ib_reserve3 GIB_reserve4=gw_ib_reserve4",
            "GwDat.FunktGwDat: GFG_ifehler_sk1=gw_ifehler_sk1 GFG_ifehler_sk2=gw_ifehler_sk2 GFG_ifehler_sk1_751=gw_ifehler_sk1_751 " +
                "GFG_ifehler_sk2_751=gw_ifehler_sk2_751 GFG_reserve1=gw_funkt_reserve1 GFG_reserve2=gw_funkt_reserve2 " +
                "GFG_reserve3=gw_funkt_reserve3 GFG_reserve4=gw_funkt_reserve4",
            "GwDat.KabelGwDat: GK_rleitung=gw_kabel_rleitung GK_leit_laenge=gw_kabel_leit_laenge GK_leit_quersch=gw_kabel_leit_quersch " +
                "GK_anz_leiter=gw_kabel_anz_leiter GK_reserve1=gw_kabel_reserve1 GK_reserve2=gw_kabel_reserve2",
            "GwDat.PelvGwDat: GP_upe=gw_pelv_upe" };

        /// <summary>
        /// Überträgt die Felder einer Liste wie ergebnisse_felder zwischen dat (geschachtelte Strukturen,
        /// geboxt übergeben) und der Zeile: speichern = Felder in die Zeile, sonst Zeile in die Felder
        /// (leere Spalten geben "" bzw. 0).
        /// </summary>
        private static void Uebertragen(object dat, DataRow row, bool speichern, string praefix, string[] liste)
        {
            foreach (string block in liste)
            {
                // teile[0] is the "Pfad:" head and the rest are "Spalte=Feld" pairs. A double
                // space would produce an empty item with no '=' part, and reading paar[1] would
                // throw.
                string[] teile = block.Split(' ');
                string pfad = teile[0].TrimEnd(':');
                // The ": " block in kunden_felder gives an empty path, so no nesting is walked and
                // the target is dat itself.
                string[] namen = (pfad == "") ? new string[0] : pfad.Split('.');
                // kette[0] is dat and kette[i+1] is the value of field namen[i] inside kette[i].
                // For "MwDat.RSLMwDat", kette holds dat, the MwDat value and the RSLMwDat value.
                object[] kette = new object[namen.Length + 1];
                FieldInfo[] felder = new FieldInfo[namen.Length];
                kette[0] = dat;
                for (int i = 0; i < namen.Length; i++)
                {
                    // GetField finds only public fields with exactly this name. A misspelt name
                    // returns null and GetValue then throws.
                    felder[i] = kette[i].GetType().GetField(namen[i]);
                    // For a struct field, GetValue returns a boxed copy, so changes to kette[i+1]
                    // reach the parent only through the write-back loop below.
                    kette[i + 1] = felder[i].GetValue(kette[i]);
                }
                object ziel = kette[namen.Length];
                for (int i = 1; i < teile.Length; i++)
                {
                    string[] paar = teile[i].Split('=');
                    FieldInfo feld = ziel.GetType().GetField(paar[1]);
                    // Example: prefix "Ergebnisse_" with the pair "RSL_mw_usl=mw_usl" reads or
                    // writes column Ergebnisse_RSL_mw_usl from field mw_usl of the RSLMwDat copy.
                    string spalte = praefix + paar[0];
                    if (speichern)
                    {
                        object wert = feld.GetValue(ziel);
                        // A ulong is stored bit for bit as a long, so ulong.MaxValue becomes -1. A
                        // null field value, such as an unset string, becomes DBNull.
                        row[spalte] = (wert is ulong) ? unchecked((long)(ulong)wert) : (wert ?? DBNull.Value);
                    }
                    else if (row[spalte] == DBNull.Value)
                    {
                        // An empty column gives "" for strings and the zero value for value types;
                        // Activator.CreateInstance of an int, for example, yields 0.
                        feld.SetValue(ziel, (feld.FieldType == typeof(string)) ? "" : Activator.CreateInstance(feld.FieldType));
                    }
                    else
                    {
                        // Converts the stored value to the field type, for example an Int64 column
                        // into an int field. A value that does not fit throws, and the callers'
                        // catch turns that into failure.
                        feld.SetValue(ziel, Convert.ChangeType(row[spalte], feld.FieldType));
                    }
                }
                // geboxte Kopien der Strukturen zurück in ihre Eltern schreiben
                for (int i = namen.Length - 1; i >= 0; i--)
                {
                    // Writing back from the innermost level outward is required. Storing MwDat
                    // into dat before RSLMwDat was stored into MwDat would keep the old inner
                    // copy. When saving, the values are unchanged, so the write-back is harmless.
                    felder[i].SetValue(kette[i], kette[i + 1]);
                }
            }
        }

        /// <summary>
        /// Speichert das Prüfergebnis (Ergebnisse, Messwerte, Grenzwerte) zum Gerät ident_nr des Kunden k_index.
        /// </summary>
        public bool DBSetVeltevex700Ergebnisse(Veltevex700Dat veltevex700Dat, string ident_nr, long k_index)
        {
            try
            {
                // The finally block restarts the watchdog on every path, including exceptions and
                // the early false.
                MainForm.StopWatchDog();
                // The result is saved only if this customer has a device with this ID. Otherwise
                // nothing is written and the method returns false.
                if (geraete_table_adapter.FillByGeraete_ID_Kunden_Index(mitezaDataSet.Geraete, ident_nr, k_index) > 0)
                {
                    // Clearing first leaves only the new row in the table, so the Update call
                    // below writes just this result.
                    mitezaDataSet.Ergebnisse.Clear();
                    DataRow row = mitezaDataSet.Ergebnisse.NewRow();
                    // The result is linked to the first matching device row through its
                    // Geraete_Index.
                    row["Ergebnisse_Geraete_Index"] = mitezaDataSet.Geraete.Rows[0]["Geraete_Index"];
                    Uebertragen(veltevex700Dat, row, true, "Ergebnisse_", ergebnisse_felder);
                    mitezaDataSet.Ergebnisse.Rows.Add(row);
                    ergebnisse_table_adapter.Update(row);
                    return true;
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                MainForm.StartWatchDog();
            }
            return false;
        }

        /// <summary>
        /// Liest das Ergebnis vom Prüfdatum pruef_datum (auf die Sekunde, wie die Datumsliste es zeigt) des
        /// Geräts ident_nr beim gewählten Kunden dieses Namens nach veltevex700Dat.
        /// </summary>
        public bool DBGetVeltevex700Ergebnisse(ref Veltevex700Dat veltevex700Dat, string ident_nr, string kunden_name, DateTime pruef_datum)
        {
            try
            {
                MainForm.StopWatchDog();
                // The customer is chosen by count_kunden_row among those with this name, as in
                // DBDelGeraetDB.
                DataRow kunde = DBGetKundenRowsIndexByName(count_kunden_row, kunden_name);
                if (geraete_table_adapter.FillByGeraete_ID_Kunden_Index(mitezaDataSet.Geraete, ident_nr, Convert.ToInt64(kunde["Kunden_Index"])) > 0 &&
                    ergebnisse_table_adapter.FillBy(mitezaDataSet.Ergebnisse,
                        "WHERE Ergebnisse_Geraete_Index = @p0 AND Ergebnisse_Datum >= @p1 AND Ergebnisse_Datum < @p2 ORDER BY Ergebnisse_Datum DESC",
                        mitezaDataSet.Geraete.Rows[0]["Geraete_Index"], pruef_datum, pruef_datum.AddSeconds(1)) > 0)
                {
                    // Boxed for the same reason as in DBGetVeltevex700KundenByAnschrift: the
                    // reflected field changes must survive the unboxing.
                    object box = veltevex700Dat;
                    Uebertragen(box, mitezaDataSet.Ergebnisse.Rows[0], false, "Ergebnisse_", ergebnisse_felder);
                    veltevex700Dat = (Veltevex700Dat)box;
                    return true;
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                MainForm.StartWatchDog();
            }
            return false;
        }
        #endregion

        #region "Datenbank: Prüfabläufe"
        /// <summary>
        /// Der Prüfablauf dieses Namens in der festen (fest) oder der benutzerdefinierten Tabelle, sonst null.
        /// </summary>
        private DataRow PruefAblaufRow(bool fest, string name)
        {
            try
            {
                if (fest)
                {
                    // Refills the shared fixed Pruefung table. Only the first row with this name
                    // is returned.
                    pruefablauf_fest_table_adapter.FillBy(pruefablauf_fest.Pruefung, "WHERE Pruefung_Name = @p0", name);
                    return (pruefablauf_fest.Pruefung.Rows.Count > 0) ? pruefablauf_fest.Pruefung.Rows[0] : null;
                }
                // An exception, for example when no customer database is open, ends in the catch
                // and returns null.
                pruefablauf_var_table_adapter.FillBy(pruefablauf_var.Pruefung, "WHERE Pruefung_Name = @p0", name);
                return (pruefablauf_var.Pruefung.Rows.Count > 0) ? pruefablauf_var.Pruefung.Rows[0] : null;
            }
            catch (Exception)
            {
                return null;
            }
        }

        /// <summary>
        /// Gibt es einen festen Prüfablauf dieses Namens? Feste Abläufe werden nie bearbeitet, daher
        /// schließt index hier keinen aus.
        /// </summary>
        public bool DBCheckPruefAblaufFest(string name, long index)
        {
            return PruefAblaufRow(true, name) != null;
        }

        /// <summary>
        /// Gibt es einen anderen benutzerdefinierten Prüfablauf dieses Namens als den mit index?
        /// </summary>
        public bool DBCheckPruefAblaufVar(string name, long index)
        {
            DataRow row = PruefAblaufRow(false, name);
            // Example: while editing procedure 7 named "X", finding row 7 gives false (no clash)
            // and finding row 9 gives true. Only the first row with this name is compared.
            return row != null && Convert.ToInt64(row["Pruefung_Index"]) != index;
        }

        private DataRow PruefAblaufRow(string name)
        {
            // A fixed procedure wins over a user-defined one with the same name.
            return PruefAblaufRow(true, name) ?? PruefAblaufRow(false, name);
        }

        /// <summary>
        /// Bitmaske des Prüfablaufs (fest vor benutzerdefiniert), 0 wenn es ihn nicht gibt.
        /// </summary>
        public ulong DBGetPruefAblauf(string name)
        {
            DataRow row = PruefAblaufRow(name);
            // A missing procedure and a procedure with an empty mask both return 0.
            return (row != null) ? Convert.ToUInt64(row["Pruefung_Pruefablauf"]) : 0;
        }

        public ulong DBGetPruefAblaufIndex(string name)
        {
            DataRow row = PruefAblaufRow(name);
            return (row != null) ? Convert.ToUInt64(row["Pruefung_Index"]) : 0;
        }

        /// <summary>
        /// Liest Bitmaske und Grenzwerte des festen Prüfablaufs: die Vorgabe-Grenzwerte des Messgeräts und
        /// darüber die zum Ablauf gespeicherten.
        /// </summary>
        public bool DBGetPruefAblaufFest(string name, ref ulong pr_ablauf, ref GwDat gwDat)
        {
            DataRow row = PruefAblaufRow(true, name);
            if (row == null)
            {
                return false;
            }
            // pr_ablauf is set even if reading the limit values fails afterwards.
            pr_ablauf = Convert.ToUInt64(row["Pruefung_Pruefablauf"]);
            // Starting from a copy of the device defaults means fields without a stored limit row
            // keep their default value.
            gwDat = MainForm.myDaten.CopyDefaultGwDat();
            return GrenzwerteLesen(grenzwerte_fest_table_adapter, pruefablauf_fest.Grenzwerte, row["Pruefung_Index"], ref gwDat);
        }

        public bool DBGetPruefAblaufVar(string name, ref ulong pr_ablauf, ref GwDat gwDat)
        {
            DataRow row = PruefAblaufRow(false, name);
            if (row == null)
            {
                return false;
            }
            pr_ablauf = Convert.ToUInt64(row["Pruefung_Pruefablauf"]);
            // Unlike the fixed variant, gwDat is not reset to the defaults, so fields without a
            // stored row keep whatever values the caller passed in.
            return GrenzwerteLesen(grenzwerte_var_table_adapter, pruefablauf_var.Grenzwerte, row["Pruefung_Index"], ref gwDat);
        }

        /// <summary>
        /// Setzt die Felder von gwDat, zu denen der Prüfablauf eine Zeile in Grenzwerte hat.
        /// </summary>
        private static bool GrenzwerteLesen(TableAdapterBasis adapter, DataTable tabelle, object index, ref GwDat gwDat)
        {
            try
            {
                adapter.FillBy(tabelle, "WHERE Grenzwerte_Pruefung_Index = @p0", index);
                object box = gwDat;
                foreach (DataRow row in tabelle.Rows)
                {
                    // Grenzwerte_Name has the form "Block.Feld", as written by
                    // DBSetPruefAblaufVar. "RSLGwDat.gw_rsl", for example, targets field gw_rsl of
                    // the RSLGwDat block.
                    string[] pfad = Convert.ToString(row["Grenzwerte_Name"]).Split('.');
                    FieldInfo block = typeof(GwDat).GetField(pfad[0]);
                    // GetValue returns a boxed copy of the nested block. The value is set on that
                    // copy, and the copy is then written back into box.
                    object wert = block.GetValue(box);
                    FieldInfo feld = block.FieldType.GetField(pfad[1]);
                    feld.SetValue(wert, Convert.ChangeType(row["Grenzwerte_Wert"], feld.FieldType));
                    block.SetValue(box, wert);
                }
                // gwDat is assigned only here, after every row has been applied.
                gwDat = (GwDat)box;
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// Speichert den benutzerdefinierten Prüfablauf: index &gt; 0 ändert diesen, sonst den gleichnamigen
        /// (Überschreiben hat der Aufrufer bestätigt) oder legt ihn neu an. Die Grenzwerte werden neu geschrieben,
        /// je Feld von gwDat (z.B. RSLGwDat.gw_rsl) eine Zeile.
        /// </summary>
        public bool DBSetPruefAblaufVar(string name, long index, ulong pr_ablauf, GwDat gwDat)
        {
            try
            {
                MainForm.StopWatchDog();
                DataTable pruefung = pruefablauf_var.Pruefung;
                // With index > 0, the existing row is looked up by index first. If that finds
                // nothing, or index is 0, the lookup falls back to the name, so saving a new
                // procedure called "A" overwrites an existing "A".
                int count = (index > 0) ? pruefablauf_var_table_adapter.FillBy(pruefung, "WHERE Pruefung_Index = @p0", index) : 0;
                if (count == 0)
                {
                    count = pruefablauf_var_table_adapter.FillBy(pruefung, "WHERE Pruefung_Name = @p0", name);
                }
                DataRow row = (count > 0) ? pruefung.Rows[0] : pruefung.NewRow();
                row["Pruefung_Name"] = name;
                // The mask is stored bit for bit as a long, so the top bit survives as a negative
                // value.
                row["Pruefung_Pruefablauf"] = unchecked((long)pr_ablauf);
                if (count == 0)
                {
                    pruefung.Rows.Add(row);
                }
                pruefablauf_var_table_adapter.Update(row);

                // The index is looked up by name after the update, so a newly added row supplies
                // its key for the limit rows.
                object neu_index = pruefablauf_var_table_adapter.Scalar("SELECT MAX(Pruefung_Index) FROM Pruefung WHERE Pruefung_Name = @p0", name);
                DataTable grenzwerte = pruefablauf_var.Grenzwerte;
                // Scalar is used here only to run the DELETE, which removes all old limit rows of
                // this procedure before the full set is written again.
                grenzwerte_var_table_adapter.Scalar("DELETE FROM Grenzwerte WHERE Grenzwerte_Pruefung_Index = @p0", neu_index);
                // Clearing the local table means the Update call below sends only the newly added
                // rows.
                grenzwerte.Clear();
                foreach (FieldInfo block in typeof(GwDat).GetFields())
                {
                    object werte = block.GetValue(gwDat);
                    foreach (FieldInfo feld in block.FieldType.GetFields())
                    {
                        DataRow gw_row = grenzwerte.NewRow();
                        gw_row["Grenzwerte_Pruefung_Index"] = neu_index;
                        // Each field of each GwDat block becomes one row named "Block.Feld", the
                        // format GrenzwerteLesen splits on '.'.
                        gw_row["Grenzwerte_Name"] = block.Name + "." + feld.Name;
                        // Every limit field must be convertible to double, otherwise the save ends
                        // as false.
                        gw_row["Grenzwerte_Wert"] = Convert.ToDouble(feld.GetValue(werte));
                        grenzwerte.Rows.Add(gw_row);
                    }
                }
                // Select() returns all rows of the table, and all of them are new, so the whole
                // limit set is inserted.
                grenzwerte_var_table_adapter.Update(grenzwerte.Select());
                return true;
            }
            catch (Exception)
            {
                return false;
            }
            finally
            {
                MainForm.StartWatchDog();
            }
        }

        /// <summary>
        /// Löscht den benutzerdefinierten Prüfablauf mit seinen Grenzwerten.
        /// </summary>
        public bool DBDelPruefAblaufVar(string name, long index)
        {
            try
            {
                // Both deletes are run through Scalar. Limit rows are removed by index alone, and
                // the procedure row only if both index and name match.
                grenzwerte_var_table_adapter.Scalar("DELETE FROM Grenzwerte WHERE Grenzwerte_Pruefung_Index = @p0", index);
                pruefablauf_var_table_adapter.Scalar("DELETE FROM Pruefung WHERE Pruefung_Index = @p0 AND Pruefung_Name = @p1", index, name);
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }

        /// <summary>
        /// Füllt die Liste mit den festen, dann den benutzerdefinierten Prüfabläufen, die alle Bits der Maske
        /// haben (0 = alle), und wählt akt_name oder den ersten.
        /// </summary>
        public bool DBSetComboBoxGerPruefAblauf(ref ComboBox pr_ablauf, string akt_name, ulong akt_index, ulong maske)
        {
            try
            {
                pr_ablauf.Items.Clear();
                // If the fixed list cannot be loaded, the outer catch makes the whole call return
                // false.
                pruefablauf_fest_table_adapter.FillBy(pruefablauf_fest.Pruefung, "ORDER BY Pruefung_Name");
                try
                {
                    pruefablauf_var_table_adapter.FillBy(pruefablauf_var.Pruefung, "ORDER BY Pruefung_Name");
                }
                catch (Exception)
                {
                    // keine Kundendatenbank offen: nur die festen Abläufe
                    pruefablauf_var.Pruefung.Clear();
                }
                // BeginUpdate and EndUpdate suspend redrawing while the items are added.
                pr_ablauf.BeginUpdate();
                foreach (DataTable tabelle in new DataTable[] { pruefablauf_fest.Pruefung, pruefablauf_var.Pruefung })
                {
                    foreach (DataRow row in tabelle.Rows)
                    {
                        string name = Convert.ToString(row["Pruefung_Name"]);
                        // Example: maske 5 (bits 0 and 2) accepts a procedure with mask 7, because
                        // 7 & 5 = 5, and rejects mask 4, because 4 & 5 = 4. maske 0 accepts every
                        // procedure. The Contains check shows a name only once, so a user-defined
                        // procedure named like a fixed one is not listed twice.
                        if ((Convert.ToUInt64(row["Pruefung_Pruefablauf"]) & maske) == maske && !pr_ablauf.Items.Contains(name))
                        {
                            pr_ablauf.Items.Add(name);
                        }
                    }
                }
                pr_ablauf.EndUpdate();
                // Otherwise the first entry is selected, and an empty list selects nothing.
                if (akt_name != null && pr_ablauf.Items.Contains(akt_name))
                {
                    pr_ablauf.Text = akt_name;
                }
                else if (pr_ablauf.Items.Count > 0)
                {
                    pr_ablauf.SelectedIndex = 0;
                }
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        #endregion

        #region "Datenbank: Version, Umwandlung, Vorlage, Sicherung"
        private object Version(string full_db_name, string spalte)
        {
            // The column name is concatenated into the SQL. A file without a Version table makes
            // ExeCuteSQLCE return null.
            return ExeCuteSQLCE("SELECT " + spalte + " FROM Version", spalte, null, null, full_db_name);
        }

        /// <summary>
        /// Datenbankversion der Datei; 0 bei alten Dateien ohne Tabelle Version.
        /// </summary>
        public int GetDatenbankVersion(string full_db_name)
        {
            // Convert.ToInt32(null) is 0, so old files without a Version table report version 0.
            return Convert.ToInt32(Version(full_db_name, Konstanten.DB_DATENBANKVERSION));
        }

        public void SetDatenbankVersion(string full_db_name, int version)
        {
            // The new value is passed as the @version parameter, not inlined into the SQL.
            ExeCuteSQLCE("UPDATE Version SET " + Konstanten.DB_DATENBANKVERSION + " = @version", null, "@version", version, full_db_name);
        }

        /// <summary>
        /// Kleinste Gerätesoftware, die die Datei öffnen darf; 0 bei alten Dateien.
        /// </summary>
        public int GetMindestVersionGerSoftware(string full_db_name)
        {
            return Convert.ToInt32(Version(full_db_name, "Mindestversion_Geraet"));
        }

        /// <summary>
        /// Merkt die Version der Gerätesoftware, die die Datei zuletzt geöffnet hat.
        /// </summary>
        public void SetAktuelleGerVersion(int version, string full_db_name)
        {
            ExeCuteSQLCE("UPDATE Version SET Geraeteversion = @version", null, "@version", version, full_db_name);
        }

        /// <summary>
        /// Bringt eine ältere Datenbank auf das Schema der Vorlage (Datenbank.sql).
        /// </summary>
        public void AendereDatenbank(string full_db_name)
        {
            // The schema is the template database's file name with the extension changed to .sql.
            SchemaAusfuehren(full_db_name, Path.ChangeExtension(Konstanten.DB_LeerPathName + Konstanten.DB_FileName + Konstanten.DB_Ext, ".sql"));
        }

        /// <summary>
        /// Legt die Vorlage (Datenbank.sdf, Pruefablauf_fest.sdf) aus dem Schema gleichen Namens (.sql) an, wenn sie fehlt.
        /// </summary>
        private static void VorlageAnlegen(string datei)
        {
            if (!File.Exists(datei))
            {
                try
                {
                    // Creates an empty database file, which the schema then fills with tables and
                    // seed rows.
                    new SqlCeEngine("Data Source=" + datei).CreateDatabase();
                    SchemaAusfuehren(datei, Path.ChangeExtension(datei, ".sql"));
                }
                catch (Exception)
                {
                    // keine halbe Vorlage zurücklassen
                    File.Delete(datei);
                    // The partly built file is deleted before the exception is rethrown to the
                    // caller.
                    throw;
                }
            }
        }

        /// <summary>
        /// Führt das Schema aus: fehlende Tabellen werden mit ihren INSERT-Zeilen angelegt, fehlende Spalten
        /// vorhandener Tabellen ergänzt (jede Spalte steht im Schema auf einer eigenen Zeile).
        /// </summary>
        private static void SchemaAusfuehren(string datei, string sql_datei)
        {
            // neu lists the tables created during this run. Non-CREATE statements, such as seed
            // INSERTs, run only for those tables, so upgrading an existing file does not insert
            // the seed rows again.
            List<string> neu = new List<string>();
            string text = "";
            foreach (string zeile in File.ReadAllLines(sql_datei))
            {
                // Only whole lines starting with "--" count as comments. A "--" after SQL on the
                // same line stays in the text.
                if (!zeile.TrimStart().StartsWith("--"))
                {
                    text += zeile + "\n";
                }
            }
            using (SqlCeConnection cn = new SqlCeConnection("Data Source=" + datei))
            {
                cn.Open();
                // Statements are split on ';', so no statement may contain ';' itself, not even
                // inside a string literal.
                foreach (string teil in text.Split(';'))
                {
                    string sql = teil.Trim();
                    if (sql == "")
                    {
                        continue;
                    }
                    // The third token is the table name for both statement kinds: "CREATE TABLE
                    // Kunden (" gives Kunden and "INSERT INTO Kunden (" also gives Kunden. '(' is
                    // a separator, so "Kunden(" works as well.
                    string tabelle = sql.Split(new char[] { ' ', '\n', '(' }, StringSplitOptions.RemoveEmptyEntries)[2];
                    if (!sql.StartsWith("CREATE TABLE"))
                    {
                        if (neu.Contains(tabelle))
                        {
                            new SqlCeCommand(sql, cn).ExecuteNonQuery();
                        }
                        continue;
                    }
                    List<string> spalten = new List<string>();
                    try
                    {
                        // WHERE 1 = 0 returns no rows and only reads the column names. If the
                        // table is missing, this throws and the catch creates the table instead.
                        using (SqlCeDataReader reader = new SqlCeCommand("SELECT * FROM " + tabelle + " WHERE 1 = 0", cn).ExecuteReader())
                        {
                            for (int i = 0; i < reader.FieldCount; i++)
                            {
                                spalten.Add(reader.GetName(i));
                            }
                        }
                    }
                    catch (Exception)
                    {
                        new SqlCeCommand(sql, cn).ExecuteNonQuery();
                        neu.Add(tabelle);
                        continue;
                    }
                    // The column list runs from the first '(' to the last ')' and is split on ','.
                    // A definition such as "Kunden_Name nvarchar(100)" is matched by its first
                    // word. A definition containing a comma itself would be split apart.
                    int anfang = sql.IndexOf('(') + 1;
                    foreach (string spalte in sql.Substring(anfang, sql.LastIndexOf(')') - anfang).Split(','))
                    {
                        if (!spalten.Contains(spalte.Trim().Split(' ')[0]))
                        {
                            // A missing column is added with its full definition text from the
                            // schema.
                            new SqlCeCommand("ALTER TABLE " + tabelle + " ADD " + spalte.Trim(), cn).ExecuteNonQuery();
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Sichert die geöffnete Datenbank als DB_PathName\name_1.bak; ältere Sicherungen rücken auf
        /// (_1 -> _2 ...), es bleiben Konstanten.DB_BACKUPCOUNT.
        /// </summary>
        public void DB_MakeBackup(string db_name)
        {
            try
            {
                // Example with DB_BACKUPCOUNT 3: _3.bak is deleted, _2 moves to _3, _1 moves to
                // _2, and the current file is copied to _1.
                string basis = Konstanten.DB_PathName + db_name + "_";
                File.Delete(basis + Konstanten.DB_BACKUPCOUNT + ".bak");
                for (int i = Konstanten.DB_BACKUPCOUNT - 1; i > 0; i--)
                {
                    if (File.Exists(basis + i + ".bak"))
                    {
                        File.Move(basis + i + ".bak", basis + (i + 1) + ".bak");
                    }
                }
                // db_backup_name remembers the path of the newest backup.
                db_backup_name = basis + "1.bak";
                File.Copy(Konstanten.DB_PathName + db_name + Konstanten.DB_Ext, db_backup_name);
            }
            catch (Exception)
            {
            }
        }
        #endregion

        #region "Datenbank: Benutzer"
        /// <summary>
        /// Führt sql auf der Datenbankdatei aus (mit höchstens einem Parameter) und gibt den Wert der Spalte
        /// spalte in der ersten Zeile zurück; null, wenn es keine gibt oder der Befehl scheitert.
        /// </summary>
        public object ExeCuteSQLCE(string sql, string spalte, string param_name, object param_wert, string full_db_name)
        {
            try
            {
                // Opens a separate connection to the given file for each call, and the using block
                // closes it again.
                using (SqlCeConnection cn = new SqlCeConnection("Data Source=" + full_db_name))
                {
                    SqlCeCommand cmd = new SqlCeCommand(sql, cn);
                    if (param_name != null)
                    {
                        cmd.Parameters.AddWithValue(param_name, param_wert);
                    }
                    cn.Open();
                    using (SqlCeDataReader reader = cmd.ExecuteReader())
                    {
                        // Only the first row is read. With spalte null, as in the UPDATE calls,
                        // the statement runs and null is returned.
                        return (spalte != null && reader.Read()) ? reader[spalte] : null;
                    }
                }
            }
            catch (Exception)
            {
                return null;
            }
        }

        /// <summary>
        /// Die Benutzer der Anmeldung, angezeigt als "Vorname Nachname".
        /// </summary>
        private static DataTable Benutzer()
        {
            // On any error the table stays empty, so the user list is empty and the lookups return
            // 0 or "".
            DataTable benutzer = new DataTable("Benutzer");
            try
            {
                // Users come from the separate file Konstanten.DB_Benutzer_Path, which is read
                // again on every call.
                using (SqlCeDataAdapter adapter = new SqlCeDataAdapter(new SqlCeCommand("SELECT * FROM Benutzer ORDER BY Benutzer_Nachname",
                                                                       new SqlCeConnection("Data Source=" + Konstanten.DB_Benutzer_Path))))
                {
                    adapter.Fill(benutzer);
                }
            }
            catch (Exception)
            {
            }
            return benutzer;
        }

        private static string BenutzerName(DataRow row)
        {
            // Trim removes the gap when the first name is empty, so the result is just the
            // surname.
            return (Convert.ToString(row["Benutzer_Vorname"]) + " " + Convert.ToString(row["Benutzer_Nachname"])).Trim();
        }

        private static DataRow SucheBenutzer(string name)
        {
            // Linear search over a fresh read of the file. With duplicate display names, the first
            // one in surname order wins.
            foreach (DataRow row in Benutzer().Rows)
            {
                if (BenutzerName(row) == name)
                {
                    return row;
                }
            }
            return null;
        }

        public void DBSelectComboBoxBenutzer(ComboBox benutzer, string akt_name)
        {
            benutzer.Items.Clear();
            foreach (DataRow row in Benutzer().Rows)
            {
                benutzer.Items.Add(BenutzerName(row));
            }
            // Otherwise the first user is selected, and an empty list selects nothing.
            if (benutzer.Items.Contains(akt_name))
            {
                benutzer.Text = akt_name;
            }
            else if (benutzer.Items.Count > 0)
            {
                benutzer.SelectedIndex = 0;
            }
        }

        public long DBSucheBenutzerIndex(string name)
        {
            DataRow row = SucheBenutzer(name);
            // 0 means no user with this display name was found.
            return (row != null) ? Convert.ToInt64(row["Benutzer_ID"]) : 0;
        }

        public string DBSucheBenutzerPasswort(string name)
        {
            DataRow row = SucheBenutzer(name);
            // An unknown name gives "", the same value as a user whose stored password is empty.
            return (row != null) ? Convert.ToString(row["Benutzer_Passwort"]) : "";
        }
        #endregion
    }
}
