' Keeps a case's asset or debt entries in an in-memory DataTable and turns them into running
' totals and printable text. Subclasses supply deletion, group completion and status-aware print
' and save formatting, while this base builds the schema, fills defaults into each new row and
' listens to the table's own events. An edit to Balance, TitleID or Exempt goes from the
' ColumnChanged handler into OnDataChanged, which re-sums the table through UpdateTotals and
' GetAmount, commits the table and raises OnTotalsChanged. Rows can only be deleted after the
' DeleteRow flag is set, and AddNewRow sets a flag that stops the totals from being recomputed
' while a row is being created. Edits, new rows and deletions also mark the owning CaseManager
' dirty.
Imports System.ComponentModel

Public MustInherit Class AssetDebtBase
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Reference to the Asset/Debt DataTable
    ''' </summary>
    ''' <remarks></remarks>
    Protected WithEvents table_ As DataTable

    ''' <summary>
    ''' Backing stores for the public total properties; they are changed only through the property
    ''' setters so that each change raises PropertyChanged for bound controls.
    ''' </summary>
    Private TotalCurrentValue_ As Long = 0
    Private TotalAssetExemptValue_ As Long = 0
    Private TotalDebtExemptValue_ As Long = 0
    Private TotalOwedValue_ As Long = 0
    Private TotalHusbandDebts_ As Long = 0
    Private TotalWifeDebts_ As Long = 0
    Private TotalJointDebts_ As Long = 0
    Private PrevCurrentValue_ As Long = 0
    Private PrevTotalOwed_ As Long = 0

    ' We need to know when a new record is added by internal code.  We don't
    ' want to run an UpdateTotals as  the edits are being made.  We just want
    ' to do it when  we get back to the main form.
    Private mbNewRec As Boolean

    'Indicates if a request to delete an item has been made using the Delete method
    'else is should be considered as safely cancele-able in the table
    Private Deleting As Boolean


    ''' <summary>
    ''' Owning case, used to read the include-exempt setting, to set the dirty flag, and to reach
    ''' the end notes and the shared Assets amount helper inside IsBlankRow.
    ''' </summary>
    Private CaseManager_ As CaseManager
    Private mbNeedStatusRefresh As Boolean = False


    ''' <summary>
    ''' Builds the table schema only; the table starts with no rows. Defaults for each row come
    ''' later from the TableNewRow handler, not from column DefaultValue settings.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        Dim key(0) As DataColumn

        CaseManager_ = Parent

        table_ = New DataTable("AssetDebt")

        With table_.Columns
            ' The GUID column is captured here so that it becomes the primary key below; adding a
            ' row whose AssetDebtID is already in the table therefore fails with a constraint
            ' error.
            key(0) = .Add("AssetDebtID", System.Type.GetType("System.Guid"))
            .Add("GroupID", System.Type.GetType("System.Int16"))
            .Add("Location", System.Type.GetType("System.String"))
            .Add("Description", System.Type.GetType("System.String"))
            .Add("TitleID", System.Type.GetType("System.Int16"))
            .Add("Address", System.Type.GetType("System.String"))
            .Add("PropertyAddress", System.Type.GetType("System.String"))
            .Add("AccountNo", System.Type.GetType("System.String"))
            .Add("NameOfInsured", System.Type.GetType("System.String"))
            .Add("TypeOfAccount", System.Type.GetType("System.String"))
            .Add("TypeOfVehicle", System.Type.GetType("System.String"))
            .Add("TypeOfSecurity1", System.Type.GetType("System.String"))
            .Add("TypeOfSecurity2", System.Type.GetType("System.String"))
            .Add("TypeOfBusiness", System.Type.GetType("System.String"))
            .Add("Exempt", System.Type.GetType("System.Boolean"))
            .Add("NameOfOwners", System.Type.GetType("System.String"))
            .Add("DateOpened", System.Type.GetType("System.String"))
            .Add("MaturityDate", System.Type.GetType("System.String"))
            ' The money columns are typed Object, so they can hold numbers, text or DBNull;
            ' GetAmount and GetPrintAmount cope with each of these instead of assuming a numeric
            ' value.
            .Add("OriginalPrice", System.Type.GetType("System.Object"))
            .Add("OriginalPriceStatusID", System.Type.GetType("System.Int16"))
            .Add("CreditBalance", System.Type.GetType("System.Object"))
            .Add("CreditBalStatusID", System.Type.GetType("System.Int16"))
            .Add("CurrentEquity", System.Type.GetType("System.Object"))
            .Add("CurrentEquityStatusID", System.Type.GetType("System.Int16"))
            .Add("Balance", System.Type.GetType("System.Object"))
            .Add("BalanceStatusID", System.Type.GetType("System.Int16"))
            .Add("YourCapitalContrib", System.Type.GetType("System.Object"))
            .Add("YourPerInt", System.Type.GetType("System.Double"))
            .Add("MethodOfValuation", System.Type.GetType("System.String"))
            .Add("OtherRelevantInfo", System.Type.GetType("System.String"))
            .Add("SourceOfFunds", System.Type.GetType("System.String"))
            .Add("YourShare", System.Type.GetType("System.Object"))
            .Add("OtherPartyShare", System.Type.GetType("System.Object"))
            .Add("DistribPer_H", System.Type.GetType("System.Int16"))
            .Add("DistribPer_W", System.Type.GetType("System.Int16"))
            .Add("DistribAmt_H", System.Type.GetType("System.Object"))
            .Add("DistribAmt_W", System.Type.GetType("System.Int32"))
            .Add("DistribDebtMthlyAmt_H", System.Type.GetType("System.Object"))
            .Add("DistribDebtMthlyAmt_W", System.Type.GetType("System.Object"))
            .Add("DistributionOptionID", System.Type.GetType("System.Int16"))
            .Add("Notes", System.Type.GetType("System.String"))
        End With

        ' The primary key also allows a row to be looked up by its AssetDebtID with Rows.Find.
        table_.PrimaryKey = key
    End Sub

    ''' <summary>
    ''' Raised after OnDataChanged has recomputed the totals, and also by the TotalDebtExemptValue
    ''' and TotalOwedValue setters.
    ''' </summary>
    Public Event OnTotalsChanged()
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Central raise point for INotifyPropertyChanged; info must match the public property name
    ''' exactly, or a binding listening for that name will not refresh.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub
    Public Property TotalCurrentValue As Long
        Get
            Return TotalCurrentValue_
        End Get
        Private Set(value As Long)
            TotalCurrentValue_ = value
            NotifyPropertyChanged("TotalCurrentValue")
        End Set
    End Property
    Public Property TotalAssetExemptValue As Long
        Get
            Return TotalAssetExemptValue_
        End Get
        Private Set(value As Long)
            TotalAssetExemptValue_ = value
            NotifyPropertyChanged("TotalAssetExemptValue")
        End Set
    End Property
    ''' <summary>
    ''' Unlike the asset totals above, this setter and the TotalOwedValue setter also raise
    ''' OnTotalsChanged, so a listener hears of each change twice: once through PropertyChanged and
    ''' once through OnTotalsChanged.
    ''' </summary>
    Public Property TotalDebtExemptValue As Long
        Get
            Return TotalDebtExemptValue_
        End Get
        Private Set(value As Long)
            TotalDebtExemptValue_ = value
            NotifyPropertyChanged("TotalDebtExemptValue")
            RaiseEvent OnTotalsChanged()
        End Set
    End Property
    Public Property TotalOwedValue As Long
        Get
            Return TotalOwedValue_
        End Get
        Private Set(value As Long)
            TotalOwedValue_ = value
            NotifyPropertyChanged("TotalOwedValue")
            RaiseEvent OnTotalsChanged()
        End Set
    End Property
    Public ReadOnly Property TotalHusbandDebts As Long
        Get
            Return TotalHusbandDebts_
        End Get
    End Property
    Public ReadOnly Property TotalWifeDebts As Long
        Get
            Return TotalWifeDebts_
        End Get
    End Property
    Public ReadOnly Property TotalJointDebts As Long
        Get
            Return TotalJointDebts_
        End Get
    End Property

    ''' <summary>
    ''' CompleteGroup is passed to the subclass, which decides whether rows sharing the entry's
    ''' group are removed too. An implementation must set DeleteRow before it removes any row, or
    ''' RowDeleting rejects the removal.
    ''' </summary>
    Public MustOverride Sub Delete(ByVal ID As System.Guid, ByVal CompleteGroup As Boolean)
    Friend MustOverride Sub CompleteAllGroupRows()

    ''' <summary>
    ''' gives access to the asset's datatable
    ''' </summary>
    ''' <remarks></remarks>
    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property
    ''' <summary>
    ''' This method does most all the work when adding a new row to the table via code
    ''' </summary>
    ''' <returns>The reference to the datatable's added row</returns>
    ''' <remarks></remarks>
    Protected Function AddNewRow() As DataRow
        ' Calling NewRow fires TableNewRow, which fills in the default values before the row is
        ' attached.
        Dim tmpRow As DataRow = Nothing

        ' mbNewRec is set for the whole creation, so any Balance, TitleID or Exempt change raised
        ' while the row is built reaches OnDataChanged and is ignored there; the caller is
        ' expected to recompute totals later.
        Try
            'render the OnDataChanged event void until we're done..
            mbNewRec = True
            'add a new row to the datatable
            tmpRow = DataTable.NewRow
            'copy the datatable's added row with all constrain defaults
            DataTable.Rows.Add(tmpRow)
        Catch Ex As Exception
            ' Rethrows the original exception unchanged, for example a primary-key clash from
            ' Rows.Add; the Finally block still clears mbNewRec, so later edits recompute the
            ' totals again.
            Throw
        Finally
            'reactivate OnDataChanged
            mbNewRec = False
        End Try

        'return the added row into the datatable
        Return tmpRow
    End Function

    ''' <summary>
    ''' A one-shot permission: RowDeleting clears it again after each deletion it allows, so it must
    ''' be set again before every row that is removed.
    ''' </summary>
    Protected WriteOnly Property DeleteRow() As Boolean
        Set(ByVal value As Boolean)
            'activates the authorization for a row to be deleted
            Deleting = value
        End Set
    End Property

    ''' <summary>
    ''' set readily the table event OnDataChanged
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub OnDataChanged()
        Static mbSuppress As Boolean = False
        If mbSuppress Then
            mbSuppress = False
        ElseIf Not mbNewRec Then
            ' Totals are recomputed before AcceptChanges, so OnTotalsChanged listeners see the new
            ' figures already in place.
            UpdateTotals()
            ' Commits every pending change in the table and resets each row to the Unchanged
            ' state, so after any totals edit the RowState of a row no longer shows whether it was
            ' added or modified.
            DataTable.AcceptChanges()
            RaiseEvent OnTotalsChanged()
        End If
    End Sub

    ''' <summary>
    ''' sums up Asset or Debt amounts
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateTotals()
        ' Integer accumulators whose sums are widened into the Long properties. Each row's Balance
        ' is taken through GetAmount, so Unknown or NA statuses, blanks and non-numeric text add
        ' nothing.
        Dim TotalValue As Integer = 0
        Dim TotalExempt As Integer = 0
        Dim drAssetDebt As DataRow
        For Each drAssetDebt In DataTable.Rows
            ' An exempt row is counted in both sums. Example: one exempt row of 1000 and one plain
            ' row of 500 give TotalExempt 1000 and TotalValue 1500.
            If drAssetDebt("Exempt") = True Then
                TotalExempt += GetAmount(drAssetDebt("Balance"), CInt(drAssetDebt("BalanceStatusID")))
            End If
            TotalValue += GetAmount(drAssetDebt("Balance"), CInt(drAssetDebt("BalanceStatusID")))
        Next

        TotalAssetExemptValue = TotalExempt
        ' Continuing the example: with exempt items included, TotalCurrentValue is 1500; otherwise
        ' it is 1500 - 1000 = 500. TotalAssetExemptValue is 1000 either way.
        If CaseManager_.FinancesBasicInfo.IncludeExemptAssetsDebts Then
            TotalCurrentValue = TotalValue
        Else
            TotalCurrentValue = TotalValue - TotalExempt
        End If
    End Sub

    ''' <summary>
    ''' Turns a stored amount into a number for summing, rounding any fraction to a whole value
    ''' through CLng. Example: "1200" with an ACTUAL status gives 1200, and the same value with an
    ''' NA status gives 0.
    ''' </summary>
    Friend Function GetAmount(ByVal objAmount As Object, ByVal StatusID As Int32) As Long
        ' Status takes priority, so a typed-in amount is ignored whenever its status marks the
        ' value as Unknown or NA.
        If StatusID = CInt(Common.ALStatusType.UNKNOWN) Or StatusID = CInt(Common.ALStatusType.NA) Then
            Return 0
        End If
        If objAmount Is System.DBNull.Value Then Return 0
        If Not IsNumeric(objAmount) Then Return 0
        Return CLng(objAmount)
    End Function

    ''' <summary>
    ''' Same conversion without a status check, for amounts that have no status column, such as the
    ''' share and contribution fields.
    ''' </summary>
    Friend Function GetAmount(ByVal objAmount As Object) As Long
        If objAmount Is System.DBNull.Value Then Return 0
        If Not IsNumeric(objAmount) Then Return 0
        Return CLng(objAmount)
    End Function

    ''' <summary>
    ''' deletes all rows of the temporary Asset/Debt DataTable
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub ClearDataTable()
        ' The loop runs over the row count taken at the start and always removes index 0, so it
        ' empties the table even though the rows shift down after each removal.
        For index As Integer = 0 To DataTable.Rows.Count - 1
            ' Set again before each removal, because the RowDeleting handler consumes the
            ' permission every time it lets a row go.
            DeleteRow = True
            DataTable.Rows.RemoveAt(0)
        Next index
    End Sub

    ''' <summary>
    ''' sets behaviour of DataTable when fiends are orderly changed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        Static mbSuppress As Boolean = False

        ' Only Balance, TitleID and Exempt lead to a totals recompute; Description just marks the
        ' case dirty, and changes to other columns leave the dirty flag alone here.
        Select Case e.Column.ColumnName
            Case "Balance", "TitleID"
                If mbSuppress Then
                    mbSuppress = False
                Else
                    ' Only add all the totals when the total figure has been changed
                    OnDataChanged()
                    CaseManager_.MarkDirty = True
                End If
            Case "Exempt"
                If mbSuppress Then
                    mbSuppress = False
                Else
                    OnDataChanged()
                    CaseManager_.MarkDirty = True
                End If
            Case "Description"
                CaseManager_.MarkDirty = True
        End Select
    End Sub
    ''' <summary>
    ''' sets behaviour of DataTable when fields are being deleted
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        ' Throwing from RowDeleting aborts the removal, so code that deletes a row through the
        ' table or a bound grid without going through Delete gets this exception and the row stays
        ' in the table.
        If Deleting = False Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a Asset/Debt call Delete method.")
        End If
        ' Reached only for an authorised deletion; the flag is cleared straight away so that the
        ' next deletion must be authorised again.
        CaseManager_.MarkDirty = True
        Deleting = False
    End Sub
    ''' <summary>
    ''' sets behaviour of DataTable when new fields have been created
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        ' Add defaults to new rows
        With e.Row
            ' Each new row gets its own GUID here, which keeps the primary key unique for rows
            ' made through NewRow.
            .Item("AssetDebtID") = Guid.NewGuid
            .Item("Location") = ""
            .Item("Description") = ""
            .Item("Address") = ""
            .Item("PropertyAddress") = ""
            .Item("AccountNo") = ""
            .Item("NameOfInsured") = ""
            .Item("TypeOfAccount") = ""
            .Item("TypeOfVehicle") = ""
            .Item("TypeOfSecurity1") = ""
            .Item("TypeOfSecurity2") = ""
            .Item("TypeOfBusiness") = ""
            .Item("TitleID") = Common.ALPartyType.NA
            .Item("DistributionOptionID") = Common.DistributionType.JOINT
            ' Every text column gets an empty string rather than DBNull. IsBlankRow and
            ' GetFieldData call ToString, CInt and CBool on these columns, so they rely on these
            ' values.
            .Item("Exempt") = 0
            .Item("NameOfOwners") = ""
            .Item("DateOpened") = ""
            .Item("MaturityDate") = ""
            .Item("OriginalPriceStatusID") = Common.ALStatusType.ACTUAL
            .Item("CreditBalStatusID") = Common.ALStatusType.ACTUAL
            .Item("BalanceStatusID") = Common.ALStatusType.ACTUAL
            .Item("CurrentEquityStatusID") = Common.ALStatusType.ACTUAL
            .Item("YourPerInt") = 0
            .Item("MethodOfValuation") = ""
            .Item("OtherRelevantInfo") = ""
            .Item("SourceOfFunds") = ""
            .Item("Notes") = ""
            ' New entries start with an even 50/50 split between the two parties.
            .Item("DistribPer_H") = 50
            .Item("DistribPer_W") = 50
        End With

        ' Creating a row marks the case dirty even if the row is never added to the table.
        CaseManager_.MarkDirty = True
    End Sub

    ''' <summary>
    ''' Status-aware formatting is left to each subclass; Type tells whether the amount is a current
    ''' value or an amount owed.
    ''' </summary>
    Friend MustOverride Function GetPrintAmount(ByVal objAmount As Object, ByVal StatusID As Int32, _
        ByVal Type As AmountType) As String
    Friend MustOverride Function GetSaveAmount(ByVal objAmount As Object, ByVal StatusID As Int32, _
        ByVal Type As AmountType) As String
    Friend MustOverride Function GetSaveAmount(ByVal objAmount As Object) As String
    Friend Enum AmountType
        CurrentValue = 1
        TotalOwed = 2
    End Enum

    ''' <summary>
    ''' As the default property, it lets callers write obj(rowView, "Balance") to get the print text
    ''' for one field. A blank row gives an empty string for any column name, while a non-blank row
    ''' with an unknown name throws.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal RowView As DataRowView, ByVal ColName As String) As String
        Get
            Dim strReturn As String = Nothing
            Dim Description As String = ""

            ' A null Description is read as an empty string, so it prints as blank instead of
            ' raising an error.
            If Not RowView.Row.IsNull("Description") Then
                Description = RowView("Description").ToString
            End If

            'if we are looking for a state component of a given row, 
            'check if that row is a legal row (DESC filled in)
            If Not IsBlankRow(RowView.Row) Then
                ' Each known tag maps to one column's print text; money columns go through a
                ' GetPrintAmount overload, and text columns are converted with CStr or ToString.
                Select Case ColName
                    Case "Description" : strReturn = Description
                    Case "Location" : strReturn = CStr(RowView("Location"))
                    Case "SourceOfFunds" : strReturn = CStr(RowView("SourceOfFunds"))
                    Case "YourShare" : strReturn = GetPrintAmount(RowView("YourShare"))
                    Case "OtherPartyShare" : strReturn = GetPrintAmount(RowView("OtherPartyShare"))
                    Case "Balance" : strReturn = GetPrintAmount(RowView("Balance"), CInt(RowView("BalanceStatusID")), AmountType.CurrentValue)
                    Case "OriginalPrice"
                        strReturn = GetPrintAmount(RowView("OriginalPrice"), CInt(RowView("OriginalPriceStatusID")), AmountType.CurrentValue)
                        ' The status is checked apart from the formatted amount, so an estimated
                        ' value prints as its amount with " (estimated)" added after it.
                        If RowView("OriginalPriceStatusID") = Common.ALStatusType.ESTIMATE Then strReturn += " (estimated)"
                    Case "CreditBalance"
                        strReturn = GetPrintAmount(RowView("CreditBalance"), CInt(RowView("CreditBalStatusID")), AmountType.CurrentValue)
                        If RowView("CreditBalStatusID") = Common.ALStatusType.ESTIMATE Then strReturn += " (estimated)"
                    Case "CurrentEquity"
                        strReturn = GetPrintAmount(RowView("CurrentEquity"), CInt(RowView("CurrentEquityStatusID")), AmountType.CurrentValue)
                        If RowView("CurrentEquityStatusID") = Common.ALStatusType.ESTIMATE Then strReturn += " (estimated)"
                    Case "IsJoint"
                        ' Gives one marker character for a joint title and a different character
                        ' for every other title.
                        Select Case RowView("TitleID")
                            Case Common.ALPartyType.JOINT : strReturn = "T"
                            Case Else : strReturn = "£"
                        End Select
                    Case "IsEstimated"
                        strReturn = ""
                        Select Case RowView("BalanceStatusID") 'Add "(Estimated)" if value is estimated
                            Case Common.ALStatusType.ESTIMATE : strReturn = "(estimated)"
                            Case Else : strReturn = ""
                        End Select
                    Case "TitleID"
                        strReturn = CStr(RowView("TitleID"))
                        ' Starts with the numeric text, so a TitleID outside the four known values
                        ' prints as its number; the known values become a letter, or a blank for
                        ' NA.
                        Select Case RowView("TitleID")
                            Case Common.ALPartyType.NA : strReturn = ""
                            Case Common.ALPartyType.HUSBAND : strReturn = "H"
                            Case Common.ALPartyType.WIFE : strReturn = "W"
                            Case Common.ALPartyType.JOINT : strReturn = "J"
                        End Select
                    Case "DateOpened" : strReturn = RowView("DateOpened").ToString
                    Case "MaturityDate" : strReturn = RowView("MaturityDate").ToString
                    Case "AccountNo" : strReturn = RowView("AccountNo").ToString
                    Case "Address" : strReturn = RowView("Address").ToString
                    Case "TypeOfAccount" : strReturn = RowView("TypeOfAccount").ToString
                    Case "AccountNo" : strReturn = RowView("AccountNo").ToString
                    Case "NameOfInsured" : strReturn = RowView("NameOfInsured").ToString
                    Case "NameOfOwners" : strReturn = RowView("NameOfOwners").ToString
                    Case "TypeOfBusiness" : strReturn = RowView("TypeOfBusiness").ToString
                    Case "YourCapitalContrib" : strReturn = GetPrintAmount(RowView("YourCapitalContrib"))
                    Case "YourPerInt" : strReturn = RowView("YourPerInt").ToString + " %"
                    Case "MethodOfValuation" : strReturn = RowView("MethodOfValuation").ToString
                    Case "OtherRelevantInfo" : strReturn = RowView("OtherRelevantInfo").ToString
                    Case "PropertyAddress" : strReturn = RowView("PropertyAddress").ToString
                End Select
                ' Only an unknown tag leaves strReturn unset, because every known case assigns a
                ' string, even an empty one.
                If strReturn Is Nothing Then Throw (New Exception(ColName + " Not a valid field tag."))

                Return strReturn
            Else
                Return ""
            End If
        End Get

    End Property

    ''' <summary>
    ''' Formats a plain money value with a thousands separator and a dollar sign, putting negatives
    ''' in parentheses through the second format section. Example: 1234 prints as "$1,234". DBNull
    ''' or whitespace gives an empty string.
    ''' </summary>
    Private Function GetPrintAmount(ByVal objAmount As Object) As String
        If objAmount Is DBNull.Value Then Return ""
        If objAmount.ToString.Trim.Length = 0 Then Return ""
        Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
    End Function

    ''' <summary>
    ''' A row counts as blank only when every text field is empty and every flag, status, amount,
    ''' distribution option and end note is empty or zero.
    ''' </summary>
    Public ReadOnly Property IsBlankRow(ByVal Row As DataRow) As Boolean
        Get
            Dim blnRet As Boolean = False
            Dim Description As String = ""


            If Not Row.IsNull("Description") Then
                Description = Row("Description").ToString
            End If
            ' VB's Or evaluates every operand, so each check, including the end-note lookup by the
            ' row's GUID, runs on every call. Amounts are read through the shared Assets
            ' GetAmount, so an amount whose status is Unknown or NA counts as zero here.
            If Description.Trim.Length > 0 Or _
                Row("Location").ToString.Trim.Length > 0 Or _
                Row("Address").ToString.Trim.Length > 0 Or _
                Row("PropertyAddress").ToString.Trim.Length > 0 Or _
                Row("AccountNo").ToString.Trim.Length > 0 Or _
                Row("NameOfInsured").ToString.Trim.Length > 0 Or _
                Row("TypeOfAccount").ToString.Trim.Length > 0 Or _
                Row("TypeOfVehicle").ToString.Trim.Length > 0 Or _
                Row("TypeOfSecurity1").ToString.Trim.Length > 0 Or _
                Row("TypeOfSecurity2").ToString.Trim.Length > 0 Or _
                Row("TypeOfBusiness").ToString.Trim.Length > 0 Or _
                Row("NameOfOwners").ToString.Trim.Length > 0 Or _
                Row("DateOpened").ToString.Trim.Length > 0 Or _
                Row("MaturityDate").ToString.Trim.Length > 0 Or _
                CInt(Row("TitleID")) <> 0 Or _
                CBool(Row("Exempt")) Or _
                CaseManager_.AssetsDebts.Assets.GetAmount(Row("Balance"), CInt(Row("BalanceStatusID"))) <> 0 Or _
                CaseManager_.AssetsDebts.Assets.GetAmount(Row("CreditBalance"), CInt(Row("CreditBalStatusID"))) <> 0 Or _
                CaseManager_.AssetsDebts.Assets.GetAmount(Row("OriginalPrice"), CInt(Row("OriginalPriceStatusID"))) <> 0 Or _
                CaseManager_.AssetsDebts.Assets.GetAmount(Row("CurrentEquity"), CInt(Row("CurrentEquityStatusID"))) <> 0 Or _
                CInt(Row("BalanceStatusID")) <> 0 Or _
                CInt(Row("CreditBalStatusID")) <> 0 Or _
                CInt(Row("OriginalPriceStatusID")) <> 0 Or _
                CInt(Row("CurrentEquityStatusID")) <> 0 Or _
                CInt(Row("DistributionOptionID")) <> 0 Or _
                Row("Notes").ToString.Trim.Length > 0 Or _
                CaseManager_.EndNotes.GetNote(Row("AssetDebtID").ToString).Trim.Length > 0 Then
                'only change the state of blnRet when dR is NOT a Blank Row
                blnRet = False
            Else
                'change blnRet when the row has been distinguished as blank
                blnRet = True
            End If

            ' True means the row holds nothing worth printing, and GetFieldData then returns an
            ' empty string for it.
            Return blnRet
        End Get
    End Property

End Class
