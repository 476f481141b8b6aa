/*
 * Presents the child plugins as tabs inside a styled group box, which StartPlugin places in the
 * Shell's information area; the box's header shows the current tab's caption. Selecting a tab
 * stops the plugin of the tab being left and starts the plugin of the new one. Selection follows
 * the Explorer plugin's "selection_changed" messages, which name the tab by child ID. The
 * Explorer's OnGroupChanging is passed to the current tab's BeforeStopPlugin. A hidden ToolStrip
 * holds items added by key, and clicks on them are reported through the public OnMenuItemClicked
 * event.
 */
using System;
using Infragistics.Win.Misc;
using Infragistics.Win.UltraWinTabControl;
using System.Drawing;
using System.Windows.Forms;

namespace ElbeZa.CDF
{
    public class Information : ElbeZa.Plugin, IMenuProvider
    {
        /// <summary>
        /// A tab control whose tab keys are child plugin IDs and whose tab Tags are the child
        /// plugins themselves.
        /// </summary>
        private UltraTabControl container_;
        private UltraGroupBox group_;
        /// <summary>
        /// A hidden strip behind the public menu methods; its items are found by Name, which holds
        /// the caller's key.
        /// </summary>
        private ToolStrip menuStrip_;

        #region ElbeZa.Plugin Members

        /// <summary>
        /// The group box is built first because both the strip and the tab control are added to it.
        /// </summary>
        public override int InitPlugin(object data)
        {
            group_ = new UltraGroupBox();
            group_.Text = "Group";
            group_.ViewStyle = GroupBoxViewStyle.Janus;
            group_.HeaderAppearance.BackColor = SystemColors.HotTrack;
            group_.HeaderAppearance.ForeColor = Color.WhiteSmoke;
            group_.HeaderAppearance.FontData.SizeInPoints = 12;
            group_.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True;
            group_.HeaderAppearance.FontData.Name = "Arial";
            
            // InitToolStrip adds the strip to group_, so group_ must exist before this call.
            InitToolStrip();

            container_ = new UltraTabControl();
            container_.ViewStyle = ViewStyle.Default;
            container_.Style = UltraTabControlStyle.VisualStudio2005;
            container_.Dock = DockStyle.Fill;

            group_.Controls.Add(container_);

            container_.SelectedTabChanged += new SelectedTabChangedEventHandler(container__SelectedTabChanged);

            // SendToBack moves the strip to the end of the group box's controls. WinForms docks
            // from the back, so a top-docked strip claims its edge before the filled tab control
            // takes the rest.
            menuStrip_.SendToBack();
            return 0;
        }

        /// <summary>
        /// The plugin of the tab being left is stopped before the new tab's plugin starts, and the
        /// header takes the new tab's caption. A change to no tab only stops the old plugin.
        /// </summary>
        void container__SelectedTabChanged(object sender, SelectedTabChangedEventArgs e)
        {
            if (e.PreviousSelectedTab != null)
            {
                Plugin p = e.PreviousSelectedTab.Tag as Plugin;
                p.StopPlugin(null);
            }

            if (e.Tab != null)
            {
                Plugin p = e.Tab.Tag as Plugin;
                if (p != null)
                {
                    group_.Text = e.Tab.Text;
                    p.StartPlugin(null);
                }
            }
        }

        /// <summary>
        /// Reads the group box header. A new value is applied only while a tab is selected, and the
        /// next tab change replaces it with that tab's caption.
        /// </summary>
        public override string Text
        {
            get
            {
                return group_.Text;
            }
            set
            {
                if (container_.SelectedTab != null)
                {
                    group_.Text = value;
                }
            }
        }

        /// <summary>
        /// Tabs are built only on the first call, in Childs order, and null children are skipped.
        /// Later calls clear the selection, so the next selection message counts as a change even
        /// when it names the page shown before.
        /// </summary>
        public override int StartPlugin(object data)
        {
            ElbeZa.Registrar.Instance().Shell.SetInformationArea(group_);

            if (container_.Tabs.Count == 0)
            {
                for (int i = 0; i < Childs.Count; i++)
                {
                    Plugin p = Childs[i];

                    if (p != null)
                    {
                        UltraTab tab = new UltraTab();
                        // The tab key is the child's ID. Explorer selection messages find tabs by
                        // this key, and the widget below is added to the page it reaches.
                        tab.Key = p.ID;
                        // "&" marks a mnemonic in a caption; doubled, it shows (Assets & Liabilities).
                        tab.Text = p.Name.Replace("&", "&&");
                        tab.Tag = p;
                        container_.Tabs.Add(tab);

                        // A child without a widget still gets a tab, with an empty page.
                        if (p.GetWidget() != null)
                        {
                            p.GetWidget().Dock = DockStyle.Fill;
                            container_.Tabs[p.ID].TabPage.Controls.Add(p.GetWidget());
                        }
                    }
                }
            }
            else
            {
                container_.SelectedTab = null;
            }
            return 0;
        }

        /// <summary>
        /// Stops every child, not only the plugin on the selected tab.
        /// </summary>
        public override int StopPlugin(object data)
        {
            for (int i = 0; i < Childs.Count; i++)
            {
                Plugin p = Childs[i];

                if (p != null)
                {
                    p.StopPlugin(null);
                }
            }
            return 0;
        }

        /// <summary>
        /// Hooks the Explorer plugin's events; if that plugin is absent, no message ever selects a
        /// tab. The base associate runs either way, and its result is returned.
        /// </summary>
        public override int associate()
        {
            Plugin p = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Explorer");
            if (p != null)
            {
                p.OnMessage += new MessageHandler(explorer_OnMessage);
                p.OnGroupChanging += new GroupChangeHandler(explorer_OnGroupChanging);
            }

            return base.associate();
        }

