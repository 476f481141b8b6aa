' Supplies the two concrete parties, a payor and a receiver, which differ only in how they write
' the federal itemized deduction into the shared FederalItemizedDeductions row. Each writes
' FED.TotalItemizedDeduction into its own value column, but only when that row has a value for
' that party's state column.
Imports ElbeZa.CDF.Enum.CDFEnum
Imports System.Data.SqlServerCe
<Serializable()> _
Public Class PartyPayor
    Inherits PartyBase

    Public Sub New(ByVal Parent As CaseManager)
        MyBase.New(Parent)
    End Sub

    Friend Overrides Sub UpdateFIDItemData()
      
        Dim FIDItemDRV As DataRowView = CaseManager.DataItemsObject.GetDataItemRow(DataItems.DataItem.FederalItemizedDeductions)
        If FIDItemDRV IsNot Nothing Then
            ' When PayorState is null, the payor's column keeps its old value.
            If Not FIDItemDRV.Row.IsNull("PayorState") Then
                FIDItemDRV.Item(GetColumnName) = FED.TotalItemizedDeduction
            End If
        End If


    End Sub
End Class

<Serializable()> _
Public Class PartyReceiver
    Inherits PartyBase

    Public Sub New(ByVal Parent As CaseManager)
        MyBase.New(Parent)
    End Sub

    Friend Overrides Sub UpdateFIDItemData()

        Dim FIDItemDRV As DataRowView = CaseManager.DataItemsObject.GetDataItemRow(DataItems.DataItem.FederalItemizedDeductions)
        If FIDItemDRV IsNot Nothing Then
            ' This mirrors the payor, but it is gated on ReceiverState.
            If Not FIDItemDRV.Row.IsNull("ReceiverState") Then
                FIDItemDRV.Item(GetColumnName) = FED.TotalItemizedDeduction
            End If
        End If

    End Sub
End Class
