Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Grid set-up and key handling shared by the GUI's grids, and the labelled bound fields of the
''' pages and dialogs written in code.
''' </summary>
Public Module modMain

    ''' <summary>An editable grid: one band, rows added by the screen's Add button, not by the grid.</summary>
    Public Sub InitGrid(ByVal Grid As UltraGrid)
        With Grid.DisplayLayout
            .Override.AllowAddNew = AllowAddNew.No
            .Override.AllowDelete = DefaultableBoolean.False
            .Override.CellClickAction = CellClickAction.EditAndSelectText
            .AutoFitStyle = AutoFitStyle.ResizeAllColumns
        End With
    End Sub

    Public Sub InitReadOnlyGrid(ByVal Grid As UltraGrid)
        InitGrid(Grid)
        Grid.DisplayLayout.Override.AllowUpdate = DefaultableBoolean.False
        Grid.DisplayLayout.Override.CellClickAction = CellClickAction.RowSelect
    End Sub

    ''' <summary>Enter moves to the next cell, like Tab; the arrows move between rows.</summary>
    Public Sub GridKeyDown(ByVal Grid As UltraGrid, ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter
                Grid.PerformAction(UltraGridAction.NextCell)
                e.Handled = True
            Case Keys.Up
                Grid.PerformAction(UltraGridAction.ExitEditMode)
                Grid.PerformAction(UltraGridAction.PrevRow)
                e.Handled = True
            Case Keys.Down
                Grid.PerformAction(UltraGridAction.ExitEditMode)
                Grid.PerformAction(UltraGridAction.NextRow)
                e.Handled = True
        End Select
    End Sub

    ''' <summary>Puts the active cell back in edit mode after the keys above moved it.</summary>
    Public Sub GridKeyUp(ByVal Grid As UltraGrid, ByVal sender As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Up, Keys.Down
                Grid.PerformAction(UltraGridAction.EnterEditMode)
        End Select
    End Sub

    ''' <summary>
    ''' Adds a caption and a control bound to DataSource.Member at row Row of a two-column layout
    ''' and returns the control (a TextBox unless one is given).
    ''' </summary>
    Public Function AddField(ByVal Parent As Control, ByVal Row As Integer, ByVal Caption As String, ByVal DataSource As Object, _
                             ByVal Member As String, Optional ByVal Ctrl As Control = Nothing, Optional ByVal Column As Integer = 0) As Control
        If Ctrl Is Nothing Then Ctrl = New TextBox
        Dim x As Integer = 12 + Column * 390
        Parent.Controls.Add(New Label With {.Text = Caption, .Location = New Point(x, 15 + Row * 28), .Size = New Size(150, 20)})
        Ctrl.Location = New Point(x + 155, 12 + Row * 28)
        If Ctrl.Width < 150 OrElse TypeOf Ctrl Is TextBox Then Ctrl.Width = 210
        Dim Prop As String = If(TypeOf Ctrl Is CheckBox, "Checked", If(TypeOf Ctrl Is ComboBox, "SelectedValue", "Text"))
        ' Added first, so a pick list holds its items before the bound value selects one.
        Parent.Controls.Add(Ctrl)
        Ctrl.DataBindings.Add(Prop, DataSource, Member, False, DataSourceUpdateMode.OnValidation)
        ' Text the value cannot take is given up for the bound value, as .NET's binding gives it up:
        ' Mono keeps it and holds the focus there, so the window would take no more clicks.
        AddHandler Ctrl.Validating, Sub(sender As Object, e As System.ComponentModel.CancelEventArgs)
                                        If e.Cancel Then Ctrl.DataBindings(0).ReadValue() : e.Cancel = False
                                    End Sub
        Return Ctrl
    End Function

    ''' <summary>A drop-down list over a two-column pick list (ID, Description).</summary>
    Public Function NewPickList(ByVal List As DataTable) As ComboBox
        Dim cbo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        cbo.DisplayMember = List.Columns(1).ColumnName
        cbo.ValueMember = List.Columns(0).ColumnName
        cbo.DataSource = List
        Return cbo
    End Function
End Module
