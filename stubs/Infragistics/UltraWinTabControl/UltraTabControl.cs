// Stand-in for the Infragistics WinForms controls v6.2: UltraTabControl on the Windows Forms TabControl. Its
// Tabs (by key or index) each own an UltraTabPageControl; SelectedTab may also be Nothing, and a change of the
// selected tab, by the user or by code, raises SelectedTabChanging (cancelable) and SelectedTabChanged.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win.UltraWinTabs;

namespace Infragistics.Win.UltraWinTabs
{
    /// <summary>
    /// These layout enumerations are only stored by UltraTabControl and do not affect where the
    /// tabs go or how their rows are built. The real control arranges its tabs by them.
    /// </summary>
    public enum TabLayoutStyle { SingleRowAutoSize, SingleRowFixed, SingleRowSizeToFit, SingleRowTabsPerRow, MultiRowAutoSize, MultiRowFixed, MultiRowSizeToFit, MultiRowTabsPerRow, SingleRowCompressed }
    public enum MultiRowSelectionStyle { Default, MoveSelectedRowToBottom, HighlightTab }
}

namespace Infragistics.Win.UltraWinTabControl
{
    public enum ViewStyle { Default, Standard, Office2003, VisualStudio, VisualStudio2005 }
    public enum UltraTabControlStyle { Default, Flat, PropertyPage, PropertyPageFlat, VisualStudio2005 }

    public class UltraTabPageControl : TabPage
    {
        internal UltraTab Tab { get; set; }
    }

    /// <summary>The controls shown on every tab: moved onto the selected tab's page, behind its own controls.</summary>
    public class UltraTabSharedControlsPage : Panel
    {
    }

    public class UltraTab
    {
        private UltraTabPageControl tabPage_;
        private string text_ = "";
        private bool visible_ = true;
        private Appearance appearance_;

        internal UltraTabControl Owner { get; set; }
        public string Key { get; set; }
        public object Tag { get; set; }
        public DefaultableBoolean AllowMoving { get; set; }
        public Appearance Appearance { get { return appearance_ ?? (appearance_ = new Appearance()); } set { appearance_ = value; } }

        /// <summary>Whether this is its control's selected tab; setting True selects it.</summary>
        public bool Selected
        {
            get { return Owner != null && Owner.SelectedTab == this; }
            set { if (Owner != null && value) Owner.SelectedTab = this; }
        }

        public string Text
        {
            get { return text_; }
            set { text_ = value ?? ""; if (tabPage_ != null) tabPage_.Text = text_; }
        }

        public bool Visible
        {
            get { return visible_; }
            set { visible_ = value; if (Owner != null) Owner.LayoutTabs(); }
        }

        public UltraTabPageControl TabPage
        {
            get
            {
                if (tabPage_ == null) TabPage = new UltraTabPageControl();
                return tabPage_;
            }
            set
            {
                tabPage_ = value;
                if (value == null) return;
                value.Tab = this;
                value.Text = text_;
                if (Owner != null) Owner.LayoutTabs();
            }
        }
    }

    public class UltraTabsCollection : Collection<UltraTab>
    {
        private readonly UltraTabControl owner_;
        internal UltraTabsCollection(UltraTabControl owner) { owner_ = owner; }

        public UltraTab this[string key]
        {
            get
            {
                foreach (UltraTab t in this) if (string.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase)) return t;
                throw new ArgumentException("Key not found: " + key);
            }
        }

        public bool Exists(string key)
        {
            foreach (UltraTab t in this) if (string.Equals(t.Key, key, StringComparison.OrdinalIgnoreCase)) return true;
            return false;
        }

        public void AddRange(UltraTab[] tabs) { foreach (UltraTab t in tabs) Add(t); }

