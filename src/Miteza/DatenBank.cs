/*
 * Connects the program to SQL Server Compact database files and fills WinForms combo boxes from
 * them. There are two kinds of database: one the user picks for customers, devices, results and
 * variable test sequences, and a fixed test-sequence database. Opening or creating a user database
 * points the typed table adapters at the file, converts older files and can record the choice in
 * IniConfig. The combo-box methods instead open their own SqlCeConnection on each call, to
 * IniConfig.DatebbankPath plus a database name, and some push the selected customer into
 * MainForm.myDaten through the shared MainForm.myMitezaDB instance. The methods that open a
 * database or fill a combo box stop the main form's watchdog and restart it in a finally block,
 * and caught exceptions end in a false, 0 or -1 result with no message.
 */
using System;
using System.IO;
using System.Text;
using System.Windows.Forms;
using Miteza;
using System.Data.SqlServerCe;
using System.Data;
using Miteza.MitezaDataSetTableAdapters;
using Miteza.Pruefablauf_varDataSetTableAdapters;
using Miteza.Pruefablauf_festDataSetTableAdapters;
using System.Threading;

namespace Miteza
{
    public partial class DatenBank : System.IDisposable
    {
        /// <summary>
        /// Set by the first Dispose call so that later calls, including one from the finalizer, do
        /// nothing.
        /// </summary>
        private bool disposed = false;
        private string db_backup_name = "";

        private static int max_kunden_anz = 0;
        /// <summary>
        /// Static, so one value is shared by every DatenBank instance. DBSelectComboBox restores it
        /// from IniConfig.DatenbankCountKundenRow and passes it to DBGetKundenRowsIndexByName, and
        /// DBSetComboBoxIdentNr writes it back to IniConfig when asked to save.
        /// </summary>
        private static int count_kunden_row = 0;

        /// <summary>
        /// Each instance creates its own datasets; Dispose releases only mitezaDataSet of these
        /// three.
        /// </summary>
        private MitezaDataSet mitezaDataSet = new MitezaDataSet();
        private Pruefablauf_festDataSet pruefablauf_fest = new Pruefablauf_festDataSet();
        private Pruefablauf_varDataSet pruefablauf_var = new Pruefablauf_varDataSet();

        /// <summary>
        /// These three adapters get their connection string in DBVeltevex700Open, which points them
        /// at the database file the user chose.
        /// </summary>
        private Miteza.MitezaDataSetTableAdapters.KundenTableAdapter kunden_table_adapter = new Miteza.MitezaDataSetTableAdapters.KundenTableAdapter();
        private Miteza.MitezaDataSetTableAdapters.GeraeteTableAdapter geraete_table_adapter = new Miteza.MitezaDataSetTableAdapters.GeraeteTableAdapter();
        private Miteza.MitezaDataSetTableAdapters.ErgebnisseTableAdapter ergebnisse_table_adapter = new Miteza.MitezaDataSetTableAdapters.ErgebnisseTableAdapter();

        /// <summary>
        /// Both fixed adapters are pointed at the single file Konstanten.DB_PruefablaufFest by
        /// DBPruefablaufOpen, which the constructor calls once.
        /// </summary>
        private Miteza.Pruefablauf_festDataSetTableAdapters.PruefungTableAdapter pruefablauf_fest_table_adapter = new Miteza.Pruefablauf_festDataSetTableAdapters.PruefungTableAdapter();
        private Miteza.Pruefablauf_festDataSetTableAdapters.GrenzwerteTableAdapter grenzwerte_fest_table_adapter = new Miteza.Pruefablauf_festDataSetTableAdapters.GrenzwerteTableAdapter();

        /// <summary>
        /// Unlike the fixed pair, these variable-sequence adapters are pointed at the user's chosen
        /// database file in DBVeltevex700Open, not at a file of their own.
        /// </summary>
        private Miteza.Pruefablauf_varDataSetTableAdapters.PruefungTableAdapter pruefablauf_var_table_adapter = new Miteza.Pruefablauf_varDataSetTableAdapters.PruefungTableAdapter();
        private Miteza.Pruefablauf_varDataSetTableAdapters.GrenzwerteTableAdapter grenzwerte_var_table_adapter = new Miteza.Pruefablauf_varDataSetTableAdapters.GrenzwerteTableAdapter();
       
        public DatenBank()
        {
            // The splash screen's progress bar is advanced before the fixed database is set up.
            // The bool result of DBPruefablaufOpen is discarded, so construction goes on even when
            // that step fails.
            Program.frmSplash.IncProgressBar();
            DBPruefablaufOpen();
        }

        /// <summary>
        /// Dispose suppresses finalization, so this finalizer runs only for an instance whose
        /// Dispose was never called.
        /// </summary>
        ~DatenBank()
        {
            Dispose();
        }

        public void Dispose()
        {
            if (!this.disposed)
            {
                // The flag is set before anything is released, so re-entry during release cannot
                // release the same objects twice.
                this.disposed = true;
                /* release managed resources */
                this.mitezaDataSet.Dispose();
                // Only the customer, device and result adapters are released here; the four
                // test-sequence adapters and the other two datasets are left alone.
                this.kunden_table_adapter.Dispose();
                this.geraete_table_adapter.Dispose();
                this.ergebnisse_table_adapter.Dispose();

                System.GC.SuppressFinalize(this);
            }
        }

        #region  Database Functions

