// SQL Server stand-in for SYROVEL (TDS → PostgreSQL): puts the T-SQL the project uses into PostgreSQL.
using System.Text;
using Npgsql;

namespace SqlServerStandIn;

/// <summary>A T-SQL error found by the stand-in itself; it reaches the client as an ERROR token.</summary>
sealed class TSqlException(string message) : Exception(message);

static class TSql
{
    public enum K { Space, Word, Name, Str, Var, Num, Sym }
    public readonly record struct Tok(K Kind, string Text);

    // What PostgreSQL lacks of the project's T-SQL, installed once per database on connect:
    // GETDATE(); + joining strings; a varchar compared with a number (symbol<>997) compares as numbers, as in SQL Server.
    public const string Bridge = """
        DO $standin$
        DECLARE o text; n text;
        BEGIN
          PERFORM pg_advisory_xact_lock(1433);
          IF to_regprocedure('public.getdate()') IS NULL THEN
            CREATE FUNCTION public.getdate() RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT localtimestamp(3)';
          END IF;
          IF to_regoperator('public.+(text,text)') IS NULL THEN
            CREATE OPERATOR public.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = pg_catalog.textcat);
          END IF;
          FOREACH o IN ARRAY ARRAY['=', '<>', '<', '>', '<=', '>='] LOOP
            n := CASE o WHEN '=' THEN 'eq' WHEN '<>' THEN 'ne' WHEN '<' THEN 'lt' WHEN '>' THEN 'gt' WHEN '<=' THEN 'le' ELSE 'ge' END;
            IF to_regoperator('public.' || o || '(text,numeric)') IS NULL THEN
              EXECUTE format('CREATE FUNCTION public.tsql_tn_%s(text, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS %L', n, 'SELECT $1::numeric ' || o || ' $2');
              EXECUTE format('CREATE OPERATOR public.%s (LEFTARG = text, RIGHTARG = numeric, FUNCTION = public.tsql_tn_%s)', o, n);
              EXECUTE format('CREATE FUNCTION public.tsql_nt_%s(numeric, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS %L', n, 'SELECT $1 ' || o || ' $2::numeric');
              EXECUTE format('CREATE OPERATOR public.%s (LEFTARG = numeric, RIGHTARG = text, FUNCTION = public.tsql_nt_%s)', o, n);
            END IF;
          END LOOP;
        END $standin$
        """;

