/*
 * Shows an RTF form template in a read-only TX Text Control and fills its form fields from a
 * 1099-S business object for one seller. The user can print or close it, and can save it when the
 * license is not in demo mode. The constructor reads the license status, builds the tool strip,
 * captures the seller, filer and transaction objects, and picks a template and title from the
 * print option. The Load event then loads the template, resets check-box fields and runs the
 * matching merge routine. Field names are parsed from each field's first parameter.
 */
using System;
using System.Drawing;
using System.Printing;
using System.Windows.Forms;
using TXTextControl;

using ElbeZa._1099s.BO;
using _common = ElbeZa.Common;
using ElbeZa.Common;
using ElbeZa.Registrar;
using HUDKey;

namespace ElbeZa.HUD.TextControl
{
    public partial class frmTextControl : Form
    {
        #region Data Elements
        /// <summary>
        /// Folder of form templates under the executable's startup directory; LoadFile appends the
        /// template file name, e.g. "sellerExemption.rtf", directly to it, which is why it ends in
        /// a backslash.
        /// </summary>
        private string FormPath = System.Windows.Forms.Application.StartupPath + @"\Forms\";
        /// <summary>
        /// Names given to tool strip buttons; tsToolStrip__ItemClicked switches on
        /// ClickedItem.Name, so a button's Name must equal one of these for its click to do
        /// anything.
        /// </summary>
        private const string mnuSave = "TSave";
        private const string mnuPrint = "TPrint";
        private const string mnuClose = "TClose";

        /// <summary>
        /// Texts the merge writes into check-box form fields: CheckedString for a ticked box,
        /// UnCheckedString for an empty one.
        /// </summary>
        private const string CheckedString = "R";
        private const string UnCheckedString = "£";

        /// <summary>
        /// Set once in the constructor; picks the template and title in InitFileName and the merge
        /// routine in mergeData.
        /// </summary>
        private Selected1099sPrintOption m_PrintOption;

        /// <summary>
        /// Template file name; stays empty for the None option, in which case the Load handler
        /// loads nothing.
        /// </summary>
        private string m_FileName = "";

        /// <summary>
        /// Business objects read by the merge: the seller is looked up by the ID passed to the
        /// constructor, and the filer and transaction objects come from the same 1099-S object.
        /// </summary>
        private ElbeZa._1099s.BO._1099s n1099sBO_;
        private Seller sellerBO_;
        private Filer filerBO_;
        private TransactionInfo transInfoBO_;

        /// <summary>
        /// License status of the 1099-S module; hdsDemo hides the Save button and, with an empty
        /// seller confirmation ID, turns on the printed DEMO watermark.
        /// </summary>
        private HUDKey.clsMain hudLicense_;
        private clsMain.HUDModStatus licStatus_;

        /// <summary>
        /// Decides which of chk6a and chk6b is checked on the exemption form; the merge always
        /// checks exactly one of the two.
        /// </summary>
        private bool bNAOption6_;
        #endregion

