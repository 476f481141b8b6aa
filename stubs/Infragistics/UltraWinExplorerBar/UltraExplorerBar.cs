// Stand-in for the Infragistics WinForms controls v6.2: UltraExplorerBar, a panel of groups (Key, Text, Items or a
// Container control). Items show as buttons: a click raises ItemClick and, for the checkable styles, checks the
// item (the others of its group unchecked) raising ItemCheckStateChanged. A group header click makes the group
// active through ActiveGroupChanging (cancelable) and ActiveGroupChanged.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Shared;

namespace Infragistics.Win.UltraWinExplorerBar
{
    /// <summary>
    /// Imitates the explorer bar with plain Windows Forms controls. Groups and items hold their own
    /// state. A change to a group's or item's text, visibility or checked state, to a group's
    /// expansion or container, or to either collection calls the bar's Rebuild. Rebuild removes and
    /// disposes the generated buttons, hides the container panels and docks everything again.
    /// Clicking a header toggles a group's expansion in the stacked styles and activates it in the
    /// navigation pane style. Clicking an item checks it according to its style.
    /// </summary>
    public enum ItemStyle { Default, Button, StateButton, ToggleButton, CheckGroup, OptionButton, Label, Separator }
    public enum GroupStyle { Default, SmallImagesWithText, LargeImagesWithText, ControlContainer }
    public enum UltraExplorerBarStyle { ExplorerBar, Listbar, OutlookNavigationPane, Toolbox, VisualStudio2005Toolbox }
    public enum UltraExplorerBarViewStyle { Default, Office2000, Office2003, Office2007, XP, XPExplorerBar }

    public class AppearancesSettings
    {
        private Appearance appearance_, headerAppearance_;
        public Appearance Appearance { get { return appearance_ ?? (appearance_ = new Appearance()); } set { appearance_ = value; } }
        public Appearance HeaderAppearance { get { return headerAppearance_ ?? (headerAppearance_ = new Appearance()); } set { headerAppearance_ = value; } }
    }

    public class UltraExplorerBarItemSettings
    {
        private readonly AppearancesSettings appearancesSmall_ = new AppearancesSettings();
        public ItemStyle Style { get; set; }
        public AppearancesSettings AppearancesSmall { get { return appearancesSmall_; } }
    }

    public class UltraExplorerBarGroupSettings
    {
        private readonly AppearancesSettings appearancesSmall_ = new AppearancesSettings();
        public GroupStyle Style { get; set; }
        /// <summary>
        /// ShowExpansionIndicator, NavigationAllowHide and ShowInkButton are only stored in this
        /// stub and change nothing on screen. The real control shows or hides the expansion
        /// indicator by this setting.
        /// </summary>
        public DefaultableBoolean ShowExpansionIndicator { get; set; }
        public DefaultableBoolean NavigationAllowHide { get; set; }
        public ShowInkButton ShowInkButton { get; set; }
        public AppearancesSettings AppearancesSmall { get { return appearancesSmall_; } }
    }

    public class UltraExplorerBarContainerControl : Panel
    {
    }

    public class UltraExplorerBarItem : KeyedSubObjectBase
    {
        private bool checked_;
        private string text_ = "";
        private bool visible_ = true;
        private readonly UltraExplorerBarItemSettings settings_ = new UltraExplorerBarItemSettings();

        public UltraExplorerBarItem() { }
        public UltraExplorerBarItem(string key) { Key = key; }

        internal UltraExplorerBarGroup Group { get; set; }
        public UltraExplorerBarItemSettings Settings { get { return settings_; } }
        public string Text { get { return text_; } set { text_ = value ?? ""; Refresh(); } }
        public bool Visible { get { return visible_; } set { visible_ = value; Refresh(); } }

        /// <summary>Checking an item unchecks the others of its group; each change raises ItemCheckStateChanged.</summary>
        public bool Checked
        {
            get { return checked_; }
            set
            {
                if (checked_ == value) return;
                if (value && Group != null)
                    foreach (UltraExplorerBarItem other in Group.Items)
                        if (other != this && other.checked_) other.Checked = false;
                checked_ = value;
                Refresh();
                UltraExplorerBar bar = Group == null ? null : Group.ExplorerBar;
                if (bar != null) bar.OnItemCheckStateChanged(new ItemEventArgs(this));
            }
        }

        internal ItemStyle EffectiveStyle
        {
            get
            {
                if (settings_.Style != ItemStyle.Default) return settings_.Style;
                UltraExplorerBar bar = Group == null ? null : Group.ExplorerBar;
                return bar == null ? ItemStyle.Button : bar.ItemSettings.Style;
            }
        }

