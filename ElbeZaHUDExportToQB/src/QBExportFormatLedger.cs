namespace ElbeZa.QB.ExportToQB
{
	/// <summary>
	/// The QuickBooks ledger export format: what the MEMO field of each line holds.
	/// </summary>
	public class QBExportFormatLedger
	{
		public enum MemoOption
		{
			options_ledger = 0,
			options_filename = 1,
			options_both = 2,
			options_none = 3
		}
	}
}
