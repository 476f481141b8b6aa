using System;
using System.Collections.Generic;
using System.Configuration;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using System.Xml;

namespace ElbeZa
{
	/// <summary>
	/// Reads the product's plugin list (&lt;starter&gt;.plugins.xml beside the starter, or the
	/// appSetting "PluginList"), creates and joins the plugins, shows the Shell and starts the
	/// product's Application plugin.
	/// </summary>
	public class Registrar
	{
		#region Fields
		private static Registrar registrar_;
		private readonly Dictionary<string, Plugin> plugins_ = new Dictionary<string, Plugin>();
		private Plugin root_;
		private bool stopping_;
		private Image blank_;
		#endregion

		private Registrar()
		{
		}

		public static Registrar Instance()
		{
			if (registrar_ == null)
			{
				registrar_ = new Registrar();
			}
			return registrar_;
		}

		public Shell Shell
		{
			get { return Shell.Instance(); }
		}

		/// <summary>
		/// False when the Application plugin refuses to start (-2).
		/// </summary>
		public bool Start()
		{
			plugins_.Clear();
			root_ = null;
			stopping_ = false;
			string list = ConfigurationManager.AppSettings["PluginList"];
			if (string.IsNullOrEmpty(list))
			{
				list = Assembly.GetEntryAssembly().GetName().Name + ".plugins.xml";
			}
			XmlDocument doc = new XmlDocument();
			doc.Load(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, list));
			List<Plugin> all = new List<Plugin>();
			foreach (XmlElement node in doc.SelectNodes("/plugins/plugin"))
			{
				Assembly assembly = Assembly.Load(node.GetAttribute("assembly"));
				string id = node.GetAttribute("id");
				Plugin plugin = (Plugin)assembly.CreateInstance(id, false);
				if (plugin == null)
				{
					throw new TypeLoadException(id + " is not in " + assembly.FullName);
				}
				plugin.ID = id;
				plugin.Name = node.GetAttribute("name");
				plugin.Parent = node.GetAttribute("parent");
				plugin.Path = assembly.Location;
				plugin.ImageId = node.GetAttribute("imageId");
				int index;
				plugin.VisibleIndex = int.TryParse(node.GetAttribute("visibleIndex"), out index) ? index : -1;
				plugins_[id] = plugin;
				all.Add(plugin);
				if (id.EndsWith(".Application"))
				{
					root_ = plugin;
				}
			}
			foreach (Plugin plugin in all)
			{
				Plugin parent = GetPlugin(plugin.Parent);
				if (parent != null)
				{
					parent.Childs.Add(plugin);
				}
			}
			foreach (Plugin plugin in all)
			{
				plugin.InitPlugin(null);
			}
			foreach (Plugin plugin in all)
			{
				plugin.associate();
			}
			Shell.OnClosing -= Shell_OnClosing;
			Shell.OnClosing += Shell_OnClosing;
			Shell.Start();
			return root_ == null || root_.StartPlugin(null) != -2;
		}

		/// <summary>
		/// False when the Application plugin's StopPlugin returns -1 (the user cancelled);
		/// otherwise the Shell closes and the message loop ends.
		/// </summary>
		public bool Stop()
		{
			if (root_ != null && root_.StopPlugin(null) == -1)
			{
				return false;
			}
			stopping_ = true;
			Shell.Stop();
			Application.Exit();
			return true;
		}

		private bool Shell_OnClosing()
		{
			bool close = stopping_ || root_ == null || root_.StopPlugin(null) != -1;
			// Mono drops a window close that waited on the save prompt: the loop is ended as Stop ends it.
			if (close && !stopping_) { stopping_ = true; Application.Exit(); }
			return close;
		}

		/// <summary>
		/// Nothing when no plugin has that ID.
		/// </summary>
		public Plugin GetPlugin(string id)
		{
			Plugin plugin;
			return id != null && plugins_.TryGetValue(id, out plugin) ? plugin : null;
		}

		/// <summary>
		/// No art ships with the products: every ID gets the same blank placeholder.
		/// </summary>
		public Image GetImage(string imageId)
		{
			if (blank_ == null)
			{
				blank_ = new Bitmap(16, 16);
			}
			return blank_;
		}
	}
}
