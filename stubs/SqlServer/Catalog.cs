// Stand-in for SQL Server (see Program.cs): one session's open catalog, a SQLite file run through
// Mono.Data.Sqlite. A query's columns get the types the Access branch's DataTables have (stubs/OleDb reads
// the same schema): text as nvarchar, INTEGER as int, DECIMAL and other declared numbers as decimal, REAL as
// float, DATE/TIME as datetime, BLOB as varbinary; a computed column (no declared type) is text when it holds
// text and decimal otherwise (a SUM over no rows is NULL). Text written into a number column is stored as the
// number it spells, as SQL Server converts it, and such text in an older file is read as that number, or NULL.
// SQLite's errors come back as SQL Server's numbers and messages.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Reflection;
using System.Text.RegularExpressions;
using Mono.Data.Sqlite;

namespace SqlServer
{
    enum ColumnType { Text, Int, BigInt, Decimal, Float, DateTime, Binary }

    sealed class Column
    {
        public string Name;
        public ColumnType Type;
        public int Scale;
    }

    sealed class Result
    {
        /// <summary>Null for a statement that returns no rows.</summary>
        public List<Column> Columns;
        public List<object[]> Rows = new List<object[]>();
        public int RowsAffected;
    }

    sealed class Catalog : IDisposable
    {
        // Mono.Data.Sqlite converts a stored value to the column's declared type; the storage class of each
        // value tells what was really stored.
        static readonly MethodInfo StorageOf = typeof(SqliteDataReader).GetMethod("GetSQLiteType", BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
        static readonly FieldInfo AffinityOf = StorageOf.ReturnType.GetField("Affinity", BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);

        public readonly string Name;
        readonly SqliteConnection connection;

        public Catalog(string name, string file)
        {
            Name = name;
            connection = new SqliteConnection("Data Source=" + file + ";Version=3");
            connection.Open();
            using (var cmd = new SqliteCommand("PRAGMA busy_timeout = 10000", connection)) cmd.ExecuteNonQuery();
            ConvertOnWrite();
        }

        static Catalog()
        {
            SqliteFunction.RegisterFunction(typeof(TextNumber));
        }

        /// <summary>SQL Server converts text written into a number column ('$1,160.50' into money); SQLite keeps any
        /// text that isn't a plain number. Temporary triggers of this connection convert it after each INSERT and UPDATE.</summary>
        void ConvertOnWrite()
        {
            var triggers = new System.Text.StringBuilder();
            using (var cmd = new SqliteCommand("SELECT m.name, group_concat('[' || p.name || '] = textnumber([' || p.name || '])'), group_concat('typeof(NEW.[' || p.name || ']) = ''text''', ' OR ') " +
                "FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table' AND p.pk = 0 AND p.type <> '' AND upper(p.type) NOT GLOB '*CHAR*' " +
                "AND upper(p.type) NOT GLOB '*CLOB*' AND upper(p.type) NOT GLOB '*TEXT*' AND upper(p.type) NOT GLOB '*BLOB*' GROUP BY m.name", connection))
            using (SqliteDataReader reader = cmd.ExecuteReader())
                while (reader.Read())
                    foreach (string action in new[] { "INSERT", "UPDATE" })
                        triggers.AppendFormat("CREATE TEMP TRIGGER [number {0} {1}] AFTER {0} ON main.[{1}] WHEN {3} BEGIN UPDATE [{1}] SET {2} WHERE rowid = NEW.rowid; END;", action, reader.GetString(0), reader.GetString(1), reader.GetString(2));
            if (triggers.Length == 0) return;
            using (var cmd = new SqliteCommand(triggers.ToString(), connection)) cmd.ExecuteNonQuery();
        }

        /// <summary>textnumber(x): text that SQL Server reads as a number (money's '$' and ',' included), as that number; else x.</summary>
        [SqliteFunction(Name = "textnumber", Arguments = 1, FuncType = FunctionType.Scalar)]
        sealed class TextNumber : SqliteFunction
        {
            public override object Invoke(object[] args)
            {
                decimal n;
                var s = args[0] as string;
                return s != null && decimal.TryParse(s.Replace("$", ""), NumberStyles.Any, CultureInfo.InvariantCulture, out n) ? n.ToString(CultureInfo.InvariantCulture) : args[0];
            }
        }

        public void Dispose()
        {
            connection.Dispose();
        }

        public Result Execute(string statement, IDictionary<string, object> parameters)
        {
            var values = new List<object>();
            string sql = TSql.ToSqlite(statement, parameters, values);
            var result = new Result();
            try
            {
                using (var cmd = new SqliteCommand(sql, connection))
                {
                    for (int i = 0; i < values.Count; i++) cmd.Parameters.Add(new SqliteParameter("@p" + i, ToSqlite(values[i])));
                    using (SqliteDataReader reader = cmd.ExecuteReader())
                    {
                        int n = reader.FieldCount;
                        if (n > 0)
                        {
                            while (reader.Read())
                            {
                                var row = new object[n];
                                for (int i = 0; i < n; i++) row[i] = Raw(reader, i);
                                result.Rows.Add(row);
                            }
                            result.Columns = new List<Column>();
                            for (int i = 0; i < n; i++) result.Columns.Add(Describe(reader.GetName(i), reader.GetDataTypeName(i), result.Rows, i));
                        }
                        reader.Close();
                        result.RowsAffected = Math.Max(0, reader.RecordsAffected);
                    }
                }
            }
            catch (SqliteException e)
            {
                throw Translate(e);
            }
            return result;
        }

        /// <summary>A parameter's value as SQLite stores it (decimals as their exact text, datetimes as ISO text).</summary>
        static object ToSqlite(object v)
        {
            if (v is decimal) return ((decimal)v).ToString(CultureInfo.InvariantCulture);
            if (v is bool) return (bool)v ? 1L : 0L;
            if (v is DateTime) return ((DateTime)v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture);
            return v;
        }

        static object Raw(SqliteDataReader reader, int i)
        {
            if (reader.IsDBNull(i)) return DBNull.Value;
            switch ((TypeAffinity)AffinityOf.GetValue(StorageOf.Invoke(reader, new object[] { i })))
            {
                case TypeAffinity.Int64: return reader.GetInt64(i);
                case TypeAffinity.Double: return reader.GetDouble(i);
                case TypeAffinity.Text: return reader.GetString(i);
                default:
                    var bytes = new byte[reader.GetBytes(i, 0, null, 0, 0)];
                    reader.GetBytes(i, 0, bytes, 0, bytes.Length);
                    return bytes;
            }
        }

        /// <summary>The column's type, and its rows' values converted to it.</summary>
        static Column Describe(string name, string declared, List<object[]> rows, int i)
        {
            // SQLite names an expression without an alias by its text; SQL Server leaves it unnamed.
            if (!Regex.IsMatch(name, @"^[\w ]*$")) name = "";
            var c = new Column { Name = name, Type = TypeOf(declared, rows, i) };
            foreach (object[] row in rows)
            {
                object v = Convert(row[i], c.Type);
                if (v is long && c.Type == ColumnType.Int)
                {
                    if ((long)v < int.MinValue || (long)v > int.MaxValue) c.Type = ColumnType.BigInt;
                }
                row[i] = v;
                if (v is decimal) c.Scale = Math.Max(c.Scale, (decimal.GetBits((decimal)v)[3] >> 16) & 0xFF);
            }
            if (c.Type == ColumnType.Int)
                foreach (object[] row in rows) if (row[i] is long) row[i] = (int)(long)row[i];
            return c;
        }

        static ColumnType TypeOf(string declared, List<object[]> rows, int i)
        {
            string t = (declared ?? "").ToUpperInvariant();
            if (t.Contains("CHAR") || t.Contains("TEXT") || t.Contains("MEMO") || t.Contains("CLOB")) return ColumnType.Text;
            if (t.Contains("INT") || t.Contains("COUNTER")) return ColumnType.Int;
            if (t.Contains("BLOB") || t.Contains("BINARY") || t.Contains("IMAGE") || t.Contains("OLE")) return ColumnType.Binary;
            if (t.Contains("DOUB") || t.Contains("FLOA") || t.Contains("REAL")) return ColumnType.Float;
            if (t.Contains("DATE") || t.Contains("TIME")) return ColumnType.DateTime;
            if (t != "") return ColumnType.Decimal;
            foreach (object[] row in rows)
            {
                if (row[i] is string) return ColumnType.Text;
                if (row[i] is byte[]) return ColumnType.Binary;
            }
            return ColumnType.Decimal;
        }

        static object Convert(object v, ColumnType type)
        {
            if (v is DBNull) return v;
            switch (type)
            {
                case ColumnType.Text:
                    if (v is byte[]) return DBNull.Value;
                    return System.Convert.ToString(v, CultureInfo.InvariantCulture);
                case ColumnType.Binary:
                    return v is byte[] ? v : DBNull.Value;
            }
            if (v is byte[]) return DBNull.Value;
            if (v is string)
            {
                string s = (string)v;
                if (type == ColumnType.DateTime)
                {
                    DateTime d;
                    if (DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, out d) || DateTime.TryParse(s, out d)) return d;
                    return DBNull.Value;
                }
                decimal number;
                if (!decimal.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, out number) && !decimal.TryParse(s, NumberStyles.Any, CultureInfo.CurrentCulture, out number))
                    return DBNull.Value;
                v = number;
            }
            try
            {
                switch (type)
                {
                    case ColumnType.Int: return System.Convert.ToInt64(v, CultureInfo.InvariantCulture);
                    case ColumnType.Float: return System.Convert.ToDouble(v, CultureInfo.InvariantCulture);
                    case ColumnType.DateTime: return DateTime.FromOADate(System.Convert.ToDouble(v, CultureInfo.InvariantCulture));
                    default: return System.Convert.ToDecimal(v, CultureInfo.InvariantCulture);
                }
            }
            catch (Exception e) when (e is OverflowException || e is InvalidCastException || e is ArgumentException)
            {
                return DBNull.Value;
            }
        }

