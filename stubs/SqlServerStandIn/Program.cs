// SQL Server stand-in for SYROVEL (TDS → PostgreSQL): SqlClient logs in over TDS, its SQL runs on PostgreSQL.
//
// Serve:  dotnet SqlServerStandIn.dll [--port 1433] [--pgport 5432]
//         (defaults from SqlServerStandIn.ini beside the dll). Listens on 127.0.0.1 without encryption. A login
//         opens a PostgreSQL connection on 127.0.0.1 as the login's user and password, Initial Catalog as database.
// Load:   dotnet SqlServerStandIn.dll --load "User ID=syrovel;Password=syrovel;Initial Catalog=syrovel" a.sql b.sql
//         runs T-SQL scripts, split on GO lines, through the same translation; exits 1 at the first error.
//
// What it takes (see TSql.cs): statements split on ';' or before INSERT/UPDATE/DELETE/CREATE/DROP/ALTER/EXEC;
// N'..', [names], dbo., @parameters; GETDATE(), + joining strings and varchar compared with a number through
// functions and operators it installs in the database; in CREATE/ALTER: IDENTITY(s,i), datetime → timestamp,
// bit/tinyint → smallint (read back as Int16, so CInt/CBool and = 1 work), nvarchar/nchar/ntext, (n)varchar(max);
// SET NOCOUNT/ANSI_NULLS/QUOTED_IDENTIFIER/IDENTITY_INSERT ... and USE are dropped.
// Procedures are written in T-SQL as  CREATE PROCEDURE name [@p type [= default], ...] AS [BEGIN] one SELECT [END]
// (alone in their GO batch); each becomes a PostgreSQL function returning a table, and a call with
// CommandType.StoredProcedure runs SELECT * FROM name(p => value, ...). Not handled: TOP, ISNULL, transactions.
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using Npgsql;
using Npgsql.Schema;

namespace SqlServerStandIn;

static class Program
{
    static int Main(string[] args)
    {
        AppContext.SetSwitch("Npgsql.EnableSqlRewriting", false);     // statements are split here; parameters are $n
        var settings = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase) { ["port"] = "1433", ["pgport"] = "5432" };
        string ini = Path.Combine(AppContext.BaseDirectory, "SqlServerStandIn.ini");
        if (File.Exists(ini))
            foreach (var line in File.ReadAllLines(ini).Where(l => l.Contains('=') && !l.TrimStart().StartsWith('#')))
                settings[line[..line.IndexOf('=')].Trim()] = line[(line.IndexOf('=') + 1)..].Trim();
        var rest = new List<string>();
        for (int i = 0; i < args.Length; i++)
            if (args[i] is "--port" or "--pgport" && i + 1 < args.Length) settings[args[i][2..]] = args[++i];
            else rest.Add(args[i]);
        int pgPort = int.Parse(settings["pgport"]);

        if (rest.Count >= 2 && rest[0] == "--load") return Load(rest[1], rest.Skip(2).ToList(), pgPort);

