/*
 * Wraps an Infragistics status bar as a shell plugin: InitPlugin creates it and places it in the
 * shell's bottom area, and SetStatusBarText later writes to it.
 */
using Infragistics.Win.UltraWinStatusBar;
namespace ElbeZa.ETB
{
	public class StatusBar : IStatusBar
	{
		public override int InitPlugin(object data)
		{

			statusbar_ = new UltraStatusBar();
			Registrar.Instance().Shell.SetBottomArea(statusbar_);
			return 0;
		}

		public override int StartPlugin(object data)
		{

			return 0;
		}

		public override int StopPlugin(object data)
		{
			return 0;
		}

		/// <summary>
		/// Sets the bar's Text property.
		/// </summary>
		public override void SetStatusBarText(string sText)
		{
			// Needs InitPlugin to run first, since statusbar_ is only assigned there.
			statusbar_.Text = sText;
		}

		public override int associate()
		{
			return 0;
		}
	}
}
