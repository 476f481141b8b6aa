using System;
using System.Collections.Generic;
using System.IO;
using System.Threading;
using System.Windows.Forms;

namespace ElbeZa
{
	public class Utility
	{
		#region Fields
		private static readonly Dictionary<string, IDisposable> held_ = new Dictionary<string, IDisposable>();
		#endregion

		/// <summary>
		/// True for the first caller of a name; the named mutex is held until the process ends, so
		/// a second start of the same product is refused.
		/// </summary>
		public static bool isFirstInstance(string name)
		{
			bool createdNew;
			Mutex mutex = new Mutex(true, name, out createdNew);
			if (createdNew)
			{
				held_[name] = mutex;
				// Mono keeps a named mutex inside one process; a locked file refuses the other
				// processes as well.
				FileStream lockFile = new FileStream(Path.Combine(Path.GetTempPath(), name + ".lock"), FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite);
				try
				{
					lockFile.Lock(0, 1);
					held_[name + ".lock"] = lockFile;
				}
				catch (IOException)
				{
					lockFile.Dispose();
					createdNew = false;
				}
			}
			return createdNew;
		}

		/// <summary>
		/// Opens the product's help file (the starter's name with .chm) at the topic, if given.
		/// </summary>
		public static void OnHelp(string topicId)
		{
			string file = Path.ChangeExtension(Application.ExecutablePath, ".chm");
			if (!File.Exists(file))
			{
				throw new FileNotFoundException(file + " file not found.", file);
			}
			if (string.IsNullOrEmpty(topicId))
			{
				Help.ShowHelp(Registrar.Instance().Shell.Host, file);
			}
			else
			{
				Help.ShowHelp(Registrar.Instance().Shell.Host, file, HelpNavigator.TopicId, topicId);
			}
		}
	}
}
