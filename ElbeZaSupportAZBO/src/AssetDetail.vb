' AssetDetail holds one editable asset line for data binding. Most setters set a dirty flag only
' when the stored value actually differs. Some setters cascade to other values and raise
' PropertyChanged: Exempt zeroes NetValue, each distribution percentage rewrites its partner, and
' NetValue, DistribAmt_H and DistributionOption recompute DistribAmt_W. Debt keeps debt rows in a
' DataTable from AssetDebtBase, grouped by GroupID, and pads each group with blank rows up to a
' fixed minimum. SaveToCache copies a DebtDetail line into its row, moves the row and its end note
' when the category changes, and then re-pads the affected groups.
Imports System.ComponentModel

Public Class AssetDetail
    Implements INotifyPropertyChanged
    ''' <summary>
    ''' Stays Guid.Empty unless the RowID constructor or the Friend setter assigns it.
    ''' </summary>
    Private AssetID_ As Guid = Guid.Empty

    Private Description_ As String = ""
    Private Category_ As Integer
    Private Ownership_ As Integer
    Private Exempt_ As Boolean
    Private ReasonForExclusion_ As String = ""
    Private NameOfOwners_ As String = ""
    ''' <summary>
    ''' GrossValue_ and NetValue_ are Object so they can hold DBNull, a blank string or a number;
    ''' they start as Nothing rather than DBNull.
    ''' </summary>
    Private GrossValue_ As Object
    Private Status_ As Integer
    Private EvalDate_ As String = ""
    Private NetValue_ As Object
    ''' <summary>
    ''' These defaults agree with CalculateDistributionAmounts under option 2: 100 - 50 gives
    ''' DistribAmt_W = 50, so a fresh object is already consistent.
    ''' </summary>
    Private DistribAmt_H_ As Object = 50
    Private DistribPer_H_ As Integer = 50
    Private DistribPer_W_ As Integer = 50
    Private DistributionOption_ As Integer = 2
    Private DistribAmt_W_ As Integer = 50
    Private Notes_ As String = ""

    ''' <summary>
    ''' Set by setters only on a real change and never cleared inside this class; callers reset it
    ''' through IsDataChanged.
    ''' </summary>
    Private mbDataChanged As Boolean = False
    Private mbLoadingData As Boolean = False

    ''' <summary>
    ''' Raised for values changed as a side effect (NetValue, ReasonForExclusion, the partner
    ''' percentage, DistribAmt_W); most plain setters raise no event for their own property.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    Public Sub New()
        ' Default constructor
    End Sub

    ''' <summary>
    ''' Only the ID is set; every other field keeps its default until the caller assigns it.
    ''' </summary>
    Public Sub New(ByVal RowID As Guid)
        ' Constructor to be used when a row is to be edited
        AssetID_ = RowID
    End Sub

    ''' <summary>
    ''' Only stored and returned; no setter here reads it, so assignments made while loading still
    ''' set the dirty flag.
    ''' </summary>
    Public Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData = Value
        End Set
    End Property

    Public Property IsDataChanged() As Boolean
        Get
            Return mbDataChanged
        End Get
        Set(ByVal Value As Boolean)
            mbDataChanged = Value
        End Set
    End Property

    Public Property AssetID() As Guid
        Get
            Return AssetID_
        End Get
        Friend Set(ByVal Value As Guid)
            AssetID_ = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Description_
        End Get
        Set(ByVal Value As String)
            ' The plain setters compare first so the dirty flag changes only on a real change;
            ' assigning the same text again leaves IsDataChanged untouched.
            If Description_ <> Value Then
                mbDataChanged = True
                Description_ = Value
            End If
        End Set
    End Property

    Public Property Category() As Integer
        Get
            Return Category_
        End Get
        Set(ByVal Value As Integer)
            If Category_ <> Value Then
                mbDataChanged = True
                Category_ = Value
            End If
        End Set
    End Property

    Public Property Ownership() As Integer
        Get
            Return Ownership_
        End Get
        Set(ByVal Value As Integer)
            If Ownership_ <> Value Then
                mbDataChanged = True
                Ownership_ = Value
            End If
        End Set
    End Property

    Public Property Exempt() As Boolean
        Get
            Return Exempt_
        End Get
        Set(ByVal Value As Boolean)
            If Exempt_ <> Value Then
                mbDataChanged = True
                Exempt_ = Value

                ' Only the change to True cascades. NetValue becomes 0 through its setter, which
                ' also recomputes DistribAmt_W, and any exclusion reason is cleared. Setting
                ' Exempt back to False restores neither.
                If Exempt_ Then
                    ' Need to zero out the net value
                    NetValue = 0
                    Me.NotifyPropertyChanged("NetValue")

                    ReasonForExclusion = ""
                    Me.NotifyPropertyChanged("ReasonForExclusion")
                End If
            End If
        End Set
    End Property

    Public Property ReasonForExclusion() As String
        Get
            Return ReasonForExclusion_
        End Get
        Set(ByVal Value As String)
            If ReasonForExclusion_ <> Value Then
                mbDataChanged = True
                ReasonForExclusion_ = Value
            End If
        End Set
    End Property

    Public Property NameOfOwners() As String
        Get
            Return NameOfOwners_
        End Get
        Set(ByVal Value As String)
            If NameOfOwners_ <> Value Then
                mbDataChanged = True
                NameOfOwners_ = Value
            End If
        End Set
    End Property

    Public Property Status() As Integer
        Get
            Return Status_
        End Get
        Set(ByVal Value As Integer)
            If Status_ <> Value Then
                mbDataChanged = True
                Status_ = Value
            End If
        End Set
    End Property

    Public Property EvalDate() As String
        Get
            Return EvalDate_
        End Get
        Set(ByVal Value As String)
            If EvalDate_ <> Value Then
                mbDataChanged = True
                EvalDate_ = Value
            End If
        End Set
    End Property

    Public Property DistribPer_H() As Integer
        Get
            Return DistribPer_H_
        End Get
        Set(ByVal Value As Integer)
            If DistribPer_H_ <> Value Then
                mbDataChanged = True
                DistribPer_H_ = Value
                ' Keeps the two percentages summing to 100. Setting H to 30 sets W to 70; the W
                ' setter then computes H = 100 - 70 = 30, which equals the stored value, so the
                ' equality check ends the mutual recursion. Values above 100 leave the partner
                ' unchanged.
                If 100 - DistribPer_H_ >= 0 Then
                    DistribPer_W = 100 - DistribPer_H_
                    Me.NotifyPropertyChanged("DistribPer_W")
                    ' CalculateDistributionAmounts reads DistribAmt_H, NetValue and
                    ' DistributionOption, not the percentages, so this only refreshes DistribAmt_W
                    ' from those.
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    Public Property DistribPer_W() As Integer
        Get
            Return DistribPer_W_
        End Get
        Set(ByVal Value As Integer)
            If DistribPer_W_ <> Value Then
                mbDataChanged = True
                DistribPer_W_ = Value

                ' Mirror of DistribPer_H: setting W to 80 makes H 20, and the nested H setter
                ' stops because 100 - 20 equals the stored 80.
                If 100 - DistribPer_W_ >= 0 Then
                    DistribPer_H = 100 - DistribPer_W_
                    Me.NotifyPropertyChanged("DistribPer_H")
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Normally written by CalculateDistributionAmounts; assigning it directly triggers no
    ''' recalculation and leaves DistribAmt_H alone.
    ''' </summary>
    Public Property DistribAmt_W() As Integer
        Get
            Return DistribAmt_W_
        End Get
        Set(ByVal Value As Integer)
            If DistribAmt_W_ <> Value Then
                mbDataChanged = True
                DistribAmt_W_ = Value
            End If
        End Set
    End Property

    Public Property GrossValue() As Object
        Get
            Return GrossValue_
        End Get
        Set(ByVal Value As Object)
            ' Empty input means DBNull or a string that is blank after trimming, such as "  ".
            ' Anything else must pass IsNumeric, or the setter throws and the old value stays.
            If Value Is DBNull.Value Or _
            TypeOf Value Is String AndAlso String.IsNullOrEmpty(Value.ToString().Trim()) Then
                ' set to DBNull.Value
                If GrossValue_ Is DBNull.Value Then
                    ' no change required
                Else
                    GrossValue_ = Value
                    mbDataChanged = True
                End If

            Else
                ' Must be a numeric value
                If IsNumeric(Value) = False Then
                    Throw New Exception("Value must be numeric.")
                Else
                    If GrossValue_ Is DBNull.Value Then
                        GrossValue_ = Value
                        mbDataChanged = True
                    ElseIf GrossValue_ <> Value Then
                        GrossValue_ = Value
                        mbDataChanged = True
                    End If
                End If
            End If
        End Set
    End Property

    Public Property NetValue() As Object
        Get
            Return NetValue_
        End Get
        Set(ByVal Value As Object)
            ' Same empty and numeric rules as GrossValue, but every accepted change also raises
            ' NetValue and recomputes DistribAmt_W.
            If Value Is DBNull.Value Or _
            TypeOf Value Is String AndAlso String.IsNullOrEmpty(Value.ToString().Trim()) Then
                ' set to DBNull.Value
                If NetValue_ Is DBNull.Value Then
                    ' no change required
                Else
                    NetValue_ = Value
                    mbDataChanged = True
                    Me.NotifyPropertyChanged("NetValue")
                    CalculateDistributionAmounts()
                End If

            Else
                ' Must be a numeric value
                If IsNumeric(Value) = False Then
                    Throw New Exception("Value must be numeric.")
                Else
                    ' The empty branch stores the incoming value itself, which may be a blank
                    ' string. A stored blank string therefore counts as empty here, and any
                    ' numeric value replaces it without a comparison.
                    If NetValue_ Is DBNull.Value OrElse TypeOf NetValue_ Is String AndAlso NetValue_.ToString().Trim().Length = 0 Then
                        NetValue_ = Value
                        mbDataChanged = True
                        Me.NotifyPropertyChanged("NetValue")
                        CalculateDistributionAmounts()
                    ElseIf NetValue_ <> Value Then
                        NetValue_ = Value
                        mbDataChanged = True
                        Me.NotifyPropertyChanged("NetValue")
                        CalculateDistributionAmounts()
                    End If
                End If
            End If
        End Set
    End Property

    Public Property DistribAmt_H() As Object
        Get
            Return DistribAmt_H_
        End Get
        Set(ByVal Value As Object)
            ' Same rules again. A change recomputes DistribAmt_W, which is derived from this
            ' value, but raises no PropertyChanged for DistribAmt_H itself.
            If Value Is DBNull.Value Or _
            TypeOf Value Is String AndAlso String.IsNullOrEmpty(Value.ToString().Trim()) Then
                ' set to DBNull.Value
                If DistribAmt_H_ Is DBNull.Value Then
                    ' no change required
                Else
                    DistribAmt_H_ = Value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If

            Else
                ' Must be a numeric value
                If IsNumeric(Value) = False Then
                    Throw New Exception("Value must be numeric.")
                Else
                    If DistribAmt_H_ Is DBNull.Value Then
                        DistribAmt_H_ = Value
                        mbDataChanged = True
                        CalculateDistributionAmounts()
                    ElseIf DistribAmt_H_ <> Value Then
                        DistribAmt_H_ = Value
                        mbDataChanged = True
                        CalculateDistributionAmounts()
                    End If
                End If
            End If

        End Set
    End Property

    Public Property DistributionOption() As Integer
        Get
            Return DistributionOption_
        End Get
        Set(ByVal Value As Integer)
            ' The option picks the formula in CalculateDistributionAmounts; a value other than 1
            ' or 2 leaves DistribAmt_W at its last value.
            If DistributionOption_ <> Value Then
                mbDataChanged = True
                DistributionOption_ = Value
                CalculateDistributionAmounts()
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                mbDataChanged = True
                Notes_ = Value
            End If
        End Set
    End Property

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Derives DistribAmt_W from DistribAmt_H under the current option and writes it through its
    ''' setter, so the dirty flag follows a real change. The event is raised even when the result is
    ''' unchanged.
    ''' </summary>
    Public Sub CalculateDistributionAmounts()
        ' Cascade the change forward to the DistribAmt_W
        Dim DistribAmount As Integer = 0

        ' A DBNull or non-numeric DistribAmt_H counts as 0; CInt rounds fractions, so 40.6 counts
        ' as 41.
        If DistribAmt_H IsNot DBNull.Value Then
            If IsNumeric(DistribAmt_H) Then
                DistribAmount = CInt(DistribAmt_H)
            End If
        End If

        Select Case DistributionOption
            Case 1 ' Distribute NET VALUE $$ amounts
                ' Amount split: if Common.GetAmount yields 1000 for NetValue and DistribAmt_H is
                ' 400, DistribAmt_W becomes 600.
                DistribAmt_W = Common.GetAmount(NetValue) - DistribAmount
                Me.NotifyPropertyChanged("DistribAmt_W")
            Case 2 ' Distribute based on percentage(s)
                ' Percentage split: a DistribAmt_H of 30 leaves 70 for DistribAmt_W.
                DistribAmt_W = 100 - DistribAmount
                Me.NotifyPropertyChanged("DistribAmt_W")
        End Select
    End Sub
