// Part of the SQL Server stand-in (not SQL Server): turns the T-SQL that the Orcamento plug-in
// sends into SQLite's dialect. Only what that code sends is translated.
using System.Collections.Generic;
using System.Text;
using System.Text.RegularExpressions;

static class TSql
{
    /// <summary>Splits a batch into statements at semicolons outside quotes and brackets.</summary>
    public static List<string> Statements(string batch)
    {
        var list = new List<string>();
        var current = new StringBuilder();
        char quote = '\0';
        for (int i = 0; i < batch.Length; i++)
        {
            char c = batch[i];
            if (quote != '\0') { if (c == quote) quote = '\0'; }
            else if (c == '-' && i + 1 < batch.Length && batch[i + 1] == '-')
            {
                while (i < batch.Length && batch[i] != '\n') i++;   // a -- comment
                continue;
            }
            else if (c == '\'' || c == '"') quote = c;
            else if (c == '[') quote = ']';
            else if (c == ';') { Add(list, current); continue; }
            current.Append(c);
        }
        Add(list, current);
        return list;
    }

    static void Add(List<string> list, StringBuilder sql)
    {
        if (sql.ToString().Trim().Length > 0) list.Add(Translate(sql.ToString()));
        sql.Clear();
    }

    public static string Translate(string sql)
    {
        // The dbo. schema: SQLite has one schema per file.
        sql = Regex.Replace(sql, @"(\[dbo\]|\bdbo)\s*\.\s*", "", RegexOptions.IgnoreCase);
        // CAST(x AS numeric(p,s)) rounds half away from zero to s places, as round() does.
        sql = Regex.Replace(sql, @"\bcast\s*\(\s*([^()]+?)\s+as\s+numeric\s*\(\s*\d+\s*,\s*(\d+)\s*\)\s*\)",
                            "round($1, $2)", RegexOptions.IgnoreCase);
        // UPDATE t SET ... FROM t INNER JOIN u ON c  =>  UPDATE t SET ... FROM u WHERE c
        var update = Regex.Match(sql, @"^\s*update\s+(\S+)", RegexOptions.IgnoreCase);
        if (update.Success)
            sql = Regex.Replace(sql, @"\bfrom\s+" + Regex.Escape(update.Groups[1].Value) + @"\s+inner\s+join\s+(\S+)\s+on\b",
                                "FROM $1 WHERE", RegexOptions.IgnoreCase);
        return sql;
    }
}
