' Shared GUI helpers. They apply a standard read-only look to an UltraGrid and copy row values
' while skipping primary-key columns. They also check the default email settings and send a
' "DefaultSettings" message to the "ElbeZa.HUD.Application" plugin.
Imports Infragistics.Win.UltraWinGrid
Imports System
Imports System.Drawing
Imports Microsoft.VisualBasic

Module Main

    ''' <summary>
    ''' Makes the grid read-only, with a click on any cell selecting that single row and header
    ''' clicks sorting on several columns. Rows alternate in light blue, and columns are auto-sized
    ''' to all rows in the band, then resized to fit the grid width.
    ''' </summary>
    Public Sub InitGrid(ByRef grid_ As UltraGrid)
        With grid_.DisplayLayout
            With .Override
                ' Editing
                .AllowAddNew = AllowAddNew.No
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = CType(3, Infragistics.Win.TextTrimming)
                'Select Type
                .SelectTypeCell = SelectType.None
                .SelectTypeCol = SelectType.None
                .SelectTypeRow = SelectType.Single
                ' click cell selects the row
                .CellClickAction = CellClickAction.RowSelect
                ' Click header will sort records
                .HeaderClickAction = HeaderClickAction.SortMulti
                ' Margins
                .CellPadding = 3
                ' Allow To user resize colunms
                .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
                ' No row selectors
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .RowAlternateAppearance.BackColor = System.Drawing.Color.LightBlue
                .RowSizing = RowSizing.AutoFree
            End With
            .AutoFitStyle = AutoFitStyle.ResizeAllColumns
            'set background color to white
            .Appearance.BackColor = System.Drawing.Color.White
        End With
    End Sub
    ''' <summary>
    ''' Skipping key columns keeps the destination row's own key values, avoiding a duplicate key
    ''' when both rows belong to one table. The destination must have a column for every source
    ''' column name, or Item throws.
    ''' </summary>
    Sub CopyRowDataToNewRow(ByVal SourceRow As DataRow, ByVal DestinationRow As DataRow)
        If SourceRow Is Nothing Then Exit Sub
        For Each Column As DataColumn In SourceRow.Table.Columns
            If Not IsPrimaryKey(Column.ColumnName, SourceRow.Table) Then
                DestinationRow.Item(Column.ColumnName) = SourceRow.Item(Column.ColumnName)
            End If
        Next
    End Sub
    Private Function IsPrimaryKey(ByVal ColName As String, ByVal dt As DataTable) As Boolean
        Dim PKcols As DataColumn()
        PKcols = dt.PrimaryKey
        ' A table without a primary key returns an empty array whose upper bound is -1, so the
        ' loop never runs and the function returns False. The name comparison is case-sensitive.
        For i As Integer = 0 To PKcols.GetUpperBound(0)
            If String.Compare(PKcols(i).ColumnName, ColName) = 0 Then Return True
        Next
        Return False
    End Function

    Friend Function IsEmailSettingsValid() As Boolean
        Dim defaultSettings As New BO.DefaultSettings
        Dim defaultEmail As BO.DefaultEmail = defaultSettings.EmailSettings
        Return defaultEmail.IsSettingsValid()
    End Function
    Friend Sub ShowDefaultSettings()
        Dim pl As Plugin = Registrar.Instance().GetPlugin("ElbeZa.HUD.Application")
        Dim settingitem As New Item("DefaultSettings", "DefaultSettings")
        settingitem.Tag = "DefaultSettings"
        pl.SendMessage("DefaultSettings", settingitem)
    End Sub
End Module
