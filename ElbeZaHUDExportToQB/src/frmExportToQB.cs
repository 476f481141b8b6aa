using System.Windows.Forms;

namespace ElbeZa.HUD.ExportToQB
{
	/// <summary>
	/// The QuickBooks export window of the ledger: hosts ExportToQB for the open file.
	/// </summary>
	public class frmExportToQB : Form
	{
		private ExportToQB exportToQB_;

		public frmExportToQB(ElbeZa.HUD.BO.Purchase parentBO)
		{
			exportToQB_ = new ExportToQB(parentBO);
			exportToQB_.Dock = DockStyle.Fill;
			Text = "Export to QuickBooks";
			StartPosition = FormStartPosition.CenterParent;
			ClientSize = exportToQB_.Size;
			Controls.Add(exportToQB_);
		}
	}
}
