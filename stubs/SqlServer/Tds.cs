// Stand-in for SQL Server (see Program.cs): the TDS wire format. A message is one or more packets
// (8-byte header: type, status with end-of-message bit, big-endian length, SPID, packet number, window);
// the server answers with tabular-result packets (type 4) no larger than the packet size the login agreed.
using System;
using System.IO;
using System.Numerics;
using System.Text;

namespace SqlServer
{
    /// <summary>
    /// Frames messages and builds the tokens of replies. TdsChannel joins incoming packets until
    /// one has the end-of-message bit, and splits each reply into type-4 packets of PacketSize,
    /// which Session raises after login. TdsReader and TdsWriter read and write the little-endian
    /// fields inside a payload, and SqlError carries a number, message and class into an ERROR
    /// token.
    /// </summary>
    static class PacketType
    {
        public const byte SqlBatch = 1, Rpc = 3, Reply = 4, Attention = 6, TransactionManager = 14, Login7 = 16, PreLogin = 18;
    }

    /// <summary>Reads whole messages from the client and writes replies.</summary>
    sealed class TdsChannel
    {
        readonly Stream stream;
        public int PacketSize = 4096;
        public ushort Spid;

        public TdsChannel(Stream stream, ushort spid)
        {
            this.stream = stream;
            Spid = spid;
        }

        /// <summary>The next message's type and payload, or null when the client has closed the connection.</summary>
        public byte[] Read(out byte type)
        {
            var payload = new MemoryStream();
            var header = new byte[8];
            type = 0;
            while (true)
            {
                if (!Fill(header, 8)) return null;
                type = header[0];
                int length = (header[2] << 8) | header[3];
                if (length < 8) throw new InvalidDataException("bad TDS packet length " + length);
                var body = new byte[length - 8];
                if (!Fill(body, body.Length)) return null;
                payload.Write(body, 0, body.Length);
                if ((header[1] & 0x01) != 0) return payload.ToArray();
            }
        }

        bool Fill(byte[] buffer, int count)
        {
            int done = 0;
            while (done < count)
            {
                int n = stream.Read(buffer, done, count - done);
                if (n <= 0) return false;
                done += n;
            }
            return true;
        }

        /// <summary>Sends a reply (type 4) split into packets.</summary>
        public void Send(byte[] data)
        {
            int room = PacketSize - 8;
            int offset = 0;
            byte number = 1;
            do
            {
                int n = Math.Min(room, data.Length - offset);
                bool last = offset + n >= data.Length;
                var packet = new byte[n + 8];
                packet[0] = PacketType.Reply;
                packet[1] = (byte)(last ? 1 : 0);
                packet[2] = (byte)((n + 8) >> 8);
                packet[3] = (byte)(n + 8);
                packet[4] = (byte)(Spid >> 8);
                packet[5] = (byte)Spid;
                packet[6] = number++;
                Buffer.BlockCopy(data, offset, packet, 8, n);
                stream.Write(packet, 0, packet.Length);
                offset += n;
            } while (offset < data.Length);
            stream.Flush();
        }
    }

    /// <summary>Little-endian reader over a message's payload.</summary>
    sealed class TdsReader
    {
        readonly byte[] data;
        public int Position;

        public TdsReader(byte[] data, int position = 0)
        {
            this.data = data;
            Position = position;
        }

        public bool AtEnd { get { return Position >= data.Length; } }
        public byte Byte() { return data[Position++]; }
        public ushort UShort() { var v = BitConverter.ToUInt16(data, Position); Position += 2; return v; }
        public int Int() { var v = BitConverter.ToInt32(data, Position); Position += 4; return v; }
        public uint UInt() { var v = BitConverter.ToUInt32(data, Position); Position += 4; return v; }
        public long Long() { var v = BitConverter.ToInt64(data, Position); Position += 8; return v; }
        public ulong ULong() { var v = BitConverter.ToUInt64(data, Position); Position += 8; return v; }

        public byte[] Bytes(int n)
        {
            var b = new byte[n];
            Buffer.BlockCopy(data, Position, b, 0, n);
            Position += n;
            return b;
        }

        public string Unicode(int chars) { var s = Encoding.Unicode.GetString(data, Position, chars * 2); Position += chars * 2; return s; }
        public string BVarChar() { return Unicode(Byte()); }

        /// <summary>A partially length-prefixed value (nvarchar(max), varbinary(max)); null for NULL.</summary>
        public byte[] Plp()
        {
            ulong total = ULong();
            if (total == ulong.MaxValue) return null;
            var ms = new MemoryStream();
            while (true)
            {
                int chunk = Int();
                if (chunk == 0) break;
                ms.Write(data, Position, chunk);
                Position += chunk;
            }
            return ms.ToArray();
        }
    }

    /// <summary>Builds a reply's tokens.</summary>
    sealed class TdsWriter
    {
        readonly MemoryStream ms = new MemoryStream();

        public const ushort DoneFinal = 0x00, DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10, DoneAttention = 0x20;
        public const byte TokenDone = 0xFD, TokenDoneProc = 0xFE, TokenDoneInProc = 0xFF;

