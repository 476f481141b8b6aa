Imports TXTextControl

''' <summary>
''' A drop down in the text: a text field showing the chosen option, put at the input position in place
''' of a drop down merge field (options in l: parted by "~", value in v:) or a Word form drop down.
''' A click on it lists the options.
''' </summary>
Public Class TxDropDownField

#Region " Fields "
    Private WithEvents TextCtrl_ As TextControl
    Private ReadOnly Field_ As TextField
    Private ReadOnly Name_ As String
    Private ReadOnly Options_ As New List(Of String)
#End Region

    ''' <summary>Raised with the field's name when the user picks another option.</summary>
    Public Event DataChanged(ByVal FieldName As String)

    Public Sub New(ByVal TextCtrl As TextControl, ByVal AppFld As ApplicationField)
        TextCtrl_ = TextCtrl
        Name_ = TxCommon.FieldName(AppFld)
        Dim Value As String = ""
        If AppFld.TypeName = "FORMDROPDOWN" Then
            For Each Param As String In AppFld.Parameters
                If Param.StartsWith("w:listEntry=") Then Options_.Add(Param.Substring("w:listEntry=".Length))
            Next
            Dim Index As Integer
            If Integer.TryParse(TxCommon.GetAppFieldParamValue(AppFld, "w:result"), Index) AndAlso Index < Options_.Count Then Value = Options_(Index)
        Else
            Dim List As String = TxCommon.GetMergeFieldValue(AppFld.Parameters(0), "l:")
            If List.Length > 0 Then Options_.AddRange(List.Split("~"c))
            Value = TxCommon.GetMergeFieldValue(AppFld.Parameters(0), "v:")
        End If
        If Value.Length = 0 Then Value = If(Options_.Count > 0, Options_(0), AppFld.Text)
        Field_ = New TextField(Value)
        Field_.ID = AppFld.ID
        Field_.Name = Name_
        TextCtrl.TextFields.Add(Field_)
    End Sub

    ''' <summary>Puts an option in the field; DataChanged is raised when it differs from the shown one.</summary>
    Private Sub SelectOption(ByVal Value As String)
        If Field_.Text = Value Then Return
        Field_.Text = Value
        RaiseEvent DataChanged(Name_)
    End Sub

    Private Sub TextCtrl__TextFieldClicked(ByVal sender As Object, ByVal e As TextFieldEventArgs) Handles TextCtrl_.TextFieldClicked
        If e.TextField IsNot Field_ OrElse TextCtrl_.EditMode = EditMode.ReadOnly OrElse Options_.Count = 0 Then Return
        Dim Menu As New ContextMenuStrip()
        For Each Opt As String In Options_
            Dim Item As ToolStripItem = Menu.Items.Add(Opt)
            AddHandler Item.Click, Sub(s As Object, a As EventArgs) SelectOption(CType(s, ToolStripItem).Text)
        Next
        Menu.Show(TextCtrl_, TextCtrl_.GetPositionFromCharIndex(Field_.Start - 1))
    End Sub
End Class
