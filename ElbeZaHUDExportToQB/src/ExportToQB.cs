/*
 * Shows the buyer, seller and property address of one Purchase beside two grids of its ledger
 * deposits and payments, and writes those transactions to a tab-separated text file when the
 * Export menu item is clicked. The constructor builds the designer controls, creates both grids
 * inside their panels and then calls loadData, which fills the labels and loads the two DataTables
 * that the grids and the export share. The Export click shows frmQBAccount with this control and,
 * on OK, calls WriteToFile, which reads the account, class, memo, deposit and file-name properties
 * as they stand then. WriteToFile writes a fixed header, then the output of GenerateExportData for
 * deposits (only when ExportDeposits is set) and then for checks, with each row becoming one
 * TRNS/SPL/ENDTRNS block.
 */
using System;
using System.Data;
using System.IO;

using ElbeZa.HUD.BO;
using ElbeZa.QB.ExportToQB;
using Infragistics.Win.UltraWinGrid;

namespace ElbeZa.HUD.ExportToQB
{
	/// <summary>
	/// Description of ExportToQB.
	/// </summary>
	public class ExportToQB : System.Windows.Forms.UserControl
	{
		private System.ComponentModel.IContainer components;
		internal Infragistics.Win.Misc.UltraGroupBox grpSeller;
		internal System.Windows.Forms.Label lblSellerName2;
		internal System.Windows.Forms.Label lblSellerName1;
		internal Infragistics.Win.Misc.UltraGroupBox grpBuyer;
		internal System.Windows.Forms.Label lblBuyerName2;
		internal System.Windows.Forms.Label lblBuyerName1;
		internal Infragistics.Win.Misc.UltraGroupBox grpPropertyAddress;
		internal System.Windows.Forms.Label lblPropAddress2;
		internal System.Windows.Forms.Label lblPropZip;
		internal System.Windows.Forms.Label lblPropState;
		internal System.Windows.Forms.Label lblPropCity;
		internal System.Windows.Forms.Label lblPropAddress1;
		internal Infragistics.Win.Misc.UltraGroupBox grpDeposits;
		internal System.Windows.Forms.Panel pnlDeposits;
		internal Infragistics.Win.Misc.UltraGroupBox grpChecks;
		internal System.Windows.Forms.Panel pnlChecks;

		/// <summary>
		/// Every header and data field is followed by this tab, including the last field on each
		/// line, so changing it changes the header and the data lines together.
		/// </summary>
		const string strSeparator = "\t";
		
		/// <summary>
		/// Supplies the label text, the two ledger tables and LoadedFileName, which the filename
		/// memo options use.
		/// </summary>
		private ElbeZa.HUD.BO.Purchase parentBO_;
		private UltraGrid depositsGrid_;
		private UltraGrid checksGrid_;
		
		/// <summary>
		/// Set once by loadData and never reloaded, so the export writes the rows as they were
		/// loaded in the constructor.
		/// </summary>
		private DataTable dtDeposits_;
		private DataTable dtChecks_;
		
		/// <summary>
		/// Written into the ACCNT field of every TRNS line. It starts empty, so ACCNT is blank
		/// unless the property is set before export.
		/// </summary>
		private string trustAccount_ = "";
		/// <summary>
		/// Written into the ACCNT field of every SPL line.
		/// </summary>
		private string liabilityAccount_ = "";
		/// <summary>
		/// Written into the CLASS field of both the TRNS and SPL lines. The TRNS line reads this
		/// field and the SPL line reads the QBClassAccount property, which returns the same value.
		/// </summary>
		private string qbClassAccount_ = "";

		/// <summary>
		/// Compared against the QBExportFormatLedger.MemoOption values cast to int. Any int is
		/// accepted here.
		/// </summary>
		private int memoOption_ = 0;
		/// <summary>
		/// Passed straight to StreamWriter as the output path. WriteToFile may append ".iif" to it
		/// before writing.
		/// </summary>
		private string exportFileName_ = "";
		/// <summary>
		/// Starts false, so deposits are left out of the file unless the property is set to true.
		/// </summary>
		private bool bExportDeposits_ = false; 

		private System.Windows.Forms.PictureBox pictureBox1;
		private System.Windows.Forms.MenuStrip mnuMain;
		private System.Windows.Forms.ToolStripMenuItem fileToolStripMenuItem;

		public string TrustAccount
		{
			get { return trustAccount_;}
			set { trustAccount_ = value;}
		}

		public string LiabilityAccount
		{
			get { return liabilityAccount_;}
			set { liabilityAccount_ = value;}
		}

		public string QBClassAccount
		{
			get { return qbClassAccount_;}
			set { qbClassAccount_ = value;}
		}

		public int MemoOption
		{
			get { return memoOption_;}
			set { memoOption_ = value;}
		}

