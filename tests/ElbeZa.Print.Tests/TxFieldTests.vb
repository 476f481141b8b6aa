Imports ElbeZa.TxTextField
Imports TXTextControl
Imports Xunit

''' <summary>
''' The template screens' field rules: merge field names carry their parameters (n:, t:, l:, v: ...),
''' and a form check box becomes a box the user ticks in the text.
''' </summary>
Public Class TxFieldTests

    ''' <summary>A text control whose left click can be raised from the test.</summary>
    Private Class ClickableTextControl
        Inherits TextControl
        ''' <summary>
        ''' Puts the caret at the position and raises a left-button mouse-up at point 0,0, so the
        ''' caret position marks where the click lands.
        ''' </summary>
        Public Sub ClickAt(ByVal Pos As Integer)
            Me.Select(Pos, 0)
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        End Sub
    End Class

    <Fact>
    Public Sub MergeFieldParametersAreEditedInPlaceOrAdded()
        ' A parameter that is not yet in the name is appended after the last "|". One that is
        ' already there has its value replaced in place, keeping the quotes and the other
        ' parameters. For example, v:0 becomes v:1. A key that is absent, such as "l:", reads as
        ' "".
        Dim Name As String = TxCommon.AddEditParameter("t:", "Chk", "n:Check1|")
        Assert.Equal("n:Check1|t:Chk|", Name)
        Name = TxCommon.AddEditParameter("v:", "1", """es|n:Age|t:Chk|v:0|""")
        Assert.Equal("""es|n:Age|t:Chk|v:1|""", Name)
        Assert.Equal("1", TxCommon.GetMergeFieldValue(Name, "v:"))
        Assert.Equal("Age", TxCommon.GetMergeFieldValue(Name, "n:"))
        Assert.Equal("", TxCommon.GetMergeFieldValue(Name, "l:"))
    End Sub

    <Fact>
    Public Sub FormCheckBoxBecomesABoxThatTicksOnClick()
        Dim f As New Form()
        Dim tx As New ClickableTextControl()
        f.Controls.Add(tx)
        Dim h = f.Handle
        Dim Settings As New LoadSettings()
        ' Listing FORMCHECKBOX among the application field type names makes the RTF check box load
        ' as an ApplicationField whose parameters, such as w:name, can be read.
        Settings.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE", "FORMTEXT", "FORMCHECKBOX", "FORMDROPDOWN"}
        tx.Load("{\rtf1\ansi\pard Smoker: {\field{\*\fldinst FORMCHECKBOX {\*\ffdata\ffdefres1{\*\ffname Smoker}}}{\fldrslt }} end\par}", StringStreamType.RichTextFormat, Settings)
        Dim AppFld As ApplicationField = tx.ApplicationFields.GetItem(0)
        Assert.Equal("Smoker", TxCommon.GetAppFieldParamValue(AppFld, "w:name"))

        ' The field gets ID 5 and is taken out of the text. The caret then goes one below its old
        ' Start, so the TxCheckboxField built from it puts a text field at that spot. That text
        ' field is found by the same ID and shows the ticked character, since the RTF field starts
        ' ticked.
        AppFld.ID = 5
        Dim Start As Integer = AppFld.Start
        tx.ApplicationFields.Remove(AppFld)
        tx.Select(Start - 1, 0)
        Dim Box As New TxCheckboxField(tx, AppFld)
        Dim Changed As String = Nothing
        AddHandler Box.DataChanged, Sub(Name As String) Changed = Name
        Dim Fld As TextField = tx.TextFields.GetItem(5)
        Assert.Equal(TxCommon.TickedChar, Fld.Text)

        ' A click just before the field's Start turns it to the unticked character. It raises
        ' DataChanged with the field's name, and the text now has the box where the form field
        ' was.
        tx.ClickAt(Fld.Start - 1)
        Assert.Equal(TxCommon.UnTickedChar, tx.TextFields.GetItem(5).Text)
        Assert.Equal("Smoker", Changed)
        Assert.Equal("Smoker: " & TxCommon.UnTickedChar & " end", tx.Text.TrimEnd(ChrW(10)))
    End Sub
End Class