        var listener = new TcpListener(IPAddress.Loopback, int.Parse(settings["port"]));
        listener.Start();
        Console.WriteLine($"SQL Server stand-in on 127.0.0.1:{settings["port"]} → PostgreSQL 127.0.0.1:{pgPort}");
        while (true)
        {
            var client = listener.AcceptTcpClient();
            new Thread(() => new Session(client, pgPort).Run()) { IsBackground = true }.Start();
        }
    }

    public static NpgsqlConnection OpenPg(string user, string password, string database, int port)
    {
        var cs = new NpgsqlConnectionStringBuilder
        {
            Host = "127.0.0.1", Port = port, Username = user, Password = password,
            Database = string.IsNullOrEmpty(database) ? user : database,
            Pooling = false,                                   // one PostgreSQL session per TDS session
        };
        if (TimeZoneInfo.Local.Id.Contains('/')) cs.Timezone = TimeZoneInfo.Local.Id;   // GETDATE() is local time
        var pg = new NpgsqlConnection(cs.ConnectionString);
        pg.Open();
        lock (Installed)
        {
            if (Installed.Contains(pg.Database)) return pg;
            try { using var cmd = new NpgsqlCommand(TSql.Bridge, pg); cmd.ExecuteNonQuery(); }
            catch { pg.Dispose(); throw; }
            Installed.Add(pg.Database);
        }
        return pg;
    }
    static readonly HashSet<string> Installed = [];

    static int Load(string connectionString, List<string> files, int pgPort)
    {
        var cs = connectionString.Split(';', StringSplitOptions.RemoveEmptyEntries).Select(kv => kv.Split('=', 2))
            .Where(kv => kv.Length == 2).ToDictionary(kv => kv[0].Trim().ToLowerInvariant(), kv => kv[1].Trim());
        string Get(params string[] keys) => keys.Select(k => cs.GetValueOrDefault(k)).FirstOrDefault(v => v != null) ?? "";
        NpgsqlConnection pg;
        try { pg = OpenPg(Get("user id", "uid", "user", "username"), Get("password", "pwd"), Get("initial catalog", "database"), pgPort); }
        catch (NpgsqlException e) { Console.Error.WriteLine(e.Message); return 1; }
        using var _ = pg;
        var exec = new Executor(pg);
        foreach (var file in files)
        {
            var batches = Regex.Split(File.ReadAllText(file), @"^[ \t]*GO[ \t]*\r?$", RegexOptions.Multiline | RegexOptions.IgnoreCase);
            foreach (var batch in batches)
            {
                string error = exec.Execute(batch, [], new Tokens(), Tokens.Done);
                if (error == null) continue;
                Console.Error.WriteLine($"{file}: {error}\n--- in batch:\n{batch.Trim()}");
                return 1;
            }
            Console.WriteLine($"{file}: {batches.Length} batch(es) loaded");
        }
        return 0;
    }
}

/// <summary>Runs T-SQL on PostgreSQL and writes the results as TDS tokens.</summary>
sealed class Executor(NpgsqlConnection pg)
{
    /// <summary>Runs each statement of a batch; returns the first error's message (also written as an ERROR token).</summary>
    public string Execute(string tsql, List<Param> prms, Tokens w, byte doneToken)
    {
        try
        {
            var toks = TSql.Lex(tsql);
            if (TSql.IsProcedure(toks, out int at))
            {
                TSql.CreateProcedure(pg, toks, at);
                w.DoneToken(doneToken, Tokens.More, 0, 0);
                return null;
            }
            foreach (var stmt in TSql.Split(toks))
            {
                var used = new List<Param>();
                string sql = TSql.Translate(stmt, v =>
                {
                    int k = used.FindIndex(p => p.Name.Equals(v, StringComparison.OrdinalIgnoreCase));
                    if (k < 0)
                    {
                        used.Add(prms.Find(p => p.Name.Equals(v, StringComparison.OrdinalIgnoreCase)) ?? throw new TSqlException($"Must declare the scalar variable \"{v}\"."));
                        k = used.Count - 1;
                    }
                    return "$" + (k + 1);
                });
                Run(sql, used, w, doneToken);
            }
            return null;
        }
        catch (Exception e) { return Fail(e, w, doneToken); }
    }

    /// <summary>A stored procedure call: the PostgreSQL function of that name, its rows as the result.</summary>
    public string Call(string proc, List<Param> prms, Tokens w)
    {
        string name = TSql.Translate(TSql.Lex(proc), v => v);
        string args = string.Join(", ", prms.Select((p, i) => (p.Name.Length > 0 ? TSql.ParamName(p.Name) + " => " : "") + "$" + (i + 1)));
        try
        {
            Run($"SELECT * FROM {name}({args})", prms, w, Tokens.DoneInProc);
            return null;
        }
        catch (Exception e) { return Fail(e, w, Tokens.DoneInProc); }
    }

    /// <summary>An error reaches SqlClient as an ERROR token (PostgreSQL's own message), so as a SqlException.</summary>
    static string Fail(Exception e, Tokens w, byte doneToken)
    {
        string msg = e is PostgresException pe ? pe.MessageText : e.Message;
        w.ErrorToken(msg);
        w.DoneToken(doneToken, Tokens.More | Tokens.Error, 0, 0);
        return msg;
    }

