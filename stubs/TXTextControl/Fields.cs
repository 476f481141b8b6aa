// Stand-in for TX Text Control: text fields, application (merge/form) fields and their collections.
// A field is a span of the control's text that the control moves along as the text changes.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace TXTextControl
{
    /// <summary>A span of the document text (0-based start) kept in place by the owning control.</summary>
    public abstract class Span
    {
        internal TextControl Owner;
        internal int Pos;
        internal int Len;
        internal string Key;
        internal int End => Pos + Len;
    }

    public class TextField : Span
    {
        private string text_ = "";
        public TextField() { }
        public TextField(string text) { text_ = text ?? ""; }
        public int ID { get; set; }
        public string Name { get; set; } = "";
        /// <summary>1-based position of the first character.</summary>
        public int Start => Owner == null ? 0 : Pos + 1;
        public int Length => Owner == null ? text_.Length : Len;
        public bool DoubledInputPosition { get; set; }
        public bool ShowActivated { get; set; }
        public bool Editable { get; set; } = true;
        public bool Deleteable { get; set; } = true;
        public string Text
        {
            get => Owner == null ? text_ : Owner.TextOf(this);
            set { text_ = value ?? ""; if (Owner != null) Owner.ReplaceRange(Pos, Len, text_, this); }
        }
        internal string InitialText => text_;
    }

    public class ApplicationField : TextField
    {
        public ApplicationField(ApplicationFieldFormat format, string typeName, string text, string[] parameters) : base(text)
        {
            Format = format; TypeName = typeName; Parameters = parameters ?? new string[0];
        }
        public ApplicationFieldFormat Format { get; }
        public string TypeName { get; set; }
        public string[] Parameters { get; set; }
    }

    /// <summary>A field that prints the page number.</summary>
    public class PageNumberField : TextField
    {
        /// <summary>
        /// The field's text is a fixed "#" in this stub, and a number takes its place only when a
        /// page's header or footer text is built for output, whereas TX Text Control shows the page
        /// number in the field itself.
        /// </summary>
        public PageNumberField(int startNumber, NumberFormat format) : base("#") { StartNumber = startNumber; NumberFormat = format; }
        public int StartNumber { get; }
        public NumberFormat NumberFormat { get; }
    }

    public class TextFieldEventArgs : EventArgs
    {
        public TextFieldEventArgs(TextField field) { TextField = field; }
        public TextField TextField { get; }
    }
    public delegate void TextFieldEventHandler(object sender, TextFieldEventArgs e);

    /// <summary>The fields of one kind a control holds, in text order.</summary>
    public abstract class TextFieldCollectionBase : IEnumerable
    {
        internal readonly TextControl Owner;
        internal TextFieldCollectionBase(TextControl owner) { Owner = owner; }
        internal abstract bool Holds(Span s);
        internal List<TextField> Items => Owner.Spans.Where(Holds).Cast<TextField>().OrderBy(f => f.Pos).ToList();

        public int Count => Items.Count;
        public TextFieldEnumerator GetEnumerator() => new TextFieldEnumerator(Items);
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
        public void CopyTo(Array array, int index) { ((ICollection)Items).CopyTo(array, index); }

        /// <summary>The field at the input position.</summary>
        protected TextField ItemAtInput()
        {
            int p = Owner.SelectionStart;
            return Items.LastOrDefault(f => f.Pos <= p && p <= f.End);
        }
        protected TextField ItemById(int id) => Items.FirstOrDefault(f => f.ID == id);

        /// <summary>Inserts the field's text at the input position and keeps it as a field.</summary>
        protected bool AddField(TextField field)
        {
            if (field.Owner != null) return false;
            Owner.InsertSpan(Owner.SelectionStart, field.InitialText, field);
            return true;
        }

        /// <summary>Removes the field; its text goes too unless keepText.</summary>
        protected bool RemoveField(TextField field, bool keepText)
        {
            if (field == null || field.Owner != Owner) return false;
            Owner.RemoveSpan(field, keepText);
            return true;
        }

        public class TextFieldEnumerator : IEnumerator
        {
            private readonly List<TextField> items_;
            private int i_ = -1;
            internal TextFieldEnumerator(List<TextField> items) { items_ = items; }
            public bool MoveNext() => ++i_ < items_.Count;
            public TextField Current => items_[i_];
            object IEnumerator.Current => Current;
            public void Reset() { i_ = -1; }
            /// <summary>Lets For Each walk the enumerator itself, as the callers write it.</summary>
            public IEnumerator GetEnumerator() => this;
        }
    }

    public class ApplicationFieldCollection : TextFieldCollectionBase
    {
        internal ApplicationFieldCollection(TextControl owner) : base(owner) { }
        internal override bool Holds(Span s) => s is ApplicationField;
        public ApplicationField GetItem() => (ApplicationField)ItemAtInput();
        public ApplicationField GetItem(int id) => (ApplicationField)ItemById(id);
        public bool Add(ApplicationField field) => AddField(field);
        public bool Remove(ApplicationField field) => RemoveField(field, false);
        public bool Remove(ApplicationField field, bool keepText) => RemoveField(field, keepText);
    }

    public class TextFieldCollection : TextFieldCollectionBase
    {
        internal TextFieldCollection(TextControl owner) : base(owner) { }
        internal override bool Holds(Span s) => s is TextField && !(s is ApplicationField) && !(s is PageNumberField);
        public TextField GetItem() => ItemAtInput();
        public TextField GetItem(int id) => ItemById(id);
        public bool Add(TextField field) => AddField(field);
        public bool Remove(TextField field) => RemoveField(field, false);
        public bool Remove(TextField field, bool keepText) => RemoveField(field, keepText);
    }

    public class PageNumberFieldCollection : TextFieldCollectionBase
    {
        internal PageNumberFieldCollection(TextControl owner) : base(owner) { }
        internal override bool Holds(Span s) => s is PageNumberField;
        public bool Add(PageNumberField field) => AddField(field);
    }
}
