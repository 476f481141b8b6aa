' A toolstrip, docked to the top, that edits tables in a TextControl assigned by the host. The
' control's Enter and InputPositionChanged events call SetTableToolStrip, which enables the
' buttons from the edit mode and from whether a table sits at the input position. Leave disables
' the insert button and tsTable_. Each click handler looks up the table at the input position
' again, returns when there is none, acts, and shows any exception in a message box instead of
' letting it escape the event.
Imports TXTextControl
Public Class Tx14TableToolStrip
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Dock = DockStyle.Top
        ' tsTable_ starts disabled and is only enabled by SetTableToolStrip, which first runs when
        ' the attached control raises Enter or InputPositionChanged.
        tsTable_.Enabled = False
    End Sub
#Region "TextControl Property"
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below follow whichever control is stored here.
    ''' While it is Nothing, no control events arrive and the buttons keep their constructor state.
    ''' </summary>
    Private WithEvents MyTxControl_ As TextControl = Nothing

    Public Property TextControl() As TextControl
        Get
            Return MyTxControl_
        End Get
        Set(ByVal value As TextControl)
            ' Assigning a new control moves the event handlers to it, but nothing is refreshed
            ' here. The buttons change on the next Enter or input position change.
            MyTxControl_ = value
        End Set
    End Property

#End Region

#Region "Tx14 Events"
    ''' <summary>
    ''' Entering the control recomputes the button states, because the edit mode or the position may
    ''' have changed while focus was elsewhere.
    ''' </summary>
    Private Sub MyTxControl__Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyTxControl_.Enter
        Try
            SetTableToolStrip()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub
    ''' <summary>
    ''' Moving the caret into or out of a table changes which table commands apply, so every
    ''' position change recomputes them.
    ''' </summary>
    Private Sub MyTxControl__InputPositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyTxControl_.InputPositionChanged
        Try
            SetTableToolStrip()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub
    ''' <summary>
    ''' Only these two items are disabled here. The row, column and table items keep their last
    ''' state until SetTableToolStrip runs again.
    ''' </summary>
    Private Sub MyTxControl__Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyTxControl_.Leave
        tsInsertTbl.Enabled = False
        tsTable_.Enabled = False
    End Sub
#End Region

#Region "Table ToolStrip Events"
    'Inserts a table with a specified number of rows and columns
    Private Sub tsInsertTbl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsInsertTbl.Click
        Try
            Dim myfrm As New frmTblInsert()
            If myfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Both dialog values are converted to Int32. For example, 3 and 4 add a table with
                ' 3 rows and 4 columns at the input position. Cancelling the dialog adds nothing.
                MyTxControl_.Tables.Add(Convert.ToInt32(myfrm.nudNumRow.Value), Convert.ToInt32(myfrm.nudNumCol.Value))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub
    'Delete Table
    Private Sub tsRemoveTbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsRemoveTbl.Click
        Try
            Dim myTbl As Table = MyTxControl_.Tables.GetItem()
            ' The guard makes a click outside any table do nothing, even if a button was left
            ' enabled.
            If myTbl Is Nothing Then Return
            ' Removes the table at the input position, the same one GetItem just returned.
            MyTxControl_.Tables.Remove()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub tsPropTbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsPropTbl.Click
        Try
            Dim myTbl As Table = MyTxControl_.Tables.GetItem()
            If myTbl Is Nothing Then Return
            ' Opens the control's own dialog for formatting the table at the input position.
            MyTxControl_.TableFormatDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' The table is only looked up in Edit mode. In any other mode myTbl stays Nothing, so all
    ''' table items are disabled too. For example, a caret inside a table in a non-edit mode still
    ''' disables every button.
    ''' </summary>
    Private Sub SetTableToolStrip()
        Dim myTbl As Table = Nothing
        If MyTxControl_.EditMode = EditMode.Edit Then
            tsInsertTbl.Enabled = True
            tsTable_.Enabled = True
            myTbl = MyTxControl_.Tables.GetItem()
        Else
            tsInsertTbl.Enabled = False
            tsTable_.Enabled = False
        End If

        If myTbl Is Nothing Then
            tsRemoveTbl.Enabled = False
            tsPropTbl.Enabled = False
            tsInsRowBelow.Enabled = False
            tsInsRowAbove.Enabled = False
            tsInsColLeft.Enabled = False
            tsInsColRight.Enabled = False
            tsDelRow.Enabled = False
            tsDelCol.Enabled = False
        Else
            tsRemoveTbl.Enabled = True
            tsPropTbl.Enabled = True
            tsInsRowBelow.Enabled = True
            tsInsRowAbove.Enabled = True
            tsInsColLeft.Enabled = True
            tsInsColRight.Enabled = True
            tsDelRow.Enabled = True
            tsDelCol.Enabled = True
        End If
    End Sub
#End Region

#Region "Insert Row Below and Above"
    Private Sub tsInsRowBelow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsInsRowBelow.Click
        Try
            Dim myTbl As Table = MyTxControl_.Tables.GetItem()
            If myTbl Is Nothing Then Return
            ' Inserts one row after the current row. The Before variant below inserts it above.
            myTbl.Rows.Add(TableAddPosition.After, 1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub tsInsRowAbove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsInsRowAbove.Click
        Try
            Dim myTbl As Table = MyTxControl_.Tables.GetItem()
            If myTbl Is Nothing Then Return
            myTbl.Rows.Add(TableAddPosition.Before, 1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub
#End Region

#Region "Insert Column Right and Left"
    Private Sub tsInsColRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsInsColRight.Click
        Try
            Dim myTbl As Table = MyTxControl_.Tables.GetItem()
            If myTbl Is Nothing Then Return
            ' Adds one column to the right of the current one. Before adds it on the left.
            myTbl.Columns.Add(TableAddPosition.After)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub tsInsColLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsInsColLeft.Click
        Try
            Dim myTbl As Table = MyTxControl_.Tables.GetItem()
            If myTbl Is Nothing Then Return
            myTbl.Columns.Add(TableAddPosition.Before)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub
#End Region

#Region "Delete Rows and Columns"
    Private Sub tsDelRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsDelRow.Click
        Try
            Dim myTbl As Table = MyTxControl_.Tables.GetItem()
            If myTbl Is Nothing Then Return
            myTbl.Rows.Remove()
            ' After a delete, the button states are recomputed at once rather than waiting for a
            ' position-change event, since the input position may no longer be in a table.
            SetTableToolStrip()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub tsDelCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsDelCol.Click
        Try
            Dim myTbl As Table = MyTxControl_.Tables.GetItem()
            If myTbl Is Nothing Then Return
            myTbl.Columns.Remove()
            SetTableToolStrip()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK)
        End Try
    End Sub
#End Region
End Class
