// Stand-in for SQL Server (see Program.cs): one client connection. PRELOGIN is answered without encryption;
// LOGIN7 checks the user and password the server was started with and opens (or first creates) the catalog;
// then SQL batches, sp_executesql RPCs and transaction requests (BeginTransaction, Commit, Rollback) run on the
// catalog and their results, row counts and errors go back as TDS tokens.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServer
{
    /// <summary>
    /// Serves one client connection: Run reads whole messages from the channel and dispatches them
    /// by packet type until the client closes or a login fails, and then disposes the catalog. A
    /// successful login sets the catalog that later batches, RPCs and transaction requests run on,
    /// and the packet size the channel uses from then on. Each reply is built in one TdsWriter and
    /// sent at once. It ends in DONE, or for an RPC in a return status and DONEPROC, and a SqlError
    /// comes back as an ERROR token rather than closing the connection.
    /// </summary>
    sealed class Session
    {
        public const string ServerName = "SQLSTANDIN";
        const byte CmdSelect = 0xC1, CmdInsert = 0xC3, CmdDelete = 0xC4, CmdUpdate = 0xC5;

        readonly TdsChannel channel;
        readonly Server server;
        Catalog catalog;
        long transaction;

        public Session(TdsChannel channel, Server server)
        {
            this.channel = channel;
            this.server = server;
        }

        public void Run()
        {
            try
            {
                byte type;
                byte[] message;
                while ((message = channel.Read(out type)) != null)
                {
                    switch (type)
                    {
                        case PacketType.PreLogin: PreLogin(); break;
                        case PacketType.Login7: if (!Login(message)) return; break;
                        case PacketType.SqlBatch: Batch(message); break;
                        case PacketType.Rpc: Rpc(message); break;
                        case PacketType.TransactionManager: Transaction(message); break;
                        // An attention only gets the acknowledging DONE here, unlike SQL Server,
                        // which stops the current request. Each request has already run to
                        // completion before the next message is read, so nothing is left running
                        // to cancel.
                        case PacketType.Attention:
                            var w = new TdsWriter();
                            w.Done(TdsWriter.TokenDone, TdsWriter.DoneAttention, 0, 0);
                            channel.Send(w.ToArray());
                            break;
                        default:
                            Fail(new SqlError(4002, "The incoming tabular data stream (TDS) protocol stream is incorrect. Message type " + type + " is not supported."));
                            break;
                    }
                }
            }
            finally
            {
                if (catalog != null) catalog.Dispose();
            }
        }

        /// <summary>The server's PRELOGIN options: version, no encryption, no instance, no MARS.</summary>
        void PreLogin()
        {
            var options = new List<KeyValuePair<byte, byte[]>>
            {
                new KeyValuePair<byte, byte[]>(0, new byte[] { 11, 0, 0x0B, 0xB8, 0, 0 }),
                new KeyValuePair<byte, byte[]>(1, new byte[] { 2 }),
                new KeyValuePair<byte, byte[]>(2, new byte[] { 0 }),
                new KeyValuePair<byte, byte[]>(3, new byte[0]),
                new KeyValuePair<byte, byte[]>(4, new byte[] { 0 }),
            };
            var w = new TdsWriter();
            int offset = options.Count * 5 + 1;
            foreach (var o in options)
            {
                w.Byte(o.Key);
                w.Byte((byte)(offset >> 8)); w.Byte((byte)offset);
                w.Byte((byte)(o.Value.Length >> 8)); w.Byte((byte)o.Value.Length);
                offset += o.Value.Length;
            }
            w.Byte(0xFF);
            foreach (var o in options) w.Bytes(o.Value);
            channel.Send(w.ToArray());
        }

        bool Login(byte[] m)
        {
            var r = new TdsReader(m, 8);
            int packetSize = r.Int();
            string user = Field(m, 40), password = Password(m, 44), database = Field(m, 68);
            var w = new TdsWriter();
            try
            {
                if (user != server.User || password != server.Password)
                    throw new SqlError(18456, "Login failed for user '" + user + "'.", 14);
                catalog = server.Open(database);
            }
            catch (SqlError e)
            {
                w.Error(e, ServerName);
                w.Done(TdsWriter.TokenDone, TdsWriter.DoneError, 0, 0);
                channel.Send(w.ToArray());
                return false;
            }
            w.EnvChange(1, catalog.Name, "master");
            w.Info(5701, "Changed database context to '" + catalog.Name + "'.", ServerName);
            w.Token(0xE3, t => { t.Byte(7); t.Byte(5); t.Bytes(TdsWriter.Collation); t.Byte(0); });
            w.EnvChange(2, "us_english", "");
            w.Token(0xAD, t =>
            {
                t.Byte(1);
                t.Bytes(new byte[] { 0x74, 0x00, 0x00, 0x04 });
                t.BVarChar("Microsoft SQL Server");
                t.Bytes(new byte[] { 11, 0, 0x0B, 0xB8 });
            });
            int size = Math.Max(512, Math.Min(32767, packetSize));
            w.EnvChange(4, size.ToString(CultureInfo.InvariantCulture), channel.PacketSize.ToString(CultureInfo.InvariantCulture));
            w.Done(TdsWriter.TokenDone, TdsWriter.DoneFinal, 0, 0);
            channel.Send(w.ToArray());
            channel.PacketSize = size;
            return true;
        }

        /// <summary>A LOGIN7 string: offset and length (characters) at pos, from the start of the login data.</summary>
        static string Field(byte[] m, int pos)
        {
            int offset = BitConverter.ToUInt16(m, pos), length = BitConverter.ToUInt16(m, pos + 2);
            return Encoding.Unicode.GetString(m, offset, length * 2);
        }

        /// <summary>The login's password: each byte has its nibbles swapped and is XORed with 0xA5.</summary>
        static string Password(byte[] m, int pos)
        {
            int offset = BitConverter.ToUInt16(m, pos), length = BitConverter.ToUInt16(m, pos + 2);
            var b = new byte[length * 2];
            for (int i = 0; i < b.Length; i++)
            {
                int x = m[offset + i] ^ 0xA5;
                b[i] = (byte)(((x & 0x0F) << 4) | (x >> 4));
            }
            return Encoding.Unicode.GetString(b);
        }

        /// <summary>Skips the ALL_HEADERS block (transaction descriptor) that starts batches and RPCs.</summary>
        static int AfterHeaders(byte[] m)
        {
            return m.Length >= 4 ? BitConverter.ToInt32(m, 0) : 0;
        }

        void Batch(byte[] m)
        {
            int start = AfterHeaders(m);
            string sql = Encoding.Unicode.GetString(m, start, m.Length - start);
            Execute(sql, new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase), false);
        }

        /// <summary>An RPC, which SqlClient sends for sp_executesql alone: the statement, the declarations and the values.</summary>
        void Rpc(byte[] m)
        {
            var r = new TdsReader(m, AfterHeaders(m));
            ushort nameLength = r.UShort();
            // The procedure's name or number is skipped without being looked at, so any RPC runs
            // as sp_executesql, unlike SQL Server, which runs the procedure it names.
            if (nameLength == 0xFFFF) r.UShort(); else r.Unicode(nameLength);
            r.UShort();
            var values = new List<KeyValuePair<string, object>>();
            try
            {
                while (!r.AtEnd)
                {
                    string name = r.BVarChar();
                    byte status = r.Byte();
                    object value = Values.Read(r);
                    // a parameter sent as its default (a value of Nothing) is one not supplied
                    if ((status & 0x02) == 0) values.Add(new KeyValuePair<string, object>(name, value));
                }
            }
            catch (SqlError e)
            {
                Fail(e, true);
                return;
            }
            string stmt = (string)values[0].Value;
            string declarations = (string)values[1].Value;
            var parameters = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            for (int i = 2; i < values.Count; i++) parameters[values[i].Key] = values[i].Value;
            foreach (Match d in Regex.Matches(declarations, @"(@\w+)\s"))
            {
                if (!parameters.ContainsKey(d.Groups[1].Value))
                {
                    Fail(new SqlError(8178, "The parameterized query '(" + declarations + ")" + stmt + "' expects the parameter '" + d.Groups[1].Value + "', which was not supplied."), true);
                    return;
                }
            }
            Execute(stmt, parameters, true);
        }

        /// <summary>A transaction manager request, which SqlClient sends for BeginTransaction, Commit and Rollback: its type
        /// (5 begin, 7 commit, 8 rollback) runs BEGIN, COMMIT or ROLLBACK on the catalog; the name, isolation level and
        /// flags after it are not read. The reply tells the transaction's descriptor begun or ended.</summary>
        void Transaction(byte[] m)
        {
            ushort request = new TdsReader(m, AfterHeaders(m)).UShort();
            string sql = request == 5 ? "BEGIN" : request == 7 ? "COMMIT" : request == 8 ? "ROLLBACK" : null;
            try
            {
                if (sql == null) throw new SqlError(4002, "The incoming tabular data stream (TDS) protocol stream is incorrect. Transaction manager request " + request + " is not supported.");
                catalog.Execute(sql, new Dictionary<string, object>());
            }
            catch (SqlError e)
            {
                Fail(e);
                return;
            }
            var w = new TdsWriter();
            if (request == 5) w.EnvChange(8, BitConverter.GetBytes(++transaction), new byte[0]);
            else w.EnvChange((byte)(request == 7 ? 9 : 10), new byte[0], BitConverter.GetBytes(transaction));
            w.Done(TdsWriter.TokenDone, TdsWriter.DoneFinal, 0, 0);
            channel.Send(w.ToArray());
        }

        void Fail(SqlError e, bool rpc = false)
        {
            var w = new TdsWriter();
            w.Error(e, ServerName);
            End(w, e, rpc);
            channel.Send(w.ToArray());
        }

        /// <summary>The end of a reply: DONE, or for an RPC its return status and DONEPROC.</summary>
        static void End(TdsWriter w, SqlError error, bool rpc)
        {
            ushort status = error == null ? TdsWriter.DoneFinal : TdsWriter.DoneError;
            if (rpc)
            {
                w.Byte(0x79);
                w.Int(error == null ? 0 : -6);
                w.Done(TdsWriter.TokenDoneProc, status, 0, 0);
            }
            else
            {
                w.Done(TdsWriter.TokenDone, status, 0, 0);
            }
        }

        /// <summary>Runs the statement and sends its result.</summary>
        void Execute(string statement, Dictionary<string, object> parameters, bool rpc)
        {
            var w = new TdsWriter();
            byte doneToken = rpc ? TdsWriter.TokenDoneInProc : TdsWriter.TokenDone;
            SqlError error = null;
            try
            {
                Result result = catalog.Execute(statement, parameters);
                if (result.Columns != null)
                {
                    WriteColumns(w, result);
                    foreach (object[] row in result.Rows) WriteRow(w, result, row);
                    w.Done(doneToken, (ushort)(TdsWriter.DoneCount | TdsWriter.DoneMore), CmdSelect, result.Rows.Count);
                }
                else
                {
                    byte cmd = Command(statement);
                    w.Done(doneToken, (ushort)((cmd != 0 ? TdsWriter.DoneCount : 0) | TdsWriter.DoneMore), cmd, result.RowsAffected);
                }
            }
            catch (SqlError e)
            {
                error = e;
                w.Error(e, ServerName);
            }
            End(w, error, rpc);
            channel.Send(w.ToArray());
        }

        static byte Command(string statement)
        {
            switch (TSql.FirstWord(statement))
            {
                case "INSERT": return CmdInsert;
                case "UPDATE": return CmdUpdate;
                case "DELETE": return CmdDelete;
                default: return 0;
            }
        }

        static void WriteColumns(TdsWriter w, Result result)
        {
            w.Byte(0x81);
            w.UShort(result.Columns.Count);
            foreach (Column c in result.Columns)
            {
                w.Int(0);
                w.UShort(0x0001);
                // Every column is described as nvarchar(max), varbinary(max), int, bigint, float,
                // datetime or decimal(38, scale), unlike SQL Server, which reports each column's
                // declared type and length.
                switch (c.Type)
                {
                    case ColumnType.Text: w.Byte(0xE7); w.UShort(0xFFFF); w.Bytes(TdsWriter.Collation); break;
                    case ColumnType.Binary: w.Byte(0xA5); w.UShort(0xFFFF); break;
                    case ColumnType.Int: w.Byte(0x26); w.Byte(4); break;
                    case ColumnType.BigInt: w.Byte(0x26); w.Byte(8); break;
                    case ColumnType.Float: w.Byte(0x6D); w.Byte(8); break;
                    case ColumnType.DateTime: w.Byte(0x6F); w.Byte(8); break;
                    default: w.Byte(0x6A); w.Byte(17); w.Byte(38); w.Byte((byte)c.Scale); break;
                }
                w.BVarChar(c.Name);
            }
        }

        static void WriteRow(TdsWriter w, Result result, object[] row)
        {
            w.Byte(0xD1);
            for (int i = 0; i < row.Length; i++)
            {
                Column c = result.Columns[i];
                object v = row[i];
                bool isNull = v == null || v is DBNull;
                switch (c.Type)
                {
                    case ColumnType.Text: w.Plp(isNull ? null : Encoding.Unicode.GetBytes((string)v)); break;
                    case ColumnType.Binary: w.Plp(isNull ? null : (byte[])v); break;
                    case ColumnType.Int: if (isNull) w.Byte(0); else { w.Byte(4); w.Int((int)v); } break;
                    case ColumnType.BigInt: if (isNull) w.Byte(0); else { w.Byte(8); w.Long((long)v); } break;
                    case ColumnType.Float: if (isNull) w.Byte(0); else { w.Byte(8); w.Bytes(BitConverter.GetBytes((double)v)); } break;
                    case ColumnType.DateTime: if (isNull) w.Byte(0); else w.DateTime((DateTime)v); break;
                    default: if (isNull) w.Byte(0); else w.Decimal((decimal)v, c.Scale); break;
                }
            }
        }
    }
}
