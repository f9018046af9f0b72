/*
 * Answers T-SQL batches from a SQLite file in place of SQL Server. Execute splits each batch into
 * statements. RunStatement handles CREATE TABLE, TRUNCATE and ALTER TABLE itself and passes
 * everything else, rewritten by Translator, to SQLite. Describe then picks a SQL Server column
 * type for each result column from its declared type, its select-item form or its values.
 * Functions registered on the connection imitate SQL Server built-ins, and triggers rewrite date
 * columns into one text form. All batch work runs under one lock, and identity values come from
 * SQLite's last inserted rowid.
 */
using System.Globalization;
using System.Text;
using Microsoft.Data.Sqlite;
using SQLitePCL;

namespace SqlServerStandIn
{
    internal sealed class StandInError : Exception
    {
        public readonly int Number;
        public StandInError(string message, int number = 50000) : base(message) => Number = number;
    }

    /// <summary>Runs T-SQL batches on the SQLite file, one batch at a time, and answers in TDS tokens.</summary>
    internal sealed class Engine
    {
        public const string DateFormat = "yyyy-MM-dd HH:mm:ss";
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        static readonly System.Text.RegularExpressions.Regex StoredDate = new(@"^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$");
        static readonly string[] DateFormats =
        {
            "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss", "yyyy-MM-ddTHH:mm:ss",
            "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyy-MM-dd HH:mm", "yyyy/M/d", "yyyy-M-d",
        };
        static readonly HashSet<string> Keywords = new(StringComparer.OrdinalIgnoreCase)
        {
            "SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "NULL", "IS", "IN", "AS", "ON", "CASE", "WHEN", "THEN", "ELSE", "END",
            "BETWEEN", "LIKE", "GROUP", "BY", "ORDER", "HAVING", "DISTINCT", "JOIN", "LEFT", "RIGHT", "INNER", "OUTER",
            "ASC", "DESC", "UNION", "ALL", "OVER", "PARTITION", "TOP", "EXISTS",
        };

        public static readonly object NotSupplied = new object();
        readonly object gate = new object();
        readonly SqliteConnection connection;
        readonly sqlite3 db;
        object scopeIdentity, lastIdentity; // lastIdentity: @@IDENTITY, kept across batches

        public Engine(string file)
        {
            connection = new SqliteConnection(new SqliteConnectionStringBuilder { DataSource = file, Pooling = false }.ToString());
            connection.Open();
            db = connection.Handle;
            RegisterFunctions();
            Exec("PRAGMA busy_timeout = 5000");
            Exec("CREATE TEMP VIEW sys_tables AS SELECT name COLLATE NOCASE AS name, 'U' AS type, 'USER_TABLE' AS type_desc "
                + "FROM main.sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%'");
            Exec("CREATE TEMP VIEW information_schema_columns AS SELECT 'DaldeTo' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, "
                + "m.name COLLATE NOCASE AS TABLE_NAME, p.name COLLATE NOCASE AS COLUMN_NAME, p.cid + 1 AS ORDINAL_POSITION, "
                + "p.dflt_value AS COLUMN_DEFAULT, CASE p.\"notnull\" WHEN 1 THEN 'NO' ELSE 'YES' END AS IS_NULLABLE, "
                + "sqltype(p.type) AS DATA_TYPE FROM main.sqlite_master m JOIN pragma_table_info(m.name) p "
                + "WHERE m.type = 'table' AND m.name NOT LIKE 'sqlite%'");
        }

        // ---- SQL Server functions ------------------------------------------------------------

        void RegisterFunctions()
        {
            // GETDATE gives text to the second here, with no fractional seconds, whereas SQL
            // Server returns a datetime value that carries milliseconds.
            connection.CreateFunction("getdate", () => DateTime.Now.ToString(DateFormat, Inv), false);
            connection.CreateFunction("scope_identity", () => scopeIdentity, false);
            connection.CreateFunction("last_identity", () => lastIdentity, false);
            connection.CreateFunction<object, object, object, object>("datediff", (part, a, b) => DateDiff(Str(part), a, b), true);
            connection.CreateFunction<object, object, object, object>("tcast", (v, type, tr) => Cast(NullIfDbNull(v), Str(type), Convert.ToInt64(tr) != 0), true);
            connection.CreateFunction<object>("tconvert", args => ConvertStyle(Str(args[0]), NullIfDbNull(args[1]), args.Length > 2 ? NullIfDbNull(args[2]) : null), true);
            connection.CreateFunction<object, object>("tlen", v => NullIfDbNull(v) == null ? null : (object)(long)Str(v).TrimEnd(' ').Length, true);
            connection.CreateFunction<object>("tconcat", args => string.Concat(args.Select(a => NullIfDbNull(a) == null ? "" : Str(a))), true);
            connection.CreateFunction<object, object, object, object>("ttranslate", (s, from, to) => Translate(NullIfDbNull(s), Str(from), Str(to)), true);
            connection.CreateFunction<object, object, object>("treplicate", (s, n) => NullIfDbNull(s) == null || NullIfDbNull(n) == null ? null : string.Concat(Enumerable.Repeat(Str(s), (int)Math.Max(0, Convert.ToInt64(n)))), true);
            connection.CreateFunction<object, object, object, object>("treplace", (s, f, r) => NullIfDbNull(s) == null || NullIfDbNull(f) == null || NullIfDbNull(r) == null ? null : Str(f).Length == 0 ? Str(s) : Str(s).Replace(Str(f), Str(r), StringComparison.OrdinalIgnoreCase), true);
            connection.CreateFunction<object, object, object>("tdate", (v, kind) => StoreDate(NullIfDbNull(v), Convert.ToInt32(kind)), true);
            connection.CreateFunction<object, object>("sqltype", t =>
            {
                string b = Str(t).Split('(')[0].Trim().ToLowerInvariant();
                return b == "integer" ? "int" : b;
            }, true);
        }

