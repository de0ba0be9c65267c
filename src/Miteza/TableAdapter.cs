/*
 * Base adapter that wraps one table of a SQL Server CE database, with derived classes that fix
 * only the table name and a few query shapes. FillBy and Scalar send SQL with the caller's values
 * bound positionally as @p0, @p1, …, and Update writes changed rows back through commands
 * generated from a SELECT over the same table. Each instance owns its own connection, whose
 * connection string must be set before any call. FillBy and Update leave opening and closing the
 * connection to the data adapter, while Scalar opens and closes it itself.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Data.SqlServerCe;

namespace Miteza
{
    /// <summary>
    /// Gemeinsamer Teil der TableAdapter: eine Verbindung je Adapter (DatenBank setzt ihren
    /// ConnectionString), Abfragen auf eine Tabelle mit den Werten als Parameter @p0, @p1, ...
    /// </summary>
    public class TableAdapterBasis : Component
    {
        /// <summary>
        /// Table name placed directly into every generated SELECT; it comes only from the derived
        /// class constructors.
        /// </summary>
        private readonly string tabelle;
        private readonly SqlCeConnection connection = new SqlCeConnection();

        protected TableAdapterBasis(string tabelle)
        {
            this.tabelle = tabelle;
        }

        public SqlCeConnection Connection
        {
            get { return connection; }
        }

        private SqlCeCommand Befehl(string sql, object[] werte)
        {
            SqlCeCommand cmd = new SqlCeCommand(sql, connection);
            for (int i = 0; i < werte.Length; i++)
            {
                cmd.Parameters.AddWithValue("@p" + i, werte[i] ?? DBNull.Value);
            }
            return cmd;
        }

        /// <summary>
        /// Füllt die Tabelle neu mit "SELECT * FROM Tabelle " + rest, z.B. rest = "WHERE Kunden_Index = @p0".
        /// </summary>
        public int FillBy(DataTable daten, string rest, params object[] werte)
        {
            // Clearing first makes the table hold only this query's result; otherwise rows from an
            // earlier fill would stay beside the new ones.
            daten.Clear();
            using (SqlCeDataAdapter adapter = new SqlCeDataAdapter(Befehl("SELECT * FROM " + tabelle + " " + rest, werte)))
            {
                // Returns the number of rows added; the adapter opens the closed connection for
                // the fill and closes it again.
                return adapter.Fill(daten);
            }
        }

        /// <summary>
        /// Führt einen Befehl aus und gibt den ersten Wert des Ergebnisses zurück (null, wenn keiner).
        /// </summary>
        public object Scalar(string sql, params object[] werte)
        {
            // ExecuteScalar needs an open connection, and the finally block closes it even when
            // the command throws, so the connection is closed again between calls.
            connection.Open();
            try
            {
                return Befehl(sql, werte).ExecuteScalar();
            }
            finally
            {
                connection.Close();
            }
        }

        /// <summary>
        /// Schreibt neue, geänderte und gelöschte Zeilen in die Tabelle; Zeilen werden über den Schlüssel gefunden.
        /// </summary>
        public int Update(params DataRow[] rows)
        {
            // The command builder derives INSERT, UPDATE and DELETE from this SELECT, which needs
            // a primary key on the table; each passed row's RowState picks the command used.
            using (SqlCeDataAdapter adapter = new SqlCeDataAdapter(new SqlCeCommand("SELECT * FROM " + tabelle, connection)))
            using (SqlCeCommandBuilder builder = new SqlCeCommandBuilder(adapter))
            {
                // With OverwriteChanges the generated UPDATE and DELETE match rows by key only, so
                // changes made elsewhere since loading are overwritten instead of raising a
                // concurrency error.
                builder.ConflictOption = ConflictOption.OverwriteChanges;
                return adapter.Update(rows);
            }
        }
    }
}

namespace Miteza.MitezaDataSetTableAdapters
{
    public class KundenTableAdapter : TableAdapterBasis
    {
        public KundenTableAdapter() : base("Kunden") { }

        public int FillByKunden_Index(DataTable daten, long kunden_index)
        {
            return FillBy(daten, "WHERE Kunden_Index = @p0", kunden_index);
        }

        public int FillByKunden_Name_Kunden_Strasse_Kunden_PLZ(DataTable daten, string name, string strasse, string plz)
        {
            // Several customers with the same name, street and postal code come back in ascending
            // Kunden_Index order.
            return FillBy(daten, "WHERE Kunden_Name = @p0 AND Kunden_Strasse = @p1 AND Kunden_PLZ = @p2 ORDER BY Kunden_Index", name, strasse, plz);
        }
    }

    public class GeraeteTableAdapter : TableAdapterBasis
    {
        public GeraeteTableAdapter() : base("Geraete") { }

        public int FillByGeraete_ID_Kunden_Index(DataTable daten, string geraete_id, long kunden_index)
        {
            return FillBy(daten, "WHERE Geraete_ID = @p0 AND Geraete_Kunden_Index = @p1", geraete_id, kunden_index);
        }

        /// <summary>
        /// Returns the value exactly as ExecuteScalar gives it, so callers must convert it to a
        /// number themselves.
        /// </summary>
        public object CountByGeraete_ID_Kunden_Index(string geraete_id, long kunden_index)
        {
            return Scalar("SELECT COUNT(*) FROM Geraete WHERE Geraete_ID = @p0 AND Geraete_Kunden_Index = @p1", geraete_id, kunden_index);
        }
    }

    public class ErgebnisseTableAdapter : TableAdapterBasis
    {
        public ErgebnisseTableAdapter() : base("Ergebnisse") { }
    }
}

namespace Miteza.Pruefablauf_festDataSetTableAdapters
{
    public class PruefungTableAdapter : TableAdapterBasis
    {
        public PruefungTableAdapter() : base("Pruefung") { }
    }

    public class GrenzwerteTableAdapter : TableAdapterBasis
    {
        public GrenzwerteTableAdapter() : base("Grenzwerte") { }
    }
}

namespace Miteza.Pruefablauf_varDataSetTableAdapters
{
    /// <summary>
    /// Same table names and members as the classes of the same name in the namespace above; which
    /// data they read depends only on the connection string each instance receives.
    /// </summary>
    public class PruefungTableAdapter : TableAdapterBasis
    {
        public PruefungTableAdapter() : base("Pruefung") { }
    }

    public class GrenzwerteTableAdapter : TableAdapterBasis
    {
        public GrenzwerteTableAdapter() : base("Grenzwerte") { }
    }
}
