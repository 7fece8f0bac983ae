// Stands in for SQL Server's T-SQL dialect: turns the program's statements into PostgreSQL ones
// in the mechanical ways its own SQL needs (TOP, ISNULL, GETDATE, LEN, [brackets], N'..', dbo.,
// DELETE without FROM, statements without ';', IF [NOT] EXISTS (...) statement, 0 and 1 for bit
// columns, SQL Server's column types and IDENTITY in CREATE/ALTER statements). PRINT text becomes a
// PostgreSQL notice of SQLSTATE 'PRINT', which the session sends back as SQL Server's information message.
using System;
using System.Collections.Generic;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlServer
{
    static class TSql
    {
        enum TokenKind { Word, Str, QIdent, Num, Sym, Space, Param }
        struct Tok { public TokenKind Kind; public string Text; public Tok(TokenKind k, string t) { Kind = k; Text = t; } }

        static List<Tok> Lex(string s)
        {
            var r = new List<Tok>(); int i = 0;
            while (i < s.Length)
            {
                char c = s[i]; int st = i;
                if (char.IsWhiteSpace(c)) { while (i < s.Length && char.IsWhiteSpace(s[i])) i++; r.Add(new Tok(TokenKind.Space, s.Substring(st, i - st))); }
                else if (c == '-' && i + 1 < s.Length && s[i + 1] == '-') { while (i < s.Length && s[i] != '\n') i++; r.Add(new Tok(TokenKind.Space, " ")); }
                else if (c == '/' && i + 1 < s.Length && s[i + 1] == '*') { int e = s.IndexOf("*/", i + 2); i = e < 0 ? s.Length : e + 2; r.Add(new Tok(TokenKind.Space, " ")); }
                else if (c == '\'' || ((c == 'N' || c == 'n') && i + 1 < s.Length && s[i + 1] == '\''))
                {
                    if (c != '\'') i++;
                    i++;
                    while (i < s.Length) { if (s[i] == '\'') { if (i + 1 < s.Length && s[i + 1] == '\'') i += 2; else { i++; break; } } else i++; }
                    string body = s.Substring(st, i - st); if (body[0] != '\'') body = body.Substring(1);
                    r.Add(new Tok(TokenKind.Str, body));
                }
                else if (c == '[') { int e = s.IndexOf(']', i); if (e < 0) e = s.Length - 1; r.Add(new Tok(TokenKind.QIdent, s.Substring(i + 1, e - i - 1))); i = e + 1; }
                else if (c == '"') { int e = s.IndexOf('"', i + 1); if (e < 0) e = s.Length - 1; r.Add(new Tok(TokenKind.QIdent, s.Substring(i + 1, e - i - 1))); i = e + 1; }
                else if (c == '@') { i++; while (i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '@')) i++; r.Add(new Tok(TokenKind.Param, s.Substring(st, i - st))); }
                else if (char.IsLetter(c) || c == '_' || c == '#') { while (i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '_' || s[i] == '$' || s[i] == '#')) i++; r.Add(new Tok(TokenKind.Word, s.Substring(st, i - st))); }
                else if (char.IsDigit(c)) { while (i < s.Length && (char.IsLetterOrDigit(s[i]) || s[i] == '.')) i++; r.Add(new Tok(TokenKind.Num, s.Substring(st, i - st))); }
                else { i++; r.Add(new Tok(TokenKind.Sym, c.ToString())); }
            }
            return r;
        }

        /// <summary>Words that start the next statement after a PRINT's expression written without ';'.</summary>
        static readonly string[] PrintEnds = { "select", "if", "create", "alter", "drop", "exec", "execute", "declare", "set", "truncate", "return", "raiserror", "while", "begin" };

        static bool Is(Tok t, string w) => t.Kind == TokenKind.Word && t.Text.Equals(w, StringComparison.OrdinalIgnoreCase);

        /// <summary>SQL Server's column types PostgreSQL lacks; those that may also be a column's name
        /// (bit, money, image, datetime, binary) only where a column definition or CAST puts a type.</summary>
        static readonly Dictionary<string, string> Types = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase)
        {
            ["nvarchar"] = "varchar", ["nchar"] = "char", ["ntext"] = "text", ["uniqueidentifier"] = "uuid",
            ["smalldatetime"] = "timestamp(0)", ["datetime2"] = "timestamp", ["datetimeoffset"] = "timestamptz",
            ["tinyint"] = "smallint", ["varbinary"] = "bytea", ["smallmoney"] = "numeric(10,4)",
            ["bit"] = "boolean", ["money"] = "numeric(19,4)", ["image"] = "bytea", ["datetime"] = "timestamp(3)", ["binary"] = "bytea",
        };
        static readonly HashSet<string> NameLike = new HashSet<string>(StringComparer.OrdinalIgnoreCase) { "bit", "money", "image", "datetime", "binary" };

        /// <summary>PostgreSQL text of a T-SQL batch.</summary>
        public static string Translate(string sql)
        {
            var toks = Lex(sql);
            // Drop the "dbo." owner prefix.
            for (int i = 0; i + 1 < toks.Count; i++)
                if ((Is(toks[i], "dbo") || (toks[i].Kind == TokenKind.QIdent && toks[i].Text.Equals("dbo", StringComparison.OrdinalIgnoreCase))) && toks[i + 1].Text == ".")
                { toks.RemoveAt(i); toks.RemoveAt(i); i--; }

            var sb = new StringBuilder();
            var sig = new List<Tok>();          // significant tokens written so far in this statement
            var limits = new Dictionary<int, string>();   // paren depth -> pending LIMIT
            int depth = 0;
            bool pendingIfExists = false; int ifDepth = -1;
            bool pendingPrint = false;   // a PRINT at a statement's start, in a DO block of its own
            bool ddl = false; int valuesDepth = -1;   // a CREATE/ALTER statement; the depth of a VALUES list's rows
            Func<int, Tok> back = k => sig.Count >= k ? sig[sig.Count - k] : new Tok(TokenKind.Space, "");
            Func<Tok, bool> col = x => x.Kind == TokenKind.Word || x.Kind == TokenKind.QIdent;

            Action<int> flushLimit = d => { if (limits.TryGetValue(d, out var n)) { sb.Append(" LIMIT ").Append(n); limits.Remove(d); } };
            Action endStatement = () =>
            {
                flushLimit(0);
                if (pendingPrint) { sb.Append("; END $PRINT$"); pendingPrint = false; }
                if (pendingIfExists) { sb.Append("; END IF; END $IF$"); pendingIfExists = false; }
                ddl = false; valuesDepth = -1;
            };

            for (int i = 0; i < toks.Count; i++)
            {
                var t = toks[i];
                if (t.Kind == TokenKind.Space) { sb.Append(t.Text); continue; }
                Tok prev = sig.Count > 0 ? sig[sig.Count - 1] : new Tok(TokenKind.Space, "");
                Func<int, Tok> next = k => { int j = i; int c = 0; while (++j < toks.Count) { if (toks[j].Kind == TokenKind.Space) continue; if (++c == k) return toks[j]; } return new Tok(TokenKind.Space, ""); };

                if (t.Kind == TokenKind.Sym && t.Text == ";" && depth == 0) { endStatement(); sb.Append(';'); sig.Clear(); continue; }

                // A new statement that follows another without ';'.
                if (depth == 0 && sig.Count > 0 && prev.Text != "(" && (Is(t, "update") || Is(t, "insert") || Is(t, "delete") || Is(t, "print")
                        || (pendingPrint && Array.Exists(PrintEnds, w => Is(t, w))))
                    && !(pendingIfExists && prev.Text == "then"))
                { endStatement(); sb.Append(';'); sig.Clear(); }

                if (Is(t, "print") && (sig.Count == 0 || (pendingIfExists && sig.Count == 1 && prev.Text == "then")))
                {
                    // PRINT expression -> RAISE NOTICE (inside the IF's DO block, else in a DO block of its own)
                    if (sig.Count == 0) { sb.Append("DO $PRINT$ BEGIN "); pendingPrint = true; }
                    sb.Append("RAISE NOTICE USING ERRCODE = 'PRINT', MESSAGE = ");
                    sig.Add(t); continue;
                }

                if (Is(t, "if") && sig.Count == 0)
                {
                    // IF [NOT] EXISTS (query) statement  ->  DO block
                    sb.Append("DO $IF$ BEGIN IF ");
                    pendingIfExists = true; ifDepth = -1;
                    sig.Add(t); continue;
                }
                if (pendingIfExists && ifDepth == -1 && Is(t, "exists")) { sb.Append("EXISTS"); ifDepth = depth; sig.Add(t); continue; }
                if (t.Kind == TokenKind.Sym && t.Text == "(") { depth++; sb.Append('('); sig.Add(t); continue; }
                if (t.Kind == TokenKind.Sym && t.Text == ")")
                {
                    flushLimit(depth);
                    depth--; sb.Append(')'); sig.Add(t);
                    if (pendingIfExists && ifDepth == depth) { sb.Append(" THEN "); ifDepth = -2; sig.Clear(); sig.Add(new Tok(TokenKind.Sym, "then")); }
                    continue;
                }

                if ((Is(t, "create") || Is(t, "alter")) && (sig.Count == 0 || (sig.Count == 1 && back(1).Text == "then"))) ddl = true;
                if (Is(t, "values")) valuesDepth = depth + 1;
                if (t.Kind == TokenKind.Num && (t.Text == "0" || t.Text == "1"))
                {
                    // SQL Server's bit takes 0 and 1: compared with or given to a column, or as a column's
                    // default, the number goes untyped, so PostgreSQL reads it as the column's type.
                    int k = 1; while (back(k).Text == "(") k++;
                    bool untyped = (back(1).Text == "=" && (col(back(2)) || (back(2).Text == "!" && col(back(3)))))
                        || (back(1).Text == ">" && back(2).Text == "<" && col(back(3)))
                        || Is(back(k), "default")
                        || (depth == valuesDepth && (back(1).Text == "(" || back(1).Text == ",") && (next(1).Text == "," || next(1).Text == ")"));
                    if (untyped) { sb.Append('\'').Append(t.Text).Append('\''); sig.Add(t); continue; }
                }
                // ALTER COLUMN name type -> ALTER COLUMN name TYPE type
                if (ddl && t.Kind == TokenKind.Word && col(back(1)) && Is(back(2), "column") && Is(back(3), "alter")) sb.Append("TYPE ");
                if (t.Kind == TokenKind.Word && Types.TryGetValue(t.Text, out var pgType)
                    && (!NameLike.Contains(t.Text)
                        || (ddl && col(back(1)) && (back(2).Text == "(" || back(2).Text == "," || Is(back(2), "add") || Is(back(2), "column")))
                        || (Is(back(1), "as") && (next(1).Text == ")" || next(1).Text == "("))))
                {
                    // nvarchar(n) keeps its length; (max), a binary's length and datetime2's precision go.
                    bool facet = next(1).Text == "(";
                    bool max = facet && Is(next(2), "max");
                    if (facet && (max || pgType == "bytea" || pgType == "timestamp"))
                    { int c = 0; while (c < 3) { i++; if (toks[i].Kind != TokenKind.Space) c++; } }
                    sb.Append(max && pgType != "bytea" ? "text" : pgType); sig.Add(t); continue;
                }
                if (ddl && Is(t, "varchar") && next(1).Text == "(" && Is(next(2), "max"))
                { int c = 0; while (c < 3) { i++; if (toks[i].Kind != TokenKind.Space) c++; } sb.Append("text"); sig.Add(t); continue; }
                if (ddl && Is(t, "identity"))
                {
                    // IDENTITY(seed, increment) -> an identity column PostgreSQL numbers.
                    if (next(1).Text == "(") { int c = 0; while (i + 1 < toks.Count) { i++; if (toks[i].Text == "(") c++; if (toks[i].Text == ")" && --c == 0) break; } }
                    sb.Append("GENERATED BY DEFAULT AS IDENTITY"); sig.Add(t); continue;
                }

                switch (t.Kind)
                {
                    case TokenKind.Str: sb.Append(t.Text); break;
                    case TokenKind.QIdent: sb.Append('"').Append(t.Text.ToLowerInvariant().Replace("\"", "")).Append('"'); break;
                    case TokenKind.Param:
                        if (t.Text.Equals("@@identity", StringComparison.OrdinalIgnoreCase)) sb.Append("lastval()");
                        else sb.Append(t.Text);
                        break;
                    case TokenKind.Word:
                        if (Is(t, "top") && (Is(prev, "select") || Is(prev, "distinct")))
                        {
                            var n1 = next(1); string count; int skip;
                            if (n1.Text == "(") { count = next(2).Text; skip = 3; }
                            else { count = n1.Text; skip = 1; }
                            // skip the count tokens
                            int c = 0; while (c < skip) { i++; if (toks[i].Kind != TokenKind.Space) c++; }
                            limits[depth] = count;
                            continue;
                        }
                        if (Is(t, "isnull") && next(1).Text == "(") { sb.Append("COALESCE"); break; }
                        if (Is(t, "len") && next(1).Text == "(") { sb.Append("LENGTH"); break; }
                        if ((Is(t, "getdate") || Is(t, "sysdatetime")) && next(1).Text == "(" && next(2).Text == ")")
                        { sb.Append("LOCALTIMESTAMP(3)"); int c = 0; while (c < 2) { i++; if (toks[i].Kind != TokenKind.Space) c++; } sig.Add(t); continue; }
                        if (Is(t, "newid") && next(1).Text == "(") { sb.Append("gen_random_uuid"); break; }
                        sb.Append(t.Text);
                        if (Is(t, "delete") && !Is(next(1), "from")) sb.Append(" FROM");
                        break;
                    default: sb.Append(t.Text); break;
                }
                sig.Add(t);
            }
            endStatement();
            return sb.ToString();
        }

        static readonly Regex SetOption = new Regex(@"^\s*SET\s+(FMTONLY|NO_BROWSETABLE|NOCOUNT|ANSI_\w+|ARITHABORT|TEXTSIZE|QUOTED_IDENTIFIER|CONCAT_NULL_YIELDS_NULL|DATEFORMAT|XACT_ABORT|IMPLICIT_TRANSACTIONS|TRANSACTION\s+ISOLATION\s+LEVEL)\s+([\w ]+?|-?\d+)\s*(;|\n|$)",
            RegexOptions.IgnoreCase);

        /// <summary>Takes leading SET option statements off a batch, reporting FMTONLY and NO_BROWSETABLE.</summary>
        public static string StripSetOptions(string sql, Action<string, bool> option)
        {
            while (true)
            {
                var m = SetOption.Match(sql);
                if (!m.Success) break;
                option(m.Groups[1].Value.ToUpperInvariant(), m.Groups[2].Value.Trim().Equals("ON", StringComparison.OrdinalIgnoreCase));
                sql = sql.Substring(m.Length);
            }
            return sql;
        }

        static readonly Regex TrailingSet = new Regex(@"\s*;?\s*SET\s+(FMTONLY|NO_BROWSETABLE)\s+(ON|OFF)\s*;?\s*$", RegexOptions.IgnoreCase);

        /// <summary>Takes trailing SET FMTONLY/NO_BROWSETABLE statements off a batch.</summary>
        public static string StripTrailingSets(string sql, List<KeyValuePair<string, bool>> after)
        {
            while (true)
            {
                var m = TrailingSet.Match(sql);
                if (!m.Success) break;
                after.Insert(0, new KeyValuePair<string, bool>(m.Groups[1].Value.ToUpperInvariant(), m.Groups[2].Value.Equals("ON", StringComparison.OrdinalIgnoreCase)));
                sql = sql.Substring(0, m.Index);
            }
            return sql;
        }

        /// <summary>A procedure name as PostgreSQL keeps it: no brackets, no owner, lower case.</summary>
        public static string ProcName(string name)
        {
            name = name.Trim();
            var parts = name.Split('.');
            name = parts[parts.Length - 1].Trim().Trim('[', ']', '"');
            return name.ToLowerInvariant();
        }
    }
}
