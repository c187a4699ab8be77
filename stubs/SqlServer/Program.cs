// Stand-in for SQL Server, not SQL Server itself: a small TDS server on 127.0.0.1 that hands the
// SQL on to SQLite. It speaks what the SqlClient sends and no more: PRELOGIN (no encryption),
// LOGIN7 (any login is accepted: sign-in is not rebuilt), SQL batches and RPC sp_executesql.
// It answers result sets, row counts and errors.
// Usage: SqlServerStandIn.exe DATABASE.db [PORT] [SCHEMA.sql]
//   a new database file is created from the schema script (default: Orcamento.sql beside it).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Numerics;
using System.Text;
using System.Threading;
using Mono.Data.Sqlite;

static class Program
{
    static string database;

    static int Main(string[] args)
    {
        database = Path.GetFullPath(args[0]);
        int port = args.Length > 1 ? int.Parse(args[1]) : 1433;
        if (!File.Exists(database))
        {
            string schema = args.Length > 2 ? args[2]
                : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Orcamento.sql");
            using (var db = Open())
                foreach (string statement in TSql.Statements(File.ReadAllText(schema)))
                    using (var cmd = new SqliteCommand(statement, db)) cmd.ExecuteNonQuery();
        }
        var listener = new TcpListener(IPAddress.Loopback, port);
        listener.Start();
        Console.WriteLine("listening on 127.0.0.1:" + port);
        while (true)
        {
            var client = listener.AcceptTcpClient();
            new Thread(() => Serve(client)) { IsBackground = true }.Start();
        }
    }

    static SqliteConnection Open()
    {
        var db = new SqliteConnection("Data Source=" + database + ";Default Timeout=30");
        db.Open();
        return db;
    }

    static void Serve(TcpClient client)
    {
        using (client)
        using (var stream = client.GetStream())
        using (var db = Open())
        {
            try
            {
                byte type;
                byte[] message;
                while ((message = Tds.Read(stream, out type)) != null)
                {
                    var reply = new TdsWriter();
                    try
                    {
                        switch (type)
                        {
                            case 0x12: reply.PreLogin(); break;
                            case 0x10: reply.LoginAck(); break;
                            case 0x01: Execute(db, reply, Tds.Batch(message), null, false); break;
                            case 0x03:
                                var rpc = Tds.Rpc(message);
                                Execute(db, reply, rpc.Item1, rpc.Item2, true);
                                break;
                            case 0x06: reply.Done(0xFD, 0x0020, 0, 0); break;   // attention
                            default: reply.Done(0xFD, 0, 0, 0); break;
                        }
                    }
                    catch (NotSupportedException e)
                    {
                        reply = new TdsWriter();
                        reply.Error(e.Message);
                        reply.Done(0xFD, 0x0002, 0, 0);
                    }
                    Tds.Write(stream, reply.ToArray());
                }
            }
            catch (IOException) { }
        }
    }

    /// <summary>Runs each statement of the batch: a result set, or a row count; an error stops it.</summary>
    static void Execute(SqliteConnection db, TdsWriter reply, string batch, List<KeyValuePair<string, object>> parameters, bool rpc)
    {
        byte done = rpc ? (byte)0xFF : (byte)0xFD;
        try
        {
            var statements = TSql.Statements(batch);
            for (int i = 0; i < statements.Count; i++)
            {
                using (var cmd = new SqliteCommand(statements[i], db))
                {
                    if (parameters != null)
                        foreach (var p in parameters.Where(p => statements[i].IndexOf(p.Key, StringComparison.OrdinalIgnoreCase) >= 0))
                            cmd.Parameters.Add(new SqliteParameter(p.Key, p.Value ?? DBNull.Value));
                    using (var reader = cmd.ExecuteReader())
                    {
                        ushort more = (ushort)(i < statements.Count - 1 || rpc ? 0x0001 : 0);
                        if (reader.FieldCount > 0)
                        {
                            long rows = reply.ResultSet(reader);
                            reply.Done(done, (ushort)(0x0010 | more), 0xC1, rows);
                        }
                        else reply.Done(done, (ushort)(0x0010 | more), 0xC5, Math.Max(0, reader.RecordsAffected));
                    }
                }
            }
            if (rpc) reply.Done(0xFE, 0, 0xE0, 0);
        }
        catch (Exception e) when (e is SqliteException || e is FormatException || e is InvalidCastException)
        {
            reply.Error(e.Message);
            reply.Done(rpc ? (byte)0xFE : (byte)0xFD, 0x0002, 0, 0);
        }
    }
}

/// <summary>TDS packets and the requests the client sends.</summary>
static class Tds
{
    public static byte[] Read(Stream stream, out byte type)
    {
        var message = new MemoryStream();
        type = 0;
        while (true)
        {
            var header = new byte[8];
            if (!Fill(stream, header)) return null;
            type = header[0];
            var body = new byte[((header[2] << 8) | header[3]) - 8];
            if (!Fill(stream, body)) return null;
            message.Write(body, 0, body.Length);
            if ((header[1] & 0x01) != 0) return message.ToArray();
        }
    }

