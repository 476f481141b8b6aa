/*
 * Fills the Shell's left area with an Outlook-style navigation bar that has one group per child
 * plugin, and tells other plugins which group is current. Activating a group on the bar, or
 * clicking the View menu entry keyed by a child's ID, goes through SendGroupSelection, which sends
 * "selection_changed" with the child's ID and name. After the first start, a change of the active
 * group first asks base.IsOkToStopPlugin about the group being left and is cancelled on refusal.
 * InitPlugin builds the bar, associate finds the menu and StartPlugin fills the bar.
 */
using System.Windows.Forms;
using Infragistics.Win.UltraWinExplorerBar;

namespace ElbeZa.CIS
{
	public partial class Explorer : ElbeZa.Plugin
	{
		public override int InitPlugin(object data)
		{
			this.InitExplorerBar();

			return 0;
		}

		/// <summary>
		/// The View entries are added only if associate has already set menu_. AllInitialized turns
		/// true only after the first fill, so the default group chosen there is not checked.
		/// </summary>
		public override int StartPlugin(object data)
		{
			Registrar.Instance().Shell.SetLeftArea(container_);

			this.InitChilds();

			AllInitialized = true;

			return 0;
		}

		public override int StopPlugin(object data)
		{
			return 0;
		}

		/// <summary>
		/// Refreshes only the child behind the selected group, then the base refresh runs.
		/// </summary>
		public override void RefreshPlugin(object data)
		{

			if(container_.SelectedGroup != null)
			{
				Plugin childPlugin = container_.SelectedGroup.Tag as Plugin;
				if(childPlugin != null)
				{
					childPlugin.RefreshPlugin(null);
				}
			}
			base.RefreshPlugin (data);
		}

		public override int associate()
		{
			menu_ = Registrar.Instance().GetPlugin("ElbeZa.CIS.MainMenu") as IMenuProvider;

			if(menu_ != null)
			{
				menu_.OnMenuItemClicked += new MenuItemClicked(menu__OnMenuItemClicked);
			}
			return 0;
		}

		/// <summary>
		/// Tag holds the child plugin stored by AddGroup, so the message carries that child's ID
		/// and Name. A null group sends nothing.
		/// </summary>
		private void SendGroupSelection(UltraExplorerBarGroup group)
		{
			if(group != null)
			{
				container_.SelectedGroup = group;

				Plugin plugin = group.Tag as Plugin;

				Item item = new Item(plugin.ID, plugin.Name);

				base.SendMessage("selection_changed", item);	
			}
			
		}

		/// <summary>
		/// Clicks on menu items that are not group keys are ignored.
		/// </summary>
		private void menu__OnMenuItemClicked(object sender, string key)
		{

			if(container_.Groups.Exists(key))
			{
				this.SendGroupSelection(container_.Groups[key]);
			}
		}

		/// <summary>
		/// The first call adds a group and a View entry for each child, in Childs order. Later
		/// calls keep the groups, clear the active one and reactivate the default. The default is
		/// the group keyed ElbeZa.CIS.CaseInfoPage if it exists, otherwise the first group; with no
		/// children nothing is selected.
		/// </summary>
		private void InitChilds()
		{
			if(container_.Groups.Count == 0)
			{
				for(int i = 0; i < Childs.Count; i++)
				{
					AddGroup(Childs[i]);
					if(menu_ != null)
					{
						// The entry key is the child's ID, the same key as its group, so a click
						// on the entry can select that group.
						menu_.AddSubMenu(
										"View", Childs[i].ID, 
										Childs[i].Name, 
										Childs[i].ImageId, 
										false, 
										Childs[i].ShortCut, 
										false);
					}
				}
			}
			else
			{
				container_.ActiveGroup = null;
			}

			if(container_.Groups.Count > 0)
			{
				if(container_.Groups.Exists("ElbeZa.CIS.CaseInfoPage"))	
				{
					container_.Groups["ElbeZa.CIS.CaseInfoPage"].Selected = true;
					container_.Groups["ElbeZa.CIS.CaseInfoPage"].Active = true;
				}
				else
				{
					container_.Groups[0].Selected = true;
					container_.Groups[0].Active = true;
				}
			}
	
		}

		/// <summary>
		/// The group key is the child's ID, which is how Groups.Exists and the menu handler find
		/// it. The child's navigator, if any, fills the group's container. Registrar.GetImage
		/// supplies the header image.
		/// </summary>
		private int AddGroup(ElbeZa.Plugin pin)
		{
			UltraExplorerBarContainerControl cont = new UltraExplorerBarContainerControl();


			if(pin.GetPluginNavigator() != null)
			{
				cont.Controls.Add(pin.GetPluginNavigator());
				pin.GetPluginNavigator().Dock = System.Windows.Forms.DockStyle.Fill;
			}
				
			container_.Controls.Add(cont);

			UltraExplorerBarGroup group = container_.Groups.Add(pin.Name);

			group.Tag = pin;
			group.Key = pin.ID;
	
			group.Text = pin.Name;
				
			group.Container = cont;
			group.Settings.AppearancesSmall.HeaderAppearance.Image = Registrar.Instance().GetImage(pin.ImageId);
			container_.UseLargeGroupHeaderImages = Infragistics.Win.DefaultableBoolean.False;
	
			return 0;
		}

		private void InitExplorerBar()
		{	
			container_ = new UltraExplorerBar();
			container_.GroupSettings.Style = GroupStyle.ControlContainer;
			container_.Name = "explorer";
			container_.Style = UltraExplorerBarStyle.OutlookNavigationPane;
			container_.NavigationCurrentGroupAreaHeaderVisible = true;
			container_.BorderStyle = Infragistics.Win.UIElementBorderStyle.None;
			container_.Dock = DockStyle.Fill;
			container_.NavigationAllowGroupReorder = false;

			container_.GroupSettings.NavigationAllowHide = Infragistics.Win.DefaultableBoolean.False;
			container_.GroupSettings.ShowInkButton = Infragistics.Win.ShowInkButton.Never;
			container_.ShowDefaultContextMenu = false;
			container_.UseLargeGroupHeaderImages = Infragistics.Win.DefaultableBoolean.False;
			container_.ViewStyle =	Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2003;
			container_.ActiveGroupChanged +=new ActiveGroupChangedEventHandler(container__ActiveGroupChanged);
			container_.ActiveGroupChanging +=new ActiveGroupChangingEventHandler(container__ActiveGroupChanging);
		}

		/// <summary>
		/// Raised before the switch, so the group checked is the currently selected one being left,
		/// not e.Group.
		/// </summary>
		private void container__ActiveGroupChanging(object sender, Infragistics.Win.UltraWinExplorerBar.CancelableGroupEventArgs e)
		{
			if(AllInitialized)
			{
				UltraExplorerBarGroup group = container_.SelectedGroup;

				if(group != null)
				{
					Plugin plugin = group.Tag as Plugin;
					Item item = new Item(plugin.ID, plugin.Name);
					bool ok = base.IsOkToStopPlugin(item);
					if(!ok)
						e.Cancel = true;
				}		
			}
		}

		private void container__ActiveGroupChanged(object sender, Infragistics.Win.UltraWinExplorerBar.GroupEventArgs e)
		{
			this.SendGroupSelection(e.Group);
		}
	}


}
