/*
 * Rewrites T-SQL into SQLite SQL token by token. Tokenize turns text into tokens, and Split uses
 * it to cut a batch into statements. Rewrite, CreateTable and ColumnDef turn a statement's tokens
 * back into text, mapping function names, CAST and CONVERT, catalog names and date literals along
 * the way. Tables and SelectItems read table names and select-list ranges out of the same tokens.
 */
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServerStandIn
{
    internal enum TokenKind { Ws, Word, Str, Num, Ident, Op }

    internal readonly record struct Tok(TokenKind Kind, string Text)
    {
        public bool Is(string word) => (Kind == TokenKind.Word || Kind == TokenKind.Op) && Text.Equals(word, StringComparison.OrdinalIgnoreCase);
        public string Name => Kind == TokenKind.Ident ? Text.Substring(1, Text.Length - 2) : Text;
    }

    /// <summary>Tokenizes T-SQL, splits batches into statements and rewrites them for SQLite.</summary>
    internal static class Translator
    {
        static readonly Regex DateLiteral = new Regex(@"^\s*(\d{4})[-/](\d{1,2})[-/](\d{1,2})(?:[ T](\d{1,2}):(\d{2})(?::(\d{2})(?:\.\d+)?)?)?\s*$");
        static readonly HashSet<string> StatementStarts = new(StringComparer.OrdinalIgnoreCase) { "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "TRUNCATE", "DROP" };
        static readonly Dictionary<string, string> Functions = new(StringComparer.OrdinalIgnoreCase)
        {
            ["ISNULL"] = "ifnull", ["GETDATE"] = "getdate", ["SUBSTRING"] = "substr", ["LEN"] = "tlen",
            ["CONCAT"] = "tconcat", ["TRANSLATE"] = "ttranslate", ["REPLICATE"] = "treplicate",
            ["REPLACE"] = "treplace", ["SCOPE_IDENTITY"] = "scope_identity",
        };

        public static List<Tok> Tokenize(string s)
        {
            var list = new List<Tok>();
            int i = 0;
            while (i < s.Length)
            {
                char c = s[i];
                int start = i;
                if (char.IsWhiteSpace(c)) { while (i < s.Length && char.IsWhiteSpace(s[i])) i++; list.Add(new Tok(TokenKind.Ws, s[start..i])); }
                else if (c == '-' && i + 1 < s.Length && s[i + 1] == '-') { while (i < s.Length && s[i] != '\n') i++; list.Add(new Tok(TokenKind.Ws, " ")); }
                else if (c == '/' && i + 1 < s.Length && s[i + 1] == '*') { int e = s.IndexOf("*/", i + 2); i = e < 0 ? s.Length : e + 2; list.Add(new Tok(TokenKind.Ws, " ")); }
                else if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < s.Length && s[i + 1] == '\''))
                {
                    if (c != '\'') i++;
                    int b = ++i;
                    while (i < s.Length && !(s[i] == '\'' && (i + 1 >= s.Length || s[i + 1] != '\''))) i += s[i] == '\'' ? 2 : 1;
                    list.Add(new Tok(TokenKind.Str, s[b..Math.Min(i, s.Length)].Replace("''", "'")));
                    i++;
                }
                else if (c == '[' || c == '"')
                {
                    int e = s.IndexOf(c == '[' ? ']' : '"', i + 1);
                    i = e < 0 ? s.Length : e + 1;
                    list.Add(new Tok(TokenKind.Ident, s[start..i]));
                }
                else if (char.IsDigit(c) || (c == '.' && i + 1 < s.Length && char.IsDigit(s[i + 1])))
                {
                    while (i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '.')) i++;
                    list.Add(new Tok(TokenKind.Num, s[start..i]));
                }
                else if (char.IsLetter(c) || c == '_' || c == '@' || c == '#')
                {
                    while (i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '@' || s[i] == '#' || s[i] == '$')) i++;
                    list.Add(new Tok(TokenKind.Word, s[start..i]));
                }
                else
                {
                    i++;
                    if (i < s.Length && (s[start..(i + 1)] is "<>" or "<=" or ">=" or "!=" or "||")) i++;
                    list.Add(new Tok(TokenKind.Op, s[start..i]));
                }
            }
            return list;
        }

        /// <summary>Splits at top-level ';' and where a new statement keyword starts one.</summary>
        public static List<List<Tok>> Split(string sql)
        {
            var result = new List<List<Tok>>();
            var cur = new List<Tok>();
            int depth = 0;
            foreach (var t in Tokenize(sql))
            {
                if (t.Text == "(") depth++;
                else if (t.Text == ")") depth--;
                bool boundary = depth == 0 && (t.Text == ";" || (t.Kind == TokenKind.Word && StatementStarts.Contains(t.Text)
                    && cur.Any(x => x.Kind != TokenKind.Ws) && !cur.First(x => x.Kind != TokenKind.Ws).Is("ALTER")));
                if (boundary)
                {
                    if (cur.Any(x => x.Kind != TokenKind.Ws)) result.Add(cur);
                    cur = new List<Tok>();
                    if (t.Text == ";") continue;
                }
                cur.Add(t);
            }
            if (cur.Any(x => x.Kind != TokenKind.Ws)) result.Add(cur);
            return result;
        }

        public static int NextSig(List<Tok> t, int i, int end)
        {
            while (i < end && t[i].Kind == TokenKind.Ws) i++;
            return i;
        }

        public static int Match(List<Tok> t, int open, int end)
        {
            int depth = 0;
            for (int i = open; i < end; i++)
            {
                if (t[i].Text == "(") depth++;
                else if (t[i].Text == ")" && --depth == 0) return i;
            }
            return end;
        }

        /// <summary>Indexes of top-level tokens equal to text (depth relative to a).</summary>
        public static List<int> TopLevel(List<Tok> t, int a, int b, string text)
        {
            var r = new List<int>();
            int depth = 0;
            for (int i = a; i < b; i++)
            {
                if (t[i].Text == "(") depth++;
                else if (t[i].Text == ")") depth--;
                else if (depth == 0 && t[i].Is(text)) r.Add(i);
            }
            return r;
        }

        public static string Join(List<Tok> t, int a, int b)
        {
            var sb = new StringBuilder();
            for (int i = a; i < b; i++) sb.Append(t[i].Kind == TokenKind.Str ? Quote(t[i].Text) : t[i].Text);
            return sb.ToString().Trim();
        }

        public static string Quote(string s) => "'" + s.Replace("'", "''") + "'";

        /// <summary>Date literals ('yyyy/MM/dd', 'yyyy-MM-dd', with or without time) in stored form.</summary>
        public static string NormalizeDateLiteral(string s)
        {
            var m = DateLiteral.Match(s);
            if (!m.Success) return s;
            int G(int n) => m.Groups[n].Success ? int.Parse(m.Groups[n].Value, CultureInfo.InvariantCulture) : 0;
            try { return new DateTime(G(1), G(2), G(3), G(4), G(5), G(6)).ToString(Engine.DateFormat, CultureInfo.InvariantCulture); }
            catch (ArgumentOutOfRangeException) { return s; }
        }

        /// <summary>Rewrites tokens [a, b) of an ordinary statement into SQLite SQL.</summary>
        public static string Rewrite(List<Tok> t, int a, int b)
        {
            var sb = new StringBuilder();
            for (int i = a; i < b; i++)
            {
                var k = t[i];
                // Any string literal shaped like a date is rewritten into the stored date format
                // even where it is only text, whereas SQL Server keeps a literal as written unless
                // it is converted to a date type.
                if (k.Kind == TokenKind.Str) { sb.Append(Quote(NormalizeDateLiteral(k.Text))); continue; }
                if (k.Kind != TokenKind.Word) { sb.Append(k.Text); continue; }
                int nx = NextSig(t, i + 1, b);
                if (nx + 1 < b && t[nx].Text == "." && (k.Is("sys") || k.Is("INFORMATION_SCHEMA")))
                {
                    // A catalog view such as sys.tables becomes the plain table name sys_tables,
                    // so it reads whatever the SQLite file holds under that name rather than SQL
                    // Server's live catalog.
                    sb.Append(k.Is("sys") ? "sys_" : "information_schema_").Append(t[nx + 1].Name.ToLowerInvariant());
                    i = nx + 1;
                    continue;
                }
                if (nx < b && t[nx].Text == "(")
                {
                    int close = Match(t, nx, b);
                    string u = k.Text.ToUpperInvariant();
                    if (u is "CAST" or "TRY_CAST")
                    {
                        var asAt = TopLevel(t, nx + 1, close, "AS");
                        if (asAt.Count > 0)
                        {
                            int at = asAt[^1];
                            sb.Append("tcast(").Append(Rewrite(t, nx + 1, at)).Append(", ").Append(Quote(Join(t, at + 1, close)))
                              .Append(u == "TRY_CAST" ? ", 1)" : ", 0)");
                            i = close;
                            continue;
                        }
                    }
                    if (u is "CONVERT" or "DATEDIFF")
                    {
                        var commas = TopLevel(t, nx + 1, close, ",");
                        if (commas.Count > 0)
                        {
                            sb.Append(u == "CONVERT" ? "tconvert(" : "datediff(").Append(Quote(Join(t, nx + 1, commas[0]))).Append(", ")
                              .Append(Rewrite(t, commas[0] + 1, close)).Append(')');
                            i = close;
                            continue;
                        }
                    }
                    if (Functions.TryGetValue(u, out var fn)) { sb.Append(fn); continue; }
                }
                sb.Append(k.Is("@@IDENTITY") ? "last_identity()" : k.Text);
            }
            return sb.ToString();
        }

        static readonly HashSet<string> TextTypes = new(StringComparer.OrdinalIgnoreCase) { "CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "TEXT", "NTEXT" };
        static readonly HashSet<string> TableConstraints = new(StringComparer.OrdinalIgnoreCase) { "CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK" };

        /// <summary>A column definition in SQLite form: IDENTITY keys become AUTOINCREMENT rowid keys,
        /// text columns compare without case as SQL Server's default collation does.</summary>
        public static string ColumnDef(List<Tok> t, int a, int b)
        {
            int n = NextSig(t, a, b);
            if (n >= b || TableConstraints.Contains(t[n].Text)) return Rewrite(t, a, b);
            int ty = NextSig(t, n + 1, b);
            if (ty >= b) return Rewrite(t, a, b);
            int tyEnd = ty + 1;
            int p = NextSig(t, tyEnd, b);
            if (p < b && t[p].Text == "(") tyEnd = Match(t, p, b) + 1;
            string type = Join(t, ty, tyEnd);
            if (Regex.IsMatch(type, @"\(\s*max\s*\)", RegexOptions.IgnoreCase)) type = t[ty].Text;
            bool identity = false;
            var rest = new StringBuilder();
            for (int i = tyEnd; i < b; i++)
            {
                if (t[i].Is("IDENTITY"))
                {
                    identity = true;
                    int q = NextSig(t, i + 1, b);
                    // IDENTITY(seed, increment) arguments are skipped, so keys follow SQLite's
                    // AUTOINCREMENT, starting at 1 and stepping by 1, instead of the seed and step
                    // SQL Server would use.
                    if (q < b && t[q].Text == "(") i = Match(t, q, b);
                    continue;
                }
                rest.Append(Rewrite(t, i, i + 1));
            }
            string restText = rest.ToString();
            if (identity)
            {
                type = "INTEGER";
                restText = Regex.IsMatch(restText, @"PRIMARY\s+KEY", RegexOptions.IgnoreCase)
                    ? Regex.Replace(restText, @"PRIMARY\s+KEY", "PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
                    : restText + " PRIMARY KEY AUTOINCREMENT";
            }
            // SQLite's NOCASE folds only ASCII letters, so non-ASCII text that differs only in
            // case compares unequal here but equal under SQL Server's case-insensitive collation.
            if (TextTypes.Contains(t[ty].Text)) type += " COLLATE NOCASE";
            return t[n].Text + " " + type + " " + restText.Trim();
        }

        /// <summary>CREATE TABLE name (defs) in SQLite form; the table name is returned.</summary>
        public static string CreateTable(List<Tok> t, out string table)
        {
            int open = -1;
            for (int i = 0; i < t.Count; i++) if (t[i].Text == "(") { open = i; break; }
            int nameAt = NextSig(t, NextSig(t, 0, t.Count) + 1, t.Count);
            nameAt = NextSig(t, nameAt + 1, t.Count);
            table = t[nameAt].Name;
            if (open < 0) { return Rewrite(t, 0, t.Count); }
            int close = Match(t, open, t.Count);
            var parts = new List<string>();
            int start = open + 1;
            foreach (int c in TopLevel(t, open + 1, close, ",").Append(close))
            {
                parts.Add(ColumnDef(t, start, c));
                start = c + 1;
            }
            return Join(t, 0, open) + " (\n  " + string.Join(",\n  ", parts) + ")" + Rewrite(t, close + 1, t.Count);
        }

        /// <summary>Table names a statement reads or writes (after FROM, JOIN, INTO, UPDATE, TABLE).</summary>
        public static List<string> Tables(List<Tok> t)
        {
            var r = new List<string>();
            for (int i = 0; i < t.Count; i++)
            {
                if (!(t[i].Is("FROM") || t[i].Is("JOIN") || t[i].Is("INTO") || t[i].Is("UPDATE") || t[i].Is("TABLE"))) continue;
                int n = NextSig(t, i + 1, t.Count);
                if (n < t.Count && (t[n].Kind == TokenKind.Word || t[n].Kind == TokenKind.Ident)) r.Add(t[n].Name);
            }
            return r;
        }

        /// <summary>The items of the outermost SELECT list, each as a token range, or null.</summary>
        public static List<(int a, int b)> SelectItems(List<Tok> t)
        {
            int s = NextSig(t, 0, t.Count);
            if (s >= t.Count || !t[s].Is("SELECT")) return null;
            int a = NextSig(t, s + 1, t.Count);
            if (a < t.Count && (t[a].Is("DISTINCT") || t[a].Is("ALL"))) a = NextSig(t, a + 1, t.Count);
            int end = t.Count;
            foreach (var stop in new[] { "FROM", "UNION", "WHERE", "ORDER", "GROUP" })
            {
                var at = TopLevel(t, a, t.Count, stop);
                if (at.Count > 0) end = Math.Min(end, at[0]);
            }
            var items = new List<(int, int)>();
            int start = a;
            foreach (int c in TopLevel(t, a, end, ",").Append(end)) { items.Add((start, c)); start = c + 1; }
            return items;
        }
    }
}
