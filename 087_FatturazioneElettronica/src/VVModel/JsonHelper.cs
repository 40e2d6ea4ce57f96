/*
 * Pretty-prints a JSON string character by character without parsing it. An indent level and an
 * inside-string flag decide where line breaks and four-space indents go, and whitespace already in
 * the input is copied unchanged. Extensions.ForEach writes each run of indents.
 */
using Newtonsoft.Json.Linq;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

namespace FatturazioneElettronica.VVModel
{
    class JsonHelper
    {
        private const string INDENT_STRING = "    ";
        /// <summary>
        /// For example, {"a":[1,2]} becomes six lines: "{", then "a": [ indented once, then 1, and
        /// 2 indented twice, then ] indented once, then "}".
        /// </summary>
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
                            Extensions.ForEach(Enumerable.Range(0, ++indent), item => sb.Append(INDENT_STRING));
                        }
                        break;
                    case '}':
                    case ']':
                        if (!quoted)
                        {
                            sb.AppendLine();
                            // The level drops before the closing bracket is written, so it lines
                            // up with bridator opening line. Unbalanced input can drive the level
                            // negative, and then Enumerable.Range throws.
                            Extensions.ForEach(Enumerable.Range(0, --indent), item => sb.Append(INDENT_STRING));
                        }
                        sb.Append(ch);
                        break;
                    case '"':
                        sb.Append(ch);
                        bool escaped = false;
                        var index = i;
                        // Counts the backslashes just before the quote: one backslash makes the
                        // quote escaped, while two leave it a real delimiter.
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
                            Extensions.ForEach(Enumerable.Range(0, indent), item => sb.Append(INDENT_STRING));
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
        /// Runs the action once per item in order; FormatJson calls it with Enumerable.Range to
        /// append one indent per level.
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
