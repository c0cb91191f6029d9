// Stand-in for SQL Server (see Program.cs): the T-SQL the programs send, turned into SQLite's. Their statements
// (checked by running every one the code holds) are plain SELECT/INSERT/UPDATE/DELETE with [names],
// 'literals' and @variables, which SQLite takes as they are, but for two things. Variables: T-SQL's names
// ignore case, each becomes @p0, @p1 ... bound to the RPC's value, and one that no parameter declares is
// refused as SQL Server refuses it. Division: the code divides decimal columns (004's unit value), which
// SQL Server divides exactly, while SQLite divides two whole numbers as integers; "a / b" becomes
// "a * 1.0 / b".
using System;
using System.Collections.Generic;
using System.Text;

namespace SqlServer
{
    static class TSql
    {
        /// <summary>The end of a 'literal', [name] or "name" that starts at i; i when none starts there.</summary>
        static int SkipQuoted(string sql, int i)
        {
            char c = sql[i];
            if (c == '\'' || c == '"' || c == '[')
            {
                char close = c == '[' ? ']' : c;
                int j = i + 1;
                while (j < sql.Length)
                {
                    if (sql[j] == close)
                    {
                        if (j + 1 < sql.Length && sql[j + 1] == close) { j += 2; continue; }
                        return j + 1;
                    }
                    j++;
                }
                return sql.Length;
            }
            return i;
        }

        /// <summary>The statement's first keyword in upper case (after any opening parenthesis).</summary>
        public static string FirstWord(string statement)
        {
            int i = 0;
            while (i < statement.Length && (char.IsWhiteSpace(statement[i]) || statement[i] == '(')) i++;
            int j = i;
            while (j < statement.Length && char.IsLetter(statement[j])) j++;
            return statement.Substring(i, j - i).ToUpperInvariant();
        }

        /// <summary>The statement for SQLite, with each @variable as @pN and its value in values[N].</summary>
        public static string ToSqlite(string statement, IDictionary<string, object> parameters, List<object> values)
        {
            var sb = new StringBuilder(statement.Length + 16);
            var numbers = new Dictionary<string, int>(StringComparer.OrdinalIgnoreCase);
            int i = 0;
            while (i < statement.Length)
            {
                int end = SkipQuoted(statement, i);
                if (end > i)
                {
                    sb.Append(statement, i, end - i);
                    i = end;
                    continue;
                }
                char c = statement[i];
                if (c == '@' && i + 1 < statement.Length && IsNameChar(statement[i + 1]))
                {
                    int j = i + 1;
                    while (j < statement.Length && IsNameChar(statement[j])) j++;
                    string name = statement.Substring(i, j - i);
                    int n;
                    if (!numbers.TryGetValue(name, out n))
                    {
                        object value;
                        if (!parameters.TryGetValue(name, out value))
                            throw new SqlError(137, "Must declare the scalar variable \"" + name + "\".", 15);
                        n = values.Count;
                        numbers[name] = n;
                        values.Add(value);
                    }
                    sb.Append("@p").Append(n);
                    i = j;
                    continue;
                }
                if (c == '/') sb.Append("* 1.0 ");
                sb.Append(c);
                i++;
            }
            return sb.ToString();
        }

        static bool IsNameChar(char c)
        {
            return char.IsLetterOrDigit(c) || c == '_' || c == '@' || c == '#' || c == '$';
        }
    }
}
