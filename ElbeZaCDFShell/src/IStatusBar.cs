namespace ElbeZa.CDF
{
	/// <summary>
	/// Summary description for IStatusBar.
	/// </summary>
	public abstract class IStatusBar : global::ElbeZa.Plugin
	{
		/// <summary>
		/// Protected so only derived add-in types can construct instances.
		/// </summary>
		protected IStatusBar()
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
