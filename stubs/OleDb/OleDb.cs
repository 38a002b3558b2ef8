// Stand-in for System.Data.OleDb with the Access database engine, which cannot be had here (and
// which Mono does not implement). Each database file is an SQLite file; the storage is handed on to
// System.Data.SQLite. Only the members the suite calls are here. It is compiled as source into each
// program that uses it, so that it is taken over the framework's types of the same names.
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SQLite;
using System.IO;
using System.Text.RegularExpressions;

namespace System.Data.OleDb
{
    /// <summary>The schema rowsets GetOleDbSchemaTable can give.</summary>
    public static class OleDbSchemaGuid
    {
        public static readonly Guid Columns = Guid.NewGuid();
    }

    /// <summary>A connection to one database file.</summary>
    public class OleDbConnection : IDisposable
    {
        internal readonly SQLiteConnection Sqlite;

        /// <param name="connectionString">Provider=...;Data Source='path'; only the path is used.</param>
        public OleDbConnection(string connectionString)
        {
            DbConnectionStringBuilder parts = new DbConnectionStringBuilder();
            parts.ConnectionString = connectionString;
            SQLiteConnectionStringBuilder sqlite = new SQLiteConnectionStringBuilder();
            sqlite.DataSource = (string)parts["Data Source"];
            sqlite.FailIfMissing = true; // the file must exist, as with the Access engine
            Sqlite = new SQLiteConnection(sqlite.ConnectionString);
        }

        public void Open()
        {
            Sqlite.Open();
        }

        public OleDbCommand CreateCommand()
        {
            return new OleDbCommand(this);
        }

        /// <summary>"Tables": a row with TABLE_NAME for each table, SQLite's own sqlite_ tables left out.</summary>
        public DataTable GetSchema(string collectionName)
        {
            if (collectionName != "Tables")
            {
                throw new NotSupportedException(collectionName);
            }
            DataTable tables = new DataTable();
            using (SQLiteDataAdapter adapter = new SQLiteDataAdapter("SELECT name AS TABLE_NAME FROM sqlite_master " +
                "WHERE type = 'table' AND name NOT LIKE 'sqlite!_%' ESCAPE '!'", Sqlite))
            {
                adapter.Fill(tables);
            }
            return tables;
        }

        /// <summary>Columns: a row with COLUMN_NAME for each column; restrictions are catalog, schema, table, column.</summary>
        public DataTable GetOleDbSchemaTable(Guid schema, object[] restrictions)
        {
            if (schema != OleDbSchemaGuid.Columns)
            {
                throw new NotSupportedException(schema.ToString());
            }
            return Sqlite.GetSchema("Columns", Array.ConvertAll(restrictions, r => r as string));
        }

        public void Dispose()
        {
            Sqlite.Dispose();
        }
    }

    /// <summary>
    /// A statement on a connection. Two forms of Access SQL that name another database file run with
    /// that file attached as "other": a table written [;Database=path].[table], and
    /// SELECT ... INTO [table] IN 'path' FROM ..., which makes the table there with the same column
    /// types and copies the rows.
    /// </summary>
    public class OleDbCommand
    {
        private static readonly Regex OtherDatabaseTable = new Regex(@"\[;Database=([^\]]*)\]\.");
        private static readonly Regex SelectIntoOtherDatabase = new Regex(
            @"^\s*SELECT\s+(.*?)\s+INTO\s+(\[[^\]]*\])\s+IN\s+'((?:[^']|'')*)'\s+(FROM\s.*)$",
            RegexOptions.IgnoreCase | RegexOptions.Singleline);

        private readonly OleDbConnection connection;

        internal OleDbCommand(OleDbConnection connection)
        {
            this.connection = connection;
        }

        public string CommandText { get; set; }

        public int ExecuteNonQuery()
        {
            string sql = CommandText;
            string otherPath = null;
            Match match = SelectIntoOtherDatabase.Match(sql);
            if (match.Success)
            {
                otherPath = match.Groups[3].Value.Replace("''", "'");
                string select = "SELECT " + match.Groups[1].Value + " " + match.Groups[4].Value;
                sql = "CREATE TABLE other." + match.Groups[2].Value + " (" + ColumnsOf(select) + "); " +
                      "INSERT INTO other." + match.Groups[2].Value + " " + select;
            }
            match = OtherDatabaseTable.Match(sql);
            if (match.Success)
            {
                otherPath = match.Groups[1].Value;
                sql = OtherDatabaseTable.Replace(sql, "other.");
            }
            if (otherPath == null)
            {
                return Run(sql, null);
            }
            if (!File.Exists(otherPath))
            {
                throw new FileNotFoundException("Could not find file '" + otherPath + "'.", otherPath);
            }
            Run("ATTACH DATABASE @path AS other", otherPath);
            try
            {
                return Run(sql, null);
            }
            finally
            {
                Run("DETACH DATABASE other", null);
            }
        }

        /// <summary>The column list "[name] declared type, ..." of what a SELECT gives.</summary>
        private string ColumnsOf(string select)
        {
            List<string> columns = new List<string>();
            using (SQLiteCommand command = new SQLiteCommand(select, connection.Sqlite))
            using (SQLiteDataReader reader = command.ExecuteReader(CommandBehavior.SchemaOnly))
            {
                for (int i = 0; i < reader.FieldCount; i++)
                {
                    columns.Add("[" + reader.GetName(i) + "] " + reader.GetDataTypeName(i));
                }
            }
            return string.Join(", ", columns);
        }

        private int Run(string sql, string path)
        {
            using (SQLiteCommand command = new SQLiteCommand(sql, connection.Sqlite))
            {
                if (path != null)
                {
                    command.Parameters.AddWithValue("@path", path);
                }
                return command.ExecuteNonQuery();
            }
        }
    }

    /// <summary>Fills a DataSet from a SELECT on the database file a connection string names.</summary>
    public class OleDbDataAdapter
    {
        private readonly string selectText;
        private readonly OleDbConnection connection;

        public OleDbDataAdapter(string selectText, string connectionString)
        {
            this.selectText = selectText;
            connection = new OleDbConnection(connectionString);
        }

        public int Fill(DataSet dataSet)
        {
            using (SQLiteDataAdapter adapter = new SQLiteDataAdapter(selectText, connection.Sqlite))
            {
                return adapter.Fill(dataSet);
            }
        }
    }
}