        /// <summary>
        /// Order matters: InitializeComponent creates pnlToolStrip and txTextControl, and
        /// licStatus_ must be set before InitControls because InitToolStrip reads it to decide on
        /// the Save button. The template is loaded later, in the Load event.
        /// </summary>
        public frmTextControl(Selected1099sPrintOption printOption, ElbeZa._1099s.BO._1099s n1099sBO, string SellerID, bool NAOption6)
        {
            InitializeComponent();

            string sSig = string.Empty, sErr = string.Empty;
            hudLicense_ = new clsMain();
            licStatus_ = hudLicense_.GetModuleStatus(clsMain.enumHudModule._1099S, ref sSig, ref sErr);

            InitControls();

            m_PrintOption = printOption;
            n1099sBO_ = n1099sBO;
            sellerBO_ = n1099sBO_.SellersList[SellerID] as Seller;
            filerBO_ = n1099sBO_.FilerBO;
            transInfoBO_ = n1099sBO_.TransInfo;

            bNAOption6_ = NAOption6;

            // Must follow the assignment of m_PrintOption, because InitFileName switches on it.
            InitFileName();

        }
        /// <summary>
        /// Maps the print option to the template file and window title; None leaves both empty, and
        /// a value outside the three enum members matches no case, so m_FileName keeps its initial
        /// empty string.
        /// </summary>
        private void InitFileName()
        {
            string sTitle = "";
            switch (m_PrintOption)
            {
                case Selected1099sPrintOption.None:
                    m_FileName = "";
                    sTitle = "";                    
                    break;
                case Selected1099sPrintOption.n1099sForm:
                    m_FileName = "1099s & Certification.rtf";
                    sTitle = "1099s & Certification";
                    break;
                case Selected1099sPrintOption.ExemptionForm:
                    m_FileName = "sellerExemption.rtf";
                    sTitle = "Seller Exemption";
                    break;
            }
            this.Text = sTitle;
        }
        /// <summary>
        /// Replaces whatever the panel holds with a fresh tool strip, filled before it is added.
        /// </summary>
        private void InitControls()
        {
            pnlToolStrip.Controls.Clear();
            tsToolStrip_ = new ToolStrip();
            InitToolStrip();
            pnlToolStrip.Controls.Add(tsToolStrip_);
          
        }

        /// <summary>
        /// Adds Save (only outside demo mode), a separator, Print, a separator and Close, naming
        /// each button from the mnu constants so the click handler can tell them apart.
        /// </summary>
        private void InitToolStrip()
        {
            ToolStripItem tItem;
            if (licStatus_ != clsMain.HUDModStatus.hdsDemo)
            {
                tItem = tsToolStrip_.Items.Add("Save", Registrar.Instance().GetImage("imgSave"));
                tItem.Name = mnuSave;
                tsToolStrip_.Items.Add(new ToolStripSeparator());
            }
            tItem = tsToolStrip_.Items.Add("Print", Registrar.Instance().GetImage("imgPrint"));
            tItem.Name = mnuPrint;
            tsToolStrip_.Items.Add(new ToolStripSeparator());
            tItem = tsToolStrip_.Items.Add("Close");
            tItem.Name = mnuClose;

            tsToolStrip_.ItemClicked += new ToolStripItemClickedEventHandler(tsToolStrip__ItemClicked);

        }

        /// <summary>
        /// Dispatches on the clicked item's Name; separators have no name and match no case, so
        /// clicking them does nothing.
        /// </summary>
        private void tsToolStrip__ItemClicked(object sender, ToolStripItemClickedEventArgs e)
        {
            switch (e.ClickedItem.Name)
            {
                case mnuSave:
                    txTextControl.Save();
                    break;
                case mnuPrint:
                    PrintCurrentDocument();
                    break;
                case mnuClose:
                    this.Close();
                    break;
            }
        }
        /// <summary>
        /// Prints only when the user confirms the dialog; the printer settings chosen there live in
        /// pDoc, which is then handed to the text control.
        /// </summary>
        private void PrintCurrentDocument()
        {
            PrintDialog pd = new PrintDialog();
            System.Drawing.Printing.PrintDocument pDoc = new System.Drawing.Printing.PrintDocument();

            // The watermark handler is attached before printing so each PrintPage raised through
            // this PrintDocument can be stamped.
            pDoc.PrintPage += new System.Drawing.Printing.PrintPageEventHandler(printDoc_PrintPage);

            pd.Document = pDoc;

            if (pd.ShowDialog() == DialogResult.OK)
            {
                txTextControl.Print(pDoc);
            }

        }

