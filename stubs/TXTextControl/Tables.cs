// Stand-in for TX Text Control: tables. A table is a span of the control's text, one line a row, cells
// parted by tabs; the cells read and write that text, so what the user types in a cell is its Text.
using System;
using System.Collections.Generic;
using System.Linq;

namespace TXTextControl
{
    public class Table : Span
    {
        internal readonly Dictionary<long, TableCellFormat> Formats = new Dictionary<long, TableCellFormat>();
        internal Table() { Rows = new TableRowCollection(this); Columns = new TableColumnCollection(this); Cells = new TableCellCollection(this); }
        public int ID { get; set; }
        /// <summary>Right edges of the first row's cells in twips (the RTF's \cellx); empty for a table made here.</summary>
        internal int[] CellX = new int[0];
        public TableRowCollection Rows { get; }
        public TableColumnCollection Columns { get; }
        public TableCellCollection Cells { get; }
        public void Select() { Owner.Select(Pos, Len); }

        internal string[] Lines()
        {
            string t = Owner.TextOf(this);
            if (t.EndsWith("\n")) t = t.Substring(0, t.Length - 1);
            return t.Split('\n');
        }
        internal int RowCount => Lines().Length;
        internal int ColCount => Lines().Max(l => l.Split('\t').Length);

        /// <summary>0-based text position and length of cell (row, col), both 1-based; -1 where the row has no such cell.</summary>
        internal int CellPos(int row, int col, out int length)
        {
            string[] lines = Lines();
            length = 0;
            if (row < 1 || row > lines.Length) return -1;
            int p = Pos;
            for (int r = 0; r < row - 1; r++) p += lines[r].Length + 1;
            string[] cells = lines[row - 1].Split('\t');
            if (col < 1 || col > cells.Length) return -1;
            for (int c = 0; c < col - 1; c++) p += cells[c].Length + 1;
            length = cells[col - 1].Length;
            return p;
        }
        internal int LineStart(int row)
        {
            string[] lines = Lines();
            int p = Pos;
            for (int r = 0; r < row - 1 && r < lines.Length; r++) p += lines[r].Length + 1;
            return p;
        }

        /// <summary>Row and column (1-based) of a text position inside the table.</summary>
        internal void At(int pos, out int row, out int col)
        {
            string[] lines = Lines();
            int p = Pos; row = lines.Length; col = 1;
            for (int r = 0; r < lines.Length; r++)
            {
                if (pos <= p + lines[r].Length)
                {
                    row = r + 1;
                    col = lines[r].Substring(0, Math.Max(0, Math.Min(lines[r].Length, pos - p))).Count(ch => ch == '\t') + 1;
                    return;
                }
                p += lines[r].Length + 1;
            }
        }
        internal int CurrentRow { get { At(Owner.SelectionStart, out int r, out _); return Owner.Contains(this, Owner.SelectionStart) ? r : RowCount; } }
        internal int CurrentCol { get { At(Owner.SelectionStart, out _, out int c); return Owner.Contains(this, Owner.SelectionStart) ? c : ColCount; } }
    }

    public class TableCellFormat
    {
        public int BottomBorderWidth { get; set; }
    }

    public class TableCell
    {
        private readonly Table table_;
        internal TableCell(Table table, int row, int col) { table_ = table; Row = row; Column = col; }
        public int Row { get; }
        public int Column { get; }
        /// <summary>1-based text position of the cell.</summary>
        public int Start => table_.CellPos(Row, Column, out _) + 1;
        public string Text
        {
            get { int p = table_.CellPos(Row, Column, out int n); return p < 0 ? "" : table_.Owner.Text.Substring(p, n); }
            set
            {
                int p = table_.CellPos(Row, Column, out int n);
                if (p < 0) return;
                string v = (value ?? "").Replace("\r\n", " ").Replace('\n', ' ').Replace('\r', ' ').Replace('\t', ' ');
                table_.Owner.ReplaceRange(p, n, v, table_);
                // The input position goes to the end of the cell's new text, so that rows filled
                // one by one (fill a row, add one below it, fill that) follow each other.
                table_.Owner.Select(p + v.Length, 0);
            }
        }
        public TableCellFormat CellFormat
        {
            get
            {
                long key = ((long)Row << 32) | (uint)Column;
                if (!table_.Formats.TryGetValue(key, out var f)) table_.Formats[key] = f = new TableCellFormat();
                return f;
            }
        }
    }

    public class TableCellCollection : IEnumerable<TableCell>
    {
        private readonly Table table_;
        internal TableCellCollection(Table table) { table_ = table; }
        public int Count => table_.Lines().Sum(l => l.Split('\t').Length);
        public TableCell GetItem(int row, int col) => table_.CellPos(row, col, out _) < 0 ? null : new TableCell(table_, row, col);
        /// <summary>The cell at the input position.</summary>
        public TableCell GetItem() => new TableCell(table_, table_.CurrentRow, table_.CurrentCol);
        public IEnumerator<TableCell> GetEnumerator()
        {
            string[] lines = table_.Lines();
            for (int r = 0; r < lines.Length; r++)
                for (int c = 0; c < lines[r].Split('\t').Length; c++) yield return new TableCell(table_, r + 1, c + 1);
        }
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class TableRow
    {
        private readonly Table table_;
        internal TableRow(Table table, int row) { table_ = table; Row = row; }
        public int Row { get; }
        public void Select() { int p = table_.LineStart(Row); table_.Owner.Select(p, table_.Lines()[Row - 1].Length); }
    }