        static object NullIfDbNull(object v) => v is DBNull ? null : v;

        static string Str(object v) => NullIfDbNull(v) switch
        {
            null => null,
            double d => d.ToString("G15", Inv),
            IFormattable f => f.ToString(null, Inv),
            byte[] b => Convert.ToHexString(b),
            var o => o.ToString(),
        };

        public static DateTime? ParseDate(object v)
        {
            if (NullIfDbNull(v) is not string s) return null;
            s = s.Trim();
            if (DateTime.TryParseExact(s, DateFormats, Inv, DateTimeStyles.None, out var d)) return d;
            if (DateTime.TryParse(s, Inv, DateTimeStyles.None, out d)) return d;
            return null;
        }

        /// <summary>The stored form of a value written to a date column (kind 0 date, 1 datetime, 2 smalldatetime).</summary>
        static object StoreDate(object v, int kind)
        {
            if (v is string s && s.Trim().Length == 0) return "1900-01-01 00:00:00";
            var d = ParseDate(v);
            // A value that parses as no date is stored unchanged, where SQL Server would fail the
            // conversion.
            if (d == null) return v;
            var x = d.Value;
            if (kind == 0) x = x.Date;
            if (kind == 2) x = new DateTime(x.Year, x.Month, x.Day, x.Hour, x.Minute, 0).AddMinutes(x.Second >= 30 ? 1 : 0);
            return x.ToString(DateFormat, Inv);
        }

        static object DateDiff(string part, object a, object b)
        {
            var x = ParseDate(a);
            var y = ParseDate(b);
            if (x == null || y == null) return null;
            DateTime p = x.Value, q = y.Value;
            switch (part.ToLowerInvariant())
            {
                case "year": case "yy": case "yyyy": return (long)(q.Year - p.Year);
                case "month": case "mm": case "m": return (long)((q.Year - p.Year) * 12 + q.Month - p.Month);
                // Hours and minutes are floored elapsed time here, not boundaries crossed as in
                // SQL Server: from 10:59 to 11:01 this gives 0 hours, where SQL Server gives 1.
                case "hour": case "hh": return (long)Math.Floor((q - p).TotalHours);
                case "minute": case "mi": case "n": return (long)Math.Floor((q - p).TotalMinutes);
                case "second": case "ss": case "s": return (long)(q - p).TotalSeconds;
                // Every other datepart counts calendar days here. That includes day, but also week
                // or quarter, which SQL Server counts as weeks or quarters; SQL Server also
                // rejects an unknown part.
                default: return (long)(q.Date - p.Date).TotalDays;
            }
        }

        static object Translate(object s, string from, string to)
        {
            if (s == null) return null;
            if (from.Length != to.Length) throw new StandInError("The second and third arguments of the TRANSLATE built-in function must contain an equal number of characters.", 9828);
            var sb = new StringBuilder(Str(s));
            for (int i = 0; i < sb.Length; i++)
            {
                int at = from.IndexOf(char.ToUpperInvariant(sb[i]));
                if (at < 0) at = from.IndexOf(char.ToLowerInvariant(sb[i]));
                if (at >= 0) sb[i] = to[at];
            }
            return sb.ToString();
        }

        static (string baseType, int len) TypeParts(string type)
        {
            string t = type.Trim().ToUpperInvariant();
            int open = t.IndexOf('(');
            int len = -1;
            if (open >= 0) int.TryParse(t[(open + 1)..].Split(',', ')')[0], out len);
            return ((open >= 0 ? t[..open] : t).Trim(), len);
        }

