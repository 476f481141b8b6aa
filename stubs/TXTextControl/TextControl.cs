// Stand-in for TX Text Control: the TextControl, on a RichTextBox. It keeps fields and tables as spans of
// its text, loads and saves RTF (fields as RTF fields, tables as RTF tables), its own binary form (the
// same RTF behind a header) and PDF (through PDFsharp), appends documents and prints through a
// PrintDocument.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows.Forms;

namespace TXTextControl
{
    public class TextControl : RichTextBox
    {
        internal readonly List<Span> Spans = new List<Span>();
        private string last_ = "";
        private int quiet_;
        private TextField entered_;
        private EditMode editMode_ = EditMode.Edit;
        private int zoom_ = 100;
        private ButtonBar buttonBar_;
        private bool layoutHeld_;

        public TextControl()
        {
            HideSelection = false;
            BackColor = SystemColors.Window; // stays white when EditMode makes it read-only
            AcceptsTab = true;
            Selection = new Selection(this);
            ApplicationFields = new ApplicationFieldCollection(this);
            TextFields = new TextFieldCollection(this);
            PageNumberFields = new PageNumberFieldCollection(this);
            Tables = new TableCollection(this);
            Images = new ImageCollection(this);
            HeadersAndFooters = new HeaderFooterCollection(this);
            Sections = new SectionCollection(this);
        }

        #region Surface
        public Selection Selection { get; }
        public ApplicationFieldCollection ApplicationFields { get; }
        public TextFieldCollection TextFields { get; }
        public PageNumberFieldCollection PageNumberFields { get; }
        public TableCollection Tables { get; }
        public ImageCollection Images { get; }
        public HeaderFooterCollection HeadersAndFooters { get; }
        public SectionCollection Sections { get; }
        public ViewMode ViewMode { get; set; } = ViewMode.PageView;
        /// <summary>Page size in hundredths of an inch.</summary>
        public Size PageSize { get; set; } = new Size(850, 1100);
        public Point ScrollLocation { get; set; }

        public EditMode EditMode
        {
            get => editMode_;
            set { editMode_ = value; base.ReadOnly = value == EditMode.ReadOnly || value == EditMode.ReadAndSelect; }
        }

        public new int ZoomFactor
        {
            get => zoom_;
            set { zoom_ = value; try { base.ZoomFactor = value / 100f; } catch (Exception) { } Zoomed?.Invoke(this, EventArgs.Empty); }
        }

        public ButtonBar ButtonBar
        {
            get => buttonBar_;
            set { buttonBar_ = value; if (value != null) value.TextControl = this; }
        }

        public InputPosition InputPosition
        {
            get => new InputPosition(SelectionStart);
            set => Select(value.TextPosition, 0);
        }

        public event EventHandler Changed;
        public event EventHandler InputPositionChanged;
        public event EventHandler Zoomed;
        public event TextFieldEventHandler TextFieldEntered;
        public event TextFieldEventHandler TextFieldLeft;
        public event TextFieldEventHandler TextFieldChanged;
        public event TextFieldEventHandler TextFieldClicked;
        public event TextFieldEventHandler TextFieldDoubleClicked;

        public override string Text
        {
            get => base.Text;
            set { Spans.Clear(); Quiet(() => base.Text = value); }
        }
        /// <summary>Mono's RichTextBox counts each line break of the selection twice in its SelectionLength; the selected text has the true length.</summary>
        public new int SelectionLength { get => SelectedText.Length; set => base.SelectionLength = value; }
        public new void Clear() { Spans.Clear(); Quiet(() => base.Clear()); }
        public void ResetContents() { Clear(); HeadersAndFooters.Reset(); }

        /// <summary>Number of pages the text fills at PageSize.</summary>
        public int Pages { get { using (var bmp = new Bitmap(1, 1)) using (var g = Graphics.FromImage(bmp)) return Layout(g, PageArea(PageSize)).Count; } }
        #endregion

        #region Spans
        internal string TextOf(Span s)
        {
            string t = base.Text;
            int p = Math.Min(s.Pos, t.Length);
            return t.Substring(p, Math.Min(s.Len, t.Length - p));
        }
        internal bool Contains(Span s, int pos) => s.Pos <= pos && pos < s.End || (s is TextField && pos == s.End);

