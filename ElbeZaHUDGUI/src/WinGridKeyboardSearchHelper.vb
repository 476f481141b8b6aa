Imports Infragistics.Win.UltraWinGrid

Namespace Global.ElbeZa

    ''' <summary>
    ''' Typing in a grid that is not editing moves to the first row whose sorted column (or, with
    ''' no sorted column, first visible column) starts with the letters typed; letters typed within
    ''' a second of each other add up to one search text.
    ''' </summary>
    Public Class WinGridKeyboardSearchHelper

#Region " Fields "
        Private WithEvents grid_ As UltraGrid
        Private searchText_ As String = ""
        Private lastKey_ As DateTime = DateTime.MinValue
#End Region

        Public Sub New(ByVal Grid As UltraGrid)
            grid_ = Grid
        End Sub

        Private Sub grid__KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles grid_.KeyPress
            If grid_.ActiveCell IsNot Nothing AndAlso grid_.ActiveCell.IsInEditMode Then Return
            If Char.IsControl(e.KeyChar) Then Return
            If DateTime.Now.Subtract(lastKey_).TotalSeconds > 1 Then searchText_ = ""
            lastKey_ = DateTime.Now
            searchText_ &= e.KeyChar
            Dim Column As UltraGridColumn = SearchColumn()
            If Column Is Nothing Then Return
            For Each Row As UltraGridRow In grid_.Rows
                If Row.Cells(Column.Key).Text.StartsWith(searchText_, StringComparison.CurrentCultureIgnoreCase) Then
                    grid_.ActiveRow = Row
                    e.Handled = True
                    Exit For
                End If
            Next
        End Sub

        Private Function SearchColumn() As UltraGridColumn
            If grid_.DisplayLayout.Bands.Count = 0 Then Return Nothing
            Dim Band As UltraGridBand = grid_.DisplayLayout.Bands(0)
            If Band.SortedColumns.Count > 0 Then Return Band.SortedColumns(0)
            For Each Column As UltraGridColumn In Band.Columns
                If Not Column.Hidden Then Return Column
            Next
            Return Nothing
        End Function

    End Class

End Namespace
