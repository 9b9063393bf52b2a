// Stand-in for the OLE DB provider (System.Data.OleDb with Jet's text driver), which Mono does not
// implement. Compiled into ZenvaVex.Database off Windows only. On Open, every *.csv file of the
// folder named by "Data Source" becomes a table named as the file in an in-memory SQLite database
// (Mono.Data.Sqlite); committed changes are written back to the files they touched.
using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using Mono.Data.Sqlite;

namespace System.Data.OleDb
{
    internal class OleDbConnection
    {
        static readonly Encoding CsvEncoding = Encoding.GetEncoding("shift_jis");
        readonly string folder;
        readonly bool header;
        readonly Dictionary<string, string> tableFiles = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
        readonly Dictionary<string, List<string>> tableColumns = new Dictionary<string, List<string>>(StringComparer.OrdinalIgnoreCase);
        readonly HashSet<string> changedTables = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        internal SqliteConnection Sqlite;
        internal OleDbTransaction PendingTransaction;

        /// <summary>
        /// Only HDR is read from Extended Properties, and Provider is never checked, unlike
        /// OleDbConnection, which rejects a string without a Provider. Here a missing Extended
        /// Properties key makes the builder indexer throw.
        /// </summary>
        public OleDbConnection(string connectionString)
        {
            var builder = new DbConnectionStringBuilder { ConnectionString = connectionString };
            folder = (string)builder["Data Source"];
            header = true;
            foreach (string property in ((string)builder["Extended Properties"]).Split(';'))
            {
                string[] pair = property.Split('=');
                if (pair.Length == 2 && pair[0].Trim().Equals("HDR", StringComparison.OrdinalIgnoreCase))
                    header = !pair[1].Trim().Equals("NO", StringComparison.OrdinalIgnoreCase);
            }
        }

        /// <summary>
        /// Opening an already open connection silently replaces the SQLite database here, where
        /// OleDbConnection.Open throws InvalidOperationException.
        /// </summary>
        public void Open()
        {
            Sqlite = new SqliteConnection("Data Source=:memory:");
            Sqlite.Open();
            foreach (string file in Directory.GetFiles(folder, "*.csv"))
                LoadTable(file);
            Sqlite.Update += (sender, e) => changedTables.Add(e.Table);
        }

        /// <summary>
        /// On a closed connection Sqlite is null, so this throws NullReferenceException, where
        /// OleDbConnection.BeginTransaction throws InvalidOperationException.
        /// </summary>
        public OleDbTransaction BeginTransaction()
        {
            PendingTransaction = new OleDbTransaction(this, Sqlite.BeginTransaction());
            return PendingTransaction;
        }

        public void Close()
        {
            if (Sqlite == null) return;
            Sqlite.Close();
            Sqlite = null;
            PendingTransaction = null;
        }

        // Called when a change is committed (a transaction's Commit, or a command run outside one).
        internal void WriteChanges()
        {
            foreach (string table in changedTables)
                SaveTable(table);
            changedTables.Clear();
        }

        internal void DiscardChanges()
        {
            changedTables.Clear();
        }

        void LoadTable(string file)
        {
            string table = Path.GetFileName(file);
            List<List<string>> rows = ReadCsv(File.ReadAllText(file, CsvEncoding));
            int width = rows.Count == 0 ? 0 : rows.Max(r => r.Count);
            var names = new List<string>();
            for (int i = 0; i < width; i++)
            {
                string name = header && i < rows[0].Count ? rows[0][i].Trim() : "";
                names.Add(name == "" ? "F" + (i + 1) : name);
            }
            if (header && rows.Count > 0) rows.RemoveAt(0);
            if (width == 0) return;
            tableFiles[table] = file;
            tableColumns[table] = names;

            var columns = new List<string>();
            for (int i = 0; i < width; i++)
            {
                bool numeric = rows.All(r => i >= r.Count || r[i] == "" || IsNumber(r[i]));
                columns.Add(Quote(names[i]) + (numeric ? " NUMERIC" : " TEXT"));
            }
            Run("CREATE TABLE " + Quote(table) + " (" + string.Join(", ", columns) + ")");

            string insert = "INSERT INTO " + Quote(table) + " VALUES ("
                + string.Join(", ", Enumerable.Range(0, width).Select(i => "@p" + i)) + ")";
            using (var command = new SqliteCommand(insert, Sqlite))
            {
                foreach (List<string> row in rows)
                {
                    command.Parameters.Clear();
                    for (int i = 0; i < width; i++)
                    {
                        object value = i < row.Count && row[i] != "" ? (object)row[i] : DBNull.Value;
                        command.Parameters.Add(new SqliteParameter("@p" + i, value));
                    }
                    command.ExecuteNonQuery();
                }
            }
        }

        void SaveTable(string table)
        {
            string file;
            if (!tableFiles.TryGetValue(table, out file)) return;
            List<string> names = tableColumns[table];
            var text = new StringBuilder();
            if (header)
                text.Append(string.Join(",", names.Select(CsvField))).Append("\r\n");
            // Read back as text, so that each value is written as SQLite holds it.
            string select = "SELECT " + string.Join(", ", names.Select(n => "CAST(" + Quote(n) + " AS TEXT)"))
                + " FROM " + Quote(table) + " ORDER BY rowid";
            using (var command = new SqliteCommand(select, Sqlite))
            using (SqliteDataReader reader = command.ExecuteReader())
            {
                while (reader.Read())
                    text.Append(string.Join(",", Enumerable.Range(0, names.Count)
                        .Select(i => CsvField(Convert.ToString(reader.GetValue(i)))))).Append("\r\n");
            }
            File.WriteAllText(file, text.ToString(), CsvEncoding);
        }

        void Run(string sql)
        {
            using (var command = new SqliteCommand(sql, Sqlite)) command.ExecuteNonQuery();
        }

        static bool IsNumber(string text)
        {
            decimal number;
            return decimal.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out number);
        }

        static string Quote(string name)
        {
            return "[" + name + "]";
        }

        static string CsvField(string value)
        {
            if (value.IndexOfAny(new[] { ',', '"', '\r', '\n' }) < 0) return value;
            return "\"" + value.Replace("\"", "\"\"") + "\"";
        }

        // Fields split at commas; a quoted field may hold commas, line breaks and doubled quotes.
        static List<List<string>> ReadCsv(string text)
        {
            var rows = new List<List<string>>();
            var row = new List<string>();
            var field = new StringBuilder();
            bool quoted = false, lineHasData = false;
            for (int i = 0; i < text.Length; i++)
            {
                char c = text[i];
                if (quoted)
                {
                    if (c != '"') field.Append(c);
                    else if (i + 1 < text.Length && text[i + 1] == '"') { field.Append('"'); i++; }
                    else quoted = false;
                }
                else if (c == '"') { quoted = true; lineHasData = true; }
                else if (c == ',') { row.Add(field.ToString()); field.Clear(); lineHasData = true; }
                else if (c == '\r' || c == '\n')
                {
                    if (c == '\r' && i + 1 < text.Length && text[i + 1] == '\n') i++;
                    if (lineHasData || field.Length > 0) { row.Add(field.ToString()); rows.Add(row); }
                    row = new List<string>(); field.Clear(); lineHasData = false;
                }
                else { field.Append(c); lineHasData = true; }
            }
            if (lineHasData || field.Length > 0) { row.Add(field.ToString()); rows.Add(row); }
            return rows;
        }
    }
}
