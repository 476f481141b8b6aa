' Keeps liabilities as fixed-size groups of rows on the shared asset/liability table: construction
' fills each group to its maximum, and Delete swaps a removed row for a blank one in the same
' group, so group row counts stay unchanged. GetDataView returns one group's rows, used both for
' display and for counting.
Imports ElbeZa.CDF.Enum.CDFEnum

Public Class Liability
    Inherits AssetLiabilityBase

    Private MortgageMaxRowAllowed As Integer = 8
    Private OtherLTDMaxRowAllowed As Integer = 8
    Private RevolvingChargesMaxRowAllowed As Integer = 12
    Private OtherSTDMaxRowAllowed As Integer = 8

#Region " Constructors "

    Friend Sub New(ByVal Parent As CaseManager)
        MyBase.New(Parent)
        ' Field initializers run after MyBase.New, so the group maximums are already set when
        ' these rows are created.
        CompleteAllGroupRows()
    End Sub

#End Region

    Public Function AddNew(ByVal Group As LibilityGroup) As DataRow
        Dim dr As DataRow = MyBase.AddNewRow()
        dr(colGroupID) = Group
        Return dr
    End Function

    Public Overrides Sub Delete(ByVal ID As System.Guid)
        Dim dr As DataRow = DataTable.Rows.Find(ID)
        If Not dr Is Nothing Then
            ' The group is read before removal so the replacement lands in the same group; totals
            ' are recomputed because the removed amounts no longer count.
            Dim Group As LibilityGroup = dr(colGroupID)
            DeleteRow = True
            DataTable.Rows.Remove(dr)
            AddNew(Group)
            UpdateEquiEffectTotal()
        End If
    End Sub

#Region " DataView "

    Public Function GetDataView(ByVal Group As LibilityGroup) As DataView

        Dim Filter As String = ""
        Dim dv As DataView = New DataView(DataTable)
        ' The filter compares GroupID with the group's numeric value.
        Filter = "GroupID = " & Group
        dv.RowFilter = Filter

        Return dv

    End Function

#End Region

#Region " Complete Group Rows "

    Friend Overrides Sub CompleteAllGroupRows()

        Dim Index As Integer

        ' Passes the integers 1 through 4 as groups; a value matching none of the cases gets a
        ' maximum of 0 and no rows.
        For Index = 1 To 4
            AddGroupRows(Index)
        Next

    End Sub

    Private Sub AddGroupRows(ByVal Group As LibilityGroup)

        Dim Index As Integer
        Dim Total As Integer

        Dim dv As DataView = GetDataView(Group)
        ' Only the shortfall is added, so a group already at or above its maximum gets nothing.
        Total = MaxGroupItemsAllowed(Group) - dv.Count

        For Index = 1 To Total
            AddNew(Group)
        Next

    End Sub

#End Region

#Region " Max Rows in Group "

    Default Friend ReadOnly Property MaxGroupItemsAllowed(ByVal Group As LibilityGroup) As Integer
        Get
            Dim Max As Integer = 0

            Select Case Group
                Case LibilityGroup.Mortgage
                    Max = MortgageMaxRowAllowed
                Case LibilityGroup.OtherLTD
                    Max = OtherLTDMaxRowAllowed
                Case LibilityGroup.RevolvingCharges
                    Max = RevolvingChargesMaxRowAllowed
                Case LibilityGroup.OtherSTD
                    Max = OtherSTDMaxRowAllowed
            End Select

            Return Max
        End Get
    End Property

#End Region

End Class
