/*
 * Pretty-prints a JSON string in one pass over its characters, tracking the nesting depth and
 * whether the scan is inside a string literal. Outside strings, opening brackets and commas start
 * a new line indented four spaces per level, closing brackets go on their own line one level
 * shallower, and colons get a trailing space. Whitespace already in the input is copied as is, so
 * formatted input gains extra blanks; an empty string returns empty.
 */
using System;
using System.Linq;
using System.Text;

namespace LibreriaStampe.RegistratoreCassa
{
    internal class JsonHelper
    {
        private const string INDENT_STRING = "    ";
        public static string FormatJson(string str)
        {
            int indent = 0;
            var quoted = false;
            var sb = new StringBuilder();
            for (var i = 0; i < str.Length; i++)
            {
                var ch = str[i];
                switch (ch)
                {
                    // The depth rises before the indent is written, so contents sit one level
                    // deeper: {"a":1} becomes {, then "a": 1 indented by four spaces, then } on
                    // its own line.
                    case '{':
                    case '[':
                        sb.Append(ch);
                        if (!quoted)
                        {
                            sb.AppendLine();
                            Enumerable.Range(0, ++indent).ForEach(item => sb.Append(INDENT_STRING));
                        }
                        break;
                    case '}':
                    case ']':
                        // More closing brackets than opening ones drive the depth below zero, and
                        // Enumerable.Range then throws ArgumentOutOfRangeException.
                        if (!quoted)
                        {
                            sb.AppendLine();
                            // The level drops before the closing bracket is written, so it lines
                            // up with bridator opening bracket.
                            Enumerable.Range(0, --indent).ForEach(item => sb.Append(INDENT_STRING));
                        }
                        sb.Append(ch);
                        break;
                    case '"':
                        sb.Append(ch);
                        // A quote counts as escaped only after an odd run of backslashes: for \"
                        // the one backslash sets escaped, but for \\" the two cancel out, so the
                        // quote still toggles the string state.
                        bool escaped = false;
                        var index = i;
                        while (index > 0 && str[--index] == '\\')
                            escaped = !escaped;
                        if (!escaped)
                            quoted = !quoted;
                        break;
                    case ',':
                        sb.Append(ch);
                        // Commas inside string values stay on the same line, because the line
                        // break applies only outside quotes.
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
}