        public byte[] ToArray() { return ms.ToArray(); }
        public int Length { get { return (int)ms.Length; } }

        public void Byte(byte b) { ms.WriteByte(b); }
        public void Bytes(byte[] b) { ms.Write(b, 0, b.Length); }
        public void UShort(int v) { Bytes(BitConverter.GetBytes((ushort)v)); }
        public void Int(int v) { Bytes(BitConverter.GetBytes(v)); }
        public void UInt(uint v) { Bytes(BitConverter.GetBytes(v)); }
        public void Long(long v) { Bytes(BitConverter.GetBytes(v)); }
        public void Unicode(string s) { Bytes(Encoding.Unicode.GetBytes(s)); }
        public void BVarChar(string s) { Byte((byte)s.Length); Unicode(s); }
        public void UsVarChar(string s) { UShort(s.Length); Unicode(s); }

        /// <summary>SQL_Latin1_General_CP1_CI_AS: case-insensitive, as the catalogs' text columns compare.</summary>
        public static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

        /// <summary>A token whose length (2 bytes) comes first: write the body in fill.</summary>
        public void Token(byte token, Action<TdsWriter> fill)
        {
            var body = new TdsWriter();
            fill(body);
            Byte(token);
            UShort(body.Length);
            Bytes(body.ToArray());
        }

        public void EnvChange(byte type, string newValue, string oldValue)
        {
            Token(0xE3, w => { w.Byte(type); w.BVarChar(newValue); w.BVarChar(oldValue); });
        }

        /// <summary>A transaction's ENVCHANGE: its 8-byte descriptor (B_VARBYTE) as the new or the old value, the other empty.</summary>
        public void EnvChange(byte type, byte[] newValue, byte[] oldValue)
        {
            Token(0xE3, w => { w.Byte(type); w.Byte((byte)newValue.Length); w.Bytes(newValue); w.Byte((byte)oldValue.Length); w.Bytes(oldValue); });
        }

        public void Done(byte token, ushort status, ushort command, long count)
        {
            Byte(token);
            UShort(status);
            UShort(command);
            Long(count);
        }

        public void Error(SqlError e, string server)
        {
            // The state and line number are always sent as 1 here, whereas SQL Server sends the
            // error's own state and the line of the batch where it occurred.
            Token(0xAA, w =>
            {
                w.Int(e.Number);
                w.Byte(1);
                w.Byte(e.Class);
                w.UsVarChar(e.Message);
                w.BVarChar(server);
                w.BVarChar("");
                w.Int(1);
            });
        }

        public void Info(int number, string message, string server)
        {
            Token(0xAB, w =>
            {
                w.Int(number);
                w.Byte(1);
                w.Byte(0);
                w.UsVarChar(message);
                w.BVarChar(server);
                w.BVarChar("");
                w.Int(1);
            });
        }

        /// <summary>A partially length-prefixed value in one chunk (nvarchar(max), varbinary(max)).</summary>
        public void Plp(byte[] value)
        {
            if (value == null) { Long(-1); return; }
            Long(value.Length);
            if (value.Length > 0) { Int(value.Length); Bytes(value); }
            Int(0);
        }

        /// <summary>A decimal as DECIMALN with the column's scale: sign byte, then the scaled integer in 16 bytes.</summary>
        public void Decimal(decimal value, int scale)
        {
            BigInteger n = Scaled(value, scale);
            byte[] magnitude = BigInteger.Abs(n).ToByteArray();
            var bytes = new byte[16];
            Buffer.BlockCopy(magnitude, 0, bytes, 0, Math.Min(16, magnitude.Length));
            Byte(17);
            Byte((byte)(n.Sign < 0 ? 0 : 1));
            Bytes(bytes);
        }

        static BigInteger Scaled(decimal value, int scale)
        {
            value = Math.Round(value, Math.Min(scale, 28), MidpointRounding.AwayFromZero);
            int[] bits = decimal.GetBits(value);
            int own = (bits[3] >> 16) & 0xFF;
            var mantissa = new BigInteger((uint)bits[0]) | (new BigInteger((uint)bits[1]) << 32) | (new BigInteger((uint)bits[2]) << 64);
            if (bits[3] < 0) mantissa = -mantissa;
            return mantissa * BigInteger.Pow(10, scale - own);
        }

        /// <summary>DATETIME: days since 1900-01-01 and three-hundredths of a second since midnight.</summary>
        public void DateTime(DateTime value)
        {
            Byte(8);
            Int((value.Date - new DateTime(1900, 1, 1)).Days);
            UInt((uint)Math.Round(value.TimeOfDay.Ticks * 300.0 / TimeSpan.TicksPerSecond));
        }
    }

    /// <summary>An error the server reports to the client (an ERROR token, the client's SqlException).</summary>
    sealed class SqlError : Exception
    {
        public readonly int Number;
        public readonly byte Class;

        public SqlError(int number, string message, byte severity = 16) : base(message)
        {
            Number = number;
            Class = severity;
        }
    }
}
