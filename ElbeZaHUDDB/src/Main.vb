' Shared helpers for the HUD screens: column width constants, the group type enum, a routine that
' sets up an UltraGrid as read-only with single-row selection and multi-column sorting, and a
' helper that escapes single quotes for SQL string literals.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Module Main

#Region " Enums & Consts "

    Friend Const GridDateColWidth As Integer = 90
    Friend Const FilterComboWidth As Integer = 75

    ''' <summary>
    ''' Members start at 1, so an unset GroupType variable holds 0 and matches no named value.
    ''' </summary>
    Public Enum GroupType
        CaseLog = 1
        Contact = 2
        MainTaskList = 3
        PurchaseTaskList = 4
        RefinanceTaskList = 5
    End Enum

#End Region

#Region " Methods "

#Region " InitGrid "

    Public Sub InitGrid(ByRef grid_ As UltraGrid)
        With grid_.DisplayLayout
            With .Override
                .AllowAddNew = AllowAddNew.No
                .AllowDelete = DefaultableBoolean.False
                .AllowUpdate = DefaultableBoolean.False
                .CellAppearance.TextTrimming = TextTrimming.EllipsisCharacter
                .SelectTypeCell = SelectType.None
                .SelectTypeCol = SelectType.None
                .SelectTypeRow = SelectType.Single

                ' Clicking any cell selects its whole row, which matches the single-row selection
                ' set above.
                .CellClickAction = CellClickAction.RowSelect
                .HeaderClickAction = HeaderClickAction.SortMulti

                .CellPadding = 3

                .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand

                .RowSelectors = DefaultableBoolean.True
                .RowAlternateAppearance.BackColor = Color.LightBlue
                .RowSizing = RowSizing.AutoFree
            End With

            .Scrollbars = Scrollbars.Both

            .AutoFitStyle = AutoFitStyle.ResizeAllColumns
            .Appearance.BackColor = Color.White
        End With
    End Sub

#End Region

#Region " FixSQLStrVariable "

    Public Function FixSQLStrVariable(ByVal Value As String) As String
        ' If there is no quote, the input is returned unchanged. Otherwise each quote is doubled,
        ' so O'Brien becomes O''Brien. A Nothing value throws here.
        If Not Value.IndexOf("'") > -1 Then Return Value
        Return Value.Replace("'", "''")
    End Function

#End Region

#End Region

End Module
