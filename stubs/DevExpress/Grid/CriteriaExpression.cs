// Stands in for the part of DevExpress's criteria language that the program's grid columns give as their
// UnboundExpression: string constants in apostrophes, [Field] references to the row's fields, the = (==)
// comparison and the functions Iif, GetDate, LocalDateTimeToday and IsThisWeek.
using System;
using System.Collections.Generic;
using System.Globalization;

namespace DevExpress.XtraGrid.Columns
{
    /// <summary>An expression parsed once into a function of a row's field reader.</summary>
    internal static class CriteriaExpression
    {
        public static Func<Func<string, object>, object> Parse(string text)
        {
            int pos = 0;
            var e = Comparison(text, ref pos);
            if (Skip(text, ref pos) < text.Length) throw Error(text, pos);
            return e;
        }

        static int Skip(string s, ref int pos) { while (pos < s.Length && char.IsWhiteSpace(s[pos])) pos++; return pos; }

        static FormatException Error(string s, int pos) { return new FormatException("Unbound expression not understood at " + pos + ": " + s); }

        // Comparison: Operand [ (= | ==) Operand ]; equal values give True.
        static Func<Func<string, object>, object> Comparison(string s, ref int pos)
        {
            var left = Operand(s, ref pos);
            if (Skip(s, ref pos) >= s.Length || s[pos] != '=') return left;
            pos += pos + 1 < s.Length && s[pos + 1] == '=' ? 2 : 1;
            var right = Operand(s, ref pos);
            return row => { object a = left(row), b = right(row); return a != null && b != null && a.Equals(b); };
        }

        static Func<Func<string, object>, object> Operand(string s, ref int pos)
        {
            Skip(s, ref pos);
            if (pos >= s.Length) throw Error(s, pos);
            if (s[pos] == '\'')
            {
                var text = new System.Text.StringBuilder();
                for (pos++; ; pos++)
                {
                    if (pos >= s.Length) throw Error(s, pos);
                    if (s[pos] == '\'') { if (pos + 1 < s.Length && s[pos + 1] == '\'') pos++; else break; }
                    text.Append(s[pos]);
                }
                pos++;
                string value = text.ToString();
                return row => value;
            }
            if (s[pos] == '[')
            {
                int end = s.IndexOf(']', pos);
                if (end < 0) throw Error(s, pos);
                string field = s.Substring(pos + 1, end - pos - 1);
                pos = end + 1;
                return row => row(field);
            }
            int start = pos;
            while (pos < s.Length && char.IsLetter(s[pos])) pos++;
            string name = s.Substring(start, pos - start);
            if (name.Length == 0 || Skip(s, ref pos) >= s.Length || s[pos] != '(') throw Error(s, start);
            var args = new List<Func<Func<string, object>, object>>();
            pos++;
            if (Skip(s, ref pos) < s.Length && s[pos] == ')') pos++;
            else
                for (;;)
                {
                    args.Add(Comparison(s, ref pos));
                    if (Skip(s, ref pos) >= s.Length) throw Error(s, pos);
                    if (s[pos++] == ')') break;
                    if (s[pos - 1] != ',') throw Error(s, pos - 1);
                }
            return Function(name, args, s, start);
        }

        static Func<Func<string, object>, object> Function(string name, List<Func<Func<string, object>, object>> args, string s, int pos)
        {
            switch (name.ToLowerInvariant())
            {
                // Iif(Condition1, Value1, ..., ConditionN, ValueN, DefaultValue): the value of the first true condition.
                case "iif" when args.Count >= 3 && args.Count % 2 == 1:
                    return row =>
                    {
                        for (int i = 0; i + 1 < args.Count; i += 2)
                            if (args[i](row) is bool b && b) return args[i + 1](row);
                        return args[args.Count - 1](row);
                    };
                // GetDate(DateTime): the date, with the time of day 00:00:00.
                case "getdate" when args.Count == 1:
                    return row => args[0](row) is DateTime d ? (object)d.Date : null;
                // LocalDateTimeToday(): today, 00:00:00.
                case "localdatetimetoday" when args.Count == 0:
                    return row => DateTime.Today;
                // IsThisWeek(DateTime): whether the date falls within the current week, which starts on the culture's first day.
                case "isthisweek" when args.Count == 1:
                    return row =>
                    {
                        if (!(args[0](row) is DateTime d)) return false;
                        var today = DateTime.Today;
                        var start = today.AddDays(-(((int)today.DayOfWeek - (int)CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek + 7) % 7));
                        return d >= start && d < start.AddDays(7);
                    };
            }
            throw Error(s, pos);
        }
    }
}
