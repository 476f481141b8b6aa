// Stand-in for TX Text Control: selection, sections, headers and footers, images and the button bar.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace TXTextControl
{
    /// <summary>The selected text of a TextControl.</summary>
    public class Selection
    {
        private readonly TextControl tx_;
        internal Selection(TextControl tx) { tx_ = tx; }
        public int Start { get => tx_.SelectionStart; set => tx_.Select(value, 0); }
        public int Length { get => tx_.SelectionLength; set => tx_.Select(tx_.SelectionStart, value); }
        public string Text
        {
            get => tx_.SelectedText;
            set { int p = tx_.SelectionStart; tx_.ReplaceRange(p, tx_.SelectionLength, value ?? "", null); tx_.Select(p + (value ?? "").Length, 0); }
        }
        private Font Current => tx_.SelectionFont ?? tx_.Font;
        /// <summary>A font the machine lacks (the check boxes' Wingdings 2) keeps the text's family: in its place GDI+
        /// gives the generic sans-serif, whose font units Mono's RichTextBox mixes with the line's, drawing it over the next.</summary>
        public string FontName
        {
            get => Current.Name;
            set
            {
                var f = new Font(value, Current.Size, Current.Style);
                tx_.SelectionFont = f.FontFamily.Equals(FontFamily.GenericSansSerif) && !f.Name.Equals(value, StringComparison.OrdinalIgnoreCase) ? new Font(Current.FontFamily, Current.Size, Current.Style) : f;
            }
        }
        /// <summary>In twips (1/20 point), as the callers give it (165 = 8.25 pt).</summary>
        public int FontSize
        {
            get => (int)Math.Round(Current.SizeInPoints * 20);
            set => tx_.SelectionFont = new Font(Current.FontFamily, value / 20f, Current.Style);
        }
        public Color TextBackColor { get => tx_.SelectionBackColor; set => tx_.SelectionBackColor = value; }

        /// <summary>The selected part as RTF, with the fields and tables inside it.</summary>
        public void Save(ref string data, StringStreamType type)
        {
            int s = tx_.SelectionStart, e = s + tx_.SelectionLength;
            var inner = tx_.Spans.Where(x => x.Pos >= s && x.End <= e).ToList();
            string rtf = tx_.WithMarks(inner, () => tx_.SelectedRtf);
            data = RtfFormat.Write(rtf, inner, null);
        }
        /// <summary>Puts RTF in place of the selection.</summary>
        public void Load(string data, StringStreamType type)
        {
            int p = tx_.SelectionStart;
            if (tx_.SelectionLength > 0) tx_.ReplaceRange(p, tx_.SelectionLength, "", null);
            tx_.Insert(p, data, null, false);
        }
        public void Save(ref byte[] data, BinaryStreamType type) { string rtf = null; Save(ref rtf, StringStreamType.RichTextFormat); data = RtfFormat.ToBinary(rtf); }
        public void Load(byte[] data, BinaryStreamType type) => Load(RtfFormat.FromBinary(data), StringStreamType.RichTextFormat);
    }

    public class Section
    {
        internal Section(TextControl tx) { HeadersAndFooters = tx.HeadersAndFooters; }
        public HeaderFooterCollection HeadersAndFooters { get; }
    }

    /// <summary>The document's sections: the stand-in keeps the whole document as one.</summary>
    public class SectionCollection : IEnumerable
    {
        private readonly TextControl tx_;
        internal SectionCollection(TextControl tx) { tx_ = tx; }
        public int Count => 1;
        public SectionEnumerator GetEnumerator() => new SectionEnumerator(new Section(tx_));
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        public class SectionEnumerator : IEnumerator
        {
            private readonly Section s_; private int i_ = -1;
            internal SectionEnumerator(Section s) { s_ = s; }
            public bool MoveNext() => ++i_ < 1;
            public Section Current => s_;
            object IEnumerator.Current => Current;
            public void Reset() { i_ = -1; }
            /// <summary>Lets For Each walk the enumerator itself, as the callers write it.</summary>
            public IEnumerator GetEnumerator() => this;
        }
    }

    /// <summary>A header or footer: its own text with fields, printed on each page.</summary>
    public class HeaderFooter
    {
        internal readonly TextControl Control = new TextControl();
        internal HeaderFooter(HeaderFooterType type) { Type = type; }
        public HeaderFooterType Type { get; }
        public bool IsActive { get; private set; }
        public ApplicationFieldCollection ApplicationFields => Control.ApplicationFields;
        public TextFieldCollection TextFields => Control.TextFields;
        public PageNumberFieldCollection PageNumberFields => Control.PageNumberFields;
        public Selection Selection => Control.Selection;
        public void Activate() { IsActive = true; }
        public void Deactivate() { IsActive = false; }
    }

    public class HeaderFooterCollection : IEnumerable
    {
        private readonly SortedDictionary<HeaderFooterType, HeaderFooter> items_ = new SortedDictionary<HeaderFooterType, HeaderFooter>();
        internal HeaderFooterCollection(TextControl tx) { }
        public int Count => items_.Count;
        /// <summary>Adds a header or footer for each type named in the flags.</summary>
        public bool Add(HeaderFooterType types)
        {
            foreach (HeaderFooterType t in new[] { HeaderFooterType.Header, HeaderFooterType.Footer, HeaderFooterType.FirstPageHeader, HeaderFooterType.FirstPageFooter })
                if ((types & t) != 0 && !items_.ContainsKey(t)) items_[t] = new HeaderFooter(t);
            return true;
        }
        public HeaderFooter GetItem(HeaderFooterType type) => items_.TryGetValue(type, out var h) ? h : null;
        public HeaderFooterEnumerator GetEnumerator() => new HeaderFooterEnumerator(items_.Values.ToList());
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        internal void Reset() { items_.Clear(); }
        internal void Load(HeaderFooterType type, string rtf)
        {
            Add(type);
            items_[type].Control.Load(rtf, StringStreamType.RichTextFormat);
        }

        /// <summary>The text a page shows in this place, page number fields filled in.</summary>
        internal string TextFor(HeaderFooterType type, int page, int count)
        {
            var h = GetItem(type) ?? (type == HeaderFooterType.FirstPageHeader ? GetItem(HeaderFooterType.Header)
                : type == HeaderFooterType.FirstPageFooter ? GetItem(HeaderFooterType.Footer) : null);
            if (h == null) return "";
            string t = h.Control.Text;
            foreach (var f in h.Control.Spans.OfType<PageNumberField>().OrderByDescending(f => f.Pos))
                t = t.Substring(0, f.Pos) + (page + f.StartNumber - 1) + t.Substring(f.End);
            return t;
        }

        /// <summary>The headers and footers as RTF groups (plain text with their fields).</summary>
        internal string ToRtf()
        {
            var sb = new StringBuilder();
            foreach (var h in items_.Values)
            {
                var c = h.Control;
                if (c.TextLength == 0) continue;
                string word = h.Type == HeaderFooterType.Header ? "header" : h.Type == HeaderFooterType.Footer ? "footer"
                    : h.Type == HeaderFooterType.FirstPageHeader ? "headerf" : "footerf";
                string body = c.WithMarks(c.Spans, () => RtfFormat.Escape(c.Text));
                sb.Append("{\\").Append(word).Append("\\pard\\plain ").Append(RtfFormat.Write(body, c.Spans, null)).Append('}');
            }
            return sb.ToString();
        }

        public class HeaderFooterEnumerator : IEnumerator
        {
            private readonly List<HeaderFooter> items_; private int i_ = -1;
            internal HeaderFooterEnumerator(List<HeaderFooter> items) { items_ = items; }
            public bool MoveNext() => ++i_ < items_.Count;
            public HeaderFooter Current => items_[i_];
            object IEnumerator.Current => Current;
            public void Reset() { i_ = -1; }
            /// <summary>Lets For Each walk the enumerator itself, as the callers write it.</summary>
            public IEnumerator GetEnumerator() => this;
        }
    }

    /// <summary>An image from a file.</summary>
    public class Image
    {
        public string FileName { get; set; }
        public ImageSaveMode SaveMode { get; set; }
    }

    public class ImageCollection
    {
        private readonly TextControl tx_;
        internal ImageCollection(TextControl tx) { tx_ = tx; }
        /// <summary>Puts the image in at the text position, as an RTF picture.</summary>
        public bool Add(Image image, int textPosition)
        {
            if (image?.FileName == null || !File.Exists(image.FileName)) return false;
            byte[] png;
            Size size;
            using (var bmp = new Bitmap(image.FileName))
            using (var ms = new MemoryStream())
            {
                bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png);
                png = ms.ToArray(); size = bmp.Size;
            }
            var hex = new StringBuilder();
            foreach (byte b in png) hex.Append(b.ToString("x2"));
            tx_.Select(Math.Max(0, textPosition), 0);
            tx_.Insert(tx_.SelectionStart, "{\\rtf1 {\\pict\\pngblip\\picw" + size.Width + "\\pich" + size.Height +
                "\\picwgoal" + size.Width * 15 + "\\pichgoal" + size.Height * 15 + " " + hex + "}}", null, false);
            return true;
        }
    }

    /// <summary>A tool bar that sets the font, size and style of the connected TextControl's selection.</summary>
    public class ButtonBar : ToolStrip
    {
        private readonly ToolStripComboBox font_ = new ToolStripComboBox { Width = 140 };
        private readonly ToolStripComboBox size_ = new ToolStripComboBox { Width = 50 };
        public ButtonBar()
        {
            // Mono's ToolStripControlHost disposes its control from its finalizer too: a bar left undisposed when a
            // test domain unloads then recalculates a combo box's text with a font that the same unload has finalized.
            // Disposing the bar still disposes both.
            GC.SuppressFinalize(font_); GC.SuppressFinalize(size_);
            foreach (var f in FontFamily.Families) font_.Items.Add(f.Name);
            foreach (var s in new[] { 8, 9, 10, 11, 12, 14, 16, 18, 20, 24, 28, 36 }) size_.Items.Add(s.ToString());
            font_.SelectedIndexChanged += (s, e) => { if (TextControl != null) TextControl.Selection.FontName = font_.Text; };
            size_.SelectedIndexChanged += (s, e) => { if (TextControl != null && int.TryParse(size_.Text, out int n)) TextControl.Selection.FontSize = n * 20; };
            Items.Add(font_); Items.Add(size_);
            Items.Add(StyleButton("B", FontStyle.Bold)); Items.Add(StyleButton("I", FontStyle.Italic)); Items.Add(StyleButton("U", FontStyle.Underline));
        }
        public TextControl TextControl { get; set; }
        private ToolStripButton StyleButton(string text, FontStyle style)
        {
            var b = new ToolStripButton(text);
            b.Click += (s, e) =>
            {
                if (TextControl == null) return;
                var f = TextControl.SelectionFont ?? TextControl.Font;
                TextControl.SelectionFont = new Font(f, f.Style ^ style);
            };
            return b;
        }
    }
}
