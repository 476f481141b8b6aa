using ElbeZa;

namespace ElbeZa.CIS
{
	/// <summary>
	/// Status bar ElbeZa.Plugin.
	/// </summary>
	public abstract class IStatusBar : Plugin
	{
		/// <summary>
		/// Initializes a new instance of the <see cref="ElbeZa.CIS.IStatusBar"/> class.
		/// </summary>
		protected IStatusBar ()
		{
		}
		protected Infragistics.Win.UltraWinStatusBar.UltraStatusBar statusbar_;

		public abstract void SetStatusBarText(string sText);

		/// <summary>
		/// Only the status bars that offer updates show one; the others ignore it.
		/// </summary>
		public virtual void ShowAvailableUpdate(bool YesNo, string UpdatePath)
		{
		}
	}
}
