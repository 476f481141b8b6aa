// Stand-in for TX Text Control: reads and writes the RTF of a document. RTF fields (\field with
// \fldinst and \fldrslt), tables (\trowd ... \cell ... \row) and headers/footers are turned into
// markers in the text the RichTextBox loads, and back again on save.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;

namespace TXTextControl
{
    internal class ParsedRtf
    {
        public string Body;
        public readonly Dictionary<string, Span> Spans = new Dictionary<string, Span>();
        public readonly Dictionary<HeaderFooterType, string> Headers = new Dictionary<HeaderFooterType, string>();
    }

    internal static class RtfFormat
    {
        private const string BinaryHeader = "TXSI1\n";
        private static readonly Regex Mark = new Regex(@"~([\[\]])([FT])(\d+)~");
        private static readonly Regex Word = new Regex(@"\\[a-z]+-?\d* ?|\\'[0-9a-f]{2}", RegexOptions.IgnoreCase);

        /// <summary>
        /// The binary form in this stub is just the RTF as UTF-8 behind a short header, not TX Text
        /// Control's own internal format.
        /// </summary>
        public static byte[] ToBinary(string rtf) => Encoding.UTF8.GetBytes(BinaryHeader + rtf);
        public static string FromBinary(byte[] data)
        {
            string s = Encoding.UTF8.GetString(data);
            return s.StartsWith(BinaryHeader) ? s.Substring(BinaryHeader.Length) : s;
        }
        public static List<Match> Marks(string text) => Mark.Matches(text).Cast<Match>().ToList();

        /// <summary>Index just past the group that opens at start.</summary>
        private static int GroupEnd(string s, int start)
        {
            int depth = 0;
            for (int i = start; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '\\') { i++; continue; }
                if (c == '{') depth++;
                else if (c == '}' && --depth == 0) return i + 1;
            }
            return s.Length;
        }
        private static string Group(string s, string opener)
        {
            int i = Regex.Match(s, Regex.Escape(opener) + "(?![a-z])").Index;
            if (i <= 0 && !s.StartsWith(opener)) return null;
            return s.Substring(i, GroupEnd(s, i) - i);
        }
        private static string Inner(string group, string opener) => group.Substring(opener.Length, group.Length - opener.Length - 1);

        /// <summary>Plain text of an RTF fragment: groups dropped, control words dropped, escapes undone.</summary>
        private static string Plain(string s)
        {
            var sb = new StringBuilder();
            int depth = 0;
            for (int i = 0; i < s.Length; i++)
            {
                char c = s[i];
                if (c == '{') { depth++; continue; }
                if (c == '}') { depth--; continue; }
                if (depth > 0 || c == '\r' || c == '\n') continue;
                if (c == '\\' && i + 1 < s.Length && "\\{}".IndexOf(s[i + 1]) >= 0) { sb.Append(s[++i]); continue; }
                if (c == '\\') { var m = Word.Match(s, i); if (m.Success && m.Index == i) { i += m.Length - 1; continue; } }
                sb.Append(c);
            }
            return sb.ToString();
        }
        public static string Escape(string s)
        {
            var sb = new StringBuilder();
            foreach (char c in s)
            {
                if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                else if (c == '\n') sb.Append("\\par ");
                else if (c == '\t') sb.Append("\\tab ");
                else if (c > 127) sb.Append("\\u").Append((int)(short)c).Append('?');
                else sb.Append(c);
            }
            return sb.ToString();
        }
        private static List<string> Tokens(string s) =>
            Regex.Matches(s, "\"[^\"]*\"|\\S+").Cast<Match>().Select(m => m.Value).ToList();

