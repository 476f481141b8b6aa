' Holds the case's document templates in memory and supplies formatted merge field values to them.
' Document is fixed at construction except for TemplateData. Documents keeps a list of them,
' matched case-insensitively by show name plus show path. SaveDocumentDataToCache either refreshes
' a matching entry's data or adds a new entry with a fresh Guid, and it and DeleteDocumentData
' mark the owning CaseManager dirty. Save writes every entry, with its template data compressed,
' into the CaseManager's XmlTextWriter, while the default property fetches a field from the
' CaseManager's PrintBO and formats it by a FieldFormat name.
Imports ElbeZa.SupportNY.Common

Public Class Document
#Region " Data members "
  Private DocKey_ As Guid = Guid.Empty
  Private ShowName_ As String = ""
  Private TemplateShowPath_ As String = ""
  Private TemplateFullPath_ As String = ""
  Private TemplateData_ As String = ""
#End Region

#Region " Properties "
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

  ''' <summary>
  ''' Only TemplateData can change after construction, and only from inside the assembly; this is
  ''' how SaveDocumentDataToCache refreshes an entry in place.
  ''' </summary>
  Public Property TemplateData() As String
    Get
      Return TemplateData_
    End Get
    Friend Set(ByVal Value As String)
      TemplateData_ = Value
    End Set
  End Property

#End Region

#Region " Methods "
  'Will be used restricted
  Friend Sub New(ByVal DocKey As Guid, _
                 ByVal ShowName As String, _
                 ByVal TemplateShowPath As String, _
                 ByVal TemplateFullPath As String, _
                 ByVal TemplateData As String)
    DocKey_ = DocKey
    ShowName_ = ShowName
    TemplateShowPath_ = TemplateShowPath
    TemplateFullPath_ = TemplateFullPath
    TemplateData_ = TemplateData

  End Sub
#End Region

End Class

Public Class Documents

