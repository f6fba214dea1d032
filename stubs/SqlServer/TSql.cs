// Stand-in for Microsoft SQL Server: turns the T-SQL that the program sends into MariaDB SQL.
// Only what the program's own SQL uses is translated: [brackets], dbo. prefixes, TOP n, ISNULL,
// string + concatenation, DATEDIFF(d, a, b), GETDATE(), SCOPE_IDENTITY(), @@ROWCOUNT, batches
// whose statements have no separator (UPDATE ... SELECT @@ROWCOUNT), and EXEC / bare procedure calls.
using System.Text;

namespace SqlServerStandIn;

/// <summary>A parameter of a MariaDB procedure, as information_schema.PARAMETERS declares it.</summary>
public sealed record ProcParam(string Name, string Mode);

/// <summary>A T-SQL error that the stand-in raises itself (number as SQL Server would give it).</summary>
public sealed class TSqlException(int number, string message) : Exception(message)
{
    public int Number { get; } = number;
}

public static class TSql
{
    enum K { Space, Str, Ident, Var, Num, Op, LParen, RParen, Comma, Semi, Dot }

    sealed class Tok(K kind, string text)
    {
        public K Kind = kind;
        public string Text = text;
        public bool Is(string word) => Kind == K.Ident && string.Equals(Text, word, StringComparison.OrdinalIgnoreCase);
        public bool IsAny(ISet<string> words) => Kind == K.Ident && words.Contains(Text);
    }

    /// <summary>A parenthesised group; its items hold tokens and nested groups.</summary>
    sealed class Group(List<object> items)
    {
        public List<object> Items = items;
    }

    static readonly HashSet<string> StatementStarts = new(StringComparer.OrdinalIgnoreCase)
    {
        "SELECT", "INSERT", "UPDATE", "DELETE", "EXEC", "EXECUTE", "SET", "DECLARE", "PRINT", "BEGIN",
        "COMMIT", "ROLLBACK", "SAVE", "RETURN", "TRUNCATE", "CREATE", "ALTER", "DROP", "USE", "GRANT", "MERGE", "WITH",
        "RAISERROR", "THROW", "OPEN", "CLOSE", "FETCH", "DEALLOCATE", "GOTO", "CALL", "REPLACE", "SHOW", "START"
    };

    /// <summary>
    /// Translates one T-SQL batch into MariaDB statements, run one after another. procParams gives the
    /// declared parameters of a procedure, or null when there is no such procedure.
    /// </summary>
    public static List<string> Translate(string batch, Func<string, IList<ProcParam>> procParams)
    {
        int pos = 0;
        var top = Nest(Tokenize(batch), ref pos);
        var result = new List<string>();
        bool first = true;
        foreach (var stmt in SplitStatements(top))
        {
            int start = NextSig(stmt, -1);
            if (start < 0) continue;
            bool isCall = stmt[start] is Tok w && (w.Is("EXEC") || w.Is("EXECUTE")
                || (first && w.Kind == K.Ident && !w.IsAny(StatementStarts)));
            result.Add(isCall ? TranslateCall(stmt, procParams) : TranslateStatement(stmt));
            first = false;
        }
        return result;
    }

    /// <summary>The position in decl of the client's parameter @name (also matches a declared p_name).</summary>
    public static int FindParam(IList<ProcParam> decl, string clientName)
    {
        string n = clientName.TrimStart('@');
        for (int i = 0; i < decl.Count; i++)
            if (string.Equals(decl[i].Name, n, StringComparison.OrdinalIgnoreCase)
                || string.Equals(decl[i].Name, "p_" + n, StringComparison.OrdinalIgnoreCase))
                return i;
        return -1;
    }

    /// <summary>The bare procedure name: no brackets, quotes, database or schema.</summary>
    public static string ProcName(string name)
    {
        string last = name.Split('.').Last().Trim();
        return last.Trim('[', ']', '`', '"');
    }

    // ------------------------------------------------------------------ tokens