        private void Quiet(Action a)
        {
            quiet_++;
            try { a(); } finally { quiet_--; last_ = base.Text; }
        }

        /// <summary>Replaces text, moving the spans behind it; owner (a field or table) grows or shrinks with it.</summary>
        internal void ReplaceRange(int pos, int len, string text, Span owner)
        {
            bool ro = base.ReadOnly;
            int selS = SelectionStart;
            Quiet(() =>
            {
                base.ReadOnly = false;
                base.Select(pos, len);
                // Mono replaces the text, then scrolls to the caret, which fails while the window's
                // layout is not made yet (a maximized preview being loaded): the text is in by then.
                try { SelectedText = text; } catch (IndexOutOfRangeException) { }
                base.ReadOnly = ro;
                // The input position stays where it was in the text around the change.
                base.Select(selS >= pos + len ? selS + text.Length - len : Math.Min(selS, pos + text.Length), 0);
            });
            Adjust(pos, len, text.Length, owner);
            if (owner is TextField f) TextFieldChanged?.Invoke(this, new TextFieldEventArgs(f));
            Changed?.Invoke(this, EventArgs.Empty);
        }

        private void Adjust(int pos, int oldLen, int newLen, Span owner)
        {
            int end = pos + oldLen, delta = newLen - oldLen;
            foreach (var s in Spans.ToList())
            {
                if (s == owner) { s.Len += delta; continue; }
                bool inside = oldLen == 0 ? s.Pos < pos && pos < s.End : s.Pos <= pos && end <= s.End && s.Len > oldLen;
                if (inside) s.Len += delta;
                else if (s.End <= pos && !(oldLen == 0 && s.Len == 0 && s.Pos == pos)) { }
                else if (s.Pos >= end) s.Pos += delta;
                else if (s.Pos >= pos && s.End <= end) Spans.Remove(s);
                else if (s.Pos < pos) s.Len = pos - s.Pos;
                else { s.Len = s.End - end; s.Pos = pos + newLen; }
            }
        }

        internal void InsertSpan(int pos, string text, Span span)
        {
            ReplaceRange(pos, 0, text, null);
            span.Owner = this; span.Pos = pos; span.Len = text.Length;
            Spans.Add(span);
        }

        internal void RemoveSpan(Span span, bool keepText)
        {
            Spans.Remove(span);
            if (!keepText) ReplaceRange(span.Pos, span.Len, "", null);
            span.Owner = null;
        }

        protected override void OnTextChanged(EventArgs e)
        {
            base.OnTextChanged(e);
            if (quiet_ > 0) return;
            string now = base.Text, was = last_;
            int p = 0;
            while (p < now.Length && p < was.Length && now[p] == was[p]) p++;
            int s = 0;
            while (s < now.Length - p && s < was.Length - p && now[now.Length - 1 - s] == was[was.Length - 1 - s]) s++;
            last_ = now;
            Adjust(p, was.Length - p - s, now.Length - p - s, null);
            var f = FieldAt(p);
            if (f != null) TextFieldChanged?.Invoke(this, new TextFieldEventArgs(f));
            Changed?.Invoke(this, EventArgs.Empty);
        }

        private TextField FieldAt(int pos) => Spans.OfType<TextField>().Where(f => f.Pos <= pos && pos < f.End).LastOrDefault();

        /// <summary>Selects text and reports the new input position.</summary>
        public new void Select(int start, int length)
        {
            base.Select(start, length);
            PositionChanged();
        }
        protected override void OnSelectionChanged(EventArgs e) { base.OnSelectionChanged(e); PositionChanged(); }
        protected override void OnKeyUp(KeyEventArgs e) { base.OnKeyUp(e); PositionChanged(); }

        private void PositionChanged()
        {
            if (quiet_ > 0) return;
            var f = FieldAt(SelectionStart);
            if (f != entered_)
            {
                if (entered_ != null) TextFieldLeft?.Invoke(this, new TextFieldEventArgs(entered_));
                entered_ = f;
                if (f != null) TextFieldEntered?.Invoke(this, new TextFieldEventArgs(f));
            }
            InputPositionChanged?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            PositionChanged();
            var f = FieldAt(SelectionStart);
            if (f != null && e.Button == MouseButtons.Left) TextFieldClicked?.Invoke(this, new TextFieldEventArgs(f));
        }

