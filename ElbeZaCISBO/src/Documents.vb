''' <summary>
''' Document holds one named template and its text data, keyed by a Guid; Documents is a case's list
''' of them. Lookups match the show name and show path without regard to case.
''' SaveDocumentDataToCache replaces the data of a matching document or adds a new one, and marks
''' the owning CaseManager dirty. Save writes the list through the CaseManager's XmlTextWriter as a
''' Documents element. The default property gives merge field text from the CaseManager's PrintBO.
''' </summary>
Public Class Document
    Private DocKey_ As Guid = Guid.Empty 'ID
    Private ShowName_ As String = ""
    Private TemplateShowPath_ As String = ""
    Private TemplateFullPath_ As String = ""
    Private TemplateData_ As String = ""

    Public ReadOnly Property DocKey() As Guid
        Get
            Return DocKey_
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

    Public Property TemplateData() As String
        Get
            Return TemplateData_
        End Get
        Friend Set(ByVal Value As String)
            TemplateData_ = Value
        End Set
    End Property

    ''' <summary>
    ''' Friend, so documents are made only inside this assembly; SaveDocumentDataToCache passes
    ''' Guid.NewGuid() as the key.
    ''' </summary>
    Friend Sub New(ByVal DocKey As Guid, ByVal ShowName As String, ByVal TemplateShowPath As String, ByVal TemplateFullPath As String, ByVal TemplateData As String)
        DocKey_ = DocKey
        ShowName_ = ShowName
        TemplateShowPath_ = TemplateShowPath
        TemplateFullPath_ = TemplateFullPath
        TemplateData_ = TemplateData

    End Sub
End Class

Public Class Documents
    Private Manager_ As CaseManager
    Private MyData As Xml.XmlNode = Nothing
    Private Docs_ As List(Of Document)

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Docs_ = New List(Of Document)
    End Sub

    ''' <summary>
    ''' Forwards to the CaseManager, so any change to the list or its data marks the whole case as
    ''' unsaved.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return Docs_.Count
        End Get
    End Property

    ''' <summary>
    ''' Both names are lowercased before comparing, so "Letter" at "C:\T" matches "letter" at
    ''' "c:\t". The first match in list order wins, and Nothing is returned when none matches.
    ''' </summary>
    Public Function GetDocument(ByVal DocumentName As String, ByVal ShowPath As String) As Document
        Dim Doc As Document = Nothing

        For Each myDoc As Document In Docs_
            If myDoc.ShowName.ToLower() = DocumentName.ToLower() AndAlso _
               myDoc.TemplateShowPath.ToLower() = ShowPath.ToLower() Then
                Return myDoc
            End If
        Next

        Return Doc
    End Function

    ''' <summary>
    ''' Index is 1-based: 1 gives Docs_(0). An index of 0, or one above Count, makes the List throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Function GetDocumentByIndex(ByVal Index As Integer) As Document
        Return Docs_.Item(Index - 1)
    End Function

    Public Function IsDocumentExist(ByVal DocumentName As String, ByVal ShowPath As String) As Boolean
        For Each myDoc As Document In Docs_
            If myDoc.ShowName.ToLower() = DocumentName.ToLower() AndAlso _
               myDoc.TemplateShowPath.ToLower() = ShowPath.ToLower() Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' Returns "" both when no document matches and when the match has empty data, so a caller
    ''' cannot tell the two apart.
    ''' </summary>
    Public Function GetDocumentData(ByVal DocumentName As String, ByVal ShowPath As String) As String
        Dim DocData As String = ""

        For Each myDoc As Document In Docs_
            If myDoc.ShowName.ToLower() = DocumentName.ToLower() AndAlso _
               myDoc.TemplateShowPath.ToLower() = ShowPath.ToLower() Then
                Return myDoc.TemplateData
            End If
        Next

        Return DocData
    End Function

    ''' <summary>
    ''' Marks the case dirty before the lookup, even when the data is unchanged. A matching document
    ''' keeps its key and full path, and only its data is replaced. The key comes back as a string,
    ''' either the existing one or the new Guid.
    ''' </summary>
    Public Function SaveDocumentDataToCache(ByVal DocumentName As String, ByVal DocumentData As String, ByVal DocShowPath As String, ByVal DocFullPath As String) As String
        Dim mDoc As Document = Nothing

        MarkDirty = True

        mDoc = GetDocument(DocumentName, DocShowPath)

        If Not mDoc Is Nothing Then
            mDoc.TemplateData = DocumentData
        Else
            mDoc = New Document(Guid.NewGuid(), DocumentName, DocShowPath, DocFullPath, DocumentData)
            Docs_.Add(mDoc)
        End If

        Return (mDoc.DocKey.ToString())
    End Function

    ''' <summary>
    ''' Adds the document as given, with no duplicate check and without marking the case dirty.
    ''' </summary>
    Friend Sub AddDocument(ByVal Doc As Document)
        Docs_.Add(Doc)
    End Sub

    ''' <summary>
    ''' Removing inside For Each works only because Exit For follows at once; continuing the loop
    ''' would make the enumerator throw. An unknown key changes nothing and leaves the dirty flag
    ''' alone.
    ''' </summary>
    Public Sub DeleteDocumentData(ByVal DocKey As Guid)
        For Each myDoc As Document In Docs_
            If myDoc.DocKey = DocKey Then
                MarkDirty = True
                Docs_.Remove(myDoc)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes nothing when the list is empty. Child tags are numbered by list position, Doc1, Doc2
    ''' and so on, and the DocID attribute carries the identity.
    ''' </summary>
    Friend Sub Save()
        If Docs_.Count > 0 Then
            Dim TextWriter As Xml.XmlTextWriter = Manager_.TextWriter
            Dim i As Integer = 0
            Dim DocTag As String

            TextWriter.WriteStartElement("Documents")

            For Each doc As Document In Docs_
                i = i + 1
                DocTag = "Doc" + i.ToString()
                TextWriter.WriteStartElement(DocTag)
                TextWriter.WriteAttributeString("DocID", doc.DocKey.ToString())
                TextWriter.WriteAttributeString("DocName", doc.ShowName)
                TextWriter.WriteAttributeString("DocShowPath", doc.TemplateShowPath)
                TextWriter.WriteAttributeString("DocFullPath", doc.TemplateFullPath)
                ' The template data passes through Utils.GetCompressdString before it becomes the
                ' attribute value.
                TextWriter.WriteAttributeString("DocRTF", Utils.GetCompressdString("<COMPRESSION_KEY>", doc.TemplateData))
                TextWriter.WriteEndElement()
            Next

            TextWriter.WriteEndElement()
            ' Clears only the local reference; the writer stays open and belongs to the
            ' CaseManager.
            TextWriter = Nothing
        End If
    End Sub
    ''' <summary>The printable text of a merge field; "" when the field is unknown.</summary>
    Default Public ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal FldFormat As String) As String
        Get
            ' Any exception from the PrintBO lookup becomes "", which matches the summary's value
            ' for an unknown field.
            Try
                Return Manager_.PrintBO.GetFieldData(FieldName)
            Catch ex As Exception
                Return ""
            End Try
        End Get
    End Property

    ''' <summary>No table field of the documents is filled from a table here.</summary>
    Public Function GetFieldDt(ByVal FldName As String) As DataTable
        Return Nothing
    End Function

End Class
