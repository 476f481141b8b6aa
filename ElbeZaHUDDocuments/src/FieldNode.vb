Imports System.Windows.Forms

Public Class FieldNode
    Inherits TreeNode

    Public Enum FieldType
        None = 0
        Txt
        Chk
        Dt
        Num
        Img
        tbl
        Ddf
    End Enum
    Private FldType_ As FieldType = FieldType.None
    Private FldFormat_ As Integer = 0 'for numeric , text , and date fields
    Private TemplateFldName_ As String = ""

    ''' <summary>
    ''' Leaves the field type as None, so a node built this way reports type 0 and its Format is
    ''' "0".
    ''' </summary>
    Public Sub New(ByVal NodeText As String)
        Me.Text = NodeText
    End Sub
    Public Sub New(ByVal FldType As FieldType, ByVal NodeText As String)
        FldType_ = FldType
        Me.Text = NodeText
    End Sub
    Public ReadOnly Property TypeID() As FieldType
        Get
            Return Me.FldType_
        End Get
    End Property
    Public ReadOnly Property Format() As String
        Get
            Dim Fmt As String = ""
            ' Returns the enum's integer value as text rather than a display pattern: a Num node
            ' gives "4" and a Txt node gives "1".
            Return CStr(CInt(Me.FldType_))
        End Get
    End Property


    Public Property TemplateFldName() As String
        Get
            Return Me.TemplateFldName_
        End Get
        Set(ByVal Value As String)
            ' Stores the name as rewritten by Main.FullFieldName with this node's field type, so
            ' the type set in the constructor shapes the stored name.
            Me.TemplateFldName_ = Main.FullFieldName(Value, FldType_)
        End Set
    End Property
End Class
