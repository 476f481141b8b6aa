/*
 * Stores panel height percentages for each plugin and saves or loads a list of them as an XML
 * file. ScreenLocation is a plain record keyed by PluginName, and ScreenLocationCollection is the
 * list that XmlSerializer writes and reads as a whole, with a lookup by name.
 */
using System.Collections.Generic;
using System.Xml.Serialization;
using System.IO;

namespace ElbeZa
{
	#region ScreenLocation（模块屏幕代替位置对象）
	public class ScreenLocation
	{
		#region fields
		private string pluginname_;
		private double paneldetailheightpercentage_;
		private double panelgridheightpercentage_;
		#endregion
		#region constructor
		/// <summary>
		/// XmlSerializer needs this public parameterless constructor and the public read-write
		/// properties to rebuild entries from XML.
		/// </summary>
		public ScreenLocation()
		{ }
		#endregion
		#region properties
		public string PluginName
		{
			get { return pluginname_; }
            set { pluginname_ = value; }
		}
		public double PanelDetailHeightPercentage
		{
			get { return paneldetailheightpercentage_; }
            set { paneldetailheightpercentage_ = value; }
		}
        public double PanelGridHeightPercentage
		{
            get { return panelgridheightpercentage_; }
            set { panelgridheightpercentage_ = value; }
		}
		#endregion
	}
	#endregion
	#region ScreenLocationCollection
	public class ScreenLocationCollection : List<ScreenLocation>
	{
		#region indexer
		public ScreenLocation this[string pluginname]
		{
			get
			{
				// Searches in order and returns the first entry whose PluginName equals the
				// argument, or null if none matches, so a later duplicate name is never returned
				// here.
				for (int i = 0; i < Count; i++)
					if (base[i].PluginName == pluginname)
						return base[i];
				return null;
			}
		}
		#endregion
		#region Read
		/// <summary>
		/// 从序列化至XML文件中获取当前对象的内容
		/// </summary>
		/// <returns></returns>
        internal bool Read(string filePath)
		{
			// Appends the entries read from the file to those already held, so reading twice
			// duplicates them. FileMode.Open throws if the file does not exist.
			XmlSerializer serializer = new XmlSerializer(typeof(ScreenLocationCollection));
            FileStream fileStream = new FileStream(filePath, FileMode.Open);
			ScreenLocationCollection obj = (ScreenLocationCollection)serializer.Deserialize(fileStream);
			this.AddRange(obj.ToArray());
			fileStream.Close();
			fileStream.Dispose();
			return true;
		}
		#endregion
		#region Write
		/// <summary>
		/// 将当前对象序列化至XML文件中
		/// </summary>
		/// <returns></returns>
        internal bool Write(string filePath)
		{
			XmlSerializer serializer = new XmlSerializer(typeof(ScreenLocationCollection));
            // FileMode.Create overwrites any existing file with the whole list.
            FileStream fileStream = new FileStream(filePath, FileMode.Create);
			serializer.Serialize(fileStream, this);
			fileStream.Flush();
			fileStream.Close();
			fileStream.Dispose();
			return true;
		}
		#endregion
	}
	#endregion
}