        /// <summary>CAST and TRY_CAST with SQL Server's results for the types the program uses.</summary>
        static object Cast(object v, string type, bool tryCast)
        {
            if (v == null) return null;
            var (b, len) = TypeParts(type);
            try
            {
                switch (b)
                {
                    // All integer types widen to long with no range check. Casting 3000000000 to
                    // INT or 300 to TINYINT succeeds here, whereas SQL Server raises an overflow
                    // error.
                    case "INT": case "INTEGER": case "BIGINT": case "SMALLINT": case "TINYINT":
                        if (v is long) return v;
                        if (v is double d) return (long)Math.Truncate(d);
                        var s = Str(v).Trim();
                        if (s.Length == 0) return 0L;
                        return long.Parse(s, NumberStyles.AllowLeadingSign, Inv);
                    case "BIT":
                        return v is string bs ? (bs.Trim().Equals("true", StringComparison.OrdinalIgnoreCase) || (double.TryParse(bs, NumberStyles.Float, Inv, out var bd) && bd != 0) ? 1L : 0L) : Convert.ToDouble(v, Inv) != 0 ? 1L : 0L;
                    case "DECIMAL": case "NUMERIC": case "FLOAT": case "REAL": case "MONEY":
                        // Precision and scale are ignored: CAST(1.23456 AS DECIMAL(10,2)) stays
                        // 1.23456 here, where SQL Server rounds it to 1.23.
                        if (v is long || v is double) return v;
                        return double.Parse(Str(v).Trim(), NumberStyles.Float, Inv);
                    case "DATE": case "DATETIME": case "SMALLDATETIME": case "DATETIME2":
                        // Only DATE drops the time. SMALLDATETIME takes kind 1 here, so it keeps
                        // its seconds instead of being rounded to the minute as SQL Server does.
                        if (ParseDate(v) is DateTime dt) return StoreDate(dt.ToString(DateFormat, Inv), b == "DATE" ? 0 : 1);
                        throw new FormatException();
                    case "CHAR": case "NCHAR":
                        { var str = Str(v); int n = len < 0 ? 30 : len; return str.Length > n ? str[..n] : str.PadRight(n); }
                    default:
                        { var str = Str(v); int n = len < 0 ? 30 : len; return str.Length > n ? str[..n] : str; }
                }
            }
            catch (Exception e) when (e is FormatException || e is OverflowException)
            {
                if (tryCast) return null;
                throw new StandInError($"Conversion failed when converting the value '{Str(v)}' to data type {type}.", 245);
            }
        }

        /// <summary>CONVERT(type, value [, style]); styles matter only for dates turned into text.</summary>
        static object ConvertStyle(string type, object v, object style)
        {
            var (b, len) = TypeParts(type);
            if (!b.Contains("CHAR") || v is not string s || !StoredDate.IsMatch(s) || ParseDate(s) is not DateTime d)
                return Cast(v, type, false);
            // Only the listed styles have their own format. Any other, such as 108 for the time
            // alone, falls to the default pattern here. That pattern also writes a single-digit
            // day after one space, where SQL Server pads the day to two characters.
            string fmt = Convert.ToInt32(style ?? 0L) switch
            {
                101 => "MM/dd/yyyy", 102 => "yyyy.MM.dd", 103 => "dd/MM/yyyy", 104 => "dd.MM.yyyy", 105 => "dd-MM-yyyy",
                106 => "dd MMM yyyy", 111 => "yyyy/MM/dd", 112 => "yyyyMMdd", 23 => "yyyy-MM-dd", 120 => "yyyy-MM-dd HH:mm:ss",
                121 => "yyyy-MM-dd HH:mm:ss.fff", _ => "MMM d yyyy h:mmtt",
            };
            string r = d.ToString(fmt, Inv);
            int n = len < 0 ? 30 : len;
            return r.Length > n ? r[..n] : r;
        }

        // ---- Batches ---------------------------------------------------------------------------

        public static byte[] ErrorResponse(string message, bool rpc)
        {
            var w = new TdsWriter();
            w.Error(50000, message, 1);
            w.Done(rpc ? TdsWriter.DoneProcToken : TdsWriter.DoneToken, TdsWriter.DoneError, 0, 0);
            return w.ToArray();
        }

        public byte[] Execute(string sql, Dictionary<string, object> parameters, bool rpc)
        {
            lock (gate)
            {
                scopeIdentity = null; // SCOPE_IDENTITY() sees inserts of this batch only
                var w = new TdsWriter();
                var statements = Translator.Split(sql);
                byte token = rpc ? TdsWriter.DoneInProcToken : TdsWriter.DoneToken;
                bool failed = false;
                for (int i = 0; i < statements.Count; i++)
                {
                    bool more = rpc || i < statements.Count - 1;
                    try
                    {
                        var sw = new TdsWriter(); // a failing statement leaves no partial tokens
                        RunStatement(statements[i], parameters, sw, token, more ? TdsWriter.DoneMore : 0);
                        w.Bytes(sw.ToArray());
                    }
                    catch (Exception ex)
                    {
                        w.Error(ex is StandInError se ? se.Number : 50000, ex.Message, 1);
                        w.Done(token, TdsWriter.DoneError | (rpc ? TdsWriter.DoneMore : 0), 0, 0);
                        failed = true;
                        // Any error ends the batch here, while SQL Server runs on after
                        // statement-level errors such as a duplicate key unless XACT_ABORT is on.
                        // Tokens of the statements that already succeeded stay in w.
                        break;
                    }
                }
                if (!rpc && statements.Count == 0) w.Done(token, 0, 0, 0);
                if (rpc)
                {
                    w.ReturnStatus(failed ? 1 : 0);
                    w.Done(TdsWriter.DoneProcToken, failed ? TdsWriter.DoneError : 0, 0, 0);
                }
                return w.ToArray();
            }
        }