    static List<Tok> Tokenize(string s)
    {
        var list = new List<Tok>();
        int i = 0;
        while (i < s.Length)
        {
            char c = s[i];
            int start = i;
            if (char.IsWhiteSpace(c))
            {
                while (i < s.Length && char.IsWhiteSpace(s[i])) i++;
                list.Add(new Tok(K.Space, s[start..i]));
            }
            else if (c == '-' && At(s, i + 1) == '-')
            {
                while (i < s.Length && s[i] != '\n') i++;
                list.Add(new Tok(K.Space, " "));
            }
            else if (c == '/' && At(s, i + 1) == '*')
            {
                int end = s.IndexOf("*/", i + 2, StringComparison.Ordinal);
                i = end < 0 ? s.Length : end + 2;
                list.Add(new Tok(K.Space, " "));
            }
            else if (c == '\'' || ((c == 'N' || c == 'n') && At(s, i + 1) == '\''))
            {
                // An unclosed string runs to the end of the batch instead of raising SQL Server's
                // unclosed-quotation error.
                i = s.IndexOf('\'', i) + 1;
                while (i < s.Length)
                {
                    if (s[i] == '\'' && At(s, i + 1) == '\'') i += 2;
                    else if (s[i] == '\'') break;
                    else i++;
                }
                i = Math.Min(i + 1, s.Length);
                list.Add(new Tok(K.Str, s[start..i]));
            }
            else if (c == '[' || c == '"' || c == '`')
            {
                char close = c == '[' ? ']' : c;
                var name = new StringBuilder();
                i++;
                while (i < s.Length)
                {
                    if (s[i] == close && At(s, i + 1) == close) { name.Append(close); i += 2; }
                    else if (s[i] == close) { i++; break; }
                    else name.Append(s[i++]);
                }
                list.Add(new Tok(K.Ident, "`" + name.ToString().Replace("`", "``") + "`"));
            }
            else if (c == '@')
            {
                i++;
                if (At(s, i) == '@') i++;
                while (i < s.Length && IsWordChar(s[i])) i++;
                list.Add(new Tok(K.Var, s[start..i]));
            }
            else if (char.IsDigit(c) || (c == '.' && char.IsDigit(At(s, i + 1))))
            {
                while (i < s.Length && (char.IsDigit(s[i]) || s[i] == '.')) i++;
                if (i < s.Length && (s[i] == 'e' || s[i] == 'E') && (char.IsDigit(At(s, i + 1)) || At(s, i + 1) is '+' or '-'))
                {
                    i += 2;
                    while (i < s.Length && char.IsDigit(s[i])) i++;
                }
                list.Add(new Tok(K.Num, s[start..i]));
            }
            else if (IsWordChar(c))
            {
                while (i < s.Length && IsWordChar(s[i])) i++;
                list.Add(new Tok(K.Ident, s[start..i]));
            }
            else
            {
                i++;
                K kind = c switch { '(' => K.LParen, ')' => K.RParen, ',' => K.Comma, ';' => K.Semi, '.' => K.Dot, _ => K.Op };
                if (kind == K.Op && i < s.Length && "<>=!|".Contains(c) && "<>=|".Contains(s[i])) i++;
                list.Add(new Tok(kind, s[start..i]));
            }
        }
        return list;
    }

    static char At(string s, int i) => i < s.Length ? s[i] : '\0';
    static bool IsWordChar(char c) => char.IsLetterOrDigit(c) || c == '_' || c == '$' || c == '#';

    /// <summary>Nests the tokens into parenthesised groups, and drops "dbo." prefixes.</summary>
    static List<object> Nest(List<Tok> toks, ref int pos)
    {
        var items = new List<object>();
        while (pos < toks.Count)
        {
            var t = toks[pos++];
            if (t.Kind == K.RParen) return items;
            if (t.Kind == K.LParen) items.Add(new Group(Nest(toks, ref pos)));
            else if ((t.Is("dbo") || t.Is("`dbo`")) && pos < toks.Count && toks[pos].Kind == K.Dot) pos++;
            else items.Add(t);
        }
        return items;
    }

