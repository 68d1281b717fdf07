// Stand-in for SQL Server: turns the T-SQL the programs send into SQLite's dialect. Square brackets, Is Null,
// SUBSTRING and Japanese names pass as they are; [dbo]. / master.dbo. / ON [PRIMARY] / WITH (NOLOCK) / N'' go;
// TOP n becomes LIMIT n; ISNULL -> IFNULL; FORMAT -> the stand-in's; BEGIN ... END blocks lose their keywords;
// UPDATE T ... FROM T JOIN x ON c becomes UPDATE T ... FROM x WHERE c; an UPDATE through a CTE over one table updates the table; LEFT/RIGHT, CONVERT and CAST become the stand-in's functions;
// "+" between strings becomes "||"; OBJECT_ID looks in sqlite_master; TRUNCATE TABLE and DELETE T -> DELETE FROM; in table
// definitions (max), FILESTREAM and ROWGUIDCOL go, datetime columns take the date collation and NewID() defaults
// and uniqueidentifier columns compare without case; a name with kana that no table or column has finds the one
// that differs from it only in width (Japanese_CI_AS); an index takes its table's name before its own, and a batch of
// CREATE/DROP INDEX statements is split by ";"; INSERT ... SELECT with no column list takes the items' aliases as its columns;
// a bare ORDER BY name that one select item's q.name gives its name to becomes that q.name.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using Mono.Data.Sqlite;

namespace SqlServerStandIn
{
    public static class TSqlTranslator
    {
        enum K { Ws, Str, Id, Word, Num, Sym, Param }

        sealed class T
        {
            public K Kind; public string Text;
            public T(K k, string t) { Kind = k; Text = t; }
            public bool Is(string w) { return (Kind == K.Word || Kind == K.Sym) && string.Equals(Text, w, StringComparison.OrdinalIgnoreCase); }
            public string Name { get { return Kind == K.Id ? Text.Substring(1, Text.Length - 2) : Text; } }
            public override string ToString() { return Text; }
        }

