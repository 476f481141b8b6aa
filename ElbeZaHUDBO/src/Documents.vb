' Keeps the document templates of a Purchase in an in-memory list, finds them case-insensitively
' by display name plus show path, and writes them to the parent manager's XML writer with each
' template's text compressed. SaveDocumentDataToCache and DeleteDocumentData change the list and
' flag the parent manager dirty, while AddDocument appends without that flag. GetFieldData fills
' merge fields: it reads a raw value from the parent's PrintBO, swaps in a default when the value
' is blank, then passes it to ApplyFormat for case, date, number or money formatting.
Imports ElbeZa.HUD.Common
Imports System.Xml
Imports ElbeZa.StringCompression

Public Class Documents

    ''' <summary>
    ''' Passphrase given to StringCompression when template text is compressed in
    ''' GetCompressdString.
    ''' </summary>
    Friend Const PassPhraseKey As String = "YOUR_PASSPHRASE"
    Private ParentBO_ As Purchase
    Private MyData As XmlNode = Nothing
    Private Docs_ As List(Of Document)

#Region "Constructors"

    Friend Sub New(ByVal Parent As Purchase)

        ParentBO_ = Parent
        Docs_ = New List(Of Document)

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Write-only switch that forwards the dirty flag to the parent's Manager, so every edit here
    ''' is seen as a change to the whole Purchase.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)

            ParentBO_.Manager.MarkDirty = value

        End Set
    End Property

    Public ReadOnly Property Count() As Integer
        Get

            Return Docs_.Count

        End Get
    End Property

#End Region

#Region "Methods"


#Region "External Interface"

    ''' <summary>
    ''' Match needs both name and show path, compared after lowercasing, so "Deed" under one path
    ''' and "deed" under another are separate entries. The first match wins, and Nothing is returned
    ''' when none is found.
    ''' </summary>
    Public Function GetDocument(ByVal DocumentName As String, ByVal ShowPath As String) As Document
        Dim ReturnDoc As Document = Nothing

        For Each Doc As Document In Docs_
            If Doc.ShowName.ToLower = DocumentName.ToLower AndAlso _
                Doc.TemplateShowPath.ToLower = ShowPath.ToLower Then
                ReturnDoc = Doc
                Exit For
            End If
        Next  'Doc

        Return ReturnDoc
    End Function 'GetDocument

    ''' <summary>
    ''' Index is 1-based: 1 returns the first document, and 0 or Count + 1 throws an out-of-range
    ''' exception.
    ''' </summary>
    Public Function GetDocumentByIndex(ByVal Index As Integer) As Document
        Return Docs_(Index - 1)
    End Function

    ''' <summary>
    ''' check whether document name has been existing in the collection
    ''' </summary>
    Public Function IsDocumentExist(ByVal DocumentName As String, ByVal ShowPath As String) As Boolean
        Dim bResult As Boolean = False

        For Each Doc As Document In Docs_
            If Doc.ShowName.ToLower = DocumentName.ToLower AndAlso _
                Doc.TemplateShowPath.ToLower = ShowPath.ToLower Then
                bResult = True
                Exit For
            End If
        Next  'Doc

        Return bResult

    End Function 'IsDocumentExist


    ''' <summary>
    ''' Uses the same name-and-path match as GetDocument and returns an empty string, not Nothing,
    ''' when no document matches.
    ''' </summary>
    Public Function GetDocumentData(ByVal DocumentName As String, ByVal ShowPath As String) As String
        Dim rtfData As String = ""

        For Each Doc As Document In Docs_
            If Doc.ShowName.ToLower = DocumentName.ToLower AndAlso _
                Doc.TemplateShowPath.ToLower = ShowPath.ToLower Then
                rtfData = Doc.TemplateData
                Exit For
            End If
        Next  'Doc

        Return rtfData

    End Function 'GetDocumentData


    ''' <summary>
    ''' Works as an upsert. The manager is marked dirty before the lookup, so it is flagged even if
    ''' the data is unchanged. An existing match keeps its key and full path and only gets new text.
    ''' Otherwise a new document gets a fresh Guid. The returned key is how callers later reach
    ''' DeleteDocumentData.
    ''' </summary>
    Public Function SaveDocumentDataToCache(ByVal DocumentName As String, _
                             ByVal DocumentData As String, _
                             ByVal DocShowPath As String, _
                             ByVal DocFullPath As String) As String
        Dim Doc As Document = Nothing
        Me.MarkDirty = True

        Doc = GetDocument(DocumentName, DocShowPath)

        If Doc IsNot Nothing Then
            Doc.TemplateData = DocumentData
        Else
            Doc = New Document(Guid.NewGuid, DocumentName, DocShowPath, DocFullPath, DocumentData)
            Docs_.Add(Doc)
        End If  'Doc IsNot Nothing 

        Return Doc.DocKey.ToString
    End Function  'SaveDocumentDataToCache()

#End Region

    ''' <summary>
    ''' Appends as given, with no duplicate check and no dirty flag, unlike SaveDocumentDataToCache.
    ''' </summary>
    Friend Sub AddDocument(ByVal Doc As Document)
        Me.Docs_.Add(Doc)
    End Sub

    Public Sub DeleteDocumentData(ByVal DocKey As Guid)
        For Each Doc As Document In Docs_
            If Doc.DocKey = DocKey Then
                Me.MarkDirty = True
                ' Exit For right after Remove is required, because moving on through a List after
                ' changing it would throw.
                Docs_.Remove(Doc)
                Exit For
            End If
        Next  'Doc
    End Sub 'DeleteDocumentData