        /// <summary>
        /// Stamps a gray DEMO only when the seller's confirmation ID is blank or whitespace and the
        /// license is in demo mode. The origin moves to (100, 600) and is rotated 290 degrees in
        /// landscape or 320 in portrait, so the text runs diagonally from that point.
        /// </summary>
        private void printDoc_PrintPage(object sender, System.Drawing.Printing.PrintPageEventArgs e)
        {
            System.Drawing.Graphics g = e.Graphics;
            if ( sellerBO_.ConfirmationID.Trim().Length == 0 && licStatus_ == clsMain.HUDModStatus.hdsDemo)
            {
                g.TranslateTransform(100, 600);
                g.RotateTransform(e.PageSettings.Landscape ? 290 : 320);

                g.DrawString("DEMO", new Font("Arial", 125, FontStyle.Bold), System.Drawing.Brushes.Gray, 0, 0);
            }
        }
        /// <summary>
        /// Loads the RTF template with Word-style field handling so its form fields appear as
        /// ApplicationFields, then resets check boxes and merges data.
        /// </summary>
        public void LoadFile(string sFileName)
        {
            TXTextControl.LoadSettings tLoadSettings = new TXTextControl.LoadSettings();
            tLoadSettings.ApplicationFieldFormat = TXTextControl.ApplicationFieldFormat.MSWord;

            string sFilePath = FormPath + sFileName;
            txTextControl.Load(sFilePath, TXTextControl.StreamType.RichTextFormat, tLoadSettings);

            insertCheckBoxControls();

            mergeData();
        }
        /// <summary>
        /// Sets every field whose parsed name starts with "chk" to UnCheckedString, whatever its
        /// type. The merge later overwrites FORMTEXT fields, so this default survives only on
        /// check-box fields of other types or when no merge applies.
        /// </summary>
        private void insertCheckBoxControls()
        {
            foreach (ApplicationField tField in txTextControl.ApplicationFields)
            {
                string sFieldName = getFieldName(tField);
                if (sFieldName.StartsWith("chk"))
                {
                    tField.Text = UnCheckedString;
                }
            }
        }

        #region Mail Merge

        /// <summary>
        /// None selects no merge, so the fields stay as loaded apart from the check-box reset.
        /// </summary>
        private void mergeData()
        {
            switch (this.m_PrintOption)
            {
                case Selected1099sPrintOption.n1099sForm:
                    Merge1099Data();
                    break;
                case Selected1099sPrintOption.ExemptionForm:
                    MergeExemptionData();
                    break;
            }
        }
        