        void RunStatement(List<Tok> st, Dictionary<string, object> parameters, TdsWriter w, byte token, int more)
        {
            int f = Translator.NextSig(st, 0, st.Count);
            string first = st[f].Text.ToUpperInvariant();
            int second = Translator.NextSig(st, f + 1, st.Count);
            var tables = Translator.Tables(st);
            if (first == "CREATE" && second < st.Count && st[second].Is("TABLE"))
            {
                Exec(Translator.CreateTable(st, out var table));
                EnsureDateTriggers(table);
                w.Done(token, more, 0xC6, 0);
                return;
            }
            if (first == "TRUNCATE")
            {
                Exec($"DELETE FROM \"{tables[0]}\"");
                if (Scalar("SELECT count(*) FROM sqlite_master WHERE name = 'sqlite_sequence'") is long n && n > 0)
                    Exec("DELETE FROM sqlite_sequence WHERE name = $t COLLATE NOCASE", ("$t", tables[0]));
                w.Done(token, more, 0xC6, 0);
                return;
            }
            if (first == "ALTER" && second < st.Count && st[second].Is("TABLE"))
            {
                AlterTable(st, tables[0]);
                w.Done(token, more, 0xC6, 0);
                return;
            }

            string sql = Translator.Rewrite(st, 0, st.Count);
            using var stmt = Prepare(sql);
            Bind(stmt, parameters);
            int count = raw.sqlite3_column_count(stmt);
            if (count == 0)
            {
                Step(stmt);
                long changes = raw.sqlite3_changes(db);
                int cmd = first switch { "INSERT" => 0xC3, "DELETE" => 0xC4, "UPDATE" => 0xC5, _ => 0 };
                if (cmd == 0) { w.Done(token, more, 0xC6, 0); return; }
                if (cmd == 0xC3 && changes > 0 && tables.Count > 0 && Scalar(
                        "SELECT count(*) FROM sqlite_master WHERE type = 'table' AND name = $t COLLATE NOCASE AND sql LIKE '%AUTOINCREMENT%'",
                        ("$t", tables[0])) is long isIdentity && isIdentity > 0)
                    scopeIdentity = lastIdentity = raw.sqlite3_last_insert_rowid(db);
                w.Done(token, more | TdsWriter.DoneCount, cmd, changes);
                return;
            }

            var rows = new List<object[]>();
            int rc;
            while ((rc = raw.sqlite3_step(stmt)) == raw.SQLITE_ROW)
            {
                var row = new object[count];
                for (int c = 0; c < count; c++)
                {
                    row[c] = raw.sqlite3_column_type(stmt, c) switch
                    {
                        raw.SQLITE_INTEGER => raw.sqlite3_column_int64(stmt, c),
                        raw.SQLITE_FLOAT => raw.sqlite3_column_double(stmt, c),
                        raw.SQLITE_TEXT => raw.sqlite3_column_text(stmt, c).utf8_to_string(),
                        raw.SQLITE_BLOB => raw.sqlite3_column_blob(stmt, c).ToArray(),
                        _ => null,
                    };
                }
                rows.Add(row);
            }
            if (rc != raw.SQLITE_DONE) throw Error();

            var cols = Describe(st, stmt, count, rows, tables);
            w.ColMetadata(cols);
            var values = new object[count];
            foreach (var row in rows)
            {
                for (int c = 0; c < count; c++) values[c] = ToClr(row[c], cols[c]);
                w.Row(cols, values);
            }
            w.Done(token, more | TdsWriter.DoneCount, 0xC1, rows.Count);
        }

        // ---- Result column types ---------------------------------------------------------------

