/*
 * Builds the shell's menu bar and main toolbar and carries out other plugins' menu and toolbar
 * requests on them by key. InitPlugin fills both strips, and StartPlugin attaches them to the
 * shell's container form. Menu entries made by NewEntry and all toolbar buttons report a click
 * through Raise, which fires OnMenuItemClicked with the item's key. Key lookups search the whole
 * menu tree before the toolbar. Buttons added through AddToolbarItem are tracked so Clear can take
 * back just those.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Infragistics.Win.UltraWinToolbars;

namespace ElbeZa.SupportNY
{
	/// <summary>
	/// The product's menu bar (File, View, Tools, Help) and main toolbar at the top of the shell.
	/// Every menu entry and toolbar button raises OnMenuItemClicked with its key; the toolbar's
	/// own buttons are TNew, TOpen, TSave, TClose, TPrint and THelp.
	/// </summary>
	public class MainMenu : Plugin, IMenuProvider
	{
		/// <summary>
		/// AddToolbar reports true only for this name, because no other toolbar exists.
		/// </summary>
		private const string MainToolbar = "MainToolbar";

		#region Fields
		private MenuStrip menuStrip_;
		private ToolStrip toolStrip_;
		private ListTool recentFiles_;
		/// <summary>
		/// Holds only the buttons added through AddToolbarItem. Buttons made by InitPlugin,
		/// AddSubMenu or AddPopupSubMenu are not tracked, so Clear leaves them alone.
		/// </summary>
		private readonly List<ToolStripItem> pageItems_ = new List<ToolStripItem>();
		#endregion

		public event MenuItemClicked OnMenuItemClicked;
		public event MenuItemSelectionChanged OnMenuItemSelectionChanged;

		#region Plugin
		public override int InitPlugin(object data)
		{
			menuStrip_ = new MenuStrip();
			toolStrip_ = new ToolStrip();
			toolStrip_.Name = MainToolbar;
			// Only the toolbar reports clicks here. Menu entries raise through the Click handler
			// attached in NewEntry.
			toolStrip_.ItemClicked += strip_ItemClicked;
			foreach (string menu in new string[] { "File", "View", "Tools", "Help" })
			{
				// The "&" goes into the display text only, so these menus are found again by the
				// plain keys "File", "View", "Tools" and "Help".
				AddMenu(menu, "&" + menu);
			}
			AddButton("TNew", "New", "imgNew", "New case");
			AddButton("TOpen", "Open", "imgOpen", "Open a case");
			AddButton("TSave", "Save", "imgSave", "Save the case");
			AddButton("TClose", "Close", "imgDefault", "Close the case");
			AddButton("TPrint", "Print", "imgPrint", "Print");
			AddButton("THelp", "Help", "imgHelp", "How Do I");
			return 0;
		}

		public override int StartPlugin(object data)
		{
			Form form = Registrar.Instance().Shell.ContainerForm;
			// The guard lets StartPlugin run more than once without adding the strips twice or
			// subscribing HelpRequested again.
			if (!form.Controls.Contains(menuStrip_))
			{
				// Added after the shell's host, so they dock first and take the top edge; the menu
				// bar last, so it sits above the toolbar.
				form.Controls.Add(toolStrip_);
				form.Controls.Add(menuStrip_);
				form.MainMenuStrip = menuStrip_;
				form.HelpRequested += form_HelpRequested;
			}
			menuStrip_.Visible = toolStrip_.Visible = true;
			return 0;
		}

		public override int StopPlugin(object data)
		{
			return 0;
		}
		#endregion

		#region Helpers
		private ToolStripItem AddButton(string key, string text, string imgId, string toolTip)
		{
			ToolStripButton button = new ToolStripButton(text, Registrar.Instance().GetImage(imgId));
			button.Name = key;
			button.ToolTipText = toolTip;
			button.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText;
			toolStrip_.Items.Add(button);
			return button;
		}

		/// <summary>The menu entry or toolbar button with this key, or null.</summary>
		private ToolStripItem Find(string key)
		{
			List<ToolStripItem> found = FindAll(menuStrip_.Items, key);
			// Menus take precedence. A key shared by a menu entry and its toolbar button, as
			// AddSubMenu creates, resolves to the menu entry. The toolbar indexer yields null when
			// nothing matches.
			return found.Count > 0 ? found[0] : toolStrip_.Items[key];
		}

		/// <summary>The menu entries with this key, at any depth.</summary>
		private static List<ToolStripItem> FindAll(ToolStripItemCollection items, string key)
		{
			List<ToolStripItem> found = new List<ToolStripItem>();
			foreach (ToolStripItem item in items)
			{
				// The match ignores case, so "file" finds "File". Children of a matching entry are
				// still searched, so every nested duplicate is collected, parents before children.
				if (string.Equals(item.Name, key, StringComparison.OrdinalIgnoreCase)) found.Add(item);
				ToolStripDropDownItem menu = item as ToolStripDropDownItem;
				if (menu != null) found.AddRange(FindAll(menu.DropDownItems, key));
			}
			return found;
		}

		private ToolStripMenuItem FindMenu(string key)
		{
			ToolStripMenuItem menu = Find(key) as ToolStripMenuItem;
			// A missing key and a key naming a toolbar button both end here, so the Add methods
			// that use FindMenu throw instead of returning false.
			if (menu == null) throw new ArgumentException(key + " is not a menu.");
			return menu;
		}

		private void Raise(string key)
		{
			if (OnMenuItemClicked != null) OnMenuItemClicked(this, key);
		}

		private void strip_ItemClicked(object sender, ToolStripItemClickedEventArgs e)
		{
			Raise(e.ClickedItem.Name);
		}

		/// <summary>Mono turns F1 into a help request, not a shortcut key: the entry of that shortcut is run.</summary>
		private void form_HelpRequested(object sender, HelpEventArgs e)
		{
			ToolStripMenuItem item = FindShortcut(menuStrip_.Items, Keys.F1);
			// When no enabled entry carries F1, Handled stays false and the help request goes on
			// as usual.
			if (item == null || !item.Enabled) return;
			e.Handled = true;
			item.PerformClick();
		}

		private static ToolStripMenuItem FindShortcut(ToolStripItemCollection items, Keys keys)
		{
			foreach (ToolStripItem entry in items)
			{
				ToolStripMenuItem item = entry as ToolStripMenuItem;
				// A non-menu item gives null here and is skipped along with anything under it.
				// Otherwise a matching entry is returned, or its submenu is searched depth-first,
				// so the first match in menu order wins.
				ToolStripMenuItem found = item == null || item.ShortcutKeys == keys ? item : FindShortcut(item.DropDownItems, keys);
				if (found != null) return found;
			}
			return null;
		}

		private ToolStripMenuItem NewEntry(string key, string displayText, string imgId)
		{
			ToolStripMenuItem item = new ToolStripMenuItem(displayText, Registrar.Instance().GetImage(imgId));
			item.Name = key;
			// Menus that open a submenu are no commands.
			item.Click += delegate { if (!item.HasDropDownItems) Raise(key); };
			return item;
		}
		#endregion

		#region IMenuProvider
		public bool AddMenu(string key, string displayText)
		{
			return AddMenu(key, displayText, null);
		}

		public bool AddMenu(string key, string displayText, string imgId)
		{
			ToolStripMenuItem item = NewEntry(key, displayText, imgId);
			// Top-level menus show text only, even when an image ID is passed.
			item.Image = null;
			return AddMenu(item);
		}

		public bool AddMenu(ToolStripItem item)
		{
			menuStrip_.Items.Add(item);
			return true;
		}

		public bool AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem)
		{
			return AddSubMenu(parentKey, key, displayText, imgId, addToolbarItem, Shortcut.None, false, false);
		}

		public bool AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, Shortcut shortcut)
		{
			return AddSubMenu(parentKey, key, displayText, imgId, addToolbarItem, shortcut, false, false);
		}

		public bool AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, Shortcut shortcut, bool HideItem)
		{
			return AddSubMenu(parentKey, key, displayText, imgId, addToolbarItem, shortcut, HideItem, false);
		}

		/// <summary>
		/// An entry of the parent menu; FirstGroupItem puts a separator before it, addToolbarItem
		/// also gives it a toolbar button.
		/// </summary>
		public bool AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, Shortcut shortcut, bool HideItem, bool FirstGroupItem)
		{
			ToolStripMenuItem parent = FindMenu(parentKey);
			ToolStripMenuItem item = NewEntry(key, displayText, imgId);
			// Shortcut values are defined as Keys combinations, so the cast keeps the modifiers,
			// and Shortcut.None becomes Keys.None.
			item.ShortcutKeys = (Keys)shortcut;
			item.Visible = !HideItem;
			// No separator goes above a parent's first entry, and a separator is added for each
			// later FirstGroupItem entry.
			if (FirstGroupItem && parent.DropDownItems.Count > 0) parent.DropDownItems.Add(new ToolStripSeparator());
			parent.DropDownItems.Add(item);
			// The button takes the same key, with "&" stripped from its text and tooltip. Enable,
			// Disable and Visible change both items, but HideItem hides only the menu entry.
			if (addToolbarItem) AddButton(key, displayText.Replace("&", ""), imgId, displayText.Replace("&", ""));
			return true;
		}

		public bool AddPopupSubMenu(string parentKey, string key, string displayText, string imgId)
		{
			FindMenu(parentKey).DropDownItems.Add(NewEntry(key, displayText, imgId));
			return true;
		}

		/// <summary>A submenu; addToolbarItem also puts a button for it on the toolbar at toolbarIndex.</summary>
		public bool AddPopupSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, int toolbarIndex)
		{
			AddPopupSubMenu(parentKey, key, displayText, imgId);
			if (addToolbarItem)
			{
				ToolStripItem button = AddButton(key, displayText.Replace("&", ""), imgId, displayText.Replace("&", ""));
				toolStrip_.Items.Remove(button);
				// The index is clamped against the count after the removal. With six buttons,
				// index 10 puts the new one at the end (6) and -1 puts it at the front (0).
				toolStrip_.Items.Insert(Math.Min(Math.Max(toolbarIndex, 0), toolStrip_.Items.Count), button);
			}
			return true;
		}

		public bool AddToolbarItem(string key, string displayText, string imageid)
		{
			return AddToolbarItem(key, displayText, imageid, Shortcut.None, displayText);
		}

		/// <summary>A button a page adds while it shows; Clear removes it again.</summary>
		public bool AddToolbarItem(string key, string displayText, string imageid, Shortcut shortcut, string toolTipText)
		{
			// A taken key, including a fixed one such as "TSave", returns false and adds nothing.
			if (toolStrip_.Items.ContainsKey(key)) return false;
			pageItems_.Add(AddButton(key, displayText.Replace("&", ""), imageid, toolTipText));
			return true;
		}

		public bool AddToolbarItem(string parentKey, string key, string displayText, string imageid)
		{
			// The parent key is ignored because all buttons go on the single main toolbar.
			return AddToolbarItem(key, displayText, imageid);
		}

		public bool RemoveToolbarItem(string parentKey, string key)
		{
			// Any top-level button can be removed here, fixed ones included. Removing one that
			// pageItems_ does not hold leaves the list unchanged.
			ToolStripItem item = toolStrip_.Items[key];
			if (item == null) return false;
			toolStrip_.Items.Remove(item);
			pageItems_.Remove(item);
			return true;
		}

		public bool AddToolbar(string key)
		{
			return key == MainToolbar;
		}

		public void SetToolbarItemText(string parent, string key, string text)
		{
			ToolStripItem item = toolStrip_.Items[key];
			if (item != null) item.Text = text;
		}

		public void RemoveMenu(string key)
		{
			ToolStripItem item = Find(key);
			// Because Find prefers menus, a key shared with a button removes only the menu entry.
			// An item with no owner is left as it is.
			if (item != null && item.Owner != null) item.Owner.Items.Remove(item);
		}

		/// <summary>Removes the buttons the pages added; the menus stay.</summary>
		public void Clear()
		{
			foreach (ToolStripItem item in pageItems_) toolStrip_.Items.Remove(item);
			pageItems_.Clear();
		}

		public void EnableMenuItem(string key)
		{
			Visible(key, true, true);
		}

		public void DisableMenuItem(string key)
		{
			Visible(key, false, true);
		}

		public void Visible(string key, bool Value)
		{
			Visible(key, Value, false);
		}

		private void Visible(string key, bool value, bool enabled)
		{
			foreach (ToolStripItem item in FindAll(menuStrip_.Items, key))
			{
				// Enable and Disable change Enabled, and the public Visible changes Visible. Every
				// match in both strips is affected.
				if (enabled) item.Enabled = value; else item.Visible = value;
			}
			foreach (ToolStripItem item in FindAll(toolStrip_.Items, key))
			{
				if (enabled) item.Enabled = value; else item.Visible = value;
			}
		}

		/// <summary>The recent files: a list at the current end of the File menu.</summary>
		public object RecentFileList
		{
			get
			{
				// Built on first read, the list lands after whatever File entries exist then, and
				// entries added later go below it. If File has been removed, FindMenu throws here.
				if (recentFiles_ == null)
				{
					ToolStripMenuItem file = FindMenu("File");
					file.DropDownItems.Add(new ToolStripSeparator());
					recentFiles_ = new ListTool("RecentFiles");
					recentFiles_.Text = "Recent &Files";
					file.DropDownItems.Add(recentFiles_);
				}
				return recentFiles_;
			}
		}
		#endregion
	}
}