    void Run(string sql, List<Param> prms, Tokens w, byte doneToken)
    {
        using var cmd = new NpgsqlCommand(sql, pg);
        foreach (var p in prms) cmd.Parameters.Add(new NpgsqlParameter { NpgsqlDbType = p.Type, Value = p.Value ?? DBNull.Value });
        using var r = cmd.ExecuteReader();
        if (r.FieldCount == 0)
        {
            string verb = sql.Split(' ', 2)[0].ToUpperInvariant();
            int cmdCode = verb switch { "INSERT" => Tokens.CmdInsert, "UPDATE" => Tokens.CmdUpdate, "DELETE" => Tokens.CmdDelete, _ => 0 };
            w.DoneToken(doneToken, Tokens.More | (r.RecordsAffected >= 0 ? Tokens.Count : 0), cmdCode, Math.Max(0, r.RecordsAffected));
            return;
        }
        var schema = r.GetColumnSchema();
        var rows = new List<object[]>();
        while (r.Read())
        {
            var row = new object[r.FieldCount];
            for (int i = 0; i < row.Length; i++)
                row[i] = r.IsDBNull(i) ? DBNull.Value : r.GetValue(i) switch
                {
                    DateTime t when t.Kind == DateTimeKind.Utc => t.ToLocalTime(),
                    DateOnly d => d.ToDateTime(TimeOnly.MinValue),
                    var v => v,
                };
            rows.Add(row);
        }
        var cols = schema.Select((c, i) => Column(c, rows, i)).ToList();
        w.ColMetadata(cols);
        foreach (var row in rows) w.Row(cols, row);
        w.DoneToken(doneToken, Tokens.More | Tokens.Count, Tokens.CmdSelect, rows.Count);
    }

    /// <summary>The TDS type for a PostgreSQL column (by type OID); anything else goes as text.</summary>
    static Col Column(NpgsqlDbColumn c, List<object[]> rows, int i)
    {
        var col = new Col { Name = c.ColumnName ?? "" };
        int size = c.ColumnSize is int s and > 0 ? s : 0;
        switch (c.TypeOID)
        {
            case 21: col.Type = Col.IntN; col.Size = 2; break;
            case 23: col.Type = Col.IntN; col.Size = 4; break;
            case 20: col.Type = Col.IntN; col.Size = 8; break;
            case 16: col.Type = Col.BitN; col.Size = 1; break;
            case 700: col.Type = Col.FltN; col.Size = 4; break;
            case 701: col.Type = Col.FltN; col.Size = 8; break;
            case 1114: case 1184: col.Type = Col.DateTimeN; col.Size = 8; break;
            case 1082: col.Type = Col.DateN; break;
            case 1700:
                col.Type = Col.DecimalN;
                col.Precision = (byte)(c.NumericPrecision is int p and > 0 ? p : 38);
                col.Scale = (byte)(c.NumericScale is int sc && c.NumericPrecision > 0 ? sc
                    : Math.Min(28, rows.Select(row => row[i] is decimal d ? d.Scale : 0).DefaultIfEmpty(0).Max()));
                break;
            default:
                // varchar(n)/char(n) up to 4000 as nvarchar(n)/nchar(n); text and longer as nvarchar(max) when a value needs it
                col.Type = c.TypeOID == 1042 && size is > 0 and <= 4000 ? Col.NChar : Col.NVarChar;
                int longest = rows.Select(row => row[i] is DBNull ? 0 : Convert.ToString(row[i])!.Length).DefaultIfEmpty(0).Max();
                col.Size = size is > 0 and <= 4000 ? size * 2 : longest <= 4000 ? 8000 : 0xFFFF;
                break;
        }
        return col;
    }
}

/// <summary>One client connection: PRELOGIN, LOGIN7, then SQL batches and RPC calls.</summary>
sealed class Session(TcpClient client, int pgPort)
{
    readonly TdsStream tds = new(client.GetStream());
    NpgsqlConnection pg;
    Executor exec;