    public static List<Tok> Lex(string s)
    {
        var toks = new List<Tok>();
        int i = 0;
        while (i < s.Length)
        {
            char c = s[i];
            int st = i;
            if (char.IsWhiteSpace(c)) { while (i < s.Length && char.IsWhiteSpace(s[i])) i++; toks.Add(new(K.Space, " ")); }
            else if (c == '-' && At(s, i + 1, '-')) { while (i < s.Length && s[i] != '\n') i++; toks.Add(new(K.Space, " ")); }
            else if (c == '/' && At(s, i + 1, '*')) { int e = s.IndexOf("*/", i + 2); i = e < 0 ? s.Length : e + 2; toks.Add(new(K.Space, " ")); }
            else if (c == '\'' || ((c == 'N' || c == 'n') && At(s, i + 1, '\'')))
            {
                if (c != '\'') i++;
                int b = i++;
                while (i < s.Length && !(s[i] == '\'' && !At(s, i + 1, '\''))) i += s[i] == '\'' ? 2 : 1;
                i = Math.Min(i + 1, s.Length);
                toks.Add(new(K.Str, s[b..i]));                       // N'x' goes as 'x'
            }
            else if (c == '[' || c == '"')
            {
                char close = c == '[' ? ']' : '"';
                var sb = new StringBuilder();
                for (i++; i < s.Length; i++)
                {
                    if (s[i] == close) { if (At(s, i + 1, close)) { sb.Append(close); i++; } else { i++; break; } }
                    else sb.Append(s[i]);
                }
                toks.Add(new(K.Name, sb.ToString()));
            }
            else if (c == '@') { i++; while (i < s.Length && (Word(s[i]) || s[i] == '@')) i++; toks.Add(new(K.Var, s[st..i])); }
            else if (char.IsDigit(c) || (c == '.' && i + 1 < s.Length && char.IsDigit(s[i + 1])))
            {
                while (i < s.Length && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                if (i < s.Length && (s[i] == 'e' || s[i] == 'E') && i + 1 < s.Length && (char.IsDigit(s[i + 1]) || s[i + 1] == '-' || s[i + 1] == '+'))
                    for (i += 2; i < s.Length && char.IsDigit(s[i]); i++) { }
                toks.Add(new(K.Num, s[st..i]));
            }
            else if (Word(c)) { while (i < s.Length && Word(s[i])) i++; toks.Add(new(K.Word, s[st..i])); }
            else
            {
                string two = i + 1 < s.Length ? s.Substring(i, 2) : "";
                i += two is "<>" or "<=" or ">=" or "!=" or "::" ? 2 : 1;
                toks.Add(new(K.Sym, s[st..i]));
            }
        }
        return toks;
    }

    static bool At(string s, int i, char c) => i < s.Length && s[i] == c;
    static bool Word(char c) => char.IsLetterOrDigit(c) || c == '_' || c == '#' || c == '$';
    static bool Is(Tok t, params string[] words) => t.Kind == K.Word && words.Any(w => w.Equals(t.Text, StringComparison.OrdinalIgnoreCase));

    static readonly string[] Starters = ["INSERT", "UPDATE", "DELETE", "CREATE", "DROP", "ALTER", "EXEC", "EXECUTE", "TRUNCATE"];
    static readonly string[] SessionOptions = ["NOCOUNT", "ANSI_NULLS", "QUOTED_IDENTIFIER", "ANSI_PADDING", "ANSI_WARNINGS", "ARITHABORT", "XACT_ABORT", "IDENTITY_INSERT"];

    /// <summary>Splits a batch into statements: on ';' and, as T-SQL needs no ';', before a statement keyword at the top
    /// level. SET of a session option (SET NOCOUNT ON, ...) and USE db are dropped.</summary>
    public static List<List<Tok>> Split(List<Tok> toks)
    {
        var stmts = new List<List<Tok>>();
        var cur = new List<Tok>();
        void Flush() { if (cur.Any(t => t.Kind != K.Space)) stmts.Add(cur); cur = []; }
        int depth = 0;
        for (int i = 0; i < toks.Count; i++)
        {
            var t = toks[i];
            if (t.Kind == K.Sym && t.Text == "(") depth++;
            if (t.Kind == K.Sym && t.Text == ")") depth--;
            if (depth == 0)
            {
                var prev = cur.LastOrDefault(x => x.Kind != K.Space);
                bool started = cur.Any(x => x.Kind != K.Space);
                if (t.Kind == K.Sym && t.Text == ";") { Flush(); continue; }
                // A SET of a listed session option is skipped up to its ON or OFF and never
                // reaches PostgreSQL, unlike SQL Server, which applies it. SET NOCOUNT ON
                // therefore leaves row counts in the DONE tokens, and SET IDENTITY_INSERT changes
                // nothing.
                if (Is(t, "SET") && Next(toks, i) is int n && Is(toks[n], SessionOptions))
                {
                    Flush();
                    while (i < toks.Count && !Is(toks[i], "ON", "OFF")) i++;
                    continue;
                }
                // USE and the name after it are dropped, so the session stays on the database it
                // logged in to. SQL Server would switch databases here.
                if (Is(t, "USE") && !started && Next(toks, i) is int u) { i = u; continue; }
                if (Is(t, Starters) && started && !Is(prev, "ON", "FOR", "OF", "OR") && !(prev.Kind == K.Sym && prev.Text is "," or "("))
                    Flush();
            }
            cur.Add(t);
        }
        Flush();
        return stmts;
    }

    static int? Next(List<Tok> toks, int i)
    {
        for (i++; i < toks.Count; i++) if (toks[i].Kind != K.Space) return i;
        return null;
    }

    /// <summary>One statement as PostgreSQL. Each @name goes through var (to $n or a typed NULL); table
    /// definitions get PostgreSQL types (IDENTITY, datetime, bit as smallint so that CInt/CBool and =1 work, nvarchar).</summary>
    public static string Translate(List<Tok> toks, Func<string, string> var)
    {
        var first = toks.FirstOrDefault(t => t.Kind != K.Space);
        bool ddl = Is(first, "CREATE", "ALTER");
        var sb = new StringBuilder();
        for (int i = 0; i < toks.Count; i++)
        {
            var t = toks[i];
            int? n = Next(toks, i);
            bool nextIs(string sym) => n is int j && toks[j].Kind == K.Sym && toks[j].Text == sym;
            if ((t.Kind == K.Word || t.Kind == K.Name) && t.Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) && nextIs(".")) { i = n!.Value; continue; }
            var prev = toks.Take(i).LastOrDefault(x => x.Kind != K.Space);
            if (ddl && t.Kind == K.Name && prev.Kind is K.Word or K.Name && TypeNames.Contains(t.Text.ToLowerInvariant()))
                toks[i] = t = new(K.Word, t.Text);              // [int], [nvarchar](50) after a column name
            switch (t.Kind)
            {
                case K.Name:
                    // A bracketed or quoted name is lowercased, except right after AS, so that it
                    // matches PostgreSQL's lowercase folding of unquoted names. SQL Server instead
                    // matches names through its collation.
                    sb.Append('"').Append((Is(prev, "AS") ? t.Text : t.Text.ToLowerInvariant()).Replace("\"", "\"\"")).Append('"');
                    break;
                case K.Var:
                    sb.Append(var(t.Text));
                    break;
                case K.Word when ddl:
                    sb.Append(DdlWord(toks, ref i));
                    break;
                default:
                    sb.Append(t.Text);
                    break;
            }
        }
        return sb.ToString().Trim();
    }

