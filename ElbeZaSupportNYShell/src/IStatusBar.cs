namespace ElbeZa.SupportNY
{
	/// <summary>
	/// Abstract base of the product's status-bar plugin.
	/// </summary>
	public abstract class IStatusBar : Plugin
	{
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