    public void Run()
    {
        try
        {
            while (tds.Read() is (byte type, byte[] data))
            {
                switch (type)
                {
                    case 0x12: PreLogin(); break;
                    case 0x10: if (!Login(data)) return; break;
                    case 0x01: Batch(data); break;
                    case 0x03: Rpc(data); break;
                    case 0x06: var a = new Tokens(); a.DoneToken(Tokens.Done, Tokens.Attn, 0, 0); tds.Send(4, a.ToArray()); break;
                    default:
                        var e = new Tokens(); e.ErrorToken($"The stand-in does not handle TDS message type 0x{type:X2}."); e.Final();
                        tds.Send(4, e.ToArray());
                        break;
                }
            }
        }
        catch (Exception e) { Console.WriteLine($"session ended: {e.Message}"); }
        finally { pg?.Dispose(); client.Dispose(); }
    }

    void PreLogin()
    {
        // VERSION 11.0.2100, ENCRYPTION = NOT_SUP, INSTOPT = 0, MARS = 0
        byte[] p = [0x00, 0, 21, 0, 6, 0x01, 0, 27, 0, 1, 0x02, 0, 28, 0, 1, 0x04, 0, 29, 0, 1, 0xFF,
                    11, 0, 0x08, 0x34, 0, 0, 0x02, 0x00, 0x00];
        tds.Send(4, p);
    }

    bool Login(byte[] d)
    {
        var r = new TdsReader(d);
        string Field(int at) { r.Pos = at; int off = r.U16(), len = r.U16(); r.Pos = off; return r.Unicode(len); }
        int packetSize = BitConverter.ToInt32(d, 8);
        string user = Field(40), database = Field(68);
        r.Pos = 44; int pOff = r.U16(), pLen = r.U16();
        var pw = d[pOff..(pOff + pLen * 2)].Select(b => { b ^= 0xA5; return (byte)((b >> 4) | (b << 4)); }).ToArray();
        string password = Encoding.Unicode.GetString(pw);

        var w = new Tokens();
        try
        {
            pg = Program.OpenPg(user, password, database, pgPort);
            exec = new Executor(pg);
        }
        catch (Exception e) when (e is NpgsqlException or ArgumentException)
        {
            w.ErrorToken($"Login failed for user '{user}'. {(e is PostgresException pe ? pe.MessageText : e.Message)}", 18456, 14);
            w.DoneToken(Tokens.Done, Tokens.Error, 0, 0);
            tds.Send(4, w.ToArray());
            return false;
        }
        packetSize = packetSize is >= 512 and <= 32767 ? packetSize : 4096;
        w.EnvChange(1, pg.Database, "master");
        w.EnvCollation();
        w.LoginAck();
        w.EnvChange(4, packetSize.ToString(), "4096");
        w.DoneToken(Tokens.Done, 0, 0, 0);
        tds.Send(4, w.ToArray());
        tds.PacketSize = packetSize;
        return true;
    }

    void Batch(byte[] d)
    {
        var r = new TdsReader(d);
        r.SkipHeaders();
        var w = new Tokens();
        exec.Execute(r.Unicode((d.Length - r.Pos) / 2), [], w, Tokens.Done);
        w.Final();
        tds.Send(4, w.ToArray());
    }

    void Rpc(byte[] d)
    {
        var r = new TdsReader(d);
        r.SkipHeaders();
        var w = new Tokens();
        while (!r.End)
        {
            int nameLen = r.U16();
            string proc = nameLen == 0xFFFF ? (r.U16() == 10 ? "sp_executesql" : "") : r.Unicode(nameLen);
            r.U16();                                               // option flags
            var prms = new List<Param>();
            string error = null;
            try { while (!r.End && r.Peek() is not (0x80 or 0xFF or 0xFE)) prms.Add(r.Param()); }
            catch (TSqlException e) { error = e.Message; r.Pos = d.Length; w.ErrorToken(error); }
            bool more = !r.End;
            if (more) r.B();
            if (error == null)
                error = proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) && prms.Count > 0
                    ? exec.Execute(prms[0].Value as string ?? "", prms.Skip(2).ToList(), w, Tokens.DoneInProc)
                    : exec.Call(proc, prms, w);
            if (error == null) w.ReturnStatus(0);
            w.DoneToken(Tokens.DoneProc, (more ? Tokens.More : 0) | (error != null ? Tokens.Error : 0), 0, 0);
        }
        tds.Send(4, w.ToArray());
    }
}
