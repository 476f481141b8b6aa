''' <summary>
''' Describes one template entry: a display name, a path for showing, a full path, the group it
''' belongs to (System, User or File) and an optional Guid key. Both constructors set every value,
''' and each property only reads its field back, so an instance cannot change after it is built. The
''' constructor without a key leaves KeyID unset, and the System default for the group never
''' survives construction, since both constructors overwrite it. Unlike FieldNode, it is a plain
''' object rather than a tree node.
''' </summary>
Public Class TemplateNode

#Region " Enumerations "

    Public Enum TemplateGroupType
        System = 0
        User = 1
        File = 2
    End Enum


#End Region

#Region " Class Members "

    Private ParentGroup_ As TemplateGroupType = TemplateGroupType.System
    Private TemplateFullPath_ As String = ""
    Private TemplateShowPath_ As String = ""
    Private ShowName_ As String = ""
    Private KeyID_ As Guid = Guid.Empty

#End Region

#Region " Methods and Properties "

    Public Sub New(ByVal ShowName As String, ByVal TemplateShowPath As String, ByVal TemplateFullPath As String, ByVal ParentGroup As TemplateGroupType)
        MyBase.New()
        ShowName_ = ShowName
        TemplateShowPath_ = TemplateShowPath
        TemplateFullPath_ = TemplateFullPath
        Me.ParentGroup_ = ParentGroup           'File(s), System(s), User
    End Sub

    Public Sub New(ByVal KeyID As Guid, ByVal ShowName As String, ByVal TemplateShowPath As String, ByVal TemplateFullPath As String, ByVal ParentGroup As TemplateGroupType)
        MyBase.New()
        KeyID_ = KeyID
        ShowName_ = ShowName
        TemplateShowPath_ = TemplateShowPath
        TemplateFullPath_ = TemplateFullPath
        ParentGroup_ = ParentGroup           'File(s), System(s), User
    End Sub

    Public ReadOnly Property KeyID() As Guid
        Get
            Return KeyID_
        End Get

    End Property

    Public ReadOnly Property ShowName() As String
        Get
            Return ShowName_
        End Get
    End Property

    Public ReadOnly Property TemplateShowPath() As String
        Get
            Return TemplateShowPath_
        End Get
    End Property

    Public ReadOnly Property TemplateFullPath() As String
        Get
            Return TemplateFullPath_
        End Get
    End Property

    Public ReadOnly Property ParentGroup() As TemplateGroupType
        Get
            Return ParentGroup_
        End Get
    End Property

#End Region

End Class