        /// <summary>
        /// Opens a user database by name, without path or extension, and returns true only when
        /// every step succeeds. A null name or a file that fails the GetMindestVersionGerSoftware
        /// check gets a message box and false, and any exception gives false with no message. With
        /// set_ini_config true, the path and name are stored in IniConfig so that the combo-box
        /// methods use this file.
        /// </summary>
        public bool DBVeltevex700Open(string db_name, bool set_ini_config)
        {
            try
            {
                // Matched by StartWatchDog in the finally block, so the watchdog restarts on every
                // return path and after a caught exception.
                MainForm.StopWatchDog();

                if (db_name != null)
                {
                    // The caller's short name becomes a full file path; for a db_name of "Lager"
                    // this is DB_PathName + "Lager" + DB_Ext.
                    string full_db_name = Konstanten.DB_PathName + db_name + Konstanten.DB_Ext;

                    // The value returned by GetMindestVersionGerSoftware for the file must be 100
                    // or less; anything larger skips all of the opening steps below and shows
                    // msg_str_51 instead.
                    if (GetMindestVersionGerSoftware(full_db_name) <= 100) 
                    {
                        // When false, IniConfig keeps naming the previously configured database.
                        // The empty-database reset further down still clears the IniConfig
                        // customer fields.
                        if (set_ini_config) 
                        {
                            // Ini Datei speichern
                            IniConfig.DatebbankPath = Konstanten.DB_PathName;
                            IniConfig.DatenbankName = db_name;
                        }
                        
                        // alte Datenbankversionen umwandeln
                        if (GetDatenbankVersion(full_db_name) < 7)
                        {
                            // AendereDatenbank runs before the stored version is raised. If it
                            // throws, the version stays below 7 and the conversion is tried again
                            // on the next open.
                            AendereDatenbank(full_db_name);
                            SetDatenbankVersion(full_db_name, 7);
                        }

                        // Verbindungsaufbau
                        kunden_table_adapter.Connection.ConnectionString = "Data Source=" + full_db_name;
                        // Every adapter for the user database gets the same unquoted "Data
                        // Source=" string, so they all work on one file.
                        geraete_table_adapter.Connection.ConnectionString = "Data Source=" + full_db_name;
                        ergebnisse_table_adapter.Connection.ConnectionString = "Data Source=" + full_db_name;

                        // The variable test sequences and their limits come from the user
                        // database, not from the fixed sequence file.
                        pruefablauf_var_table_adapter.Connection.ConnectionString = "Data Source=" + full_db_name;
                        grenzwerte_var_table_adapter.Connection.ConnectionString = "Data Source=" + full_db_name;

                        // Neue Datenbank?
                        SetAktuelleGerVersion(130, full_db_name);
                        // This check comes after the connection strings point at the new file. A
                        // database with no customers clears the remembered customer, department,
                        // designation, manufacturer and test-sequence selection, so no selection
                        // from another database is carried over.
                        if (DBGetKundenCount() == 0)
                        {
                            IniConfig.DatenbankKundenIndex = 0;
                            IniConfig.DatenbankCountKundenRow = 0;
                            IniConfig.DatenbankKundenName = "";
                            IniConfig.DatenbankAbteilung = "";
                            IniConfig.DatenbankBezeichnung = "";
                            IniConfig.DatenbankHersteller = "";
                            IniConfig.DatenbankPruefablauf = "";
                        }

                        // The backup is made only on the success path, after the version update
                        // and connection setup.
                        DB_MakeBackup(db_name);

                        return true;
                    }
                    else
                    {
                        // Reached when the version check fails; the method then falls through to
                        // return false.
                        MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_51"),
                                                    Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, 
                                                    MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                    }
                }
                else
                {
                    // A null name is reported to the user rather than thrown.
                    MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_22"),
                                                Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK, 
                                                MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                }
                return false;
            }
            catch (Exception e)
            {
                // Exceptions from any step, including the conversion and the backup, end here as
                // false with no message box.
                e.GetType();
                return false;
            }
            finally
            {
                MainForm.StartWatchDog();
            }
        }

        /// <summary>
        /// Öffnet die feste Prüfablaufdatenbank.
        /// </summary>
        public bool DBPruefablaufOpen()
        {
            // A missing fixed database is made from Pruefablauf_fest.sql; otherwise only the connection
            // strings are set and no connection is opened, so a damaged file shows up only on the first query.
            try
            {
                // feste Prüfung 
                VorlageAnlegen(Konstanten.DB_PruefablaufFest);
                pruefablauf_fest_table_adapter.Connection.ConnectionString = "Data Source=" + Konstanten.DB_PruefablaufFest;
                grenzwerte_fest_table_adapter.Connection.ConnectionString = "Data Source=" + Konstanten.DB_PruefablaufFest;

                return true;
            }
            catch (Exception e)
            {
                e.GetType();
                return false;
            }
        }