        /// <summary>
        /// Hands the cancel arguments to the plugin on the selected tab, so its BeforeStopPlugin
        /// can refuse to leave the page. With no tab selected, nothing is asked.
        /// </summary>
        void explorer_OnGroupChanging(object sender, ElbeZa.CancelArgs e, ElbeZa.Item messageArgs)
        {
            if (container_.SelectedTab != null)
            {
                Plugin p = container_.SelectedTab.Tag as Plugin;
                p.BeforeStopPlugin(e);
            }
        }

        /// <summary>
        /// Only "selection_changed" is handled. The Item's ID is used as the tab key, so the IDs
        /// the Explorer sends must be the same child IDs used as keys in StartPlugin.
        /// </summary>
        void explorer_OnMessage(object sender, string messageId, ElbeZa.Item messageArgs)
        {
            if (messageId == "selection_changed")
            {
                container_.SelectedTab = container_.Tabs[messageArgs.ID];
            }
        }

        #endregion              

        #region IMenuProvider interface

        /// <summary>
        /// The strip starts hidden, and its ItemClicked event is passed on as OnMenuItemClicked.
        /// </summary>
        private void InitToolStrip()
        {
            menuStrip_ = new ToolStrip();
            group_.Controls.Add(menuStrip_);
            menuStrip_.Visible = false;
            menuStrip_.ItemClicked += new ToolStripItemClickedEventHandler(menuStrip__ItemClicked);
        }

        /// <summary>
        /// Reports the clicked item's Name, which AddMenu set to the caller's key.
        /// </summary>
        void menuStrip__ItemClicked(object sender, ToolStripItemClickedEventArgs e)
        {
            if (OnMenuItemClicked != null)
            {
                OnMenuItemClicked.Invoke(this, e.ClickedItem.Name);
            }
        }

        public event MenuItemClicked OnMenuItemClicked;
        public event MenuItemSelectionChanged OnMenuItemSelectionChanged;

        /// <summary>
        /// The key becomes the item's Name, which is what RemoveMenu, EnableMenuItem and
        /// DisableMenuItem look up. A repeated key adds a second item, and a lookup by key then
        /// finds the first one.
        /// </summary>
        public bool AddMenu(string key, string displayText)
        {
            ToolStripItem item = menuStrip_.Items.Add(displayText);
            item.Name = key;

            return true;
        }

        public bool AddMenu(ToolStripItem item)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        /// <summary>
        /// RemoveByKey removes the first item whose Name equals the key.
        /// </summary>
        public void RemoveMenu(string key)
        {
            menuStrip_.Items.RemoveByKey(key);
        }
        public void Clear()
        {

            menuStrip_.Items.Clear();
        }
        public void EnableMenuItem(string key)
        {
            menuStrip_.Items[key].Enabled = true;
        }
        public void DisableMenuItem(string key)
        {
            menuStrip_.Items[key].Enabled = false;
        }

        /// <summary>
        /// Works like the text-only overload, but also gets an image from Registrar.GetImage, which
        /// returns the same shared blank bitmap for every ID.
        /// </summary>
        public bool AddMenu(string key, string displayText, string imgId)
        {
            ToolStripItem item = menuStrip_.Items.Add(displayText, ElbeZa.Registrar.Instance().GetImage(imgId));
            item.Name = key;

            return true;
        }

        public bool AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, Shortcut shortcut, bool HideItem, bool FirstGroupItem)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        public bool AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        public bool AddPopupSubMenu(string parentKey, string key, string displayText, string imgId)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        public bool AddPopupSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, int toolbarIndex) { throw new Exception("The method or operation is not implemented."); }

        public bool AddToolbarItem(string key, string displayText, string imageid)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        public bool AddToolbarItem(string parentKey, string key, string displayText, string imageid)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        public bool AddToolbar(string key)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        public void SetToolbarItemText(string parent, string key, string text)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        public bool RemoveToolbarItem(string parentKey, string key)
        {
            throw new Exception("The method or operation is not implemented.");
        }


        /// <summary>
        /// No recent-file list is kept, so this is always null.
        /// </summary>
        public object RecentFileList
        {
            get { return null; }
        }

        event MenuItemClicked IMenuProvider.OnMenuItemClicked
        {
            add {  }
            remove {}
        }

        event MenuItemSelectionChanged IMenuProvider.OnMenuItemSelectionChanged
        {
            add
            {
                throw new Exception("The method or operation is not implemented.");
            }
            remove
            {
                throw new Exception("The method or operation is not implemented.");
            }
        }

        bool IMenuProvider.AddMenu(string key, string displayText)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        bool IMenuProvider.AddMenu(string key, string displayText, string imgId)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        bool IMenuProvider.AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, Shortcut shortcut)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        bool IMenuProvider.AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, Shortcut shortcut, bool HideItem)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        bool IMenuProvider.AddToolbarItem(string key, string displayText, string imageid)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        bool IMenuProvider.AddToolbarItem(string key, string displayText, string imageid, Shortcut shortcut, string toolTipText)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        bool IMenuProvider.AddToolbarItem(string parentKey, string key, string displayText, string imageid)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        bool IMenuProvider.RemoveToolbarItem(string parentKey, string key)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        bool IMenuProvider.AddMenu(ToolStripItem item)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        void IMenuProvider.RemoveMenu(string key)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        void IMenuProvider.Clear()
        {
        }

        void IMenuProvider.EnableMenuItem(string key)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        void IMenuProvider.DisableMenuItem(string key)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        bool IMenuProvider.AddToolbar(string key)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        void IMenuProvider.SetToolbarItemText(string parent, string key, string text)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        void IMenuProvider.Visible(string key, bool Value)
        {
            throw new Exception("The method or operation is not implemented.");
        }

        #endregion
    }
}
