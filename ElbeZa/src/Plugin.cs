/*
 * An abstract plugin base: subclasses implement the init, start and stop steps, while hosts read
 * the name, path, parent, image and shortcut properties and subscribe to two events. Item carries
 * an id, a name and an optional tag as the payload of messages, and CancelArgs lets event handlers
 * veto a stop. Plugins can form a tree through the lazily created child list.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;


namespace ElbeZa
{
	public class Item : EventArgs 
	{
		private string itemName_;
		private string id_;
		private object tag_;
		public Item(string id, string Name)
		{
			this.id_ = id;
			this.itemName_ = Name;
		}
		public string Name
		{
			get { return itemName_; }
		}
		public string ID
		{
			get { return id_; }
		}
		public object Tag
		{
			get { return tag_; }
			set { tag_ = value; }
		}
	}
	public class CancelArgs : EventArgs
	{
		public bool Cancel;
	}
	
	public abstract class Plugin
	{
		#region standardMessages

		public const string MSG_SELECTION_CHANGED = "selection_changed";
		public const string MSG_DATA_CHANGED = "data_changed";
		#endregion

		public abstract int InitPlugin(Object data);
		public abstract int StartPlugin(Object data);
		public abstract int StopPlugin(Object data);


		#region miembrs

		private string name_;
		private string id_;
		private string path_;
		/// <summary>
		/// Starts as an empty string rather than null, so a plugin with no parent set still reports
		/// a string.
		/// </summary>
		private string parent_ = "";

		private bool needRefresh = false;

		private List<Plugin> childPlugins_;

		/// <summary>
		/// Stays -1 until a host assigns a position.
		/// </summary>
		private int visibleIndex = -1;

		protected Shortcut shortcut_ = Shortcut.None;
		#endregion

		#region properties

		public string Name
		{
			get { return name_; }
			set { name_ = value; }
		}

		public string ID
		{
			get { return id_; }
			set { id_ = value; }
		}

		public string Path
		{
			get { return path_; }
			set { path_ = value; }
		}

		public string Parent
		{
			get { return parent_; }
			set { parent_ = value; }
		}

		public string ImageId
		{
			get { return imageId_; }
			internal set { imageId_ = value; }
		}

		public int VisibleIndex
		{
			get { return visibleIndex; }
			set { visibleIndex = value; }
		}
		public bool RefreshNeeded
		{
			get { return this.needRefresh; }
			set { this.needRefresh = value; }
		}

		public Shortcut ShortCut
		{
			get { return shortcut_; }
		}

		public List<Plugin> Childs
		{
			get
			{
				// Created on first read, so Childs never returns null and GetChildByID can search
				// an empty list.
				if (childPlugins_ == null)
				{
					childPlugins_ = new List<Plugin>();
				}
				return childPlugins_;
			}

		}
		#endregion


		//Virtual funcions
	
		public virtual string Text
		{
			// The base text is empty, and setting it does nothing unless a subclass overrides it.
			get { return ""; }
			set {}
		}

		public virtual bool IsVisible(string context)
		{ return true; }


		public virtual void RefreshPlugin(Object data)
		{}

		public virtual void BeforeStopPlugin(CancelArgs e)
		{}
		#region events

		public event MessageHandler OnMessage;
		public event GroupChangeHandler OnGroupChanging;

		#endregion

		#region Funciones públicas
		/// <summary>
		/// Raises OnMessage synchronously on the caller's thread, and returns true whether or not
		/// any handler is attached.
		/// </summary>
		public bool SendMessage(string messageId, Item messageArgs)
		{
			if (OnMessage != null)
			{
				OnMessage(this, messageId, messageArgs);
			}
			return true;
		}

		/// <summary>
		/// Every subscriber gets the same CancelArgs, so the last handler to write Cancel decides
		/// the result; with no subscribers the answer is true.
		/// </summary>
		public bool IsOkToStopPlugin(Item messageArgs)
		{
			bool toReturn = true;
			if (OnGroupChanging != null)
			{
				CancelArgs e = new CancelArgs();
				OnGroupChanging(this, e, messageArgs);
				toReturn = !e.Cancel;
			}
			return toReturn;
		}
	
		#endregion

		#region virtual funcions

		public virtual Item GetSelection()
		{
			return null;
		}
		public virtual Control GetWidget()
		{
			return null;
		}
		
	
		public virtual Control GetPluginNavigator()
		{
			return null;
		}

		public virtual int associate()
		{
			return 0;
		}

		/// <summary>
		/// The child with that ID, or null.
		/// </summary>
		public Plugin GetChildByID(string id)
		{
			// Returns the first child whose ID matches, so with duplicate IDs the earlier entry
			// wins.
			return Childs.Find(delegate(Plugin child) { return child.ID == id; });
		}

		#endregion
		protected string imageId_ = "";
	
	
	}



	public delegate void GroupChangeHandler(object sender, CancelArgs e, Item messageArgs);
	public delegate void MessageHandler(object sender, string messageId, Item messageArgs);
}
