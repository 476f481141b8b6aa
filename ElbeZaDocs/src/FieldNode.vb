' Tree-view node for a template field that keeps the field's type beside its display text, plus a
' template field name that is passed through Main.FullFieldName together with that type.
Option Explicit On
Public Class FieldNode
    Inherits System.Windows.Forms.TreeNode

#Region " Enumerations "

    Public Enum FieldType
        None = 0
        Txt = 1
        Chk = 2
        Dt = 3
        Num = 4
        Img = 5
        tbl = 6
        Ddf = 7
    End Enum

#End Region

#Region " Class Members "

    Private FldType_ As FieldType = FieldType.None
    Private FldFormat_ As Integer = 0
    Private TemplateFldName_ As String = ""

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Leaves the type at None, which then also reaches TemplateFldName.
    ''' </summary>
    Public Sub New(ByVal NodeText As String)
        MyBase.New()
        MyBase.Text = NodeText
    End Sub

    Public Sub New(ByVal FldType As FieldType, ByVal NodeText As String)
        MyBase.New()
        FldType_ = FldType
        MyBase.Text = NodeText
    End Sub

#End Region

#Region " Public Methods and Properties "

    Public ReadOnly Property TypeID() As FieldType
        Get
            Return FldType_
        End Get
    End Property

    Public ReadOnly Property Format() As String
        Get
            Dim FldFormat As String = ""

            ' Gives the type's numeric value as text, so Dt yields "3".
            Return CStr(CInt(FldType_))
        End Get
    End Property

    Public Property TemplateFldName() As String
        Get
            Return Me.TemplateFldName_
        End Get
        Set(ByVal Value As String)
            ' Uses the type set at construction, since the type has no setter.
            Me.TemplateFldName_ = Main.FullFieldName(Value, Me.FldType_)
        End Set
    End Property

#End Region

End Class
