Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports ElbeZa.CDF.BO
Imports ElbeZa.CDF.Enum

Module modMain

#Region " Fields "

    ''' <summary>
    ''' Set on key down and cleared on the next key up. It is module-wide, so every grid that routes
    ''' its keys here shares it.
    ''' </summary>
    Private PutBackInEditMode As Boolean = False

#End Region

#Region " Methods "

#Region " Public "

    Public Sub InitGrid(ByRef grid_ As UltraGrid)
        With grid_.DisplayLayout
            With .Override
                .AllowAddNew = AllowAddNew.Yes
                .AllowDelete = DefaultableBoolean.False
                .CellAppearance.TextTrimming = TextTrimming.Word
                .HeaderClickAction = HeaderClickAction.Select
                .CellPadding = 0
                .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = DefaultableBoolean.True
                .RowAlternateAppearance.BackColor = Color.LightBlue
            End With
            .AutoFitStyle = AutoFitStyle.ExtendLastColumn
            .Appearance.BackColor = Color.White
        End With
    End Sub

    Friend Sub OnImportExport(ByVal Imp_Exp_Type As CDFEnum.ImportExport)
        ' This message should be sent to the Host aka "CDF" and not the application
        With ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Application")
            ' Key and text are both the enum name, and the Tag carries the enum value itself.
            .SendMessage("ImportExport", New ElbeZa.Item(Imp_Exp_Type.ToString, Imp_Exp_Type.ToString) With {.Tag = Imp_Exp_Type})
        End With
        ' Restore the normal cursor once the message has been sent.
        Cursor.Current = Cursors.Default
    End Sub

    Friend Sub GridKeyDown(ByVal grid_ As UltraGrid, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Try
            If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
                If Not grid_.ActiveCell Is Nothing Then

                    If grid_.ActiveCell.IsInEditMode Then

                        ' Check if current active cell is a DropDownList.
                        If grid_.ActiveCell.StyleResolved = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList Then

                            ' User pressed the Up or Down arrows on the keyboard to select from the
                            ' list of items without opening the DropDown list.
                            ' The edit mode is executed only on the first press on the Down/Up arrow,
                            ' make this check to skip the following Down/Up clicks.
                            If Not grid_.ActiveCell.DroppedDown Then
                                ' While the list is dropped down the arrows move within it, so
                                ' edit mode is left alone and no re-entry is queued.
                                PutBackInEditMode = True
                                grid_.PerformAction(UltraGridAction.ExitEditMode)
                            End If

                            ' Skip the general exit below so a dropped-down list keeps its edit
                            ' state.
                            Exit Sub
                        End If
                        PutBackInEditMode = True
                        ' Leaving edit mode lets the grid handle the arrow as a row move, and
                        ' GridKeyUp then puts the new active cell back into edit mode.
                        grid_.PerformAction(UltraGridAction.ExitEditMode)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Friend Sub GridKeyUp(ByVal grid_ As UltraGrid, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Try
            If PutBackInEditMode Then
                PutBackInEditMode = False
                ' Runs once per flagged key press. A key up with the flag clear does nothing.
                grid_.PerformAction(UltraGridAction.EnterEditMode)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#End Region

End Module