		public bool ExportDeposits
		{
			get { return bExportDeposits_;}
			set { bExportDeposits_ = value;}
		}

		public string ExportFileName
		{
			get { return exportFileName_;}
			set { exportFileName_ = value;}
		}
		
		public ExportToQB(ElbeZa.HUD.BO.Purchase parentBO)
		{
			// InitializeComponent must run first because the grid setup adds the grids to
			// pnlDeposits and pnlChecks.
			InitializeComponent();			
			// Stored before loadData runs, because loadData reads it at once and
			// GenerateExportData reads LoadedFileName from it later.
			parentBO_ = parentBO;			
			InitDepositsGrid();
			InitChecksGrid();			
			// loadData binds both grids, so they must already exist.
			loadData();
		}
		
		private void ExportToQB_Load(object sender, System.EventArgs e)
		{
		}
		
		/// <summary>
		/// The grid has no DataSource yet. Its InitializeLayout handler is attached here so that it
		/// runs when loadData binds dtDeposits_.
		/// </summary>
		private void InitDepositsGrid() 
		{
			depositsGrid_ = new UltraGrid();
			depositsGrid_.Dock = System.Windows.Forms.DockStyle.Fill;
			
			depositsGrid_.DisplayLayout.Appearance.BackColor = System.Drawing.Color.White;
			depositsGrid_.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn;
			depositsGrid_.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False;
			// Clicking headers sorts only the grid's display. The export walks dtDeposits_.Rows,
			// so it does not follow the on-screen order.
			depositsGrid_.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti;			
			depositsGrid_.DisplayLayout.Override.RowAppearance.BorderColor = System.Drawing.Color.LightBlue;
			depositsGrid_.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextCell;
			depositsGrid_.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect;
			
			depositsGrid_.InitializeLayout += new InitializeLayoutEventHandler(depositsGrid__InitializeLayout);
			
			// Because the grid is docked with Fill, it takes up the whole of pnlDeposits.
			pnlDeposits.Controls.Add(depositsGrid_);
		}
		
		private void depositsGrid__InitializeLayout(object sender, InitializeLayoutEventArgs e)
		{
			ColumnsCollection col_ = e.Layout.Bands[0].Columns;
			UltraGridColumn column_;
						
			// Every column is hidden first so that only the named ones below appear, in
			// VisiblePosition order. These names must exist in the table returned by
			// GetTransactionData.
			foreach(UltraGridColumn column in col_)
			{
				column.Hidden = true;
			}
			
			column_ = col_["transDate"];					
			column_.Header.VisiblePosition = 1;
			column_.Hidden = false;
			column_.Width = 80;
			column_.Header.Caption = "Date";
			column_.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center;			
			
			column_ = col_["payee"];			
			column_.Header.VisiblePosition = 2;
			column_.Hidden = false;
			column_.Width = 200;
			column_.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left;
			column_.Header.Caption = "From";

			column_ = col_["amount"];			
			column_.Header.VisiblePosition = 3;
			column_.Hidden = false;
			column_.Width = 120;
			column_.Header.Caption = "Amount";
			// This pattern is the same one the export uses, so 1500 shows as "1,500.00" both here
			// and in the file.
			column_.Format = "#,##0.00";
			column_.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center;

			column_ = col_["memo"];
			column_.Header.VisiblePosition = 4;
			column_.Hidden = false;			
			column_.Width = 200;
			column_.Header.Caption = "Memo";
			column_.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left;
		}

		/// <summary>
		/// Set up the same way as the deposits grid, plus an InitializeRow handler. Its layout
		/// handler runs when loadData binds dtChecks_.
		/// </summary>
		private void InitChecksGrid() 
		{
			checksGrid_ = new UltraGrid();
			checksGrid_.Dock = System.Windows.Forms.DockStyle.Fill;
			
			checksGrid_.DisplayLayout.Appearance.BackColor = System.Drawing.Color.White;
			checksGrid_.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn;
			checksGrid_.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.False;
			checksGrid_.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti;			
			checksGrid_.DisplayLayout.Override.RowAppearance.BorderColor = System.Drawing.Color.LightBlue;
			checksGrid_.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextCell;
			checksGrid_.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.CellSelect;
			
			checksGrid_.InitializeLayout += new InitializeLayoutEventHandler(checksGrid__InitializeLayout);
			checksGrid_.InitializeRow += new InitializeRowEventHandler(checksGrid__InitializeRow);
			
			pnlChecks.Controls.Add(checksGrid_);
		}

		private void checksGrid__InitializeRow(object sender, InitializeRowEventArgs e)
		{
			UltraGridBand dgBand_ = checksGrid_.DisplayLayout.Bands[0];
			
			if(!e.ReInitialize)
			{				
			}
		}