        void Refresh() { if (Group != null && Group.ExplorerBar != null) Group.ExplorerBar.Rebuild(); }
    }

    public class UltraExplorerBarItemsCollection : Collection<UltraExplorerBarItem>
    {
        private readonly UltraExplorerBarGroup group_;
        internal UltraExplorerBarItemsCollection(UltraExplorerBarGroup group) { group_ = group; }

        public UltraExplorerBarItem this[string key]
        {
            get
            {
                foreach (UltraExplorerBarItem i in this) if (string.Equals(i.Key, key, StringComparison.OrdinalIgnoreCase)) return i;
                throw new ArgumentException("Key not found: " + key);
            }
        }

        public bool Exists(string key)
        {
            foreach (UltraExplorerBarItem i in this) if (string.Equals(i.Key, key, StringComparison.OrdinalIgnoreCase)) return true;
            return false;
        }

        public UltraExplorerBarItem Add(string key, string text) { UltraExplorerBarItem i = new UltraExplorerBarItem(key); i.Text = text; Add(i); return i; }
        public new UltraExplorerBarItem Add(UltraExplorerBarItem item) { base.Add(item); return item; }

        protected override void InsertItem(int index, UltraExplorerBarItem item) { item.Group = group_; base.InsertItem(index, item); Refresh(); }
        protected override void RemoveItem(int index) { this[index].Group = null; base.RemoveItem(index); Refresh(); }
        protected override void ClearItems() { foreach (UltraExplorerBarItem i in this) i.Group = null; base.ClearItems(); Refresh(); }
        void Refresh() { if (group_.ExplorerBar != null) group_.ExplorerBar.Rebuild(); }
    }

    public class UltraExplorerBarGroup : KeyedSubObjectBase
    {
        private string text_ = "";
        private bool visible_ = true, expanded_ = true;
        private UltraExplorerBarContainerControl container_;
        private readonly UltraExplorerBarGroupSettings settings_ = new UltraExplorerBarGroupSettings();

        public UltraExplorerBarGroup() { Items = new UltraExplorerBarItemsCollection(this); }

        internal UltraExplorerBar ExplorerBar { get; set; }
        public UltraExplorerBarItemsCollection Items { get; private set; }
        public UltraExplorerBarGroupSettings Settings { get { return settings_; } }
        public string Text { get { return text_; } set { text_ = value ?? ""; Refresh(); } }
        public bool Visible { get { return visible_; } set { visible_ = value; Refresh(); } }
        public bool Expanded { get { return expanded_; } set { expanded_ = value; Refresh(); } }
        public UltraExplorerBarContainerControl Container { get { return container_; } set { container_ = value; Refresh(); } }

        public bool Selected
        {
            get { return ExplorerBar != null && ExplorerBar.SelectedGroup == this; }
            set { if (value && ExplorerBar != null) ExplorerBar.SelectedGroup = this; }
        }

        public bool Active
        {
            get { return ExplorerBar != null && ExplorerBar.ActiveGroup == this; }
            set { if (ExplorerBar != null) ExplorerBar.ActiveGroup = value ? this : (Active ? null : ExplorerBar.ActiveGroup); }
        }

        void Refresh() { if (ExplorerBar != null) ExplorerBar.Rebuild(); }
    }

    public class UltraExplorerBarGroupsCollection : Collection<UltraExplorerBarGroup>
    {
        private readonly UltraExplorerBar bar_;
        internal UltraExplorerBarGroupsCollection(UltraExplorerBar bar) { bar_ = bar; }

        public UltraExplorerBarGroup this[string key]
        {
            get
            {
                foreach (UltraExplorerBarGroup g in this) if (string.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase)) return g;
                throw new ArgumentException("Key not found: " + key);
            }
        }

        public bool Exists(string key)
        {
            foreach (UltraExplorerBarGroup g in this) if (string.Equals(g.Key, key, StringComparison.OrdinalIgnoreCase)) return true;
            return false;
        }

        /// <summary>A new group with this text (and no key).</summary>
        public UltraExplorerBarGroup Add(string text) { UltraExplorerBarGroup g = new UltraExplorerBarGroup(); g.Text = text; Add(g); return g; }
        public new UltraExplorerBarGroup Add(UltraExplorerBarGroup group) { base.Add(group); return group; }