#Region " Keys "
  ''' <summary>
  ''' Passphrase handed to the compression object when Save encodes template data.
  ''' </summary>
  Friend Const PassPhraseKey As String = "PASSPHRASE_PLACEHOLDER"
#End Region

#Region " Data Members "
  Private Manager_ As CaseManager
  Private MyData As Xml.XmlNode = Nothing
  ''' <summary>
  ''' Entries in insertion order; GetDocumentByIndex and the Doc1, Doc2 element names in Save both
  ''' follow this order.
  ''' </summary>
  Private Docs_ As List(Of Document)
#End Region

#Region " Constructors "
  Friend Sub New(ByVal Manager As CaseManager)
    Manager_ = Manager
    Docs_ = New List(Of Document)
  End Sub
#End Region

#Region " Properties "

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

#End Region

#Region " Public Functions "
  ''' <summary>
  ''' A match needs both the name and the show path, each compared after ToLower, so "Deed" in
  ''' "Forms" matches "deed" in "forms". The first match wins, and Nothing means no entry matched.
  ''' </summary>
  Public Function GetDocument(ByVal DocumentName As String, ByVal ShowPath As String) As Document
    For Each ListItem As Document In Docs_
      If ListItem.ShowName.ToLower = DocumentName.ToLower AndAlso _
          ListItem.TemplateShowPath.ToLower = ShowPath.ToLower() Then
        Return ListItem
      End If
    Next
    Return Nothing
  End Function

  ''' <summary>
  ''' Index is 1-based: 1 returns the first entry, and 0 or a value above Count makes the list
  ''' throw.
  ''' </summary>
  Public Function GetDocumentByIndex(ByVal Index As Integer) As Document
    Return Docs_(Index - 1)
  End Function

  Public Function IsDocumentExist(ByVal DocumentName As String, ByVal ShowPath As String) As Boolean
    For Each ListItem As Document In Docs_
      If ListItem.ShowName.ToLower = DocumentName.ToLower AndAlso _
          ListItem.TemplateShowPath.ToLower = ShowPath.ToLower() Then
        Return True
      End If
    Next
    Return False
  End Function

  ''' <summary>
  ''' Returns the stored template text, or "" when nothing matches. An empty result therefore cannot
  ''' tell a missing entry from one with empty data.
  ''' </summary>
  Public Function GetDocumentData(ByVal DocumentName As String, ByVal ShowPath As String) As String
    For Each ListItem As Document In Docs_
      If ListItem.ShowName.ToLower = DocumentName.ToLower AndAlso _
          ListItem.TemplateShowPath.ToLower = ShowPath.ToLower() Then
        Return ListItem.TemplateData
      End If
    Next
    Return ""
  End Function
#End Region

#Region " Methods "

#Region " Save "

  ''' <summary>
  ''' Adds the entry without the name and path check used by SaveDocumentDataToCache, and without
  ''' marking the case dirty.
  ''' </summary>
  Friend Sub AddDocument(ByVal Doc As Document)
    Docs_.Add(Doc)
  End Sub

  ''' <summary>
  ''' Marks the case dirty even when the data is unchanged. It then updates the first matching
  ''' entry's data, keeping that entry's key and full path, or adds a new entry. Either way it
  ''' returns the entry's key as text.
  ''' </summary>
  Public Function SaveDocumentDataToCache(ByVal DocumentName As String, _
                                          ByVal DocumentData As String, _
                                          ByVal DocShowPath As String, _
                                          ByVal DocFullPath As String) As String
    Dim NewDoc As Document = Nothing
    MarkDirty = True
    NewDoc = GetDocument(DocumentName, DocShowPath)
    If Not NewDoc Is Nothing Then
      NewDoc.TemplateData = DocumentData
    Else
      NewDoc = New Document(Guid.NewGuid, DocumentName, DocShowPath, DocFullPath, DocumentData)
      Docs_.Add(NewDoc)
    End If
    Return NewDoc.DocKey.ToString
  End Function

  ''' <summary>
  ''' Stops at the first match because Remove changes the list being enumerated. An unknown key
  ''' removes nothing and leaves the dirty flag alone.
  ''' </summary>
  Public Sub DeleteDocumentData(ByVal DocKey As Guid)
    For Each ListItem As Document In Docs_
      If ListItem.DocKey = DocKey Then
        MarkDirty = True
        Docs_.Remove(ListItem)
        Exit For
      End If
    Next
  End Sub

  ''' <summary>
  ''' With no entries nothing is written, not even an empty Documents element. Each entry becomes an
  ''' element named Doc1, Doc2 and so on by list position, with its key, name, both paths and
  ''' compressed template data as attributes.
  ''' </summary>
  Friend Sub Save()
    If Docs_.Count > 0 Then
      Dim TextWriter As Xml.XmlTextWriter = Manager_.TextWriter
      TextWriter.WriteStartElement("Documents")

      Dim DocCount As Integer = 0
      Dim DocNo As String
      Dim TemplateData As String = "'"
      For Each ListItem As Document In Docs_
        DocCount += 1
        DocNo = "Doc" & DocCount.ToString
        '-----------------------------
        TextWriter.WriteStartElement(DocNo)
        '-----------------------------
        TextWriter.WriteAttributeString("DocID", ListItem.DocKey.ToString)
        TextWriter.WriteAttributeString("DocName", ListItem.ShowName)
        TextWriter.WriteAttributeString("DocShowPath", ListItem.TemplateShowPath)
        TextWriter.WriteAttributeString("DocFullPath", ListItem.TemplateFullPath)
        TemplateData = GetCompressdString(ListItem.TemplateData)

        '----------------------------------------
        TextWriter.WriteAttributeString("DocRTF", TemplateData)
        '----------------------------------------
        TextWriter.WriteEndElement()
        '-----------------------------
      Next
      '----------------------------
      TextWriter.WriteEndElement()

      TextWriter = Nothing
    End If
  End Sub

  ''' <summary>
  ''' Despite the parameter name, the input is plain text. It is set as UnCompressed together with
  ''' the passphrase and UTF-8 encoding, and the object's Compressed value is returned.
  ''' </summary>
  Private Function GetCompressdString(ByVal CompressedStr As String) As String
    Dim CompressedResult As String = ""
    Dim Compression As New ElbeZa.StringCompression(System.Text.Encoding.UTF8)
    With Compression
      .Passphrase = PassPhraseKey
      .UnCompressed = CompressedStr
      CompressedResult = .Compressed
    End With
    Return CompressedResult
  End Function

#End Region

#End Region

#Region " Documents Field(s) "
  ''' <summary>
  ''' Every exception is swallowed. If PrintBO fails the result is "", and if formatting fails the
  ''' unformatted value comes back; for example, DayDateYear on "n/a" makes CDate throw, so "n/a" is
  ''' returned. A blank value or a blank format skips formatting.
  ''' </summary>
  Default Public ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal FldFormat As String) As String
    Get
      Dim FieldValue As String = ""
      Dim Exp As Exception
      Try
        FieldValue = Manager_.PrintBO.GetFieldData(FieldName)
        If FieldValue.Trim.Length > 0 AndAlso FldFormat.Trim.Length > 0 Then
          FieldValue = ApplyFormat(FieldValue, FldFormat)
        End If
      Catch Exp
      End Try
      Return FieldValue
    End Get
  End Property

  ''' <summary>
  ''' FormatStr is compared with FieldFormat member names, case-sensitively. A name not listed here
  ''' returns the value unchanged.
  ''' </summary>
  Private Function ApplyFormat(ByVal OrgValue As String, ByVal FormatStr As String) As String
    Dim FormatedStr As String = OrgValue
    Dim TodayVal As Date = Date.Today
    Dim IntVal As Integer = 0
    Dim D8Val As Double = 0.0
    '-----------------------------------------------------
    Select Case FormatStr
      Case FieldFormat.Lower.ToString
        FormatedStr = OrgValue.ToLower
      Case FieldFormat.Upper.ToString
        FormatedStr = OrgValue.ToUpper
      Case FieldFormat.FullTitleCase.ToString
        ' Lowering first lets ToTitleCase capitalize words it would otherwise leave alone in all
        ' caps, so "JOHN SMITH" becomes "John Smith".
        FormatedStr = Threading.Thread.CurrentThread.CurrentCulture.TextInfo.ToTitleCase(OrgValue.ToLower)
      Case FieldFormat.TitleCase.ToString
        If OrgValue.Trim.Length > 0 Then
          ' Only the first character is raised and the rest keep their case, so "mcDonald" becomes
          ' "McDonald".
          FormatedStr = OrgValue.Substring(0, 1).ToUpper & OrgValue.Substring(1)
        End If
      Case FieldFormat.DayDateYear.ToString
        TodayVal = CDate(OrgValue)
        ' "MMMM" spells out the month name, and "dd" pads the day to two digits.
        FormatedStr = Format(TodayVal, "MMMM dd, yyyy")
      Case FieldFormat.MMDDYYYY.ToString
        TodayVal = CDate(OrgValue)
        FormatedStr = Format(TodayVal, "MM/dd/yyyy")
      Case FieldFormat.NYStyleDate.ToString
        TodayVal = CDate(OrgValue)
        FormatedStr = NotaryFormatedDate(TodayVal)
      Case FieldFormat.IntegerNumberFormat.ToString
        IntVal = CInt(OrgValue)
        ' The section after ";" formats negative numbers, so -1234 shows as (1,234). CInt rounds
        ' fractions and throws on non-numeric text, which GetFieldData catches.
        FormatedStr = Format(IntVal, "#,##0;(#,##0)")
      Case FieldFormat.DollarDecimalFormat.ToString
        D8Val = CDbl(OrgValue)
        ' 1234.5 becomes $1,234.50, and -1234.5 becomes ($1,234.50).
        FormatedStr = Format(D8Val, "$#,##0.00;($#,##0.00)")
      Case FieldFormat.DecimalFormat.ToString
        D8Val = CDbl(OrgValue)
        FormatedStr = Format(D8Val, "#,##0.00;(#,##0.00)")
      Case FieldFormat.DollarNumberFormat.ToString
        D8Val = CDbl(OrgValue)
        ' No decimals are shown, so 1234.6 becomes $1,235.
        FormatedStr = Format(D8Val, "$#,##0;($#,##0)")
    End Select
    Return FormatedStr
  End Function

  ''' <summary>
  ''' Builds the ordinal day phrase; for example, day 22 gives "22nd day of " followed by the month
  ''' name and year. Days 11 to 19 always take "th", so 11, 12 and 13 avoid "st", "nd" and "rd".
  ''' Other days take their suffix from the last digit, and 10, 20 and 30 fall to "th" through the
  ''' zero case.
  ''' </summary>
  Private Function NotaryFormatedDate(ByVal dteDate As Date) As String
    Dim day As Integer
    Dim DateVal As String = ""
    Dim PostFix As String
    If Microsoft.VisualBasic.Day(dteDate) > 10 And Microsoft.VisualBasic.Day(dteDate) < 20 Then
      PostFix = "th"
    Else
      day = Microsoft.VisualBasic.Day(dteDate) Mod 10
      If day = 0 Then
        PostFix = "th"
      ElseIf day = 1 Then
        PostFix = "st"
      ElseIf day = 2 Then
        PostFix = "nd"
      ElseIf day = 3 Then
        PostFix = "rd"
      Else
        PostFix = "th"
      End If
    End If

    DateVal = Microsoft.VisualBasic.Day(dteDate) & PostFix & " day of " & Format(dteDate, "MMMM yyyy")
    Return DateVal
  End Function
#End Region

End Class