End Class

''' <summary>
''' Debt rows live in the base table; each row carries GroupID, and blank rows fill every padded
''' group up to MinGroupItemsRequired.
''' </summary>
Public Class Debt
    Inherits AssetDebtBase

    ''' <summary>
    ''' Nothing in this class changes it, so every group's minimum is five.
    ''' </summary>
    Private AllDebtMinRowReq As Integer = 5
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Padding runs at construction, so the HomeDebt group holds at least five rows before any
    ''' caller uses the object.
    ''' </summary>
    Friend Sub New(ByVal Parent As CaseManager)
        MyBase.New(Parent)
        Manager_ = Parent
        CompleteAllGroupRows()
    End Sub

    ''' <summary>
    ''' AddNewRow comes from AssetDebtBase; only GroupID is set here, and the rest of the row is
    ''' left as that method creates it.
    ''' </summary>
    Public Function AddNew(ByVal Group As Common.DebtGroup) As DataRow
        Dim rowNew As DataRow

        rowNew = AddNewRow()
        rowNew("GroupID") = Group
        Return rowNew
    End Function

    Public Overrides Sub Delete(ByVal ID As System.Guid, ByVal CompleteGroup As Boolean)
        ' Rows.Find looks up by the table's primary key; an unknown ID does nothing, with no
        ' padding and no change notification.
        Dim row As DataRow = DataTable.Rows.Find(ID)
        If Not row Is Nothing Then
            ' The group is read before the row leaves the table so that group can be re-padded
            ' afterwards.
            Dim Group As Common.DebtGroup = CInt(row("GroupID"))
            DeleteRow = True
            ' Rows.Remove detaches the row rather than marking it Deleted, so a later
            ' AcceptChanges has nothing to commit for it.
            DataTable.Rows.Remove(row)
            ' Callers that remove several rows pass False and pad once at the end instead of after
            ' each removal.
            If CompleteGroup Then CompleteGroupRows(Group)
            OnDataChanged()
        End If
    End Sub

    Public Function GetDataView(ByVal Group As Common.DebtGroup) As DataView
        Dim Filter As String = ""
        Dim dv As New DataView(DataTable)

        ' Concatenating the enum yields its numeric value, so the filter compares GroupID as a
        ' number.
        Filter = "GroupID = " & Group
        dv.RowFilter = Filter
        Return dv
    End Function

    Public Function GetDataView() As DataView
        Dim Filter As String = ""
        Dim dv As New DataView(DataTable)

        ' All groups, unfiltered, ordered by GroupID.
        dv.Sort = "GroupID"

        Return dv
    End Function

    Public Sub Update()
        ' Commits all pending row changes in the base table as the new original values.
        table_.AcceptChanges()
    End Sub

    Friend Overrides Sub CompleteAllGroupRows()
        ' Only HomeDebt is padded at creation; other groups get rows through AddNew or
        ' SaveToCache.
        CompleteGroupRows(Common.DebtGroup.HomeDebt)
    End Sub

    Public Sub CompleteGroupRows(ByVal Group As Common.DebtGroup)
        ' Remove any empty rows from the specified group and complete enough rows
        ' to where the rows already within the group total the preset required
        ' minimum rows.
        Dim idx As Integer
        Dim dv As DataView
        Dim nRequiredRows As Integer

        ' Blanks are removed first so existing blank rows are not counted toward the minimum.
        Me.RemoveEmptyRows(Group)

        ' Get a count of rows in the group after the empty rows have been removed
        dv = GetDataView(Group)

        ' Calc # of empty rows needed
        nRequiredRows = Me.MinGroupItemsRequired(Group) - dv.Count

        ' Add the required # of empty rows
        For idx = 1 To nRequiredRows
            ' With 2 filled rows left, 5 - 2 = 3 blanks are added; with 7 rows the count is -2 and
            ' the loop does not run, so filled rows are never removed.
            Me.AddNew(Group)
        Next
    End Sub

    Friend Sub RemoveEmptyRows(ByVal Group As Common.DebtGroup)
        Dim dv As DataView = GetDataView(Group)
        Dim row As DataRow
        Dim drv As DataRowView

        ' Blankness is decided by IsBlankRow from the base class; removal passes False so no rows
        ' are added while iterating.
        For Each drv In dv
            row = drv.Row
            If Me.IsBlankRow(row) Then
                Delete(row("AssetDebtID"), False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The Group argument is ignored; every group gets the same minimum.
    ''' </summary>
    Friend ReadOnly Property MinGroupItemsRequired(ByVal Group As Common.DebtGroup) As Integer
        Get
            Dim result As Integer = 0
            result = AllDebtMinRowReq
            Return result
        End Get
    End Property

    Friend Overrides Function GetPrintAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AssetDebtBase.AmountType) As String
        ' based on the Type (current value/total owed) and status provided see if there is a special
        ' string (Unknown/TBD) we should display as appropriate for the record or should we
        ' display the caller supplied amount?
        ' Returns the string to be printed (With "$" appended if appropriate)
        If Type = AssetDebtBase.AmountType.TotalOwed Then
            ' For totals owed, status 3 and 2 show "Unknown" and "TBD" whatever the amount.
            If StatusID = 3 Then
                Return "Unknown"
            ElseIf StatusID = 2 Then
                Return "TBD"
            ElseIf objAmount Is DBNull.Value Then
                Return "" ' amount is empty
            Else
                ' CLng rounds to a whole number before formatting, so 1234.6 prints as "$1,235".
                Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
            End If
        ElseIf Type = AssetDebtBase.AmountType.CurrentValue Then
            ' For current value a positive amount takes precedence over the status label; zero,
            ' negative or DBNull amounts fall back to "Unknown" or "TBD". AndAlso keeps CLng from
            ' seeing DBNull.
            If StatusID = 3 Then
                If objAmount IsNot DBNull.Value AndAlso CLng(objAmount) > 0 Then
                    Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
                End If
                Return "Unknown"
            ElseIf StatusID = 2 Then
                If objAmount IsNot DBNull.Value AndAlso CLng(objAmount) > 0 Then
                    Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
                End If
                Return "TBD"
            ElseIf objAmount Is DBNull.Value Then
                Return "" ' amount is empty
            Else
                Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
            End If
        End If
        ' Any other amount type yields an empty string.
        Return ""

    End Function

    Friend Overrides Function GetSaveAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AssetDebtBase.AmountType) As String
        'Either for Non-collectible with monthly payment > 0
        'or for Collectible status (unknown/tbd) any payment amount should be cleared from save.
        If Type = AssetDebtBase.AmountType.TotalOwed Then
            ' Status 2 or 3 always saves blank, so an amount entered under those statuses is
            ' dropped.
            If StatusID = 2 Or StatusID = 3 Then
                Return "" ' status is unknown or tbd clear amount
            ElseIf objAmount Is DBNull.Value Then
                Return "" ' amount is empty
            Else
                Return objAmount.ToString ' return what is in the value as entered by the user w/o the dollar sign
            End If
        ElseIf Type = AssetDebtBase.AmountType.CurrentValue Then ' Monthly Payment column actually
            If StatusID = 2 Or StatusID = 3 Then
                If objAmount IsNot DBNull.Value AndAlso CLng(objAmount) > 0 Then
                    ' A positive amount under status 2 or 3 pauses an attached debugger before it
                    ' is discarded; without a debugger the line does nothing.
                    If System.Diagnostics.Debugger.IsAttached Then System.Diagnostics.Debugger.Break()
                End If
                Return "" ' status is unknown or tbd clear amount
            ElseIf objAmount Is DBNull.Value Then
                Return "" ' amount is empty
            Else
                Return objAmount.ToString ' return what is in the value as entered by the user w/o the dollar sign
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Status-free overload: DBNull becomes "", and anything else is saved as its ToString text.
    ''' </summary>
    Friend Overrides Function GetSaveAmount(ByVal objAmount As Object) As String
        If objAmount Is DBNull.Value Then
            Return "" ' amount is empty
        Else
            Return objAmount.ToString ' return what is in the value as entered by the user w/o the dollar sign
        End If
    End Function


    ''' <summary>
    ''' Updates the row found by DebtID, or appends a new row when none matches, then re-pads the
    ''' affected groups.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As DebtDetail)

        Dim nsrow As DataRow = Nothing
        nsrow = Me.table_.Rows.Find(DataLine.DebtID)
        Dim nsSort As Common.DebtGroup
        Dim nsDataLine As DebtDetail

        If nsrow IsNot Nothing Then
            Dim ChangedGroups As Boolean = False
            ' The note is fetched before any delete so it can be stored under the replacement
            ' row's ID if the group changes.
            Dim currentNote As String = Me.Manager_.EndNotes.GetNote(DataLine.DebtID.ToString)


            ' Figure out if the sort group has also changed.
            nsDataLine = DataLine
            ' nsSort keeps the old group so it can be re-padded after the row leaves it.
            nsSort = CInt(nsrow("GroupID"))
            If nsrow("GroupID") <> nsDataLine.Category Then
                ChangedGroups = True
                ' Delete this record and add a new one.
                Me.Delete(nsrow("AssetDebtID"), False)
                nsrow = Me.AddNew(nsDataLine.Category)
                Me.Manager_.EndNotes.Delete(DataLine.DebtID.ToString)
                Me.Manager_.EndNotes.Update(nsrow("AssetDebtID").ToString, currentNote)
            End If
            'When a row changes its group after the initial loading of the records,
            'the old record is removed and a new row is inserted in the new group so that
            'no blank record is left behind. Child/House should be the only groups that either stay
            'the same or switch each direction the other with no chance of multiple rows being added. If this
            'situation arises then the code would need to be updated at that point.
            'The note cache uses the AssetDebtID so the note follows the new row.

            nsrow("GroupID") = nsDataLine.Category
            nsrow("Description") = nsDataLine.Description
            nsrow("TitleID") = nsDataLine.Ownership
            nsrow("Exempt") = nsDataLine.Exempt
            nsrow("Reason") = nsDataLine.ReasonForExclusion
            nsrow("NameOfOwners") = nsDataLine.NameOfCreditors
            nsrow("LastPaymentDate") = nsDataLine.LastPaymentDate
            nsrow("StatusID") = nsDataLine.Status
            nsrow("EvalDate") = nsDataLine.EvalDate
            nsrow("DistributionOptionID") = nsDataLine.DistributionOption
            nsrow("DistribPer_H") = nsDataLine.DistribPer_H
            nsrow("DistribPer_W") = nsDataLine.DistribPer_W
            nsrow("DistribAmt_W") = nsDataLine.DistribAmt_W
            nsrow("Notes") = nsDataLine.Notes

            ' DBNull amounts in DataLine are skipped, so the row keeps its earlier value, or the
            ' replacement row's initial value, instead of being blanked.
            If nsDataLine.MonthlyValue IsNot DBNull.Value Then
                nsrow("CurrentValue") = nsDataLine.MonthlyValue
            End If
            If nsDataLine.TotalOwed IsNot DBNull.Value Then
                nsrow("TotalOwed") = nsDataLine.TotalOwed
            End If
            If nsDataLine.NetValue IsNot DBNull.Value Then
                nsrow("NetValue") = nsDataLine.NetValue
            End If
            If nsDataLine.MonthlyPayment_H IsNot DBNull.Value Then
                nsrow("MonthlyPayments_H") = nsDataLine.MonthlyPayment_H
            End If
            If nsDataLine.MonthlyPayment_W IsNot DBNull.Value Then
                nsrow("MonthlyPayments_W") = nsDataLine.MonthlyPayment_W
            End If
            If nsDataLine.DistribAmt_H IsNot DBNull.Value Then
                nsrow("DistribAmt_H") = nsDataLine.DistribAmt_H
            End If

            If ChangedGroups Then
                ' Both groups are re-padded: the old group may now be below the minimum, and the
                ' new group may hold blanks that the moved row makes unnecessary.
                Me.CompleteGroupRows(nsSort)
                Me.CompleteGroupRows(nsDataLine.Category)
            End If
            ' Release the working copies...
            nsDataLine = Nothing

        Else
            ' Not-found path: the row is created in HomeDebt, then GroupID is overwritten with
            ' DataLine.Category.
            nsrow = Me.AddNew(Common.DebtGroup.HomeDebt)
            With DataLine
                nsrow("GroupID") = .Category
                nsrow("Description") = .Description
                nsrow("TitleID") = .Ownership
                nsrow("Exempt") = .Exempt
                nsrow("Reason") = .ReasonForExclusion
                nsrow("NameOfOwners") = .NameOfCreditors
                nsrow("LastPaymentDate") = .LastPaymentDate
                nsrow("StatusID") = .Status
                nsrow("EvalDate") = .EvalDate
                nsrow("DistributionOptionID") = .DistributionOption
                nsrow("DistribPer_H") = .DistribPer_H
                nsrow("DistribPer_W") = .DistribPer_W
                nsrow("DistribAmt_W") = .DistribAmt_W
                nsrow("Notes") = .Notes

                If .MonthlyValue IsNot DBNull.Value Then
                    nsrow("CurrentValue") = .MonthlyValue
                End If
                If .TotalOwed IsNot DBNull.Value Then
                    nsrow("TotalOwed") = .TotalOwed
                End If
                If .NetValue IsNot DBNull.Value Then
                    nsrow("NetValue") = .NetValue
                End If
                If .MonthlyPayment_H IsNot DBNull.Value Then
                    nsrow("MonthlyPayments_H") = .MonthlyPayment_H
                End If
                If .MonthlyPayment_W IsNot DBNull.Value Then
                    nsrow("MonthlyPayments_W") = .MonthlyPayment_W
                End If
                If .DistribAmt_H IsNot DBNull.Value Then
                    nsrow("DistribAmt_H") = .DistribAmt_H
                End If
            End With
            ' Only HomeDebt is re-padded here, even when Category names another group.
            Me.CompleteGroupRows(Common.DebtGroup.HomeDebt)
        End If
    End Sub
End Class