    static readonly HashSet<string> TypeNames = ["int", "bigint", "smallint", "tinyint", "bit", "varchar", "nvarchar", "char", "nchar",
        "text", "ntext", "datetime", "datetime2", "smalldatetime", "date", "time", "decimal", "numeric", "float", "real"];

    static string DdlWord(List<Tok> toks, ref int i)
    {
        var t = toks[i];
        // varchar(max) / nvarchar(max) → text
        if (Is(t, "varchar", "nvarchar") && Next(toks, i) is int a && toks[a].Text == "(" && Next(toks, a) is int b && Is(toks[b], "max") && Next(toks, b) is int c)
        { i = c; return "text"; }
        if (Is(t, "IDENTITY"))
        {
            if (Next(toks, i) is int p && toks[p].Text == "(")
            {
                int end = toks.FindIndex(p, x => x.Text == ")");
                var nums = toks.Skip(p).Take(end - p).Where(x => x.Kind == K.Num).Select(x => x.Text).ToList();
                i = end;
                // IDENTITY becomes GENERATED BY DEFAULT, which takes explicit values in INSERT
                // without SET IDENTITY_INSERT ON, unlike a SQL Server identity column.
                if (nums.Count == 2) return $"GENERATED BY DEFAULT AS IDENTITY (START WITH {nums[0]} INCREMENT BY {nums[1]})";
            }
            return "GENERATED BY DEFAULT AS IDENTITY";
        }
        return t.Text.ToLowerInvariant() switch
        {
            "datetime" or "datetime2" or "smalldatetime" => "timestamp",
            "bit" or "tinyint" => "smallint",
            "nvarchar" => "varchar",
            "nchar" => "char",
            "ntext" => "text",
            "clustered" or "nonclustered" => "",
            _ => t.Text,
        };
    }

    public static bool IsProcedure(List<Tok> toks, out int at)
    {
        var words = toks.Select((t, i) => (t, i)).Where(x => x.t.Kind != K.Space).Take(4).ToList();
        at = words.FindIndex(x => Is(x.t, "PROC", "PROCEDURE"));
        if (at < 1 || !Is(words[0].t, "CREATE") || (at > 1 && !Is(words[1].t, "OR"))) return false;
        at = words[at].i;
        return true;
    }

