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
	}
}
