' Keeps the asset rows of a case in the DataTable inherited from AssetDebtBase, split into nine
' groups by GroupID, and pads each group with blank rows up to a per-group minimum. Construction
' pads every group. Deleting a row or moving an asset to another category removes blank rows and
' pads the group again. SaveToCache copies an AssetDetail into its row; when the category changes
' it replaces the row with a new one and carries the end note over to the new ID. How amounts are
' printed and saved depends on StatusID, where 2 and 3 suppress the amount.
Imports System.Data
Imports ElbeZa.SupportAZ.Common

Public Class Asset : Inherits AssetDebtBase

    ''' <summary>
    ''' Minimum row counts for each group, read only through MinGroupItemsRequired; changing one
    ''' changes how many rows CompleteGroupRows keeps in that group.
    ''' </summary>
    Private BankCDMinRowReq As Integer = 4
    Private StocksAndBondsMinRowReq As Integer = 5
    Private LifeInsuranceMinRowReq As Integer = 3
    Private VehiclesMinRowReq As Integer = 4
    Private TPPMinRowReq As Integer = 5
    Private RealEstateMinRowReq As Integer = 4
    Private PensionRetirementPlansMinRowReq As Integer = 4
    Private BusinessPartnerMinRowReq As Integer = 4
    Private OthersMinRowReq As Integer = 4
    Private Manager_ As CaseManager

    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
        Manager_ = Manager
        ' Runs after the base constructor, so every group starts with at least its minimum number
        ' of rows.
        CompleteAllGroupRows()
    End Sub

    Public Function AddNew(ByVal Group As AssetGroup) As DataRow

        Dim dRow As DataRow

        ' The GroupID is set after AddNewRow returns, so filtered views pick the row up by its
        ' group from then on.
        dRow = AddNewRow()
        dRow.Item("GroupID") = Group
        Return dRow
    End Function

    Public Overrides Sub Delete(ByVal ID As System.Guid, ByVal CompleteGroup As Boolean)
        ' Rows.Find searches by the table's primary key; an ID that matches no row is ignored and
        ' raises no change event.
        Dim droprow As DataRow = DataTable.Rows.Find(ID)
        If droprow Is Nothing Then Exit Sub
        ' The group is read before the row is removed so it can be padded again afterwards.
        Dim Group As AssetGroup = CInt(droprow.Item("GroupID"))
        DeleteRow = True
        DataTable.Rows.Remove(droprow)

        ' Callers that remove several rows or pad the group themselves pass False, so
        ' CompleteGroupRows does not run once per removed row.
        If CompleteGroup Then
            CompleteGroupRows(Group)
        End If
        OnDataChanged()
    End Sub

    Public Sub Update()
        ' AcceptChanges only commits pending row edits inside table_; nothing is written elsewhere
        ' here.
        table_.AcceptChanges()
    End Sub

    Public Function GetDataView(ByVal Group As AssetGroup) As DataView

        Dim sVal As String = ""
        Dim dview As New DataView(DataTable)
        ' The filter compares against the enum's integer value; for a group whose value is 3 the
        ' filter is "GroupID = 3".
        sVal = "GroupID = " & CInt(Group)
        dview.RowFilter = sVal
        Return dview
    End Function

    Public Function GetDataView() As DataView

        Dim sVal As String = ""
        Dim dview As New DataView(DataTable)
        ' Unfiltered view sorted by GroupID, so rows of the same group come out together.
        dview.Sort = "GroupID"
        Return dview
    End Function

    Friend Overrides Sub CompleteAllGroupRows()
        Dim I As Integer

        ' Groups are visited as the integers 1 to 9; an integer that matches no case in
        ' MinGroupItemsRequired gets a minimum of 0, so its group gets no padding.
        For I = 1 To 9
            CompleteGroupRows(CType(I, AssetGroup))
        Next
    End Sub

    Private Sub CompleteGroupRows(ByVal Group As AssetGroup)
        Dim RowsNeeded As Integer
        Dim dView As DataView
        Dim I As Integer

        ' Blank rows are removed first so that only filled rows are counted. With a minimum of 4,
        ' two filled rows and three blank ones become two filled rows plus two new blank rows. If
        ' the filled rows already exceed the minimum, RowsNeeded is zero or negative and the loop
        ' adds nothing.
        RemoveEmptyRows(Group)
        dView = GetDataView(Group)
        RowsNeeded = Me.MinGroupItemsRequired(Group) - dView.Count

        For I = 1 To RowsNeeded
            AddNew(Group)
        Next
    End Sub

    Friend Sub RemoveEmptyRows(ByVal Group As AssetGroup)

        Dim FilterView As DataView = GetDataView(Group)
        Dim dRow As DataRow
        Dim rView As DataRowView

        For Each rView In FilterView
            dRow = rView.Row

            If IsBlankRow(dRow) Then
                ' Deletes with CompleteGroup False, so Delete does not call back into
                ' CompleteGroupRows while that method is clearing the group.
                Delete(dRow.Item("AssetDebtID"), False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps each group to its minimum row count; a group not listed returns 0.
    ''' </summary>
    Private ReadOnly Property MinGroupItemsRequired(ByVal Group As AssetGroup) As Integer
        Get
            Dim I As Integer = 0
            Select Case Group
                Case AssetGroup.BanksOrCDsMMA
                    I = BankCDMinRowReq
                Case AssetGroup.StocksBonds
                    I = StocksAndBondsMinRowReq
                Case AssetGroup.LifeInsurance
                    I = LifeInsuranceMinRowReq
                Case AssetGroup.PensionRetirementPlans
                    I = PensionRetirementPlansMinRowReq
                Case AssetGroup.RealEstate
                    I = RealEstateMinRowReq
                Case AssetGroup.BusinessPartnershipCorporation
                    I = BusinessPartnerMinRowReq
                Case AssetGroup.Vehicles
                    I = VehiclesMinRowReq
                Case AssetGroup.TangiblePersonalProperty
                    I = TPPMinRowReq
                Case AssetGroup.Others
                    I = OthersMinRowReq
            End Select
            Return I
        End Get
    End Property

    ''' <summary>
    ''' Status 3 prints "Unknown" and status 2 prints "TBD"; any other status prints the amount
    ''' rounded to whole dollars, and Type is not read. For example, 1234.6 becomes 1235 and prints
    ''' "$1,235", and -1500 uses the second format section and prints "($-1,500)".
    ''' </summary>
    Friend Overrides Function GetPrintAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AmountType) As String

        If StatusID = 3 Then
            Return "Unknown"
        ElseIf StatusID = 2 Then
            Return "TBD"
        Else

            If objAmount Is System.DBNull.Value Then
                Return ""
            Else
                Return Format(CLng(objAmount), "$#,##0;($-#,##0)")
            End If
        End If
    End Function

    Friend Overrides Function GetSaveAmount(ByVal objAmount As Object, ByVal StatusID As Integer, ByVal Type As AmountType) As String

        'on version 2.0 if status of income is either unknown or TBD
        'no value is saved in the db
        If (StatusID = 2) Or (StatusID = 3) Then
            Return ""

        Else
            ' For any other status, DBNull saves as an empty string and anything else saves as its
            ' ToString text.
            If objAmount Is System.DBNull.Value Then
                Return ""
            Else
                Return objAmount.ToString
            End If
        End If
    End Function


    ''' <summary>
    ''' Overload without a status: DBNull saves as an empty string and anything else saves as its
    ''' ToString text.
    ''' </summary>
    Friend Overrides Function GetSaveAmount(ByVal objAmount As Object) As String

        If objAmount Is System.DBNull.Value Then
            Return ""
        Else
            Return objAmount.ToString
        End If
    End Function

    Public Sub SaveToCache(ByRef DataLine As AssetDetail)

        Dim NewCategory As Boolean = False
        Dim Note As String
        Dim drow As DataRow = Nothing
        Dim CategoryID As AssetGroup

        ' The row is found by DataLine.AssetID; if no row has that ID, nothing is saved.
        drow = table_.Rows.Find(DataLine.AssetID)
        If drow Is Nothing Then
            Exit Sub
        End If

        NewCategory = False
        ' The note is read before any change, because a category move deletes the note stored
        ' under the old ID.
        Note = Manager_.EndNotes.GetNote(DataLine.AssetID.ToString)

        With DataLine

            CategoryID = drow("GroupID")
            ' On a category change the old row is deleted without padding and a new row is added
            ' in the new group, so the asset gets a new AssetDebtID and its note is stored again
            ' under that ID. All the fields below are then written into the new row.
            If drow("GroupID") <> .Category Then

                NewCategory = True
                Delete(drow("AssetDebtID"), False)
                drow = AddNew(.Category)
                Manager_.EndNotes.Delete(DataLine.AssetID.ToString)
                Manager_.EndNotes.Update(drow("AssetDebtID").ToString, Note)
            End If

            drow("GroupID") = .Category
            drow("Description") = .Description
            drow("TitleID") = .Ownership
            drow("Exempt") = .Exempt
            drow("Reason") = .ReasonForExclusion
            drow("NameOfOwners") = .NameOfOwners

            drow("StatusID") = .Status
            drow("EvalDate") = .EvalDate
            drow("DistributionOptionID") = .DistributionOption

            ' CurrentValue, NetValue and DistribAmt_H are written only when the source is not
            ' DBNull, so a null keeps the value already in the row; DistribAmt_W is always
            ' written.
            If .GrossValue IsNot System.DBNull.Value Then drow("CurrentValue") = .GrossValue
            If .NetValue IsNot System.DBNull.Value Then drow("NetValue") = .NetValue

            drow("DistribPer_H") = .DistribPer_H
            drow("DistribPer_W") = .DistribPer_W
            If .DistribAmt_H IsNot System.DBNull.Value Then drow("DistribAmt_H") = .DistribAmt_H

            drow("DistribAmt_W") = .DistribAmt_W

            drow("Notes") = .Notes

            ' CategoryID still holds the group read before the move, so the old group is topped up
            ' after losing a row and the new group has its blank rows trimmed back to its minimum.
            If NewCategory Then
                CompleteGroupRows(CategoryID)
                CompleteGroupRows(CType(.Category, AssetGroup))
            End If
        End With
    End Sub
End Class
