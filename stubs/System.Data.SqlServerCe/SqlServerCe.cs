// Stand-in for SQL Server Compact's System.Data.SqlServerCe, which is Windows-only native code.
// It keeps the called members only and hands storage and SQL to SQLite (Debian's Mono.Data.Sqlite).
// Its own work: "DataSource=<path>" connection strings, a file that must exist before Open and
// must not exist before CreateDatabase, and the SQL Server Compact forms that SQLite lacks:
// "int IDENTITY (seed, step) Primary Key" and "SELECT TOP n". All other SQL passes through.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Globalization;
using System.IO;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace System.Data.SqlServerCe
{
    public class SqlCeConnection : DbConnection
    {
        private string connectionString = "";
        internal SqliteConnection Inner;

        public SqlCeConnection() { }
        public SqlCeConnection(string connectionString) { ConnectionString = connectionString; }

        public override string ConnectionString
        {
            get { return connectionString; }
            set { connectionString = value ?? ""; }
        }

        // The data file's path, as SQL Server Compact gives it.
        public override string Database { get { return DataFile(connectionString); } }
        public override string DataSource { get { return Database; } }
        public override string ServerVersion { get { return "3.5"; } }
        public override ConnectionState State
        {
            get { return Inner == null ? ConnectionState.Closed : Inner.State; }
        }

        internal static string DataFile(string connectionString)
        {
            foreach (string part in connectionString.Split(';'))
            {
                int eq = part.IndexOf('=');
                if (eq > 0 && part.Substring(0, eq).Replace(" ", "").ToLowerInvariant() == "datasource")
                    return part.Substring(eq + 1).Trim();
            }
            return "";
        }

        public override void Open()
        {
            string file = OnDisk(Database);
            if (!File.Exists(file))
                throw new InvalidOperationException("The database file cannot be found. Path = " + Database);
            // Only the data source is read from the connection string; any other keyword, such as
            // a password, is ignored here, unlike SQL Server Compact, which applies them.
            Inner = new SqliteConnection("Data Source=" + file);
            Inner.Open();
        }

        // A file name on Windows ignores case: find the file's spelling on disk.
        private static string OnDisk(string file)
        {
            string path = "/";
            foreach (string part in Path.GetFullPath(file.Replace('\\', '/')).Split('/'))
            {
                if (part.Length == 0) continue;
                string found = null;
                if (Directory.Exists(path))
                    foreach (string entry in Directory.GetFileSystemEntries(path))
                        if (string.Equals(Path.GetFileName(entry), part, StringComparison.OrdinalIgnoreCase))
                            found = entry;
                path = found ?? Path.Combine(path, part);
            }
            return path;
        }

        public override void Close()
        {
            if (Inner != null)
            {
                Inner.Close();
                Inner = null;
            }
        }

        public override void ChangeDatabase(string databaseName) { throw new NotSupportedException(); }

        protected override DbTransaction BeginDbTransaction(IsolationLevel isolationLevel)
        {
            // The isolation level argument is ignored and SQLite's default transaction is begun,
            // unlike SQL Server Compact, which begins the transaction at the level asked for.
            return new SqlCeTransaction(this, Inner.BeginTransaction());
        }

        protected override DbCommand CreateDbCommand() { return new SqlCeCommand("", this); }

        protected override void Dispose(bool disposing)
        {
            if (disposing) Close();
            base.Dispose(disposing);
        }
    }

    public class SqlCeTransaction : DbTransaction
    {
        private readonly SqlCeConnection connection;
        internal readonly SqliteTransaction Inner;

        internal SqlCeTransaction(SqlCeConnection connection, SqliteTransaction inner)
        {
            this.connection = connection;
            Inner = inner;
        }

        protected override DbConnection DbConnection { get { return connection; } }
        public override IsolationLevel IsolationLevel { get { return Inner.IsolationLevel; } }
        public override void Commit() { Inner.Commit(); }
        public override void Rollback() { Inner.Rollback(); }
    }

    public class SqlCeParameter : DbParameter
    {
        public SqlCeParameter() { }

        public SqlCeParameter(string parameterName, SqlDbType dbType, int size, ParameterDirection direction,
            bool isNullable, byte precision, byte scale, string sourceColumn, DataRowVersion sourceVersion, object value)
        {
            // The dbType, precision and scale arguments are dropped here and DbType keeps its
            // default, unlike SQL Server Compact, which sets the parameter's type, precision and
            // scale from them.
            ParameterName = parameterName;
            Size = size;
            Direction = direction;
            IsNullable = isNullable;
            SourceColumn = sourceColumn;
            SourceVersion = sourceVersion;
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
        public override void ResetDbType() { }
    }

    public class SqlCeParameterCollection : DbParameterCollection
    {
        private readonly List<DbParameter> items = new List<DbParameter>();

        public override int Count { get { return items.Count; } }
        public override object SyncRoot { get { return items; } }
        public override int Add(object value) { items.Add((DbParameter)value); return items.Count - 1; }
        public override void AddRange(Array values) { foreach (object value in values) Add(value); }
        public override void Clear() { items.Clear(); }
        public override bool Contains(object value) { return items.Contains((DbParameter)value); }
        public override bool Contains(string value) { return IndexOf(value) >= 0; }
        public override void CopyTo(Array array, int index) { ((ICollection)items).CopyTo(array, index); }
        public override IEnumerator GetEnumerator() { return items.GetEnumerator(); }
        public override int IndexOf(object value) { return items.IndexOf((DbParameter)value); }
        public override int IndexOf(string parameterName) { return items.FindIndex(p => p.ParameterName == parameterName); }
        public override void Insert(int index, object value) { items.Insert(index, (DbParameter)value); }
        public override void Remove(object value) { items.Remove((DbParameter)value); }
        public override void RemoveAt(int index) { items.RemoveAt(index); }
        public override void RemoveAt(string parameterName) { items.RemoveAt(IndexOf(parameterName)); }
        protected override DbParameter GetParameter(int index) { return items[index]; }
        protected override DbParameter GetParameter(string parameterName) { return items[IndexOf(parameterName)]; }
        protected override void SetParameter(int index, DbParameter value) { items[index] = value; }
        protected override void SetParameter(string parameterName, DbParameter value) { items[IndexOf(parameterName)] = value; }
    }

    public class SqlCeCommand : DbCommand
    {
        private readonly SqlCeParameterCollection parameters = new SqlCeParameterCollection();

        public SqlCeCommand() { UpdatedRowSource = UpdateRowSource.None; }
        public SqlCeCommand(string commandText, SqlCeConnection connection) : this()
        {
            CommandText = commandText;
            Connection = connection;
        }
        public SqlCeCommand(string commandText, SqlCeConnection connection, SqlCeTransaction transaction)
            : this(commandText, connection)
        {
            Transaction = transaction;
        }

        public override string CommandText { get; set; }
        public override int CommandTimeout { get; set; }
        public override CommandType CommandType { get; set; }
        public override UpdateRowSource UpdatedRowSource { get; set; }
        public override bool DesignTimeVisible { get; set; }
        public new SqlCeConnection Connection { get; set; }
        public new SqlCeTransaction Transaction { get; set; }

        protected override DbConnection DbConnection
        {
            get { return Connection; }
            set { Connection = (SqlCeConnection)value; }
        }
        protected override DbTransaction DbTransaction
        {
            get { return Transaction; }
            set { Transaction = (SqlCeTransaction)value; }
        }
        protected override DbParameterCollection DbParameterCollection { get { return parameters; } }

        public override void Cancel() { }
        /// <summary>
        /// Prepare does nothing in this stub, unlike SQL Server Compact, which prepares the command
        /// on the data source.
        /// </summary>
        public override void Prepare() { }
        protected override DbParameter CreateDbParameter() { return new SqlCeParameter(); }

        private static readonly Regex Identity = new Regex(
            @"(\w+)\s+int\s+IDENTITY\s*\(\s*(-?\d+)\s*,\s*(-?\d+)\s*\)\s*Primary\s+Key", RegexOptions.IgnoreCase);
        private static readonly Regex CreateTable = new Regex(@"^\s*create\s+table\s+\[?(\w+)\]?", RegexOptions.IgnoreCase);
        private static readonly Regex Top = new Regex(@"^(\s*SELECT\s+)TOP\s+(\d+)\s+(.*)$",
            RegexOptions.IgnoreCase | RegexOptions.Singleline);

        // Runs one statement on SQLite, in SQLite's own SQL.
        private SqliteCommand Build(string sql)
        {
            if (Connection == null || Connection.Inner == null)
                throw new InvalidOperationException("ExecuteReader requires an open and available Connection.");
            SqliteCommand cmd = new SqliteCommand(sql, Connection.Inner);
            if (Transaction != null) cmd.Transaction = Transaction.Inner;
            foreach (DbParameter p in parameters)
                cmd.Parameters.Add(new SqliteParameter(p.ParameterName, p.Value ?? DBNull.Value));
            return cmd;
        }

        private string Translate()
        {
            return Top.Replace(CommandText, "$1$3 LIMIT $2");
        }

        public override int ExecuteNonQuery()
        {
            Match identity = Identity.Match(CommandText);
            if (!identity.Success)
            {
                using (SqliteCommand cmd = Build(Translate()))
                    return cmd.ExecuteNonQuery();
            }
            // SQLite never numbers rows below 1, so the next ident is kept in a table of its own
            // and a trigger gives it to each new row: the first row gets the seed, and no number
            // comes back after a delete, as with an identity column.
            string table = CreateTable.Match(CommandText).Groups[1].Value;
            string column = identity.Groups[1].Value;
            string sql = Identity.Replace(CommandText, "$1 INTEGER PRIMARY KEY", 1) + ";"
                + "CREATE TABLE IF NOT EXISTS SqlCeIdentity (TableName nvarchar(128) PRIMARY KEY, NextValue INTEGER, Step INTEGER);"
                + "INSERT INTO SqlCeIdentity VALUES ('" + table + "', " + identity.Groups[2].Value + ", " + identity.Groups[3].Value + ");"
                + "CREATE TRIGGER [" + table + "_identity] AFTER INSERT ON [" + table + "] BEGIN "
                + "UPDATE [" + table + "] SET " + column + " = (SELECT NextValue FROM SqlCeIdentity WHERE TableName = '" + table + "') WHERE rowid = NEW.rowid; "
                + "UPDATE SqlCeIdentity SET NextValue = NextValue + Step WHERE TableName = '" + table + "'; END";
            using (SqliteCommand cmd = Build(sql))
                return cmd.ExecuteNonQuery();
        }

        public override object ExecuteScalar()
        {
            using (SqliteCommand cmd = Build(Translate()))
                return cmd.ExecuteScalar();
        }

        public new SqlCeDataReader ExecuteReader()
        {
            return new SqlCeDataReader(Build(Translate()).ExecuteReader(), CommandText);
        }

        protected override DbDataReader ExecuteDbDataReader(CommandBehavior behavior)
        {
            // This path hands back SQLite's own reader, with none of SqlCeDataReader's spelling or
            // rounding, unlike SQL Server Compact, which returns a SqlCeDataReader here too.
            return Build(Translate()).ExecuteReader(behavior);
        }
    }

    /// <summary>
    /// The reader derives from nothing but IDisposable and offers only a few members, unlike SQL
    /// Server Compact's SqlCeDataReader, which is a full DbDataReader.
    /// </summary>
    public class SqlCeDataReader : IDisposable
    {
        private readonly SqliteDataReader inner;
        private readonly string commandText;

        internal SqlCeDataReader(SqliteDataReader inner, string commandText)
        {
            this.inner = inner;
            this.commandText = commandText;
        }

        public int FieldCount { get { return inner.FieldCount; } }
        public bool Read() { return inner.Read(); }
        public void Close() { inner.Close(); }
        public void Dispose() { inner.Dispose(); }

        // SQL Server Compact names a column as the query spells it; SQLite gives the table's spelling.
        public string GetName(int i)
        {
            string name = inner.GetName(i);
            Match spelled = Regex.Match(commandText, @"(?<=[\s,.\]])" + Regex.Escape(name) + @"\b", RegexOptions.IgnoreCase);
            return spelled.Success ? spelled.Value : name;
        }

        // Money is fixed-point with four decimal places; SQLite sums it as a double.
        public object GetValue(int i)
        {
            object value = inner.GetValue(i);
            // Every double is turned into a decimal, so a float column also comes back as decimal,
            // unlike SQL Server Compact, which returns a float column as a double.
            if (value is double)
                return Math.Round(Convert.ToDecimal((double)value, CultureInfo.InvariantCulture), 4);
            return value;
        }
    }

    public class SqlCeDataAdapter : DbDataAdapter
    {
        public new SqlCeCommand SelectCommand
        {
            get { return (SqlCeCommand)base.SelectCommand; }
            set { base.SelectCommand = value; }
        }
        public new SqlCeCommand InsertCommand
        {
            get { return (SqlCeCommand)base.InsertCommand; }
            set { base.InsertCommand = value; }
        }
        public new SqlCeCommand UpdateCommand
        {
            get { return (SqlCeCommand)base.UpdateCommand; }
            set { base.UpdateCommand = value; }
        }
        public new SqlCeCommand DeleteCommand
        {
            get { return (SqlCeCommand)base.DeleteCommand; }
            set { base.DeleteCommand = value; }
        }
    }

    public class SqlCeEngine : IDisposable
    {
        private readonly string connectionString;

        public SqlCeEngine(string connectionString) { this.connectionString = connectionString; }

        public void CreateDatabase()
        {
            string file = SqlCeConnection.DataFile(connectionString);
            if (File.Exists(file))
                throw new InvalidOperationException("The database file already exists. Path = " + file);
            // Only the data source is used to make the file; other connection string keywords are
            // ignored here, unlike SQL Server Compact, which applies them to the new database.
            SqliteConnection.CreateFile(file);
        }

        public void Dispose() { }
    }
}
