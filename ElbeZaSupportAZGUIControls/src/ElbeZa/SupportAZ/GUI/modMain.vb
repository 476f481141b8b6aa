' Configures Infragistics UltraGrid layouts for editable and read-only grids, and puts an edited
' cell back into edit mode after an Up or Down key press. GridKeyDown and GridKeyUp share the
' module flag PutBackInEditMode: key-down leaves edit mode and sets the flag, and key-up clears it
' and enters edit mode again. Both must therefore be wired to the same grid's KeyDown and KeyUp
' events. ReadBindingsOnNotify hooks control binding collections so that newly added bindings
' refresh from their data source.
Imports ElbeZa.SupportAZ.GUI.Controls
Imports Infragistics.Win.UltraWinGrid

Namespace Global.ElbeZa.SupportAZ.GUI
Module modMain
    ''' <summary>
    ''' Set only by GridKeyDown and cleared only by GridKeyUp; one flag serves every grid using
    ''' these handlers.
    ''' </summary>
    Private PutBackInEditMode As Boolean = False

    ''' <summary>
    ''' Editable layout: rows can be added but not deleted, and header clicks select columns.
    ''' </summary>
    Public Sub InitGrid(ByRef grid_ As UltraGrid)
        With grid_.DisplayLayout
            With .Override
                .AllowAddNew = AllowAddNew.Yes
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
                .HeaderClickAction = HeaderClickAction.Select
                .CellPadding = 0
                .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.True
                .RowAlternateAppearance.BackColor = System.Drawing.Color.LightBlue
            End With
            .AutoFitStyle = AutoFitStyle.ExtendLastColumn
            .Appearance.BackColor = System.Drawing.Color.White
        End With
    End Sub

    ''' <summary>
    ''' Read-only layout: cells cannot be updated, a cell click selects its whole row (one row at a
    ''' time), and header clicks sort on several columns.
    ''' </summary>
    Public Sub InitReadOnlyGrid(ByRef grid_ As UltraGrid)
        With grid_.DisplayLayout
            With .Override
                .AllowAddNew = AllowAddNew.Yes
                .AllowDelete = Infragistics.Win.DefaultableBoolean.False
                .AllowUpdate = Infragistics.Win.DefaultableBoolean.False
                .CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
                .SelectTypeCell = SelectType.None
                .SelectTypeCol = SelectType.None
                .SelectTypeRow = SelectType.Single
                .CellClickAction = CellClickAction.RowSelect
                .HeaderClickAction = HeaderClickAction.SortMulti
                .CellPadding = 0
                .ColumnAutoSizeMode = ColumnAutoSizeMode.AllRowsInBand
                .RowSelectors = Infragistics.Win.DefaultableBoolean.False
                .RowAlternateAppearance.BackColor = System.Drawing.SystemColors.InactiveCaptionText
            End With
            .AutoFitStyle = AutoFitStyle.ResizeAllColumns
            .Appearance.BackColor = System.Drawing.Color.White
        End With
    End Sub

    Friend Sub GridKeyDown(ByVal grid_ As UltraGrid, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            ' Acts only on Up or Down while a cell is in edit mode; other keys and non-editing
            ' states pass through untouched.
            If ((e.KeyCode = System.Windows.Forms.Keys.Down) Or (e.KeyCode = System.Windows.Forms.Keys.Up)) AndAlso (Not grid_.ActiveCell Is Nothing) AndAlso (grid_.ActiveCell.IsInEditMode) Then
                ' In a drop-down list whose list is open, the arrows move through the list items,
                ' so edit mode is kept.
                If grid_.ActiveCell.StyleResolved = ColumnStyle.DropDownList Then
                    If Not grid_.ActiveCell.DroppedDown Then
                        PutBackInEditMode = True
                        grid_.PerformAction(UltraGridAction.ExitEditMode)
                    End If
                Else
                    PutBackInEditMode = True
                    grid_.PerformAction(UltraGridAction.ExitEditMode)
                End If
            End If
        Catch ex As Exception
            ' Failures are only written to debug output; the key event still reaches the grid.
            System.Diagnostics.Debug.WriteLine(ex.Message)
        End Try
    End Sub

    Friend Sub GridKeyUp(ByVal grid_ As UltraGrid, ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            ' The flag is cleared before re-entering edit mode, so a later KeyUp without a
            ' matching KeyDown does nothing.
            If PutBackInEditMode Then
                PutBackInEditMode = False
                grid_.PerformAction(UltraGridAction.EnterEditMode)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Windows Forms reads a binding again when its object notifies the change of the bound
    ''' property (INotifyPropertyChanged); Mono's binding does not. Each binding later added to
    ''' these controls is read again on that notice, while it is still the control's binding.
    ''' </summary>
    Friend Sub ReadBindingsOnNotify(ByVal ParamArray Ctrls() As Control)
        For Each Ctrl As Control In Ctrls
            ' The lambdas below check the bindings of this control.
            Dim Owner As Control = Ctrl
            AddHandler Ctrl.DataBindings.CollectionChanged, _
                Sub(sender As Object, e As System.ComponentModel.CollectionChangeEventArgs)
                    Dim Bound As Binding = TryCast(e.Element, Binding)
                    Dim Source As System.ComponentModel.INotifyPropertyChanged = If(Bound Is Nothing, Nothing, TryCast(Bound.DataSource, System.ComponentModel.INotifyPropertyChanged))
                    ' Removals, and bindings whose data source does not raise PropertyChanged, are
                    ' ignored.
                    If e.Action <> System.ComponentModel.CollectionChangeAction.Add OrElse Source Is Nothing Then Return
                    AddHandler Source.PropertyChanged, _
                        Sub(o As Object, pe As System.ComponentModel.PropertyChangedEventArgs)
                            ' Reads only when the changed name equals the bound member and this
                            ' Binding still holds that property on the owner; a replaced binding
                            ' stays subscribed but does nothing.
                            If pe.PropertyName = Bound.BindingMemberInfo.BindingField AndAlso Owner.DataBindings(Bound.PropertyName) Is Bound Then Bound.ReadValue()
                        End Sub
                End Sub
        Next
    End Sub
End Module
End Namespace
