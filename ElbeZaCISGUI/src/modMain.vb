' Sets up Infragistics grids and manages arrow-key movement between rows while a cell is being
' edited, and checks that the time worksheet module is licensed. InitGrid prepares editable grids
' and InitReadOnlyGrid prepares browse-only grids. GridKeyDown and GridKeyUp work as a pair
' through a shared module-level flag, so a grid must route both key events here for editing to
' resume on the new row. ValidateCISWorksheetMagicVersion throws when the license check fails.
#Region " Imports "

Imports System.Data
Imports ElbeZa.CIS.DAO
Imports ElbeZa.CIS.BO
Imports ElbeZa.Utility
Imports ElbeZa.CIS.GUI.CISTimer
Imports ElbeZa.CIS.GUI.CISTimeDetail
#End Region

Module modMain

#Region " Private Members "

    ''' <summary>
    ''' GridKeyDown sets this after leaving edit mode, and GridKeyUp clears it and re-enters edit
    ''' mode. One flag serves every grid, so it relies on each KeyDown being followed by its KeyUp.
    ''' </summary>
    Private PutBackInEditMode As Boolean = False

#End Region

#Region " Procedures "

    ''' <summary>
    ''' Used for editable grids. Rows cannot be added or deleted, a header click selects the column,
    ''' and the last column stretches to fill the width.
    ''' </summary>
    Public Sub InitGrid(ByRef grid_ As Infragistics.Win.UltraWinGrid.UltraGrid)
        With grid_.DisplayLayout
            With .Override
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
                .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
                .CellPadding = 0
                .ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowAlternateAppearance.BackColor = Color.LightBlue
            End With
            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
            .Appearance.BackColor = Color.White
        End With
    End Sub

    ''' <summary>
    ''' Used for browse-only grids. Editing is off, a click on any cell selects that single row,
    ''' header clicks sort on several columns, and all columns resize to fit.
    ''' </summary>
    Public Sub InitReadOnlyGrid(ByRef grid_ As Infragistics.Win.UltraWinGrid.UltraGrid)
        With grid_.DisplayLayout

            With .Override
                .AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter

                .SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
                .SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
                .SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
                .CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti

                .CellPadding = 0
                .ColumnAutoSizeMode = Infragistics.Win.UltraWinGrid.ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .RowAlternateAppearance.BackColor = SystemColors.InactiveCaptionText
            End With

            .AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
            .Appearance.BackColor = Color.White

        End With
    End Sub

    ''' <summary>
    ''' On Up or Down in an editing cell, this leaves edit mode so the grid can move to the next
    ''' row. For a dropdown-list cell it does so only while the list is closed, so the arrows still
    ''' step through an open list. Errors are ignored.
    ''' </summary>
    Friend Sub GridKeyDown(ByVal grid_ As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal sender As Object, ByVal e As KeyEventArgs)
        Try
            If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) AndAlso Not grid_.ActiveCell Is Nothing Then
                If grid_.ActiveCell.IsInEditMode Then
                    If grid_.ActiveCell.StyleResolved = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList Then
                        If Not grid_.ActiveCell.DroppedDown Then
                            PutBackInEditMode = True
                            grid_.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                        End If
                    Else
                        PutBackInEditMode = True
                        grid_.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.ExitEditMode)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This puts the newly active cell into edit mode. The flag is cleared first, so it is reset
    ''' even if entering edit mode throws.
    ''' </summary>
    Friend Sub GridKeyUp(ByVal grid_ As Infragistics.Win.UltraWinGrid.UltraGrid, ByVal sender As Object, ByVal e As KeyEventArgs)
        Try
            If PutBackInEditMode Then
                PutBackInEditMode = False
                grid_.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.EnterEditMode)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This asks the licensing component whether the time worksheet module is valid and throws on
    ''' failure, which halts the caller.
    ''' </summary>
    Friend Sub ValidateCISWorksheetMagicVersion()
        Dim key As CISKey.clsMain = Nothing
        Dim enum_ As CISKey.clsMain.CISModules
        Dim bValid As Boolean = False

        If key Is Nothing Then
            key = New CISKey.clsMain
        End If

        enum_ = CISKey.clsMain.CISModules.TimeWorksheet


        bValid = key.IsPracticeValid(enum_, "", "", False)
        If Not bValid Then
            Throw New Exception("Worksheet Magic module is not licensed. Contact Brightline Systems.")
        End If
    End Sub

#End Region

End Module
