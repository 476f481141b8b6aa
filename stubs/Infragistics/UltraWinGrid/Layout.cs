// Stand-in for the Infragistics UltraWinGrid control (v6.2): the layout model (DisplayLayout, Override,
// bands, columns, headers). Written from the ElbeZa callers only; UltraGrid shows it on a DataGridView.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;

namespace Infragistics.Win.UltraWinGrid
{
    public class UltraGridLayout
    {
        internal UltraGrid grid_;
        public UltraGridLayout(UltraGrid grid) { grid_ = grid; Bands = new BandsCollection(this); }
        public UltraGrid Grid { get { return grid_; } }
        public BandsCollection Bands { get; private set; }
        public UltraGridOverride Override { get; } = new UltraGridOverride();
        public Appearance Appearance { get; } = new Appearance();
        public AutoFitStyle AutoFitStyle { get; set; }
        public TabNavigation TabNavigation { get; set; }
        public ViewStyle ViewStyle { get; set; } = ViewStyle.MultiBand;
        public System.Windows.Forms.ScrollBars Scrollbars { get; set; } = System.Windows.Forms.ScrollBars.Both;
        public RowConnectorStyle RowConnectorStyle { get; set; }
        public int MaxRowScrollRegions { get; set; }
    }

    public class UltraGridOverride
    {
        public AllowAddNew AllowAddNew { get; set; }
        public DefaultableBoolean AllowDelete { get; set; }
        public DefaultableBoolean AllowUpdate { get; set; }
        public AllowColSizing AllowColSizing { get; set; }
        public Appearance CellAppearance { get; } = new Appearance();
        public Appearance HeaderAppearance { get; set; } = new Appearance();
        public HeaderStyle HeaderStyle { get; set; }
        public Appearance RowAppearance { get; } = new Appearance();
        public Appearance RowAlternateAppearance { get; private set; } = new Appearance();
        public void ResetRowAlternateAppearance() { RowAlternateAppearance = new Appearance(); }
        public CellClickAction CellClickAction { get; set; }
        public int CellPadding { get; set; }
        public ColumnAutoSizeMode ColumnAutoSizeMode { get; set; }
        public HeaderClickAction HeaderClickAction { get; set; }
        public DefaultableBoolean RowSelectors { get; set; }
        public RowSizing RowSizing { get; set; }
        public SelectType SelectTypeRow { get; set; }
        public SelectType SelectTypeCol { get; set; }
        public SelectType SelectTypeCell { get; set; }
        public SummaryDisplayAreas SummaryDisplayArea { get; set; }
        public DefaultableBoolean SummaryFooterCaptionVisible { get; set; }
        public DefaultableBoolean WrapHeaderText { get; set; }
        public ShowExpansionIndicator ExpansionIndicator { get; set; }
        public int RowSelectorWidth { get; set; }
        public RowSelectorNumberStyle RowSelectorNumberStyle { get; set; }
        public RowSelectorHeaderStyle RowSelectorHeaderStyle { get; set; }
        public Appearance SummaryFooterAppearance { get; } = new Appearance();
        public Appearance SummaryFooterCaptionAppearance { get; } = new Appearance();
        public Appearance SummaryValueAppearance { get; } = new Appearance();
    }

