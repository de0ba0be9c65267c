// Stand-in for SQL Server CE's data provider (System.Data.SqlServerCe), with the members Miteza calls.
// The work is done by SQLite through Mono.Data.Sqlite; an .sdf file here is an SQLite database file.
// The program's SQL stays as written; SqlCeDialekt translates what SQLite does not take
// (CONVERT(DATETIME, 'dd.MM.yyyy', 104)). "DataSource=" without a space is read like "Data Source=",
// and each execution runs on its own SQLite command, so a command's CommandText may be set anew while
// a reader of it is open.
using System.Collections;
using System.Collections.Generic;
using System.Data.Common;
using System.Globalization;
using System.IO;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    internal static class SqlCeDialekt
    {
        static readonly Regex Convert104 = new Regex(@"CONVERT\s*\(\s*DATETIME\s*,\s*'([^']*)'\s*,\s*104\s*\)",
            RegexOptions.IgnoreCase);

        static readonly string[] Formate104 = { "d.M.yyyy", "d.M.yyyy H:m", "d.M.yyyy H:m:s" };

        // Dates are kept as text "yyyy-MM-dd HH:mm:ss" (the form Mono.Data.Sqlite writes), so they compare in order.
        public static string Uebersetze(string sql)
        {
            return Convert104.Replace(sql, m => "'" + DateTime.ParseExact(m.Groups[1].Value.Trim(), Formate104,
                CultureInfo.InvariantCulture, DateTimeStyles.None).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) + "'");
        }
    }

    /// <summary>
    /// This exception holds only a message and an inner exception; SQL Server CE's SqlCeException
    /// also has NativeError and an Errors collection, which are missing here.
    /// </summary>
    public class SqlCeException : DbException
    {
        public SqlCeException(string message, Exception inner = null) : base(message, inner)
        {
        }
    }

    public sealed class SqlCeConnection : DbConnection
    {
        string connectionString = "";
        SqliteConnection inner;

        public SqlCeConnection()
        {
        }

        public SqlCeConnection(string connectionString)
        {
            ConnectionString = connectionString;
        }

        internal SqliteConnection Inner { get { return inner; } }

        /// <summary>The file named by "Data Source=" or "DataSource=" (quotes allowed).</summary>
        internal static string Datei(string connectionString)
        {
            DbConnectionStringBuilder b = new DbConnectionStringBuilder();
            b.ConnectionString = connectionString ?? "";
            object wert;
            if (b.TryGetValue("Data Source", out wert) || b.TryGetValue("DataSource", out wert))
                return (string)wert;
            throw new ArgumentException("Keine Data Source in: " + connectionString);
        }

        public override string ConnectionString
        {
            get { return connectionString; }
            set { connectionString = value ?? ""; }
        }

        public override string Database { get { return ""; } }
        public override string DataSource { get { return Datei(connectionString); } }
        /// <summary>
        /// This reports the SQLite library's version string, not a SQL Server CE version.
        /// </summary>
        public override string ServerVersion { get { return inner == null ? "" : inner.ServerVersion; } }

        public override ConnectionState State
        {
            get { return inner == null ? ConnectionState.Closed : inner.State; }
        }

        public override void Open()
        {
            if (State == ConnectionState.Open)
                throw new InvalidOperationException("Die Verbindung ist schon offen.");
            string datei = DataSource;
            if (!File.Exists(datei))
                throw new SqlCeException("The database file cannot be found. [ Data Source = " + datei + " ]");
            SqliteConnectionStringBuilder b = new SqliteConnectionStringBuilder();
            b.DataSource = datei;
            b.DefaultTimeout = 10;
            inner = new SqliteConnection(b.ConnectionString);
            inner.Open();
        }

        public override void Close()
        {
            if (inner != null)
                inner.Close();
            inner = null;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
                Close();
            base.Dispose(disposing);
        }

        public override void ChangeDatabase(string databaseName)
        {
            throw new NotSupportedException();
        }

        /// <summary>
        /// Transactions are not available in this stub: BeginTransaction throws
        /// NotSupportedException, while SQL Server CE starts a transaction on the connection.
        /// </summary>
        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            throw new NotSupportedException();
        }

        protected override DbCommand CreateDbCommand()
        {
            return new SqlCeCommand("", this);
        }
    }

    public sealed class SqlCeCommand : DbCommand
    {
        string commandText = "";
        readonly SqlCeParameterCollection parameters = new SqlCeParameterCollection();

        public SqlCeCommand()
        {
            CommandType = CommandType.Text;
            UpdatedRowSource = UpdateRowSource.Both;
        }

        public SqlCeCommand(string commandText) : this()
        {
            CommandText = commandText;
        }

        public SqlCeCommand(string commandText, SqlCeConnection connection) : this(commandText)
        {
            Connection = connection;
        }

        public override string CommandText
        {
            get { return commandText; }
            set { commandText = value ?? ""; }
        }

        public override int CommandTimeout { get; set; }
        public override CommandType CommandType { get; set; }
        public override bool DesignTimeVisible { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }

        public new SqlCeConnection Connection { get; set; }
        protected override DbConnection DbConnection
        {
            get { return Connection; }
            set { Connection = (SqlCeConnection)value; }
        }

        protected override DbTransaction DbTransaction { get; set; }

        public new SqlCeParameterCollection Parameters { get { return parameters; } }
        protected override DbParameterCollection DbParameterCollection { get { return parameters; } }

        public override void Cancel()
        {
        }

        public override void Prepare()
        {
        }

        protected override DbParameter CreateDbParameter()
        {
            return new SqlCeParameter();
        }

        // A fresh SQLite command for each execution, with the translated text and the current values.
        SqliteCommand Sqlite()
        {
            if (Connection == null || Connection.State != ConnectionState.Open)
                throw new InvalidOperationException("Der Befehl braucht eine offene Verbindung.");
            SqliteCommand c = Connection.Inner.CreateCommand();
            c.CommandText = SqlCeDialekt.Uebersetze(commandText);
            foreach (SqlCeParameter p in parameters)
                c.Parameters.Add(new SqliteParameter(p.ParameterName, p.Value ?? DBNull.Value));
            return c;
        }

        public override int ExecuteNonQuery()
        {
            try
            {
                using (SqliteCommand c = Sqlite())
                    return c.ExecuteNonQuery();
            }
            catch (SqliteException e)
            {
                // The message is SQLite's own text, not SQL Server CE's, so code that matches SQL
                // Server CE error texts will not find them here.
                throw new SqlCeException(e.Message, e);
            }
        }

        public override object ExecuteScalar()
        {
            try
            {
                using (SqliteCommand c = Sqlite())
                    return c.ExecuteScalar();
            }
            catch (SqliteException e)
            {
                throw new SqlCeException(e.Message, e);
            }
        }

        public new SqlCeDataReader ExecuteReader()
        {
            return ExecuteReader(CommandBehavior.Default);
        }

        public new SqlCeDataReader ExecuteReader(CommandBehavior behavior)
        {
            try
            {
                return new SqlCeDataReader(Sqlite().ExecuteReader(behavior));
            }
            catch (SqliteException e)
            {
                throw new SqlCeException(e.Message, e);
            }
        }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            return ExecuteReader(behavior);
        }
    }

    public sealed class SqlCeParameter : DbParameter
    {
        public SqlCeParameter()
        {
            Direction = ParameterDirection.Input;
            SourceVersion = DataRowVersion.Current;
            SourceColumn = "";
            ParameterName = "";
        }

        public SqlCeParameter(string parameterName, object value) : this()
        {
            ParameterName = parameterName;
            Value = value;
        }

        public override DbType DbType { get; set; }
        public override ParameterDirection Direction { get; set; }
        public override bool IsNullable { get; set; }
        public override string ParameterName { get; set; }
        public override int Size { get; set; }
        public override string SourceColumn { get; set; }
        public override bool SourceColumnNullMapping { get; set; }
        public override DataRowVersion SourceVersion { get; set; }
        public override object Value { get; set; }

        public override void ResetDbType()
        {
            DbType = DbType.String;
        }
    }

    public sealed class SqlCeParameterCollection : DbParameterCollection
    {
        readonly List<SqlCeParameter> liste = new List<SqlCeParameter>();

        public SqlCeParameter Add(SqlCeParameter value)
        {
            liste.Add(value);
            return value;
        }

        public SqlCeParameter AddWithValue(string parameterName, object value)
        {
            return Add(new SqlCeParameter(parameterName, value));
        }

        public new SqlCeParameter this[int index]
        {
            get { return liste[index]; }
            set { liste[index] = value; }
        }

        public new SqlCeParameter this[string parameterName]
        {
            get { return liste[IndexOf(parameterName)]; }
            set { liste[IndexOf(parameterName)] = value; }
        }

        public override int Add(object value)
        {
            liste.Add((SqlCeParameter)value);
            return liste.Count - 1;
        }

        public override void AddRange(Array values)
        {
            foreach (object o in values)
                Add(o);
        }

        public override void Clear() { liste.Clear(); }
        public override bool Contains(object value) { return liste.Contains((SqlCeParameter)value); }
        public override bool Contains(string value) { return IndexOf(value) >= 0; }
        public override void CopyTo(Array array, int index) { ((ICollection)liste).CopyTo(array, index); }
        public override int Count { get { return liste.Count; } }
        public override IEnumerator GetEnumerator() { return liste.GetEnumerator(); }
        public override int IndexOf(object value) { return liste.IndexOf((SqlCeParameter)value); }

        public override int IndexOf(string parameterName)
        {
            return liste.FindIndex(p => string.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase));
        }

        public override void Insert(int index, object value) { liste.Insert(index, (SqlCeParameter)value); }
        public override bool IsFixedSize { get { return false; } }
        public override bool IsReadOnly { get { return false; } }
        public override bool IsSynchronized { get { return false; } }
        public override void Remove(object value) { liste.Remove((SqlCeParameter)value); }
        public override void RemoveAt(int index) { liste.RemoveAt(index); }
        public override void RemoveAt(string parameterName) { liste.RemoveAt(IndexOf(parameterName)); }
        public override object SyncRoot { get { return liste; } }
        protected override DbParameter GetParameter(int index) { return liste[index]; }
        protected override DbParameter GetParameter(string parameterName) { return this[parameterName]; }
        protected override void SetParameter(int index, DbParameter value) { liste[index] = (SqlCeParameter)value; }
        protected override void SetParameter(string parameterName, DbParameter value) { this[parameterName] = (SqlCeParameter)value; }
    }

    public sealed class SqlCeDataReader : DbDataReader
    {
        readonly SqliteDataReader r;

        internal SqlCeDataReader(SqliteDataReader r)
        {
            this.r = r;
        }

        public override void Close() { r.Close(); }
        public override int Depth { get { return r.Depth; } }
        public override int FieldCount { get { return r.FieldCount; } }
        public override bool HasRows { get { return r.HasRows; } }
        public override bool IsClosed { get { return r.IsClosed; } }
        public override int RecordsAffected { get { return r.RecordsAffected; } }
        public override object this[int ordinal] { get { return r[ordinal]; } }
        public override object this[string name] { get { return r[name]; } }
        public override bool GetBoolean(int ordinal) { return r.GetBoolean(ordinal); }
        public override byte GetByte(int ordinal) { return r.GetByte(ordinal); }
        public override long GetBytes(int ordinal, long dataOffset, byte[] buffer, int bufferOffset, int length) { return r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length); }
        public override char GetChar(int ordinal) { return r.GetChar(ordinal); }
        public override long GetChars(int ordinal, long dataOffset, char[] buffer, int bufferOffset, int length) { return r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length); }
        public override string GetDataTypeName(int ordinal) { return r.GetDataTypeName(ordinal); }
        public override DateTime GetDateTime(int ordinal) { return r.GetDateTime(ordinal); }
        public override decimal GetDecimal(int ordinal) { return r.GetDecimal(ordinal); }
        public override double GetDouble(int ordinal) { return r.GetDouble(ordinal); }
        public override IEnumerator GetEnumerator() { return r.GetEnumerator(); }
        public override Type GetFieldType(int ordinal) { return r.GetFieldType(ordinal); }
        public override float GetFloat(int ordinal) { return r.GetFloat(ordinal); }
        public override Guid GetGuid(int ordinal) { return r.GetGuid(ordinal); }
        public override short GetInt16(int ordinal) { return r.GetInt16(ordinal); }
        public override int GetInt32(int ordinal) { return r.GetInt32(ordinal); }
        public override long GetInt64(int ordinal) { return r.GetInt64(ordinal); }
        public override string GetName(int ordinal) { return r.GetName(ordinal); }
        public override int GetOrdinal(string name) { return r.GetOrdinal(name); }
        public override DataTable GetSchemaTable() { return r.GetSchemaTable(); }
        public override string GetString(int ordinal) { return r.GetString(ordinal); }
        public override object GetValue(int ordinal) { return r.GetValue(ordinal); }
        public override int GetValues(object[] values) { return r.GetValues(values); }
        public override bool IsDBNull(int ordinal) { return r.IsDBNull(ordinal); }
        public override bool NextResult() { return r.NextResult(); }
        public override bool Read() { return r.Read(); }
    }

    public sealed class SqlCeDataAdapter : DbDataAdapter
    {
        public SqlCeDataAdapter()
        {
        }

        public SqlCeDataAdapter(SqlCeCommand selectCommand)
        {
            SelectCommand = selectCommand;
        }

        public new SqlCeCommand SelectCommand
        {
            get { return (SqlCeCommand)base.SelectCommand; }
            set { base.SelectCommand = value; }
        }

        public event EventHandler<RowUpdatingEventArgs> RowUpdating;

        protected override void OnRowUpdating(RowUpdatingEventArgs value)
        {
            EventHandler<RowUpdatingEventArgs> h = RowUpdating;
            if (h != null)
                h(this, value);
        }
    }

    /// <summary>Makes the INSERT, UPDATE and DELETE commands of an adapter from its SELECT (one table with a key).</summary>
    public sealed class SqlCeCommandBuilder : DbCommandBuilder
    {
        public SqlCeCommandBuilder(SqlCeDataAdapter adapter)
        {
            QuotePrefix = "[";
            QuoteSuffix = "]";
            DataAdapter = adapter;
        }

        protected override void ApplyParameterInfo(DbParameter parameter, DataRow row, StatementType statementType, bool whereClause)
        {
        }

        protected override string GetParameterName(int parameterOrdinal)
        {
            return "@p" + parameterOrdinal;
        }

        protected override string GetParameterName(string parameterName)
        {
            return "@" + parameterName;
        }

        protected override string GetParameterPlaceholder(int parameterOrdinal)
        {
            return "@p" + parameterOrdinal;
        }

        void Handler(object sender, RowUpdatingEventArgs e)
        {
            RowUpdatingHandler(e);
        }

        protected override void SetRowUpdatingHandler(DbDataAdapter adapter)
        {
            // The base class calls this once to hook the adapter and once to unhook it.
            SqlCeDataAdapter a = (SqlCeDataAdapter)adapter;
            if (a == DataAdapter)
                a.RowUpdating -= Handler;
            else
                a.RowUpdating += Handler;
        }
    }

    /// <summary>Makes a new, empty database file.</summary>
    public sealed class SqlCeEngine : IDisposable
    {
        public SqlCeEngine(string connectionString)
        {
            LocalConnectionString = connectionString;
        }

        public string LocalConnectionString { get; set; }

        public void CreateDatabase()
        {
            string datei = SqlCeConnection.Datei(LocalConnectionString);
            if (File.Exists(datei))
                throw new SqlCeException("The database file already exists. [ Data Source = " + datei + " ]");
            SqliteConnection.CreateFile(datei);
        }

        public void Dispose()
        {
        }
    }
}
