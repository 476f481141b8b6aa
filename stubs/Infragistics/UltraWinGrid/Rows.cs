// Stand-in for the Infragistics UltraWinGrid control (v6.2): rows, cells and row collections over the
// bound lists. Written from the ElbeZa callers only.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;

namespace Infragistics.Win.UltraWinGrid
{
    /// <summary>The rows of one bound list: band 0's rows, or one parent row's child rows of a band.</summary>
    public class RowsCollection : IEnumerable
    {
        internal readonly List<UltraGridRow> list_ = new List<UltraGridRow>();
        internal IList source_;
        bool stale_; // the item properties changed: these rows wait for the rebind and take no more changes
        internal readonly Dictionary<string, SummaryValue> summaryValues_ = new Dictionary<string, SummaryValue>();

        internal RowsCollection(UltraGridBand band, UltraGridRow parentRow, IList source)
        {
            Band = band; ParentRow = parentRow; source_ = source;
            if (source_ is IBindingList bl) bl.ListChanged += Source_ListChanged;
            Sync();
        }

        public UltraGridBand Band { get; private set; }
        public UltraGridRow ParentRow { get; private set; }
        public int Count { get { return list_.Count; } }
        public UltraGridRow this[int index] { get { return list_[index]; } }
        public UltraGridRow GetItem(int index) { return list_[index]; }
        public IEnumerator GetEnumerator() { return list_.ToArray().GetEnumerator(); }
        internal UltraGrid Grid { get { return Band.Layout.grid_; } }

        public void ExpandAll(bool recursive) { SetExpanded(true, recursive); }
        public void CollapseAll(bool recursive) { SetExpanded(false, recursive); }
        void SetExpanded(bool expanded, bool recursive)
        {
            foreach (var r in list_)
            {
                r.Expanded = expanded;
                if (recursive) foreach (var c in r.childRows_) c.SetExpanded(expanded, true);
            }
        }

        public void Refresh(RefreshRow action)
        {
            if (action == RefreshRow.ReloadData) Sync(true);
            else if (action == RefreshRow.FireInitializeRow) foreach (var r in list_.ToArray()) Grid?.FireInitializeRow(r, true);
            Grid?.DataChanged();
        }

        internal void Detach()
        {
            if (source_ is IBindingList bl) bl.ListChanged -= Source_ListChanged;
            foreach (var r in list_) r.DetachChildren();
        }

        void Source_ListChanged(object sender, ListChangedEventArgs e)
        {
            if (stale_) return;
            if (e.ListChangedType == ListChangedType.ItemChanged && e.NewIndex >= 0 && e.NewIndex < list_.Count
                && ReferenceEquals(list_[e.NewIndex].ListObject, source_[e.NewIndex]))
            {
                Grid?.FireInitializeRow(list_[e.NewIndex], true);
            }
            else if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted
                     || e.ListChangedType == ListChangedType.PropertyDescriptorChanged)
            {
                stale_ = true;
                if (Grid != null) Grid.RebindAtOnce();
                return;
            }
            else Sync(e.ListChangedType == ListChangedType.Reset);
            Grid?.DataChanged();
        }

        /// <summary>Brings the rows in line with the list: rows of items still there stay (with their settings).</summary>
        internal void Sync(bool deep = false)
        {
            var old = new Dictionary<object, UltraGridRow>(new RefComparer());
            foreach (var r in list_) if (r.ListObject != null && !old.ContainsKey(Identity(r.ListObject))) old[Identity(r.ListObject)] = r;
            var fresh = new List<UltraGridRow>();
            var added = new List<UltraGridRow>();
            if (source_ != null)
                foreach (object item in source_)
                {
                    UltraGridRow row;
                    if (item != null && old.TryGetValue(Identity(item), out row)) { old.Remove(Identity(item)); row.ListObject = item; }
                    else { row = new UltraGridRow(this, item); added.Add(row); }
                    fresh.Add(row);
                }
            foreach (var gone in old.Values) gone.DetachChildren();
            list_.Clear();
            list_.AddRange(fresh);
            foreach (var r in fresh)
            {
                bool isNew = added.Contains(r);
                if (isNew) Grid?.FireInitializeRow(r, false);
                if (deep || isNew) r.SyncChildren();
            }
        }

