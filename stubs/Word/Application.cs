// Stand-in for the Word.Application COM server (no COM and no Word here). It opens the filled form the
// code names (the forms are RTF) and answers what 004 CISLiteReader / 022 SupportNYLiteReader call:
// Documents.Open, Document.FormFields (by name and enumerated), FormField.Name/Result, Close, Quit.
// Form fields are read from the RTF: text fields give their shown result, check boxes "1"/"0",
// drop-downs the chosen entry.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Text;
using System.Text.RegularExpressions;

namespace Word
{
    [ProgId("Word.Application"), ComVisible(true)]
    public class Application
    {
        public Application() { Documents = new Documents(); }

        public Documents Documents { get; private set; }

        public void Quit(object SaveChanges = null) { Documents.Clear(); }
    }

    public class Documents : List<Document>
    {
        /// <summary>Opens an RTF form (the other Word arguments are accepted and have no effect here).</summary>
        public Document Open(object FileName, object ConfirmConversions = null, object ReadOnly = null, object AddToRecentFiles = null,
            object PasswordDocument = null, object PasswordTemplate = null, object Revert = null, object WritePasswordDocument = null,
            object WritePasswordTemplate = null, object Format = null, object Encoding = null, object Visible = null)
        {
            var doc = new Document(this, RtfForm.Read(File.ReadAllText(Convert.ToString(FileName), RtfForm.Ansi)));
            Add(doc);
            return doc;
        }
    }

    public class Document
    {
        private readonly Documents owner_;

        internal Document(Documents owner, FormFields fields) { owner_ = owner; FormFields = fields; }

        public FormFields FormFields { get; private set; }

        public void Close(object SaveChanges = null) { owner_.Remove(this); }
    }

    public class FormFields : IEnumerable
    {
        private readonly List<FormField> fields_ = new List<FormField>();

        internal void Add(FormField field) { fields_.Add(field); }

        public int Count { get { return fields_.Count; } }

        /// <summary>A field by name or by 1-based index; a name that is not there fails as in Word.</summary>
        public FormField this[object Index]
        {
            get
            {
                if (Index is string)
                {
                    var field = fields_.Find(f => string.Equals(f.Name, (string)Index, StringComparison.OrdinalIgnoreCase));
                    if (field == null) throw new COMException("The requested member of the collection does not exist.");
                    return field;
                }
                return fields_[Convert.ToInt32(Index) - 1];
            }
        }

        public IEnumerator GetEnumerator() { return fields_.GetEnumerator(); }
    }

    public class FormField
    {
        public string Name { get; internal set; }
        public string Result { get; internal set; }
    }

    /// <summary>Finds the form fields ({\*\formfield ...} inside a field) of an RTF document.</summary>
    internal static class RtfForm
    {
        internal static readonly Encoding Ansi = Encoding.GetEncoding(1252);

        internal static FormFields Read(string rtf)
        {
            var fields = new FormFields();
            int at = 0;
            while ((at = rtf.IndexOf(@"{\*\formfield", at, StringComparison.Ordinal)) >= 0)
            {
                string data = Group(rtf, at);
                at += data.Length;
                var name = Regex.Match(data, @"\\ffname\s?([^{}\\]*)");
                if (!name.Success) continue;
                int type = Number(data, "fftype", 0);
                int chosen = Number(data, "ffres", 25);
                if (chosen == 25) chosen = Number(data, "ffdefres", 0);   // 25: no result of its own, the default shows
                string result;
                if (type == 1)
                    result = chosen == 1 ? "1" : "0";
                else if (type == 2)
                {
                    var items = Regex.Matches(data, @"\\ffl\s?([^}\\]*)");
                    result = chosen < items.Count ? items[chosen].Groups[1].Value : "";
                }
                else
                {
                    int shown = rtf.IndexOf(@"{\fldrslt", at, StringComparison.Ordinal);
                    result = shown < 0 ? "" : PlainText(Group(rtf, shown));
                }
                fields.Add(new FormField { Name = name.Groups[1].Value.Trim(), Result = result });
            }
            return fields;
        }

        private static int Number(string data, string word, int otherwise)
        {
            var m = Regex.Match(data, @"\\" + word + @"(-?\d+)");
            return m.Success ? int.Parse(m.Groups[1].Value) : otherwise;
        }

        /// <summary>The brace group that starts at position start, braces included.</summary>
        private static string Group(string rtf, int start)
        {
            int depth = 0;
            for (int i = start; i < rtf.Length; i++)
            {
                if (rtf[i] == '\\') { i++; continue; }
                if (rtf[i] == '{') depth++;
                else if (rtf[i] == '}' && --depth == 0) return rtf.Substring(start, i - start + 1);
            }
            return rtf.Substring(start);
        }

        /// <summary>The text of an RTF fragment: control words and {\* ...} groups dropped, escapes resolved.</summary>
        private static string PlainText(string rtf)
        {
            var text = new StringBuilder();
            for (int i = 0; i < rtf.Length; i++)
            {
                char c = rtf[i];
                if (c == '{' && string.CompareOrdinal(rtf, i, @"{\*", 0, 3) == 0) { i += Group(rtf, i).Length - 1; continue; }
                if (c == '{' || c == '}' || c == '\r' || c == '\n') continue;
                if (c != '\\') { text.Append(c); continue; }
                if (i + 1 >= rtf.Length) break;
                char n = rtf[i + 1];
                if (n == '\\' || n == '{' || n == '}') { text.Append(n); i++; }
                else if (n == '~') { text.Append(' '); i++; }
                else if (n == '\'' && i + 3 < rtf.Length) { text.Append(Ansi.GetString(new[] { Convert.ToByte(rtf.Substring(i + 2, 2), 16) })); i += 3; }
                else
                {
                    var m = Regex.Match(rtf.Substring(i + 1), @"^([a-zA-Z]+)(-?\d+)? ?");
                    if (!m.Success) { i++; continue; }
                    if (m.Groups[1].Value == "tab") text.Append('\t');
                    if (m.Groups[1].Value == "par" || m.Groups[1].Value == "line") text.Append('\r');
                    i += m.Length;
                }
            }
            return text.ToString();
        }
    }
}
