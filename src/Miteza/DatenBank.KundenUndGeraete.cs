/*
 * Stores, reads and deletes customer and device records in a local SQL Server CE database, using
 * typed table adapters that fill a shared data set and, for cascading deletes, direct SQL commands
 * on the database file. Deleting a customer first removes the results of each of its devices, then
 * its devices, and only then the customer row. Deleting a device likewise removes its results
 * before its row. Device reads and writes first find the customer by index, then the device by ID
 * within that customer, and copy fields between the device row and a GeraeteDat value. Public
 * methods catch all exceptions and report only a bool, some after showing a message box.
 */
using System;
using System.Data;
using System.Data.SqlServerCe;
using System.Windows.Forms;
using InTheHand.Net.Sockets;
using InTheHand.Net.Bluetooth;

namespace Miteza
{
    public partial class DatenBank : IDisposable
    {
        #region "Datenbank: Kunden Tabelle"
        /// <summary>
        /// Finds the customer by name, street and postal code and uses only the first match. Its
        /// devices and their results are deleted before the customer row itself. If nothing
        /// matches, a message is shown and false is returned. If any step throws, the method
        /// returns false, even when dependent rows were already deleted.
        /// </summary>
        public bool DBDelBenn700Kunden(string dbank_name, KundenDat kundenDat)
        {
            bool ret = false;
            try
            {
                DataRow row;
                int count = kunden_table_adapter.FillByKunden_Name_Kunden_Strasse_Kunden_PLZ(mitezaDataSet.Kunden, kundenDat.name, kundenDat.strasse, kundenDat.plz);
                if (count > 0)
                {
                    row = mitezaDataSet.Kunden.Rows[0];
                    // The database file path is the configured folder, then the given database
                    // name, then the fixed extension. The cascading deletes go directly against
                    // this file.
                    string st = IniConfig.DatebbankPath + dbank_name + Konstanten.DB_Ext;
                    DeletePrüflingeUndErgebnisseDesKunden(Convert.ToInt64(row["Kunden_Index"]), st);
                    // Delete only marks the row in the data set. The following Update sends the
                    // actual DELETE to the database.
                    row.Delete();
                    kunden_table_adapter.Update(row);
                    ret = true;
                }
                else
                    MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_24"), Program.Texte.GetString("msg_str_caption_3"),
                        MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
            }
            catch (Exception)
            {
            }
            return ret;
        }

