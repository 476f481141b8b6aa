// Stand-in for the Infragistics WinForms controls v6.2: ListTool (a menu's list of entries, e.g. the recent
// files) on the Windows Forms ToolStripMenuItem: a menu adds it like any item, its ListToolItems show as its
// sub-items, and a click on one raises ToolClick with that ListToolItem.
using System;
using System.Collections.ObjectModel;
using System.Windows.Forms;

namespace Infragistics.Win.UltraWinToolbars
{
    public class ListToolItem
    {
        public ListToolItem(string key, string text) { Key = key; Text = text; }
        public string Key { get; private set; }
        public string Text { get; set; }
        public override string ToString() { return Text; }
    }

    public class ListToolItemsCollection : Collection<ListToolItem>
    {
        private readonly ListTool tool_;
        internal ListToolItemsCollection(ListTool tool) { tool_ = tool; }

        public ListToolItem Add(string key, string text) { ListToolItem i = new ListToolItem(key, text); Add(i); return i; }
        public ListToolItem Insert(int index, string key, string text) { ListToolItem i = new ListToolItem(key, text); Insert(index, i); return i; }

        /// <summary>The index of the item with this key, or -1.</summary>
        public int IndexOf(string key)
        {
            for (int i = 0; i < Count; i++) if (string.Equals(this[i].Key, key, StringComparison.OrdinalIgnoreCase)) return i;
            return -1;
        }

        protected override void InsertItem(int index, ListToolItem item) { base.InsertItem(index, item); tool_.ShowItems(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); tool_.ShowItems(); }
        protected override void ClearItems() { base.ClearItems(); tool_.ShowItems(); }
    }

    public class ToolClickEventArgs : EventArgs
    {
        public ToolClickEventArgs(ListTool tool, ListToolItem listToolItem) { Tool = tool; ListToolItem = listToolItem; }
        public ListTool Tool { get; private set; }
        public ListToolItem ListToolItem { get; private set; }
    }

    public delegate void ToolClickEventHandler(object sender, ToolClickEventArgs e);

    public class ListTool : ToolStripMenuItem
    {
        public ListTool(string key) { Name = key; ListToolItems = new ListToolItemsCollection(this); Enabled = false; }

        /// <summary>
        /// The tool itself raises this event when one of its entries is clicked. In Infragistics,
        /// ToolClick is an event of UltraToolbarsManager, which raises it for all of its tools.
        /// </summary>
        public event ToolClickEventHandler ToolClick;

        public string Key { get { return Name; } }
        public ListToolItemsCollection ListToolItems { get; private set; }

        internal void ShowItems()
        {
            DropDownItems.Clear();
            for (int i = 0; i < ListToolItems.Count; i++)
            {
                ListToolItem item = ListToolItems[i];
                ToolStripMenuItem entry = new ToolStripMenuItem("&" + (i + 1) + " " + item.Text);
                entry.Name = item.Key;
                entry.Click += delegate { if (ToolClick != null) ToolClick(this, new ToolClickEventArgs(this, item)); };
                DropDownItems.Add(entry);
            }
            Enabled = ListToolItems.Count > 0;
        }
    }
}