        protected override void InsertItem(int index, UltraTab item) { base.InsertItem(index, item); item.Owner = owner_; owner_.LayoutTabs(); }
        protected override void RemoveItem(int index) { UltraTab t = this[index]; base.RemoveItem(index); t.Owner = null; owner_.TabRemoved(t); }
        protected override void ClearItems() { foreach (UltraTab t in this) t.Owner = null; base.ClearItems(); owner_.TabRemoved(null); }
    }

    public delegate void SelectedTabChangedEventHandler(object sender, SelectedTabChangedEventArgs e);
    public delegate void SelectedTabChangingEventHandler(object sender, SelectedTabChangingEventArgs e);

    public class SelectedTabChangedEventArgs : EventArgs
    {
        public SelectedTabChangedEventArgs(UltraTab previousSelectedTab, UltraTab tab) { PreviousSelectedTab = previousSelectedTab; Tab = tab; }
        public UltraTab PreviousSelectedTab { get; private set; }
        public UltraTab Tab { get; private set; }
    }

    public class SelectedTabChangingEventArgs : CancelEventArgs
    {
        public SelectedTabChangingEventArgs(UltraTab tab) { Tab = tab; }
        public UltraTab Tab { get; private set; }
    }

    public class UltraTabControl : TabControl, ISupportInitialize
    {
        private readonly UltraTabsCollection tabs_;
        private UltraTab selectedTab_;
        private UltraTabSharedControlsPage sharedControlsPage_;
        private Appearance appearance_, selectedTabAppearance_;
        private bool syncing_;

        public UltraTabControl() { tabs_ = new UltraTabsCollection(this); ImageList = new ImageList(); }

        public event SelectedTabChangedEventHandler SelectedTabChanged;
        public event SelectedTabChangingEventHandler SelectedTabChanging;

        public UltraTabsCollection Tabs { get { return tabs_; } }
        /// <summary>
        /// ViewStyle, Style, TabsPerRow, the control's Appearance and SelectedTabAppearance are
        /// only stored in this stub and change nothing drawn. The real control draws its tabs and
        /// client area with them.
        /// </summary>
        public ViewStyle ViewStyle { get; set; }
        public UltraTabControlStyle Style { get; set; }
        public TabLayoutStyle TabLayoutStyle { get; set; }
        public MultiRowSelectionStyle MultiRowSelectionStyle { get; set; }
        public int TabsPerRow { get; set; }
        public new Appearance Appearance { get { return appearance_ ?? (appearance_ = new Appearance()); } set { appearance_ = value; } }
        public Appearance SelectedTabAppearance { get { return selectedTabAppearance_ ?? (selectedTabAppearance_ = new Appearance()); } set { selectedTabAppearance_ = value; } }

        public UltraTabSharedControlsPage SharedControlsPage
        {
            get { return sharedControlsPage_; }
            set { sharedControlsPage_ = value; ShowSharedControls(); }
        }

        /// <summary>The selected tab, or Nothing; setting it raises SelectedTabChanging and SelectedTabChanged.</summary>
        public new UltraTab SelectedTab
        {
            get { return selectedTab_; }
            set { Select(value); }
        }

        public void BeginInit() { }
        public void EndInit() { LayoutTabs(); }

        bool Select(UltraTab tab)
        {
            if (tab == selectedTab_) return true;
            if (tab != null)
            {
                SelectedTabChangingEventArgs ce = new SelectedTabChangingEventArgs(tab);
                if (SelectedTabChanging != null) SelectedTabChanging(this, ce);
                if (ce.Cancel) { ShowSelected(); return false; }
            }
            UltraTab previous = selectedTab_;
            selectedTab_ = tab;
            ShowSelected();
            if (SelectedTabChanged != null) SelectedTabChanged(this, new SelectedTabChangedEventArgs(previous, tab));
            return true;
        }

        void ShowSelected()
        {
            if (selectedTab_ == null || !TabPages.Contains(selectedTab_.TabPage)) return;
            syncing_ = true;
            try { base.SelectedTab = selectedTab_.TabPage; }
            finally { syncing_ = false; }
            ShowSharedControls();
        }

        void ShowSharedControls()
        {
            TabPage page = base.SelectedTab;
            if (sharedControlsPage_ == null || page == null || sharedControlsPage_.Controls.Count == 0) return;
            sharedControlsPage_.Dock = DockStyle.Fill;
            page.Controls.Add(sharedControlsPage_);
            sharedControlsPage_.SendToBack();
        }

        /// <summary>Shows the visible tabs' pages in the order of Tabs.</summary>
        internal void LayoutTabs()
        {
            syncing_ = true;
            try
            {
                int i = 0;
                foreach (UltraTab t in tabs_)
                {
                    if (!t.Visible) { if (TabPages.Contains(t.TabPage)) TabPages.Remove(t.TabPage); continue; }
                    // Only the image of a tab's Appearance is used. Its colours and font are
                    // ignored, unlike the real control, which draws each tab with them. An image
                    // is added to the image list only while the page has no ImageIndex, so a later
                    // change of the image does not show.
                    Image image = t.Appearance.GetImage(ImageList);
                    if (image != null && t.TabPage.ImageIndex < 0) { ImageList.Images.Add(image); t.TabPage.ImageIndex = ImageList.Images.Count - 1; }
                    int at = TabPages.IndexOf(t.TabPage);
                    if (at != i) { if (at >= 0) TabPages.Remove(t.TabPage); TabPages.Insert(i, t.TabPage); }
                    i++;
                }
            }
            finally { syncing_ = false; }
            ShowSelected();
        }

        internal void TabRemoved(UltraTab tab)
        {
            syncing_ = true;
            try
            {
                for (int i = TabPages.Count - 1; i >= 0; i--)
                {
                    UltraTabPageControl p = TabPages[i] as UltraTabPageControl;
                    if (p != null && (p.Tab == tab || p.Tab == null || !tabs_.Contains(p.Tab))) TabPages.RemoveAt(i);
                }
            }
            finally { syncing_ = false; }
            if (selectedTab_ != null && !tabs_.Contains(selectedTab_)) Select(null);
        }

        protected override void OnSelecting(TabControlCancelEventArgs e)
        {
            base.OnSelecting(e);
            if (syncing_ || e.Cancel || e.TabPage == null) return;
            UltraTabPageControl page = e.TabPage as UltraTabPageControl;
            if (page == null || page.Tab == null || page.Tab == selectedTab_) return;
            SelectedTabChangingEventArgs ce = new SelectedTabChangingEventArgs(page.Tab);
            if (SelectedTabChanging != null) SelectedTabChanging(this, ce);
            e.Cancel = ce.Cancel;
        }

        protected override void OnSelected(TabControlEventArgs e)
        {
            base.OnSelected(e);
            if (syncing_) return;
            UltraTabPageControl page = e.TabPage as UltraTabPageControl;
            if (page == null || page.Tab == null || page.Tab == selectedTab_) return;
            UltraTab previous = selectedTab_;
            selectedTab_ = page.Tab;
            ShowSharedControls();
            if (SelectedTabChanged != null) SelectedTabChanged(this, new SelectedTabChangedEventArgs(previous, page.Tab));
        }

        protected override Control.ControlCollection CreateControlsInstance() { return new TabControls(this); }

        /// <summary>Takes the shared-controls page aside; tab pages go in as on a TabControl.</summary>
        class TabControls : TabControl.ControlCollection
        {
            private readonly UltraTabControl owner_;
            public TabControls(UltraTabControl owner) : base(owner) { owner_ = owner; }

            public override void Add(Control value)
            {
                if (value is UltraTabSharedControlsPage) { owner_.sharedControlsPage_ = (UltraTabSharedControlsPage)value; return; }
                base.Add(value);
            }
        }
    }
}
