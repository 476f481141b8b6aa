Imports TXTextControl

''' <summary>
''' A check box in the text: a text field put at the input position in place of a check box merge
''' field (t:Chk, ticked when v:1) or a Word form check box. A click on it ticks or clears it.
''' </summary>
Public Class TxCheckboxField

#Region " Fields "
    Private WithEvents TextCtrl_ As TextControl
    Private ReadOnly Field_ As TextField
    Private ReadOnly Name_ As String
#End Region

    ''' <summary>Raised with the field's name when the user ticks or clears the box.</summary>
    Public Event DataChanged(ByVal FieldName As String)

    Public Sub New(ByVal TextCtrl As TextControl, ByVal AppFld As ApplicationField)
        TextCtrl_ = TextCtrl
        Name_ = TxCommon.FieldName(AppFld)
        Dim Ticked As Boolean
        If AppFld.TypeName = "FORMCHECKBOX" Then
            Dim Value As String = TxCommon.GetAppFieldParamValue(AppFld, "w:result")
            If Value.Length = 0 Then Value = TxCommon.GetAppFieldParamValue(AppFld, "w:default")
            Ticked = (Value = "1")
        Else
            Ticked = (TxCommon.GetMergeFieldValue(AppFld.Parameters(0), "v:") = "1")
        End If
        Field_ = New TextField(If(Ticked, TxCommon.TickedChar, TxCommon.UnTickedChar))
        Field_.ID = AppFld.ID
        Field_.Name = Name_
        TextCtrl.TextFields.Add(Field_)
    End Sub

    Private ReadOnly Property Checked() As Boolean
        Get
            Return Field_.Text = TxCommon.TickedChar
        End Get
    End Property

    Private Sub TextCtrl__TextFieldClicked(ByVal sender As Object, ByVal e As TextFieldEventArgs) Handles TextCtrl_.TextFieldClicked
        If e.TextField IsNot Field_ OrElse TextCtrl_.EditMode = EditMode.ReadOnly Then Return
        Field_.Text = If(Checked, TxCommon.UnTickedChar, TxCommon.TickedChar)
        RaiseEvent DataChanged(Name_)
    End Sub
End Class
