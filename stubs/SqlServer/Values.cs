// Stand-in for SQL Server (see Program.cs): an RPC parameter's TYPE_INFO and value as SqlClient sends the
// programs' values (AddWithValue: nvarchar, int/bigint/smallint/tinyint, bit, float/real, decimal, datetime,
// varbinary; SqlDbType.Image: image), read into a .NET value.
using System;
using System.Numerics;
using System.Text;

namespace SqlServer
{
    /// <summary>
    /// Decodes one RPC parameter value from the reader: the type byte picks the case, the TYPE_INFO
    /// bytes that follow are read and skipped, and a zero length or null marker gives DBNull.
    /// Integers of every width come back as long, and floats as double.
    /// </summary>
    static class Values
    {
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
                        int d = r.Int();
                        uint ticks = r.UInt();
                        return new DateTime(1900, 1, 1).AddDays(d).AddTicks((long)Math.Round(ticks * (double)TimeSpan.TicksPerSecond / 300));
                    }
                case 0xE7: // NVARCHAR
                    {
                        int max = r.UShort();
                        r.Bytes(5);
                        byte[] b;
                        if (max == 0xFFFF) b = r.Plp();
                        else
                        {
                            int n = r.UShort();
                            b = n == 0xFFFF ? null : r.Bytes(n);
                        }
                        if (b == null) return DBNull.Value;
                        return Encoding.Unicode.GetString(b);
                    }
                case 0xA5: // BIGVARBINARY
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
                case 0x22: // IMAGE
                    {
                        r.Int();
                        int n = r.Int();
                        if (n == -1) return DBNull.Value;
                        return r.Bytes(n);
                    }
                // Any type not listed is refused with error 8009, whereas real SQL Server also
                // accepts types such as uniqueidentifier, date and money.
                default:
                    throw new SqlError(8009, "The incoming tabular data stream (TDS) remote procedure call (RPC) protocol stream is incorrect. Data type 0x" + type.ToString("X2") + " is unknown.");
            }
        }
    }
}