		/// <summary>
		/// The column names here must also exist in the payment table, and wireFlag must exist
		/// there too for the export, even though it stays hidden.
		/// </summary>
		private void checksGrid__InitializeLayout(object sender, InitializeLayoutEventArgs e)
		{
			ColumnsCollection col_ = e.Layout.Bands[0].Columns;
			UltraGridColumn column_;
						
			// Every column is hidden first so that only the named ones below appear. The checks
			// grid adds refNum as "Check#", which the deposits grid leaves hidden.
			foreach(UltraGridColumn column in col_)
			{
				column.Hidden = true;
			}
			
			column_ = col_["transDate"];					
			column_.Header.VisiblePosition = 1;
			column_.Hidden = false;
			column_.Width = 80;
			column_.Header.Caption = "Date";
			column_.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center;			

			column_ = col_["refNum"];					
			column_.Header.VisiblePosition = 2;
			column_.Hidden = false;
			column_.Width = 60;
			column_.Header.Caption = "Check#";
			column_.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center;

			column_ = col_["payee"];			
			column_.Header.VisiblePosition = 3;
			column_.Hidden = false;
			column_.Width = 200;
			column_.Header.Caption = "Payee";
			column_.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left;
			
			column_ = col_["amount"];			
			column_.Header.VisiblePosition = 4;
			column_.Hidden = false;
			column_.Width = 120;
			column_.Header.Caption = "Amount";
			column_.Format = "#,##0.00";
			column_.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center;

			column_ = col_["memo"];
			column_.Header.VisiblePosition = 5;
			column_.Hidden = false;			
			column_.Width = 200;
			column_.Header.Caption = "Memo";
			column_.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Left;
		}

		/// <summary>
		/// Runs only from the constructor, so the labels and grids are not refreshed if parentBO_
		/// changes later.
		/// </summary>
		private void loadData()
		{ 
			// setup buyer party header
			lblBuyerName1.Text = parentBO_.Borrower.Name1;
			lblBuyerName2.Text = parentBO_.Borrower.Name2;

			// setup seller party header
			lblSellerName1.Text = parentBO_.Seller.Name1;
			lblSellerName2.Text = parentBO_.Seller.Name2;

			// setup property location header
			lblPropAddress1.Text = parentBO_.PropertyLocation.Address.Address1;
			lblPropAddress2.Text = parentBO_.PropertyLocation.Address.Address2;
			lblPropCity.Text = parentBO_.PropertyLocation.Address.City;
			lblPropState.Text = parentBO_.PropertyLocation.Address.State;
			lblPropZip.Text = parentBO_.PropertyLocation.Address.Zip;

			// These tables feed both the grids and the export, so the export writes the data as
			// loaded here.
			dtDeposits_ = parentBO_.LedgerBO.Transactions.GetTransactionData(Constants.TransType.Deposit);
			// Rows of the Payment type fill the checks grid and are exported with TRNSTYPE
			// "CHECK".
			dtChecks_ = parentBO_.LedgerBO.Transactions.GetTransactionData(Constants.TransType.Payment);
			
			// Binding the table here raises the InitializeLayout handlers set up in
			// InitDepositsGrid and InitChecksGrid.
			depositsGrid_.DataSource = dtDeposits_;			
			checksGrid_.DataSource = dtChecks_;			
		}
		
		private void exportToolStripMenuItem_Click(object sender, System.EventArgs e)
		{			
		}