    public class BandsCollection : IEnumerable
    {
        internal readonly List<UltraGridBand> list_ = new List<UltraGridBand>();
        internal UltraGridLayout layout_;
        internal BandsCollection(UltraGridLayout layout) { layout_ = layout; }
        public int Count { get { return list_.Count; } }
        public UltraGridBand this[int index] { get { return list_[index]; } }
        public UltraGridBand this[string key] { get { return list_.Find(b => string.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase)) ?? throw new ArgumentException("Key not found: " + key); } }
        public bool Exists(string key) { return list_.Exists(b => string.Equals(b.Key, key, StringComparison.OrdinalIgnoreCase)); }
        public IEnumerator GetEnumerator() { return list_.GetEnumerator(); }
    }

    /// <summary>One level of the bound data: the item properties of a list (band 0) or of a child list.</summary>
    public class UltraGridBand
    {
        internal PropertyDescriptor childProperty_; // the parent's property that yields this band's lists
        internal PropertyDescriptorCollection properties_;
        internal readonly List<UltraGridBand> childBands_ = new List<UltraGridBand>();
        internal UltraGridBand(UltraGridLayout layout, string key, UltraGridBand parent)
        {
            Layout = layout; Key = key; ParentBand = parent;
            Columns = new ColumnsCollection(this);
            Summaries = new SummarySettingsCollection(this);
        }
        public UltraGridLayout Layout { get; private set; }
        public string Key { get; internal set; }
        public int Index { get { return Layout.Bands.list_.IndexOf(this); } }
        public UltraGridBand ParentBand { get; private set; }
        public ColumnsCollection Columns { get; private set; }
        public SummarySettingsCollection Summaries { get; private set; }
        public string SummaryFooterCaption { get; set; }
        public UltraGridOverride Override { get; } = new UltraGridOverride();
        public bool Hidden { get; set; }
        public bool ColHeadersVisible { get; set; } = true;
        public bool UseRowLayout { get; set; }
        public GroupsCollection Groups { get; } = new GroupsCollection();
        /// <summary>The columns the rows are sorted by (those with an ascending or descending indicator).</summary>
        public ColumnsCollection SortedColumns
        {
            get
            {
                // This builds a new collection on each read, holding the columns that show an
                // ascending or descending indicator, in column order. In Infragistics,
                // SortedColumns is kept as sorting changes and lists the columns by sort priority.
                var sorted = new ColumnsCollection(this);
                sorted.list_.AddRange(Columns.list_.FindAll(c => c.SortIndicator == SortIndicator.Ascending || c.SortIndicator == SortIndicator.Descending));
                return sorted;
            }
        }
    }

    public class ColumnsCollection : IEnumerable
    {
        internal readonly List<UltraGridColumn> list_ = new List<UltraGridColumn>();
        internal UltraGridBand band_;
        internal ColumnsCollection(UltraGridBand band) { band_ = band; }
        public int Count { get { return list_.Count; } }
        public UltraGridColumn this[int index] { get { return list_[index]; } }
        public UltraGridColumn this[string key] { get { return Find(key) ?? throw new ArgumentException("Key not found: " + key, "key"); } }
        internal UltraGridColumn Find(string key) { return list_.Find(c => string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)); }
        public bool Exists(string key) { return Find(key) != null; }
        public UltraGridBand Band { get { return band_; } }
        public object[] All { get { return list_.ToArray(); } }
        public void Remove(string key) { var c = Find(key); if (c != null) Remove(c); }
        public void Remove(UltraGridColumn column) { list_.Remove(column); band_.Layout.grid_?.LayoutChanged(); }
        /// <summary>An unbound column at the given index: its cells hold their own values.</summary>
        public UltraGridColumn Insert(int index, string key)
        {
            var c = new UltraGridColumn(band_, key, null);
            list_.Insert(Math.Min(index, list_.Count), c);
            band_.Layout.grid_?.LayoutChanged();
            return c;
        }
        /// <summary>An unbound column: its cells hold their own values.</summary>
        public UltraGridColumn Add(string key) { return Add(key, key); }
        public UltraGridColumn Add(string key, string caption)
        {
            var c = new UltraGridColumn(band_, key, null);
            c.Header.Caption = caption;
            list_.Add(c);
            band_.Layout.grid_?.LayoutChanged();
            return c;
        }
        public ColumnEnumerator GetEnumerator() { return new ColumnEnumerator(list_.ToArray()); }
        IEnumerator IEnumerable.GetEnumerator() { return GetEnumerator(); }
    }

    /// <summary>Walks a snapshot of a band's columns (Current is typed, so With .Current binds early).</summary>
    public class ColumnEnumerator : IEnumerator
    {
        readonly UltraGridColumn[] columns_;
        int index_ = -1;
        internal ColumnEnumerator(UltraGridColumn[] columns) { columns_ = columns; }
        public UltraGridColumn Current { get { return columns_[index_]; } }
        object IEnumerator.Current { get { return Current; } }
        public bool MoveNext() { return ++index_ < columns_.Length; }
        public void Reset() { index_ = -1; }
        /// <summary>Lets For Each walk the enumerator itself.</summary>
        public ColumnEnumerator GetEnumerator() { return this; }
    }

    public class UltraGridColumn
    {
        internal PropertyDescriptor property_;
        internal UltraGridColumn(UltraGridBand band, string key, PropertyDescriptor property)
        {
            Band = band; Key = key; property_ = property;
            Header = new ColumnHeader(this);
            Header.VisiblePosition = band.Columns.Count;
        }
        public UltraGridBand Band { get; private set; }
        public string Key { get; private set; }
        public int Index { get { return Band.Columns.list_.IndexOf(this); } }
        public ColumnHeader Header { get; private set; }
        public bool IsBound { get { return property_ != null; } }
        Type dataType_ = typeof(object);
        public Type DataType { get { return property_ != null ? property_.PropertyType : dataType_; } set { dataType_ = value ?? typeof(object); } }
        public bool TabStop { get; set; } = true;
        public bool AutoEdit { get; set; } = true;
        public string NullText { get; set; }
        public object MaxValue { get; set; }
        public object MinValue { get; set; }
        public UltraGridGroup Group { get; set; }
        public Appearance CellButtonAppearance { get; } = new Appearance();
        FormattedLinkLabel.FormattedLinkEditor linkEditor_;
        /// <summary>The editor of the column's cells: a link editor for FormattedLinkLabel columns.</summary>
        public EmbeddableEditorBase Editor
        {
            // Any style but FormattedLinkLabel gives null here, unlike Infragistics, whose column
            // Editor always returns the editor that shows the column's cells.
            get { return Style == ColumnStyle.FormattedLinkLabel ? (linkEditor_ ?? (linkEditor_ = new FormattedLinkLabel.FormattedLinkEditor())) : null; }
        }
        bool hidden_;
        public bool Hidden { get { return hidden_; } set { hidden_ = value; Band.Layout.grid_?.LayoutChanged(); } }
        int width_ = 100;
        public int Width { get { return width_; } set { width_ = value; Band.Layout.grid_?.LayoutChanged(); } }
        string format_;
        public string Format { get { return format_; } set { format_ = value; Band.Layout.grid_?.LayoutChanged(); } }
        ColumnStyle style_;
        public ColumnStyle Style { get { return style_; } set { style_ = value; Band.Layout.grid_?.LayoutChanged(); } }
        object valueList_;
        public object ValueList { get { return valueList_; } set { valueList_ = value; Band.Layout.grid_?.LayoutChanged(); } }
        Activation cellActivation_;
        public Activation CellActivation { get { return cellActivation_; } set { cellActivation_ = value; Band.Layout.grid_?.LayoutChanged(); } }
        public Appearance CellAppearance { get; } = new Appearance();
        public CellClickAction CellClickAction { get; set; }
        public ButtonDisplayStyle ButtonDisplayStyle { get; set; }
        public CellDisplayStyle CellDisplayStyle { get; set; }
        public string MaskInput { get; set; }
        public UltraWinMaskedEdit.MaskMode MaskDisplayMode { get; set; }
        public UltraWinMaskedEdit.MaskMode MaskClipMode { get; set; }
        public char PromptChar { get; set; }
        public SortIndicator SortIndicator { get; set; }
        public int MaxLength { get; set; }
        public DefaultableBoolean CellMultiLine { get; set; }
        public DefaultableBoolean AllowRowSummaries { get; set; }
        public object Tag { get; set; }

        /// <summary>Text of a value as a cell of this column shows it: the value list's display text, else Format, else a Date column's short date.</summary>
        internal string FormatValue(object value)
        {
            if (value == null || value is DBNull) return NullText ?? "";
            string text = ValueListText(ValueList, value);
            if (text != null) return text;
            if (!string.IsNullOrEmpty(Format) && value is IFormattable f) return f.ToString(Format, null);
            // A Date column's editor shows the date alone, as a DateTime column shows date and time.
            if (value is DateTime d && Style == ColumnStyle.Date) return d.ToShortDateString();
            return value.ToString();
        }

        internal static string ValueListText(object valueList, object value)
        {
            if (valueList is ValueList vl)
                foreach (ValueListItem item in vl.ValueListItems)
                    if (Equals(item.DataValue, value) || (item.DataValue != null && value != null && item.DataValue.ToString() == value.ToString()))
                        return item.DisplayText;
            return null;
        }
    }

    public class ColumnHeader
    {
        internal ColumnHeader(UltraGridColumn column) { Column = column; }
        public UltraGridColumn Column { get; private set; }
        string caption_;
        public string Caption { get { return caption_ ?? Column.Key; } set { caption_ = value; Column.Band.Layout.grid_?.LayoutChanged(); } }
        int visiblePosition_;
        public int VisiblePosition { get { return visiblePosition_; } set { visiblePosition_ = value; Column.Band.Layout.grid_?.LayoutChanged(); } }
        public Appearance Appearance { get; } = new Appearance();
        public string ToolTipText { get; set; }
    }
}

namespace Infragistics.Win.UltraWinGrid
{
    public class GroupsCollection : IEnumerable
    {
        readonly List<UltraGridGroup> list_ = new List<UltraGridGroup>();
        public int Count { get { return list_.Count; } }
        public UltraGridGroup this[int index] { get { return list_[index]; } }
        public UltraGridGroup this[string key] { get { return list_.Find(g => string.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase)) ?? throw new ArgumentException("Key not found: " + key); } }
        public UltraGridGroup Add(string key) { var g = new UltraGridGroup(key); list_.Add(g); return g; }
        public IEnumerator GetEnumerator() { return list_.GetEnumerator(); }
    }

    /// <summary>A caption over a set of columns (the columns name it in Group).</summary>
    public class UltraGridGroup
    {
        internal UltraGridGroup(string key) { Key = key; Header = new GroupHeader(); }
        public string Key { get; private set; }
        public GroupHeader Header { get; private set; }
    }

    public class GroupHeader
    {
        public string Caption { get; set; }
        public Appearance Appearance { get; } = new Appearance();
    }
}
