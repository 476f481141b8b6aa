/*
 * Runs a modal WinForms dialog that gathers QuickBooks export settings and hands them to an
 * ExportToQB object. The user picks one or two IIF files, and their account and class names are
 * parsed into drop-down lists. Radio buttons track a memo option in memoOption_. Export is enabled
 * only once both account lists have a selection. On Export, a save dialog supplies the file name,
 * every choice is written into parent_, and the form closes with DialogResult.OK. Load resets the
 * controls to their defaults each time the form is shown.
 */
namespace ElbeZa.HUD.ExportToQB
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Data;
    using System.IO;
    using System.Windows.Forms;
    using ElbeZa.QB.ExportToQB;

    public class frmQBAccount : System.Windows.Forms.Form
    {
        /// <summary>
        /// Header rows begin with '!', and ParseFile also treats any later line starting with '!'
        /// as the end of the block.
        /// </summary>
        private const string c_BEGINSTRING = "!ACCNT";
        private const string c_ACCNT = "ACCNT";
        private const string c_CLASSSTRING = "!CLASS";
        private const string c_CLASS = "CLASS";

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.GroupBox grpSpecifyAccount;
        private System.Windows.Forms.GroupBox grpSpecifyClass;
        private System.Windows.Forms.GroupBox grpMemoOptions;
        private System.Windows.Forms.CheckBox chkExportDeposits;
        private System.Windows.Forms.Button btnOK;
        private System.Windows.Forms.Button btnCancel;
        private System.Windows.Forms.Button btnHelp;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Button btnImportCOAList;
        private System.Windows.Forms.ComboBox cboLiabilityAccount;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.ComboBox cboTrustAssetAccount;
        private System.Windows.Forms.ComboBox cboClass;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.Button btnSpecifyClass;
        private System.Windows.Forms.CheckBox chkImportQBClassList;
        private System.Windows.Forms.RadioButton radioNone;
        private System.Windows.Forms.RadioButton radioBoth;
        private System.Windows.Forms.RadioButton radioLedgerFileName;
        private System.Windows.Forms.RadioButton radioMemoFromLedger;
        private DataTable dtAccounts;
        /// <summary>
        /// Receives the chosen settings in btnOK_Click and is the owner passed to the help viewer.
        /// </summary>
        private ExportToQB parent_;

        /// <summary>
        /// The null check lets disposal go ahead when no components container was ever created.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Besides layout, this wires the handlers and starts Export disabled. Cancel carries
        /// DialogResult.Cancel, so it closes the form without writing anything to parent_. cboClass
        /// has no selection handler, so a class choice never affects whether Export is enabled.
        /// </summary>
        private void InitializeComponent()
        {
            grpSpecifyAccount = new System.Windows.Forms.GroupBox();
            cboLiabilityAccount = new System.Windows.Forms.ComboBox();
            label2 = new System.Windows.Forms.Label();
            cboTrustAssetAccount = new System.Windows.Forms.ComboBox();
            label1 = new System.Windows.Forms.Label();
            btnImportCOAList = new System.Windows.Forms.Button();
            grpSpecifyClass = new System.Windows.Forms.GroupBox();
            cboClass = new System.Windows.Forms.ComboBox();
            label3 = new System.Windows.Forms.Label();
            btnSpecifyClass = new System.Windows.Forms.Button();
            chkImportQBClassList = new System.Windows.Forms.CheckBox();
            grpMemoOptions = new System.Windows.Forms.GroupBox();
            radioNone = new System.Windows.Forms.RadioButton();
            radioBoth = new System.Windows.Forms.RadioButton();
            radioLedgerFileName = new System.Windows.Forms.RadioButton();
            radioMemoFromLedger = new System.Windows.Forms.RadioButton();
            chkExportDeposits = new System.Windows.Forms.CheckBox();
            btnOK = new System.Windows.Forms.Button();
            btnCancel = new System.Windows.Forms.Button();
            btnHelp = new System.Windows.Forms.Button();
            grpSpecifyAccount.SuspendLayout();
            grpSpecifyClass.SuspendLayout();
            grpMemoOptions.SuspendLayout();
            SuspendLayout();
            // 
            // grpSpecifyAccount
            // 
            grpSpecifyAccount.Controls.Add(cboLiabilityAccount);
            grpSpecifyAccount.Controls.Add(label2);
            grpSpecifyAccount.Controls.Add(cboTrustAssetAccount);
            grpSpecifyAccount.Controls.Add(label1);
            grpSpecifyAccount.Controls.Add(btnImportCOAList);
            grpSpecifyAccount.Location = new System.Drawing.Point(3, 12);
            grpSpecifyAccount.Name = "grpSpecifyAccount";
            grpSpecifyAccount.Size = new System.Drawing.Size(292, 175);
            grpSpecifyAccount.TabIndex = 1;
            grpSpecifyAccount.TabStop = false;
            grpSpecifyAccount.Text = "Specify Account";
            // 
            // cboLiabilityAccount
            // 
            cboLiabilityAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            cboLiabilityAccount.FormattingEnabled = true;
            cboLiabilityAccount.Location = new System.Drawing.Point(8, 131);
            cboLiabilityAccount.Name = "cboLiabilityAccount";
            cboLiabilityAccount.Size = new System.Drawing.Size(271, 21);
            cboLiabilityAccount.TabIndex = 4;
            cboLiabilityAccount.SelectedIndexChanged += new System.EventHandler(cboLiabilityAccount_SelectedIndexChanged);
            // 
            // label2
            // 
            label2.AutoSize = true;
            label2.Location = new System.Drawing.Point(6, 115);
            label2.Name = "label2";
            label2.Size = new System.Drawing.Size(145, 13);
            label2.TabIndex = 3;
            label2.Text = "Client Funds Liability Account";
            // 
            // cboTrustAssetAccount
            // 
            cboTrustAssetAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            cboTrustAssetAccount.FormattingEnabled = true;
            cboTrustAssetAccount.Location = new System.Drawing.Point(8, 79);
            cboTrustAssetAccount.Name = "cboTrustAssetAccount";
            cboTrustAssetAccount.Size = new System.Drawing.Size(271, 21);
            cboTrustAssetAccount.TabIndex = 2;
            cboTrustAssetAccount.SelectedIndexChanged += new System.EventHandler(cboTrustAssetAccount_SelectedIndexChanged);
            // 
            // label1
            // 
            label1.AutoSize = true;
            label1.Location = new System.Drawing.Point(6, 63);
            label1.Name = "label1";
            label1.Size = new System.Drawing.Size(182, 13);
            label1.TabIndex = 1;
            label1.Text = "Trust Asset Account or (Subaccount)";
            // 
            // btnImportCOAList
            // 
            btnImportCOAList.Location = new System.Drawing.Point(8, 20);
            btnImportCOAList.Name = "btnImportCOAList";
            btnImportCOAList.Size = new System.Drawing.Size(271, 31);
            btnImportCOAList.TabIndex = 0;
            btnImportCOAList.Text = "Import Quickbooks COA List...";
            btnImportCOAList.UseVisualStyleBackColor = true;
            btnImportCOAList.Click += new System.EventHandler(btnImportCOAList_Click);
            // 
            // grpSpecifyClass
            // 
            grpSpecifyClass.Controls.Add(cboClass);
            grpSpecifyClass.Controls.Add(label3);
            grpSpecifyClass.Controls.Add(btnSpecifyClass);
            grpSpecifyClass.Controls.Add(chkImportQBClassList);
            grpSpecifyClass.Location = new System.Drawing.Point(301, 12);
            grpSpecifyClass.Name = "grpSpecifyClass";
            grpSpecifyClass.Size = new System.Drawing.Size(257, 174);
            grpSpecifyClass.TabIndex = 2;
            grpSpecifyClass.TabStop = false;
            grpSpecifyClass.Text = "Specify Class";
            // 
            // cboClass
            // 
            cboClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            cboClass.FormattingEnabled = true;
            cboClass.Location = new System.Drawing.Point(8, 131);
            cboClass.Name = "cboClass";
            cboClass.Size = new System.Drawing.Size(242, 21);
            cboClass.TabIndex = 3;
            // 
            // label3
            // 
            label3.AutoSize = true;
            label3.Location = new System.Drawing.Point(6, 115);
            label3.Name = "label3";
            label3.Size = new System.Drawing.Size(32, 13);
            label3.TabIndex = 2;
            label3.Text = "Class";
            // 
            // btnSpecifyClass
            // 
            btnSpecifyClass.Location = new System.Drawing.Point(6, 63);
            btnSpecifyClass.Name = "btnSpecifyClass";
            btnSpecifyClass.Size = new System.Drawing.Size(244, 37);
            btnSpecifyClass.TabIndex = 1;
            btnSpecifyClass.Text = "Import Quickbooks Class List";
            btnSpecifyClass.UseVisualStyleBackColor = true;
            btnSpecifyClass.Click += new System.EventHandler(btnSpecifyClass_Click);
            // 
            // chkImportQBClassList
            // 
            chkImportQBClassList.AutoSize = true;
            chkImportQBClassList.Location = new System.Drawing.Point(7, 27);
            chkImportQBClassList.Name = "chkImportQBClassList";
            chkImportQBClassList.Size = new System.Drawing.Size(162, 17);
            chkImportQBClassList.TabIndex = 0;
            chkImportQBClassList.Text = "Import Quickbooks Class List";
            chkImportQBClassList.UseVisualStyleBackColor = true;
            chkImportQBClassList.CheckedChanged += new System.EventHandler(chkImportQBClassList_CheckedChanged);
            // 
            // grpMemoOptions
            // 
            grpMemoOptions.Controls.Add(radioNone);
            grpMemoOptions.Controls.Add(radioBoth);
            grpMemoOptions.Controls.Add(radioLedgerFileName);
            grpMemoOptions.Controls.Add(radioMemoFromLedger);
            grpMemoOptions.Location = new System.Drawing.Point(3, 190);
            grpMemoOptions.Name = "grpMemoOptions";
            grpMemoOptions.Size = new System.Drawing.Size(204, 124);
            grpMemoOptions.TabIndex = 3;
            grpMemoOptions.TabStop = false;
            grpMemoOptions.Text = "Memo Options";
            // 
            // radioNone
            // 
            radioNone.AutoSize = true;
            radioNone.Location = new System.Drawing.Point(8, 100);
            radioNone.Name = "radioNone";
            radioNone.Size = new System.Drawing.Size(51, 17);
            radioNone.TabIndex = 3;
            radioNone.TabStop = true;
            radioNone.Text = "None";
            radioNone.UseVisualStyleBackColor = true;
            radioNone.CheckedChanged += new System.EventHandler(radioNone_CheckedChanged);
            // 
            // radioBoth
            // 
            radioBoth.AutoSize = true;
            radioBoth.Location = new System.Drawing.Point(8, 72);
            radioBoth.Name = "radioBoth";
            radioBoth.Size = new System.Drawing.Size(47, 17);
            radioBoth.TabIndex = 2;
            radioBoth.TabStop = true;
            radioBoth.Text = "Both";
            radioBoth.UseVisualStyleBackColor = true;
            radioBoth.CheckedChanged += new System.EventHandler(radioBoth_CheckedChanged);
            // 
            // radioLedgerFileName
            // 
            radioLedgerFileName.AutoSize = true;
            radioLedgerFileName.Location = new System.Drawing.Point(8, 45);
            radioLedgerFileName.Name = "radioLedgerFileName";
            radioLedgerFileName.Size = new System.Drawing.Size(108, 17);
            radioLedgerFileName.TabIndex = 1;
            radioLedgerFileName.TabStop = true;
            radioLedgerFileName.Text = "Ledger File Name";
            radioLedgerFileName.UseVisualStyleBackColor = true;
            radioLedgerFileName.CheckedChanged += new System.EventHandler(radioLedgerFileName_CheckedChanged);
            // 
            // radioMemoFromLedger
            // 
            radioMemoFromLedger.AutoSize = true;
            radioMemoFromLedger.Location = new System.Drawing.Point(8, 19);
            radioMemoFromLedger.Name = "radioMemoFromLedger";
            radioMemoFromLedger.Size = new System.Drawing.Size(116, 17);
            radioMemoFromLedger.TabIndex = 0;
            radioMemoFromLedger.TabStop = true;
            radioMemoFromLedger.Text = "Memo From Ledger";
            radioMemoFromLedger.UseVisualStyleBackColor = true;
            radioMemoFromLedger.CheckedChanged += new System.EventHandler(radioMemoFromLedger_CheckedChanged);
            // 
            // chkExportDeposits
            // 
            chkExportDeposits.AutoSize = true;
            chkExportDeposits.Location = new System.Drawing.Point(213, 198);
            chkExportDeposits.Name = "chkExportDeposits";
            chkExportDeposits.Size = new System.Drawing.Size(100, 17);
            chkExportDeposits.TabIndex = 4;
            chkExportDeposits.Text = "Export Deposits";
            chkExportDeposits.UseVisualStyleBackColor = true;
            chkExportDeposits.CheckedChanged += new System.EventHandler(chkExportDeposits_CheckedChanged);
            // 
            // btnOK
            // 
            btnOK.Anchor = ((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right));
            btnOK.Enabled = false;
            btnOK.Location = new System.Drawing.Point(358, 325);
            btnOK.Name = "btnOK";
            btnOK.Size = new System.Drawing.Size(67, 27);
            btnOK.TabIndex = 5;
            btnOK.Text = "Export";
            btnOK.UseVisualStyleBackColor = true;
            btnOK.Click += new System.EventHandler(btnOK_Click);
            // 
            // btnCancel
            // 
            btnCancel.Anchor = ((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right));
            btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            btnCancel.Location = new System.Drawing.Point(431, 325);
            btnCancel.Name = "btnCancel";
            btnCancel.Size = new System.Drawing.Size(60, 27);
            btnCancel.TabIndex = 6;
            btnCancel.Text = "Cancel";
            btnCancel.UseVisualStyleBackColor = true;
            // 
            // btnHelp
            // 
            btnHelp.Anchor = ((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right));
            btnHelp.Location = new System.Drawing.Point(497, 325);
            btnHelp.Name = "btnHelp";
            btnHelp.Size = new System.Drawing.Size(58, 27);
            btnHelp.TabIndex = 7;
            btnHelp.Text = "Help";
            btnHelp.UseVisualStyleBackColor = true;
            btnHelp.Click += new System.EventHandler(btnHelp_Click);
            // 
            // frmQBAccount
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            ClientSize = new System.Drawing.Size(567, 355);
            Controls.Add(btnHelp);
            Controls.Add(btnCancel);
            Controls.Add(btnOK);
            Controls.Add(chkExportDeposits);
            Controls.Add(grpMemoOptions);
            Controls.Add(grpSpecifyClass);
            Controls.Add(grpSpecifyAccount);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            MaximizeBox = false;
            MinimizeBox = false;
            Name = "frmQBAccount";
            ShowIcon = false;
            ShowInTaskbar = false;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            Text = "Select Quick Books Account Information";
            Load += new System.EventHandler(frmQBAccount_Load);
            grpSpecifyAccount.ResumeLayout(false);
            grpSpecifyAccount.PerformLayout();
            grpSpecifyClass.ResumeLayout(false);
            grpSpecifyClass.PerformLayout();
            grpMemoOptions.ResumeLayout(false);
            grpMemoOptions.PerformLayout();
            ResumeLayout(false);
            PerformLayout();

        }

        /// <summary>
        /// This stays -1 until a memo radio button is checked. The Load handler checks Both, which
        /// sets it.
        /// </summary>
        private  int memoOption_ = -1;

        /// <summary>
        /// InitializeComponent must come first so the controls exist. The defaults are applied
        /// later by the Load handler, not here.
        /// </summary>
        public frmQBAccount(ExportToQB parent)
        {
            InitializeComponent();
            InitData();
            parent_ = parent;
        }

        private void InitData()
        {
            dtAccounts = new DataTable();
            dtAccounts.Columns.Add("AccountName");
        }



        private void btnImportCOAList_Click(object sender, EventArgs e)
        {
            // CheckFileExists rejects names that do not exist before ParseFile ever sees them.
            OpenFileDialog oF = new OpenFileDialog();
            oF.CheckFileExists = true;
            oF.Filter = "iif Files (*.iif)|*.iif";
            if(oF.ShowDialog() == DialogResult.OK)
            {
               // DataSource is cleared first because WinForms does not allow Items to be modified
               // while a data source is bound.
               cboTrustAssetAccount.DataSource = null;
               cboLiabilityAccount.DataSource = null;
               cboTrustAssetAccount.Items.Clear();
               cboLiabilityAccount.Items.Clear();
                // The whole file is read into memory once and parsed twice, once for each account
                // list.
                StreamReader sR = new StreamReader(oF.FileName);
                string sFile = sR.ReadToEnd();
                sR.Close();
                // Each combo box gets its own BindingSource. Two combos bound to one source would
                // share a current position, so picking a trust account would also move the
                // liability selection.
                System.Windows.Forms.BindingSource bsTrustAccounts = ParseFile(sFile, c_BEGINSTRING, c_ACCNT);
                System.Windows.Forms.BindingSource bsLiabilityAccounts = ParseFile(sFile, c_BEGINSTRING, c_ACCNT);
                cboTrustAssetAccount.DataSource = bsTrustAccounts;
                cboLiabilityAccount.DataSource = bsLiabilityAccounts;
                // Binding selects the first item, so the selection is reset here. The user must
                // then pick both accounts explicitly before Export is enabled.
                cboTrustAssetAccount.SelectedIndex = -1;
                cboLiabilityAccount.SelectedIndex = -1;
            }
        }


        /// <summary>
        /// Reads the records that follow the first sBeginString header and returns the field after
        /// each sMainString tag, up to the next tab or the end of its line. For example,
        /// "!ACCNT\tNAME\n...ACCNT\tChecking\tBANK\n" yields "Checking". If the header is absent,
        /// the result is empty.
        /// </summary>
        private System.Windows.Forms.BindingSource ParseFile(string strFile, string sBeginString, string sMainString)
        {
            System.Windows.Forms.BindingSource bindingSource = new System.Windows.Forms.BindingSource();
            int istartPosition = strFile.IndexOf(sBeginString);
            if(istartPosition == -1)
            {
                return bindingSource;
            }

            // The remaining text starts at the header row, so the first pass begins on the line
            // after the header.
            string sTrustAccounts = strFile.Substring(istartPosition);
            sTrustAccounts.Trim();
            int iNextLine;
            iNextLine = sTrustAccounts.IndexOf('!');
            // Each pass resumes just after the last name taken, so every record is read at most
            // once.
            while((iNextLine = sTrustAccounts.IndexOf('\n')) != -1)
            {
                string sString, sTemp;
                int inewLine = sTrustAccounts.IndexOf('\n');
                sString = sTrustAccounts.Substring(inewLine + 1);
                sString.Trim();
                // A line starting with '!' begins another header block, so parsing stops there.
                if(sString.IndexOf('!') == 0)
                {
                    break;
                }
                // This search runs over all the remaining text, not just the next line, so lines
                // without the tag are passed over. The loop ends once no further tag exists.
                int indexofAccount = sString.IndexOf(sMainString);
                if(indexofAccount == -1)
                {
                    break;
                }
                // This skips the tag and then the tab after it, leaving the text at the name
                // field. If no tab follows, indexofTab is -1 and Substring(0) keeps the text
                // unchanged.
                sString = sString.Substring(indexofAccount + sMainString.Length);
                int indexofTab = sString.IndexOf('\t');
                sString = sString.Substring(indexofTab + 1);
                sString.Trim();
                int iTabAfterName;
                // The name ends at the next tab, or at the end of its line or of the file.
                iTabAfterName = sString.IndexOfAny(new char[] { '\t', '\r', '\n' });
                sTemp = iTabAfterName == -1 ? sString : sString.Substring(0, iTabAfterName);
                bindingSource.Add(sTemp);
                // Trace for "!ACCNT\t...\nACCNT\tChecking\tBANK\nACCNT\tSavings\tBANK\n": pass one
                // yields "Checking" and resumes at "Checking\tBANK\n...". Pass two moves past that
                // line's newline and yields "Savings". Pass three finds only "" after the last
                // newline, so the tag search fails and the loop ends.
                sTrustAccounts = sString;
                iNextLine = sTrustAccounts.IndexOf('!');
            }
            return bindingSource;

        }

        private void btnSpecifyClass_Click(object sender, EventArgs e)
        {
            OpenFileDialog oF = new OpenFileDialog();
            oF.CheckFileExists = true;
            oF.Filter = "iif Files (*.iif)|*.iif";
            if(oF.ShowDialog() == DialogResult.OK)
            {
                // Clearing the old list first lets a second import replace the classes instead of
                // adding to them.
                cboClass.DataSource = null;
                cboClass.Items.Clear();
                StreamReader sR = new StreamReader(oF.FileName);
                string sFile = sR.ReadToEnd();
                sR.Close();
                // Class lists use the same parser, keyed on the class header and tag.
                System.Windows.Forms.BindingSource bsClasses = ParseFile(sFile, c_CLASSSTRING, c_CLASS);
                cboClass. DataSource = bsClasses;
                // Leaving no class selected means an empty class name is exported unless the user
                // picks one.
                cboClass.SelectedIndex = -1;
            }
        }

        /// <summary>
        /// Export can only be clicked with both accounts chosen, but every combo is still
        /// null-checked before its value is read.
        /// </summary>
        private void btnOK_Click(object sender, EventArgs e)
        {
            SaveFileDialog sF = new SaveFileDialog();
            sF.DefaultExt = "iif";
            sF.CheckPathExists = true;
            sF.Filter = "iif Files (*.iif)|*.iif";

            if(sF.ShowDialog() == DialogResult.OK)
            {
                // An account or class that was never selected is passed to the parent as an empty
                // string.
                if(cboTrustAssetAccount.SelectedItem != null)
                {
                    parent_.TrustAccount = cboTrustAssetAccount.SelectedItem.ToString();
                }
                else
                {
                    parent_.TrustAccount = "";
                }
                if(cboLiabilityAccount.SelectedItem != null)
                {
                    parent_.LiabilityAccount = cboLiabilityAccount.SelectedItem.ToString();
                }
                else
                {
                    parent_.LiabilityAccount = "";
                }
                if(cboClass.SelectedItem != null)
                {
                    parent_.QBClassAccount = cboClass.SelectedItem.ToString();
                }
                else
                {
                    parent_.QBClassAccount = "";
                }
                // The enum value is passed as an int, so it is -1 only if no memo radio was ever
                // checked.
                parent_.MemoOption = memoOption_;
                parent_.ExportDeposits = chkExportDeposits.Checked;
                // The extension check below runs after the file name has been stored, so it
                // rewrites the value already held by parent_.
                parent_.ExportFileName = sF.FileName;

                // The comparison ignores case, so "ledger.IIF" is kept as is and "ledger" becomes
                // "ledger.iif".
                if(!parent_.ExportFileName.EndsWith(".iif", StringComparison.CurrentCultureIgnoreCase))
                {
                    parent_.ExportFileName = parent_.ExportFileName  + ".iif";
                }
                // Setting DialogResult closes the modal form. Cancelling the save dialog leaves
                // the form open with the current choices.
                DialogResult = DialogResult.OK;
            }
        }

        private bool SaveData()
        {
            return true;
        }

        /// <summary>
        /// Load runs on each showing, so every opening starts from these defaults rather than from
        /// the last settings.
        /// </summary>
        private void frmQBAccount_Load(object sender, EventArgs e)
        {
            // Unchecking the box raises no event when it is already clear, so the class controls
            // are disabled explicitly.
            chkImportQBClassList.Checked = false;
            btnSpecifyClass.Enabled = false;
            cboClass.Enabled = false;
            // Deposits are exported by default. The checkbox state is read directly in
            // btnOK_Click.
            chkExportDeposits.Checked = true;
            // Export stays off until both account lists have a selection.
            btnOK.Enabled = false;
            // Setting this raises radioBoth_CheckedChanged, so memoOption_ holds the Both option
            // before the user changes anything.
            radioBoth.Checked = true;
           
        }

        /// <summary>
        /// Unchecking only disables the class controls and does not clear cboClass. A class picked
        /// earlier is still passed on Export.
        /// </summary>
        private void chkImportQBClassList_CheckedChanged(object sender, EventArgs e)
        {
            btnSpecifyClass.Enabled = chkImportQBClassList.Checked;
            cboClass.Enabled = chkImportQBClassList.Checked;
           
        }

        private void txtFileName_TextChanged(object sender, EventArgs e)
        {
            CheckForProceed();
        }

        /// <summary>
        /// Export requires both accounts. The class is optional and is not checked.
        /// </summary>
        private void CheckForProceed()
        {
            bool bProceed = false;
            // Loading a new COA list resets both indexes to -1, which raises these handlers and
            // disables Export again until both accounts are reselected.
            if (cboTrustAssetAccount.SelectedIndex > -1 && cboLiabilityAccount.SelectedIndex > -1)
            {
                bProceed = true;
            }
            btnOK.Enabled = bProceed;
        }

        /// <summary>
        /// Any change to either account list re-evaluates whether Export is allowed.
        /// </summary>
        private void cboTrustAssetAccount_SelectedIndexChanged(object sender, EventArgs e)
        {
            CheckForProceed();
        }

        private void cboLiabilityAccount_SelectedIndexChanged(object sender, EventArgs e)
        {
            CheckForProceed();
        }

        private void radioMemoFromLedger_CheckedChanged(object sender, EventArgs e)
        {
            UpdateMemoOption();
        }

        /// <summary>
        /// Each radio change fires twice, once for the button losing its check and once for the one
        /// gaining it. The current checked state is read every time, so the last call leaves the
        /// option of the checked button.
        /// </summary>
        private void UpdateMemoOption()
        {
            // These are separate ifs, but at most one button in the group is checked, so at most
            // one assignment applies. If none is checked, memoOption_ keeps its previous value.
            if (radioMemoFromLedger.Checked)
            {
                memoOption_ = (int)QBExportFormatLedger.MemoOption.options_ledger;
            }
            if (radioLedgerFileName.Checked)
            {
                memoOption_ = (int)QBExportFormatLedger.MemoOption.options_filename;
            }
            if (radioBoth.Checked)
            {
                memoOption_ = (int)QBExportFormatLedger.MemoOption.options_both;
            }
            if (radioNone.Checked)
            {
                memoOption_ = (int)QBExportFormatLedger.MemoOption.options_none;
            }
        }

        private void radioLedgerFileName_CheckedChanged(object sender, EventArgs e)
        {
            UpdateMemoOption();
        }

        private void radioBoth_CheckedChanged(object sender, EventArgs e)
        {
            UpdateMemoOption();
        }

        private void radioNone_CheckedChanged(object sender, EventArgs e)
        {
            UpdateMemoOption();
        }

        private void btnHelp_Click(object sender, EventArgs e)
        {
            // The help file is expected beside the executable. If it is missing, only a message is
            // shown.
            String sPath = Application.StartupPath + "\\QModuleHelp.chm";
            // The file is checked for before opening so that a missing file produces a message
            // naming the full path.
            if (File.Exists(sPath))
            {
                Help.ShowHelp(parent_, sPath);
            }
            else
            {
                MessageBox.Show(sPath + " file not found.");
            }
        }

        /// <summary>
        /// No action is taken here, because btnOK_Click reads the checkbox when exporting.
        /// </summary>
        private void chkExportDeposits_CheckedChanged(object sender, EventArgs e)
        {
            
        }
    }
}
