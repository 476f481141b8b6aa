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
	
	}
}
