using Infragistics.Win.UltraWinExplorerBar;

namespace ElbeZa.CDF
{
	/// <summary>
	/// The Explorer's state: the bar of groups (one per page plugin), the main menu whose View
	/// entries select them, and whether the first start has finished.
	/// </summary>
	public partial class Explorer
	{
		private UltraExplorerBar container_;
		private IMenuProvider menu_;
		private bool AllInitialized;
	}
}
