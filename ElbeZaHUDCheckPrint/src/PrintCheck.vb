' Prints settlement checks by choosing one of two RDLC layouts, building a DataTable with one row
' per selected ledger transaction, and handing the LocalReport to PrintReport to render and print.
' PrintReport stores the purchase and its ledger in fields before building rows, and the row
' builder and the buyer, seller and file-number helpers read those fields. So these helpers give
' correct results only after PrintReport has set the fields. While rows are built, each
' transaction's refNum in the ledger table is overwritten with its assigned check number. The text
' printed beside the payee comes from a per-user registry preference: nothing, the payee's name
' and address, or buyer, seller and file-number lines.
Imports System.Windows.Forms
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Common
Imports ElbeZa.HUD.Common.Constants
Imports ElbeZa.AmountToWord
Imports Microsoft.Win32

Public Class PrintCheck

    ''' <summary>
    ''' Set on each PrintReport call. GetCheckPerSheetData and the buyer, seller and file-number
    ''' helpers read it.
    ''' </summary>
    Private PurchaseBO_ As Purchase
    ''' <summary>
    ''' Ledger taken from the purchase. Its Transactions table is searched by primary key for each
    ''' check Guid.
    ''' </summary>
    Private LedgerBO_ As Ledger

    ''' <summary>
    ''' Both branches bind the same data source name and the same row builder, and only the .rdlc
    ''' file differs. Any CheckType other than Checks3PerSheet uses the one-per-sheet layout.
    ''' </summary>
    Public Sub PrintReport(ByVal PurchaseBO As Purchase, _
                          ByVal ChecksToBePrinted() As System.Guid, _
                          ByVal CheckType As PrintCheckType, _
                          ByVal StartingCheckNumber As Integer, _
                          ByVal PrinterName As String, _
                          ByVal docPaperSource As System.Drawing.Printing.PaperSource)

        ' Create a LocalReport that will be used to export the data.
        Dim report As New Microsoft.Reporting.WinForms.LocalReport()
        ' These assignments must run before GetCheckPerSheetData, which reads both fields.
        PurchaseBO_ = PurchaseBO
        LedgerBO_ = PurchaseBO_.LedgerBO
        Select Case CheckType
            Case PrintCheckType.Checks3PerSheet
                With report
                    Dim reportDir As String = Application.StartupPath
                    ' StartupPath may or may not end in a backslash. Adding one keeps the folder
                    ' name from running straight into "Reports\".
                    If Not (reportDir.EndsWith("\")) Then reportDir += "\"
                    .ReportPath = reportDir & "Reports\" & "Chk3PerSheet" & ".rdlc"
                    ' The data source name must equal the dataset name inside the .rdlc, or the
                    ' report's fields cannot bind to the table.
                    .DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ElbeZa_HUD_Chk1PerSheet", GetCheckPerSheetData(ChecksToBePrinted, StartingCheckNumber)))
                End With
            Case Else
                With report
                    Dim reportDir As String = Application.StartupPath
                    If Not (reportDir.EndsWith("\")) Then reportDir += "\"
                    .ReportPath = reportDir & "Reports\" & "Chk1PerSheet" & ".rdlc"
                    .DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ElbeZa_HUD_Chk1PerSheet", GetCheckPerSheetData(ChecksToBePrinted, StartingCheckNumber)))
                End With
        End Select
        'Print Report
        Using PrintReportObj As New PrintReport
            ' The Using block disposes the printer object after printing, which closes the
            ' in-memory page streams it rendered.
            PrintReportObj.Run(report, PrinterName, docPaperSource)
        End Using

    End Sub

    ''' <summary>
    ''' Returns one row per Guid that is found. Guids not in the ledger are skipped silently, and a
    ''' Nothing array gives a table with columns but no rows.
    ''' </summary>
    Private Function GetCheckPerSheetData(ByVal ChecksToBePrinted() As System.Guid, _
                                          ByVal StartingCheckNumber As Integer) As DataTable
        Dim DT As DataTable
        DT = New DataTable

        With DT
            .Columns.Add("AmountInWords", System.Type.GetType("System.String"))
            .Columns.Add("Buyer1", System.Type.GetType("System.String"))
            .Columns.Add("Buyer2", System.Type.GetType("System.String"))
            .Columns.Add("CheckAmount", System.Type.GetType("System.Double"))
            .Columns.Add("CheckDate", System.Type.GetType("System.DateTime"))
            .Columns.Add("CheckNo", System.Type.GetType("System.String"))
            .Columns.Add("FileNo", System.Type.GetType("System.String"))
            .Columns.Add("Memo", System.Type.GetType("System.String"))
            .Columns.Add("PayeeNameAddress", System.Type.GetType("System.String"))
            .Columns.Add("PayTo", System.Type.GetType("System.String"))
            .Columns.Add("Seller1", System.Type.GetType("System.String"))
            .Columns.Add("Seller2", System.Type.GetType("System.String"))
            .Columns.Add("SettlementDate", System.Type.GetType("System.DateTime"))
            .Columns.Add("SubAcctNum", System.Type.GetType("System.String"))
        End With

        If Not ChecksToBePrinted Is Nothing Then
            Dim CurrentRow As DataRow
            Dim dr As DataRow
            Dim index As Integer
            Dim subAcctNum As String
            For index = 0 To ChecksToBePrinted.Length - 1
                ' Rows.Find searches by primary key, so the Transactions table must have a primary
                ' key that a Guid can match. Without one, Find throws.
                CurrentRow = LedgerBO_.Transactions.DataTable.Rows.Find(ChecksToBePrinted(index))
                If Not CurrentRow Is Nothing Then
                    ' The number is the starting number plus the Guid's position in the array, not
                    ' its position among found rows. With start 1001 and the second Guid missing,
                    ' the third check gets 1003 and 1002 goes unused. The value is written into
                    ' the ledger table, so it stays on the transaction after printing.
                    CurrentRow.Item("refNum") = StartingCheckNumber + index
                    dr = DT.NewRow
                    With dr
                        .Item("FileNo") = PurchaseBO_.GroupB.FileNum
                        .Item("SettlementDate") = PurchaseBO_.SettlementAgent.SettlementDate
                        .Item("Buyer1") = PurchaseBO_.Borrower.Name1
                        .Item("Buyer2") = PurchaseBO_.Borrower.Name2
                        .Item("Seller1") = PurchaseBO_.Seller.Name1
                        .Item("Seller2") = PurchaseBO_.Seller.Name2
                        ' A blank or whitespace-only sub-account number prints nothing rather than
                        ' a bare label.
                        subAcctNum = LedgerBO_.SubAccountNum
                        If subAcctNum.Trim.Length > 0 Then
                            .Item("SubAcctNum") = "Sub Acct: " & subAcctNum
                        Else
                            .Item("SubAcctNum") = ""
                        End If
                        ' Reads back the number just written, so CheckNo equals
                        ' StartingCheckNumber + index.
                        .Item("CheckNo") = CurrentRow.Item("refNum")
                        .Item("CheckDate") = CurrentRow.Item("transDate")
                        .Item("PayTo") = CurrentRow.Item("payee")
                        ' Negative ledger amounts print as positive: -250.5 becomes 250.5 in both
                        ' the words and the figure below.
                        .Item("AmountInWords") = ConvertAmountInWord(CStr(Math.Abs(CurrentRow.Item("amount"))))
                        .Item("Memo") = CurrentRow.Item("memo")
                        .Item("CheckAmount") = Math.Abs(CurrentRow.Item("amount"))
                        ' The content depends on the registry preference, which is read again for
                        ' each row.
                        .Item("PayeeNameAddress") = GetCheckAdditionalInfo(CurrentRow)
                    End With
                    DT.Rows.Add(dr)
                End If
            Next
        End If
        Return DT
    End Function

    ''' <summary>
    ''' The preference is read from the current user's registry on every call, and a missing key or
    ''' value means names and addresses. The value is compared as text against the enum member
    ''' names. Any value matching neither NoInfo nor NamesAndAddresses selects the buyer, seller and
    ''' file-number block.
    ''' </summary>
    Private Function GetCheckAdditionalInfo(ByVal CurrentRow As DataRow) As String
        Dim keyCheckAddInfo As RegistryKey
        Dim CheckAddInfo As String = ""
        Dim CheckAdditionalInfo As Object = Nothing
        keyCheckAddInfo = Registry.CurrentUser.OpenSubKey("Software\ValdaLor\HUD\Preference")
        If keyCheckAddInfo Is Nothing Then
            CheckAdditionalInfo = Constants.CheckAdditionalInfo.NamesAndAddresses
        Else
            CheckAdditionalInfo = _
                keyCheckAddInfo.GetValue("CheckAddInfo", _
                           Constants.CheckAdditionalInfo.NamesAndAddresses)
            ' The key is closed right after the single value is read.
            keyCheckAddInfo.Close()
        End If

        Select Case CheckAdditionalInfo.ToString
            Case Constants.CheckAdditionalInfo.NoInfo.ToString
                CheckAddInfo = ""
            Case Constants.CheckAdditionalInfo.NamesAndAddresses.ToString
                CheckAddInfo = GetPayeeAddressInfo(CurrentRow)
            Case Else
                CheckAddInfo = GetFileInfo()
        End Select

        Return CheckAddInfo
    End Function

    Private Function GetPayeeAddressInfo(ByVal CurrentRow As DataRow) As String
        ' The payee name goes on the first line and the address lines follow from the same row.
        Dim tmpAdd As String = CStr(CurrentRow.Item("payee") & ControlChars.CrLf)
        tmpAdd &= GetPayeeAddress(CurrentRow)
        Return tmpAdd
    End Function

    Private Function GetPayeeAddress(ByVal CurrentRow As DataRow) As String
        Dim tmpAdd1 As String
        Dim tmpAdd2 As String
        Dim tmpAdd As String = ""
        ' Appending "" turns a DBNull column into an empty string before CStr, and the same is
        ' done for every address column below.
        tmpAdd1 = CStr(CurrentRow.Item("address1") & "")
        If tmpAdd1.Trim.Length > 0 Then
            tmpAdd = tmpAdd1 + ControlChars.CrLf
        End If
        tmpAdd2 = CStr(CurrentRow.Item("address2") & "")
        If tmpAdd2.Trim.Length > 0 Then
            tmpAdd &= tmpAdd2 + ControlChars.CrLf
        End If
        ' Example: city "Springfield", state "IL", zip "62701" gives "Springfield, IL 62701". With
        ' no city it gives "IL 62701". The comma appears only when both city and state are
        ' present, and the space before zip only when one of them is.
        Dim city As String = CStr(CurrentRow.Item("city") & "")
        If city.Trim.Length > 0 Then
            tmpAdd &= city
        End If
        Dim st As String = CStr(CurrentRow.Item("stateID") & "")
        If st.Trim.Length > 0 Then
            If city.Trim.Length > 0 Then
                tmpAdd &= ", "
            End If
            tmpAdd &= st
        End If
        Dim zip As String = CStr(CurrentRow.Item("zip") & "")
        If zip.Trim.Length > 0 Then
            If city.Trim.Length > 0 Or st.Trim.Length > 0 Then
                tmpAdd &= " "
            End If
            tmpAdd &= zip
        End If
        ' No trailing line break unless city, state and zip are all blank. In that case the result
        ' ends with the CrLf of the last address line.
        Return tmpAdd
    End Function

    ''' <summary>
    ''' Adds a NewLine only between non-empty blocks, so a missing block leaves no blank line. If
    ''' all three blocks are empty, the result is "".
    ''' </summary>
    Private Function GetFileInfo() As String
        Dim FileInfo As String
        FileInfo = ""
        Dim BuyersInfo As String
        BuyersInfo = GetBuyersInfo()
        Dim SellersInfo As String
        SellersInfo = GetSellersInfo()
        Dim FileNoInfo As String
        FileNoInfo = GetFileNoInfo()
        If Not (String.IsNullOrEmpty(BuyersInfo)) Then
            FileInfo = FileInfo & BuyersInfo
        End If
        If Not (String.IsNullOrEmpty(SellersInfo)) Then
            If String.IsNullOrEmpty(FileInfo) Then
                FileInfo = FileInfo & SellersInfo
            Else
                FileInfo = FileInfo & ControlChars.NewLine & SellersInfo
            End If
        End If
        If Not (String.IsNullOrEmpty(FileNoInfo)) Then
            If String.IsNullOrEmpty(FileInfo) Then
                FileInfo = FileInfo & FileNoInfo
            Else
                FileInfo = FileInfo & ControlChars.NewLine & FileNoInfo
            End If
        End If

        Return FileInfo
    End Function

    ''' <summary>
    ''' A second name goes on its own line, indented 18 spaces. If only Name2 is set, it takes the
    ''' labeled line instead.
    ''' </summary>
    Private Function GetBuyersInfo() As String
        Dim BuyersInfo As String
        BuyersInfo = ""
        If Not (String.IsNullOrEmpty(PurchaseBO_.Borrower.Name1)) Then
            BuyersInfo = "Buyer(s):" & Space(4) & PurchaseBO_.Borrower.Name1
        End If
        If Not (String.IsNullOrEmpty(PurchaseBO_.Borrower.Name2)) Then
            If String.IsNullOrEmpty(BuyersInfo) Then
                BuyersInfo = "Buyer(s):" & Space(4) & PurchaseBO_.Borrower.Name2
            Else
                BuyersInfo = BuyersInfo & ControlChars.NewLine & Space(18) & PurchaseBO_.Borrower.Name2
            End If
        End If
        Return BuyersInfo
    End Function

    ''' <summary>
    ''' Same layout as the buyer block, using the seller names.
    ''' </summary>
    Private Function GetSellersInfo() As String
        Dim SellersInfo As String
        SellersInfo = ""
        If Not (String.IsNullOrEmpty(PurchaseBO_.Seller.Name1)) Then
            SellersInfo = "Seller(s):" & Space(4) & PurchaseBO_.Seller.Name1
        End If
        If Not (String.IsNullOrEmpty(PurchaseBO_.Seller.Name2)) Then
            If String.IsNullOrEmpty(SellersInfo) Then
                SellersInfo = "Seller(s):" & Space(4) & PurchaseBO_.Seller.Name2
            Else
                SellersInfo = SellersInfo & ControlChars.NewLine & Space(18) & PurchaseBO_.Seller.Name2
            End If
        End If
        Return SellersInfo
    End Function

    Private Function GetFileNoInfo() As String
        Dim FileNoInfo As String
        FileNoInfo = ""
        ' The label is followed by 8 spaces, while the buyer and seller labels use 4.
        If Not (String.IsNullOrEmpty(PurchaseBO_.GroupB.FileNum)) Then
            FileNoInfo = "File #:" & Space(8) & PurchaseBO_.GroupB.FileNum
        End If
        Return FileNoInfo
    End Function

End Class