        public static ParsedRtf Parse(string rtf, LoadSettings settings)
        {
            var doc = new ParsedRtf();
            if (!rtf.TrimStart().StartsWith("{\\rtf")) rtf = "{\\rtf1 " + Escape(rtf) + "}";
            string tables = (Group(rtf, "{\\fonttbl") ?? "") + (Group(rtf, "{\\colortbl") ?? "");
            var head = new Regex(@"\{\\(header|footer)([lrf]?)(?![a-z])");
            for (var m = head.Match(rtf); m.Success; m = head.Match(rtf))
            {
                int end = GroupEnd(rtf, m.Index);
                var type = m.Groups[1].Value == "header"
                    ? (m.Groups[2].Value == "f" ? HeaderFooterType.FirstPageHeader : HeaderFooterType.Header)
                    : (m.Groups[2].Value == "f" ? HeaderFooterType.FirstPageFooter : HeaderFooterType.Footer);
                string body = rtf.Substring(m.Index + m.Length, end - m.Index - m.Length - 1);
                doc.Headers[type] = "{\\rtf1" + tables + (body.StartsWith(" ") ? body.Substring(1) : body) + "}";
                rtf = rtf.Remove(m.Index, end - m.Index);
            }
            int n = 0;
            var field = new Regex(@"\{\\field(?![a-z])");
            for (var m = field.Match(rtf); m.Success; m = field.Match(rtf, m.Index + 1))
            {
                int end = GroupEnd(rtf, m.Index);
                string g = rtf.Substring(m.Index, end - m.Index);
                string inst = Group(g, "{\\*\\fldinst") ?? "";
                string rslt = Group(g, "{\\fldrslt");
                string content = rslt == null ? "" : Inner(rslt, "{\\fldrslt");
                if (content.StartsWith(" ")) content = content.Substring(1);
                var words = Tokens(Plain(inst.Length > 0 ? Inner(inst, "{\\*\\fldinst") : ""));
                string type = words.Count > 0 ? words[0] : "";
                string repl = "{" + content + "}";
                var names = settings?.ApplicationFieldTypeNames;
                if (type.Length > 0 && (names == null || names.Contains(type)))
                {
                    var ps = words.Skip(1).ToList();
                    string ff = Group(inst, "{\\*\\ffdata");
                    if (ff != null) ps = FormParameters(ff);
                    string key = "F" + n++;
                    doc.Spans[key] = new ApplicationField(settings?.ApplicationFieldFormat ?? ApplicationFieldFormat.MSWord, type, "", ps.ToArray());
                    repl = "~[" + key + "~" + repl + "~]" + key + "~";
                }
                rtf = rtf.Substring(0, m.Index) + repl + rtf.Substring(end);
            }
            // Tables become tab-separated lines between markers, so in this stub a table's cells
            // are plain text in the control, unlike TX Text Control, which keeps them as a real
            // table.
            rtf = ParseTables(rtf, doc);
            doc.Body = rtf;
            return doc;
        }

        /// <summary>A form field's data as "w:name=...", "w:default=...", "w:result=...", "w:listEntry=..." parameters.</summary>
        private static List<string> FormParameters(string ff)
        {
            var ps = new List<string>();
            string Val(string opener) { var g = Group(ff, opener); return g == null ? null : Plain(Inner(g, opener)).Trim(); }
            string name = Val("{\\*\\ffname");
            if (name != null) ps.Add("w:name=" + name);
            var def = Regex.Match(ff, @"\\ffdefres(\d+)");
            string deftext = Val("{\\*\\ffdeftext");
            if (def.Success) ps.Add("w:default=" + def.Groups[1].Value);
            else if (deftext != null) ps.Add("w:default=" + deftext);
            var res = Regex.Match(ff, @"\\ffres(\d+)");
            if (res.Success) ps.Add("w:result=" + res.Groups[1].Value);
            foreach (Match l in Regex.Matches(ff, @"\{\\\*\\ffl ([^}]*)\}")) ps.Add("w:listEntry=" + Plain(l.Groups[1].Value));
            return ps;
        }

        private static string ParseTables(string rtf, ParsedRtf doc)
        {
            var trowd = new Regex(@"\\trowd(?![a-z])");
            var row = new Regex(@"\\row(?![a-z])");
            var cell = new Regex(@"\\cell(?![a-z]) ?");
            int n = 0;
            for (var m = trowd.Match(rtf); m.Success; m = trowd.Match(rtf))
            {
                int start = m.Index, end = start, p = start;
                var sb = new StringBuilder();
                while (true)
                {
                    var r = row.Match(rtf, p);
                    if (!r.Success) break;
                    string seg = rtf.Substring(p, r.Index - p);
                    var cells = cell.Matches(seg).Cast<Match>().ToList();
                    if (cells.Count > 0) seg = seg.Remove(cells.Last().Index, cells.Last().Length);
                    sb.Append(cell.Replace(seg.Replace("\\trowd", "\\trowdx"), "\\tab ")).Append("\\par ");
                    end = p = r.Index + r.Length;
                    var next = trowd.Match(rtf, p);
                    if (!next.Success || Plain(rtf.Substring(p, next.Index - p).Replace("{", "").Replace("}", "")).Trim().Length > 0) break;
                    p = next.Index;
                }
                if (end == start) break;
                var id = new Regex(@"\{\\\*\\txtableid (\d+)\}\s*$").Match(rtf.Substring(0, start));
                string key = "T" + n++;
                var cellx = Regex.Matches(rtf.Substring(start, row.Match(rtf, start).Index - start), @"\\cellx(\d+)").Cast<Match>();
                doc.Spans[key] = new Table { ID = id.Success ? int.Parse(id.Groups[1].Value) : 0, CellX = cellx.Select(x => int.Parse(x.Groups[1].Value)).ToArray() };
                if (id.Success) start = id.Index;
                rtf = rtf.Substring(0, start) + "~[" + key + "~" + sb + "~]" + key + "~" + rtf.Substring(end);
            }
            return rtf;
        }