        /// <summary>A hidden control lays its text out once, when it is shown again (the HUD preview fills its fields hidden).</summary>
        protected override void OnVisibleChanged(EventArgs e)
        {
            if (Visible == layoutHeld_) HoldLayout(layoutHeld_ = !Visible);
            base.OnVisibleChanged(e);
        }

        /// <summary>Holds or lays out Mono's document, which otherwise lays the whole text out again after each change.</summary>
        private void HoldLayout(bool hold)
        {
            object doc = typeof(TextBoxBase).GetField("document", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(this);
            doc.GetType().GetMethod(hold ? "SuspendRecalc" : "ResumeRecalc", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(doc, hold ? null : new object[] { true });
        }

        protected override void OnDoubleClick(EventArgs e)
        {
            base.OnDoubleClick(e);
            var f = FieldAt(SelectionStart);
            if (f != null) TextFieldDoubleClicked?.Invoke(this, new TextFieldEventArgs(f));
        }
        #endregion

        #region Load, append, save
        public void Load(string path, StreamType type) => Load(path, type, null);
        public void Load(string path, StreamType type, LoadSettings settings)
        {
            // No file name (the documents page clearing its viewer): an empty document.
            if (string.IsNullOrEmpty(path)) { ResetContents(); return; }
            if (type == StreamType.InternalUnicodeFormat || type == StreamType.BinaryFormat) Load(File.ReadAllBytes(path), BinaryStreamType.InternalUnicodeFormat);
            else Load(File.ReadAllText(path, Encoding.Default), StringStreamType.RichTextFormat, settings);
        }
        public void Load(string data, StringStreamType type) => Load(data, type, null);
        public void Load(string data, StringStreamType type, LoadSettings settings)
        {
            Spans.Clear();
            Quiet(() => base.Clear());
            Insert(0, data, settings, true);
            Select(0, 0);
        }
        public void Load(byte[] data, BinaryStreamType type) => Load(RtfFormat.FromBinary(data), StringStreamType.RichTextFormat, null);

        public void Append(string path, StreamType type, AppendSettings settings) => Append(path, type, null, settings);
        public void Append(string path, StreamType type, LoadSettings loadSettings, AppendSettings settings)
        {
            string data = type == StreamType.InternalUnicodeFormat || type == StreamType.BinaryFormat
                ? RtfFormat.FromBinary(File.ReadAllBytes(path)) : File.ReadAllText(path, Encoding.Default);
            Append(data, StringStreamType.RichTextFormat, loadSettings, settings);
        }
        /// <summary>Appends a document given as RTF text (the release-tracking letters join their parts so).</summary>
        public void Append(string data, StringStreamType type, LoadSettings loadSettings, AppendSettings settings)
        {
            if ((settings & (AppendSettings.StartWithNewParagraph | AppendSettings.InsertPageBreak)) != 0 && TextLength > 0)
                ReplaceRange(TextLength, 0, (settings & AppendSettings.InsertPageBreak) != 0 ? "\n\f" : "\n", null);
            Insert(TextLength, data, loadSettings, false);
        }

        /// <summary>Puts RTF in at pos, turning its fields, tables and headers into this control's.</summary>
        internal void Insert(int pos, string rtf, LoadSettings settings, bool whole)
        {
            var doc = RtfFormat.Parse(rtf, settings);
            if (whole) foreach (var h in doc.Headers) HeadersAndFooters.Load(h.Key, h.Value);
            int before = TextLength;
            Quiet(() =>
            {
                bool ro = base.ReadOnly; base.ReadOnly = false;
                if (whole) base.Rtf = doc.Body;
                else
                {
                    // Mono puts the second and later paragraphs of RTF put in mid-text after the caret's line, the rest of
                    // that line behind the first: a line break at the caret keeps them in order (the last one takes it).
                    bool lines = pos < TextLength && System.Text.RegularExpressions.Regex.IsMatch(System.Text.RegularExpressions.Regex.Replace(doc.Body, @"\\par(?![a-z])[\s}]*$", ""), @"\\par(?![a-z])");
                    base.Select(pos, 0);
                    if (lines) { SelectedText = "\n"; base.Select(pos, 0); }
                    SelectedRtf = doc.Body;
                }
                base.ReadOnly = ro;
            });
            Adjust(pos, 0, TextLength - before, null);
            // Markers in the text give the new spans' places; they are taken out again.
            var marks = RtfFormat.Marks(base.Text);
            var open = new Dictionary<string, int>();
            int removed = 0;
            var found = new List<Span>();
            foreach (var m in marks)
            {
                int at = m.Index - removed;
                string key = m.Groups[2].Value + m.Groups[3].Value;
                if (m.Groups[1].Value == "[") open[key] = at;
                else if (open.TryGetValue(key, out int st))
                {
                    Span s = doc.Spans[key];
                    s.Owner = this; s.Pos = st; s.Len = at - st;
                    found.Add(s);
                }
                removed += m.Length;
            }
            HoldLayout(true);
            try { foreach (var m in marks.AsEnumerable().Reverse()) ReplaceRange(m.Index, m.Length, "", null); } finally { HoldLayout(false); }
            Spans.AddRange(found);
            Modified = false;
        }

        public void Save(string path, StreamType type) => Save(path, type, null);
        public void Save(string path, StreamType type, SaveSettings settings)
        {
            if (type == StreamType.AdobePDF) Pdf.Save(this, path, settings?.PageSize ?? PageSize);
            else if (type == StreamType.InternalUnicodeFormat || type == StreamType.BinaryFormat) File.WriteAllBytes(path, RtfFormat.ToBinary(SaveRtf()));
            else File.WriteAllText(path, SaveRtf(), Encoding.Default);
        }
        public void Save(ref string data, StringStreamType type) { data = SaveRtf(); }
        public void Save(ref byte[] data, BinaryStreamType type) { data = RtfFormat.ToBinary(SaveRtf()); }
        /// <summary>Asks for a file and saves the document there as RTF.</summary>
        public void Save()
        {
            using (var d = new SaveFileDialog { Filter = "Rich Text Format (*.rtf)|*.rtf" })
                if (d.ShowDialog() == DialogResult.OK) Save(d.FileName, StreamType.RichTextFormat);
        }

        /// <summary>The document as RTF with its fields, tables and headers.</summary>
        internal string SaveRtf()
        {
            string rtf = WithMarks(Spans, () => base.Rtf);
            // The RichTextBox ends the last line with one \par more than it reads back.
            rtf = System.Text.RegularExpressions.Regex.Replace(rtf, @"\\par\s*\}\s*$", "}");
            // It also writes a character above 255 as \' and its full hex code; RTF wants \uN?.
            rtf = System.Text.RegularExpressions.Regex.Replace(rtf, @"\\'([0-7][0-9a-fA-F][0-9a-fA-F]{1,2})", m => "\\u" + (short)Convert.ToInt32(m.Groups[1].Value, 16) + "?");
            return RtfFormat.Write(rtf, Spans, HeadersAndFooters.ToRtf());
        }

        /// <summary>Runs get with span markers put in the text, then takes them out again.</summary>
        internal T WithMarks<T>(IEnumerable<Span> spans, Func<T> get)
        {
            var marks = new List<Tuple<int, int, string>>();
            int n = 0;
            foreach (var s in spans.OrderBy(x => x.Pos).ThenByDescending(x => x.Len))
            {
                string key = (s is Table ? "T" : "F") + n++;
                s.Key = key;
                // At one place: ends (inner first), then empty spans (start, end), then starts (outer first).
                marks.Add(Tuple.Create(s.Pos, (s.Len == 0 ? 500000 : 1000000) + 2 * n, "~[" + key + "~"));
                marks.Add(Tuple.Create(s.End, s.Len == 0 ? 500001 + 2 * n : -2 * n, "~]" + key + "~"));
            }
            marks = marks.OrderBy(m => m.Item1).ThenBy(m => m.Item2).ToList();
            int selS = SelectionStart, selL = SelectionLength;
            bool mod = Modified, ro = base.ReadOnly;
            T result = default;
            Quiet(() =>
            {
                base.ReadOnly = false;
                for (int i = marks.Count - 1; i >= 0; i--) { base.Select(marks[i].Item1, 0); SelectedText = marks[i].Item3; }
                // The selection as it was, the marks in and before it with it (Selection.Save reads the selected RTF).
                base.Select(selS + marks.Where(m => m.Item1 < selS).Sum(m => m.Item3.Length), selL + marks.Where(m => m.Item1 >= selS && m.Item1 <= selS + selL).Sum(m => m.Item3.Length));
                result = get();
                for (int i = marks.Count - 1; i >= 0; i--)
                {
                    int at = marks[i].Item1 + marks.Take(i).Sum(m => m.Item3.Length);
                    base.Select(at, marks[i].Item3.Length); SelectedText = "";
                }
                base.Select(selS, selL);
                base.ReadOnly = ro;
            });
            Modified = mod;
            return result;
        }
        #endregion

        #region Print
        internal static RectangleF PageArea(Size page) => new RectangleF(100, 100, page.Width - 200, page.Height - 200);

        /// <summary>Lays the text out in lines and pages for the given area, text measured as measure says (else on g).</summary>
        internal List<List<string>> Layout(Graphics g, RectangleF area, Func<string, float> measure = null)
        {
            measure = measure ?? (t => g.MeasureString(t, Font).Width);
            var pages = new List<List<string>> { new List<string>() };
            float lh = Font.GetHeight(g);
            int perPage = Math.Max(1, (int)((area.Height - 2 * lh) / lh));
            int at = 0;
            foreach (string line in base.Text.Split('\n'))
            {
                // A table row is one line whose cells start at their columns, a blank cell too; a cell wider
                // than its column wraps within it, so the row takes as many lines as its longest cell.
                var table = Spans.OfType<Table>().FirstOrDefault(t => t.Pos <= at && at < t.End);
                at += line.Length + 1;
                if (line.StartsWith("\f")) pages.Add(new List<string>());
                var rows = new List<string>();
                if (table == null) rows = Wrap(measure, line.TrimStart('\f').Replace("\t", "    "), area.Width);
                else
                {
                    string[] cells = line.TrimStart('\f').Split('\t');
                    int[] x = table.CellX.Length == cells.Length ? table.CellX : Enumerable.Range(1, cells.Length).ToArray();
                    var wrapped = cells.Select((c, i) => Wrap(measure, c, area.Width * (x[i] - (i == 0 ? 0 : x[i - 1])) / x[x.Length - 1] - measure("n"))).ToList();
                    for (int r = 0; r < wrapped.Max(w => w.Count); r++)
                        rows.Add(string.Join("\t", wrapped.Select(w => r < w.Count ? w[r] : "")) + "\0" + string.Join(" ", x));
                }
                foreach (string row in rows)
                {
                    if (pages.Last().Count >= perPage) pages.Add(new List<string>());
                    pages.Last().Add(row);
                }
            }
            return pages;
        }

        /// <summary>The text in lines no wider than width, broken at spaces (within a word where it has none).</summary>
        static List<string> Wrap(Func<string, float> measure, string rest, float width)
        {
            var lines = new List<string>();
            do
            {
                int n = rest.Length;
                while (n > 1 && measure(rest.Substring(0, n)) > width)
                {
                    int sp = rest.LastIndexOf(' ', n - 1, n - 1);
                    n = sp > 0 ? sp : n - 1;
                }
                lines.Add(rest.Substring(0, n));
                rest = rest.Substring(n).TrimStart(' ');
            } while (rest.Length > 0);
            return lines;
        }

        /// <summary>A laid-out line's pieces and where each starts: a table row's cells (marked by Layout with the
        /// table's cell edges, \cellx, else even ones) at their columns, the edges scaled to the width; other lines whole.</summary>
        internal static IEnumerable<Tuple<string, float>> Pieces(string line, float left, float width)
        {
            string[] parts = line.Split('\0'), cells = parts[0].Split('\t');
            int[] x = parts.Length > 1 ? parts[1].Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries).Select(int.Parse).ToArray() : new int[0];
            for (int i = 0; i < cells.Length; i++)
                yield return Tuple.Create(cells[i], left + width * (i == 0 ? 0 : x[i - 1] / (float)x[x.Length - 1]));
        }

        internal void DrawPage(Graphics g, RectangleF area, List<string> lines, int page, int count)
        {
            float lh = Font.GetHeight(g);
            string head = HeadersAndFooters.TextFor(page == 1 ? HeaderFooterType.FirstPageHeader : HeaderFooterType.Header, page, count);
            string foot = HeadersAndFooters.TextFor(page == 1 ? HeaderFooterType.FirstPageFooter : HeaderFooterType.Footer, page, count);
            if (head.Length > 0) g.DrawString(head, Font, Brushes.Black, area.Left, area.Top - lh);
            float y = area.Top + lh;
            foreach (var l in lines) { foreach (var p in Pieces(l, area.Left, area.Width)) g.DrawString(p.Item1, Font, Brushes.Black, p.Item2, y); y += lh; }
            if (foot.Length > 0) g.DrawString(foot, Font, Brushes.Black, area.Left, area.Bottom);
        }

        /// <summary>Prints the document's pages through doc (its page range is kept).</summary>
        public void Print(PrintDocument doc)
        {
            List<List<string>> pages = null;
            int i = 0, last = 0;
            PrintEventHandler begin = (s, e) => { i = 0; pages = null; };
            PrintPageEventHandler page = (s, e) =>
            {
                if (pages == null)
                {
                    pages = Layout(e.Graphics, e.MarginBounds);
                    var ps = doc.PrinterSettings;
                    bool some = ps.PrintRange == PrintRange.SomePages;
                    i = some ? Math.Max(0, ps.FromPage - 1) : 0;
                    last = some && ps.ToPage > 0 ? Math.Min(pages.Count, ps.ToPage) : pages.Count;
                }
                // The page is drawn in page coordinates, whatever a PrintPage handler before this one turned.
                e.Graphics.ResetTransform();
                DrawPage(e.Graphics, e.MarginBounds, pages[i], i + 1, pages.Count);
                i++;
                e.HasMorePages = i < last;
            };
            doc.BeginPrint += begin; doc.PrintPage += page;
            try { doc.Print(); }
            finally { doc.BeginPrint -= begin; doc.PrintPage -= page; }
        }
        #endregion

        #region Dialogs
        /// <summary>Find and replace in the text.</summary>
        public void Replace()
        {
            using (var f = new Form { Text = "Replace", Width = 360, Height = 150, FormBorderStyle = FormBorderStyle.FixedDialog })
            {
                var find = new TextBox { Left = 10, Top = 10, Width = 320 };
                var with = new TextBox { Left = 10, Top = 40, Width = 320 };
                var ok = new Button { Text = "Replace All", Left = 10, Top = 70, Width = 100, DialogResult = DialogResult.OK };
                f.Controls.AddRange(new Control[] { find, with, ok });
                f.AcceptButton = ok;
                if (f.ShowDialog(this) != DialogResult.OK || find.Text.Length == 0) return;
                for (int p = base.Text.IndexOf(find.Text); p >= 0; p = base.Text.IndexOf(find.Text, p + with.Text.Length))
                    ReplaceRange(p, find.Text.Length, with.Text, FieldAt(p));
            }
        }

        /// <summary>Sets the bottom border width of the cells of the current table.</summary>
        public void TableFormatDialog()
        {
            var t = Tables.GetItem();
            if (t == null) return;
            using (var f = new Form { Text = "Table", Width = 240, Height = 120, FormBorderStyle = FormBorderStyle.FixedDialog })
            {
                var w = new NumericUpDown { Left = 10, Top = 10, Maximum = 100, Value = t.Cells.GetItem().CellFormat.BottomBorderWidth };
                var ok = new Button { Text = "OK", Left = 10, Top = 40, DialogResult = DialogResult.OK };
                f.Controls.AddRange(new Control[] { w, ok });
                if (f.ShowDialog(this) == DialogResult.OK) foreach (var c in t.Cells) c.CellFormat.BottomBorderWidth = (int)w.Value;
            }
        }
        #endregion
    }
}