    public class TableRowCollection
    {
        private readonly Table table_;
        internal TableRowCollection(Table table) { table_ = table; }
        public int Count => table_.RowCount;
        public TableRow GetItem() => new TableRow(table_, table_.CurrentRow);
        public TableRow GetItem(int row) => new TableRow(table_, row);

        /// <summary>Adds count empty rows before or after the row at the input position (or at the end).</summary>
        public bool Add(TableAddPosition position, int count)
        {
            int row = position == TableAddPosition.Bottom ? table_.RowCount : table_.CurrentRow;
            int at = position == TableAddPosition.Before ? table_.LineStart(row) : table_.LineStart(row + 1);
            string line = new string('\t', table_.ColCount - 1) + "\n";
            string rows = string.Concat(Enumerable.Repeat(line, count));
            if (at >= table_.End && !table_.Owner.TextOf(table_).EndsWith("\n")) rows = "\n" + rows.Substring(0, rows.Length - 1);
            table_.Owner.ReplaceRange(at, 0, rows, table_);
            return true;
        }

        /// <summary>Removes the row at the input position; the table goes when it was the last one.</summary>
        public bool Remove()
        {
            if (table_.RowCount == 1) { table_.Owner.RemoveSpan(table_, false); return true; }
            int row = table_.CurrentRow;
            int p = table_.LineStart(row);
            table_.Owner.ReplaceRange(p, table_.Lines()[row - 1].Length + 1, "", table_);
            return true;
        }
    }

    public class TableColumnCollection
    {
        private readonly Table table_;
        internal TableColumnCollection(Table table) { table_ = table; }
        public int Count => table_.ColCount;

        /// <summary>Adds an empty column left (Before) or right of the column at the input position.</summary>
        public bool Add(TableAddPosition position)
        {
            int col = table_.CurrentCol;
            for (int r = table_.RowCount; r >= 1; r--)
            {
                int p = table_.CellPos(r, col, out int n);
                if (p < 0) continue;
                table_.Owner.ReplaceRange(position == TableAddPosition.Before ? p : p + n, 0, "\t", table_);
            }
            return true;
        }

        /// <summary>Removes the column at the input position.</summary>
        public bool Remove()
        {
            if (table_.ColCount == 1) { table_.Owner.RemoveSpan(table_, false); return true; }
            int col = table_.CurrentCol;
            for (int r = table_.RowCount; r >= 1; r--)
            {
                int p = table_.CellPos(r, col, out int n);
                if (p < 0) continue;
                bool last = table_.CellPos(r, col + 1, out _) < 0;
                if (last && col > 1) table_.Owner.ReplaceRange(p - 1, n + 1, "", table_);
                else if (!last) table_.Owner.ReplaceRange(p, n + 1, "", table_);
            }
            return true;
        }
    }

    public class TableCollection : IEnumerable<Table>
    {
        private readonly TextControl owner_;
        internal TableCollection(TextControl owner) { owner_ = owner; }
        private List<Table> Items => owner_.Spans.OfType<Table>().OrderBy(t => t.Pos).ToList();
        public int Count => Items.Count;
        /// <summary>The table at the input position, or Nothing.</summary>
        public Table GetItem() { int p = owner_.SelectionStart; return Items.LastOrDefault(t => owner_.Contains(t, p)); }
        public Table GetItem(int id) => Items.FirstOrDefault(t => t.ID == id);
        public bool Add(int rows, int columns) => Add(rows, columns, 0);

        /// <summary>Inserts an empty table of rows x columns at the input position.</summary>
        public bool Add(int rows, int columns, int id)
        {
            if (rows < 1 || columns < 1) return false;
            int at = owner_.SelectionStart;
            if (at > 0 && owner_.Text[at - 1] != '\n') { owner_.ReplaceRange(at, 0, "\n", null); at++; }
            var t = new Table { ID = id };
            owner_.InsertSpan(at, string.Concat(Enumerable.Repeat(new string('\t', columns - 1) + "\n", rows)), t);
            owner_.Select(at, 0);
            return true;
        }
        /// <summary>Removes the table at the input position, or the one with the given ID, with its text.</summary>
        public bool Remove() => Remove(GetItem());
        public bool Remove(int id) => Remove(GetItem(id));
        private bool Remove(Table table)
        {
            if (table == null) return false;
            owner_.RemoveSpan(table, false);
            return true;
        }
        public IEnumerator<Table> GetEnumerator() => Items.GetEnumerator();
        System.Collections.IEnumerator System.Collections.IEnumerable.GetEnumerator() => GetEnumerator();
    }
}