        List<ColumnInfo> Describe(List<Tok> st, sqlite3_stmt stmt, int count, List<object[]> rows, List<string> tables)
        {
            var items = Translator.SelectItems(st) ?? new List<(int, int)>();
            var itemOf = new (int a, int b)?[count];
            int star = items.FindIndex(it => IsStar(st, it)), lastStar = items.FindLastIndex(it => IsStar(st, it));
            for (int i = 0; i < items.Count && i < count && (star < 0 || i < star); i++) itemOf[i] = items[i];
            if (star >= 0)
                for (int j = lastStar + 1; j < items.Count; j++)
                    if (count - (items.Count - j) >= 0) itemOf[count - (items.Count - j)] = items[j];
            Dictionary<string, List<string>> colTypes = null;

            var cols = new List<ColumnInfo>();
            for (int c = 0; c < count; c++)
            {
                string name = raw.sqlite3_column_name(stmt, c).utf8_to_string() ?? "";
                string decl = raw.sqlite3_column_decltype(stmt, c).utf8_to_string();
                var info = decl != null ? FromDecl(decl) : null;
                if (info == null && itemOf[c] is (int a, int b))
                {
                    colTypes ??= ColumnTypes(tables);
                    info = Hint(st, a, b, colTypes, rows.Select(r => r[c]));
                    if (!HasAlias(st, a, b) && !IsPlainColumn(st, a, b)) name = "";
                }
                info ??= FromValues(rows.Select(r => r[c]));
                if (info.Kind == SqlKind.NVarChar && rows.Any(r => r[c] is string s && s.Length > 4000)) info.Kind = SqlKind.NVarCharMax;
                info.Name = name;
                cols.Add(info);
            }
            return cols;
        }

        static bool IsStar(List<Tok> t, (int a, int b) it)
        {
            int i = it.b - 1;
            while (i >= it.a && t[i].Kind == TokenKind.Ws) i--;
            return i >= it.a && t[i].Text == "*" && (i == Translator.NextSig(t, it.a, it.b) || t[i - 1].Text == ".");
        }

        static List<Tok> Significant(List<Tok> t, int a, int b) => t.GetRange(a, b - a).Where(x => x.Kind != TokenKind.Ws).ToList();

        static bool HasAlias(List<Tok> t, int a, int b)
        {
            var s = Significant(t, a, b);
            if (s.Count < 2) return false;
            var last = s[^1];
            var prev = s[^2];
            return prev.Is("AS") || ((last.Kind == TokenKind.Word || last.Kind == TokenKind.Ident) && !Keywords.Contains(last.Text)
                && (prev.Text == ")" || prev.Kind == TokenKind.Word || prev.Kind == TokenKind.Ident || prev.Kind == TokenKind.Num || prev.Kind == TokenKind.Str));
        }

        static bool IsPlainColumn(List<Tok> t, int a, int b)
        {
            var s = Significant(t, a, b);
            return (s.Count == 1 && s[0].Kind != TokenKind.Num && s[0].Kind != TokenKind.Str) || (s.Count == 3 && s[1].Text == ".");
        }

        Dictionary<string, List<string>> ColumnTypes(List<string> tables)
        {
            var r = new Dictionary<string, List<string>>(StringComparer.OrdinalIgnoreCase);
            foreach (var t in tables.Distinct(StringComparer.OrdinalIgnoreCase))
                foreach (var (name, type) in TableInfo(t))
                {
                    if (!r.TryGetValue(name, out var list)) r[name] = list = new List<string>();
                    list.Add(type);
                }
            return r;
        }

        /// <summary>The type SQL Server gives a computed select item, worked out from its form.</summary>
        ColumnInfo Hint(List<Tok> t, int a, int b, Dictionary<string, List<string>> colTypes, IEnumerable<object> values)
        {
            int f = Translator.NextSig(t, a, b);
            if (f >= b) return null;
            int nx = Translator.NextSig(t, f + 1, b);
            if (t[f].Text == "(" && nx < b && t[nx].Is("SELECT"))
            {
                var inner = t.GetRange(f + 1, Translator.Match(t, f, b) - f - 1);
                var items = Translator.SelectItems(inner);
                return items == null || items.Count == 0 ? null : Hint(inner, items[0].a, items[0].b, ColumnTypes(Translator.Tables(inner)), values);
            }
            if (nx < b && t[nx].Text == "(")
            {
                int close = Translator.Match(t, nx, b);
                switch (t[f].Text.ToUpperInvariant())
                {
                    case "COUNT": case "LEN": case "DATEDIFF": return new ColumnInfo { Kind = SqlKind.Int };
                    case "COUNT_BIG": case "ROW_NUMBER": return new ColumnInfo { Kind = SqlKind.BigInt };
                    case "GETDATE": return new ColumnInfo { Kind = SqlKind.DateTime };
                    case "SCOPE_IDENTITY": return new ColumnInfo { Kind = SqlKind.Decimal, Precision = 38, Scale = 0 };
                    case "CONCAT": case "UPPER": case "LOWER": case "SUBSTRING": case "REPLACE": case "TRANSLATE":
                    case "REPLICATE": case "LTRIM": case "RTRIM": return new ColumnInfo { Kind = SqlKind.NVarChar };
                    case "CAST": case "TRY_CAST":
                        var asAt = Translator.TopLevel(t, nx + 1, close, "AS");
                        if (asAt.Count > 0) return FromDecl(Translator.Join(t, asAt[^1] + 1, close));
                        break;
                    case "CONVERT":
                        var commas = Translator.TopLevel(t, nx + 1, close, ",");
                        if (commas.Count > 0) return FromDecl(Translator.Join(t, nx + 1, commas[0]));
                        break;
                }
            }
            // Otherwise by the columns it refers to: a decimal column makes a decimal result.
            var refs = new List<ColumnInfo>();
            for (int i = a; i < b; i++)
            {
                var k = t[i];
                if ((k.Kind != TokenKind.Word && k.Kind != TokenKind.Ident) || Keywords.Contains(k.Text) || k.Text.StartsWith('@')) continue;
                int n = Translator.NextSig(t, i + 1, b);
                if (n < b && (t[n].Text == "(" || t[n].Text == ".")) continue;
                if (colTypes.TryGetValue(k.Name, out var decls)) refs.AddRange(decls.Select(FromDecl).Where(x => x != null));
            }
            bool numeric = values.All(v => v == null || v is long || v is double);
            if (numeric && refs.Any(r => r.Kind == SqlKind.Decimal))
                return new ColumnInfo { Kind = SqlKind.Decimal, Precision = 38, Scale = (byte)Math.Max(refs.Where(r => r.Kind == SqlKind.Decimal).Max(r => r.Scale), ValueScale(values)) };
            string fn = t[f].Text.ToUpperInvariant();
            if (refs.Count > 0 && fn is "MAX" or "MIN" or "ISNULL")
            {
                if (refs.All(r => r.Kind == SqlKind.DateTime)) return new ColumnInfo { Kind = SqlKind.DateTime };
                if (refs.All(r => r.Kind == SqlKind.Bit) && fn == "ISNULL") return new ColumnInfo { Kind = SqlKind.Bit };
            }
            return null;
        }

