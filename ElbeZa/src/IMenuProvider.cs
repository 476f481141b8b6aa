/*
 * Declares a menu and toolbar host that addresses every item by a string key. Callers add menus,
 * submenus under a parent key and toolbar items, then enable, hide, relabel or remove them by that
 * key, and listen for clicks and selection changes that report a key back. The Explorer adds its
 * View entries with AddSubMenu under the parent key "View" and matches the key from
 * OnMenuItemClicked against its group keys, so the key given on add must be the key a click
 * reports.
 */
using System.Windows.Forms;

namespace ElbeZa
{
	public delegate void MenuItemClicked(object sender, string key);
	public delegate void MenuItemSelectionChanged(object sender, string key);

	/// <summary>
	/// The product's menus and toolbars, offered by its MainMenu plugin.
	/// </summary>
	public interface IMenuProvider
	{
		event MenuItemClicked OnMenuItemClicked;
		event MenuItemSelectionChanged OnMenuItemSelectionChanged;
		bool AddMenu(string key, string displayText);
		bool AddMenu(string key, string displayText, string imgId);
		bool AddMenu(ToolStripItem item);
		/// <summary>
		/// Each longer overload appends one more argument (shortcut, then HideItem, then
		/// FirstGroupItem). The Explorer calls the seven-argument form.
		/// </summary>
		bool AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem);
		bool AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, Shortcut shortcut);
		bool AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, Shortcut shortcut, bool HideItem);
		bool AddSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, Shortcut shortcut, bool HideItem, bool FirstGroupItem);
		bool AddPopupSubMenu(string parentKey, string key, string displayText, string imgId);
		bool AddPopupSubMenu(string parentKey, string key, string displayText, string imgId, bool addToolbarItem, int toolbarIndex);
		bool AddToolbarItem(string key, string displayText, string imageid);
		bool AddToolbarItem(string key, string displayText, string imageid, Shortcut shortcut, string toolTipText);
		bool AddToolbarItem(string parentKey, string key, string displayText, string imageid);
		bool RemoveToolbarItem(string parentKey, string key);
		bool AddToolbar(string key);
		void SetToolbarItemText(string parent, string key, string text);
		void RemoveMenu(string key);
		void Clear();
		void EnableMenuItem(string key);
		void DisableMenuItem(string key);
		void Visible(string key, bool Value);
		object RecentFileList { get; }
	}
}
