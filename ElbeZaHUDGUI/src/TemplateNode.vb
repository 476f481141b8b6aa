''' <summary>
''' Holds one template entry as an immutable record: display name, display path, full path, the
''' group it belongs to and an optional Guid key. Values are set only through the constructors and
''' read back through read-only properties.
''' </summary>
Public Class TemplateNode

    ''' <summary>
    ''' Group that a template is filed under; the field defaults to System.
    ''' </summary>
    Public Enum TemplateGroupType
        System
        User
        File
    End Enum

#Region "Members"
    Private ParentGroup_ As TemplateGroupType = TemplateGroupType.System
    ''' <summary>
    ''' String fields start empty, but the constructors copy whatever they are given, including
    ''' Nothing.
    ''' </summary>
    Private TemplateFullPath_ As String = ""
    Private TemplateShowPath_ As String = ""
    Private ShowName_ As String = ""
    Private KeyID_ As Guid = Guid.Empty
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Leaves KeyID at Guid.Empty; use the other overload when the node needs a key.
    ''' </summary>
    Public Sub New(ByVal ShowName As String, ByVal TemplateShowPath As String, ByVal TemplateFullPath As String, ByVal ParentGroup As TemplateGroupType)
        ShowName_ = ShowName
        TemplateShowPath_ = TemplateShowPath
        TemplateFullPath_ = TemplateFullPath
        ParentGroup_ = ParentGroup
    End Sub
    Public Sub New(ByVal KeyID As Guid, ByVal ShowName As String, ByVal TemplateShowPath As String, ByVal TemplateFullPath As String, ByVal ParentGroup As TemplateGroupType)
        KeyID_ = KeyID
        ShowName_ = ShowName
        TemplateShowPath_ = TemplateShowPath
        TemplateFullPath_ = TemplateFullPath
        ParentGroup_ = ParentGroup
    End Sub
#End Region

#Region "Properties"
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