        protected override void InsertItem(int index, UltraExplorerBarGroup item) { item.ExplorerBar = bar_; base.InsertItem(index, item); bar_.Rebuild(); }
        protected override void RemoveItem(int index) { this[index].ExplorerBar = null; base.RemoveItem(index); bar_.Rebuild(); }
        protected override void ClearItems() { foreach (UltraExplorerBarGroup g in this) g.ExplorerBar = null; base.ClearItems(); bar_.Rebuild(); }
    }

    public class ItemEventArgs : EventArgs
    {
        public ItemEventArgs(UltraExplorerBarItem item) { Item = item; }
        public UltraExplorerBarItem Item { get; private set; }
    }

    public class GroupEventArgs : EventArgs
    {
        public GroupEventArgs(UltraExplorerBarGroup group) { Group = group; }
        public UltraExplorerBarGroup Group { get; private set; }
    }

    public class CancelableGroupEventArgs : CancelEventArgs
    {
        public CancelableGroupEventArgs(UltraExplorerBarGroup group) { Group = group; }
        public UltraExplorerBarGroup Group { get; private set; }
    }

    public delegate void ItemCheckStateChangedEventHandler(object sender, ItemEventArgs e);
    public delegate void ActiveGroupChangedEventHandler(object sender, GroupEventArgs e);
    public delegate void ActiveGroupChangingEventHandler(object sender, CancelableGroupEventArgs e);

    public class UltraExplorerBar : Panel
    {
        private UltraExplorerBarGroup activeGroup_, selectedGroup_;
        private readonly UltraExplorerBarItemSettings itemSettings_ = new UltraExplorerBarItemSettings();
        private readonly UltraExplorerBarGroupSettings groupSettings_ = new UltraExplorerBarGroupSettings();
        private bool building_;

        public UltraExplorerBar() { Groups = new UltraExplorerBarGroupsCollection(this); BackColor = SystemColors.Window; }

        public event ItemCheckStateChangedEventHandler ItemCheckStateChanged;
        public event ActiveGroupChangedEventHandler ActiveGroupChanged;
        public event ActiveGroupChangingEventHandler ActiveGroupChanging;

        public UltraExplorerBarGroupsCollection Groups { get; private set; }
        public UltraExplorerBarItemSettings ItemSettings { get { return itemSettings_; } }
        public UltraExplorerBarGroupSettings GroupSettings { get { return groupSettings_; } }
        /// <summary>
        /// Style only picks between the navigation pane layout and a stack of groups here.
        /// ViewStyle, BorderStyle, NavigationAllowGroupReorder, ShowDefaultContextMenu and
        /// UseLargeGroupHeaderImages are kept but never used. The real control paints its look and
        /// borders by these settings.
        /// </summary>
        public UltraExplorerBarStyle Style { get; set; }
        public UltraExplorerBarViewStyle ViewStyle { get; set; }
        public new UIElementBorderStyle BorderStyle { get; set; }
        public bool NavigationCurrentGroupAreaHeaderVisible { get; set; }
        public bool NavigationAllowGroupReorder { get; set; }
        public bool ShowDefaultContextMenu { get; set; }
        public DefaultableBoolean UseLargeGroupHeaderImages { get; set; }

        /// <summary>The group whose container (or items) the navigation pane shows.</summary>
        public UltraExplorerBarGroup SelectedGroup
        {
            get { return selectedGroup_; }
            set { if (selectedGroup_ != value) { selectedGroup_ = value; Rebuild(); } }
        }

        /// <summary>Setting a group raises ActiveGroupChanging (which may cancel) and ActiveGroupChanged.</summary>
        public UltraExplorerBarGroup ActiveGroup
        {
            get { return activeGroup_; }
            set { Activate(value); }
        }

        void Activate(UltraExplorerBarGroup group)
        {
            if (group == activeGroup_) return;
            if (group != null)
            {
                CancelableGroupEventArgs ce = new CancelableGroupEventArgs(group);
                if (ActiveGroupChanging != null) ActiveGroupChanging(this, ce);
                if (ce.Cancel) return;
            }
            activeGroup_ = group;
            if (group != null) selectedGroup_ = group;
            Rebuild();
            if (group != null && ActiveGroupChanged != null) ActiveGroupChanged(this, new GroupEventArgs(group));
        }

        internal void OnItemCheckStateChanged(ItemEventArgs e) { if (ItemCheckStateChanged != null) ItemCheckStateChanged(this, e); }

        void OnItemClicked(UltraExplorerBarItem item)
        {
            switch (item.EffectiveStyle)
            {
                case ItemStyle.StateButton:
                case ItemStyle.CheckGroup:
                case ItemStyle.OptionButton: item.Checked = true; break;
                case ItemStyle.ToggleButton: item.Checked = !item.Checked; break;
            }
        }

        /// <summary>Lays the groups out again: a header button each, then its items or its container.</summary>
        internal void Rebuild()
        {
            if (building_) return;
            building_ = true;
            SuspendLayout();
            try
            {
                for (int i = Controls.Count - 1; i >= 0; i--)
                {
                    Control c = Controls[i];
                    if (c is UltraExplorerBarContainerControl) c.Visible = false;
                    else { Controls.RemoveAt(i); c.Dispose(); }
                }
                bool pane = Style == UltraExplorerBarStyle.OutlookNavigationPane;
                // Docked controls are laid out from the last added: a stack of groups is added bottom-up,
                // the navigation pane's headers top-down (docked at the bottom), its open group last.
                for (int n = 0; n < Groups.Count; n++)
                {
                    UltraExplorerBarGroup group = Groups[pane ? n : Groups.Count - 1 - n];
                    if (!group.Visible) continue;
                    if (!pane && group.Expanded) AddGroupBody(group, DockStyle.Top);
                    Button header = new Button();
                    header.Text = group.Text;
                    header.TextAlign = ContentAlignment.MiddleLeft;
                    header.Image = group.Settings.AppearancesSmall.HeaderAppearance.GetImage(null);
                    header.ImageAlign = ContentAlignment.MiddleLeft;
                    header.TextImageRelation = TextImageRelation.ImageBeforeText;
                    header.Font = new Font(Font, FontStyle.Bold);
                    header.Height = 26;
                    header.Dock = pane ? DockStyle.Bottom : DockStyle.Top;
                    UltraExplorerBarGroup target = group;
                    header.Click += delegate { if (pane) Activate(target); else target.Expanded = !target.Expanded; };
                    Controls.Add(header);
                }
                if (pane && selectedGroup_ != null && selectedGroup_.ExplorerBar == this)
                {
                    if (NavigationCurrentGroupAreaHeaderVisible)
                    {
                        Label caption = new Label();
                        caption.Text = selectedGroup_.Text;
                        caption.Font = new Font(Font.FontFamily, 11, FontStyle.Bold);
                        caption.BackColor = SystemColors.ActiveCaption;
                        caption.ForeColor = SystemColors.ActiveCaptionText;
                        caption.Height = 24;
                        caption.TextAlign = ContentAlignment.MiddleLeft;
                        caption.Dock = DockStyle.Top;
                        Controls.Add(caption);
                    }
                    AddGroupBody(selectedGroup_, DockStyle.Fill);
                }
            }
            finally { building_ = false; ResumeLayout(true); }
        }

        void AddGroupBody(UltraExplorerBarGroup group, DockStyle dock)
        {
            if (group.Container != null)
            {
                Controls.Remove(group.Container);
                Controls.Add(group.Container);
                group.Container.Dock = dock;
                group.Container.Visible = true;
                if (dock == DockStyle.Fill) group.Container.BringToFront();
                return;
            }
            // Every visible item becomes a flat clickable button, whatever its style. A Separator
            // item shows as a button with its text, unlike the real control, which draws a
            // separator line.
            for (int i = group.Items.Count - 1; i >= 0; i--)
            {
                UltraExplorerBarItem item = group.Items[i];
                if (!item.Visible) continue;
                CheckBox button = new CheckBox();
                button.Appearance = System.Windows.Forms.Appearance.Button;
                button.FlatStyle = FlatStyle.Flat;
                button.FlatAppearance.BorderSize = 0;
                button.AutoCheck = false;
                button.Checked = item.Checked;
                button.BackColor = item.Checked ? SystemColors.GradientInactiveCaption : BackColor;
                button.Text = item.Text;
                button.Image = item.Settings.AppearancesSmall.Appearance.GetImage(null);
                button.ImageAlign = ContentAlignment.MiddleLeft;
                button.TextAlign = ContentAlignment.MiddleLeft;
                button.TextImageRelation = TextImageRelation.ImageBeforeText;
                button.Padding = new Padding(12, 0, 0, 0);
                button.Height = 24;
                button.Dock = DockStyle.Top;
                UltraExplorerBarItem target = item;
                button.Click += delegate { OnItemClicked(target); };
                Controls.Add(button);
            }
        }
    }
}