		/// <summary>
		/// Builds the whole file text in memory and writes it in one call. It depends on loadData
		/// having set both tables and on the properties having been set by the caller.
		/// </summary>
		private void WriteToFile()
		{
			// These header rows fix the column order for every data line. The !TRNS row has
			// TOPRINT, but the !SPL row ends at CLEAR, matching GenerateExportData.
			string strHeader = "!TRNS" + strSeparator;
			
			strHeader += "TRNSID" + strSeparator;
			strHeader += "TRNSTYPE" + strSeparator;
			strHeader += "DATE" + strSeparator;			
			strHeader += "ACCNT" + strSeparator;
			
			strHeader += "NAME" + strSeparator;
			strHeader += "CLASS" + strSeparator;
			strHeader += "AMOUNT" + strSeparator;
			strHeader += "DOCNUM" + strSeparator;
			strHeader += "MEMO" + strSeparator;
			
			strHeader += "CLEAR" + strSeparator;
			strHeader += "TOPRINT" + strSeparator;
			strHeader += "\n";
			
			strHeader += "!SPL" + strSeparator;
			strHeader += "SPLID" + strSeparator;
			strHeader += "TRNSTYPE" + strSeparator;
			strHeader += "DATE" + strSeparator;
			strHeader += "ACCNT" + strSeparator;
			
			strHeader += "NAME" + strSeparator;
			strHeader += "CLASS" + strSeparator;
			strHeader += "AMOUNT" + strSeparator;
			strHeader += "DOCNUM" + strSeparator;
			strHeader += "MEMO" + strSeparator;
			
			strHeader += "CLEAR" + strSeparator;
			strHeader += "\n";

			// The header is three lines: !TRNS, !SPL and !ENDTRNS.
			strHeader += "!ENDTRNS";

			// ".iif" is added only when the name contains no dot anywhere, so a dot in a folder
			// name also suppresses it.
			if (ExportFileName.LastIndexOf('.') == -1)			
				ExportFileName = ExportFileName + ".iif";

			// When either table is null, no file is written, but the extension change above has
			// already been applied.
			if(dtDeposits_ == null || dtChecks_ == null)
				return;

			// Used only to skip the deposit section when the table has no rows. An empty table
			// would produce an empty string anyway.
			int depRecs = dtDeposits_.Rows.Count;
			
			string strDeposit = "";
			string strChecks = "";
			
			// Deposits are written only when ExportDeposits is set and rows exist. Checks are
			// always written, so an empty check table yields a file holding only the header.
			if(depRecs > 0 && ExportDeposits == true)
			{
				strDeposit = GenerateExportData(dtDeposits_, Constants.TransType.Deposit);
			}
			
			
			// GenerateExportData returns "" for a table with no rows.
			strChecks = GenerateExportData(dtChecks_, Constants.TransType.Payment);
			
			// The header ends with "!ENDTRNS" and no newline, so one newline is added here.
			string strExportData = strHeader + "\n" + strDeposit + strChecks;
			
			// The file is overwritten if it already exists.
			StreamWriter writer = new StreamWriter(ExportFileName);
			writer.Write(strExportData);
			// Closing the writer flushes the buffered text to disk.
			writer.Close();
		}		