#Region "Save/Get Data"

    ''' <summary>
    ''' Writes nothing when the list is empty. Otherwise it writes one Documents element at the
    ''' writer's current position, with children named by position (Doc1, Doc2, ...). Each child
    ''' holds the key, name, both paths and the compressed template text as attributes.
    ''' </summary>
    Friend Sub Save()

        Dim data As XmlTextWriter = ParentBO_.Manager.TextWriter
        Dim StrDoc As String, ItemCnt As Integer, StrCnt As String

        If Docs_.Count > 0 Then
            With ParentBO_.Manager.TextWriter
                .WriteStartElement("Documents")
                ItemCnt = 0
                StrDoc = "'"

                For Each Doc As Document In Docs_
                    ItemCnt = ItemCnt + 1
                    StrCnt = "Doc" & ItemCnt.ToString()
                    .WriteStartElement(StrCnt)
                    .WriteAttributeString("DocID", Doc.DocKey.ToString())
                    .WriteAttributeString("DocName", Doc.ShowName)
                    .WriteAttributeString("DocShowPath", Doc.TemplateShowPath)
                    .WriteAttributeString("DocFullPath", Doc.TemplateFullPath)
                    StrDoc = GetCompressdString(Doc.TemplateData)
                    .WriteAttributeString("DocRTF", StrDoc)
                    .WriteEndElement()
                Next  'Doc
                .WriteEndElement()
            End With
        End If  'Docs_.Count > 0 

        data = Nothing

    End Sub  'Save


    ''' <summary>
    ''' compress Data
    ''' </summary>
    Private Function GetCompressdString(ByVal CompressedStr As String) As String
        Dim sc As StringCompression
        Dim StrResult As String = ""

        sc = New StringCompression(System.Text.Encoding.UTF8)
        With sc
            .Passphrase = PassPhraseKey
            .UnCompressed = CompressedStr
            StrResult = .Compressed
        End With 'sc

        Return StrResult

    End Function 'GetCompressdString

#End Region

#Region "Document Data"
    ''' <summary>
    ''' Errors are swallowed. If PrintBO(FieldName) throws, the result is empty. If ApplyFormat
    ''' throws (say, a bad date for Date1), the unformatted or default value is returned.
    ''' </summary>
    Default Public ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal FldFormat As String, ByVal DefaultValueIfEmpty As String) As String
        Get
            Dim FldData As String = ""
            Try
                FldData = ParentBO_.PrintBO(FieldName)

                ' The default is used only when the fetched value is blank and the default is not.
                ' It is set before formatting, so the default gets formatted too.
                If FldData.Trim.Length = 0 AndAlso DefaultValueIfEmpty.Trim.Length > 0 Then
                    FldData = DefaultValueIfEmpty
                End If


                If FldData.Trim.Length > 0 AndAlso FldFormat.Trim.Length > 0 Then
                    FldData = ApplyFormat(FldData, FldFormat)
                End If

            Catch ex As Exception

            End Try

            Return FldData
        End Get
    End Property

