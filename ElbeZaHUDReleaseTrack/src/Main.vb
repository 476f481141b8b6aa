' Holds helpers shared by the release-track forms. SaveFile sends a save request to the
' "ElbeZa.HUD.Application" plugin found through the registrar, and InitGrid gives an UltraGrid a
' common read-only, row-selecting layout.
Option Strict On
Option Explicit On 

Imports ElbeZa.Registrar
Imports ElbeZa.Plugin
Imports Infragistics.Win.UltraWinGrid

Friend Module Main

    Friend Const EncryptDecryptKey As String = "YOUR_ENCRYPTION_KEY"

    Friend Sub SaveFile()
        ' The plugin is found by name on the registrar singleton; the request is a "SaveFile"
        ' message carrying an item built with "ValidateRT" as both constructor arguments and as
        ' its Tag.
        Dim p As ElbeZa.Plugin = ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Application")
        Dim item1 As New ElbeZa.Item("ValidateRT", "ValidateRT")
        item1.Tag = "ValidateRT"
        p.SendMessage("SaveFile", item1)
        ' Restores the default cursor after the message is sent.
        Cursor.Current = Cursors.Default
    End Sub

#Region "Init UltraGrid"
    Friend Sub InitGrid(ByRef grid_ As UltraGrid)
        ' Users cannot add, delete or edit rows; clicking any cell selects its whole row, and
        ' header clicks can sort on several columns.
        With grid_.DisplayLayout
            With .Override
                .AllowAddNew = AllowAddNew.No
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
                .SelectTypeCell = SelectType.None
                .SelectTypeCol = SelectType.None
                .SelectTypeRow = SelectType.Single
                .CellClickAction = CellClickAction.RowSelect
                .HeaderClickAction = HeaderClickAction.SortMulti
                .CellPadding = 3
                .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .RowAlternateAppearance.BackColor = Color.LightBlue
                .RowSizing = RowSizing.AutoFixed
            End With
            .AutoFitStyle = AutoFitStyle.ResizeAllColumns
            .Appearance.BackColor = Color.White
        End With
    End Sub
#End Region

End Module