    static IEnumerable<List<object>> SplitStatements(List<object> items)
    {
        var cur = new List<object>();
        string kind = null;
        bool bodySeen = false;
        Tok prev = null;
        foreach (var item in items)
        {
            if (item is Tok t && t.Kind == K.Semi)
            {
                yield return cur;
                cur = new List<object>(); kind = null; prev = null; bodySeen = false;
                continue;
            }
            if (item is Tok w && w.IsAny(StatementStarts) && kind != null && !Continues(kind, w, prev, ref bodySeen))
            {
                yield return cur;
                cur = new List<object>(); kind = null; prev = null; bodySeen = false;
            }
            cur.Add(item);
            if (item is Tok s && s.Kind == K.Space) continue;
            if (item is Tok v && v.Is("VALUES")) bodySeen = true;
            if (kind == null) kind = item is Tok k && k.Kind == K.Ident ? k.Text.ToUpperInvariant() : "?";
            prev = item as Tok;
        }
        yield return cur;
    }

    /// <summary>Whether a statement keyword continues the current statement instead of starting one.</summary>
    static bool Continues(string kind, Tok word, Tok prev, ref bool bodySeen)
    {
        if (kind is "CREATE" or "ALTER" or "DROP" or "GRANT") return true;
        if (word.Is("WITH") || word.Is("REPLACE")) return true;  // table hints, REPLACE() the function
        if (word.Is("SELECT") && prev != null && (prev.Is("UNION") || prev.Is("ALL") || prev.Is("EXCEPT") || prev.Is("INTERSECT")))
            return true;
        // INSERT ... SELECT, the SET of an UPDATE, WITH cte AS (...) SELECT; after that body a SELECT or SET starts the next statement
        if ((word.Is("SELECT") && kind == "INSERT" || word.Is("SET") && kind == "UPDATE" || kind == "WITH") && !bodySeen) { bodySeen = true; return true; }
        return false;
    }

    static string Flatten(IEnumerable<object> items)
    {
        var sb = new StringBuilder();
        foreach (var item in items)
        {
            if (item is Tok t) sb.Append(t.Text);
            else sb.Append('(').Append(Flatten(((Group)item).Items)).Append(')');
        }
        return sb.ToString();
    }

    // ------------------------------------------------------------------ statements

    static string TranslateStatement(List<object> items)
    {
        string limit = null;
        // SELECT [DISTINCT] TOP n ... -> SELECT ... LIMIT n
        int sel = NextSig(items, -1);
        if (sel >= 0 && items[sel] is Tok s && s.Is("SELECT"))
        {
            int i = NextSig(items, sel);
            if (i >= 0 && items[i] is Tok d && (d.Is("DISTINCT") || d.Is("ALL"))) i = NextSig(items, i);
            // Only a SELECT's own TOP is moved to LIMIT. TOP in UPDATE, DELETE or INSERT, and the
            // PERCENT or WITH TIES after TOP n, are passed through as they are.
            if (i >= 0 && items[i] is Tok top && top.Is("TOP"))
            {
                int n = NextSig(items, i);
                limit = items[n] is Group g ? Flatten(g.Items).Trim() : ((Tok)items[n]).Text;
                items.RemoveRange(i, n - i + 1);
            }
        }
        Rewrite(items);
        string sql = Flatten(items).Trim();
        return limit == null ? sql : sql + " LIMIT " + limit;
    }

    static int NextSig(List<object> items, int i)
    {
        for (i++; i < items.Count; i++)
            if (!(items[i] is Tok t && t.Kind == K.Space)) return i;
        return -1;
    }