#End Region
    ''' <summary>
    ''' Compares FormatStr with enum member names, case-sensitively. An unmatched or unknown format
    ''' returns the value unchanged. The date and number conversions use the current culture and
    ''' throw on text that cannot be parsed.
    ''' </summary>
    Private Function ApplyFormat(ByVal OrgValue As String, ByVal FormatStr As String) As String
        Dim NewValue As String = OrgValue
        Dim DateValue As Date = Date.Today, IntValue As Integer = 0, DoubleValue As Double = 0.0
        Select Case FormatStr
            Case Constants.FieldFormat.Lowercase.ToString
                NewValue = OrgValue.ToLower

            Case Constants.FieldFormat.UpperCase.ToString
                NewValue = OrgValue.ToUpper

            Case Constants.FieldFormat.Title.ToString
                ' Lowercasing first lets ToTitleCase handle all-caps input: "MAIN STREET" becomes
                ' "Main Street".
                NewValue = Threading.Thread.CurrentThread.CurrentCulture.TextInfo.ToTitleCase(OrgValue.ToLower())

            Case Constants.FieldFormat.Sentence.ToString
                If OrgValue.Trim.Length > 0 Then
                    ' Only the first character is raised. The rest keeps its original case: "the
                    ' HOUSE" becomes "The HOUSE".
                    NewValue = OrgValue.Substring(0, 1).ToUpper() & OrgValue.Substring(1)
                End If


            Case Constants.FieldFormat.Date1.ToString
                DateValue = CDate(OrgValue)
                NewValue = Format(DateValue, "MMMM dd, yyyy")

            Case Constants.FieldFormat.Date2.ToString
                DateValue = CDate(OrgValue)
                NewValue = Format(DateValue, "MM/dd/yyyy")


            Case Constants.FieldFormat.Date3.ToString
                DateValue = CDate(OrgValue)
                NewValue = NotaryFormatedDate(DateValue)

            Case Constants.FieldFormat.Number.ToString
                ' CInt rounds to the nearest integer, with halves going to the even number, so
                ' "1234.6" becomes 1,235. Negatives are shown in parentheses, for example (1,235).
                IntValue = CInt(OrgValue)
                NewValue = Format(IntValue, "#,##0;(#,##0)")

            Case Constants.FieldFormat.Money2.ToString
                DoubleValue = CDbl(OrgValue)
                ' -1234.5 is shown as ($1,234.50). Money1 is the same format without the dollar
                ' sign.
                NewValue = Format(DoubleValue, "$#,##0.00;($#,##0.00)")

            Case Constants.FieldFormat.Money1.ToString
                DoubleValue = CDbl(OrgValue)
                NewValue = Format(DoubleValue, "#,##0.00;(#,##0.00)")

            Case Constants.FieldFormat.Percent.ToString
                DoubleValue = CDbl(OrgValue)
                ' The value is not scaled: "12.5" becomes "12.5%", not a fraction times 100.
                NewValue = DoubleValue.ToString & "%"

        End Select  'FormatStr

        Return NewValue

    End Function 'ApplyFormat

    ''' <summary>
    ''' Builds a phrase such as "22nd day of &lt;month name&gt;, &lt;year&gt;", using the day number
    ''' with an English ordinal suffix.
    ''' </summary>
    Private Function NotaryFormatedDate(ByVal dteDate As Date) As String
        Dim NotaryDate As String = ""

        Dim Suffix As String
        Dim dayNumberUnits As Integer

        ' Days 11 to 19 always take "th" (11th, 12th, 13th). Day 10 falls through to the units
        ' digit 0, which also gives "th".
        If DateAndTime.Day(dteDate) > 10 And _
           DateAndTime.Day(dteDate) < 20 Then
            Suffix = "th" 'Special 'xxth' for 11 - 19
        Else
            dayNumberUnits = (DateAndTime.Day(dteDate) Mod 10)
            Select Case (dayNumberUnits)
                Case 0 : Suffix = "th" 'Case 0, 4-9 End in 'th'
                Case 1 : Suffix = "st" ' 1 ends in 'st'
                Case 2 : Suffix = "nd" ' 2 Ends in 'nd'
                Case 3 : Suffix = "rd" ' 3 Ends in 'rd'
                Case Else : Suffix = "th"
            End Select
        End If

        NotaryDate = DateAndTime.Day(dteDate) & Suffix & _
                     " day of " & Format(dteDate, "MMMM, yyyy")
        Return NotaryDate
    End Function 'NotaryFormatedDate

#End Region

End Class
