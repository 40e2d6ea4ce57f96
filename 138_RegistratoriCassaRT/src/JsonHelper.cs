/*
 * Re-indents a JSON string by scanning it one character at a time, adding line breaks and
 * four-space indentation after opening brackets and commas and before closing brackets, plus a
 * space after colons. A quoted flag, toggled on unescaped double quotes, leaves string contents
 * untouched. The Extensions ForEach helper writes the indentation.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace RegistratoriCassaRT
{
    class JsonHelper
    {
        const string INDENT_STRING = "    ";
        public static string FormatJson(string str)
        {
            var indent = 0;
            var quoted = false;
            var sb = new StringBuilder();
            for (var i = 0; i < str.Length; i++)
            {
                var ch = str[i];
                switch (ch)
                {
                    case '{':
                    case '[':
                        sb.Append(ch);
                        if (!quoted)
                        {
                            sb.AppendLine();
                            // The depth is raised before the range is built, so a "{" at depth 0
                            // puts one indent string on the following line.
                            Enumerable.Range(0, ++indent).ForEach(item => sb.Append(INDENT_STRING));
                        }
                        break;
                    case '}':
                    case ']':
                        if (!quoted)
                        {
                            sb.AppendLine();
                            // The depth drops before the bracket is written, so it lines up with
                            // its opener; a closer without an opener makes the count negative, and
                            // Range throws.
                            Enumerable.Range(0, --indent).ForEach(item => sb.Append(INDENT_STRING));
                        }
                        sb.Append(ch);
                        break;
                    case '"':
                        sb.Append(ch);
                        bool escaped = false;
                        // Walks back over the backslashes just before the quote: an odd count
                        // marks it escaped, so \" stays inside a string while \\" ends it.
                        var index = i;
                        while (index > 0 && str[--index] == '\\')
                            escaped = !escaped;
                        if (!escaped)
                            quoted = !quoted;
                        break;
                    case ',':
                        sb.Append(ch);
                        if (!quoted)
                        {
                            sb.AppendLine();
                            Enumerable.Range(0, indent).ForEach(item => sb.Append(INDENT_STRING));
                        }
                        break;
                    case ':':
                        sb.Append(ch);
                        if (!quoted)
                            sb.Append(" ");
                        break;
                    default:
                        sb.Append(ch);
                        break;
                }
            }
            return sb.ToString();
        }
    }
    static class Extensions
    {
        /// <summary>
        /// Runs the action once per element in order; here it appends INDENT_STRING once per level.
        /// </summary>
        public static void ForEach<T>(this IEnumerable<T> ie, Action<T> action)
        {
            foreach (var i in ie)
            {
                action(i);
            }
        }
    }
}