        /// <summary>SQLite's error as the one SQL Server gives for the same fault.</summary>
        static SqlError Translate(SqliteException e)
        {
            string message = Regex.Replace(e.Message, @"^SQLite error\s*", "").Trim();
            Match m;
            if ((m = Regex.Match(message, @"^no such table: (?:\w+\.)?(.+)$")).Success)
                return new SqlError(208, "Invalid object name '" + m.Groups[1].Value + "'.");
            if ((m = Regex.Match(message, @"^no such column: (.+)$")).Success || (m = Regex.Match(message, @"^table \S+ has no column named (.+)$")).Success)
                return new SqlError(207, "Invalid column name '" + m.Groups[1].Value + "'.");
            if ((m = Regex.Match(message, @"^near ""(.*)"": syntax error")).Success)
                return new SqlError(102, "Incorrect syntax near '" + m.Groups[1].Value + "'.", 15);
            if ((m = Regex.Match(message, @"^(?:table|view) (\S+) already exists")).Success)
                return new SqlError(2714, "There is already an object named '" + m.Groups[1].Value + "' in the database.");
            if ((m = Regex.Match(message, @"^duplicate column name: (.+)$")).Success)
                return new SqlError(2705, "Column names in each table must be unique. Column name '" + m.Groups[1].Value + "' is specified more than once.");
            if (message.StartsWith("database is locked", StringComparison.Ordinal))
                return new SqlError(1222, "Lock request time out period exceeded.");
            return new SqlError(50000, message);
        }
    }
}