		/// <summary>
		/// Builds one TRNS/SPL/ENDTRNS block per row. The TRNS line posts to TrustAccount and the
		/// SPL line posts the same amount with the opposite sign to LiabilityAccount, so each block
		/// nets to zero. For example, a deposit of 1500 gives TRNS "1,500.00" and SPL "-1,500.00",
		/// while a check of 1500 gives TRNS "-1,500.00" and SPL "1,500.00".
		/// </summary>
		private string GenerateExportData(DataTable dt, Constants.TransType type)
		{			
			string strAllData_ = "";
			string strDataLine_ = "";
			// The CLEAR field is "N" on both lines of every block.
			string strCleared_ = "N";
			string strToPrint_ = "";
			int endIndex_ = 0;

			// LastIndexOf returns -1 when there is no directory separator, so Substring(0) keeps the whole
			// loaded name as the memo file name.
			endIndex_ = parentBO_.LoadedFileName.LastIndexOf(System.IO.Path.DirectorySeparatorChar);
			// For example, a LoadedFileName of C:\files\sale.dat on Windows gives endIndex_ 8 and
			// file_ "sale.dat".
			string file_ = parentBO_.LoadedFileName.Substring(endIndex_ + 1);
			
			// Rows are written in the table's own order, and each row adds exactly three lines.
			foreach(DataRow row in dt.Rows)
			{
				strDataLine_ = "";
				strToPrint_ = "";
				
				string strAmount_= "";
				string strQBAmount_= "";
				string strLineAmount_ = "";

				string strTransType_ = "";
				string strMemoText_ = "";

				double dAmt_ = Convert.ToDouble(row["amount"]);
				// The custom format rounds to two places and uses the current culture's
				// separators. For example, 1234.567 becomes "1,234.57" in an en-US culture, and
				// the grouping mark ends up inside the field.
				strAmount_ = dAmt_.ToString("#,##0.00");
				// Both signs are formatted once here, and each line below picks one of them by
				// transaction type.
				strQBAmount_ = (dAmt_ * -1).ToString("#,##0.00");
								
				if(type == Constants.TransType.Payment)
				{						
					// TOPRINT is "Y" only for a wired check that has a non-empty reference number,
					// and is left empty otherwise. Deposits never set it.
					bool bWire = Convert.ToBoolean(row["wireFlag"]);
					// DBNull.ToString() returns "", so a null refNum counts as empty and leaves
					// TOPRINT blank. Convert.ToBoolean throws if wireFlag is DBNull.
					if(bWire == true && (row["refNum"].ToString().Length > 0))
						strToPrint_ = "Y";
					
					strTransType_ = "CHECK";
				}
				else				
					strTransType_ = "DEPOSIT";
				

				// The short date follows the current culture's format.
				string strDate_ = Convert.ToDateTime(row["transDate"]).ToShortDateString();

				// The fields follow the !TRNS header: TRNSID, TRNSTYPE, DATE, ACCNT, NAME, CLASS,
				// AMOUNT, DOCNUM, MEMO, CLEAR and TOPRINT.
				strDataLine_ = "TRNS" + strSeparator;
				// The TRNS line and its SPL line carry the same transId.
				strDataLine_ += row["transId"] + strSeparator;
				strDataLine_ += strTransType_ + strSeparator;
				strDataLine_ += strDate_ + strSeparator;
				strDataLine_ += TrustAccount + strSeparator;

				// The payee goes into NAME. Concatenating a DBNull payee writes an empty field.
				strDataLine_ += row["payee"] + strSeparator;
				strDataLine_ += qbClassAccount_ + strSeparator;
				
				if(type == Constants.TransType.Deposit)
					strLineAmount_ = strAmount_;
				else
					strLineAmount_ = strQBAmount_;

				strDataLine_ += strLineAmount_ + strSeparator;
				// refNum fills DOCNUM on both the TRNS and SPL lines.
				strDataLine_ += row["refNum"] + strSeparator;
				
				strMemoText_ = "";

				// The four MemoOption values are the only handled ones, and any other value leaves
				// the memo empty. options_both joins the row memo and the file name with " & ", or
				// uses the file name alone when the memo is empty. options_none writes a single space.
				switch(memoOption_)
				{
					case (int)QBExportFormatLedger.MemoOption.options_ledger: strMemoText_ = row["memo"].ToString();
						break;
					case (int)QBExportFormatLedger.MemoOption.options_filename: strMemoText_ = file_;
						break;
					// For example, memo "Earnest money" with file_ "sale.dat" gives "Earnest money
					// & sale.dat".
					case (int)QBExportFormatLedger.MemoOption.options_both: strMemoText_ = row["memo"].ToString();
						if(strMemoText_ != "")
							strMemoText_ = strMemoText_ + " & ";
						strMemoText_ += file_;
						break;
					case (int)QBExportFormatLedger.MemoOption.options_none: strMemoText_ = " ";
						break;
				}

				// The field order must match the !TRNS header, which includes CLEAR and then
				// TOPRINT. CLEAR is always "N".
				strDataLine_ += strMemoText_ + strSeparator;
				strDataLine_ += strCleared_ + strSeparator;
				strDataLine_ += strToPrint_ + strSeparator;
				strDataLine_+= "\n";

				// The SPL fields follow the !SPL header, which has no TOPRINT, so this line has
				// one field fewer than the TRNS line.
				strDataLine_ += "SPL" + strSeparator;
				strDataLine_ += row["transId"] + strSeparator;
				// TRNSTYPE on the split line is "GENERAL JOURNAL" for both deposits and checks.
				// Only the TRNS line carries DEPOSIT or CHECK.
				strDataLine_ += "GENERAL JOURNAL" + strSeparator;
				
				strDataLine_+= strDate_ + strSeparator;
				strDataLine_ += LiabilityAccount + strSeparator;
				
				// The NAME field on the split line is a single space, not the payee.
				strDataLine_ += " " + strSeparator;			
				strDataLine_ += QBClassAccount + strSeparator;
				
				if(type == Constants.TransType.Deposit)
					strLineAmount_ = strQBAmount_;
				else
					strLineAmount_ = strAmount_;

				strDataLine_ += strLineAmount_ + strSeparator;
				strDataLine_ += row["refNum"] + strSeparator;
				// The split line repeats the memo built for the TRNS line, so both lines carry the
				// same text.
				strDataLine_ += strMemoText_ + strSeparator;
				
				strDataLine_ += strCleared_ + strSeparator;
				strDataLine_+= "\n";
				
				// ENDTRNS closes this row's block, so every TRNS line has exactly one SPL line
				// paired with it.
				strDataLine_ += "ENDTRNS" + "\n";				
				strAllData_ += strDataLine_;
			}

			// Returns an empty string when dt has no rows, so the caller writes nothing for that
			// section.
			return strAllData_;
		}
		
