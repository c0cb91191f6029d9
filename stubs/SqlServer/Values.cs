// Stand-in for SQL Server (see Program.cs): an RPC parameter's TYPE_INFO and value as SqlClient sends them
// (nvarchar/varchar, int/bigint/smallint/tinyint, bit, float/real, money, decimal/numeric, datetime,
// date/time/datetime2, uniqueidentifier, varbinary/binary, text/ntext/image), read into a .NET value.
using System;
using System.Numerics;
using System.Text;

namespace SqlServer
{
    static class Values
    {
        static readonly Encoding Latin1 = Encoding.GetEncoding(1252);

        public static object Read(TdsReader r)
        {
            byte type = r.Byte();
            switch (type)
            {
                case 0x26: // INTN
                    {
                        r.Byte();
                        int n = r.Byte();
                        switch (n)
                        {
                            case 0: return DBNull.Value;
                            case 1: return (long)r.Byte();
                            case 2: return (long)(short)r.UShort();
                            case 4: return (long)r.Int();
                            default: return r.Long();
                        }
                    }
                case 0x68: // BITN
                    {
                        r.Byte();
                        int n = r.Byte();
                        if (n == 0) return DBNull.Value;
                        return r.Byte() != 0;
                    }
                case 0x6D: // FLTN
                    {
                        r.Byte();
                        int n = r.Byte();
                        if (n == 0) return DBNull.Value;
                        if (n == 4) return (double)BitConverter.ToSingle(r.Bytes(4), 0);
                        return BitConverter.ToDouble(r.Bytes(8), 0);
                    }
                case 0x6E: // MONEYN
                    {
                        r.Byte();
                        int n = r.Byte();
                        if (n == 0) return DBNull.Value;
                        if (n == 4) return r.Int() / 10000m;
                        long high = r.Int();
                        long low = r.UInt();
                        return ((high << 32) | low) / 10000m;
                    }
                case 0x6A: // DECIMALN
                case 0x6C: // NUMERICN
                    {
                        r.Byte();
                        r.Byte();
                        int scale = r.Byte();
                        int n = r.Byte();
                        if (n == 0) return DBNull.Value;
                        bool positive = r.Byte() == 1;
                        byte[] magnitude = r.Bytes(n - 1);
                        var unsigned = new byte[magnitude.Length + 1];
                        Buffer.BlockCopy(magnitude, 0, unsigned, 0, magnitude.Length);
                        var value = new BigInteger(unsigned);
                        if (!positive) value = -value;
                        return (decimal)value / (decimal)BigInteger.Pow(10, scale);
                    }
                case 0x6F: // DATETIMN
                    {
                        r.Byte();
                        int n = r.Byte();
                        if (n == 0) return DBNull.Value;
                        if (n == 4)
                        {
                            int days = r.UShort();
                            int minutes = r.UShort();
                            return new DateTime(1900, 1, 1).AddDays(days).AddMinutes(minutes);
                        }
                        int d = r.Int();
                        uint ticks = r.UInt();
                        return new DateTime(1900, 1, 1).AddDays(d).AddTicks((long)Math.Round(ticks * (double)TimeSpan.TicksPerSecond / 300));
                    }
                case 0x28: // DATEN
                    {
                        int n = r.Byte();
                        if (n == 0) return DBNull.Value;
                        return Date(r);
                    }
                case 0x29: // TIMEN
                case 0x2A: // DATETIME2N
                case 0x2B: // DATETIMEOFFSETN
                    {
                        int scale = r.Byte();
                        int n = r.Byte();
                        if (n == 0) return DBNull.Value;
                        int timeLength = scale <= 2 ? 3 : scale <= 4 ? 4 : 5;
                        byte[] t = r.Bytes(timeLength);
                        long units = 0;
                        for (int i = timeLength - 1; i >= 0; i--) units = (units << 8) | t[i];
                        var time = TimeSpan.FromTicks(units * (long)Math.Pow(10, 7 - scale));
                        if (type == 0x29) return new DateTime(1900, 1, 1).Add(time);
                        DateTime value = Date(r).Add(time);
                        if (type == 0x2B) value = value.AddMinutes((short)r.UShort());
                        return value;
                    }
                case 0x24: // GUIDN
                    {
                        r.Byte();
                        int n = r.Byte();
                        if (n == 0) return DBNull.Value;
                        return new Guid(r.Bytes(16)).ToString();
                    }
                case 0xE7: // NVARCHAR
                case 0xEF: // NCHAR
                case 0xA7: // BIGVARCHAR
                case 0xAF: // BIGCHAR
                    {
                        int max = r.UShort();
                        r.Bytes(5);
                        bool unicode = type == 0xE7 || type == 0xEF;
                        byte[] b;
                        if (max == 0xFFFF) b = r.Plp();
                        else
                        {
                            int n = r.UShort();
                            b = n == 0xFFFF ? null : r.Bytes(n);
                        }
                        if (b == null) return DBNull.Value;
                        return (unicode ? Encoding.Unicode : Latin1).GetString(b);
                    }
                case 0xA5: // BIGVARBINARY
                case 0xAD: // BIGBINARY
                    {
                        int max = r.UShort();
                        byte[] b;
                        if (max == 0xFFFF) b = r.Plp();
                        else
                        {
                            int n = r.UShort();
                            b = n == 0xFFFF ? null : r.Bytes(n);
                        }
                        return (object)b ?? DBNull.Value;
                    }
                case 0x63: // NTEXT
                case 0x23: // TEXT
                case 0x22: // IMAGE
                    {
                        r.Int();
                        if (type != 0x22) r.Bytes(5);
                        int n = r.Int();
                        if (n == -1) return DBNull.Value;
                        byte[] b = r.Bytes(n);
                        if (type == 0x22) return b;
                        return (type == 0x63 ? Encoding.Unicode : Latin1).GetString(b);
                    }
                default:
                    throw new SqlError(8009, "The incoming tabular data stream (TDS) remote procedure call (RPC) protocol stream is incorrect. Data type 0x" + type.ToString("X2") + " is unknown.");
            }
        }

        static DateTime Date(TdsReader r)
        {
            byte[] d = r.Bytes(3);
            return new DateTime(1, 1, 1).AddDays(d[0] | (d[1] << 8) | (d[2] << 16));
        }
    }
}