        /// <summary>
        /// Erstellen einer neuen Datenbank im Speicherkartenverzeichniss
        /// </summary>
        public bool DBCreateNewDatenbank(string db_name)
        {
            try
            {
                // The question defaults to Button2 (No), so pressing Enter declines and the method
                // returns false without copying anything.
                DialogResult frage;

                frage = MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_14"),
                                                    Program.Texte.GetString("msg_str_caption_1"), MessageBoxButtons.YesNo,
                                                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button2);
                if (frage == DialogResult.Yes)
                {
                    // Nothing is created unless the storage-card directory exists; otherwise
                    // msg_str_17 is shown.
                    if (Directory.Exists(Konstanten.LW_StorageCard))
                    {
                        // The template is made from Datenbank.sql when it is missing; if that fails,
                        // the method returns false without any message.
                        VorlageAnlegen(Konstanten.DB_LeerPathName + Konstanten.DB_FileName + Konstanten.DB_Ext);
                        if (File.Exists(Konstanten.DB_LeerPathName + Konstanten.DB_FileName + Konstanten.DB_Ext))
                        {
                            // The path is kept without extension because DB_Ext is appended at
                            // each use. DBVeltevex700Open below gets the bare db_name, since it
                            // adds DB_PathName and DB_Ext itself.
                            string full_db_name = Konstanten.DB_PathName + db_name;
                            // An existing database of the same name is never overwritten; the user
                            // gets msg_str_15 instead.
                            if (!File.Exists(full_db_name + Konstanten.DB_Ext))
                            {
                                // The new database is a copy of the empty template file, so it
                                // starts with the template's schema and contents.
                                File.Copy(Konstanten.DB_LeerPathName + Konstanten.DB_FileName + Konstanten.DB_Ext, full_db_name + Konstanten.DB_Ext);

                                System.Threading.Thread.Sleep(1000); // 1 Sekunde warten, bevor die neue Datenbank geöffnet wird.

                                // Datenbank öffnen
                                if (DBVeltevex700Open(db_name, true))
                                {
                                    // True only if the copy opens. set_ini_config is true, so the
                                    // new file becomes the configured database. If opening fails,
                                    // the copied file stays on the card and false is returned.
                                    return true;
                                }
                            }
                            else
                            {
                                MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_15"),
                                                            Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK,
                                                            MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);

                            }
                        }
                    }
                    else
                    {
                        MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_17"),
                                                    Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK,
                                                    MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                        
                    }
                }
                // Also the result when the user answers No, or when the template file could not be
                // made.
                return false;
            }
            catch (Exception e)
            {
                e.GetType();
                return false;
            }
        }

        public bool DBCreateNewKundenDatensatz(string db_name)
        {
            try
            {
                return false;
            }
            catch (Exception e)
            {
                e.GetType();
                return false;
            }
        }

        public bool DBCreateNewGeraeteDatensatz(string db_name)
        {
            try
            {
                return false;
            }
            catch (Exception e)
            {
                e.GetType();
                return false;
            }
        }

        /// <summary>
        /// Syncs the database combo and the customer combo with the selection stored in IniConfig,
        /// rebuilding lists only when something differs. With kunde_save true, the stored
        /// customer's full record is also loaded into MainForm.myDaten. Returns true when the
        /// storage card and path check pass, even if nothing had to change. On the failure branches
        /// both combos are emptied and the configured database name is cleared.
        /// </summary>
        public bool DBSelectComboBox(ComboBox datenbank, ComboBox kunde, bool kunde_save)
        {
            DataRow kunden_row;

            try
            {
                MainForm.StopWatchDog();

                if (Directory.Exists(Konstanten.LW_StorageCard))
                {
                    if (Path.HasExtension(Konstanten.DB_PathName + Konstanten.DB_Ext))
                    {
                        // A refresh runs if the configured database or customer differs from what
                        // the combos show, or if the customer list no longer has as many entries
                        // as DBGetKundenCount reports.
                        if (IniConfig.DatenbankName != datenbank.Text || IniConfig.DatenbankKundenName != kunde.Text || kunde.Items.Count != DBGetKundenCount())
                        {
                            // The file list is re-read only when the database name differs; a
                            // customer-only change keeps the current database entries.
                            if (IniConfig.DatenbankName != datenbank.Text)
                            {
                                string[] dbFolders = null;
                                datenbank.Items.Clear();
                                // Every file with the database extension in DB_PathName is a
                                // candidate. The names are shown without extension, the same short
                                // form DBVeltevex700Open takes.
                                dbFolders = Directory.GetFiles(Konstanten.DB_PathName, "*"+Konstanten.DB_Ext);
                                datenbank.BeginUpdate();
                                foreach (string s in dbFolders)
                                {
                                    string text = Path.GetFileNameWithoutExtension(s);
                                    // The fixed and variable test-sequence databases lie in the
                                    // same folder but are kept out of the list, so the user cannot
                                    // pick them as a customer database.
                                    if ((text.CompareTo(Konstanten.DB_PR_FestName) != 0) && 
                                            (text.CompareTo(Konstanten.DB_PR_VarName) != 0))
                                    {
                                        datenbank.Items.Add(text);
                                    }
                                }
                                datenbank.EndUpdate();
                            }

                            if (IniConfig.DatenbankName != "")
                            {
                                KundenDat new_kunde = new KundenDat();

                                // The customer list is reloaded only when its size differs from
                                // the database's customer count. DBSetComboBoxKunde also selects
                                // the stored customer and stores the customer's index in
                                // IniConfig.
                                if (kunde.Items.Count != DBGetKundenCount())
                                {
                                    MainForm.myMitezaDB.DBSetComboBoxKunde(ref kunde, IniConfig.DatenbankKundenName);
                                }

                                // IndexOf returns -1 when the configured name is not among the
                                // files, and setting SelectedIndex to -1 leaves the combo with no
                                // selection instead of throwing.
                                datenbank.SelectedIndex = datenbank.Items.IndexOf(IniConfig.DatenbankName);
                                kunde.SelectedItem = IniConfig.DatenbankKundenName;
                                // The static row counter comes back from IniConfig so that the
                                // lookup below and later DBSetComboBoxIdentNr calls use the saved
                                // position.
                                count_kunden_row = IniConfig.DatenbankCountKundenRow;

                                if (kunde_save)
                                {
                                    // The row is found by the saved row counter and customer name.
                                    // Its name, street and postal code are then used to fetch the
                                    // full customer record, which is stored only if that lookup
                                    // returns more than zero.
                                    kunden_row = MainForm.myMitezaDB.DBGetKundenRowsIndexByName(count_kunden_row, IniConfig.DatenbankKundenName);
                                    if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref new_kunde, Convert.ToString(kunden_row["Kunden_Name"]),
                                                                                              Convert.ToString(kunden_row["Kunden_Strasse"]), Convert.ToString(kunden_row["Kunden_PLZ"])) > 0)
                                    {
                                        MainForm.myDaten.SetKundenDat(new_kunde);
                                    }
                                }
                            }
                            else
                            {
                                // With no configured database the first file is selected. If the
                                // folder holds no database files, index 0 throws, and the catch
                                // returns false.
                                datenbank.SelectedIndex = 0;
                                count_kunden_row = 0;
                            }
                        }
                        return true;
                    }
                    else
                    {
                        // This branch and the one below reset IniConfig to the default path with
                        // an empty database name, so later combo-box calls do not target a stale
                        // file.
                        IniConfig.DatebbankPath = Konstanten.DB_PathName;
                        IniConfig.DatenbankName = "";
                        datenbank.Items.Clear();
                        kunde.Items.Clear();
                        MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_16"),
                                                    Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK,
                                                    MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                    }
                }
                else
                {
                    IniConfig.DatebbankPath = Konstanten.DB_PathName;
                    IniConfig.DatenbankName = "";
                    datenbank.Items.Clear();
                    kunde.Items.Clear();
                    MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_17"),
                                                Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK,
                                                MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                }
                return false;
            }
            catch (Exception e)
            {
                e.GetType();
                return false;
            }
            finally
            {
                MainForm.StartWatchDog();
            }
        }

        /// <summary>
        /// Fills the customer combo with every customer name from the configured database, in
        /// alphabetical order, then selects kunden_name if it is listed, or else the first entry.
        /// The selected customer's name and index are written to IniConfig and its full record goes
        /// to MainForm.myDaten. An empty customer table makes SelectedIndex = 0 throw, which
        /// returns false.
        /// </summary>
        public bool DBSetComboBoxKunde(ref ComboBox kunde, string kunden_name)
        {
            try
            {
                MainForm.StopWatchDog();

                string db_name = IniConfig.DatebbankPath + IniConfig.DatenbankName + Konstanten.DB_Ext;
                // The path is wrapped in double quotes inside the connection string, so spaces in
                // the folder or file name do not end the value.
                string db = "Data Source=\"" + db_name + "\"";
                SqlCeConnection ocn = new SqlCeConnection(db);
                SqlCeCommand ocmd = new SqlCeCommand("SELECT Kunden_Name FROM Kunden", ocn);
                ocmd.CommandText += " ORDER BY Kunden_Name";
                kunde.Items.Clear();

                ocn.Open();
                SqlCeDataReader myReader = ocmd.ExecuteReader();
                // A failure while reading stops the fill silently. The entries added so far are
                // kept and the reader and connection are still closed below.
                try
                {
                    kunde.BeginUpdate();
                    while (myReader.Read())
                    {
                        kunde.Items.Add(((object)myReader["Kunden_Name"]).ToString());
                    }
                    kunde.EndUpdate();
                }
                catch
                {
                }
                myReader.Close();
                ocn.Close();

                if (kunde.Items.Contains(kunden_name))
                {
                    kunde.Text = kunden_name;
                }
                else
                {
                    // Falls back to the first customer in alphabetical order when the requested
                    // name is missing, for example after switching to another database.
                    kunde.SelectedIndex = 0;
                }

                KundenDat new_kunde = new KundenDat();
                // The row is fetched again by the displayed name, after the fallback, so IniConfig
                // and MainForm.myDaten describe the customer that is actually selected.
                DataRow kunden_row = MainForm.myMitezaDB.DBGetKundenRowsByName(kunde.Text);

                IniConfig.DatenbankKundenName = kunde.Text;
                IniConfig.DatenbankKundenIndex = Convert.ToInt64(kunden_row["Kunden_Index"]);
                if (MainForm.myMitezaDB.DBGetVeltevex700KundenByAnschrift(ref new_kunde, Convert.ToString(kunden_row["Kunden_Name"]),
                                                                          Convert.ToString(kunden_row["Kunden_Strasse"]), Convert.ToString(kunden_row["Kunden_PLZ"])) > 0)
                {
                    MainForm.myDaten.SetKundenDat(new_kunde);
                }

                return true;
            }
            catch (Exception e)
            {
                e.GetType();
                return false;
            }
            finally
            {
                MainForm.StartWatchDog();
            }
        }

        /// <summary>
        /// Lists the test dates of one device, newest first, and selects the latest. Returns the
        /// number of dates, 0 when there are none (with msg_str_61 if msg_out is true), or -1 on an
        /// exception. The device is found by its ident number within the customer from kunden_row.
        /// </summary>
        public long DBSetComboBoxPruefDatum(ref ComboBox pruef_datum, string dbank_name, string akt_ident_nr, DateTime pruef_date, DataRow kunden_row, bool msg_out)
        {
            try
            {
                ulong geraete_index = 0;

                MainForm.StopWatchDog();

                string db_name = IniConfig.DatebbankPath + dbank_name + Konstanten.DB_Ext;
                string db = "Data Source=\"" + db_name + "\"";
                SqlCeConnection ocn = new SqlCeConnection(db);
                SqlCeCommand ocmd = new SqlCeCommand("SELECT Geraete_ID, Geraete_Index FROM Geraete Where (Geraete_ID = @ident_nr)And (Geraete_Kunden_Index = " + ((object)kunden_row["Kunden_Index"]).ToString() + ")", ocn);
                // The ident number goes in as a parameter; a null one is sent as an empty string
                // and then matches no device.
                ocmd.Parameters.AddWithValue("@ident_nr", akt_ident_nr ?? "");

                // If no device matches, the index stays 0 and the result query below filters for
                // Ergebnisse_Geraete_Index 0.
                geraete_index = 0;

                ocn.Open();
                SqlCeDataReader myReader = ocmd.ExecuteReader();
                try
                {
                    if (myReader.Read())
                    {
                        geraete_index = Convert.ToUInt64(myReader["Geraete_Index"]);
                    }
                }
                catch
                {
                }
                myReader.Close();
                ocn.Close();

                // The same connection object is reused; it was closed above and is opened again
                // for this second query.
                ocmd = new SqlCeCommand("SELECT*  FROM Ergebnisse Where (Ergebnisse_Geraete_Index = " + geraete_index.ToString() + ")", ocn);

                if (pruef_date != DateTime.MinValue)
                {
                    // The date is written as day.month.four-digit year, which matches CONVERT
                    // style 104 in the SQL, so the text is parsed as a German-style date whatever
                    // the device's regional settings are. Only results on or after that day are
                    // listed.
                    string s = pruef_date.ToString("dd.MM.yyyy");

                    ocmd.CommandText = ocmd.CommandText + "and Ergebnisse_Datum >= CONVERT(DATETIME, '" + s + "', 104)";
                }
                // Descending order puts the most recent test at index 0, which is what the
                // selection below picks.
                ocmd.CommandText += "ORDER BY Ergebnisse_Datum DESC";
                pruef_datum.Items.Clear();

                ocn.Open();
                 myReader = ocmd.ExecuteReader();
                try
                {
                    pruef_datum.BeginUpdate();
                    while (myReader.Read())
                    {
                        pruef_datum.Items.Add(Convert.ToDateTime(myReader["Ergebnisse_Datum"]));
                    }
                    pruef_datum.EndUpdate();
                }
                catch
                {
                }
                myReader.Close();
                ocn.Close();

                if (pruef_datum.Items.Count > 0)
                {
                    pruef_datum.SelectedIndex = 0;
                    // The count is returned only when at least one date was found; a
                    // DateTime.MinValue pruef_date disables the date filter entirely.
                    return pruef_datum.Items.Count;
                }
                else
                {
                    if (msg_out)
                    {
                        MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_61"),
                                                    Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK,
                                                    MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                    }
                }

                return 0;
            }
            catch (Exception e)
            {
                e.GetType();
                // -1 tells an exception apart from the 0 that means no dates were found.
                return -1;
            }
            finally
            {
                MainForm.StartWatchDog();
            }
        }

        /// <summary>
        /// Lists the ident numbers of one customer's devices, filtered by department, search text,
        /// due date, test date and a test-sequence bit mask, in ident-number order. Returns the
        /// number of devices listed. When none match, the combo gets a single "no data" entry and
        /// the method returns 0, so callers must rely on the return value rather than on
        /// Items.Count. An exception also returns 0.
        /// </summary>
        public long DBSetComboBoxIdentNr(ref ComboBox ident_nr, string dbank_name, string abteilung, string akt_ident_nr, 
                                         DateTime next_test, DateTime pruef_date,  DataRow kunden_row, string such_str, ulong maske,
                                         bool save_iniconfig, bool msg_no_ger) 
        {
            try
            {
                MainForm.StopWatchDog();

                // With save_iniconfig, the customer, the shared row counter and the department are
                // stored before the query runs, so they are saved even if the query fails.
                if (save_iniconfig == true)
                {
                    IniConfig.DatenbankKundenName = Convert.ToString(kunden_row["Kunden_Name"]);
                    IniConfig.DatenbankKundenIndex = Convert.ToInt64(kunden_row["Kunden_Index"]);
                    IniConfig.DatenbankCountKundenRow = count_kunden_row;
                    IniConfig.DatenbankAbteilung = abteilung;
                }

                string db_name = IniConfig.DatebbankPath + dbank_name + Konstanten.DB_Ext;
                string db = "Data Source=\"" + db_name + "\"";
                SqlCeConnection ocn = new SqlCeConnection(db);
                SqlCeCommand ocmd = new SqlCeCommand("SELECT Geraete_ID, Geraete_Abteilung, Geraete_Pruefablauf FROM Geraete Where (Geraete_Kunden_Index = " + ((object)kunden_row["Kunden_Index"]).ToString() + ")", ocn);


                // A null department or the "show all" text from the language resources means no
                // department filter.
                if ((abteilung != null) && (abteilung != Program.Texte.GetString("auto_frm_alle_anzeigen")))
                {
                    ocmd.CommandText = ocmd.CommandText + "and Geraete_Abteilung = @abteilung ";
                    ocmd.Parameters.AddWithValue("@abteilung", abteilung);
                }

                // A null such_str passes this test and then throws at IndexOf, which ends in the
                // catch and returns 0.
                if (such_str != "")
                {
                    // Mustervergleich
                    // Erlaubt sind '_' und '%'
                    if ((such_str.IndexOf('%') == 0) || (such_str.IndexOf('%') ==              ///  Wenn'%' am Anfang eine Zeichenkette
                        (such_str.Length - 1)) || (such_str.IndexOf('_') >= 0))                ///  Wenn'%' am Ende eine Zeichenkette
                    {                                                                          ///  Wenn'_' im Zeichenkette enthalten
                        // LIKE is used when the first '%' is at the start or the end, or when any
                        // '_' appears. "AB%" gives IndexOf 2 == Length - 1, so it is a pattern
                        // match; "A%B" gives 1, neither 0 nor 2, so it is an exact comparison in
                        // which '%' is an ordinary character.
                        ocmd.CommandText = ocmd.CommandText + "and Geraete_ID LIKE @such_str ";
                    }
                    else
                    {
                        ocmd.CommandText = ocmd.CommandText + "and Geraete_ID = @such_str ";
                    }
                    ocmd.Parameters.AddWithValue("@such_str", such_str);
                }

                if (next_test != DateTime.MinValue)
                {
                    string s = next_test.ToString("dd.MM.yyyy");

                    // Keeps devices whose next test falls on or before next_test, using the same
                    // style 104 date text as the test-date filter.
                    ocmd.CommandText = ocmd.CommandText + "and Geraete_Datum_Naechste_Pruefung <= CONVERT(DATETIME, '" + s + "', 104)";
                }
                if (pruef_date != DateTime.MinValue)
                {
                    string s = pruef_date.ToString("dd.MM.yyyy");

                    // Keeps devices whose last test date is on or after pruef_date;
                    // DateTime.MinValue turns either date filter off.
                    ocmd.CommandText = ocmd.CommandText + "and Geraete_Pruefdatum >= CONVERT(DATETIME, '" + s + "', 104)";
                }

                ocmd.CommandText += "ORDER BY Geraete_ID";
                ident_nr.Items.Clear();
                ocn.Open();
                SqlCeDataReader myReader = ocmd.ExecuteReader();
                try
                {
                    ident_nr.BeginUpdate();
                    while (myReader.Read())
                    {
                        // A device is listed only if its Geraete_Pruefablauf value has every bit
                        // of maske set. With maske 5 (bits 0 and 2), a value of 7 passes and 4
                        // fails; a maske of 0 lists all devices.
                        if(maske > 0)
                        {
                            if((Convert.ToUInt64(myReader["Geraete_Pruefablauf"]) & maske) == maske)
                            {
                                ident_nr.Items.Add(((object)myReader["Geraete_ID"]).ToString());
                            }
                        }
                        else 
                        {
                            ident_nr.Items.Add(((object)myReader["Geraete_ID"]).ToString());
                        }
                    }
                    ident_nr.EndUpdate();
                }
                catch
                {
                }
                myReader.Close();
                ocn.Close();

                if (ident_nr.Items.Count > 0)
                {
                    // The current ident number stays selected if it is still in the filtered list;
                    // otherwise the first one is selected.
                    if ((akt_ident_nr != null) && (akt_ident_nr != "") && (ident_nr.Items.Contains(akt_ident_nr)))
                    {
                        ident_nr.Text = akt_ident_nr;
                    }
                    else
                    {
                        ident_nr.SelectedIndex = 0;
                    }
                    return ident_nr.Items.Count;
                }
                else
                {
                    // The placeholder is a real item and is selected, so code that reads
                    // ident_nr.Text then gets the "no data" text.
                    ident_nr.Items.Add(Program.Texte.GetString("msg_str_no_data"));
                    ident_nr.SelectedIndex = 0;

                    if (msg_no_ger == true)
                    {
                        MainForm.myMessageBox.Show(Program.Texte.GetString("msg_str_49"),
                                                    Program.Texte.GetString("msg_str_caption_3"), MessageBoxButtons.OK,
                                                    MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1);
                    }
                }
                return 0;
            }
            catch (Exception e)
            {
                e.GetType();
                return 0;
            }
            finally
            {
                MainForm.StartWatchDog();
            }
        }

        /// <summary>
        /// Fills the department combo with the distinct, non-empty departments of one customer's
        /// devices, sorted and optionally limited by the same test-sequence mask as
        /// DBSetComboBoxIdentNr. Unless no_alle is true, a "show all" entry is put first. The
        /// selection is akt_abteilung if it is listed, or else the first entry, and it can be saved
        /// to IniConfig.
        /// </summary>
        public bool DBSetComboBoxAbteilung(ref ComboBox abteilung, string dbank_name, string akt_abteilung, 
                                           DataRow kunden_row, ulong maske, bool save_iniconfig, bool no_alle)
        {
            string text = null;
            
            try
            {
                MainForm.StopWatchDog();

                string db_name = IniConfig.DatebbankPath + dbank_name + Konstanten.DB_Ext;
                string db = "Data Source=\"" + db_name + "\"";
                SqlCeConnection ocn = new SqlCeConnection(db);
                SqlCeCommand ocmd = new SqlCeCommand("SELECT Geraete_Abteilung, Geraete_Pruefablauf FROM Geraete Where (Geraete_Kunden_Index = " + ((object)kunden_row["Kunden_Index"]).ToString() + ")", ocn);
                ocmd.CommandText += "ORDER BY Geraete_Abteilung";
                abteilung.Items.Clear();

                ocn.Open();
                SqlCeDataReader myReader = ocmd.ExecuteReader();
                try
                {
                    abteilung.BeginUpdate();
                    while (myReader.Read())
                    {
                        // A row that fails the mask leaves text at the previous row's department.
                        // That value is already listed or was already rejected, so the row adds
                        // nothing.
                        if (maske > 0)
                        {
                            if ((Convert.ToUInt64(myReader["Geraete_Pruefablauf"]) & maske) == maske)
                            {
                                text = ((object)myReader["Geraete_Abteilung"]).ToString();
                            }
                        }
                        else
                        {
                            text = ((object)myReader["Geraete_Abteilung"]).ToString();
                        }

                        // Contains makes each department appear only once, even though the query
                        // returns one row per device.
                        if ((text != null) && (text != "") && (!abteilung.Items.Contains(text)))
                        {
                            // With no_alle true, a department whose text equals the "show all"
                            // entry is also left out, so that text cannot appear as a department.
                            if (no_alle == false || (no_alle == true) && 
                                                   (text != Program.Texte.GetString("auto_frm_alle_anzeigen")) && (text != ""))
                            {
                                abteilung.Items.Add(text);
                            }
                        }
                    }
                    abteilung.EndUpdate();
                }
                catch
                {
                }
                myReader.Close();
                ocn.Close();

                // "Show all" is added only when there is at least one real department, so an empty
                // result leaves the combo empty.
                if (abteilung.Items.Count > 0 && no_alle == false)
                {
                    abteilung.Items.Insert(0, Program.Texte.GetString("auto_frm_alle_anzeigen"));
                }
                

                if ((akt_abteilung != null) && (akt_abteilung != "") && (abteilung.Items.Contains(akt_abteilung)))
                {
                    abteilung.Text = akt_abteilung;
                }
                else
                {
                    // On an empty combo this throws and the method returns false.
                    abteilung.SelectedIndex = 0;
                }

                if (save_iniconfig == true)
                {
                    IniConfig.DatenbankAbteilung = abteilung.Text;
                }

                return true;
            }
            catch (Exception e)
            {
                e.GetType();
                return false;
            }
            finally
            {
                MainForm.StartWatchDog();
            }
        }

        /// <summary>
        /// Fills the manufacturer combo with the distinct, non-empty manufacturers of one
        /// customer's devices, in the department given, or in all departments when it is null,
        /// empty or the "show all" text. The list then gets an empty entry at its end. neu true
        /// ignores akt_hersteller and selects the first entry, and save_iniconfig stores the result
        /// in IniConfig.
        /// </summary>
        public bool DBSetComboBoxHersteller(ref ComboBox hersteller, string dbank_name, string abteilung, string akt_hersteller, 
                                            DataRow kunden_row, bool neu, bool save_iniconfig)
        {
            
            string text = null;
            try
            {
                MainForm.StopWatchDog();

                string db_name = IniConfig.DatebbankPath + dbank_name + Konstanten.DB_Ext;
                string db = "Data Source=\"" + db_name + "\"";
                SqlCeConnection ocn = new SqlCeConnection(db);

                // The two branches differ only in the department filter; the reading and
                // de-duplication that follow are the same in both.
                if (abteilung == null || abteilung == "" || (abteilung == Program.Texte.GetString("auto_frm_alle_anzeigen")))
                {
                    SqlCeCommand ocmd = new SqlCeCommand("SELECT Geraete_Hersteller FROM Geraete Where (Geraete_Kunden_Index = " + ((object)kunden_row["Kunden_Index"]).ToString() + ")", ocn);
                    ocmd.CommandText += "ORDER BY Geraete_Hersteller";
                    hersteller.Items.Clear();
                    ocn.Open();
                    SqlCeDataReader myReader = ocmd.ExecuteReader();
                    try
                    {
                        hersteller.BeginUpdate();
                        while (myReader.Read())
                        {
                            text = ((object)myReader["Geraete_Hersteller"]).ToString();
                            if ((text != null) && (text != "") && (!hersteller.Items.Contains(text)))
                            {
                                hersteller.Items.Add(text);
                            }
                        }
                        hersteller.EndUpdate();
                    }
                    catch
                    {
                    }
                    myReader.Close();
                    ocn.Close();
                }
                else
                {
                    // The department is a parameter; only the customer index is joined into the
                    // SQL text.
                    SqlCeCommand ocmd = new SqlCeCommand("SELECT Geraete_Hersteller FROM Geraete Where (Geraete_Abteilung = @abteilung and Geraete_Kunden_Index = "+ ((object)kunden_row["Kunden_Index"]).ToString() + ")", ocn);
                    ocmd.Parameters.AddWithValue("@abteilung", abteilung);
                    ocmd.CommandText += "ORDER BY Geraete_Hersteller";
                    hersteller.Items.Clear();
                    ocn.Open();
                    SqlCeDataReader myReader = ocmd.ExecuteReader();
                    try
                    {
                        hersteller.BeginUpdate();
                        while (myReader.Read())
                        {
                            text = ((object)myReader["Geraete_Hersteller"]).ToString();
                            if ((text != null) && (text != "") && (!hersteller.Items.Contains(text)))
                            {
                                hersteller.Items.Add(text);
                            }
                        }
                        hersteller.EndUpdate();
                    }
                    catch
                    {
                    }
                    myReader.Close();
                    ocn.Close();
                }
                // The empty entry is added after the sorted names, so the list is never empty and
                // SelectedIndex = 0 below cannot fail. The first alphabetical manufacturer is the
                // default, and the empty entry is chosen only when no manufacturer exists.
                hersteller.Items.Add("");
                // akt_hersteller is kept only for an existing record (neu false) whose
                // manufacturer is still listed.
                if ((akt_hersteller != null) && (akt_hersteller != "") && (!neu) && (hersteller.Items.Contains(akt_hersteller)))
                {
                    hersteller.Text = akt_hersteller;
                }
                else
                {
                    hersteller.SelectedIndex = 0;
                }

                if (save_iniconfig == true)
                {
                    IniConfig.DatenbankHersteller = hersteller.Text;
                }

                return true;
            }
            catch (Exception e)
            {
                e.GetType();
                return false;
            }
            finally
            {
                MainForm.StartWatchDog();
            }
        }

        /// <summary>
        /// Same flow as DBSetComboBoxHersteller, but for device designations. Distinct non-empty
        /// values are read for the customer, optionally within one department, then an empty entry
        /// is appended, akt_bezeichnung or the first entry is selected, and the result can be saved
        /// to IniConfig.
        /// </summary>
        public bool DBSetComboBoxBezeichnung(ref ComboBox bezeichnung, string dbank_name, string abteilung, string akt_bezeichnung, 
                                             DataRow kunden_row, bool neu, bool save_iniconfig)
        {
           
            string text = null;
            try
            {
                MainForm.StopWatchDog();

                string db_name = IniConfig.DatebbankPath + dbank_name + Konstanten.DB_Ext;
                string db = "Data Source=\"" + db_name + "\"";
                SqlCeConnection ocn = new SqlCeConnection(db);

                if (abteilung == null || abteilung == "" || (abteilung == Program.Texte.GetString("auto_frm_alle_anzeigen")))
                {
                    SqlCeCommand ocmd = new SqlCeCommand("SELECT Geraete_Bezeichnung FROM Geraete Where (Geraete_Kunden_Index = " + ((object)kunden_row["Kunden_Index"]).ToString() + ")", ocn);
                    ocmd.CommandText += "ORDER BY Geraete_Bezeichnung";
                    bezeichnung.Items.Clear();
                    ocn.Open();
                    SqlCeDataReader myReader = ocmd.ExecuteReader();
                    try
                    {
                        bezeichnung.BeginUpdate();
                        while (myReader.Read())
                        {
                            text = ((object)myReader["Geraete_Bezeichnung"]).ToString();
                            if ((text != null) && (text != "") && (!bezeichnung.Items.Contains(text)))
                            {
                                bezeichnung.Items.Add(text);
                            }
                        }
                        bezeichnung.EndUpdate();
                    }
                    catch
                    {
                    }
                    myReader.Close();
                    ocn.Close();
                }
                else
                {
                    SqlCeCommand ocmd = new SqlCeCommand("SELECT Geraete_Bezeichnung FROM Geraete Where (Geraete_Abteilung = @abteilung and Geraete_Kunden_Index = "+ ((object)kunden_row["Kunden_Index"]).ToString() + ")", ocn);
                    ocmd.Parameters.AddWithValue("@abteilung", abteilung);
                    ocmd.CommandText += "ORDER BY Geraete_Bezeichnung";
                    bezeichnung.Items.Clear();
                    ocn.Open();
                    SqlCeDataReader myReader = ocmd.ExecuteReader();
                    try
                    {
                        bezeichnung.BeginUpdate();
                        while (myReader.Read())
                        {
                            text = ((object)myReader["Geraete_Bezeichnung"]).ToString();
                            if ((text != null) && (text != "") && (!bezeichnung.Items.Contains(text)))
                            {
                                bezeichnung.Items.Add(text);
                            }
                        }
                        bezeichnung.EndUpdate();
                    }
                    catch
                    {
                    }
                    myReader.Close();
                    ocn.Close();
                }
                // As with manufacturers, the trailing empty entry guarantees one item, so
                // selecting index 0 is always possible even when no device has a designation.
                bezeichnung.Items.Add("");
                if ((akt_bezeichnung != null) && (akt_bezeichnung != "") && (!neu) && (bezeichnung.Items.Contains(akt_bezeichnung)))
                {
                    bezeichnung.Text = akt_bezeichnung;
                }
                else
                {
                    bezeichnung.SelectedIndex = 0;
                }

                if (save_iniconfig == true)
                {
                    IniConfig.DatenbankBezeichnung = bezeichnung.Text;
                }

                return true;
            }
            catch (Exception e)
            {
                e.GetType();
                return false;
            }
            finally
            {
                MainForm.StartWatchDog();
            }
        }

        #endregion // Database Functions

    }


}
