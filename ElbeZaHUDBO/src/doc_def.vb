''' <summary>
''' Holds one document's key, display name, template paths and template text, all set by the Friend
''' constructor. Only TemplateData can change afterward, and only from inside this assembly through
''' its Friend setter.
''' </summary>
Public Class Document
    ''' <summary>
    ''' Stays Guid.Empty until the constructor assigns the caller's key.
    ''' </summary>
    Private DocKey_ As System.Guid = System.Guid.Empty
    Private ShowName_ As String = ""
    Private TemplateShowPath_ As String = ""
    Private TemplateFullPath_ As String = ""
    Private TemplateData_ As String = ""

    ReadOnly Property DocKey() As System.Guid
        Get
            Return Me.DocKey_
        End Get
    End Property

    ReadOnly Property ShowName() As String
        Get
            Return Me.ShowName_
        End Get
    End Property

    ReadOnly Property TemplateShowPath() As String
        Get
            Return Me.TemplateShowPath_
        End Get
    End Property

    ReadOnly Property TemplateFullPath() As String
        Get
            Return Me.TemplateFullPath_
        End Get
    End Property

    ''' <summary>
    ''' Public to read but Friend to write, so code outside the assembly cannot replace the template
    ''' text.
    ''' </summary>
    Property TemplateData() As String
        Get
            Return Me.TemplateData_
        End Get
        Friend Set(ByVal Value As String)
            Me.TemplateData_ = Value
        End Set
    End Property

    Friend Sub New(ByVal DocKey As System.Guid, ByVal ShowName As String, ByVal TemplateShowPath As String, ByVal TemplateFullPath As String, ByVal TemplateData As String)
        DocKey_ = DocKey
        ShowName_ = ShowName
        TemplateShowPath_ = TemplateShowPath
        TemplateFullPath_ = TemplateFullPath
        TemplateData_ = TemplateData
    End Sub

End Class

''' <summary>
''' Has only an empty public constructor and no other members.
''' </summary>
Public Class DocFields

    Public Sub New()

    End Sub

End Class
