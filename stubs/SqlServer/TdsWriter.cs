// Part of the SQL Server stand-in (not SQL Server): the tokens of its replies.
using System;
using System.Collections.Generic;
using System.Data;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Numerics;
using System.Text;
using System.Text.RegularExpressions;

class TdsWriter
{
    // SQL_Latin1_General_CP1_CI_AS
    static readonly byte[] Collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };
    readonly MemoryStream buffer = new MemoryStream();
    readonly BinaryWriter w;

    public TdsWriter() { w = new BinaryWriter(buffer, Encoding.Unicode); }

    public byte[] ToArray() { w.Flush(); return buffer.ToArray(); }

    void BVarChar(string s) { w.Write((byte)s.Length); w.Write(Encoding.Unicode.GetBytes(s)); }

    /// <summary>Version 11.0, no encryption, no instance, no MARS.</summary>
    public void PreLogin()
    {
        byte[] data = { 11, 0, 0x0B, 0xB8, 0, 0, /*encryption: not supported*/ 2, /*instance*/ 0, /*MARS*/ 0 };
        var options = new[] { new[] { 0, 0, 6 }, new[] { 1, 6, 1 }, new[] { 2, 7, 1 }, new[] { 4, 8, 1 } };
        int start = options.Length * 5 + 1;
        foreach (var o in options)
        {
            w.Write((byte)o[0]);
            w.Write((byte)((start + o[1]) >> 8)); w.Write((byte)(start + o[1]));
            w.Write((byte)0); w.Write((byte)o[2]);
        }
        w.Write((byte)0xFF);
        w.Write(data);
    }

    /// <summary>Any login is accepted: TDS 7.4, database Orcamento, the collation, packet size 4096.</summary>
    public void LoginAck()
    {
        var ack = new TdsWriter();
        ack.w.Write((byte)1);
        ack.w.Write(new byte[] { 0x74, 0, 0, 0x04 });
        ack.BVarChar("Microsoft SQL Server");
        ack.w.Write(new byte[] { 11, 0, 0x0B, 0xB8 });
        Token(0xAD, ack.ToArray());
        EnvChange(1, "Orcamento", "master");
        var collation = new TdsWriter();
        collation.w.Write((byte)7); collation.w.Write((byte)5); collation.w.Write(Collation); collation.w.Write((byte)0);
        Token(0xE3, collation.ToArray());
        EnvChange(4, "4096", "4096");
        Done(0xFD, 0, 0, 0);
    }

    void Token(byte token, byte[] body)
    {
        w.Write(token);
        w.Write((ushort)body.Length);
        w.Write(body);
    }

    void EnvChange(byte type, string now, string before)
    {
        var e = new TdsWriter();
        e.w.Write(type); e.BVarChar(now); e.BVarChar(before);
        Token(0xE3, e.ToArray());
    }

    public void Done(byte token, ushort status, ushort command, long rows)
    {
        w.Write(token); w.Write(status); w.Write(command); w.Write(rows);
    }

    public void Error(string message)
    {
        var e = new TdsWriter();
        e.w.Write(50000); e.w.Write((byte)1); e.w.Write((byte)16);
        e.w.Write((ushort)message.Length); e.w.Write(Encoding.Unicode.GetBytes(message));
        e.BVarChar("127.0.0.1"); e.BVarChar(""); e.w.Write(1);
        Token(0xAA, e.ToArray());
    }

    enum Kind { Text, Int, BigInt, Decimal, Float }

    /// <summary>COLMETADATA typed from the declared column types, then the ROWs; returns the row count.</summary>
    public long ResultSet(IDataReader reader)
    {
        int count = reader.FieldCount;
        var rows = new List<object[]>();
        while (reader.Read())
        {
            var row = new object[count];
            reader.GetValues(row);
            rows.Add(row);
        }
        var kinds = new Kind[count];
        var precision = new byte[count];
        var scale = new byte[count];
        w.Write((byte)0x81);
        w.Write((ushort)count);
        for (int i = 0; i < count; i++)
        {
            string declared = reader.GetDataTypeName(i) ?? "";
            var size = Regex.Match(declared, @"\(\s*(\d+)\s*(?:,\s*(\d+)\s*)?\)");
            object sample = rows.Select(r => r[i]).FirstOrDefault(v => v != DBNull.Value);
            if (Regex.IsMatch(declared, "char|text", RegexOptions.IgnoreCase)) kinds[i] = Kind.Text;
            else if (Regex.IsMatch(declared, "^int", RegexOptions.IgnoreCase)) kinds[i] = Kind.Int;
            else if (Regex.IsMatch(declared, "decimal|numeric", RegexOptions.IgnoreCase))
            {
                kinds[i] = Kind.Decimal;
                precision[i] = size.Success ? byte.Parse(size.Groups[1].Value) : (byte)18;
                scale[i] = size.Groups[2].Success ? byte.Parse(size.Groups[2].Value) : (byte)0;
            }
            else if (Regex.IsMatch(declared, "float|real|double", RegexOptions.IgnoreCase)) kinds[i] = Kind.Float;
            else kinds[i] = sample is long || sample is int ? Kind.BigInt : sample is double ? Kind.Float : Kind.Text;

            w.Write(0);               // user type
            w.Write((ushort)0x0001);  // nullable
            switch (kinds[i])
            {
                // Every text column is described as NVARCHAR of 8000 bytes with one fixed
                // collation, whatever length and collation the column was declared with; SQL
                // Server sends each column's declared length and collation.
                case Kind.Text: w.Write((byte)0xE7); w.Write((ushort)8000); w.Write(Collation); break;
                case Kind.Int: w.Write((byte)0x26); w.Write((byte)4); break;
                case Kind.BigInt: w.Write((byte)0x26); w.Write((byte)8); break;
                case Kind.Decimal: w.Write((byte)0x6A); w.Write((byte)17); w.Write(precision[i]); w.Write(scale[i]); break;
                case Kind.Float: w.Write((byte)0x6D); w.Write((byte)8); break;
            }
            BVarChar(reader.GetName(i));
        }
        foreach (var row in rows)
        {
            w.Write((byte)0xD1);
            for (int i = 0; i < count; i++)
            {
                object v = row[i];
                bool isNull = v == null || v == DBNull.Value;
                switch (kinds[i])
                {
                    case Kind.Text:
                        if (isNull) { w.Write((ushort)0xFFFF); break; }
                        byte[] text = Encoding.Unicode.GetBytes(Convert.ToString(v, CultureInfo.InvariantCulture));
                        w.Write((ushort)text.Length); w.Write(text);
                        break;
                    case Kind.Int:
                        if (isNull) w.Write((byte)0); else { w.Write((byte)4); w.Write(Convert.ToInt32(v, CultureInfo.InvariantCulture)); }
                        break;
                    case Kind.BigInt:
                        if (isNull) w.Write((byte)0); else { w.Write((byte)8); w.Write(Convert.ToInt64(v, CultureInfo.InvariantCulture)); }
                        break;
                    case Kind.Float:
                        if (isNull) w.Write((byte)0); else { w.Write((byte)8); w.Write(Convert.ToDouble(v, CultureInfo.InvariantCulture)); }
                        break;
                    case Kind.Decimal:
                        if (isNull) { w.Write((byte)0); break; }
                        decimal d = Math.Round(Convert.ToDecimal(v, CultureInfo.InvariantCulture), scale[i], MidpointRounding.AwayFromZero);
                        var unscaled = new BigInteger(Math.Abs(d) * (decimal)Math.Pow(10, scale[i]));
                        var bytes = unscaled.ToByteArray();
                        w.Write((byte)17); w.Write((byte)(d >= 0 ? 1 : 0));
                        w.Write(bytes.Concat(new byte[16]).Take(16).ToArray());
                        break;
                }
            }
        }
        return rows.Count;
    }
}
