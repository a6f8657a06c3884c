// Stand-in for the SQL Server host: T-SQL read into tokens, split into statements and rewritten for SQLite as far as the code's SQL needs.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;

namespace SqlServerStandIn
{
    enum K { Str, QId, Num, Hex, Id, Var, Op, LP, RP, Comma, Dot, Semi }

    sealed class Tok
    {
        public K Kind; public string Text;
        public Tok(K k, string t) { Kind = k; Text = t; }
        public bool Is(string word) => (Kind == K.Id) && string.Equals(Text, word, StringComparison.OrdinalIgnoreCase);
        public bool Named(string name) => (Kind == K.Id || Kind == K.QId) && string.Equals(Text, name, StringComparison.OrdinalIgnoreCase);
        public string Upper => Text.ToUpperInvariant();
        public override string ToString() => Text;
    }

    static class TSql
    {
        // Comments and white space are dropped; N'..' and '..' become Str (Text = content), [x] and "x" QId (Text = name).
        public static List<Tok> Tokenize(string s)
        {
            var r = new List<Tok>(); int i = 0, n = s.Length;
            while (i < n)
            {
                char c = s[i];
                if (char.IsWhiteSpace(c)) { i++; continue; }
                if (c == '-' && i + 1 < n && s[i + 1] == '-') { while (i < n && s[i] != '\n') i++; continue; }
                if (c == '/' && i + 1 < n && s[i + 1] == '*') { int e = s.IndexOf("*/", i + 2, StringComparison.Ordinal); i = e < 0 ? n : e + 2; continue; }
                if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < n && s[i + 1] == '\''))
                {
                    if (c != '\'') i++;
                    var sb = new StringBuilder(); i++;
                    while (true)
                    {
                        if (i >= n) throw new SqlError(105, "Unclosed quotation mark after the character string '" + sb + "'.");
                        if (s[i] == '\'') { if (i + 1 < n && s[i + 1] == '\'') { sb.Append('\''); i += 2; continue; } i++; break; }
                        sb.Append(s[i++]);
                    }
                    r.Add(new Tok(K.Str, sb.ToString())); continue;
                }
                // Here "x" is always read as an identifier. SQL Server reads it as a string
                // literal when SET QUOTED_IDENTIFIER is OFF.
                if (c == '[' || c == '"')
                {
                    char close = c == '[' ? ']' : '"'; var sb = new StringBuilder(); i++;
                    // An unclosed bracket or double quote runs to the end of the text with no
                    // error, where SQL Server rejects the batch.
                    while (i < n) { if (s[i] == close) { if (i + 1 < n && s[i + 1] == close) { sb.Append(close); i += 2; continue; } break; } sb.Append(s[i++]); }
                    i++; r.Add(new Tok(K.QId, sb.ToString())); continue;
                }
                if (c == '0' && i + 1 < n && (s[i + 1] == 'x' || s[i + 1] == 'X'))
                {
                    int st = i + 2; i = st; while (i < n && Uri.IsHexDigit(s[i])) i++;
                    r.Add(new Tok(K.Hex, s.Substring(st, i - st))); continue;
                }
                if (char.IsDigit(c) || (c == '.' && i + 1 < n && char.IsDigit(s[i + 1])))
                {
                    int st = i; while (i < n && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                    if (i < n && (s[i] == 'e' || s[i] == 'E') && i + 1 < n && (char.IsDigit(s[i + 1]) || s[i + 1] == '-' || s[i + 1] == '+')) { i += 2; while (i < n && char.IsDigit(s[i])) i++; }
                    r.Add(new Tok(K.Num, s.Substring(st, i - st))); continue;
                }
                if (char.IsLetter(c) || c == '_' || c == '#' || c == '@')
                {
                    int st = i; i++; if (c == '@' && i < n && s[i] == '@') i++;
                    while (i < n && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '#' || s[i] == '$')) i++;
                    r.Add(new Tok(c == '@' ? K.Var : K.Id, s.Substring(st, i - st))); continue;
                }
                if (c == '(') { r.Add(new Tok(K.LP, "(")); i++; continue; }
                if (c == ')') { r.Add(new Tok(K.RP, ")")); i++; continue; }
                if (c == ',') { r.Add(new Tok(K.Comma, ",")); i++; continue; }
                if (c == '.') { r.Add(new Tok(K.Dot, ".")); i++; continue; }
                if (c == ';') { r.Add(new Tok(K.Semi, ";")); i++; continue; }
                string two = i + 1 < n ? s.Substring(i, 2) : "";
                if (two == "<>" || two == "!=" || two == "<=" || two == ">=" || two == "||" || two == "!<" || two == "!>") { r.Add(new Tok(K.Op, two)); i += 2; continue; }
                r.Add(new Tok(K.Op, c.ToString())); i++;
            }
            return r;
        }

        static readonly HashSet<string> Starters = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "DROP", "ALTER", "USE", "SET", "DECLARE", "EXEC", "EXECUTE", "PRINT", "TRUNCATE", "BEGIN", "COMMIT", "ROLLBACK", "IF", "WHILE", "RETURN", "SAVE" };

        // T-SQL needs no ';' between statements: a new one starts at a statement keyword outside parentheses that can't belong to the one before.
        public static List<List<Tok>> Split(List<Tok> toks)
        {
            var all = new List<List<Tok>>(); var cur = new List<Tok>(); int depth = 0; bool body = false, setSeen = false;
            foreach (var t in toks)
            {
                if (t.Kind == K.LP) depth++;
                if (t.Kind == K.RP) depth--;
                if (t.Kind == K.Semi && depth == 0) { if (cur.Count > 0) all.Add(cur); cur = new List<Tok>(); continue; }
                if (depth == 0 && t.Kind == K.Id && cur.Count > 0 && Starters.Contains(t.Text) && !Continues(cur, t, body, setSeen))
                { all.Add(cur); cur = new List<Tok>(); body = false; setSeen = false; }
                if (depth == 0 && cur.Count > 0 && (t.Is("VALUES") || t.Is("SELECT"))) body = true;
                if (depth == 0 && t.Is("SET")) setSeen = true;
                cur.Add(t);
            }
            if (cur.Count > 0) all.Add(cur);
            return WithoutDefaultConstraintLookups(all);
        }

        // EF6 puts DECLARE @v / SELECT @v = name FROM sys.default_constraints … / IF @v IS NOT NULL EXECUTE('… DROP CONSTRAINT …') before
        // ALTER COLUMN and DROP COLUMN. A default here is part of its column, never a named constraint, so the look-up finds none and falls away.
        static List<List<Tok>> WithoutDefaultConstraintLookups(List<List<Tok>> all)
        {
            for (int i = 0; i + 2 < all.Count; i++)
            {
                var v = all[i].Count > 1 && all[i][0].Is("DECLARE") && all[i][1].Kind == K.Var ? all[i][1].Text : null;
                if (v == null || !(all[i + 1].Count > 2 && all[i + 1][0].Is("SELECT") && all[i + 1][1].Text == v && all[i + 1].Any(x => x.Named("default_constraints")))) continue;
                if (!(all[i + 2].Count == 5 && all[i + 2][0].Is("IF") && all[i + 2][1].Text == v && all[i + 2][2].Is("IS") && all[i + 2][3].Is("NOT") && all[i + 2][4].Is("NULL"))) continue;
                int n = i + 3 < all.Count && all[i + 3][0].Is("EXECUTE") ? 4 : 3;
                all.RemoveRange(i, n); i--;
            }
            return all;
        }

        static bool Continues(List<Tok> cur, Tok t, bool body, bool setSeen)
        {
            var first = cur[0]; var prev = cur[cur.Count - 1];
            if ((t.Is("DELETE") || t.Is("UPDATE")) && (prev.Is("ON") || prev.Is("FOR")) && !first.Is("SET")) return true;   // ON DELETE CASCADE, FOR UPDATE
            if (t.Is("SELECT"))
                return prev.Is("UNION") || prev.Is("ALL") || prev.Is("EXCEPT") || prev.Is("INTERSECT") || prev.Is("AS")
                    || ((first.Is("INSERT") || first.Is("WITH")) && !body);
            if (t.Is("SET")) return first.Is("UPDATE") && !setSeen;
            if (t.Is("DROP")) return first.Is("ALTER");
            if (t.Is("ALTER")) return first.Is("ALTER") && cur.Count > 2 && cur[1].Is("TABLE") && cur.Skip(2).All(x => x.Kind == K.Id || x.Kind == K.QId || x.Kind == K.Dot);   // ALTER TABLE t ALTER COLUMN
            if (t.Is("INSERT") || t.Is("UPDATE") || t.Is("DELETE")) return first.Is("WITH") && !body;
            return false;
        }

        public static int Match(List<Tok> t, int lp)
        {
            int d = 0;
            for (int i = lp; i < t.Count; i++) { if (t[i].Kind == K.LP) d++; else if (t[i].Kind == K.RP && --d == 0) return i; }
            throw new SqlError(102, "Incorrect syntax near '('.");
        }

        public static List<(int s, int e)> Args(List<Tok> t, int lp, int rp)
        {
            var r = new List<(int, int)>(); int d = 0, st = lp + 1;
            for (int i = lp + 1; i < rp; i++)
            {
                if (t[i].Kind == K.LP) d++; else if (t[i].Kind == K.RP) d--;
                else if (t[i].Kind == K.Comma && d == 0) { r.Add((st, i)); st = i + 1; }
            }
            if (rp > lp + 1) r.Add((st, rp));
            return r;
        }

        public static string Quote(string s) => "'" + s.Replace("'", "''") + "'";
        public static string QuoteId(string s) => "\"" + s.Replace("\"", "\"\"") + "\"";

        public static bool IsCharType(string type)
        {
            var u = type.ToUpperInvariant();
            return u.Contains("CHAR") || u.Contains("TEXT") || u == "XML" || u == "SYSNAME";
        }

        // Dates are kept as text 'yyyy-MM-dd HH:mm:ss.fff', the form GETDATE() and parameters also take, so they compare and sort as text.
        public const string DateFormat = "yyyy-MM-dd HH:mm:ss.fff";
        public const string NowLocal = "strftime('%Y-%m-%d %H:%M:%f','now','localtime')";

        public static bool TryParseDate(string s, out DateTime d)
        {
            s = s.Trim(); d = default(DateTime);
            var parts = s.Split(new[] { '-', '/', '.', ' ', ':', 'T' }, StringSplitOptions.RemoveEmptyEntries);
            if (parts.Length >= 3 && parts.All(p => p.All(char.IsDigit)) && parts[0].Length == 4)
            {
                try
                {
                    int[] v = parts.Take(6).Select(p => int.Parse(p, CultureInfo.InvariantCulture)).ToArray();
                    d = new DateTime(v[0], v[1], v[2], v.Length > 3 ? v[3] : 0, v.Length > 4 ? v[4] : 0, v.Length > 5 ? v[5] : 0);
                    int dot = s.LastIndexOf('.');
                    if (parts.Length > 6 && dot > 0 && s.IndexOf(':') > 0 && dot > s.LastIndexOf(':'))
                        d = d.AddTicks((long)(double.Parse("0" + s.Substring(dot), CultureInfo.InvariantCulture) * TimeSpan.TicksPerSecond));
                    return true;
                }
                catch (ArgumentOutOfRangeException) { return false; }
            }
            if (s.Length == 8 && s.All(char.IsDigit))
                return DateTime.TryParseExact(s, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, out d);
            return false;
        }
    }

    // Rewrites one T-SQL statement into SQLite's dialect.
    sealed class Rewriter
    {
        readonly List<Tok> t;
        readonly Func<string, bool> isTextColumn;
        readonly HashSet<int> concat = new HashSet<int>();
        public bool UsesSysDatabases;
        public readonly HashSet<string> Variables = new HashSet<string>(StringComparer.OrdinalIgnoreCase);

        public Rewriter(List<Tok> tokens, Func<string, bool> isTextColumn)
        {
            t = tokens; this.isTextColumn = isTextColumn;
            FindConcatenations();
        }

        public string Rewrite()
        {
            var sb = new StringBuilder();
            if (t.Count > 2 && t[0].Is("CREATE") && t[1].Is("TABLE")) CreateTable(sb);
            else if (t.Count > 2 && t[0].Is("ALTER") && t[1].Is("TABLE") && t.FindIndex(2, x => x.Is("ALTER")) is int at && at > 2 && at + 2 < t.Count && t[at + 1].Is("COLUMN")) AlterColumn(sb, at);
            else Emit(0, t.Count, sb);
            return sb.ToString();
        }

        static readonly Dictionary<string, string> DateParts = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)
        {
            ["year"] = "%Y", ["yy"] = "%Y", ["yyyy"] = "%Y", ["month"] = "%m", ["mm"] = "%m", ["m"] = "%m",
            ["day"] = "%d", ["dd"] = "%d", ["d"] = "%d", ["hour"] = "%H", ["hh"] = "%H", ["minute"] = "%M", ["mi"] = "%M", ["n"] = "%M",
            ["second"] = "%S", ["ss"] = "%S", ["s"] = "%S", ["dayofyear"] = "%j", ["dy"] = "%j", ["y"] = "%j", ["weekday"] = "%w", ["dw"] = "%w",
        };

        // Same-named functions whose SQLite name differs; the rest (UPPER, LOWER, REPLACE, COUNT, MAX...) pass as they are.
        static readonly Dictionary<string, string> Renames = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)
        { ["ISNULL"] = "ifnull", ["SUBSTRING"] = "substr" };

        void Emit(int s, int e, StringBuilder sb)
        {
            string limit = null;
            for (int i = s; i < e; i++)
            {
                var k = t[i];
                switch (k.Kind)
                {
                    case K.Str: Out(sb, TSql.Quote(k.Text)); continue;
                    case K.QId: if (IsQualified(i)) { i = Qualified(i, sb); continue; } Out(sb, TSql.QuoteId(k.Text)); continue;
                    case K.Hex: Out(sb, "X'" + (k.Text.Length % 2 == 1 ? "0" : "") + k.Text + "'"); continue;
                    case K.Var:
                        // SQLite's changes() counts only the rows written by the last INSERT,
                        // UPDATE or DELETE, while SQL Server's @@ROWCOUNT also counts the rows a
                        // SELECT returned.
                        if (k.Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase)) Out(sb, "last_insert_rowid()");
                        else if (k.Text.Equals("@@ROWCOUNT", StringComparison.OrdinalIgnoreCase)) Out(sb, "changes()");
                        else { Variables.Add(k.Text); Out(sb, k.Text); }
                        continue;
                    case K.Op: Out(sb, concat.Contains(i) ? "||" : k.Text); continue;
                    case K.Dot: sb.Append('.'); continue;
                    case K.LP:
                        { int rp = TSql.Match(t, i); Out(sb, "("); Emit(i + 1, rp, sb); sb.Append(')'); i = rp; continue; }
                    case K.Id: break;
                    default: Out(sb, k.Text); continue;
                }
                bool call = i + 1 < e && t[i + 1].Kind == K.LP;
                if (call) { i = Call(i, sb); continue; }
                if (IsQualified(i)) { i = Qualified(i, sb); continue; }
                if (k.Is("SELECT"))
                {
                    Out(sb, k.Text);
                    if (i + 1 < e && (t[i + 1].Is("DISTINCT") || t[i + 1].Is("ALL"))) Out(sb, t[++i].Text);
                    if (i + 1 < e && t[i + 1].Is("TOP"))
                    {
                        i += 2;
                        if (t[i].Kind == K.LP) { int rp = TSql.Match(t, i); var l = new StringBuilder(); Emit(i + 1, rp, l); limit = l.ToString(); i = rp; }
                        else limit = t[i].Text;
                        // TOP PERCENT raises error 102 here, while SQL Server returns that share
                        // of the rows.
                        if (i + 1 < e && t[i + 1].Is("PERCENT")) throw new SqlError(102, "TOP PERCENT is not supported here.");
                    }
                    continue;
                }
                if (i == 0 && k.Is("INSERT") && i + 1 < e && !t[i + 1].Is("INTO")) { Out(sb, "INSERT INTO"); continue; }   // T-SQL's INTO and FROM are optional
                if (i == 0 && k.Is("DELETE") && i + 1 < e && !t[i + 1].Is("FROM")) { Out(sb, "DELETE FROM"); continue; }
                if (k.Is("GETDATE") || k.Is("CURRENT_TIMESTAMP")) { Out(sb, TSql.NowLocal); continue; }
                if (k.Is("CLUSTERED") || k.Is("NONCLUSTERED")) continue;
                // Any collation name containing _CI becomes NOCASE and every other name becomes
                // BINARY. Accent, kana and width sensitivity are lost, unlike SQL Server, which
                // applies the named collation's full rules.
                if (k.Is("COLLATE") && i + 1 < e) { i++; Out(sb, "COLLATE " + (t[i].Text.ToUpperInvariant().Contains("_CI") ? "NOCASE" : "BINARY")); continue; }
                if (k.Is("sysdatabases")) { Out(sb, "temp.sysdatabases"); UsesSysDatabases = true; continue; }
                Out(sb, k.Text);
            }
            if (limit != null) Out(sb, "LIMIT " + limit);
        }

        static void Out(StringBuilder sb, string s)
        {
            if (sb.Length > 0 && sb[sb.Length - 1] != '(' && sb[sb.Length - 1] != '.' && sb[sb.Length - 1] != ' ') sb.Append(' ');
            sb.Append(s);
        }

        bool IsQualified(int i) => i + 1 < t.Count && t[i + 1].Kind == K.Dot && (t[i].Kind == K.Id || t[i].Kind == K.QId);

        // a.b, schema.table, db..table, db.dbo.table: the database and the dbo schema fall away (one database a file), other qualifiers stay.
        int Qualified(int i, StringBuilder sb)
        {
            var parts = new List<Tok> { t[i] }; int j = i;
            while (j + 1 < t.Count && t[j + 1].Kind == K.Dot)
            {
                j++;
                if (j + 1 < t.Count && (t[j + 1].Kind == K.Id || t[j + 1].Kind == K.QId || (t[j + 1].Kind == K.Op && t[j + 1].Text == "*"))) parts.Add(t[++j]);
                else if (j + 1 < t.Count && t[j + 1].Kind == K.Dot) parts.Add(null);
            }
            var last = parts[parts.Count - 1];
            if (last != null && (last.Named("sysdatabases") || (last.Named("databases") && parts.Count == 2 && parts[0].Named("sys"))))
            { Out(sb, "temp.sysdatabases"); UsesSysDatabases = true; return j; }
            // A three-part name is cut to the table alone, so it reads the current database file
            // whatever database it names, where SQL Server reads the named database.
            if (parts.Count == 3 || (parts.Count == 2 && parts[0].Named("dbo"))) parts = new List<Tok> { last };
            Out(sb, string.Join(".", parts.Select(p => p.Kind == K.QId ? TSql.QuoteId(p.Text) : p.Text)));
            return j;
        }

        string Arg((int s, int e) a) { var sb = new StringBuilder(); Emit(a.s, a.e, sb); return sb.ToString(); }

        string TypeName((int s, int e) a) => string.Join("", Enumerable.Range(a.s, a.e - a.s).Select(x => t[x].Text));

        int Call(int i, StringBuilder sb)
        {
            var name = t[i].Text; int rp = TSql.Match(t, i + 1); var args = TSql.Args(t, i + 1, rp);
            string u = name.ToUpperInvariant(), r = null;
            switch (u)
            {
                // The current time comes out as text in DateFormat's shape, while SQL Server's
                // GETDATE and SYSDATETIME return datetime and datetime2 values.
                case "GETDATE": case "SYSDATETIME": r = TSql.NowLocal; break;
                case "GETUTCDATE": r = "strftime('%Y-%m-%d %H:%M:%f','now')"; break;
                case "SCOPE_IDENTITY": r = "last_insert_rowid()"; break;
                // The argument is compared whole with the table name, so a schema-qualified name
                // such as 'dbo.T' finds no row and gives NULL, where SQL Server resolves it. A
                // table with no insert yet also gives NULL here, where SQL Server returns the
                // seed.
                case "IDENT_CURRENT": r = "(SELECT seq FROM sqlite_sequence WHERE name = " + Arg(args[0]) + " COLLATE NOCASE)"; break;
                case "LEN": r = "length(rtrim(" + Arg(args[0]) + "))"; break;
                case "YEAR": case "MONTH": case "DAY": r = Part(name, Arg(args[0])); break;
                case "DATEPART": r = Part(TypeName(args[0]), Arg(args[1])); break;
                case "CONVERT": r = Convert(TypeName(args[0]), args[1], args.Count > 2 ? Arg(args[2]) : null); break;
                case "CAST":
                    {
                        int asAt = Enumerable.Range(args[0].s, args[0].e - args[0].s).Last(x => t[x].Is("AS"));
                        r = Convert(TypeName((asAt + 1, args[0].e)), (args[0].s, asAt), null); break;
                    }
            }
            if (r == null) r = (Renames.TryGetValue(name, out var n) ? n : name) + "(" + string.Join(", ", args.Select(Arg)) + ")";
            Out(sb, r);
            return rp;
        }

        static string Part(string part, string expr)
        {
            // Dateparts such as quarter, week and millisecond are absent from DateParts, so they
            // raise error 155 here though SQL Server accepts them.
            if (!DateParts.TryGetValue(part.Trim('\'', '"'), out var f)) throw new SqlError(155, "'" + part + "' is not a recognized datepart option.");
            // Weekday counts Sunday as 1 whatever SET DATEFIRST says. This matches SQL Server only
            // under its us_english default of 7.
            return "CAST(strftime('" + f + "', " + expr + ") AS INTEGER)" + (f == "%w" ? " + 1" : "");
        }

        string Convert(string type, (int s, int e) expr, string style)
        {
            var ty = type.ToUpperInvariant(); int paren = ty.IndexOf('('); if (paren > 0) ty = ty.Substring(0, paren);
            if (ty.Contains("DATE") || ty.Contains("TIME"))
            {
                if (expr.e - expr.s == 1 && t[expr.s].Kind == K.Str)
                {
                    if (!TSql.TryParseDate(t[expr.s].Text, out var d)) throw new SqlError(241, "Conversion failed when converting date and/or time from character string.");
                    return TSql.Quote(d.ToString(TSql.DateFormat, CultureInfo.InvariantCulture));
                }
                // A non-literal value passes unchanged, so CONVERT(date, x) keeps the time part
                // here, where SQL Server drops it.
                return Arg(expr);
            }
            string e = Arg(expr);
            if (TSql.IsCharType(ty))
            {
                switch (style)
                {
                    case "103": return "strftime('%d/%m/%Y', " + e + ")";
                    case "108": return "strftime('%H:%M:%S', " + e + ")";
                    case "112": return "strftime('%Y%m%d', " + e + ")";
                    case "120": return "strftime('%Y-%m-%d %H:%M:%S', " + e + ")";
                    case "102": return "strftime('%Y.%m.%d', " + e + ")";
                }
                // Other styles, including the default 0, give the stored text as it is, whereas
                // SQL Server formats style 0 as 'mon dd yyyy hh:miAM'.
                return "CAST(" + e + " AS TEXT)";
            }
            // A cast to BIT keeps any integer as it is here, while SQL Server turns every nonzero
            // value into 1.
            if (ty.Contains("INT") || ty == "BIT") return "CAST(" + e + " AS INTEGER)";
            if (ty.Contains("BINARY") || ty == "IMAGE") return "CAST(" + e + " AS BLOB)";
            // DECIMAL, NUMERIC and MONEY become floating-point REAL here, losing the exact digits
            // SQL Server keeps.
            return "CAST(" + e + " AS REAL)";
        }

        // `+` joins strings in T-SQL: a chain of `+` becomes `||` where one of its operands is a string (literal, text column, text function).
        void FindConcatenations()
        {
            var chain = new List<int>(); bool text = false; int lastRight = -1;
            for (int p = 0; p < t.Count; p++)
            {
                if (t[p].Kind != K.Op || t[p].Text != "+") continue;
                var l = Before(p); var r = After(p);
                if (l.s < 0 || r.e < 0) continue;
                if (chain.Count == 0 || l.s != lastRight) { if (text) concat.UnionWith(chain); chain.Clear(); text = false; }
                chain.Add(p); text |= Stringy(l) || Stringy(r); lastRight = r.s;
            }
            if (text) concat.UnionWith(chain);
        }

        (int s, int e) After(int p)
        {
            int i = p + 1; if (i >= t.Count) return (-1, -1);
            var k = t[i];
            if (k.Kind == K.LP) return (i, TSql.Match(t, i) + 1);
            if (k.Kind == K.Str || k.Kind == K.Num || k.Kind == K.Var || k.Kind == K.Hex) return (i, i + 1);
            if (k.Kind == K.Id || k.Kind == K.QId)
            {
                if (i + 1 < t.Count && t[i + 1].Kind == K.LP) return (i, TSql.Match(t, i + 1) + 1);
                int j = i; while (j + 2 < t.Count && t[j + 1].Kind == K.Dot && (t[j + 2].Kind == K.Id || t[j + 2].Kind == K.QId)) j += 2;
                return (i, j + 1);
            }
            return (-1, -1);
        }

        (int s, int e) Before(int p)
        {
            int i = p - 1; if (i < 0) return (-1, -1);
            var k = t[i];
            if (k.Kind == K.RP)
            {
                int d = 0, m = i;
                for (; m >= 0; m--) { if (t[m].Kind == K.RP) d++; else if (t[m].Kind == K.LP && --d == 0) break; }
                if (m > 0 && t[m - 1].Kind == K.Id) m--;
                return (m, p);
            }
            if (k.Kind == K.Str || k.Kind == K.Num || k.Kind == K.Var || k.Kind == K.Hex) return (i, p);
            if (k.Kind == K.Id || k.Kind == K.QId)
            {
                int j = i; while (j - 2 >= 0 && t[j - 1].Kind == K.Dot && (t[j - 2].Kind == K.Id || t[j - 2].Kind == K.QId)) j -= 2;
                return (j, p);
            }
            return (-1, -1);
        }

        static readonly HashSet<string> TextFunctions = new HashSet<string>(StringComparer.OrdinalIgnoreCase)
        { "SUBSTRING", "LEFT", "RIGHT", "UPPER", "LOWER", "LTRIM", "RTRIM", "REPLACE", "STR", "CHAR", "NCHAR", "SPACE", "REPLICATE" };

        bool Stringy((int s, int e) o)
        {
            var k = t[o.s];
            if (k.Kind == K.Str) return true;
            // A lone variable is not taken as text, so @a + @b adds numerically even when both are
            // string variables, whereas SQL Server concatenates them by their declared type.
            if (o.e - o.s == 1 && k.Kind == K.Var) return false;
            if ((k.Kind == K.Id || k.Kind == K.QId) && o.e > o.s + 1 && t[o.s + 1].Kind == K.LP)
            {
                if (TextFunctions.Contains(k.Text)) return true;
                var args = TSql.Args(t, o.s + 1, o.e - 1);
                if (k.Is("CONVERT")) return TSql.IsCharType(TypeName(args[0]));
                if (k.Is("CAST")) { int asAt = Enumerable.Range(o.s, o.e - o.s).Last(x => t[x].Is("AS")); return TSql.IsCharType(t[asAt + 1].Text); }
                if (k.Is("ISNULL") || k.Is("COALESCE")) return args.Any(a => Stringy(a));
                return false;
            }
            if (k.Kind == K.LP) { for (int x = o.s + 1; x < o.e - 1; x++) if (concat.Contains(x)) return true; return o.e - o.s == 3 && Stringy((o.s + 1, o.e - 1)); }
            if (k.Kind == K.Id || k.Kind == K.QId) return isTextColumn(t[o.e - 1].Text);
            return false;
        }

        // CREATE TABLE: IDENTITY becomes INTEGER PRIMARY KEY AUTOINCREMENT, (max) and filegroups fall away, text columns compare case-insensitively as under SQL Server's usual collation.
        void CreateTable(StringBuilder sb)
        {
            int lp = t.FindIndex(x => x.Kind == K.LP); int rp = TSql.Match(t, lp);
            Emit(0, lp, sb); sb.Append(" (");
            var defs = TSql.Args(t, lp, rp); string identity = null; var parts = new List<string>();
            foreach (var d in defs)
                if (Enumerable.Range(d.s, d.e - d.s).Any(x => t[x].Is("IDENTITY"))) identity = t[d.s].Text;
            foreach (var d in defs)
            {
                var first = t[d.s];
                if (first.Is("CONSTRAINT") || first.Is("PRIMARY") || first.Is("UNIQUE") || first.Is("FOREIGN") || first.Is("CHECK"))
                {
                    int pk = Enumerable.Range(d.s, d.e - d.s).FirstOrDefault(x => t[x].Is("PRIMARY"));
                    if (pk > 0 || first.Is("PRIMARY"))
                    {
                        int plp = Enumerable.Range(d.s, d.e - d.s).First(x => t[x].Kind == K.LP);
                        var cols = TSql.Args(t, plp, TSql.Match(t, plp));
                        if (identity != null && cols.Count == 1 && string.Equals(t[cols[0].s].Text, identity, StringComparison.OrdinalIgnoreCase)) continue;
                    }
                    parts.Add(Piece(d.s, d.e)); continue;
                }
                parts.Add(Column(d.s, d.e));
            }
            sb.Append(string.Join(", ", parts)).Append(')');
        }

        // ALTER TABLE t ALTER COLUMN c type [NOT NULL]: SQLite can't change a column, so the column is made anew and its values copied over
        // (it moves to the end of the table; a NOT NULL column keeps a '' or 0 default, which SQLite needs to add it).
        void AlterColumn(StringBuilder sb, int at)
        {
            var tabela = new StringBuilder(); Emit(2, at, tabela);
            var coluna = t[at + 2]; string nome = TSql.QuoteId(coluna.Text), antes = TSql.QuoteId(coluna.Text + "__antes");
            string def = Column(at + 2, t.Count);
            bool notNull = Enumerable.Range(at + 2, t.Count - at - 3).Any(x => t[x].Is("NOT") && t[x + 1].Is("NULL"));
            if (notNull && !Enumerable.Range(at + 2, t.Count - at - 2).Any(x => t[x].Is("DEFAULT"))) def += TSql.IsCharType(t[at + 3].Text) ? " DEFAULT ''" : " DEFAULT 0";
            sb.Append($"ALTER TABLE {tabela} RENAME COLUMN {nome} TO {antes}; ALTER TABLE {tabela} ADD COLUMN {def}; ")
              .Append($"UPDATE {tabela} SET {nome} = {antes}; ALTER TABLE {tabela} DROP COLUMN {antes}");
        }

        string Piece(int s, int e)
        {
            var sb = new StringBuilder();
            for (int i = s; i < e; i++)
            {
                if (t[i].Is("WITH") && i + 1 < e && t[i + 1].Kind == K.LP) { i = TSql.Match(t, i + 1); continue; }
                if (t[i].Is("ON") && i + 1 < e && (t[i + 1].Is("PRIMARY") || t[i + 1].Kind == K.QId)) { i++; continue; }
                int j = i; while (j < e && !(t[j].Is("WITH") && j + 1 < e && t[j + 1].Kind == K.LP) && !(t[j].Is("ON") && j + 1 < e && (t[j + 1].Is("PRIMARY") || t[j + 1].Kind == K.QId))) { if (t[j].Kind == K.LP) j = TSql.Match(t, j); j++; }
                Emit(i, j, sb); i = j - 1;
            }
            return sb.ToString();
        }

        string Column(int s, int e)
        {
            string name = t[s].Kind == K.QId ? TSql.QuoteId(t[s].Text) : t[s].Text;
            int i = s + 1; string type = i < e ? t[i].Text : ""; i++;
            if (i < e && t[i].Kind == K.LP)
            {
                int rp = TSql.Match(t, i);
                if (!t[i + 1].Is("max")) type += TypeName((i, rp + 1));
                i = rp + 1;
            }
            var rest = new List<int>(); bool collate = false;
            bool identity = Enumerable.Range(i, Math.Max(0, e - i)).Any(x => t[x].Is("IDENTITY"));
            for (; i < e; i++)
            {
                if (t[i].Is("IDENTITY")) { if (i + 1 < e && t[i + 1].Kind == K.LP) i = TSql.Match(t, i + 1); continue; }
                if (identity && t[i].Is("PRIMARY")) { i++; continue; }
                if (t[i].Is("COLLATE")) collate = true;
                rest.Add(i);
            }
            var sb = new StringBuilder(name + " " + (identity ? "INTEGER PRIMARY KEY AUTOINCREMENT" : type));
            // SQLite's NOCASE folds only ASCII letters, so 'É' and 'é' differ here, while SQL
            // Server's case-insensitive collations treat them as equal.
            if (!identity && TSql.IsCharType(type) && !collate) sb.Append(" COLLATE NOCASE");
            if (rest.Count > 0)
            {
                // the remaining constraint tokens (NULL, NOT NULL, DEFAULT (...), REFERENCES ...) are contiguous apart from what fell away
                var tail = new StringBuilder(); int k0 = 0;
                while (k0 < rest.Count) { int a = rest[k0], b = a; while (k0 + 1 < rest.Count && rest[k0 + 1] == b + 1) { k0++; b++; } Emit(a, b + 1, tail); k0++; }
                sb.Append(' ').Append(tail);
            }
            return sb.ToString();
        }
    }
}