        static int ValueScale(IEnumerable<object> values)
        {
            int scale = 0;
            foreach (var v in values)
                if (v is double d && !double.IsInfinity(d) && Math.Abs(d) < 1e27)
                    scale = Math.Max(scale, (((decimal)d).Scale));
            return Math.Min(scale, 10);
        }

        public static ColumnInfo FromDecl(string decl)
        {
            var (b, _) = TypeParts(decl);
            string t = decl.ToUpperInvariant();
            if (b.Contains("BIGINT")) return new ColumnInfo { Kind = SqlKind.BigInt };
            if (b == "BIT") return new ColumnInfo { Kind = SqlKind.Bit };
            if (b.Contains("INT")) return new ColumnInfo { Kind = SqlKind.Int };
            if (b is "DECIMAL" or "NUMERIC" or "MONEY")
            {
                var args = t.Contains('(') ? t[(t.IndexOf('(') + 1)..].TrimEnd(')', ' ').Split(',') : Array.Empty<string>();
                byte p = args.Length > 0 && byte.TryParse(args[0].Trim(), out var pp) ? pp : (byte)18;
                byte s = args.Length > 1 && byte.TryParse(args[1].Trim(), out var ss) ? ss : (byte)0;
                if (b == "MONEY") { p = 19; s = 4; }
                return new ColumnInfo { Kind = SqlKind.Decimal, Precision = p, Scale = s };
            }
            if (b is "FLOAT" or "REAL" or "DOUBLE") return new ColumnInfo { Kind = SqlKind.Float };
            if (b is "DATE" or "DATETIME" or "SMALLDATETIME" or "DATETIME2") return new ColumnInfo { Kind = SqlKind.DateTime };
            if (b is "TEXT" or "NTEXT") return new ColumnInfo { Kind = SqlKind.NVarCharMax };
            if (b.Contains("CHAR")) return new ColumnInfo { Kind = SqlKind.NVarChar };
            return null;
        }

        static ColumnInfo FromValues(IEnumerable<object> values)
        {
            bool anyText = false, allDates = true, anyReal = false, big = false;
            foreach (var v in values)
            {
                if (v is string s) { anyText = true; allDates &= StoredDate.IsMatch(s); }
                else if (v is byte[]) { anyText = true; allDates = false; }
                else if (v is double) anyReal = true;
                else if (v is long l && (l > int.MaxValue || l < int.MinValue)) big = true;
            }
            if (anyText) return new ColumnInfo { Kind = allDates && !anyReal ? SqlKind.DateTime : SqlKind.NVarChar };
            if (anyReal) return new ColumnInfo { Kind = SqlKind.Decimal, Precision = 38, Scale = (byte)ValueScale(values) };
            return new ColumnInfo { Kind = big ? SqlKind.BigInt : SqlKind.Int };
        }

