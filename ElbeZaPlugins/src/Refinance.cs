/*
 * Embeds an external executable in a panel through a Messenger and relays host messages
 * (activation, file open, dirty query) to it. StartPlugin creates the Messenger once, launches the
 * process if none is tracked, and starts a 100 ms timer that copies the hosted window's title to
 * the shell. Process exit stops the timer and clears the tracked process. StopPlugin turns its
 * data into a cancel code.
 */
using System;
using System.Windows.Forms;
using System.Diagnostics;
using System.Collections;
using System.Text;
using System.Runtime.InteropServices;
using ElbeZa.HUD;

namespace ElbeZa.Plugins
{
	public class Refinance : Plugin
	{
		public Refinance()
		{
		}

		private ElbeZa.HUD.Messenger msgr_;
		/// <summary>
		/// Keeps the Messenger creation and its event subscriptions to the first StartPlugin call.
		/// </summary>
		private bool bfirst=true;
		private Timer tmr=new Timer();
		private Process process_;
		private Panel panel_;

		public override int InitPlugin(object data)
		{
			tmr.Tick += new EventHandler(tmr_Tick);
			panel_=new Panel();
			OnMessage += new MessageHandler(Refinance_OnMessage);
			imageId_ = "imgRefinance";
			return 0;
		}

		/// <summary>
		/// Messages arriving before the first StartPlugin are ignored because msgr_ is still null.
		/// </summary>
		private void Refinance_OnMessage(object sender,string messageId,Item messageArgs)
		{
			if(messageId == "app.activation")
			{
				if(msgr_ != null)
				{
					msgr_.RefreshActivation();
				}
			}
			else if (messageId == "open.file")
			{
				if (msgr_ != null)
				{
					string targetId = messageArgs.Tag.ToString();
					msgr_.RequestFileOpen(targetId);
				}
			}
			else if (messageId == "module.is_dirty")
			{
				if (msgr_ != null)
				{
					// The answer goes back in the item's Tag, which the sender reads after this
					// handler returns.
					messageArgs.Tag = msgr_.isModuleDirty();
				}
			}
		}

		[DllImport("USER32.DLL")]
		private static extern int GetWindowText (IntPtr hWnd, StringBuilder lpString, int nMaxCount);

		/// <summary>
		/// Reads at most 256 characters of the title; any exception is swallowed so one failed read
		/// does not break later ticks.
		/// </summary>
		private void tmr_Tick(object sender, System.EventArgs e)
		{
			try
			{
				if(process_ != null)
				{
					StringBuilder sb=new StringBuilder(256);
					Refinance.GetWindowText(process_.MainWindowHandle,sb,sb.Capacity);
					Registrar.Instance().Shell.SetTitle(sb.ToString());
				}
			}
			catch
			{

			}
		}

		public override int StartPlugin(object data)
		{
			// Start process here
			hostProcess();
			return 0;
		}

		public override int StopPlugin(object data)
		{
			// Result stays -1 unless data is "app.closing" or an ArrayList of {closed, path}. For
			// example, {false, "a.dat"} returns saveProcessData("a.dat"), and {true, ...} returns
			// 0.
			int bCancel=-1;

			tmr.Stop();
			if(data != null && data.ToString() == "app.closing")
			{
				bCancel = 0;
			}
			if(msgr_ != null && data != null)
			{
				if(data as ArrayList != null)
				{
					bool bClosed=(bool)((ArrayList)data)[0];
					string filePath=((ArrayList)data)[1].ToString();
					if(!bClosed)
					{
						bCancel=msgr_.saveProcessData(filePath);
					}
					else
						bCancel=0;
				}
			}

			return bCancel;
		}

		public override Control GetWidget()
		{
			// Return control here
			return panel_;
		}

		private void	hostProcess()
		{
			if(bfirst)
			{
				string execPath=System.Windows.Forms.Application.StartupPath;
				if(!execPath.EndsWith("\\"))
					execPath += "\\";
				msgr_=new Messenger(panel_,execPath + "HUD1a.exe");
				msgr_.onNewProcess += new ElbeZa.HUD.Messenger.newProcess(msgr__onNewProcess);
				msgr_.onTargetRequest += new ElbeZa.HUD.Messenger.openTargetRequest(msgr__onTargetRequest);
				bfirst=false;
			}
			
			// The empty-panel check avoids launching a second copy when a window is already
			// hosted.
			if(process_ == null && panel_.Controls.Count == 0)
			{
				process_=msgr_.startMainApp();
				process_.Exited+=new EventHandler(process__Exited);
				tmr.Interval=100;
			}
			if(process_ != null)
				tmr.Start();
			if(msgr_ != null)
				msgr_.Refresh();
		}

		private void msgr__onTargetRequest(string targetId)
		{
			// Asks the parent plugin to show the plugin named by targetId.
			Plugin ds=Registrar.Instance().GetPlugin(Parent);
			if(ds != null)
			{
				Item item=new Item(targetId,"");
				ds.SendMessage("show.plugin",item);
			}
		}

		#region Events
		private void msgr__onNewProcess(Process process)
		{
			process_=process;
			tmr.Start();
		}

		private void process__Exited(object sender, EventArgs e)
		{
			tmr.Stop();
			process_=null;
		}
		#endregion
	}
}
