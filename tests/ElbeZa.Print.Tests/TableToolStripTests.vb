Imports TXTextControl
Imports Xunit

''' <summary>
''' 050's table tool strip: its buttons act on the table at the text control's input position.
''' </summary>
Public Class TableToolStripTests

    ''' <summary>
    ''' Looks up a button by its item name in the strip's inner tool strip, the child control named
    ''' "tsTable_", so the tests press the same items the user sees.
    ''' </summary>
    Private Shared Function Button(strip As Elbeza.Tx14TableToolStrip, name As String) As ToolStripItem
        Dim bar = CType(strip.Controls("tsTable_"), ToolStrip)
        Return bar.Items(name)
    End Function

    ''' <summary>
    ''' Builds a text control and the strip on one form and reads the form's Handle so the controls
    ''' are created before the strip is bound. It then puts the caret after the intro line and adds
    ''' a 2-row, 3-column table with ID 7, which the tests fetch by that ID. The strip is handed
    ''' back through ByRef.
    ''' </summary>
    Private Shared Function NewEditor(ByRef strip As Elbeza.Tx14TableToolStrip) As TextControl
        Dim tx As New TextControl()
        strip = New Elbeza.Tx14TableToolStrip()
        Dim f As New Form()
        f.Controls.Add(tx)
        f.Controls.Add(strip)
        Dim h = f.Handle
        strip.TextControl = tx
        tx.Text = "Intro" & vbLf
        tx.Select(tx.TextLength, 0)
        tx.Tables.Add(2, 3, 7)
        Return tx
    End Function

    <Fact>
    Public Sub RowAndColumnButtonsChangeTheTableAtTheCaret()
        Dim strip As Elbeza.Tx14TableToolStrip = Nothing
        Dim tx = NewEditor(strip)
        Dim tbl = tx.Tables.GetItem(7)
        tbl.Cells.GetItem(1, 2).Text = "B1"
        ' The caret goes one below the cell's Start, which puts it in cell (1,2); the row buttons
        ' must already be enabled there.
        tx.Select(tbl.Cells.GetItem(1, 2).Start - 1, 0)
        Assert.True(Button(strip, "tsInsRowBelow").Enabled)

        ' Inserting a row below row 1 and a column right of column 2 gives 3 rows and 4 columns.
        ' B1 stays in (1,2) and the new cell (1,3) is empty.
        Button(strip, "tsInsRowBelow").PerformClick()
        Button(strip, "tsInsColRight").PerformClick()
        Assert.Equal(3, tbl.Rows.Count)
        Assert.Equal(4, tbl.Columns.Count)
        Assert.Equal("B1", tbl.Cells.GetItem(1, 2).Text)
        Assert.Equal("", tbl.Cells.GetItem(1, 3).Text)

        ' Deleting the caret's row removes row 1, so the count falls back to 2 and (1,2) now holds
        ' the former row 2's empty cell.
        Button(strip, "tsDelRow").PerformClick()
        Assert.Equal(2, tbl.Rows.Count)
        Assert.Equal("", tbl.Cells.GetItem(1, 2).Text)
    End Sub

    <Fact>
    Public Sub TableButtonsAreOffOutsideATableAndOutsideEditMode()
        Dim strip As Elbeza.Tx14TableToolStrip = Nothing
        Dim tx = NewEditor(strip)
        ' Position 2 is inside the intro text, outside the table, so a table can be inserted but
        ' none removed.
        tx.Select(2, 0)
        Assert.True(Button(strip, "tsInsertTbl").Enabled)
        Assert.False(Button(strip, "tsRemoveTbl").Enabled)

        ' Once the control is read-only, a caret inside the table still leaves both the insert and
        ' the row buttons disabled.
        tx.EditMode = EditMode.ReadOnly
        tx.Select(tx.Tables.GetItem(7).Cells.GetItem(1, 1).Start - 1, 0)
        Assert.False(Button(strip, "tsInsertTbl").Enabled)
        Assert.False(Button(strip, "tsDelRow").Enabled)
    End Sub

    <Fact>
    Public Sub RemoveTableTakesTheTableAndItsTextOut()
        Dim strip As Elbeza.Tx14TableToolStrip = Nothing
        Dim tx = NewEditor(strip)
        ' With the caret in cell (2,1), removing the table must leave no table and only the intro
        ' text with its line feed.
        tx.Select(tx.Tables.GetItem(7).Cells.GetItem(2, 1).Start - 1, 0)
        Button(strip, "tsRemoveTbl").PerformClick()
        Assert.Equal(0, tx.Tables.Count)
        Assert.Equal("Intro" & vbLf, tx.Text)
    End Sub
End Class