    /// <summary>Expression rewrites, innermost groups first.</summary>
    static void Rewrite(List<object> items)
    {
        foreach (var g in items.OfType<Group>()) Rewrite(g.Items);
        for (int i = 0; i < items.Count; i++)
        {
            if (items[i] is not Tok t) continue;
            var args = i + 1 < items.Count ? items[i + 1] as Group : null;
            // In MariaDB, ROW_COUNT() is -1 after a SELECT, while SQL Server's @@ROWCOUNT there
            // counts the rows selected.
            if (t.Kind == K.Var && t.Text.Equals("@@ROWCOUNT", StringComparison.OrdinalIgnoreCase)) t.Text = "ROW_COUNT()";
            if (args == null || t.Kind != K.Ident) continue;
            // IFNULL does not take the first argument's type as T-SQL ISNULL does, so a longer
            // replacement is not cut to the column's length.
            if (t.Is("ISNULL")) t.Text = "IFNULL";
            else if (t.Is("GETDATE")) { t.Text = "NOW"; args.Items = new List<object> { new Tok(K.Num, "3") }; }
            else if (t.Is("SCOPE_IDENTITY")) t.Text = "LAST_INSERT_ID";
            else if (t.Is("DATEDIFF"))
            {
                var a = SplitArgs(args.Items);
                string part = a.Count == 3 ? Flatten(a[0]).Trim() : "";
                // Only the day parts d, dd and day are rewritten; MariaDB's DATEDIFF(b, a) counts
                // the days from a to b, hence the swap. Any other datepart stays a three-argument
                // call, which MariaDB's two-argument DATEDIFF does not take.
                if (part.Equals("d", StringComparison.OrdinalIgnoreCase) || part.Equals("dd", StringComparison.OrdinalIgnoreCase)
                    || part.Equals("day", StringComparison.OrdinalIgnoreCase))
                    args.Items = a[2].Append(new Tok(K.Comma, ",")).Concat(a[1]).ToList();
            }
        }
        RewriteConcat(items);
    }

    static List<List<object>> SplitArgs(List<object> items)
    {
        var args = new List<List<object>> { new() };
        foreach (var item in items)
        {
            if (item is Tok t && t.Kind == K.Comma) args.Add(new List<object>());
            else args[^1].Add(item);
        }
        return args;
    }

    /// <summary>a + b + c, where an operand is a string (a literal, a function of one, a CASE giving one) -> CONCAT(a, b, c).</summary>
    static void RewriteConcat(List<object> items)
    {
        for (int i = 0; i < items.Count; i++)
        {
            if (items[i] is Tok sp && sp.Kind == K.Space) continue;
            int end = OperandEnd(items, i);
            if (end < 0) continue;
            var operands = new List<(int Start, int End)> { (i, end) };
            while (true)
            {
                int plus = NextSig(items, end - 1);
                if (plus < 0 || !(items[plus] is Tok p && p.Kind == K.Op && p.Text == "+")) break;
                int next = NextSig(items, plus);
                int nextEnd = next < 0 ? -1 : OperandEnd(items, next);
                if (nextEnd < 0) break;
                operands.Add((next, nextEnd));
                end = nextEnd;
            }
            var parts = operands.Select(o => items.GetRange(o.Start, o.End - o.Start)).ToList();
            // A string + is found only by its operands' form, not their types, so two string
            // columns joined with + stay an addition in MariaDB.
            if (operands.Count > 1 && parts.Any(IsString) && !parts.Any(IsNumber))
            {
                string concat = "CONCAT(" + string.Join(", ", parts.Select(p => Flatten(p).Trim())) + ")";
                items.RemoveRange(i, end - i);
                items.Insert(i, new Tok(K.Ident, concat));
            }
            else if (operands.Count > 1 || !(items[i] is Tok c && c.Is("CASE"))) i = end - 1;   // a lone CASE: look inside it
        }
    }

    /// <summary>The end (exclusive) of the operand that starts at i, or -1 if none starts there.</summary>
    static int OperandEnd(List<object> items, int i)
    {
        if (items[i] is Group) return i + 1;
        var t = (Tok)items[i];
        if (t.Is("CASE"))
        {
            int depth = 0;
            for (int j = i; j < items.Count; j++)
            {
                if (items[j] is Tok c && c.Is("CASE")) depth++;
                else if (items[j] is Tok e && e.Is("END") && --depth == 0) return j + 1;
            }
            return -1;
        }
        if (t.Kind is K.Str or K.Num or K.Var) return i + 1;
        if (t.Kind != K.Ident || t.IsAny(StatementStarts) || IsKeyword(t)) return -1;
        int end = i + 1;
        while (end + 1 < items.Count && items[end] is Tok dot && dot.Kind == K.Dot && items[end + 1] is Tok n && n.Kind == K.Ident) end += 2;
        if (end < items.Count && items[end] is Group) end++;
        return end;
    }