        /// <summary>What a row stands for: a DataRowView's DataRow (views hand out new DataRowViews), else the item.</summary>
        static object Identity(object item) { return item is System.Data.DataRowView drv ? drv.Row : item; }

        /// <summary>Points the collection at another list of the same rows (a relation yields a new view each time).</summary>
        internal void Rebase(IList source)
        {
            if (source_ is IBindingList old) old.ListChanged -= Source_ListChanged;
            source_ = source;
            if (source_ is IBindingList bl) bl.ListChanged += Source_ListChanged;
            Sync();
        }

        sealed class RefComparer : IEqualityComparer<object>
        {
            public new bool Equals(object x, object y) { return ReferenceEquals(x, y); }
            public int GetHashCode(object obj) { return System.Runtime.CompilerServices.RuntimeHelpers.GetHashCode(obj); }
        }
    }

    public class UltraGridRow
    {
        internal readonly List<RowsCollection> childRows_ = new List<RowsCollection>();
        internal readonly Dictionary<UltraGridColumn, UltraGridCell> cells_ = new Dictionary<UltraGridColumn, UltraGridCell>();
        bool expanded_;

        internal UltraGridRow(RowsCollection parent, object listObject)
        {
            ParentCollection = parent; ListObject = listObject;
            Cells = new CellsCollection(this);
        }

        public RowsCollection ParentCollection { get; private set; }
        public UltraGridBand Band { get { return ParentCollection.Band; } }
        public UltraGridRow ParentRow { get { return ParentCollection.ParentRow; } }
        public object ListObject { get; internal set; }
        public int Index { get { return ParentCollection.list_.IndexOf(this); } }
        public CellsCollection Cells { get; private set; }
        public object Tag { get; set; }
        public bool Hidden { get; set; }
        public Activation Activation { get; set; }
        public Appearance Appearance { get; } = new Appearance();
        public bool HasChild() { return childRows_.Exists(c => c.Count > 0); }

        public bool Expanded
        {
            get { return expanded_; }
            set
            {
                if (expanded_ == value) return;
                expanded_ = value;
                var grid = Band.Layout.grid_;
                if (grid == null) return;
                if (value) grid.OnAfterRowExpanded(new RowEventArgs(this)); else grid.OnAfterRowCollapsed(new RowEventArgs(this));
                grid.DataChanged();
            }
        }

        public bool Selected
        {
            get { var g = Band.Layout.grid_; return g != null && g.IsRowSelected(this); }
            set { Band.Layout.grid_?.SelectRow(this, value); }
        }

        public bool IsActiveRow { get { return Band.Layout.grid_?.ActiveRow == this; } }
        public void Activate() { var g = Band.Layout.grid_; if (g != null) g.ActiveRow = this; }

        /// <summary>Commits the pending edit of the bound item.</summary>
        public bool Update()
        {
            // This always returns true, even when the commit or EndEdit has no effect.
            // Infragistics' Update returns false when the row could not be updated.
            Band.Layout.grid_?.CommitEdit();
            if (ListObject is IEditableObject eo) eo.EndEdit();
            return true;
        }

        /// <summary>Removes the bound item from its list.</summary>
        public bool Delete() { return Delete(true); }
        public bool Delete(bool displayPrompt)
        {
            // displayPrompt is ignored, and the item is removed at once with no confirmation. In
            // Infragistics, Delete(true) asks the user first.
            var list = ParentCollection.source_;
            if (list == null) return false;
            int i = list.IndexOf(ListObject);
            if (i < 0) return false;
            list.RemoveAt(i);
            if (!(list is IBindingList)) { ParentCollection.Sync(); Band.Layout.grid_?.DataChanged(); }
            return true;
        }

        public void Refresh() { Refresh(RefreshRow.RefreshDisplay); }
        public void Refresh(RefreshRow action)
        {
            var grid = Band.Layout.grid_;
            if (action == RefreshRow.ReloadData) SyncChildren();
            if (action != RefreshRow.RefreshDisplay) grid?.FireInitializeRow(this, true);
            grid?.DataChanged();
        }

        internal void SyncChildren()
        {
            foreach (var band in Band.childBands_)
            {
                IList list = null;
                try { list = band.childProperty_.GetValue(ListObject) as IList; } catch (Exception) { }
                var existing = childRows_.Find(c => c.Band == band);
                if (existing != null) existing.Rebase(list);
                else childRows_.Add(new RowsCollection(band, this, list));
            }
        }

        internal void DetachChildren()
        {
            foreach (var c in childRows_) c.Detach();
            childRows_.Clear();
        }

        internal UltraGridCell GetCell(UltraGridColumn column)
        {
            UltraGridCell cell;
            if (!cells_.TryGetValue(column, out cell)) cells_[column] = cell = new UltraGridCell(this, column);
            return cell;
        }
    }

    public class CellsCollection : IEnumerable
    {
        readonly UltraGridRow row_;
        internal CellsCollection(UltraGridRow row) { row_ = row; }
        public int Count { get { return row_.Band.Columns.Count; } }
        public UltraGridCell this[string key] { get { return row_.GetCell(row_.Band.Columns[key]); } }
        public UltraGridCell this[int index] { get { return row_.GetCell(row_.Band.Columns[index]); } }
        public UltraGridCell this[UltraGridColumn column] { get { return row_.GetCell(column); } }
        public bool Exists(string key) { return row_.Band.Columns.Exists(key); }
        public IEnumerator GetEnumerator()
        {
            foreach (UltraGridColumn c in row_.Band.Columns) yield return row_.GetCell(c);
        }
    }

    public class UltraGridCell
    {
        object unboundValue_;
        Activation? activation_;
        internal UltraGridCell(UltraGridRow row, UltraGridColumn column) { Row = row; Column = column; }
        public UltraGridRow Row { get; private set; }
        public UltraGridColumn Column { get; private set; }
        public UltraGridBand Band { get { return Row.Band; } }
        bool hidden_;
        public bool Hidden { get { return hidden_; } set { hidden_ = value; Row.Band.Layout.grid_?.DataChanged(); } }
        public object Tag { get; set; }
        public Appearance Appearance { get; } = new Appearance();
        public Appearance ButtonAppearance { get; } = new Appearance();
        object valueList_;
        public object ValueList { get { return valueList_ ?? Column.ValueList; } set { valueList_ = value; Row.Band.Layout.grid_?.DataChanged(); } }
        ColumnStyle style_;
        public ColumnStyle Style { get { return style_; } set { style_ = value; Row.Band.Layout.grid_?.DataChanged(); } }
        public ColumnStyle StyleResolved { get { return style_ != ColumnStyle.Default ? style_ : Column.Style; } }

        public Activation Activation
        {
            get { return activation_ ?? (Row.Activation > Column.CellActivation ? Row.Activation : Column.CellActivation); }
            set { activation_ = value; Row.Band.Layout.grid_?.DataChanged(); }
        }

        /// <summary>The bound item's property value (unbound columns keep it in the cell).</summary>
        public object Value
        {
            get
            {
                if (Column.property_ == null) return unboundValue_;
                if (Row.ListObject == null) return null;
                // A row taken out of its table keeps no values until the grid rebinds.
                if (Row.ListObject is System.Data.DataRowView v && v.Row.RowState == System.Data.DataRowState.Detached && !v.Row.HasVersion(System.Data.DataRowVersion.Proposed)) return null;
                return Column.property_.GetValue(Row.ListObject);
            }
            set { SetValue(value, false); }
        }

        /// <summary>Writes a value to the bound item (converted to the column's type) and commits it.</summary>
        internal void SetValue(object value, bool byUser)
        {
            if (Column.property_ == null) { unboundValue_ = value; }
            else
            {
                object v = ConvertTo(value, Column.DataType);
                Column.property_.SetValue(Row.ListObject, v);
                // EndEdit commits each cell change as soon as it is written, whatever UpdateMode
                // says. In Infragistics, the edit stays pending on the row until the row is
                // updated.
                if (Row.ListObject is IEditableObject eo) eo.EndEdit();
            }
            var grid = Row.Band.Layout.grid_;
            if (grid == null) return;
            if (byUser) grid.OnAfterCellUpdate(new CellEventArgs(this));
            grid.DataChanged();
        }

        internal static object ConvertTo(object value, Type type)
        {
            Type t = Nullable.GetUnderlyingType(type) ?? type;
            if (value == null || value is DBNull || (value is string s0 && s0.Trim().Length == 0 && t != typeof(string)))
                return t == type && t.IsValueType ? (object)DBNull.Value : null;
            if (t == typeof(object) || t.IsInstanceOfType(value)) return value;
            if (value is string s)
            {
                s = s.Trim();
                if (t == typeof(bool)) return s == "1" || bool.Parse(s);
                if (t == typeof(decimal) || t == typeof(double) || t == typeof(float) || t == typeof(int) || t == typeof(long) || t == typeof(short) || t == typeof(byte))
                    return Convert.ChangeType(decimal.Parse(s.Replace("%", ""), NumberStyles.Any, CultureInfo.CurrentCulture), t, CultureInfo.CurrentCulture);
                if (t == typeof(DateTime)) return DateTime.Parse(s, CultureInfo.CurrentCulture);
                if (t == typeof(Guid)) return new Guid(s);
            }
            if (t.IsEnum) return Enum.ToObject(t, value);
            return Convert.ChangeType(value, t, CultureInfo.CurrentCulture);
        }

        /// <summary>The value as the cell shows it.</summary>
        public string Text
        {
            get
            {
                var grid = Row.Band.Layout.grid_;
                if (grid != null && IsInEditMode && grid.EditingControl != null) return grid.EditingControl.Text;
                // A check box being clicked has no editing control: the edited state is in the cell.
                if (grid != null && IsActiveCell && (grid.IsCurrentCellDirty || grid.IsCurrentCellInEditMode) && grid.CurrentCell is System.Windows.Forms.DataGridViewCheckBoxCell box)
                    return Convert.ToString(box.EditingCellFormattedValue);
                return ValueText;
            }
        }

        /// <summary>The stored value as text: its value list's display text, else formatted by the column.</summary>
        internal string ValueText
        {
            get { object v = Value; return UltraGridColumn.ValueListText(ValueList, v) ?? Column.FormatValue(v); }
        }

        public bool IsActiveCell { get { return Row.Band.Layout.grid_?.ActiveCell == this; } }
        public bool IsInEditMode { get { var g = Row.Band.Layout.grid_; return g != null && g.ActiveCell == this && g.IsCurrentCellInEditMode; } }
        public bool DroppedDown
        {
            get { var g = Row.Band.Layout.grid_; return IsInEditMode && g.EditingControl is System.Windows.Forms.ComboBox cb && cb.DroppedDown; }
        }
        public void Activate() { var g = Row.Band.Layout.grid_; if (g != null) g.ActiveCell = this; }
    }

    public class SelectedRowsCollection : IEnumerable
    {
        readonly UltraGrid grid_;
        internal SelectedRowsCollection(UltraGrid grid) { grid_ = grid; }
        List<UltraGridRow> Items() { return grid_.SelectedGridRows(); }
        public int Count { get { return Items().Count; } }
        public UltraGridRow this[int index] { get { return Items()[index]; } }
        public void Clear() { foreach (var r in Items()) grid_.SelectRow(r, false); }
        public IEnumerator GetEnumerator() { return Items().GetEnumerator(); }
    }

    public class Selected
    {
        /// <summary>
        /// Only the selected rows are kept here. Infragistics' Selected also carries the selected
        /// Cells and Columns.
        /// </summary>
        internal Selected(UltraGrid grid) { Rows = new SelectedRowsCollection(grid); }
        public SelectedRowsCollection Rows { get; private set; }
    }
}
