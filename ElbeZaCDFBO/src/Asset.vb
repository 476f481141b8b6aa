' Keeps a fixed number of placeholder rows for each asset group in the inherited table.
' Construction fills every group up to its limit. Deleting a row adds a blank one to the same
' group so each group keeps its row count. Callers read a group through a view filtered on
' GroupID. The per-group limits live in private fields and are read through the default indexer.
Imports ElbeZa.CDF.Enum

Partial Public Class Asset
    Inherits AssetLiabilityBase

    ''' <summary>
    ''' Row limits per group. AddGroupRows uses them only to add missing rows and never trims a
    ''' group that already holds more.
    ''' </summary>
    Private RealEstateMaxRowAllowed As Integer = 6
    Private BankCDMaxRowAllowed As Integer = 6
    Private VehiclesMaxRowAllowed As Integer = 7
    Private TPPMaxRowAllowed As Integer = 9
    Private StocksAndBondsMaxRowAllowed As Integer = 7
    Private PensionRetirementPlansMaxRowAllowed As Integer = 7
    Private IRAsMaxRowAllowed As Integer = 4
    Private BusinessPartnerMaxRowAllowed As Integer = 5
    Private LifeInsuranceMaxRowAllowed As Integer = 5
    Private LoanReceivablesMaxRowAllowed As Integer = 4
    Private OthersMaxRowAllowed As Integer = 5

    Friend Sub New(ByVal Parent As CaseManager)
        MyBase.New(Parent)
        ' Pads every group as soon as the base has set up the table, so views see full groups from
        ' the start.
        CompleteAllGroupRows()
    End Sub

    ''' <summary>
    ''' The new row comes from the base AddNewRow, and only its GroupID is set here, which files it
    ''' under the given group for GetDataView.
    ''' </summary>
    Public Function AddNew(ByVal Group As CDFEnum.AssetGroup) As System.Data.DataRow
        Dim dr As System.Data.DataRow

        dr = AddNewRow()
        dr(colGroupID) = Group

        Return dr
    End Function

    ''' <summary>
    ''' Unknown IDs are ignored. The group is read before removal so that the blank replacement
    ''' lands in the same group, keeping its count at the limit, and the equivalent-effect total is
    ''' then recomputed.
    ''' </summary>
    Public Overrides Sub Delete(ID As System.Guid)
        Dim dr As System.Data.DataRow
        dr = DataTable.Rows.Find(ID)
        If Not dr Is Nothing Then
            Dim Group As CDFEnum.AssetGroup = dr(colGroupID)
            DeleteRow = True
            DataTable.Rows.Remove(dr)
            AddNew(Group)
            UpdateEquiEffectTotal()
        End If
    End Sub


    Public Function GetDataView(ByVal Group As CDFEnum.AssetGroup) As System.Data.DataView
        Dim FilterString As String = ""
        Dim dv As DataView = New DataView(Me.DataTable)
        ' The enum is cast to its integer so the filter compares numbers, for example "GroupID =
        ' 1".
        FilterString = "GroupID = " & CInt(Group)
        dv.RowFilter = FilterString

        Return dv
    End Function

    Public Function SummaryDataView() As System.Data.DataView
        Dim FilterString As String = ""
        Dim dv As DataView = New DataView(Me.DataTable)
        ' Filters on a newly generated GUID, so the view starts with no existing rows while
        ' staying bound to the table.
        FilterString = "AssetLiabilityID = '" & System.Guid.NewGuid.ToString & "'"
        dv.RowFilter = FilterString
        Return dv
    End Function

    Friend Overrides Sub CompleteAllGroupRows()
        Dim en As Integer
        ' Walks the enum values 1 to 11 by number, which assumes the groups are numbered
        ' consecutively from 1.
        For en = 1 To 11
            AddGroupRows(CType(en, CDFEnum.AssetGroup))
        Next
    End Sub

    Private Sub AddGroupRows(ByVal Group As CDFEnum.AssetGroup)
        Dim dv As System.Data.DataView
        Dim AddRowCount As Integer
        dv = GetDataView(Group)
        ' For example, RealEstate with 2 existing rows gives 6 - 2 = 4 new rows. A zero or
        ' negative result skips the loop.
        AddRowCount = Me.MaxGroupItemsAllowed(Group) - dv.Count
        For i As Integer = 1 To AddRowCount
            AddNew(Group)
        Next
        ' Lets pending window messages run between groups while rows are being added.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Default Friend ReadOnly Property MaxGroupItemsAllowed(ByVal Group As CDFEnum.AssetGroup) As Integer
        Get
            ' Stays 0 for any group not listed below, so such a group gets no padding rows.
            Dim _maxnumbersOfRowAllowed As Integer = 0

            Select Case Group
                Case CDFEnum.AssetGroup.RealEstate
                    _maxnumbersOfRowAllowed = RealEstateMaxRowAllowed
                Case CDFEnum.AssetGroup.BankCD
                    _maxnumbersOfRowAllowed = BankCDMaxRowAllowed
                Case CDFEnum.AssetGroup.Vehicles
                    _maxnumbersOfRowAllowed = VehiclesMaxRowAllowed
                Case CDFEnum.AssetGroup.TPP
                    _maxnumbersOfRowAllowed = TPPMaxRowAllowed
                Case CDFEnum.AssetGroup.StocksAndBonds
                    _maxnumbersOfRowAllowed = StocksAndBondsMaxRowAllowed
                Case CDFEnum.AssetGroup.PensionRetirementPlans
                    _maxnumbersOfRowAllowed = PensionRetirementPlansMaxRowAllowed
                Case CDFEnum.AssetGroup.IRAs
                    _maxnumbersOfRowAllowed = IRAsMaxRowAllowed
                Case CDFEnum.AssetGroup.BusinessPartner
                    _maxnumbersOfRowAllowed = BusinessPartnerMaxRowAllowed
                Case CDFEnum.AssetGroup.LifeInsurance
                    _maxnumbersOfRowAllowed = LifeInsuranceMaxRowAllowed
                Case CDFEnum.AssetGroup.LoanReceivables
                    _maxnumbersOfRowAllowed = LoanReceivablesMaxRowAllowed
                Case CDFEnum.AssetGroup.Others
                    _maxnumbersOfRowAllowed = OthersMaxRowAllowed
            End Select

            Return _maxnumbersOfRowAllowed
        End Get
    End Property

End Class
