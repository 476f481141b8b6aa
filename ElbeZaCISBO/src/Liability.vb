' Keeps a case's liability rows in the base class's DataTable and converts between those rows and
' editable LiabilityDetail objects. Liability adds, finds, deletes and filters rows by GroupID,
' copies a LiabilityDetail into a row through SaveToCache, and formats amounts for printing or
' saving according to StatusID. LiabilityDetail is filled from a row, records edits in a changed
' flag, and raises PropertyChanged when one setter alters another property. Its Object-typed
' amount setters accept DBNull, blank strings or numbers and rerun CalculateDistributionAmounts,
' which derives DistribAmt_P from DistribAmt_D for two distribution options.
Imports ElbeZa.CIS.Common

Public Class Liability
    Inherits AssetLiabilityBase

#Region "Start DataTable definition"

    ''' <summary>
    ''' Friend, so only code in this assembly creates the list; the CaseManager is handed straight
    ''' to the base class.
    ''' </summary>
    Friend Sub New(ByVal Parent As ElbeZa.CIS.BO.CaseManager)
        MyBase.New(Parent)
    End Sub

#End Region

#Region "Methods"
    ''' <summary>
    ''' Takes a new row from the base class's AddNewRow and stamps it with the group's numeric enum
    ''' value. The caller fills the remaining columns on the returned row.
    ''' </summary>
    Public Function AddNew(ByVal Group As ElbeZa.CIS.Common.LibilityGroup) As DataRow
        Dim dr As DataRow = AddNewRow()
        dr.Item("GroupID") = Group
        Return dr
    End Function


    ''' <summary>
    ''' Looks the row up by primary key; an unknown ID does nothing and raises no change
    ''' notification. DeleteRow is set before the row goes, and OnDataChanged runs only after a
    ''' removal. Rows.Remove detaches the row instead of marking it Deleted, so no deleted-row
    ''' record is left in the table's pending changes.
    ''' </summary>
    Public Overloads Overrides Sub Delete(ByVal ID As System.Guid, ByVal CompleteGroup As Boolean)

        Dim dr As DataRow = DataTable.Rows.Find(ID)
        If Not dr Is Nothing Then
            Dim GroupTypeID As Common.LibilityGroup = CType(dr.Item("GroupID"), Common.LibilityGroup)
            'Start Delete from cache
            DeleteRow = True

            DataTable.Rows.Remove(dr)

            OnDataChanged()
        End If
    End Sub


    ''' <summary>
    ''' Recomputes one row's SubToDisAmt: an exempt row gets 0, otherwise it copies TotalOwed as
    ''' stored, DBNull included. For example, TotalOwed 12000 with Exempt False gives SubToDisAmt
    ''' 12000. Exempt must not be DBNull, or the Boolean cast throws.
    ''' </summary>
    Public Overloads Overrides Sub UpdateDisturabtion(ByVal ID As System.Guid)
        Dim dr As DataRow = DataTable.Rows.Find(ID)
        If Not dr Is Nothing Then
            If CType(dr.Item("Exempt"), Boolean) Then
                dr.Item("SubToDisAmt") = 0
            Else
                dr.Item("SubToDisAmt") = dr.Item("TotalOwed")
            End If
            OnDataChanged()
        End If
    End Sub

    Public Overloads Function GetDataView(ByVal Group As ElbeZa.CIS.Common.LibilityGroup) As DataView
        Dim Filter As String = ""
        Dim dv As New DataView(DataTable)
        ' The enum is written as its integer, so a group with value 3 yields the filter "GroupID =
        ' 3". Each call returns a new view over the live table, so later row edits show through
        ' it.
        Filter = "GroupID = " & CInt(Group)
        dv.RowFilter = Filter
        Return dv
    End Function

    Public Overloads Function GetDataView() As DataView
        Dim Filter As String = ""
        Dim dv As New DataView(DataTable)
        ' Returns every row, ordered by ascending GroupID.
        dv.Sort = "GroupID"
        Return dv
    End Function
    Public Sub Update()
        ' AcceptChanges only resets row states in memory: Added and Modified rows become Unchanged
        ' and their current values become the originals.
        table_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Writes one LiabilityDetail into the table, updating the matching row or creating one.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As LiabilityDetail)
        Dim bAdd As Boolean
        Dim dr As DataRow = Nothing
        bAdd = False
        ' Rows.Find needs the table's primary key. When no row matches, a new row is added and
        ' only then is GroupID set, so an existing row keeps its group. DataLine.LiabilityID
        ' is not written into the new row; the new row's ID is written back to DataLine.
        dr = table_.Rows.Find(DataLine.LiabilityID)
        If dr Is Nothing Then
            dr = AddNewRow()
            dr.Item("GroupID") = DataLine.GroupID
            DataLine.LiabilityID = CType(dr.Item("AssetLiabilityID"), System.Guid)
        End If


        ' Every detail field is copied on each save, whether or not it changed. The row's
        ' CurrentValue column receives MonthlyPmt and NonMatrialExempt receives Exclude_Debt, the
        ' same pairings UpdateDetailBO reads back.
        With DataLine
            dr.Item("Description") = .Description
            dr.Item("Details") = .Details
            dr.Item("TitleID") = .TitleID
            dr.Item("Exempt") = .Exempt
            dr.Item("StatusID") = .StatusID
            dr.Item("Exempt") = .Exempt
            dr.Item("NonMatrialExempt") = .Exclude_Debt
            dr.Item("EvalDate") = .EvalDate
            dr.Item("DistributionOptionID") = .DistributionOption
            dr.Item("DistribPer_D") = .DistribPer_D
            dr.Item("DistribPer_P") = .DistribPer_P
            dr.Item("DistribAmt_P") = .DistribAmt_P
            dr.Item("Notes") = .Notes
            dr.Item("CurrentValue") = .MonthlyPmt
            dr.Item("TotalOwed") = .TotalOwed
            dr.Item("SubToDisAmt") = .SubToDistAmt
            dr.Item("DistribAmt_D") = .DistribAmt_D
            dr.Item("DistribDebtMthlyAmt_D") = .DistribDebtMthlyPayment_D
            dr.Item("DistribDebtMthlyAmt_P") = .DistribDebtMthlyPayment_P
        End With
    End Sub

    ''' <summary>
    ''' Builds display text for a TotalOwed or CurrentValue amount; any other AmountType falls
    ''' through to an empty string.
    ''' </summary>
    Friend Overloads Overrides Function GetPrintAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AssetLiabilityBase.AmountType) As String
        If Type = AmountType.TotalOwed Then
            ' For TotalOwed, StatusID 3 and 2 print "Unknown" and "TBD" whatever the amount holds;
            ' only other statuses print a number.
            If StatusID = 3 Then
                Return "Unknown"
            ElseIf StatusID = 2 Then
                Return "TBD"
            Else
                If objAmount Is DBNull.Value Then
                    Return ""
                Else
                    ' CLng rounds half to even before formatting, so 1234.5 prints "$1,234" and
                    ' 1234567 prints "$1,234,567". A negative value uses the second section and
                    ' shows without its sign, so -500 prints "($-500)".
                    Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
                End If
            End If
        ElseIf Type = AmountType.CurrentValue Then
            If StatusID = 3 Then
                ' For CurrentValue a positive amount is still printed under StatusID 3 or 2; zero,
                ' negative or DBNull shows "Unknown" or "TBD" instead.
                If objAmount IsNot DBNull.Value AndAlso CLng(objAmount) > 0 Then
                    Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
                Else
                    Return "Unknown"
                End If
            ElseIf StatusID = 2 Then
                If objAmount IsNot DBNull.Value AndAlso CLng(objAmount) > 0 Then
                    Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
                Else
                    Return "TBD"
                End If
            Else
                If objAmount Is DBNull.Value Then
                    Return ""
                Else
                    Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
                End If
            End If
        End If

        Return ""
    End Function

    Friend Overloads Overrides Function GetPrintAmount(ByVal objAmount As Object, ByVal type As Common.DistributionType) As String
        ' DBNull gives an empty string before any CLng conversion is tried.
        If objAmount Is DBNull.Value Then Return ""
        If type = DistributionType.Dollar Then
            Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
        Else
            ' Non-dollar types print a bare rounded whole number, so 45.6 gives "46".
            Return CStr(CLng(objAmount))
        End If
    End Function

    ''' <summary>
    ''' Builds the text stored for an amount; statuses 2 and 3 blank it out, except that a positive
    ''' CurrentValue is kept.
    ''' </summary>
    Friend Overrides Function GetSaveAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AmountType) As String
        If Type = AmountType.TotalOwed Then
            If StatusID = 2 Or StatusID = 3 Then
                Return ""
            Else
                If objAmount Is DBNull.Value Then
                    Return ""
                Else
                    ' Raw ToString keeps the stored precision, so 1234.56 is saved as "1234.56"
                    ' with no rounding or grouping.
                    Return objAmount.ToString
                End If
            End If
        ElseIf Type = AmountType.CurrentValue Then
            If StatusID = 2 Or StatusID = 3 Then
                If objAmount IsNot DBNull.Value AndAlso CLng(objAmount) > 0 Then
                    ' Saved without the dollar sign but with thousands grouping, so 25000 becomes
                    ' "25,000".
                    Return Format(CLng(objAmount), "#,##0;(-#,##0)")
                Else
                    Return ""
                End If
            Else
                If objAmount Is DBNull.Value Then
                    Return ""
                Else
                    Return objAmount.ToString
                End If
            End If
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Lists GroupID values 1 to 5, typed Int32, in this order.
    ''' </summary>
    Friend Overloads Overrides Function GetGroupCategoryList() As DataTable
        Dim dt As New DataTable
        With dt
            ' GroupID is typed Int32, matching the integer written into GetDataView's filter.
            .Columns.Add("GroupID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dt, "GroupID", 1, "Mortgages")
        AddDataRow(dt, "GroupID", 2, "Other Long Term Debts")
        AddDataRow(dt, "GroupID", 3, "Revolving Charges")
        AddDataRow(dt, "GroupID", 4, "Other Short Term Debts")
        AddDataRow(dt, "GroupID", 5, "Contingent Liabilities")

        Return dt
    End Function

#End Region

End Class


''' <summary>
''' Editable copy of one liability row. Setters mark mbDataChanged only when the value really
''' differs. The Object-typed amount setters treat DBNull and blank strings as empty and throw an
''' Exception for any other non-numeric value.
''' </summary>
Public Class LiabilityDetail
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Stays at its initial value until a row supplies it or SaveToCache writes the new row's ID
    ''' back.
    ''' </summary>
    Private LiabilityID_ As System.Guid = System.Guid.Empty
    Private GroupID_ As Integer
    Private Description_ As String = ""
    Private TitleID_ As Integer
    Private StatusID_ As Integer
    Private Exempt_ As Boolean
    Private Exclude_Debt_ As Boolean
    Private Details_ As String = ""
    ''' <summary>
    ''' The Object-typed amounts start as Nothing, not DBNull, until a row or a setter supplies a
    ''' value.
    ''' </summary>
    Private MonthlyPmt_ As Object
    Private EvalDate_ As String = ""
    ''' <summary>
    ''' A new detail starts with a 50/50 split under EqualBoth and DistribAmt_D 50. DistribAmt_P_
    ''' stays 0 until something runs CalculateDistributionAmounts, which then gives 100 - 50 = 50.
    ''' </summary>
    Private DistribPer_D_ As Integer = 50
    Private DistribPer_P_ As Integer = 50
    Private DistributionOption_ As Integer = ElbeZa.CIS.Common.DistributionOption.EqualBoth
    Private DistribAmt_D_ As Object = 50
    Private DistribAmt_P_ As Integer
    Private DistribDebtMthlyPayment_D_ As Object
    Private DistribDebtMthlyPayment_P_ As Object
    Private TotalOwed_ As Object
    Private SubToDistAmt_ As Object
    Private Notes_ As String = ""
    ''' <summary>
    ''' Set by any setter that changes a value and cleared by the row constructor once loading
    ''' finishes.
    ''' </summary>
    Private mbDataChanged As Boolean = False
    ''' <summary>
    ''' Read only by the TotalOwed setter, where True stops TotalOwed from being copied into
    ''' SubToDistAmt.
    ''' </summary>
    Private mbLoadingData As Boolean = False

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raised only for properties a setter changes as a side effect (SubToDistAmt, DistribPer_P,
    ''' DistribPer_D, DistribAmt_P), never for the property actually assigned.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub

    ''' <summary>
    ''' Leaves every field at its declared default and runs no distribution calculation.
    ''' </summary>
    Public Sub New()

    End Sub


    Public Sub New(ByVal dr As DataRow)
        ' The ID is read straight from the field, so a DBNull AssetLiabilityID makes the cast
        ' throw.
        Me.LiabilityID_ = CType(dr("AssetLiabilityID"), System.Guid)
        Me.UpdateDetailBO(dr)
        ' This runs after loading, so for the OlnyPart and EqualBoth options the DistribAmt_P
        ' read from the row is replaced by the computed value. Other options keep the stored
        ' one. IsDataChanged is cleared once loading and calculation are done.
        CalculateDistributionAmounts()
        Me.mbDataChanged = False
    End Sub

    ''' <summary>
    ''' A Nothing row is silently ignored. Columns read with CType, such as Description, TitleID and
    ''' EvalDate, must not hold DBNull, or the cast throws.
    ''' </summary>
    Private Sub UpdateDetailBO(ByVal dr As DataRow)
        If dr Is Nothing Then Exit Sub
        Try
            ' LoadingData is set for the duration of the load; Finally clears it even when a cast
            ' fails and the exception is rethrown.
            Me.LoadingData = True
            With Me
                ' Some values go through their setters, which set mbDataChanged and may trigger
                ' recalculation, while others are written straight to the backing fields.
                .GroupID = CType(dr.Item("GroupID"), Integer)
                .Description = CType(dr.Item("Description"), String)
                .Details_ = CType(dr.Item("Details"), String)
                .TitleID_ = CType(dr.Item("TitleID"), Integer)
                .Exempt_ = CType(dr.Item("Exempt"), Boolean)
                .Exclude_Debt_ = CType(dr.Item("NonMatrialExempt"), Boolean)
                .StatusID_ = CType(dr.Item("StatusID"), Integer)
                .EvalDate_ = CType(dr.Item("EvalDate"), String)
                ' TotalOwed_, SubToDistAmt_ and MonthlyPmt_ are assigned directly, so loading them
                ' neither syncs SubToDistAmt nor recalculates. A DBNull column leaves the field as
                ' Nothing.
                If dr.Item("TotalOwed") IsNot DBNull.Value Then
                    .TotalOwed_ = dr.Item("TotalOwed")
                End If
                If dr.Item("SubToDisAmt") IsNot DBNull.Value Then
                    .SubToDistAmt_ = dr.Item("SubToDisAmt")
                End If

                If dr.Item("CurrentValue") IsNot DBNull.Value Then
                    .MonthlyPmt_ = dr.Item("CurrentValue")
                End If


                ' DBNull.ToString is empty, so a null column becomes 0 rather than failing in
                ' CInt.
                If dr.Item("DistribPer_D").ToString.Trim.Length > 0 Then
                    .DistribPer_D = CInt(dr.Item("DistribPer_D"))
                Else
                    .DistribPer_D = 0
                End If

                ' Because each percentage setter rebalances the other, the P value read last wins.
                ' With a row holding D = 60 and P = 30, setting D gives P 40, then setting P to 30
                ' moves D to 70, leaving 70/30.
                If dr.Item("DistribPer_P").ToString.Trim.Length > 0 Then
                    .DistribPer_P = CInt(dr.Item("DistribPer_P"))
                Else
                    .DistribPer_P = 0
                End If

                ' The option is set before DistribAmt_D, so the recalculation that DistribAmt_D's
                ' setter triggers already uses the row's option.
                .DistributionOption = CInt(dr.Item("DistributionOptionID"))

                If dr.Item("DistribAmt_D").ToString.Trim.Length > 0 Then
                    .DistribAmt_D = dr.Item("DistribAmt_D")
                Else
                    .DistribAmt_D = 0
                End If

                ' This stored DistribAmt_P can be replaced when the constructor recalculates after
                ' loading.
                If dr.Item("DistribAmt_P").ToString.Trim.Length > 0 Then
                    .DistribAmt_P = CInt(dr.Item("DistribAmt_P"))
                Else
                    .DistribAmt_P = 0
                End If

                If dr.Item("DistribDebtMthlyAmt_D") IsNot DBNull.Value Then
                    .DistribDebtMthlyPayment_D = dr.Item("DistribDebtMthlyAmt_D")
                End If

                If dr.Item("DistribDebtMthlyAmt_P") IsNot DBNull.Value Then
                    .DistribDebtMthlyPayment_P = dr.Item("DistribDebtMthlyAmt_P")
                End If

                ' ToString turns a DBNull note into an empty string rather than throwing.
                .Notes = dr.Item("Notes").ToString
            End With
        Catch ex As Exception

            Throw
        Finally
            Me.LoadingData = False
        End Try
    End Sub

    ''' <summary>
    ''' While True, changing TotalOwed does not overwrite SubToDistAmt.
    ''' </summary>
    Public Property LoadingData() As Boolean
        Get
            Return Me.mbLoadingData
        End Get
        Set(ByVal value As Boolean)
            Me.mbLoadingData = value
        End Set
    End Property

    ''' <summary>
    ''' True after any setter has changed a value since the row constructor cleared it; callers
    ''' reset it themselves.
    ''' </summary>
    Public Property IsDataChanged() As Boolean
        Get
            Return Me.mbDataChanged
        End Get
        Set(ByVal value As Boolean)
            Me.mbDataChanged = value
        End Set
    End Property

    Public Property GroupID() As Integer
        Get
            Return GroupID_
        End Get
        Set(ByVal value As Integer)
            If GroupID_ <> value Then
                Me.mbDataChanged = True
                GroupID_ = value
            End If
        End Set
    End Property

    Public Property LiabilityID() As System.Guid
        Get
            Return LiabilityID_
        End Get
        Friend Set(ByVal Value As System.Guid)
            LiabilityID_ = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Description_
        End Get
        Set(ByVal value As String)
            ' VB's string <> treats Nothing and "" as equal, so switching between them does not
            ' mark a change.
            If Description_ <> value Then
                mbDataChanged = True
                Description_ = value
            End If
        End Set
    End Property

    Public Property Details() As String
        Get
            Return Details_
        End Get
        Set(ByVal value As String)
            If Details_ <> value Then
                Me.mbDataChanged = True
                Details_ = value
            End If

        End Set
    End Property

    Public Property TitleID() As Integer
        Get
            Return TitleID_
        End Get
        Set(ByVal value As Integer)
            If TitleID_ <> value Then
                Me.mbDataChanged = True
                TitleID_ = value
            End If
        End Set
    End Property

    Public Property StatusID() As Integer
        Get
            Return StatusID_
        End Get
        Set(ByVal value As Integer)
            If StatusID_ <> value Then
                Me.mbDataChanged = True
                StatusID_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting Exempt to True also zeroes SubToDistAmt through its setter, which recalculates the
    ''' distribution; setting it back to False leaves SubToDistAmt unchanged.
    ''' </summary>
    Public Property Exempt() As Boolean
        Get
            Return Exempt_
        End Get
        Set(ByVal value As Boolean)
            If Exempt_ <> value Then
                Me.mbDataChanged = True
                Exempt_ = value
                If Exempt_ Then
                    Me.SubToDistAmt = 0
                    NotifyPropertyChanged("SubToDistAmt")
                End If
            End If
        End Set
    End Property

    Public Property Exclude_Debt() As Boolean
        Get
            Return Exclude_Debt_
        End Get
        Set(ByVal value As Boolean)
            If Exclude_Debt_ <> value Then
                Me.mbDataChanged = True
                Exclude_Debt_ = value
            End If

        End Set
    End Property

    Public Property MonthlyPmt() As Object
        Get
            Return MonthlyPmt_
        End Get
        Set(ByVal value As Object)

            ' Nothing is not numeric and is refused below. A blank string is stored as that
            ' string, not as DBNull.
            If value Is DBNull.Value Or (TypeOf (value) Is String AndAlso String.IsNullOrEmpty(value.ToString.Trim)) Then
                ' If the field already holds DBNull nothing happens; otherwise the empty value is
                ' stored as given and the change is flagged.
                If MonthlyPmt_ IsNot DBNull.Value Then
                    MonthlyPmt_ = value
                    Me.mbDataChanged = True
                End If
            Else
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                End If

                ' When the current value is DBNull or a blank string, the new number is stored
                ' without the late-bound <> comparison.
                If MonthlyPmt_ Is DBNull.Value OrElse (TypeOf MonthlyPmt_ Is String AndAlso CStr(MonthlyPmt_).Trim.Length = 0) Then
                    MonthlyPmt_ = value
                    Me.mbDataChanged = True
                ElseIf MonthlyPmt_ <> value Then
                    MonthlyPmt_ = value
                    Me.mbDataChanged = True
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty and numeric rules as MonthlyPmt. Each change also copies the value into
    ''' SubToDistAmt unless LoadingData is True, then recalculates, so the calculation runs once
    ''' inside SubToDistAmt's setter and again here.
    ''' </summary>
    Public Property TotalOwed() As Object
        Get
            Return TotalOwed_
        End Get
        Set(ByVal value As Object)
            If value Is DBNull.Value Or (TypeOf (value) Is String AndAlso String.IsNullOrEmpty(value.ToString.Trim)) Then
                If TotalOwed_ IsNot DBNull.Value Then
                    TotalOwed_ = value
                    If Not mbLoadingData Then Me.SubToDistAmt = value
                    Me.mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            Else
                If Not IsNumeric(value) Then

                    Throw New Exception("Value must be numeric.")
                End If

                If TotalOwed_ Is DBNull.Value OrElse (TypeOf TotalOwed_ Is String AndAlso CStr(TotalOwed_).Trim.Length = 0) Then
                    TotalOwed_ = value
                    If Not mbLoadingData Then Me.SubToDistAmt = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                ElseIf TotalOwed_ <> value Then
                    TotalOwed_ = value
                    If Not mbLoadingData Then Me.SubToDistAmt = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty and numeric rules. Every change reruns CalculateDistributionAmounts, so under
    ''' OlnyPart DistribAmt_P follows this amount.
    ''' </summary>
    Public Property SubToDistAmt() As Object
        Get
            Return SubToDistAmt_
        End Get
        Set(ByVal value As Object)

            If value Is DBNull.Value Or (TypeOf (value) Is String AndAlso String.IsNullOrEmpty(value.ToString.Trim)) Then
                If SubToDistAmt_ IsNot DBNull.Value Then
                    SubToDistAmt_ = value

                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            Else
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                End If

                If SubToDistAmt_ Is DBNull.Value OrElse (TypeOf SubToDistAmt_ Is String AndAlso CStr(SubToDistAmt_).Trim.Length = 0) Then
                    SubToDistAmt_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                ElseIf SubToDistAmt_ <> value Then
                    SubToDistAmt_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    Public Property EvalDate() As String
        Get
            Return EvalDate_
        End Get
        Set(ByVal value As String)
            If EvalDate_ <> value Then
                Me.mbDataChanged = True
                EvalDate_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Keeps the pair summing to 100 when the new value is 100 or less: D = 30 sets P = 70, and P's
    ''' setter then computes D = 30, finds it unchanged and stops. A value above 100, such as 120,
    ''' leaves P alone and skips the recalculation.
    ''' </summary>
    Public Property DistribPer_D() As Integer
        Get
            Return DistribPer_D_
        End Get
        Set(ByVal value As Integer)
            If DistribPer_D_ <> value Then
                Me.mbDataChanged = True
                DistribPer_D_ = value
                If (100 - DistribPer_D_) >= 0 Then
                    DistribPer_P = 100 - DistribPer_D_
                    NotifyPropertyChanged("DistribPer_P")
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mirror of DistribPer_D. A negative value, such as -10, sets D to 110, whose setter then
    ''' finds 100 - 110 &lt; 0 and does not adjust P again.
    ''' </summary>
    Public Property DistribPer_P() As Integer
        Get
            Return DistribPer_P_
        End Get
        Set(ByVal value As Integer)
            If DistribPer_P_ <> value Then
                Me.mbDataChanged = True
                DistribPer_P_ = value
                If (100 - DistribPer_P_) >= 0 Then
                    DistribPer_D = 100 - DistribPer_P_
                    NotifyPropertyChanged("DistribPer_D")
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty and numeric rules as the other Object-typed amounts, and each change reruns
    ''' CalculateDistributionAmounts.
    ''' </summary>
    Public Property DistribDebtMthlyPayment_D() As Object
        Get
            Return DistribDebtMthlyPayment_D_
        End Get
        Set(ByVal value As Object)
            If value Is DBNull.Value Or (TypeOf (value) Is String AndAlso String.IsNullOrEmpty(value.ToString.Trim)) Then
                If DistribDebtMthlyPayment_D_ IsNot DBNull.Value Then
                    DistribDebtMthlyPayment_D_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            Else
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                End If

                If DistribDebtMthlyPayment_D_ Is DBNull.Value OrElse (TypeOf DistribDebtMthlyPayment_D_ Is String AndAlso CStr(DistribDebtMthlyPayment_D_).Trim.Length = 0) Then
                    DistribDebtMthlyPayment_D_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                ElseIf DistribDebtMthlyPayment_D_ <> value Then
                    DistribDebtMthlyPayment_D_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    Public Property DistribDebtMthlyPayment_P() As Object
        Get
            Return DistribDebtMthlyPayment_P_
        End Get
        Set(ByVal value As Object)

            If value Is DBNull.Value Or (TypeOf (value) Is String AndAlso String.IsNullOrEmpty(value.ToString.Trim)) Then
                If DistribDebtMthlyPayment_P_ IsNot DBNull.Value Then
                    DistribDebtMthlyPayment_P_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            Else
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                End If

                If DistribDebtMthlyPayment_P_ Is DBNull.Value OrElse (TypeOf DistribDebtMthlyPayment_P_ Is String AndAlso CStr(DistribDebtMthlyPayment_P_).Trim.Length = 0) Then
                    DistribDebtMthlyPayment_P_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                ElseIf DistribDebtMthlyPayment_P_ <> value Then
                    DistribDebtMthlyPayment_P_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Output of CalculateDistributionAmounts under OlnyPart and EqualBoth; a value set directly is
    ''' overwritten at the next recalculation under those options.
    ''' </summary>
    Public Property DistribAmt_P() As Integer
        Get
            Return DistribAmt_P_
        End Get
        Set(ByVal value As Integer)
            If DistribAmt_P_ <> value Then
                Me.mbDataChanged = True
                DistribAmt_P_ = value
            End If

        End Set
    End Property

    ''' <summary>
    ''' Input to CalculateDistributionAmounts. Changes follow the same empty and numeric rules and
    ''' rerun the calculation.
    ''' </summary>
    Public Property DistribAmt_D() As Object
        Get
            Return DistribAmt_D_
        End Get
        Set(ByVal value As Object)

            If value Is DBNull.Value Or (TypeOf (value) Is String AndAlso String.IsNullOrEmpty(value.ToString.Trim)) Then
                If DistribAmt_D_ IsNot DBNull.Value Then
                    DistribAmt_D_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            Else
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                End If

                If DistribAmt_D_ Is DBNull.Value OrElse (TypeOf DistribAmt_D_ Is String AndAlso CStr(DistribAmt_D_).Trim.Length = 0) Then
                    DistribAmt_D_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                ElseIf DistribAmt_D_ <> value Then
                    DistribAmt_D_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing the option recalculates at once; options other than OlnyPart and EqualBoth leave
    ''' DistribAmt_P as it is.
    ''' </summary>
    Public Property DistributionOption() As Integer
        Get
            Return DistributionOption_
        End Get
        Set(ByVal value As Integer)
            If DistributionOption_ <> value Then
                Me.mbDataChanged = True
                DistributionOption_ = value
                CalculateDistributionAmounts()
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            If Notes_ <> value Then
                Me.mbDataChanged = True
                Notes_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Derives DistribAmt_P from DistribAmt_D for the current option. The change flag is set
    ''' through DistribAmt_P's setter only when the value differs, but the notification is raised
    ''' either way.
    ''' </summary>
    Public Sub CalculateDistributionAmounts()


        ' The local DistribAmt_D shadows the property, so Me. is needed to read the property.
        Dim DistribAmt_D As Integer
        ' A DBNull or blank DistribAmt_D counts as 0. Otherwise CType rounds half to even, so 12.5
        ' becomes 12.
        If Me.DistribAmt_D.ToString().Trim().Length = 0 Then
            DistribAmt_D = 0
        Else
            DistribAmt_D = CType(Me.DistribAmt_D, Integer)
        End If

        Select Case Me.DistributionOption
            Case ElbeZa.CIS.Common.DistributionOption.OlnyPart
                ' The P share is the amount subject to distribution, converted by
                ' Common.GetAmount, minus the D amount.
                Me.DistribAmt_P = Common.GetAmount(Me.SubToDistAmt) - DistribAmt_D
                NotifyPropertyChanged("DistribAmt_P")
            Case ElbeZa.CIS.Common.DistributionOption.EqualBoth
                ' Treated as a split of 100: a D value of 40 gives P 60.
                Me.DistribAmt_P = 100 - DistribAmt_D
                NotifyPropertyChanged("DistribAmt_P")
        End Select

    End Sub

End Class