    static readonly HashSet<string> Keywords = new(StringComparer.OrdinalIgnoreCase)
    {
        "FROM", "WHERE", "AND", "OR", "NOT", "AS", "ON", "IN", "IS", "NULL", "LIKE", "BETWEEN", "THEN", "ELSE", "WHEN",
        "END", "ORDER", "GROUP", "BY", "HAVING", "VALUES", "INTO", "JOIN", "LEFT", "RIGHT", "INNER", "OUTER", "UNION",
        "DISTINCT", "TOP", "ASC", "DESC", "EXISTS"
    };

    static bool IsKeyword(Tok t) => t.IsAny(Keywords);

    static bool IsString(List<object> operand)
    {
        var sig = operand.Where(x => !(x is Tok t && t.Kind == K.Space)).ToList();
        if (sig.Count == 1 && sig[0] is Tok only) return only.Kind == K.Str;
        if (sig[0] is Tok c && c.Is("CASE"))   // a string after THEN or ELSE
            return sig.Zip(sig.Skip(1)).Any(p => p.First is Tok a && (a.Is("THEN") || a.Is("ELSE")) && p.Second is Tok { Kind: K.Str });
        // a function call with a string literal argument, e.g. ISNULL(LastName, '')
        return sig[^1] is Group g && SplitArgs(g.Items).Any(a => a.Where(x => !(x is Tok t && t.Kind == K.Space)).ToList() is [Tok { Kind: K.Str }]);
    }

    static bool IsNumber(List<object> operand) => operand.Count == 1 && operand[0] is Tok t && t.Kind == K.Num;

    // ------------------------------------------------------------------ procedure calls

    /// <summary>EXEC name arg, @p = arg ... (or a bare "name arg ...") -> CALL name(args in declared order).</summary>
    static string TranslateCall(List<object> items, Func<string, IList<ProcParam>> procParams)
    {
        int i = NextSig(items, -1);
        if (((Tok)items[i]).Is("EXEC") || ((Tok)items[i]).Is("EXECUTE")) i = NextSig(items, i);
        if (i < 0 || items[i] is not Tok nameTok || nameTok.Kind != K.Ident)
            throw new TSqlException(102, "Incorrect syntax near 'EXEC'.");
        var name = new StringBuilder(nameTok.Text);
        i++;
        while (i + 1 < items.Count && items[i] is Tok dot && dot.Kind == K.Dot && items[i + 1] is Tok part && part.Kind == K.Ident)
        {
            name.Append('.').Append(part.Text);
            i += 2;
        }
        string proc = ProcName(name.ToString());
        var decl = procParams(proc) ?? throw new TSqlException(2812, $"Could not find stored procedure '{proc}'.");

        // A parameter that the call leaves out gets NULL, not its declared default. SQL Server's
        // error for a missing required parameter is never raised.
        var values = Enumerable.Repeat("NULL", decl.Count).ToArray();
        var rest = items.Skip(i).ToList();
        if (NextSig(rest, -1) >= 0)
        {
            int position = 0;
            foreach (var arg in SplitArgs(rest))
            {
                var a = arg.Where(x => !(x is Tok t && t.Kind == K.Space)).ToList();
                if (a.Count > 0 && a[^1] is Tok o && (o.Is("OUTPUT") || o.Is("OUT"))) arg.Remove(a[^1]);
                int index = position++;
                if (a.Count >= 3 && a[0] is Tok v && v.Kind == K.Var && a[1] is Tok eq && eq.Text == "=")
                {
                    index = FindParam(decl, v.Text);
                    if (index < 0) throw new TSqlException(8145, $"{v.Text} is not a parameter for procedure {proc}.");
                    arg.RemoveRange(0, arg.IndexOf(eq) + 1);
                }
                if (index >= decl.Count)
                    throw new TSqlException(8144, $"Procedure or function {proc} has too many arguments specified.");
                Rewrite(arg);
                values[index] = Flatten(arg).Trim();
            }
        }
        return $"CALL `{proc}`({string.Join(", ", values)})";
    }
}