    /// <summary>CREATE PROCEDURE name [@p type [= default], ...] AS [BEGIN] one SELECT [END] becomes a PostgreSQL
    /// function returning a table. The result columns' types come from a temporary view of the SELECT.</summary>
    public static void CreateProcedure(NpgsqlConnection pg, List<Tok> toks, int at)
    {
        int i = Next(toks, at) ?? throw new TSqlException("procedure name missing");
        var nameToks = new List<Tok>();
        while (i < toks.Count && !(toks[i].Kind == K.Var || Is(toks[i], "AS") || toks[i].Text == "(")) nameToks.Add(toks[i++]);
        string name = Translate(nameToks, v => v);
        var prms = new List<(string Name, string Type, string Default)>();
        while (i < toks.Count && !Is(toks[i], "AS"))
        {
            if (toks[i].Kind != K.Var) { i++; continue; }
            string pname = toks[i++].Text;
            var type = new List<Tok> { new(K.Word, "CREATE") };   // read as a definition
            var dflt = new List<Tok>();
            int depth = 0;
            for (; i < toks.Count; i++)
            {
                var t = toks[i];
                if (t.Text == "(") depth++;
                if (t.Text == ")" && --depth < 0) break;
                // OUTPUT and OUT end the parameter's type and are not carried into the function,
                // so output parameters give nothing back, unlike a SQL Server procedure.
                if (depth == 0 && (t.Text == "," || Is(t, "AS", "OUTPUT", "OUT"))) break;
                if (t.Text == "=" && depth == 0 && dflt.Count == 0) { dflt.Add(new(K.Space, " ")); continue; }
                (dflt.Count > 0 ? dflt : type).Add(t);
            }
            prms.Add((pname, Translate(type, v => v)["CREATE".Length..].Trim(), Translate(dflt, v => v)));
        }
        if (i >= toks.Count) throw new TSqlException("CREATE PROCEDURE needs AS");
        var bodyToks = toks.Skip(i + 1).ToList();
        var sig = bodyToks.Select((t, k) => (t, k)).Where(x => x.t.Kind != K.Space && x.t.Text != ";").ToList();
        if (sig.Count >= 2 && Is(sig[0].t, "BEGIN") && Is(sig[^1].t, "END")) bodyToks = bodyToks.GetRange(sig[0].k + 1, sig[^1].k - sig[0].k - 1);
        var body = Split(bodyToks);
        // The body must split into exactly one statement. SQL Server accepts any batch as a
        // procedure body.
        if (body.Count != 1) throw new TSqlException("the stand-in runs procedures made of one SELECT");
        int Index(string v) => prms.FindIndex(p => p.Name.Equals(v, StringComparison.OrdinalIgnoreCase)) is int k && k >= 0 ? k : throw new TSqlException($"Must declare the scalar variable \"{v}\".");
        string probe = Translate(body[0], v => $"CAST(NULL AS {prms[Index(v)].Type})");
        string select = Translate(body[0], v => "$" + (Index(v) + 1));

        var cols = new List<string>();
        Run(pg, "DROP VIEW IF EXISTS pg_temp.standin_probe");
        Run(pg, "CREATE TEMP VIEW standin_probe AS " + probe);
        using (var cmd = new NpgsqlCommand("SELECT attname, format_type(atttypid, atttypmod) FROM pg_attribute WHERE attrelid = 'pg_temp.standin_probe'::regclass AND attnum > 0 ORDER BY attnum", pg))
        using (var r = cmd.ExecuteReader())
            while (r.Read()) cols.Add($"\"{r.GetString(0).Replace("\"", "\"\"")}\" {r.GetString(1)}");
        Run(pg, "DROP VIEW pg_temp.standin_probe");
        string args = string.Join(", ", prms.Select(p => $"{ParamName(p.Name)} {p.Type}" + (p.Default.Length > 0 ? " DEFAULT " + p.Default : "")));
        Run(pg, $"DROP FUNCTION IF EXISTS {name}");
        Run(pg, $"CREATE FUNCTION {name}({args}) RETURNS TABLE({string.Join(", ", cols)}) LANGUAGE sql AS $standin$ {select} $standin$");
    }

    /// <summary>A procedure's @name as its PostgreSQL function argument name.</summary>
    public static string ParamName(string v) => "\"" + v.TrimStart('@').ToLowerInvariant().Replace("\"", "\"\"") + "\"";

    static void Run(NpgsqlConnection pg, string sql)
    {
        using var cmd = new NpgsqlCommand(sql, pg);
        cmd.ExecuteNonQuery();
    }
}