    static bool Fill(Stream stream, byte[] buffer)
    {
        for (int read = 0, n; read < buffer.Length; read += n)
            if ((n = stream.Read(buffer, read, buffer.Length - read)) <= 0) return false;
        return true;
    }

    public static void Write(Stream stream, byte[] payload)
    {
        const int body = 4096 - 8;
        int offset = 0;
        byte id = 1;
        do
        {
            int n = Math.Min(body, payload.Length - offset);
            bool last = offset + n == payload.Length;
            stream.Write(new byte[] { 0x04, (byte)(last ? 1 : 0), (byte)((n + 8) >> 8), (byte)(n + 8), 0, 0, id++, 0 }, 0, 8);
            stream.Write(payload, offset, n);
            offset += n;
        } while (offset < payload.Length);
    }

    /// <summary>A SQL batch: ALL_HEADERS, then the text.</summary>
    public static string Batch(byte[] message)
    {
        int headers = BitConverter.ToInt32(message, 0);
        return Encoding.Unicode.GetString(message, headers, message.Length - headers);
    }

    /// <summary>An RPC call of sp_executesql: the statement and its named parameters.</summary>
    public static Tuple<string, List<KeyValuePair<string, object>>> Rpc(byte[] message)
    {
        var r = new BinaryReader(new MemoryStream(message), Encoding.Unicode);
        r.BaseStream.Position = r.ReadInt32();
        ushort nameLength = r.ReadUInt16();
        string procedure = nameLength == 0xFFFF ? "#" + r.ReadUInt16() : Encoding.Unicode.GetString(r.ReadBytes(nameLength * 2));
        if (procedure != "#10" && !procedure.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
            throw new NotSupportedException("procedure " + procedure);
        r.ReadUInt16();   // option flags
        var values = new List<KeyValuePair<string, object>>();
        while (r.BaseStream.Position < message.Length)
        {
            string name = Encoding.Unicode.GetString(r.ReadBytes(r.ReadByte() * 2));
            r.ReadByte();   // status
            values.Add(new KeyValuePair<string, object>(name, Value(r)));
        }
        return Tuple.Create((string)values[0].Value,
            values.Skip(2).Select(v => new KeyValuePair<string, object>(v.Key, v.Value)).ToList());
    }

    /// <summary>A parameter's TYPE_INFO and value, as a value SQLite binds.</summary>
    static object Value(BinaryReader r)
    {
        byte type = r.ReadByte();
        switch (type)
        {
            case 0x30: return (long)r.ReadByte();
            case 0x32: return (long)r.ReadByte();
            case 0x34: return (long)r.ReadInt16();
            case 0x38: return (long)r.ReadInt32();
            case 0x7F: return r.ReadInt64();
            case 0x3E: return r.ReadDouble();
            case 0x26: case 0x68: case 0x6D:   // INTN, BITN, FLTN
                {
                    r.ReadByte();
                    byte n = r.ReadByte();
                    if (n == 0) return null;
                    if (type == 0x6D) return n == 4 ? r.ReadSingle() : r.ReadDouble();
                    return n == 1 ? r.ReadByte() : n == 2 ? r.ReadInt16() : n == 4 ? r.ReadInt32() : r.ReadInt64();
                }
            case 0x6A: case 0x6C:   // DECIMALN, NUMERICN
                {
                    r.ReadByte(); r.ReadByte();
                    byte scale = r.ReadByte();
                    byte n = r.ReadByte();
                    if (n == 0) return null;
                    bool positive = r.ReadByte() == 1;
                    var magnitude = new BigInteger(r.ReadBytes(n - 1).Concat(new byte[] { 0 }).ToArray());
                    double value = (double)magnitude / Math.Pow(10, scale);
                    return positive ? value : -value;
                }
            case 0xE7: case 0xEF: case 0xA7: case 0xAF:   // NVARCHAR, NCHAR, VARCHAR, CHAR
                {
                    ushort max = r.ReadUInt16();
                    r.ReadBytes(5);   // collation
                    var text = type >= 0xE7 ? Encoding.Unicode : Encoding.GetEncoding(1252);
                    if (max != 0xFFFF)
                    {
                        ushort n = r.ReadUInt16();
                        return n == 0xFFFF ? null : text.GetString(r.ReadBytes(n));
                    }
                    if (r.ReadUInt64() == ulong.MaxValue) return null;   // PLP: chunks up to a zero length
                    var bytes = new List<byte>();
                    for (int n; (n = r.ReadInt32()) != 0;) bytes.AddRange(r.ReadBytes(n));
                    return text.GetString(bytes.ToArray());
                }
            default: throw new NotSupportedException("parameter type 0x" + type.ToString("X2"));
        }
    }
}