		private void fileToolStripMenuItem_Click(object sender, System.EventArgs e)
		{
			try
			{			
				// WriteToFile runs only on OK and uses the account, memo, deposit and file-name
				// properties as they stand at that point.
				frmQBAccount frmShowAccount_ = new frmQBAccount(this);				
				// The dialog is given this control, so it holds a reference through which it can
				// reach the public export properties. The file is written only when the dialog
				// returns OK.
				if(frmShowAccount_.ShowDialog() == System.Windows.Forms.DialogResult.OK)
				{
					WriteToFile();
					// The handler runs on the UI thread, so the control stops responding during
					// the two-second pause.
					System.Threading.Thread.Sleep(2000);
					
					// The message appears only if the file exists after the two-second pause.
					if(File.Exists(ExportFileName))
					{
						System.Windows.Forms.MessageBox.Show("Export File Created");
					}
				}					
			}
			catch(Exception ex)
			{
				// Any exception from the dialog, the file write or the message is passed on to
				// whatever raised the click.
				throw ex;
			}
		}
		
		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			// Only the components container is disposed here. The grids are children of the panels
			// and are released through the base class disposal of the control tree.
			if (disposing)
			{
				if (components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose(disposing);
		}
		
		#region Component Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			Infragistics.Win.Appearance appearance1 = new Infragistics.Win.Appearance();
			Infragistics.Win.Appearance appearance4 = new Infragistics.Win.Appearance();
			Infragistics.Win.Appearance appearance3 = new Infragistics.Win.Appearance();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(ExportToQB));
			this.grpSeller = new Infragistics.Win.Misc.UltraGroupBox();
			this.lblSellerName2 = new System.Windows.Forms.Label();
			this.lblSellerName1 = new System.Windows.Forms.Label();
			this.grpBuyer = new Infragistics.Win.Misc.UltraGroupBox();
			this.lblBuyerName2 = new System.Windows.Forms.Label();
			this.lblBuyerName1 = new System.Windows.Forms.Label();
			this.grpPropertyAddress = new Infragistics.Win.Misc.UltraGroupBox();
			this.lblPropAddress2 = new System.Windows.Forms.Label();
			this.lblPropZip = new System.Windows.Forms.Label();
			this.lblPropState = new System.Windows.Forms.Label();
			this.lblPropCity = new System.Windows.Forms.Label();
			this.lblPropAddress1 = new System.Windows.Forms.Label();
			this.grpDeposits = new Infragistics.Win.Misc.UltraGroupBox();
			this.pnlDeposits = new System.Windows.Forms.Panel();
			this.grpChecks = new Infragistics.Win.Misc.UltraGroupBox();
			this.pnlChecks = new System.Windows.Forms.Panel();
			this.pictureBox1 = new System.Windows.Forms.PictureBox();
			this.mnuMain = new System.Windows.Forms.MenuStrip();
			this.fileToolStripMenuItem = new System.Windows.Forms.ToolStripMenuItem();
			((System.ComponentModel.ISupportInitialize)(this.grpSeller)).BeginInit();
			this.grpSeller.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.grpBuyer)).BeginInit();
			this.grpBuyer.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.grpPropertyAddress)).BeginInit();
			this.grpPropertyAddress.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.grpDeposits)).BeginInit();
			this.grpDeposits.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.grpChecks)).BeginInit();
			this.grpChecks.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).BeginInit();
			this.mnuMain.SuspendLayout();
			this.SuspendLayout();
			// 
			// grpSeller
			// 
			this.grpSeller.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.grpSeller.Controls.Add(this.lblSellerName2);
			this.grpSeller.Controls.Add(this.lblSellerName1);
			this.grpSeller.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			appearance1.BackColor = System.Drawing.SystemColors.ActiveBorder;
			appearance1.BackColor2 = System.Drawing.Color.White;
			this.grpSeller.HeaderAppearance = appearance1;
			this.grpSeller.Location = new System.Drawing.Point(6, 120);
			this.grpSeller.Name = "grpSeller";
			this.grpSeller.Size = new System.Drawing.Size(337, 87);
			this.grpSeller.TabIndex = 1;
			this.grpSeller.Text = "Seller(s)";
			this.grpSeller.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003;
			// 
			// lblSellerName2
			// 
			this.lblSellerName2.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
			            | System.Windows.Forms.AnchorStyles.Right)));
			this.lblSellerName2.BackColor = System.Drawing.Color.Transparent;
			this.lblSellerName2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblSellerName2.Location = new System.Drawing.Point(5, 49);
			this.lblSellerName2.Name = "lblSellerName2";
			this.lblSellerName2.Size = new System.Drawing.Size(327, 20);
			this.lblSellerName2.TabIndex = 1;
			// 
			// lblSellerName1
			// 
			this.lblSellerName1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
			            | System.Windows.Forms.AnchorStyles.Right)));
			this.lblSellerName1.BackColor = System.Drawing.Color.Transparent;
			this.lblSellerName1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblSellerName1.Location = new System.Drawing.Point(5, 25);
			this.lblSellerName1.Name = "lblSellerName1";
			this.lblSellerName1.Size = new System.Drawing.Size(326, 20);
			this.lblSellerName1.TabIndex = 0;
			// 
			// grpBuyer
			// 
			this.grpBuyer.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.grpBuyer.Controls.Add(this.lblBuyerName2);
			this.grpBuyer.Controls.Add(this.lblBuyerName1);
			this.grpBuyer.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			appearance4.BackColor = System.Drawing.SystemColors.ActiveBorder;
			appearance4.BackColor2 = System.Drawing.Color.White;
			this.grpBuyer.HeaderAppearance = appearance4;
			this.grpBuyer.Location = new System.Drawing.Point(6, 33);
			this.grpBuyer.Name = "grpBuyer";
			this.grpBuyer.Size = new System.Drawing.Size(337, 82);
			this.grpBuyer.TabIndex = 0;
			this.grpBuyer.Text = "Buyer(s)";
			this.grpBuyer.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003;
			// 
			// lblBuyerName2
			// 
			this.lblBuyerName2.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
			            | System.Windows.Forms.AnchorStyles.Right)));
			this.lblBuyerName2.BackColor = System.Drawing.Color.Transparent;
			this.lblBuyerName2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblBuyerName2.Location = new System.Drawing.Point(5, 52);
			this.lblBuyerName2.Name = "lblBuyerName2";
			this.lblBuyerName2.Size = new System.Drawing.Size(327, 20);
			this.lblBuyerName2.TabIndex = 1;
			// 
			// lblBuyerName1
			// 
			this.lblBuyerName1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
			            | System.Windows.Forms.AnchorStyles.Right)));
			this.lblBuyerName1.BackColor = System.Drawing.Color.Transparent;
			this.lblBuyerName1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblBuyerName1.Location = new System.Drawing.Point(5, 26);
			this.lblBuyerName1.Name = "lblBuyerName1";
			this.lblBuyerName1.Size = new System.Drawing.Size(326, 20);
			this.lblBuyerName1.TabIndex = 0;
			// 
			// grpPropertyAddress
			// 
			this.grpPropertyAddress.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.grpPropertyAddress.Controls.Add(this.lblPropAddress2);
			this.grpPropertyAddress.Controls.Add(this.lblPropZip);
			this.grpPropertyAddress.Controls.Add(this.lblPropState);
			this.grpPropertyAddress.Controls.Add(this.lblPropCity);
			this.grpPropertyAddress.Controls.Add(this.lblPropAddress1);
			this.grpPropertyAddress.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			appearance3.BackColor = System.Drawing.SystemColors.ActiveBorder;
			appearance3.BackColor2 = System.Drawing.Color.White;
			this.grpPropertyAddress.HeaderAppearance = appearance3;
			this.grpPropertyAddress.Location = new System.Drawing.Point(349, 120);
			this.grpPropertyAddress.Name = "grpPropertyAddress";
			this.grpPropertyAddress.Size = new System.Drawing.Size(340, 87);
			this.grpPropertyAddress.TabIndex = 2;
			this.grpPropertyAddress.Text = "Property Location";
			this.grpPropertyAddress.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003;
			// 
			// lblPropAddress2
			// 
			this.lblPropAddress2.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
			            | System.Windows.Forms.AnchorStyles.Right)));
			this.lblPropAddress2.BackColor = System.Drawing.Color.Transparent;
			this.lblPropAddress2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblPropAddress2.Location = new System.Drawing.Point(5, 41);
			this.lblPropAddress2.Name = "lblPropAddress2";
			this.lblPropAddress2.Size = new System.Drawing.Size(329, 13);
			this.lblPropAddress2.TabIndex = 1;
			// 
			// lblPropZip
			// 
			this.lblPropZip.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.lblPropZip.BackColor = System.Drawing.Color.Transparent;
			this.lblPropZip.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblPropZip.Location = new System.Drawing.Point(257, 62);
			this.lblPropZip.Name = "lblPropZip";
			this.lblPropZip.Size = new System.Drawing.Size(77, 13);
			this.lblPropZip.TabIndex = 4;
			// 
			// lblPropState
			// 
			this.lblPropState.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.lblPropState.BackColor = System.Drawing.Color.Transparent;
			this.lblPropState.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblPropState.Location = new System.Drawing.Point(218, 62);
			this.lblPropState.Name = "lblPropState";
			this.lblPropState.Size = new System.Drawing.Size(33, 13);
			this.lblPropState.TabIndex = 3;
			// 
			// lblPropCity
			// 
			this.lblPropCity.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
			            | System.Windows.Forms.AnchorStyles.Right)));
			this.lblPropCity.BackColor = System.Drawing.Color.Transparent;
			this.lblPropCity.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblPropCity.Location = new System.Drawing.Point(5, 62);
			this.lblPropCity.Name = "lblPropCity";
			this.lblPropCity.Size = new System.Drawing.Size(207, 13);
			this.lblPropCity.TabIndex = 2;
			// 
			// lblPropAddress1
			// 
			this.lblPropAddress1.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
			            | System.Windows.Forms.AnchorStyles.Right)));
			this.lblPropAddress1.BackColor = System.Drawing.Color.Transparent;
			this.lblPropAddress1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.lblPropAddress1.Location = new System.Drawing.Point(5, 21);
			this.lblPropAddress1.Name = "lblPropAddress1";
			this.lblPropAddress1.Size = new System.Drawing.Size(329, 13);
			this.lblPropAddress1.TabIndex = 0;
			// 
			// grpDeposits
			// 
			this.grpDeposits.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
			            | System.Windows.Forms.AnchorStyles.Right)));
			this.grpDeposits.Controls.Add(this.pnlDeposits);
			this.grpDeposits.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.grpDeposits.Location = new System.Drawing.Point(6, 210);
			this.grpDeposits.Name = "grpDeposits";
			this.grpDeposits.Size = new System.Drawing.Size(683, 128);
			this.grpDeposits.TabIndex = 3;
			this.grpDeposits.Text = "Deposits";
			this.grpDeposits.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003;
			// 
			// pnlDeposits
			// 
			this.pnlDeposits.Dock = System.Windows.Forms.DockStyle.Fill;
			this.pnlDeposits.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.pnlDeposits.Location = new System.Drawing.Point(2, 18);
			this.pnlDeposits.Name = "pnlDeposits";
			this.pnlDeposits.Size = new System.Drawing.Size(679, 108);
			this.pnlDeposits.TabIndex = 0;
			// 
			// grpChecks
			// 
			this.grpChecks.Anchor = ((System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Right));
			this.grpChecks.Controls.Add(this.pnlChecks);
			this.grpChecks.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.grpChecks.Location = new System.Drawing.Point(6, 344);
			this.grpChecks.Name = "grpChecks";
			this.grpChecks.Size = new System.Drawing.Size(683, 153);
			this.grpChecks.TabIndex = 4;
			this.grpChecks.Text = "Checks";
			this.grpChecks.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2003;
			// 
			// pnlChecks
			// 
			this.pnlChecks.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Left) 
			            | System.Windows.Forms.AnchorStyles.Right)));
			this.pnlChecks.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.pnlChecks.Location = new System.Drawing.Point(2, 18);
			this.pnlChecks.Name = "pnlChecks";
			this.pnlChecks.Size = new System.Drawing.Size(679, 133);
			this.pnlChecks.TabIndex = 0;
			// 
			// pictureBox1
			// 
			this.pictureBox1.Image = ((System.Drawing.Image)(resources.GetObject("pictureBox1.Image")));
			this.pictureBox1.Location = new System.Drawing.Point(436, 33);
			this.pictureBox1.Name = "pictureBox1";
			this.pictureBox1.Size = new System.Drawing.Size(257, 72);
			this.pictureBox1.TabIndex = 137;
			this.pictureBox1.TabStop = false;
			// 
			// mnuMain
			// 
			this.mnuMain.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
			this.fileToolStripMenuItem});
			this.mnuMain.Location = new System.Drawing.Point(0, 0);
			this.mnuMain.Name = "mnuMain";
			this.mnuMain.Size = new System.Drawing.Size(706, 24);
			this.mnuMain.TabIndex = 138;
			this.mnuMain.Text = "menuStrip1";
			// 
			// fileToolStripMenuItem
			// 
			this.fileToolStripMenuItem.Name = "fileToolStripMenuItem";
			this.fileToolStripMenuItem.Size = new System.Drawing.Size(51, 20);
			this.fileToolStripMenuItem.Text = "Export";
			this.fileToolStripMenuItem.Click += new System.EventHandler(this.fileToolStripMenuItem_Click);
			// 
			// ExportToQB
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
			this.BackColor = System.Drawing.Color.Transparent;
			this.Controls.Add(this.pictureBox1);
			this.Controls.Add(this.grpChecks);
			this.Controls.Add(this.grpDeposits);
			this.Controls.Add(this.grpPropertyAddress);
			this.Controls.Add(this.grpBuyer);
			this.Controls.Add(this.grpSeller);
			this.Controls.Add(this.mnuMain);
			this.Name = "ExportToQB";
			this.Size = new System.Drawing.Size(706, 518);
			this.Load += new System.EventHandler(this.ExportToQB_Load);
			((System.ComponentModel.ISupportInitialize)(this.grpSeller)).EndInit();
			this.grpSeller.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.grpBuyer)).EndInit();
			this.grpBuyer.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.grpPropertyAddress)).EndInit();
			this.grpPropertyAddress.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.grpDeposits)).EndInit();
			this.grpDeposits.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.grpChecks)).EndInit();
			this.grpChecks.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.pictureBox1)).EndInit();
			this.mnuMain.ResumeLayout(false);
			this.mnuMain.PerformLayout();
			this.ResumeLayout(false);
			this.PerformLayout();
		}
		#endregion
	}
}