        static object ToClr(object v, ColumnInfo c)
        {
            if (v == null) return null;
            try
            {
                switch (c.Kind)
                {
                    case SqlKind.Int:
                    case SqlKind.BigInt:
                        long l = v is long x ? x : v is double d ? (long)Math.Truncate(d)
                            : double.TryParse(Str(v).Trim(), NumberStyles.Float, Inv, out var pd) ? (long)Math.Truncate(pd) : Str(v).Trim().Length == 0 ? 0 : throw new FormatException();
                        return c.Kind == SqlKind.Int ? checked((int)l) : (object)l;
                    case SqlKind.Bit:
                        return v is string bs ? bs.Equals("true", StringComparison.OrdinalIgnoreCase) || (double.TryParse(bs, NumberStyles.Float, Inv, out var bd) && bd != 0) : Convert.ToDouble(v, Inv) != 0;
                    case SqlKind.Decimal:
                        return v is long dl ? (decimal)dl : v is double dd ? (decimal)dd : decimal.Parse(Str(v).Trim(), NumberStyles.Float, Inv);
                    case SqlKind.Float:
                        return v is string fs ? double.Parse(fs.Trim(), NumberStyles.Float, Inv) : Convert.ToDouble(v, Inv);
                    case SqlKind.DateTime:
                        return ParseDate(v);
                    default:
                        return Str(v);
                }
            }
            catch (Exception e) when (e is FormatException || e is OverflowException)
            {
                return null;
            }
        }

        // ---- DDL ---------------------------------------------------------------------------------

        List<(string name, string type)> TableInfo(string table)
        {
            var r = new List<(string, string)>();
            using var stmt = Prepare("SELECT name, type FROM pragma_table_info($t)");
            raw.sqlite3_bind_text(stmt, 1, table);
            while (raw.sqlite3_step(stmt) == raw.SQLITE_ROW)
                r.Add((raw.sqlite3_column_text(stmt, 0).utf8_to_string(), raw.sqlite3_column_text(stmt, 1).utf8_to_string() ?? ""));
            return r;
        }

