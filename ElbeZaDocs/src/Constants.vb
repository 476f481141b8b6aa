''' <summary>
''' Holds shared string constants: the characters for checked and unchecked boxes, opening and
''' closing marker characters for field text, field-code keywords and the text-format switch prefix,
''' names of field data columns, and the extension and file-dialog filter for rich text files.
''' </summary>
Public Class Constants

#Region "CheckBox Characters"
    Public Const CheckedWinding As String = "T"
    Public Const UnCheckedWinding As String = "£"
#End Region

    Public Const FLD_PRE_TEXT As String = "«"
    Public Const FLD_POST_TEXT As String = "»"

    Public Const c_FORMTEXT As String = "FORMTEXT"
    Public Const c_FORMCHECKBOX As String = "FORMCHECKBOX"
    Public Const c_FORMDROPDOWN As String = "FORMDROPDOWN"
    Public Const c_MERGEFIELD As String = "MERGEFIELD"
    Public Const c_PRINTDATE As String = "PRINTDATE"
    Public Const MRG_TEXT_FLD_FORMAT_PREFIX As String = "\* "

    Public Const colDescription As String = "Description"
    Public Const colFldGrpID As String = "FldGroupID"
    Public Const colFldName As String = "FldName"
    Public Const colFldTypeID As String = "FldTypeID"
    Public Const colSortID As String = "SortID"

    Public Const RtfFileExt As String = "rtf"
    Public Const RtfFileFilter As String = "Rich Text format (*.rtf)|*.rtf"

End Class