        static List<T> Tokenize(string s)
        {
            var r = new List<T>();
            int i = 0;
            while (i < s.Length)
            {
                char c = s[i];
                int st = i;
                if (char.IsWhiteSpace(c)) { while (i < s.Length && char.IsWhiteSpace(s[i])) i++; r.Add(new T(K.Ws, s.Substring(st, i - st).Replace('\u3000', ' ').Replace('\u00A0', ' '))); } // SQL Server takes the ideographic and the no-break space as a space; SQLite does not
                else if (c == '-' && i + 1 < s.Length && s[i + 1] == '-') { while (i < s.Length && s[i] != '\n') i++; r.Add(new T(K.Ws, " ")); }
                else if (c == '/' && i + 1 < s.Length && s[i + 1] == '*') { int e = s.IndexOf("*/", i + 2, StringComparison.Ordinal); i = e < 0 ? s.Length : e + 2; r.Add(new T(K.Ws, " ")); }
                else if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < s.Length && s[i + 1] == '\'' && (i == 0 || !IsWordChar(s[i - 1]))))
                {
                    if (c != '\'') { i++; st = i; }
                    i++;
                    while (i < s.Length) { if (s[i] == '\'') { if (i + 1 < s.Length && s[i + 1] == '\'') i += 2; else { i++; break; } } else i++; }
                    r.Add(new T(K.Str, s.Substring(st, i - st)));
                }
                else if (c == '[') { int e = s.IndexOf(']', i); i = e < 0 ? s.Length : e + 1; r.Add(new T(K.Id, s.Substring(st, i - st))); }
                else if (c == '"') { int e = s.IndexOf('"', i + 1); i = e < 0 ? s.Length : e + 1; r.Add(new T(K.Id, "[" + s.Substring(st + 1, i - st - 2) + "]")); }
                else if (c == '@') { i++; while (i < s.Length && (IsWordChar(s[i]) || s[i] == '@')) i++; r.Add(new T(K.Param, s.Substring(st, i - st))); }
                else if (char.IsDigit(c)) { while (i < s.Length && (char.IsDigit(s[i]) || s[i] == '.')) i++; r.Add(new T(K.Num, s.Substring(st, i - st))); }
                else if (IsWordChar(c)) { while (i < s.Length && IsWordChar(s[i])) i++; r.Add(new T(K.Word, s.Substring(st, i - st))); }
                else
                {
                    string two = i + 1 < s.Length ? s.Substring(i, 2) : "";
                    if (two == "<=" || two == ">=" || two == "<>" || two == "!=" || two == "||") { r.Add(new T(K.Sym, two)); i += 2; }
                    else { r.Add(new T(K.Sym, c.ToString())); i++; }
                }
            }
            return r;
        }

        static bool IsWordChar(char c) { return char.IsLetterOrDigit(c) || c == '_' || c == '#' || c == '$'; }

        static int Next(List<T> t, int i) { i++; while (i < t.Count && t[i].Kind == K.Ws) i++; return i; }
        static int Prev(List<T> t, int i) { i--; while (i >= 0 && t[i].Kind == K.Ws) i--; return i; }
        static bool At(List<T> t, int i, string w) { return i >= 0 && i < t.Count && t[i].Is(w); }

        /// <summary>Index of the ")" that closes the "(" at open.</summary>
        static int Close(List<T> t, int open)
        {
            int d = 0;
            for (int i = open; i < t.Count; i++)
            {
                if (t[i].Is("(")) d++;
                else if (t[i].Is(")")) { d--; if (d == 0) return i; }
            }
            return t.Count - 1;
        }

        static int OpenOf(List<T> t, int close)
        {
            int d = 0;
            for (int i = close; i >= 0; i--)
            {
                if (t[i].Is(")")) d++;
                else if (t[i].Is("(")) { d--; if (d == 0) return i; }
            }
            return 0;
        }

        static void Blank(List<T> t, int from, int to) { for (int i = from; i <= to && i < t.Count; i++) { t[i].Kind = K.Ws; t[i].Text = i == from ? " " : ""; } }

        public static string Translate(string sql, SqliteConnection conn)
        {
            // GO on a line of its own ends a batch.
            sql = System.Text.RegularExpressions.Regex.Replace(sql, @"(?im)^\s*GO\s*$", ";");
            sql = UpdateThroughCte(sql);
            var t = Tokenize(sql);
            bool ddl = t.Any(x => x.Is("TABLE") || x.Is("INDEX")) && t.Any(x => x.Is("CREATE") || x.Is("ALTER"));

            for (int i = 0; i < t.Count; i++)
            {
                var x = t[i];
                int n = Next(t, i);
                // [dbo]. / dbo. / master.dbo.
                if ((x.Kind == K.Id || x.Kind == K.Word) && (x.Name.Equals("dbo", StringComparison.OrdinalIgnoreCase) || x.Name.Equals("master", StringComparison.OrdinalIgnoreCase)) && At(t, n, "."))
                {
                    Blank(t, i, n); t[i].Text = ""; continue;
                }
                if (x.Is("ON") && n < t.Count && (t[n].Name.Equals("PRIMARY", StringComparison.OrdinalIgnoreCase)) && (ddl || Prev(t, i) >= 0 && t[Prev(t, i)].Is(")")))
                { Blank(t, i, n); continue; }
                if ((x.Is("TEXTIMAGE_ON") || x.Is("FILESTREAM_ON")) && n < t.Count) { Blank(t, i, n); continue; }
                if (x.Is("WITH") && At(t, n, "(") && At(t, Next(t, n), "NOLOCK")) { Blank(t, i, Close(t, n)); continue; }
                if (x.Is("(") && At(t, n, "NOLOCK")) { Blank(t, i, Close(t, i)); continue; }
                if (x.Is("ISNULL") && At(t, n, "(")) { x.Text = "IFNULL"; continue; }
                if (x.Is("FORMAT") && At(t, n, "(")) { x.Text = "tsql_format"; continue; }
                if ((x.Is("LEFT") || x.Is("RIGHT")) && At(t, n, "(")) { x.Text = "tsql_" + x.Text.ToLowerInvariant(); continue; }
                // SUBSTRING(...) = 15: SQL Server takes the text as a number there; SQLite holds no text equal to a number.
                if (x.Is("SUBSTRING") && At(t, n, "(")) { int e = Next(t, Close(t, n)), v = Next(t, e); if (At(t, e, "=") && v < t.Count && t[v].Kind == K.Num) { t[v].Kind = K.Str; t[v].Text = "'" + t[v].Text + "'"; } continue; }
                if (x.Is("TRUNCATE") && At(t, n, "TABLE")) { x.Text = "DELETE"; t[n].Text = "FROM"; continue; }
                // DELETE [T] WHERE ...: T-SQL's FROM is optional, SQLite's is not.
                if (!ddl && x.Is("DELETE") && n < t.Count && (t[n].Kind == K.Id || t[n].Kind == K.Word) && !t[n].Is("FROM")) { x.Text = "DELETE FROM"; continue; }
                if ((x.Is("DATEDIFF") || x.Is("DATEADD")) && At(t, n, "("))
                {
                    int p = Next(t, n);
                    if (p < t.Count && t[p].Kind == K.Word) { t[p].Kind = K.Str; t[p].Text = "'" + t[p].Text + "'"; }
                    continue;
                }
                if (x.Is("OBJECT_ID") && At(t, n, "("))
                {
                    int c = Close(t, n);
                    int a = Next(t, n);
                    string name = a < c && t[a].Kind == K.Str ? t[a].Text.Substring(1, t[a].Text.Length - 2).Replace("''", "'") : "";
                    name = name.Replace("[dbo].", "").Replace("dbo.", "").Trim('[', ']');
                    Blank(t, i, c);
                    t[i].Text = "(SELECT name FROM sqlite_master WHERE name = '" + name.Replace("'", "''") + "')";
                    continue;
                }
                if (x.Is("CONVERT") && At(t, n, "("))
                {
                    // CONVERT(type[(n)], value[, style]) -> tsql_convert('type(n)', value[, style])
                    int c = Close(t, n);
                    int a = Next(t, n), e = a;
                    var type = new StringBuilder();
                    while (e < c && !t[e].Is(",")) { if (t[e].Kind != K.Ws) type.Append(t[e].Name); e++; }
                    x.Text = "tsql_convert";
                    Blank(t, a, e - 1);
                    t[a].Kind = K.Str; t[a].Text = "'" + type.ToString().ToLowerInvariant() + "'";
                    continue;
                }
                if (x.Is("CAST") && At(t, n, "("))
                {
                    // CAST(value AS type) -> tsql_convert('type', value)
                    int c = Close(t, n);
                    int d = 0, asAt = -1;
                    for (int k = n + 1; k < c; k++)
                    {
                        if (t[k].Is("(")) d++; else if (t[k].Is(")")) d--;
                        else if (d == 0 && t[k].Is("AS")) asAt = k;
                    }
                    if (asAt < 0) continue;
                    var type = new StringBuilder();
                    for (int k = asAt + 1; k < c; k++) if (t[k].Kind != K.Ws) type.Append(t[k].Name);
                    Blank(t, asAt, c - 1);
                    t[asAt].Text = "";
                    x.Text = "tsql_convert";
                    t[n].Text = "('" + type.ToString().ToLowerInvariant() + "', ";
                    continue;
                }
                if (ddl)
                {
                    if (x.Is("(") && At(t, n, "max") && At(t, Next(t, n), ")")) { Blank(t, i, Next(t, n)); continue; }
                    if (x.Is("FILESTREAM") || x.Is("ROWGUIDCOL") || x.Is("CLUSTERED") || x.Is("NONCLUSTERED")) { Blank(t, i, i); continue; }
                    if ((x.Kind == K.Id || x.Kind == K.Word) && x.Name.Equals("datetime", StringComparison.OrdinalIgnoreCase) && IsTypePosition(t, i))
                    { x.Kind = K.Word; x.Text = "datetime COLLATE SQLDATE"; continue; }
                    if ((x.Kind == K.Id || x.Kind == K.Word) && x.Name.Equals("uniqueidentifier", StringComparison.OrdinalIgnoreCase) && IsTypePosition(t, i))
                    { x.Kind = K.Word; x.Text = "uniqueidentifier COLLATE NOCASE"; continue; }
                    if (x.Is("DEFAULT") && At(t, n, "(") && At(t, Next(t, n), "NEWID"))
                    {
                        // DEFAULT(NewID()) -> DEFAULT (newid())
                        int c = Close(t, n);
                        Blank(t, n, c); t[n].Text = " (newid())";
                        continue;
                    }
                }
            }

            IndexStatements(t);
            InsertSelectAliases(t);
            BeginEndBlocks(t);
            UpdateFromJoin(t);
            TopToLimit(t);
            PlusToConcat(t, conn);
            if (!ddl) WidthInsensitiveNames(t, conn);
            OrderByOutputNames(t);
            return string.Concat(t.Select(x => x.Text));
        }

        static readonly System.Runtime.CompilerServices.ConditionalWeakTable<SqliteConnection, Tuple<long, HashSet<string>, Dictionary<string, string>>> names =
            new System.Runtime.CompilerServices.ConditionalWeakTable<SqliteConnection, Tuple<long, HashSet<string>, Dictionary<string, string>>>();

        static string Fold(string name) { return name.Normalize(NormalizationForm.FormKC).ToLowerInvariant(); }

        /// <summary>
        /// SQL Server resolves names by the database's collation, Japanese_CI_AS, which ignores width: a [名称_フリガナ]
        /// finds the column [名称_ﾌﾘｶﾞﾅ]. A bracketed name with kana that no table or column has exactly becomes the
        /// one that matches it but for width.
        /// </summary>
        static void WidthInsensitiveNames(List<T> t, SqliteConnection conn)
        {
            if (conn == null || !t.Any(x => x.Kind == K.Id && x.Name.Any(c => (c >= '\u30A0' && c <= '\u30FF') || (c >= '\uFF61' && c <= '\uFF9F')))) return;
            long version;
            using (var cmd = conn.CreateCommand()) { cmd.CommandText = "PRAGMA schema_version"; version = Convert.ToInt64(cmd.ExecuteScalar()); }
            Tuple<long, HashSet<string>, Dictionary<string, string>> known;
            if (!names.TryGetValue(conn, out known) || known.Item1 != version)
            {
                var exact = new HashSet<string>();
                var all = new Dictionary<string, string>();
                using (var cmd = conn.CreateCommand())
                {
                    cmd.CommandText = "SELECT m.name, p.name FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table'";
                    using (var rd = cmd.ExecuteReader())
                        while (rd.Read())
                            foreach (var n in new[] { Convert.ToString(rd.GetValue(0)), Convert.ToString(rd.GetValue(1)) })
                            {
                                exact.Add(n.ToLowerInvariant());
                                if (!all.ContainsKey(Fold(n))) all[Fold(n)] = n;
                            }
                }
                known = Tuple.Create(version, exact, all);
                names.Remove(conn);
                names.Add(conn, known);
            }
            string actual;
            foreach (var x in t)
                if (x.Kind == K.Id && !known.Item2.Contains(x.Name.ToLowerInvariant()) && known.Item3.TryGetValue(Fold(x.Name), out actual))
                    x.Text = "[" + actual + "]";
        }

        /// <summary>
        /// ORDER BY name, unqualified, that one item q.name of its select's list names (no alias names it) -> ORDER BY q.name:
        /// SQL Server takes a bare ORDER BY name as the select list's output column, SQLite only an alias, else the FROM's
        /// column (ambiguous when two joined tables hold it). Window ORDER BYs and those of a UNION stay as they are.
        /// </summary>
        static void OrderByOutputNames(List<T> t)
        {
            for (int o = 0; o < t.Count; o++)
            {
                if (!t[o].Is("ORDER") || !At(t, Next(t, o), "BY")) continue;
                int sel = -1, d = 0;
                for (int i = Prev(t, o); i >= 0; i = Prev(t, i))
                {
                    if (t[i].Is(")")) d++;
                    else if (t[i].Is("(")) { if (d == 0) break; d--; }
                    else if (d == 0 && t[i].Is(";")) break;
                    else if (d == 0 && (t[i].Is("UNION") || t[i].Is("EXCEPT") || t[i].Is("INTERSECT"))) { sel = -1; break; }
                    else if (d == 0 && sel < 0 && t[i].Is("SELECT")) sel = i;
                }
                if (sel < 0) continue;
                // the select list's items, each as its tokens but spaces
                var items = new List<List<int>> { new List<int>() };
                d = 0;
                int k = Next(t, sel);
                if (At(t, k, "DISTINCT") || At(t, k, "ALL")) k = Next(t, k);
                for (; k < o && !(d == 0 && t[k].Is("FROM")); k = Next(t, k))
                {
                    if (t[k].Is("(")) d++; else if (t[k].Is(")")) d--;
                    if (d == 0 && t[k].Is(",")) items.Add(new List<int>()); else items[items.Count - 1].Add(k);
                }
                d = 0;
                for (int s = Next(t, Next(t, o)), e = s; e < t.Count; e = Next(t, e))
                {
                    if (t[e].Is("(")) d++;
                    else if (t[e].Is(")")) { if (d == 0) break; d--; }
                    else if (d == 0 && t[e].Is(";")) break;
                    else if (d == 0 && t[e].Is(",")) { s = Next(t, e); continue; }
                    if (e != s || !(t[e].Kind == K.Id || t[e].Kind == K.Word) || At(t, Next(t, e), ".") || At(t, Next(t, e), "(")) continue;
                    string column = null; int named = 0;
                    foreach (var it in items)
                    {
                        int n = it.Count;
                        bool plain = n % 2 == 1 && it.Select((x, j) => j % 2 == 0 ? t[x].Kind == K.Id || t[x].Kind == K.Word : t[x].Is(".")).All(b => b);
                        bool alias = !plain && n >= 2 && (t[it[n - 1]].Kind == K.Id || t[it[n - 1]].Kind == K.Word) && !t[it[n - 1]].Is("END")
                            && (t[it[n - 2]].Kind != K.Sym || t[it[n - 2]].Is(")"));
                        string name = plain || alias ? t[it[n - 1]].Name : n >= 2 && t[it[1]].Is("=") ? t[it[0]].Name : null;
                        if (!string.Equals(name, t[e].Name, StringComparison.OrdinalIgnoreCase)) continue;
                        named++;
                        if (plain) column = string.Concat(it.Select(x => t[x].Text));
                    }
                    if (named == 1 && column != null) t[e].Text = column;
                }
            }
        }

        /// <summary>
        /// CREATE INDEX i ON t, DROP INDEX t.i and DROP INDEX i ON t name the index [t.i] (SQL Server's index names are
        /// per table, SQLite's per database); IF EXISTS(...) DROP INDEX -> DROP INDEX IF EXISTS; each statement of a
        /// batch of them ends with ";".
        /// </summary>
        static void IndexStatements(List<T> t)
        {
            for (int i = 0; i < t.Count; i++)
            {
                if (!t[i].Is("INDEX")) continue;
                int k = Prev(t, i);
                while (At(t, k, "UNIQUE")) k = Prev(t, k);
                int a = Next(t, i), n = Next(t, a);
                if (At(t, k, "CREATE") && At(t, n, "ON"))
                    t[a].Text = "[" + t[Next(t, n)].Name + "." + t[a].Name + "]";
                else if (At(t, k, "DROP") && At(t, n, "."))
                { t[a].Text = "[" + t[a].Name + "." + t[Next(t, n)].Name + "]"; Blank(t, n, Next(t, n)); }
                else if (At(t, k, "DROP") && At(t, n, "ON"))
                { t[a].Text = "[" + t[Next(t, n)].Name + "." + t[a].Name + "]"; Blank(t, n, Next(t, n)); }
                else continue;
                int p = Prev(t, k);
                if (At(t, p, ")") && At(t, Prev(t, OpenOf(t, p)), "EXISTS") && At(t, Prev(t, Prev(t, OpenOf(t, p))), "IF"))
                { int f = Prev(t, Prev(t, OpenOf(t, p))); Blank(t, f, p); t[i].Text += " IF EXISTS"; p = Prev(t, f); }
                if (p >= 0 && !t[p].Is(";")) t[k].Text = ";" + t[k].Text;
            }
        }

        /// <summary>
        /// INSERT INTO T SELECT e1 a1, ..., en an FROM ... with no column list and every item named -> INSERT INTO T ([a1], ...,
        /// [an]) SELECT ...: the aliases name the server's columns, whose order the stand-in's tables need not have.
        /// </summary>
        static void InsertSelectAliases(List<T> t)
        {
            int ins = Next(t, -1), table = Next(t, ins);
            if (!At(t, ins, "INSERT")) return;
            if (At(t, table, "INTO")) table = Next(t, table);
            int sel = Next(t, table);
            if (!At(t, sel, "SELECT")) return;
            var names = new List<string>();
            for (int i = Next(t, sel), depth = 0, last = sel; i < t.Count; last = t[i].Kind == K.Ws ? last : i, i++)
            {
                if (t[i].Is("(")) depth++; else if (t[i].Is(")")) depth--;
                if (depth != 0 || !(t[i].Is(",") || t[i].Is("FROM"))) continue;
                int p = Prev(t, last);
                if (!(t[last].Kind == K.Word || t[last].Kind == K.Id) || p <= sel || t[p].Is(",") || t[p].Kind == K.Sym && !t[p].Is(")")) return;
                names.Add("[" + t[last].Name + "]");
                if (t[i].Is("FROM")) break;
            }
            if (names.Count > 0) t[table].Text += " (" + string.Join(", ", names) + ")";
        }

        /// <summary>
        /// T-SQL's BEGIN ... END statement blocks lose their keywords (SQLite would read BEGIN as a transaction and
        /// runs the statements one after the other anyway); BEGIN TRAN/TRANSACTION, CASE ... END and trigger bodies stay.
        /// </summary>
        static void BeginEndBlocks(List<T> t)
        {
            if (t.Any(x => x.Is("TRIGGER"))) return;
            var blocks = new Stack<bool>();
            for (int i = 0; i < t.Count; i++)
            {
                if (t[i].Is("CASE")) blocks.Push(false);
                else if (t[i].Is("BEGIN"))
                {
                    int n = Next(t, i);
                    if (At(t, n, "TRAN") || At(t, n, "TRANSACTION")) continue;
                    blocks.Push(true);
                    Blank(t, i, i);
                }
                else if (t[i].Is("END") && blocks.Count > 0 && blocks.Pop()) Blank(t, i, i);
            }
        }

        /// <summary>
        /// UPDATE T SET ... FROM T [INNER] JOIN source ON cond [WHERE rest] -> UPDATE T SET ... FROM source WHERE (cond)
        /// [AND (rest)]: SQLite's UPDATE ... FROM must not name the target again.
        /// </summary>
        static void UpdateFromJoin(List<T> t)
        {
            int u = Next(t, -1);
            if (!At(t, u, "UPDATE")) return;
            int target = Next(t, u);
            if (target >= t.Count) return;
            int from = -1, depth = 0;
            for (int i = target + 1; i < t.Count; i++)
            {
                if (t[i].Is("(")) depth++; else if (t[i].Is(")")) depth--;
                else if (depth == 0 && t[i].Is("FROM")) { from = i; break; }
            }
            if (from < 0) return;
            int again = Next(t, from);
            if (again >= t.Count || !t[again].Name.Equals(t[target].Name, StringComparison.OrdinalIgnoreCase)) return;
            int join = Next(t, again);
            int joinEnd = join;
            if (At(t, join, "INNER")) joinEnd = Next(t, join);
            if (!At(t, joinEnd, "JOIN")) return;
            int on = -1, where = -1;
            depth = 0;
            for (int i = joinEnd + 1; i < t.Count; i++)
            {
                if (t[i].Is("(")) depth++; else if (t[i].Is(")")) depth--;
                else if (depth == 0 && t[i].Is("JOIN")) return;
                else if (depth == 0 && on < 0 && t[i].Is("ON")) on = i;
                else if (depth == 0 && on >= 0 && t[i].Is("WHERE")) { where = i; break; }
            }
            if (on < 0) return;
            Blank(t, again, joinEnd);
            t[on].Text = "WHERE (";
            if (where >= 0) t[where].Text = ") AND (";
            int last = t.Count - 1;
            while (last > on && (t[last].Kind == K.Ws || t[last].Is(";"))) last--;
            t[last].Text += ")";
        }

        /// <summary>
        /// ;WITH c AS (SELECT cols, [alias] = expr, ... FROM T [WHERE w]) UPDATE c SET ... -> UPDATE T SET ... WHERE w, the
        /// aliases in the SET replaced by their expressions (SQLite can't update through a common table expression).
        /// Anything of another shape is left as it is.
        /// </summary>
        static string UpdateThroughCte(string sql)
        {
            var t = Tokenize(sql);
            int w = Next(t, -1);
            if (At(t, w, ";")) w = Next(t, w);
            if (!At(t, w, "WITH")) return sql;
            int name = Next(t, w);
            int asAt = Next(t, name);
            int open = Next(t, asAt);
            if (name >= t.Count || !At(t, asAt, "AS") || !At(t, open, "(")) return sql;
            int close = Close(t, open);
            int sel = Next(t, open);
            if (!At(t, sel, "SELECT")) return sql;
            int from = -1, where = -1, depth = 0;
            for (int i = sel + 1; i < close; i++)
            {
                if (t[i].Is("(")) depth++; else if (t[i].Is(")")) depth--;
                else if (depth == 0 && from < 0 && t[i].Is("FROM")) from = i;
                else if (depth == 0 && from >= 0 && t[i].Is("WHERE")) { where = i; break; }
            }
            if (from < 0) return sql;
            int table = Next(t, from);
            int afterTable = Next(t, table);
            if (afterTable != (where >= 0 ? where : close)) return sql;
            var aliases = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
            int itemStart = sel + 1;
            depth = 0;
            for (int i = sel + 1; i <= from; i++)
            {
                if (i < from && t[i].Is("(")) { depth++; continue; }
                if (i < from && t[i].Is(")")) { depth--; continue; }
                if (i == from || (depth == 0 && t[i].Is(",")))
                {
                    int a = Next(t, itemStart - 1);
                    int eq = Next(t, a);
                    if (a < i && At(t, eq, "=") && (t[a].Kind == K.Id || t[a].Kind == K.Word))
                        aliases[t[a].Name] = string.Concat(t.Skip(eq + 1).Take(i - eq - 1).Select(x => x.Text)).Trim();
                    itemStart = i + 1;
                }
            }
            int upd = Next(t, close);
            int target = Next(t, upd);
            int set = Next(t, target);
            if (!At(t, upd, "UPDATE") || target >= t.Count || !t[target].Name.Equals(t[name].Name, StringComparison.OrdinalIgnoreCase) || !At(t, set, "SET")) return sql;
            var sb = new StringBuilder("UPDATE ").Append(t[table].Text).Append(' ');
            int last = t.Count - 1;
            while (last > set && (t[last].Kind == K.Ws || t[last].Is(";"))) last--;
            for (int i = set; i <= last; i++)
            {
                string v;
                if ((t[i].Kind == K.Id || t[i].Kind == K.Word) && aliases.TryGetValue(t[i].Name, out v)) sb.Append('(').Append(v).Append(')');
                else sb.Append(t[i].Text);
            }
            if (where >= 0) sb.Append(" WHERE ").Append(string.Concat(t.Skip(where + 1).Take(close - where - 1).Select(x => x.Text)).Trim());
            return sb.Append(';').ToString();
        }

        static bool IsTypePosition(List<T> t, int i)
        {
            int p = Prev(t, i);
            return p >= 0 && (t[p].Kind == K.Id || t[p].Kind == K.Word) && !t[p].Is("AS");
        }

        /// <summary>SELECT [DISTINCT] TOP n / TOP (n) -> ... LIMIT n at the end of that select.</summary>
        static void TopToLimit(List<T> t)
        {
            for (int i = 0; i < t.Count; i++)
            {
                if (!t[i].Is("TOP")) continue;
                int p = Prev(t, i);
                if (!(At(t, p, "SELECT") || At(t, p, "DISTINCT"))) continue;
                int a = Next(t, i);
                string count; int end;
                if (At(t, a, "(")) { int c = Close(t, a); count = string.Concat(t.Skip(a + 1).Take(c - a - 1).Select(x => x.Text)).Trim(); end = c; }
                else { count = t[a].Text; end = a; }
                int pc = Next(t, end);
                if (At(t, pc, "PERCENT")) { count = "-1"; end = pc; }
                Blank(t, i, end);
                // the end of this select: the ")" closing its level, a ";" or the end of the text
                int d = 0, k = end + 1;
                for (; k < t.Count; k++)
                {
                    if (t[k].Is("(")) d++;
                    else if (t[k].Is(")")) { if (d == 0) break; d--; }
                    else if (d == 0 && (t[k].Is(";") || t[k].Is("UNION"))) break;
                }
                t.Insert(k, new T(K.Word, " LIMIT " + count + " "));
            }
        }

        /// <summary>"+" between strings -> "||": a chain of "+" whose operands hold a string literal, a text
        /// function or a column that the database declares as text.</summary>
        static void PlusToConcat(List<T> t, SqliteConnection conn)
        {
            if (!t.Any(x => x.Is("+"))) return;
            HashSet<string> text = null;
            for (int i = 0; i < t.Count; i++)
            {
                if (!t[i].Is("+") || t[i].Text == "||") continue;
                // gather the chain
                var pluses = new List<int>();
                var operands = new List<Tuple<int, int>>();
                int j = i;
                int ls = OperandStart(t, Prev(t, j));
                operands.Add(Tuple.Create(ls, Prev(t, j)));
                while (true)
                {
                    pluses.Add(j);
                    int rs = Next(t, j);
                    int re = OperandEnd(t, rs);
                    operands.Add(Tuple.Create(rs, re));
                    int nx = Next(t, re);
                    if (At(t, nx, "+")) j = nx; else break;
                }
                bool str = false;
                foreach (var o in operands)
                {
                    if (o.Item1 < 0 || o.Item1 >= t.Count) continue;
                    var f = t[o.Item1];
                    if (f.Kind == K.Str) { str = true; break; }
                    if (f.Kind == K.Word && (f.Is("tsql_convert") || f.Is("substring") || f.Is("tsql_left") || f.Is("tsql_right") || f.Is("ltrim") || f.Is("rtrim") || f.Is("upper") || f.Is("lower") || f.Is("replace") || f.Is("char")))
                    {
                        if (!f.Is("tsql_convert") || (o.Item1 + 2 < t.Count && t[Next(t, Next(t, o.Item1))].Text.Contains("char"))) { str = true; break; }
                    }
                    if (f.Kind == K.Word && (f.Is("IFNULL") || f.Is("COALESCE")))
                    {
                        for (int k = o.Item1; k <= o.Item2; k++) if (t[k].Kind == K.Str) { str = true; break; }
                        if (str) break;
                    }
                    // a column: its last name part
                    var last = t[o.Item2];
                    if (o.Item2 >= 0 && (last.Kind == K.Id || last.Kind == K.Word) && o.Item1 <= o.Item2 && !t.Skip(o.Item1).Take(o.Item2 - o.Item1 + 1).Any(x => x.Is("(")))
                    {
                        if (text == null) text = TextColumns(conn);
                        if (text.Contains(last.Name.ToLowerInvariant())) { str = true; break; }
                    }
                }
                foreach (int p in pluses) if (str) t[p].Text = "||"; else t[p].Text = "+ ";
                i = pluses[pluses.Count - 1];
            }
        }

        static int OperandStart(List<T> t, int e)
        {
            if (e < 0) return e;
            int s = e;
            if (t[e].Is(")")) { s = OpenOf(t, e); int p = Prev(t, s); if (p >= 0 && t[p].Kind == K.Word && !IsKeyword(t[p])) s = p; }
            // qualified names a.[b]
            while (true)
            {
                int p = Prev(t, s);
                if (At(t, p, ".")) { int q = Prev(t, p); if (q >= 0) { s = q; continue; } }
                break;
            }
            return s;
        }

        static int OperandEnd(List<T> t, int s)
        {
            if (s >= t.Count) return t.Count - 1;
            int e = s;
            if (t[s].Is("(")) e = Close(t, s);
            else if (t[s].Kind == K.Word && At(t, Next(t, s), "(")) e = Close(t, Next(t, s));
            while (true)
            {
                int n = Next(t, e);
                if (At(t, n, ".") && Next(t, n) < t.Count) { e = Next(t, n); continue; }
                break;
            }
            return e;
        }

        static bool IsKeyword(T x)
        {
            return x.Is("SELECT") || x.Is("WHERE") || x.Is("AND") || x.Is("OR") || x.Is("ON") || x.Is("IN") || x.Is("AS") || x.Is("THEN") || x.Is("ELSE") || x.Is("WHEN") || x.Is("SET") || x.Is("VALUES") || x.Is("NOT") || x.Is("FROM");
        }

        static HashSet<string> TextColumns(SqliteConnection conn)
        {
            var r = new HashSet<string>();
            if (conn == null) return r;
            using (var cmd = conn.CreateCommand())
            {
                cmd.CommandText = "SELECT p.name, p.type FROM sqlite_master m, pragma_table_info(m.name) p WHERE m.type = 'table'";
                using (var rd = cmd.ExecuteReader())
                    while (rd.Read())
                    {
                        string type = Convert.ToString(rd.GetValue(1)).ToLowerInvariant();
                        if (type.Contains("char") || type.Contains("text")) r.Add(Convert.ToString(rd.GetValue(0)).ToLowerInvariant());
                    }
            }
            return r;
        }
    }
}