        /// <summary>
        /// Adds or saves a customer only after the storage card check passes. A customer with the
        /// same name, street and postal code needs the user's confirmation, and the dialog defaults
        /// to No. On success the combo box is refreshed with the new name selected. A declined
        /// prompt, a failed check, a failed save or an exception all return false.
        /// </summary>
        public bool DBAddNewKundeDB(ref ComboBox kunde, KundenDat new_kundenDat, KundenDat old_kundenDat, int old_kunden_row)
        {
            bool ret = false;
            try
            {
                if (MainForm.CheckStorageCard_DB(true))
                {
                    // A count above zero means an identical entry exists. Answering No returns
                    // false before anything is written.
                    int i = DBGetKundenCountByName_Strasse_PLZ(new_kundenDat.name, new_kundenDat.strasse, new_kundenDat.plz);
                    if (i > 0)
                    {
                        // gibt es schon
                        if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_12"), Program.Texte.GetString("msg_str_caption_2"),
                                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) == DialogResult.No)
                            return ret;
                    }
                    if (DBSetBenn700Kunden(new_kundenDat, old_kundenDat))
                    {
                        DBSetComboBoxKunde(ref kunde, new_kundenDat.name);
                        ret = true;
                    }
                    else
                    {
                        // Fehler: konnte nicht auf Karte schreiben
                        MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_21"), Program.Texte.GetString("msg_str_caption_3"),
                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                    }
                }
            }
            catch (Exception)
            {
            }
            return ret;
        }

        /// <summary>
        /// Deletes the customer only after the user confirms, and the dialog defaults to the second
        /// button. On success the combo box is refreshed with no name passed for selection. A
        /// failed delete shows an error message and returns false.
        /// </summary>
        public bool DBDelKundeDB(string dbank_name, ref ComboBox kunde, KundenDat kundenDat)
        {
            bool ret = false;
            try
            {
                if (MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_32"), Program.Texte.GetString("msg_str_caption_3"),
                         MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button2) == DialogResult.Yes)
                {
                    if (DBDelBenn700Kunden(dbank_name, kundenDat))
                    {
                        DBSetComboBoxKunde(ref kunde, null);
                        ret = true;
                    }
                    else
                    {
                        // Fehler: konnte nicht auf Karte schreiben
                        MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_34"), Program.Texte.GetString("msg_str_caption_3"),
                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                    }
                }
            }
            catch (Exception)
            {
            }
            return ret;
        }

        /// <summary>
        ///  Zu Löschende Ergebnisse in der Datenbank ermitteln und löschen                    
        /// </summary>
        /// <param name="Geraete_id"></param>
        /// <param name="K_Index"></param>
        /// <param name="DatenbankName"></param>
        private void DeleteErgebnisseDesGerätes(string Geraete_id, long K_Index, string DatenbankName)
        {
            // Deletes the results of every device row that matches both the customer index and the
            // device ID. If the ID occurs twice under one customer, both devices lose their
            // results. The device rows themselves stay. Exceptions are not caught here and reach
            // the caller's catch.
            SqlCeConnection cn = new SqlCeConnection();
            cn.ConnectionString = "DataSource=" + DatenbankName;

            SqlCeCommand cmd = new SqlCeCommand();
            cmd.Connection = cn;
            // The customer index is written into the SQL text, while the device ID goes in as a
            // parameter. A null ID is sent as an empty string, so the parameter always has a
            // value.
            cmd.CommandText = "Select * FROM [Geraete] WHERE (([Geraete_Kunden_Index] = " + K_Index + ") AND (Geraete_ID = @Geraete_ID));";
            cmd.Parameters.AddWithValue("@Geraete_ID", Geraete_id ?? string.Empty);

            cn.Open();

            SqlCeDataReader dr = cmd.ExecuteReader();
            // The parameter is cleared once the reader exists, because the delete statements run
            // through the same command in the loop and need no parameter.
            cmd.Parameters.Clear();
            while (dr.Read())
            {
                // Each device's Geraete_Index selects all of its rows in Ergebnisse.
                cmd.CommandText = "Delete FROM [Ergebnisse] WHERE (([Ergebnisse_Geraete_Index] = " + dr["Geraete_Index"] + "));";
                cmd.ExecuteNonQuery();
            }
            dr.Close();
            cn.Close();
        }

        /// <summary>
        ///  Zu Löschende Geräteergebnisse in der Datenbank ermitteln und löschen                    
        /// </summary>
        /// <param name="K_Index"></param>
        /// <param name="DatenbankName"></param>
        private void DeletePrüflingeUndErgebnisseDesKunden(long K_Index, string DatenbankName)
        {
            // Runs in two phases on its own connection. First the results of every device of the
            // customer are deleted, then the devices. The order matters because results are found
            // through the device indexes read from Geraete. Deleting the devices first would leave
            // no index to find their results.
            SqlCeConnection cn = new SqlCeConnection();
            cn.ConnectionString = "DataSource=" + DatenbankName;

            SqlCeCommand cmd = new SqlCeCommand();
            cmd.Connection = cn;
            cmd.CommandText = "Select * FROM [Geraete] WHERE (([Geraete_Kunden_Index] = " + K_Index + "));";

            cn.Open();
            // Ergebnisse löschen
            SqlCeDataReader dr = cmd.ExecuteReader();
            while (dr.Read())
            {
                cmd.CommandText = "Delete FROM [Ergebnisse] WHERE (([Ergebnisse_Geraete_Index] = " + dr["Geraete_Index"] + "));";
                cmd.ExecuteNonQuery();
            }
            dr.Close();
            cn.Close();

            // The command is reused with new text after the reader and connection are closed. The
            // connection is then reopened for the single device delete.
            cmd.CommandText = "DELETE FROM [Geraete] WHERE (([Geraete_Kunden_Index] = " + K_Index + "));";

            cn.Open();
            // Geräte löschen
            cmd.ExecuteNonQuery();
            cn.Close();
        }
        #endregion

        #region "Datenbank: Geraete Tabelle"
        /// <summary>
        /// Counts the devices with the given ID under the customer at row count_kunden_row of the
        /// customer list named in IniConfig. Any exception yields 0, the same as no match.
        /// </summary>
        public int DBFindBenn700Geraete_ID(string geraete_id)
        {
            int count = 0;
            DataRow row = null;
            try
            {
                row = DBGetKundenRowsIndexByName(count_kunden_row, IniConfig.DatenbankKundenName);
                count = Convert.ToInt32(geraete_table_adapter.CountByGeraete_ID_Kunden_Index(geraete_id, Convert.ToInt64(row["Kunden_Index"])));
            }
            catch (Exception)
            {
            }
            return count;
        }

        /// <summary>
        /// Deletes one device of the customer with index k_index. Its results are deleted before
        /// the adapter deletes the first matching device row. Returns true only when a device row
        /// was found and deleted. If the device lookup finds nothing, its results are still deleted
        /// and false is returned.
        /// </summary>
        public bool DBDelBenn700Geraete(string geraete_id, long k_index, string dbank_name)
        {
            DataRow row;
            DataRow row1 = null;
            bool ret = false;
            try
            {
                int count = kunden_table_adapter.FillByKunden_Index(mitezaDataSet.Kunden, k_index);
                if (count > 0)
                { 
                    row1 = mitezaDataSet.Kunden.Rows[0];
                    string st = IniConfig.DatebbankPath + dbank_name + Konstanten.DB_Ext;
                    // The customer index is read back from the filled customer row, so it equals
                    // k_index.
                    DeleteErgebnisseDesGerätes(geraete_id, Convert.ToInt64(row1["Kunden_Index"]), st);
                    
                    count = geraete_table_adapter.FillByGeraete_ID_Kunden_Index(mitezaDataSet.Geraete, geraete_id, Convert.ToInt64(row1["Kunden_Index"]));
                    if (count > 0)
                    {
                        row = mitezaDataSet.Geraete.Rows[0];
                        row.Delete();
                        geraete_table_adapter.Update(row);
                        ret = true;
                    }
                }
            }
            catch (Exception)
            {
            }
            return ret;
        }

        /// <summary>
        /// Lesen Gerätedatensatz aus Datenbank, anhand Geräte-ID und Kundenindex
        /// </summary>
        /// <returns></returns>
        public bool DBGetBenn700Geraete(ref GeraeteDat ger_daten, string geraete_id, int k_index)
        {
            // Reads the first device matching the ID under customer k_index into ger_daten. It
            // shows the wait cursor and stops the watchdog, and the finally block undoes both on
            // every return path. Returns true only after all fields are copied. If a required
            // field fails to convert, it returns false and ger_daten may be partly filled.
            DataRow row = null;
            DataRow row1 = null;
            try
            {
                MainForm.WaitCursorOn();
                MainForm.StopWatchDog();
                int count = kunden_table_adapter.FillByKunden_Index(mitezaDataSet.Kunden, k_index);

                if (count > 0)
                {
                    row1 = mitezaDataSet.Kunden.Rows[0];
                    count = geraete_table_adapter.FillByGeraete_ID_Kunden_Index(mitezaDataSet.Geraete, geraete_id, Convert.ToInt64(row1["Kunden_Index"]));

                    if (count > 0)
                    {
                        try
                        {
                            row = mitezaDataSet.Geraete.Rows[0];

                            // Convert.ToUInt32 and the other conversions throw on DBNull. Only the
                            // three fields with their own try blocks fall back to a default.
                            ger_daten.geraete_index = Convert.ToUInt32(row["Geraete_Index"]);
                            ger_daten.ident_nr = Convert.ToString(row["Geraete_ID"]);
                            ger_daten.abteilung = Convert.ToString(row["Geraete_Abteilung"]);
                            ger_daten.bezeichnung = Convert.ToString(row["Geraete_Bezeichnung"]);
                            ger_daten.bemerkung = Convert.ToString(row["Geraete_Bemerkung"]);
                            ger_daten.pr_ablauf_name = Convert.ToString(row["Geraete_Pruefablauf_Name"]);
                            // If the test sequence index can't be converted, for example when it
                            // is DBNull, it falls back to 0.
                            try
                            {
                                ger_daten.pr_ablauf_index = Convert.ToUInt64(row["Geraete_Pruefablauf_Index"]);
                            }
                            catch
                            {
                                ger_daten.pr_ablauf_index = 0;
                            }
                            ger_daten.pr_ablauf = Convert.ToUInt64(row["Geraete_Pruefablauf"]);
                            ger_daten.pr_optionen = Convert.ToUInt32(row["Geraete_Pruefoptionen"]);
                            ger_daten.pr_datum = Convert.ToDateTime(row["Geraete_Pruefdatum"]);
                            ger_daten.next_pruefung = Convert.ToDateTime(row["Geraete_Datum_Naechste_Pruefung"]);
                            ger_daten.pruefintervall = Convert.ToUInt32(row["Geraete_Pruefintervall"]);
                            ger_daten.p_nenn = Convert.ToSingle(row["Geraete_Nennleistung"]);
                            ger_daten.leit_laenge = Convert.ToSingle(row["Geraete_Leitungslaenge"]);
                            ger_daten.anz_leiter = Convert.ToSingle(row["Geraete_Anz_Leiter"]);
                            ger_daten.leit_quersch = Convert.ToSingle(row["Geraete_Leitungsquerschnitt"]);
                            try
                            {
                                ger_daten.u_ausg = Convert.ToSingle(row["Geraete_U_Ausgang"]); 
                            }
                            catch
                            {
                                ger_daten.u_ausg = 0;
                            }
                            ger_daten.serien_nr = Convert.ToString(row["Geraete_SN"]);
                            ger_daten.hersteller = Convert.ToString(row["Geraete_Hersteller"]);
                            try
                            {
                                ger_daten.aenderungsdatum = Convert.ToDateTime(row["Aenderungsdatum"]);
                            }
                            catch
                            {
                                // A change date that can't be converted falls back to the constant
                                // MYNULLDATE instead of failing the whole read.
                                ger_daten.aenderungsdatum = Konstanten.MYNULLDATE;
                            }
                            // Returning here still runs the outer finally, which restarts the
                            // watchdog and clears the wait cursor.
                            return true;
                        }
                        catch (Exception)
                        {
                            return false;
                        }
                    }
                }
            }
            catch (Exception) {}
            finally
            {
                MainForm.StartWatchDog();
                MainForm.WaitCursorOff();
            }
            return false;
        }

        /// <summary>
        /// Updates the first device matching geraete_id under customer k_index, or inserts a new
        /// row when none exists. Nothing is written and false is returned unless the customer
        /// exists and pr_ablauf_index is above zero. The watchdog is stopped during the write and
        /// restarted in finally.
        /// </summary>
        public bool DBSetBenn700Geraete(GeraeteDat daten, string geraete_id, long k_index)
        {
            DataRow row;
            DataRow row1 = null;
            try
            {
                MainForm.StopWatchDog();
                int count = kunden_table_adapter.FillByKunden_Index(mitezaDataSet.Kunden, k_index);
                
                // An index of 0, which DBGetBenn700Geraete uses when it can't read the index,
                // blocks saving.
                if ((count > 0) && (daten.pr_ablauf_index > 0))
                {
                    row1 = mitezaDataSet.Kunden.Rows[0];
                    count = geraete_table_adapter.FillByGeraete_ID_Kunden_Index(mitezaDataSet.Geraete, geraete_id, Convert.ToInt64(row1["Kunden_Index"]));

                    if (count > 0)
                    {
                        row = mitezaDataSet.Geraete.Rows[0];
                    }
                    else
                    {
                        row = mitezaDataSet.Geraete.NewRow();
                    }

                    row["Geraete_Kunden_Index"] = row1["Kunden_Index"];
                    // The lookup uses geraete_id, but the stored ID comes from daten.ident_nr. If
                    // they differ, the found device is saved under the new ID.
                    row["Geraete_ID"] = daten.ident_nr;
                    row["Geraete_Abteilung"] = daten.abteilung;
                    row["Geraete_Bezeichnung"] = daten.bezeichnung;
                    row["Geraete_Bemerkung"] = daten.bemerkung;
                    row["Geraete_Pruefablauf_Name"] = daten.pr_ablauf_name;
                    row["Geraete_Pruefablauf_Index"] = daten.pr_ablauf_index;
                    row["Geraete_Pruefablauf"] = daten.pr_ablauf;
                    row["Geraete_Pruefoptionen"] = daten.pr_optionen;
                    row["Geraete_Pruefdatum"] = daten.pr_datum;
                    row["Geraete_Datum_Naechste_Pruefung"] = daten.next_pruefung;
                    row["Geraete_Pruefintervall"] = daten.pruefintervall;
                    row["Geraete_Nennleistung"] = daten.p_nenn;
                    row["Geraete_Leitungslaenge"] = daten.leit_laenge;
                    row["Geraete_Anz_Leiter"] = daten.anz_leiter;
                    row["Geraete_Leitungsquerschnitt"] = daten.leit_quersch;
                    row["Geraete_U_Ausgang"] = daten.u_ausg;
                    row["Geraete_SN"] = daten.serien_nr;
                    row["Geraete_Hersteller"] = daten.hersteller;
                    // The change date is always set to the current time, not taken from daten.
                    row["Aenderungsdatum"] = DateTime.Now;

                    // A new row must be added to the table before Update, so the adapter sees it
                    // as Added and inserts it. An existing row is Modified and gets updated.
                    if (count == 0)
                    {
                        mitezaDataSet.Geraete.Rows.Add(row);
                    }
                    geraete_table_adapter.Update(row);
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
    }
}
