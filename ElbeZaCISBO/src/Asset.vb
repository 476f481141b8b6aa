' Keeps a case's assets as rows in a DataTable owned by the base class, and converts between those
' rows and AssetDetail, an editable object that raises change notifications. Asset creates, finds,
' filters, deletes and formats rows. An AssetDetail is loaded from a row through its DataRow
' constructor, and SaveToCache writes an edited AssetDetail back; if no row exists yet, it creates
' one and passes the new key back to the detail. Inside AssetDetail, property setters keep linked
' values in step: the two distribution percentages sum to 100, the subject-to-distribution amount
' follows the current value, and DistribAmt_P is recalculated whenever one of its inputs changes.
' Update commits pending row changes with AcceptChanges.
Imports System.Data
Imports ElbeZa.CIS.Common
Imports ElbeZa.CDF.Enum

''' <summary>
''' Rows are located with Rows.Find using a Guid, so the table's primary key must be the Guid
''' AssetLiabilityID column read back in SaveToCache.
''' </summary>
Public Class Asset
    Inherits AssetLiabilityBase

    Friend Sub New(ByVal Parent As CaseManager)
        MyBase.New(Parent)
    End Sub

    ''' <summary>
    ''' New rows start with the same split as a default AssetDetail: 50/50 percentages, the
    ''' percentage option and 50/50 amounts.
    ''' </summary>
    Public Function AddNew(ByVal Group As Common.AssetGroup) As DataRow
        Dim dr As DataRow = AddNewRow()
        dr("GroupID") = Group
        dr("DistribPer_D") = 50
        dr("DistribPer_P") = 50
        dr("DistributionOptionID") = DistributionType.Percentage
        dr("DistribAmt_D") = 50
        dr("DistribAmt_P") = 50
        Return dr
    End Function

    ''' <summary>
    ''' An ID that is not in the table is ignored, with no error and no data-changed notification.
    ''' </summary>
    Public Overrides Sub Delete(ByVal ID As Guid, ByVal CompleteGroup As Boolean)

        Dim dr As DataRow = DataTable.Rows.Find(ID)
        Dim Group As AssetGroup

        If dr IsNot Nothing Then

            Group = CType(dr("GroupID"), AssetGroup)

            ' DeleteRow is set before the row is removed and before OnDataChanged runs, so both
            ' steps see the flag.
            DeleteRow = True
            ' Rows.Remove detaches the row completely rather than marking it Deleted, so
            ' AcceptChanges and any change tracking no longer see it.
            DataTable.Rows.Remove(dr)

            OnDataChanged()

        End If

    End Sub

    ''' <summary>
    ''' Recomputes the stored subject-to-distribution amount from the row itself: 0 for exempt
    ''' assets, otherwise the current value. An unknown ID does nothing.
    ''' </summary>
    Public Overrides Sub UpdateDisturabtion(ByVal ID As Guid)

        Dim dr As DataRow = DataTable.Rows.Find(ID)
        If dr IsNot Nothing Then

            If CBool(dr("Exempt")) Then
                dr("SubToDisAmt") = 0
            Else
                dr("SubToDisAmt") = dr("CurrentValue")
            End If

            OnDataChanged()

        End If

    End Sub

    ''' <summary>
    ''' The enum is written as its integer, so group 3 gives the filter "GroupID = 3".
    ''' </summary>
    Public Overloads Function GetDataView(ByVal Group As Common.AssetGroup) As DataView

        Dim Filter As String = ""
        Dim dvMini As New DataView(DataTable)
        Filter = "GroupID = " & CInt(Group)
        dvMini.RowFilter = Filter
        Return dvMini

    End Function

    ''' <summary>
    ''' Returns every row, ordered by group, with no filter.
    ''' </summary>
    Public Overloads Function GetDataView() As DataView

        Dim Filter As String = ""
        Dim dvMini As New DataView(DataTable)
        dvMini.Sort = "GroupID"
        Return dvMini

    End Function

    ''' <summary>
    ''' After this, all rows report Unchanged, so any later save logic that depends on row state
    ''' sees no pending edits.
    ''' </summary>
    Public Sub Update()
        table_.AcceptChanges()
    End Sub

    ''' <summary>
    ''' DataLine is ByRef and its AssetID may be replaced, so callers keep the key of a newly
    ''' created row and later saves update that row instead of adding another.
    ''' </summary>
    Public Sub SaveToCache(ByRef DataLine As AssetDetail)

        Dim bDelete As Boolean
        Dim drAsset As DataRow = Nothing

        bDelete = False

        drAsset = table_.Rows.Find(DataLine.AssetID)
        If drAsset Is Nothing Then

            ' GroupID is written only when the row is created; for an existing row the group stays
            ' as it is even if DataLine.GroupID differs.
            drAsset = AddNewRow()
            drAsset("GroupID") = DataLine.GroupID
            DataLine.AssetID = CType(drAsset("AssetLiabilityID"), Guid)

        End If

        ' Every editable field is copied on each save, whether or not it changed, and
        ' DistributionOption goes into the DistributionOptionID column.
        With DataLine

            drAsset("Description") = .Description
            drAsset("Details") = .Details
            drAsset("TitleID") = .TitleID
            drAsset("Exempt") = .Exempt
            drAsset("StatusID") = .StatusID
            drAsset("EvalDate") = .EvalDate

            drAsset("DistribPer_D") = .DistribPer_D
            drAsset("DistribPer_P") = .DistribPer_P
            drAsset("DistributionOptionID") = .DistributionOption
            drAsset("DistribAmt_P") = .DistribAmt_P
            drAsset("DistribAmt_D") = .DistribAmt_D

            drAsset("CurrentValue") = .CurrentValue
            drAsset("SubToDisAmt") = .SubToDistAmt
            drAsset("Notes") = .Notes

        End With


    End Sub

    ''' <summary>
    ''' Status 3 and 2 print as words and take precedence over the amount, even when it is DBNull.
    ''' </summary>
    Friend Overrides Function GetPrintAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AssetLiabilityBase.AmountType) As String
        If StatusID = 3 Then Return "Unknown"
        If StatusID = 2 Then Return "TBD"

        If objAmount Is DBNull.Value Then Return ""
        ' CLng rounds to a whole number first, so 1234.6 prints as "$1,235". Negative values use
        ' the second, bracketed section of the pattern.
        Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
    End Function

    ''' <summary>
    ''' Dollar splits print as currency. Any other option prints the bare whole number, so 50 gives
    ''' "50".
    ''' </summary>
    Friend Overrides Function GetPrintAmount(ByVal objAmount As Object, ByVal type As Common.DistributionType) As String
        If objAmount Is DBNull.Value Then Return ""
        If type = DistributionType.Dollar Then Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
        Return CStr(CLng(objAmount))

    End Function

    ''' <summary>
    ''' Amounts for status 2 or 3 are saved as empty strings, and so are DBNull amounts. Anything
    ''' else is saved unformatted through ToString.
    ''' </summary>
    Friend Overrides Function GetSaveAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AssetLiabilityBase.AmountType) As String
        If StatusID = 2 Or StatusID = 3 Then Return ""

        If objAmount Is DBNull.Value Then Return ""
        Return objAmount.ToString

    End Function

    ''' <summary>
    ''' Builds a fresh two-column lookup table each call, with 11 categories keyed 1 to 11 in the
    ''' order shown.
    ''' </summary>
    Friend Overrides Function GetGroupCategoryList() As DataTable

        Dim dtCategory As New DataTable
        With dtCategory
            .Columns.Add("GroupID", Type.GetType("System.Int32"))
            .Columns.Add("Description", Type.GetType("System.String"))
        End With

        AddDataRow(dtCategory, "GroupID", 1, "Real Property")
        AddDataRow(dtCategory, "GroupID", 2, "Bank Accounts,CD’s")
        AddDataRow(dtCategory, "GroupID", 3, "Vehicles")
        AddDataRow(dtCategory, "GroupID", 4, "Tangible Personal Property")
        AddDataRow(dtCategory, "GroupID", 5, "Stocks and Bonds")
        AddDataRow(dtCategory, "GroupID", 6, "Pensions, Profit Sharing, Retirement Plan(s), 401k’s, etc.")
        AddDataRow(dtCategory, "GroupID", 7, "IRAs")
        AddDataRow(dtCategory, "GroupID", 8, "Businesses, Partnerships, Professional Practices")
        AddDataRow(dtCategory, "GroupID", 9, "Life Insurance (cash surrender value")
        AddDataRow(dtCategory, "GroupID", 10, "Loan Receivables")
        AddDataRow(dtCategory, "GroupID", 11, "Other (specify)")

        Return dtCategory

    End Function