        /// <summary>
        /// Walks the FORMTEXT fields and tests the parsed name against each case in turn; the ifs
        /// are independent, so the last matching test sets the value, and a field that matches none
        /// is written as an empty string.
        /// </summary>
        private void Merge1099Data()
        {
            if (txTextControl.ApplicationFields.Count > 0)
            {
                foreach (ApplicationField tField in txTextControl.ApplicationFields)
                {
                    if (tField.TypeName == "FORMTEXT")
                    {
                        string sFieldName = getFieldName(tField);

                        string sFieldValue = "";
                        if (tField.Parameters[0] == "FilerName")
                        {
                            sFieldValue = filerBO_.Name1;
                        }
                        if (sFieldName == "FilerName")
                        {
                            sFieldValue = filerBO_.Name1;
                        }
                        if (sFieldName == "FilerStreetAddress")
                        {
                            sFieldValue = filerBO_.Address.StreetAddress;
                        }
                        if(sFieldName == "FilerCityStZip")
                        {
                            sFieldValue = FormatAddress(filerBO_.Address.City, filerBO_.Address.State, filerBO_.Address.Zip);
                        }
                        if (sFieldName == "FilerPhone")
                        {
                            // Phone must hold only digits for Convert.ToInt64; "5551234567"
                            // becomes "(555) 123-4567", and shorter numbers are zero-padded on the
                            // left, so "1234567" gives "(000) 123-4567".
                            long lPhone = Convert.ToInt64(filerBO_.Phone);
                            sFieldValue = lPhone.ToString("(000) 000-0000");
                        }
                        if (sFieldName == "DateOfClosing")
                        {
                            // Short date and currency formats follow the current culture.
                            sFieldValue = transInfoBO_.ClosingDate.ToShortDateString();
                        }
                        if (sFieldName == "GrossProceeds")
                        {
                            sFieldValue = sellerBO_.GrossAllocation.ToString("C");
                        }
                        if (sFieldName == "TaxYear")
                        {
                            // The tax year is the closing date's year.
                            sFieldValue = transInfoBO_.ClosingDate.Year.ToString();
                        }


                        if (sFieldName == "FilerFedID")
                        {
                            sFieldValue = filerBO_.FedID;
                        }
                        if (sFieldName == "TransferorID")
                        {
                            sFieldValue = sellerBO_.TaxID;
                        }
                        if (sFieldName == "PropertyAddress")
                        {
                            sFieldValue = transInfoBO_.PropDescription;
                        }
                        if (sFieldName == "TransferorName1")
                        {
                            sFieldValue = sellerBO_.Name1;
                        }
                        if (sFieldName == "TransferorName2")
                        {
                            sFieldValue = sellerBO_.Name2;
                        }
                        if (sFieldName == "TransferorStreet")
                        {
                            sFieldValue = sellerBO_.Address.StreetAddress;
                        }
                        if (sFieldName == "TransferorCityStZip")
                        {
                            sFieldValue = FormatAddress(sellerBO_.Address.City, sellerBO_.Address.State, sellerBO_.Address.Zip);
                        }
                        if (sFieldName == "AccountNumber")
                        {
                            sFieldValue = sellerBO_.AccountNumber;
                        }
                        if (sFieldName == "BuyersTax")
                        {
                            sFieldValue = transInfoBO_.SellerPrePaidTaxCredit.ToString("C");
                        }


                        if (sFieldName == "chkExchangeOption")
                        {
                            if (sellerBO_.PropertyExchange)
                            {
                                sFieldValue = CheckedString;
                            }
                            else
                            {
                                sFieldValue = UnCheckedString;
                            }
                        }

                        if (sFieldName == "chkCorrectedOption")
                        {
                            // Compares the stored submission type with the integer value of
                            // CorrectedFiled; any other value leaves the box unchecked.
                            if (sellerBO_._1099sSubmitionType == Convert.ToInt32(Seller1099SubmitionType.CorrectedFiled))
                            {
                                sFieldValue = CheckedString;
                            }
                            else
                            {
                                sFieldValue = UnCheckedString;
                            }
                        }
                        
                        tField.Text = sFieldValue;
                    }
                }
            }
        }
        /// <summary>
        /// Joins city, state and ZIP, skipping empty parts: ("Austin", "TX", "787011234") gives
        /// "Austin, TX 78701-1234", while an empty city gives a leading space, e.g. " TX 78701".
        /// </summary>
        private string FormatAddress(string City, string State, string Zip)
        {
            string sReturnAddress = "";
            if(City.Length > 0)
            {
                sReturnAddress = sReturnAddress + City + ",";
            }
            if (State.Length > 0)
            {
                sReturnAddress = sReturnAddress + " " + State;
            }
            if (Zip.Length > 0)
            {
                sReturnAddress = sReturnAddress + " " + FormatZipCode(Zip);
            }

            return sReturnAddress;
        }
        /// <summary>
        /// ZIPs of five characters or fewer pass through unchanged; longer ones must be all digits
        /// and are reformatted as five digits, a dash and four digits, so "012345678" keeps its
        /// leading zero as "01234-5678".
        /// </summary>
        private string FormatZipCode(string strZip)
        {
            string sRetVal = strZip;
            if(strZip.Length > 5)
            {
                sRetVal = Convert.ToInt64(strZip).ToString("00000-0000");
            }
            return sRetVal;
        }