        /// <summary>RTF with span markers (from TextControl.WithMarks) written as fields, tables and headers.</summary>
        public static string Write(string rtf, IEnumerable<Span> spans, string headers)
        {
            var byKey = spans.Where(s => s.Key != null).ToDictionary(s => s.Key);
            var starts = Mark.Matches(rtf).Cast<Match>().Where(m => m.Groups[1].Value == "[").Reverse().ToList();
            foreach (var m in starts)
            {
                string key = m.Groups[2].Value + m.Groups[3].Value;
                string close = "~]" + key + "~";
                int at = rtf.IndexOf(m.Value, StringComparison.Ordinal);
                int end = rtf.IndexOf(close, at, StringComparison.Ordinal);
                if (at < 0 || end < 0 || !byKey.TryGetValue(key, out var s)) continue;
                string content = rtf.Substring(at + m.Length, end - at - m.Length);
                string repl = s is Table t ? TableRtf(t, content) : s is ApplicationField f ? FieldRtf(f, content) : content;
                rtf = rtf.Substring(0, at) + repl + rtf.Substring(end + close.Length);
            }
            if (!string.IsNullOrEmpty(headers))
            {
                string after = Group(rtf, "{\\colortbl") ?? Group(rtf, "{\\fonttbl");
                int at = after == null ? rtf.IndexOf(' ') + 1 : rtf.IndexOf(after, StringComparison.Ordinal) + after.Length;
                rtf = rtf.Insert(at, headers);
            }
            return rtf;
        }

        private static string FieldRtf(ApplicationField f, string content)
        {
            var inst = new StringBuilder(f.TypeName);
            var ps = f.Parameters ?? new string[0];
            if (ps.Any(p => p.StartsWith("w:")))
            {
                string V(string k) => ps.Where(p => p.StartsWith(k + "=")).Select(p => p.Substring(k.Length + 1)).FirstOrDefault();
                inst.Append("{\\*\\ffdata");
                if (V("w:result") != null) inst.Append("\\ffres").Append(V("w:result"));
                if (f.TypeName == "FORMCHECKBOX") inst.Append("\\ffdefres").Append(V("w:default") == "1" ? "1" : "0");
                if (V("w:name") != null) inst.Append("{\\*\\ffname ").Append(Escape(V("w:name"))).Append('}');
                if (f.TypeName != "FORMCHECKBOX" && V("w:default") != null) inst.Append("{\\*\\ffdeftext ").Append(Escape(V("w:default"))).Append('}');
                foreach (var l in ps.Where(p => p.StartsWith("w:listEntry="))) inst.Append("{\\*\\ffl ").Append(Escape(l.Substring(12))).Append('}');
                inst.Append('}');
            }
            else foreach (var p in ps) inst.Append(' ').Append(Escape(p));
            return "{\\field{\\*\\fldinst " + inst + "}{\\fldrslt " + content + "}}";
        }

        private static string TableRtf(Table t, string content)
        {
            int cols = Math.Max(1, t.ColCount);
            var rows = Regex.Split(content, @"\\par(?![a-z]) ?\r?\n?").ToList();
            if (rows.Count > 1 && Plain(rows.Last()).Trim().Length == 0) rows.RemoveAt(rows.Count - 1);
            var sb = new StringBuilder("{\\*\\txtableid " + t.ID + "}");
            foreach (var r in rows)
            {
                sb.Append("\\trowd");
                for (int c = 1; c <= cols; c++) sb.Append("\\cellx").Append(t.CellX.Length == cols ? t.CellX[c - 1] : c * 9000 / cols);
                string cells = Regex.Replace(r, @"\\tab(?![a-z]) ?", "\\cell ").Replace("\t", "\\cell ").Replace("\\pard", "\\pard\\intbl");
                sb.Append("\\intbl ").Append(cells).Append("\\cell\\row\n");
            }
            return sb.Append("\\pard ").ToString();
        }
    }
}