End Class

''' <summary>
''' Holds an editable copy of one asset row for binding. Its setters set IsDataChanged only when a
''' value really changes, and they announce through PropertyChanged only the properties changed as a
''' side effect.
''' </summary>
Public Class AssetDetail
    Implements System.ComponentModel.INotifyPropertyChanged

    Private AssetID_ As Guid
    Private GroupID_ As Integer
    Private Description_ As String
    Private TitleID_ As Integer
    Private Exempt_ As Boolean

    Private Details_ As String
    ''' <summary>
    ''' CurrentValue, DistribAmt_D and SubToDistAmt are Object so they can hold DBNull or a blank
    ''' string as well as a number.
    ''' </summary>
    Private CurrentValue_ As Object

    Private EvalDate_ As String

    Private DistribPer_D_ As Integer
    Private DistribPer_P_ As Integer
    Private DistributionOption_ As Integer
    Private DistribAmt_D_ As Object
    Private DistribAmt_P_ As Integer
    Private SubToDistAmt_ As Object

    Private StatusID_ As Integer

    Private Notes_ As String
    Private mbDataChanged As Boolean
    Private mbLoadingData As Boolean

    ''' <summary>
    ''' Default split matches Asset.AddNew. CurrentValue_ and SubToDistAmt_ are not set here and
    ''' start as Nothing.
    ''' </summary>
    Public Sub New()

        AssetID_ = Guid.Empty
        Description_ = ""
        Details_ = ""
        EvalDate_ = ""

        DistribPer_D_ = 50
        DistribPer_P_ = 50
        DistributionOption_ = DistributionType.Percentage
        DistribAmt_D_ = 50
        DistribAmt_P_ = 50


        Notes_ = ""

        mbDataChanged = False
        mbLoadingData = False

    End Sub

    ''' <summary>
    ''' The same defaults are applied first, so any column UpdateDetailBO leaves untouched keeps its
    ''' default.
    ''' </summary>
    Public Sub New(ByVal dr As DataRow)

        AssetID_ = Guid.Empty
        Description_ = ""
        Details_ = ""
        EvalDate_ = ""

        DistribPer_D_ = 50
        DistribPer_P_ = 50
        DistributionOption_ = DistributionType.Percentage
        DistribAmt_D_ = 50
        DistribAmt_P_ = 50


        Notes_ = ""

        mbDataChanged = False
        mbLoadingData = False

        AssetID_ = CType(dr("AssetLiabilityID"), Guid)

        UpdateDetailBO(dr)

        ' Called again after loading so DistribAmt_P matches the loaded option and DistribAmt_D,
        ' whatever order the setters ran in.
        CalculateDistributionAmounts()

    End Sub

    ''' <summary>
    ''' Some fields are assigned through setters and some directly to the backing field. A setter
    ''' that sees a new value sets IsDataChanged, so a freshly loaded object can report changes.
    ''' </summary>
    Private Sub UpdateDetailBO(ByVal dr As DataRow)

        If dr Is Nothing Then Exit Sub

        Dim e As Exception

        With Me

            Try
                ' LoadingData stops the CurrentValue setter from overwriting SubToDistAmt while
                ' the row is being read.
                .LoadingData = True
                .GroupID = CInt(dr("GroupID"))
                ' CStr on a DBNull column throws, so Description, Details and EvalDate must hold
                ' values. Notes, read with ToString, may be DBNull.
                .Description = CStr(dr("Description"))
                .Details_ = CStr(dr("Details"))
                .TitleID_ = CInt(dr("TitleID"))
                .Exempt_ = CBool(dr("Exempt"))
                .StatusID_ = CInt(dr("StatusID"))
                .EvalDate_ = CStr(dr("EvalDate"))


                ' DBNull.ToString is empty, so DBNull and whitespace both count as blank and load
                ' as 0.
                If dr("DistribPer_D").ToString.Trim.Length > 0 Then
                    .DistribPer_D = CInt(dr("DistribPer_D"))
                Else
                    .DistribPer_D = 0
                End If

                ' The row's P value is applied last and wins. With D=60 and P=30, setting D first
                ' gives P=40; setting P=30 then forces D to 70, so the loaded split is 70/30.
                If dr("DistribPer_P").ToString.Trim.Length > 0 Then
                    .DistribPer_P = CInt(dr("DistribPer_P"))
                Else
                    .DistribPer_P = 0
                End If

                .DistributionOption = CInt(dr("DistributionOptionID"))


                If dr("DistribAmt_D").ToString.Trim.Length > 0 Then
                    .DistribAmt_D = dr("DistribAmt_D")
                Else
                    .DistribAmt_D = 0
                End If

                If dr("DistribAmt_P").ToString.Trim.Length > 0 Then
                    .DistribAmt_P = CInt(dr("DistribAmt_P"))
                Else
                    .DistribAmt_P = 0
                End If

                ' A blank CurrentValue or SubToDisAmt leaves the field unchanged, so after the
                ' DataRow constructor it stays Nothing.
                If dr("CurrentValue").ToString.Trim.Length > 0 Then
                    .CurrentValue_ = dr("CurrentValue")
                End If

                If dr("SubToDisAmt").ToString.Trim.Length > 0 Then
                    .SubToDistAmt = dr("SubToDisAmt")
                End If

                .Notes = CStr(dr("Notes").ToString)

            Catch e

                Throw
            Finally
                ' LoadingData is cleared even when a conversion throws, so later CurrentValue
                ' edits go back to updating SubToDistAmt.
                .LoadingData = False
            End Try

        End With

    End Sub

    ''' <summary>
    ''' Used only for values changed indirectly by another setter, so bound controls refresh those
    ''' fields.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
    End Sub


    Property IsDataChanged() As Boolean
        Get
            Return mbDataChanged
        End Get
        Set(ByVal Value As Boolean)
            mbDataChanged = Value
        End Set
    End Property

    Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal Value As Boolean)
            mbLoadingData = Value
        End Set
    End Property

    ''' <summary>
    ''' Like the other simple setters, this marks the object changed only on a real difference and
    ''' raises no PropertyChanged for itself.
    ''' </summary>
    Property GroupID() As Integer
        Get
            Return GroupID_
        End Get
        Set(ByVal Value As Integer)
            If GroupID_ <> Value Then
                mbDataChanged = True
                GroupID_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only code in the same assembly can set the key, as SaveToCache does after creating a row.
    ''' </summary>
    Property AssetID() As Guid
        Get
            Return AssetID_
        End Get
        Friend Set(ByVal Value As Guid)
            AssetID_ = Value
        End Set
    End Property

    Property Description() As String
        Get
            Return Description_
        End Get
        Set(ByVal Value As String)
            If Description_ <> Value Then
                mbDataChanged = True
                Description_ = Value
            End If
        End Set
    End Property

    Property Details() As String
        Get
            Return Details_
        End Get
        Set(ByVal Value As String)
            If Details_ <> Value Then
                mbDataChanged = True
                Details_ = Value
            End If
        End Set
    End Property

    Property TitleID() As Integer
        Get
            Return TitleID_
        End Get
        Set(ByVal Value As Integer)
            If TitleID_ <> Value Then
                mbDataChanged = True
                TitleID_ = Value
            End If
        End Set
    End Property

    Property Exempt() As Boolean
        Get
            Return Exempt_
        End Get
        Set(ByVal Value As Boolean)
            If Exempt_ <> Value Then
                mbDataChanged = True
                Exempt_ = Value
                ' Turning Exempt on zeroes SubToDistAmt, which also recalculates the split.
                ' Turning it off restores nothing.
                If Exempt_ Then
                    SubToDistAmt = 0
                    NotifyPropertyChanged("SubToDistAmt")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Blank means DBNull or a whitespace string. A blank value is stored only if the current value
    ''' is not already DBNull. A non-numeric value throws. Outside loading, each stored change is
    ''' copied into SubToDistAmt, which recalculates the split; a direct recalculation follows as
    ''' well.
    ''' </summary>
    Property CurrentValue() As Object
        Get
            Return CurrentValue_
        End Get
        Set(ByVal Value As Object)

            'Check for Blank values
            If Value Is DBNull.Value Or (TypeOf Value Is String AndAlso String.IsNullOrEmpty(Value.ToString.Trim)) Then
                If CurrentValue_ IsNot DBNull.Value Then
                    CurrentValue_ = Value
                    If Not mbLoadingData Then
                        SubToDistAmt = Value
                    End If
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            Else

                'chk if numeric
                If Not IsNumeric(Value) Then
                    Throw New Exception("Value must be numeric.")
                End If

                'check if data is null and assign if required
                If CurrentValue_ Is DBNull.Value OrElse (TypeOf CurrentValue_ Is String AndAlso CStr(CurrentValue_).Trim.Length = 0) Then
                    ' A blank stored value is replaced by any numeric value without comparison.
                    ' Otherwise the late-bound <> decides whether anything changed.
                    CurrentValue_ = Value
                    If Not mbLoadingData Then
                        SubToDistAmt = Value
                    End If
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                ElseIf CurrentValue_ <> Value Then
                    CurrentValue_ = Value
                    If Not mbLoadingData Then
                        SubToDistAmt = Value
                    End If
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If

            End If
        End Set
    End Property

    ''' <summary>
    ''' Same blank and numeric rules as CurrentValue, but nothing is mirrored. Each stored change
    ''' recalculates DistribAmt_P.
    ''' </summary>
    Property SubToDistAmt() As Object
        Get
            Return SubToDistAmt_
        End Get
        Set(ByVal Value As Object)

            'Check for blank Values
            If Value Is DBNull.Value Or (TypeOf Value Is String AndAlso String.IsNullOrEmpty(Value.ToString.Trim)) Then
                If SubToDistAmt_ IsNot DBNull.Value Then
                    SubToDistAmt_ = Value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            Else

                'chk if numeric
                If Not IsNumeric(Value) Then
                    Throw New Exception("Value must be numeric.")
                End If

                'check if data is null and assign if required
                If SubToDistAmt_ Is DBNull.Value OrElse (TypeOf SubToDistAmt_ Is String AndAlso CStr(SubToDistAmt_).Trim.Length = 0) Then
                    SubToDistAmt_ = Value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                Else
                    If SubToDistAmt_ <> Value Then
                        SubToDistAmt_ = Value
                        mbDataChanged = True
                        CalculateDistributionAmounts()
                    End If
                End If

            End If
        End Set
    End Property

    Property StatusID() As Integer
        Get
            Return StatusID_
        End Get
        Set(ByVal Value As Integer)
            If StatusID_ <> Value Then
                mbDataChanged = True
                StatusID_ = Value
            End If
        End Set
    End Property

    Property EvalDate() As String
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

    ''' <summary>
    ''' Setting D also sets P to 100-D through P's setter. That setter tries D=100-P, which is
    ''' unchanged, so the recursion stops. D=30 gives P=70. Above 100, for example D=120, P is left
    ''' alone and nothing is recalculated.
    ''' </summary>
    Property DistribPer_D() As Integer
        Get
            Return DistribPer_D_
        End Get
        Set(ByVal Value As Integer)
            If DistribPer_D_ <> Value Then
                mbDataChanged = True
                DistribPer_D_ = Value
                If 100 - DistribPer_D_ >= 0 Then
                    DistribPer_P = 100 - DistribPer_D_
                    NotifyPropertyChanged("DistribPer_P")
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mirror of DistribPer_D. P=25 sets D to 75, and P above 100 leaves D unchanged.
    ''' </summary>
    Property DistribPer_P() As Integer
        Get
            Return DistribPer_P_
        End Get
        Set(ByVal Value As Integer)
            If DistribPer_P_ <> Value Then
                mbDataChanged = True
                DistribPer_P_ = Value
                If 100 - DistribPer_P_ >= 0 Then
                    DistribPer_D = 100 - DistribPer_P_
                    NotifyPropertyChanged("DistribPer_D")
                    CalculateDistributionAmounts()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Has no recalculation and no notification of its own, because CalculateDistributionAmounts
    ''' writes it and then raises PropertyChanged itself.
    ''' </summary>
    Property DistribAmt_P() As Integer
        Get
            Return DistribAmt_P_
        End Get
        Set(ByVal Value As Integer)
            If DistribAmt_P_ <> Value Then
                mbDataChanged = True
                DistribAmt_P_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same blank and numeric rules as CurrentValue. Each stored change recalculates DistribAmt_P,
    ''' its complement.
    ''' </summary>
    Property DistribAmt_D() As Object
        Get
            Return DistribAmt_D_
        End Get
        Set(ByVal Value As Object)

            'Check for blank Values
            If Value Is DBNull.Value Or (TypeOf Value Is String AndAlso String.IsNullOrEmpty(Value.ToString.Trim)) Then
                If DistribAmt_D_ IsNot DBNull.Value Then
                    DistribAmt_D_ = Value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            Else

                'chk if numeric
                If Not IsNumeric(Value) Then
                    Throw New Exception("Value must be numeric.")
                End If


                'check if data is null and assign if required
                If DistribAmt_D_ Is DBNull.Value OrElse (TypeOf DistribAmt_D_ Is String AndAlso CStr(DistribAmt_D_).Trim.Length = 0) Then
                    DistribAmt_D_ = Value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                Else
                    If DistribAmt_D_ <> Value Then
                        DistribAmt_D_ = Value
                        mbDataChanged = True
                        CalculateDistributionAmounts()
                    End If
                End If

            End If

        End Set
    End Property

    ''' <summary>
    ''' Switching between dollar and percentage recalculates DistribAmt_P, because the same
    ''' DistribAmt_D is read differently.
    ''' </summary>
    Property DistributionOption() As Integer
        Get
            Return DistributionOption_
        End Get
        Set(ByVal Value As Integer)
            If DistributionOption_ <> Value Then
                mbDataChanged = True
                DistributionOption_ = Value
                CalculateDistributionAmounts()
            End If
        End Set
    End Property

    Property Notes() As String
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

    ''' <summary>
    ''' Derives DistribAmt_P from DistribAmt_D and the distribution option. The percentage fields
    ''' are not read here.
    ''' </summary>
    Public Sub CalculateDistributionAmounts()

        Dim DAD As Integer
        ' A blank DistribAmt_D, including DBNull, counts as 0.
        If DistribAmt_D.ToString.Trim.Length = 0 Then
            DAD = 0
        Else
            DAD = CType(DistribAmt_D, Integer)
        End If

        Select Case DistributionOption

            Case DistributionType.Dollar
                ' In dollar mode P gets whatever the subject amount leaves after D. If GetAmount
                ' yields 10000 and DistribAmt_D is 4000, DistribAmt_P becomes 6000.
                DistribAmt_P = Common.GetAmount(Me.SubToDistAmt) - DAD
                NotifyPropertyChanged("DistribAmt_P")

            Case DistributionType.Percentage
                ' In percentage mode, DistribAmt_D of 30 gives DistribAmt_P of 70. Any other
                ' option leaves DistribAmt_P unchanged.
                DistribAmt_P = 100 - DAD
                NotifyPropertyChanged("DistribAmt_P")

        End Select

    End Sub

    ''' <summary>
    ''' Raised only through NotifyPropertyChanged.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
End Class