        /// <summary>
        /// Same walk as Merge1099Data for the exemption template: property address and lot/block
        /// come from the transaction, name and TIN from the seller, and unmatched FORMTEXT fields
        /// are blanked.
        /// </summary>
        private void MergeExemptionData()
        {
            if (txTextControl.ApplicationFields.Count > 0)
            {
                foreach (ApplicationField tField in txTextControl.ApplicationFields)
                {
                    if (tField.TypeName == "FORMTEXT")
                    {
                        string sFieldName = getFieldName(tField);
                        string sFieldValue = "";

                        if (sFieldName == "DateOfClosing")
                        {
                            sFieldValue = transInfoBO_.ClosingDate.ToShortDateString();
                        }
                        if (sFieldName == "Name")
                        {
                            sFieldValue = sellerBO_.Name1;
                        }
                        if (sFieldName == "Address")
                        {
                            sFieldValue = transInfoBO_.Address.StreetAddress;
                        }
                        if (sFieldName == "CityStZip")
                        {
                            sFieldValue = FormatAddress(transInfoBO_.Address.City, transInfoBO_.Address.State, transInfoBO_.Address.Zip);
                        }
                        if (sFieldName == "Lot")
                        {
                            sFieldValue = ConcatenateFields(transInfoBO_.PropLot, transInfoBO_.PropBlock);
                        }
                        if (sFieldName == "TIN")
                        {
                            sFieldValue = sellerBO_.TaxID;
                        }

                        if(sFieldName == "chk1" || sFieldName == "chk2" || sFieldName == "chk3" || sFieldName == "chk4" || sFieldName == "chk5")
                        {
                            string sExemptionType = tField.Parameters[1];
                            sFieldValue = CheckedString;
                        }

                        // bNAOption6_ true checks chk6b and clears chk6a; false does the reverse.
                        if (sFieldName == "chk6a")
                        {
                            if (bNAOption6_)
                            {
                                sFieldValue = UnCheckedString;
                            }
                            else
                            {
                                sFieldValue = CheckedString;
                            }
                        }
                        if (sFieldName == "chk6b")
                        {
                            if (bNAOption6_)
                            {
                                sFieldValue = CheckedString;
                            }
                            else
                            {
                                sFieldValue = UnCheckedString;
                            }
                        }
                        tField.Text = sFieldValue;
                    }
                }
            }
        }

        /// <summary>
        /// Joins two strings with a space, keeping only the non-empty ones: ("12", "B") gives "12
        /// B", ("12", "") gives "12", ("", "B") gives " B".
        /// </summary>
        private string ConcatenateFields(string s1, string s2)
        {
            string ReturnStr = "";
            if (s1.Length > 0)
            {
                ReturnStr = s1;
            }
            if (s2.Length > 0)
            {
                ReturnStr = ReturnStr + " " + s2;
            }
            return ReturnStr;
        }

        #endregion

        /// <summary>
        /// Returns the text between the first two double quotes of the field's first parameter.
        /// With fewer than two quotes, i2 is -1 and Substring throws ArgumentOutOfRangeException,
        /// so every field in a loaded template needs a quoted name.
        /// </summary>
        private string getFieldName(ApplicationField Field)
        {
            string sRetVal = "";
            string sParms = Field.Parameters[0];
            int i1 = sParms.IndexOf("\"") + 1;
            int i2 = sParms.IndexOf("\"", i1);
            sRetVal = sParms.Substring(i1, (i2 - i1));
            return sRetVal;
        }

        /// <summary>
        /// Loading waits for the Load event, after the constructor has set m_FileName; the None
        /// option loads nothing.
        /// </summary>
        private void frmTextControl_Load(object sender, EventArgs e)
        {
            if (m_FileName.Length > 0)
            {
                LoadFile(m_FileName);
            }
        }

        private void frmTextControl_Paint(object sender, PaintEventArgs e)
        {
            
        }
    }
}