        /// <summary>Triggers that keep date columns in the stored form 'yyyy-MM-dd HH:mm:ss', so
        /// dates compare and sort as dates whatever form the program wrote them in.</summary>
        void EnsureDateTriggers(string table)
        {
            DropDateTriggers(table);
            var dates = TableInfo(table).Select(c => (c.name, kind: TypeParts(c.type).baseType switch
            {
                "DATE" => 0, "DATETIME" or "DATETIME2" => 1, "SMALLDATETIME" => 2, _ => -1,
            })).Where(c => c.kind >= 0).ToList();
            if (dates.Count == 0) return;
            string set = string.Join(", ", dates.Select(c => $"\"{c.name}\" = tdate(\"{c.name}\", {c.kind})"));
            string body = $"BEGIN UPDATE \"{table}\" SET {set} WHERE rowid = NEW.rowid; END";
            Exec($"CREATE TRIGGER \"{table}__dates_i\" AFTER INSERT ON \"{table}\" {body}");
            Exec($"CREATE TRIGGER \"{table}__dates_u\" AFTER UPDATE OF {string.Join(", ", dates.Select(c => $"\"{c.name}\""))} ON \"{table}\" {body}");
        }

        void DropDateTriggers(string table)
        {
            Exec($"DROP TRIGGER IF EXISTS \"{table}__dates_i\"");
            Exec($"DROP TRIGGER IF EXISTS \"{table}__dates_u\"");
        }

        void AlterTable(List<Tok> st, string table)
        {
            int i = Translator.NextSig(st, 0, st.Count);
            for (int k = 0; k < 3; k++) i = Translator.NextSig(st, i + 1, st.Count); // ALTER TABLE name -> action
            string action = st[i].Text.ToUpperInvariant();
            int j = Translator.NextSig(st, i + 1, st.Count);
            if (j < st.Count && st[j].Is("COLUMN")) j = Translator.NextSig(st, j + 1, st.Count);
            if (action == "ADD")
            {
                int start = j;
                foreach (int c in Translator.TopLevel(st, j, st.Count, ",").Append(st.Count))
                {
                    Exec($"ALTER TABLE \"{table}\" ADD COLUMN {Translator.ColumnDef(st, start, c)}");
                    start = c + 1;
                }
            }
            else if (action == "DROP")
            {
                DropDateTriggers(table);
                try { Exec($"ALTER TABLE \"{table}\" DROP COLUMN {st[j].Text}"); }
                finally { EnsureDateTriggers(table); }
            }
            else if (action == "ALTER")
            {
                // SQLite keeps any value in any column, so only the declared type changes.
                string col = st[j].Name;
                // Existing rows are neither converted nor checked, whereas SQL Server converts
                // every value to the new type and fails the ALTER if one does not fit.
                string def = Translator.ColumnDef(st, j, st.Count);
                string sql = Scalar("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = $t COLLATE NOCASE", ("$t", table)) as string
                    ?? throw new StandInError($"Cannot find the object \"{table}\" because it does not exist or you do not have permissions.", 4902);
                var t = Translator.Tokenize(sql);
                int open = t.FindIndex(x => x.Text == "("), close = Translator.Match(t, open, t.Count);
                var parts = new List<string>();
                int start = open + 1;
                bool found = false;
                foreach (int c in Translator.TopLevel(t, open + 1, close, ",").Append(close))
                {
                    int n = Translator.NextSig(t, start, c);
                    bool match = n < c && t[n].Name.Equals(col, StringComparison.OrdinalIgnoreCase);
                    found |= match;
                    parts.Add(match ? def : Translator.Join(t, start, c));
                    start = c + 1;
                }
                if (!found) throw new StandInError($"Invalid column name '{col}'.", 207);
                string newSql = Translator.Join(t, 0, open) + " (\n  " + string.Join(",\n  ", parts) + ")";
                long version = (long)Scalar("PRAGMA schema_version");
                Exec("PRAGMA writable_schema = ON");
                try
                {
                    Exec("UPDATE sqlite_master SET sql = $s WHERE type = 'table' AND name = $t COLLATE NOCASE", ("$s", newSql), ("$t", table));
                    Exec($"PRAGMA schema_version = {version + 1}");
                }
                finally { Exec("PRAGMA writable_schema = OFF"); }
            }
            else throw new StandInError($"ALTER TABLE {action} is not supported by the stand-in.", 102);
            EnsureDateTriggers(table);
        }

        // ---- SQLite plumbing ---------------------------------------------------------------------

        StandInError Error()
        {
            string msg = raw.sqlite3_errmsg(db).utf8_to_string();
            // The message keeps SQLite's own wording. Only the number is mapped to the nearest SQL
            // Server error, with 50000 for anything not recognized.
            int number = msg.StartsWith("no such table") ? 208 : msg.StartsWith("no such column") ? 207
                : msg.Contains("syntax error") ? 102 : msg.StartsWith("UNIQUE") ? 2627 : msg.StartsWith("NOT NULL") ? 515 : 50000;
            return new StandInError(msg, number);
        }

        sqlite3_stmt Prepare(string sql)
        {
            if (raw.sqlite3_prepare_v2(db, sql, out sqlite3_stmt stmt) != raw.SQLITE_OK) throw Error();
            return stmt;
        }

        void Step(sqlite3_stmt stmt)
        {
            int rc;
            while ((rc = raw.sqlite3_step(stmt)) == raw.SQLITE_ROW) { }
            if (rc != raw.SQLITE_DONE) throw Error();
        }

        void Bind(sqlite3_stmt stmt, Dictionary<string, object> parameters, params (string name, object value)[] extra)
        {
            int n = raw.sqlite3_bind_parameter_count(stmt);
            for (int i = 1; i <= n; i++)
            {
                string name = raw.sqlite3_bind_parameter_name(stmt, i).utf8_to_string();
                object v;
                var e = extra.FirstOrDefault(x => x.name == name);
                if (e.name != null) v = e.value;
                else if (name == null || parameters == null || !parameters.TryGetValue(name, out v))
                    throw new StandInError($"Must declare the scalar variable \"{name}\".", 137);
                if (v == NotSupplied) throw new StandInError($"The parameterized query expects the parameter '{name}', which was not supplied.", 8178);
                switch (v)
                {
                    case null: raw.sqlite3_bind_null(stmt, i); break;
                    case bool b: raw.sqlite3_bind_int64(stmt, i, b ? 1 : 0); break;
                    case long l: raw.sqlite3_bind_int64(stmt, i, l); break;
                    case int x: raw.sqlite3_bind_int64(stmt, i, x); break;
                    case double d: raw.sqlite3_bind_double(stmt, i, d); break;
                    case float fl: raw.sqlite3_bind_double(stmt, i, fl); break;
                    case decimal m when m == decimal.Truncate(m) && Math.Abs(m) < long.MaxValue: raw.sqlite3_bind_int64(stmt, i, (long)m); break;
                    // A decimal with a fraction is bound as a double, so digits beyond double
                    // precision are lost, unlike with a SQL Server decimal parameter.
                    case decimal m: raw.sqlite3_bind_double(stmt, i, (double)m); break;
                    case DateTime dt: raw.sqlite3_bind_text(stmt, i, dt.ToString(DateFormat, Inv)); break;
                    case string s: raw.sqlite3_bind_text(stmt, i, s); break;
                    case byte[] bytes: raw.sqlite3_bind_blob(stmt, i, bytes); break;
                    default: raw.sqlite3_bind_text(stmt, i, Str(v)); break;
                }
            }
        }

        void Exec(string sql, params (string, object)[] args)
        {
            using var stmt = Prepare(sql);
            Bind(stmt, null, args);
            Step(stmt);
        }

        object Scalar(string sql, params (string, object)[] args)
        {
            using var stmt = Prepare(sql);
            Bind(stmt, null, args);
            if (raw.sqlite3_step(stmt) != raw.SQLITE_ROW) return null;
            return raw.sqlite3_column_type(stmt, 0) switch
            {
                raw.SQLITE_INTEGER => raw.sqlite3_column_int64(stmt, 0),
                raw.SQLITE_TEXT => raw.sqlite3_column_text(stmt, 0).utf8_to_string(),
                _ => null,
            };
        }
    }
}
