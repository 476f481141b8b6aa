/*
 * The Container plugin shows its child plugins as tabs of a tab control inside a `main` widget and
 * installs that widget as the shell's information area. InitPlugin subscribes to messages.
 * StartPlugin builds the widget, then one tab per non-null child, then hands the widget to the
 * shell. Messages can show or hide tabs, pass activation to children, select tabs, and route file
 * opening to a child. On a tab change the outgoing child is stopped and the incoming one started,
 * and stopping the container first checks children for unsaved data.
 */
using System;
using System.Collections;
using System.Windows.Forms;
using Infragistics.Win;
using Infragistics.Win.UltraWinTabControl;
using ElbeZa;
namespace ElbeZa.HUD
{
	public class Container : Plugin
	{
		private main        main_          ;
		private bool        selectionByRequest;  //When a child changes, parent's widget changes. Base on previous data, this widget var causes problem. So, sets this to true to prevent that.
		public override int  InitPlugin (Object data)
		{
			OnMessage += new MessageHandler( this.Container_OnMessage );
			return 0;
		}

		private void Container_OnMessage(object sender, string messageId, Item messageArgs)
		{
			// Only tabs that exist and carry a Tag are touched, and the item's Name picks the
			// action; any Name other than "hide" or "show" is ignored.
			if ( messageId == "data_changed"
				&& messageArgs != null
				&& main_.TabControl.Tabs.Exists(messageArgs.ID))
			{
				//Show/hide tabs
				if (main_.TabControl.Tabs[messageArgs.ID].Tag != null)
				{
					if (messageArgs.Name == "hide")
						main_.TabControl.Tabs[messageArgs.ID].Visible = false;
					else if (messageArgs.Name == "show")
						main_.TabControl.Tabs[messageArgs.ID].Visible = true;
				}
			}

			if (messageId == "app.activation")
			{
				for (int i = 0 ; i < Childs.Count ; ++i)
				{
					Plugin  child      = Childs[i] ;
					if( child != null )
					{
						child.SendMessage( messageId, messageArgs ) ;
					}
				}
			}

			if (messageId == "show.plugin")
			{
				// Set before selecting so that main__onChildChanging can pass it to the outgoing
				// child; that handler clears it again in its finally block.
				selectionByRequest = true;
				main_.TabControl.Tabs[messageArgs.ID].Selected = true;
			}

			if (messageId == "open.file")
			{
				//Opens a given file within its plugin
				//This also implies first selecting the plugin tab
				main_.TabControl.Tabs[messageArgs.ID].Selected = true;
				// The same message and arguments go on to the child whose tab was just selected.
				Plugin child = GetChildByID(messageArgs.ID);
				child.SendMessage(messageId, messageArgs);
			}
		}

		public override int StartPlugin (Object data)
		{
			initControls();
			initChildren();
			Registrar.Instance().Shell.SetInformationArea( main_ ) ;
			return 0;
		} // StartPlugin

		/// <summary>
		/// Each child reports through the Tag of an "is_dirty" item, which starts as false. With
		/// dirty children A and B the text reads "A and B files have not been saved"; with only A
		/// it reads "A file has". The result is OK when nothing is dirty, or else the user's
		/// choice, with Cancel as the default button.
		/// </summary>
		private DialogResult getResult()
		{
			DialogResult result = DialogResult.OK;

			string plgins_Name = "";
			bool dirty_Detected = false;
			string verb = "file has";
			for (int i = 0; i < Childs.Count ; ++i)
			{
				Plugin  child      = Childs[i] ;
				
				string start_Msg = "module.is_dirty";
				Item item = new Item("module","is_dirty");
				item.Tag = false;
				child.SendMessage( start_Msg , item) ;
				bool isDirty = (bool) item.Tag;

				if (isDirty)
				{
					if (!dirty_Detected)
					{
						dirty_Detected = true;
					}
					else
					{
						plgins_Name += " and ";
						verb = "files have";
					}
					plgins_Name += child.Name;
				}
			} //for

			if (dirty_Detected)
			{
				result = MessageBox.Show(
					plgins_Name + " " +
					verb + " not been saved.\nCANCEL this box and save " +
					plgins_Name + ".If you click OK, unsaved data would be lost.", 
					"Easy HUD exiting", 
					MessageBoxButtons.OKCancel,
					MessageBoxIcon.Question, 
					MessageBoxDefaultButton.Button2);
			}
			return result;		
		}

		public override int  StopPlugin (Object data)
		{
			DialogResult	result =	DialogResult.OK;
			// Non-null data skips the unsaved-data prompt; null data asks the user.
			if (data != null)
			{
				result = DialogResult.OK;
			}
			else
			{
				result = getResult();
			}
			if (result == DialogResult.OK)
			{
				// Children are stopped in order, and the first nonzero result returns -1 at once,
				// leaving later children running.
				for (int i = 0 ; i < Childs.Count ; ++i)
				{
					Plugin  child      = Childs[i] ;

					string start_Msg = "app.closing";
					int ret		=	child.StopPlugin(start_Msg) ;
					
					if (ret != 0)
					{
						return -1;
					}
				} //for
				return 0;
			}
			return -1;
		}
		private void initChildren ()
		{
			// Tabs are only built into an empty tab control. Each tab's Key is the child's ID, so
			// later lookups by messageArgs.ID find the child's tab.
			if (main_.TabControl.Tabs.Count == 0)
			{
				for (int i = 0 ; i < Childs.Count ; ++i)
				{
					Plugin  child      = Childs[i] ;
					if( child != null )
					{
						UltraTab tab =  new UltraTab();
						tab.Key          =  child.ID ;
						tab.Text         =  child.Name ;
						tab.Appearance.Image =  Registrar.Instance().GetImage(child.ImageId) ;
						tab.Tag          =  child ;
						main_.TabControl.Tabs.Add(tab);

						Control childWidget = child.GetWidget();
						if (null != childWidget)
						{
							childWidget.Dock = DockStyle.Fill ;
							main_.TabControl.Tabs[child.ID].TabPage.Controls.Add( childWidget );
						}
					}
				}
			}
		}
		private void initControls ()
		{
			main_ = new main();
			main_.onChildChange    += new ChildChangeHandler(main__onChildChange);
			main_.onChildChanging  += new ChildChangingHandler(main__onChildChanging);
			main_.Dock			    =  DockStyle.Fill;
		}

		private bool main__onChildChanging(Plugin from, Plugin to)
		{
			bool ret = false;
			try
			{
				if (from != null)
				{
					// The outgoing child receives a list of the request flag followed by the
					// target child's ID.
					ArrayList param = new ArrayList();
					param.Add(selectionByRequest);
					param.Add(to.ID);

					if (from.StopPlugin(param) != 0)
					{
						// True is returned to main when the outgoing child's StopPlugin gives a
						// nonzero result; with no previous child nothing is stopped.
						ret = true;
					}
				}
			}
			finally
			{
				selectionByRequest = false;
			}
			return ret;
		}

		private void main__onChildChange(Plugin previousChild, Plugin child)
		{
			// The newly shown child is started with null data.
			if (child != null)
				child.StartPlugin(null);
		}
	}
	/// <summary>
	/// Signatures of main's onChildChange and onChildChanging events, which initControls wires to
	/// this class.
	/// </summary>
	public delegate void ChildChangeHandler		(Plugin previousChild,	Plugin child	);
	public delegate bool ChildChangingHandler	(Plugin childFrom,		Plugin childTo	);
}
