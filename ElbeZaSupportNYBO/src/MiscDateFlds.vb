' Keeps ten optional dates for a case. Each is stored at midnight as a DateTime, is handled as
' short-date text in the current culture, and is treated as absent while it equals
' DateTime.MinValue. Setters that change a value set MarkDirty on the owning CaseManager before
' storing it. GetFieldData returns a date by tag, "Fld1" to "Fld10", giving "" for an absent one.
' Save emits all ten as fld1 to fld10 attributes of a MiscDates element on the manager's
' XmlTextWriter, where an absent date is written as MinValue's short-date text.
Imports System.Xml
Public Class MiscDateFlds
	''' <summary>
	''' Nothing checks the manager, so passing Nothing surfaces as a NullReferenceException on the
	''' first real change or on Save.
	''' </summary>
	Friend Sub New(Manager As CaseManager)
		Manager_ = Manager
	End Sub 'New
	''' <summary>
	''' Relays the value to the manager; this class sets it to True only and never resets it.
	''' </summary>
	Private WriteOnly Property MarkDirty() As Boolean
		Set(Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property
	''' <summary>
	''' Source of the XmlTextWriter used by Save and target of all dirty notifications.
	''' </summary>
	Private Manager_ As CaseManager
	''' <summary>
	''' A date equal to MinValue means "no date"; the Exists getters test for it, and clearing
	''' writes it back.
	''' </summary>
	Private Fld1Dt_ As DateTime = DateTime.MinValue
	''' <summary>
	''' Updated only by the Field1DateExists setter; the matching getter ignores it and judges
	''' presence from Fld1Dt_.
	''' </summary>
	Private Fld1DtExists_ As Boolean = False
	Private Fld2Dt_ As DateTime = DateTime.MinValue
	Private Fld2DtExists_ As Boolean = False
	Private Fld3Dt_ As DateTime = DateTime.MinValue
	Private Fld3DtExists_ As Boolean = False
	Private Fld4Dt_ As DateTime = DateTime.MinValue
	Private Fld4DtExists_ As Boolean = False
	Private Fld5Dt_ As DateTime = DateTime.MinValue
	Private Fld5DtExists_ As Boolean = False
	Private Fld6Dt_ As DateTime = DateTime.MinValue
	Private Fld6DtExists_ As Boolean = False
	Private Fld7Dt_ As DateTime = DateTime.MinValue
	Private Fld7DtExists_ As Boolean = False
	Private Fld8Dt_ As DateTime = DateTime.MinValue
	Private Fld8DtExists_ As Boolean = False
	Private Fld9Dt_ As DateTime = DateTime.MinValue
	Private Fld9DtExists_ As Boolean = False
	Private Fld10Dt_ As DateTime = DateTime.MinValue
	Private Fld10DtExists_ As Boolean = False
       ''' <summary>
       ''' An unset field reads as MinValue formatted with the current culture's short-date pattern,
       ''' not as an empty string.
       ''' </summary>
       Public Property Field1Date() As String
           Get
               Return Fld1Dt_.ToShortDateString
           End Get
           Set(ByVal Value As String)
               ' Only the day is compared, through short-date strings. With 3/5/2020 stored under
               ' en-US, "3/5/2020 2:30 PM" is equal and changes nothing, while "3/6/2020 9:00 AM"
               ' marks dirty and stores 3/6/2020. Unparseable text makes CType throw an
               ' InvalidCastException before any state changes.
               If Fld1Dt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
                   MarkDirty = True
                   ' Formatting and re-parsing strips the time, so the field holds midnight of the
                   ' given day.
                   Fld1Dt_ = CDate(CType(Value, DateTime).ToShortDateString)
               End If
           End Set
       End Property
       ''' <summary>
       ''' True only when the stored date's short text differs from MinValue's, so setting True by
       ''' itself still reads False until a date is assigned.
       ''' </summary>
       Public Property Field1DateExists() As Boolean
           Get
               Return Fld1Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
           End Get
           Set(ByVal Value As Boolean)
               ' Marks dirty only on an actual change of the flag.
               If Fld1DtExists_ <> Value Then
                   MarkDirty = True
                   Fld1DtExists_ = Value
               End If
               ' Resets the date through Field1Date so that the clear is dirty-tracked; when the
               ' date is already MinValue, the setter sees no change.
               If Fld1DtExists_ = False Then
                   Field1Date = DateTime.MinValue.ToShortDateString
               End If
           End Set
       End Property
       ''' <summary>
       ''' Date 2 uses the same scheme as Field1Date: dirty only when the day differs, and the time
       ''' is discarded.
       ''' </summary>
       Public Property Field2Date() As String
           Get
               Return Fld2Dt_.ToShortDateString
           End Get
           Set(ByVal Value As String)
               If Fld2Dt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
                   MarkDirty = True
                   Fld2Dt_ = CDate(CType(Value, DateTime).ToShortDateString)
               End If
           End Set
       End Property
       ''' <summary>
       ''' Presence of date 2 is read from the stored date; False clears it through Field2Date.
       ''' </summary>
       Public Property Field2DateExists() As Boolean
           Get
               Return Fld2Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
           End Get
           Set(ByVal Value As Boolean)
               If Fld2DtExists_ <> Value Then
                   MarkDirty = True
                   Fld2DtExists_ = Value
               End If
               If Fld2DtExists_ = False Then
                   Field2Date = DateTime.MinValue.ToShortDateString
               End If
           End Set
       End Property
       ''' <summary>
       ''' Date 3 uses the same day-only compare and midnight storage.
       ''' </summary>
       Public Property Field3Date() As String
           Get
               Return Fld3Dt_.ToShortDateString
           End Get
           Set(ByVal Value As String)
               If Fld3Dt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
                   MarkDirty = True
                   Fld3Dt_ = CDate(CType(Value, DateTime).ToShortDateString)
               End If
           End Set
       End Property
       ''' <summary>
       ''' Presence of date 3 is read from the stored date; False clears it through Field3Date.
       ''' </summary>
       Public Property Field3DateExists() As Boolean
           Get
               Return Fld3Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
           End Get
           Set(ByVal Value As Boolean)
               If Fld3DtExists_ <> Value Then
                   MarkDirty = True
                   Fld3DtExists_ = Value
               End If
               If Fld3DtExists_ = False Then
                   Field3Date = DateTime.MinValue.ToShortDateString
               End If
           End Set
       End Property
       ''' <summary>
       ''' Date 4 uses the same day-only compare and midnight storage.
       ''' </summary>
       Public Property Field4Date() As String
           Get
               Return Fld4Dt_.ToShortDateString
           End Get
           Set(ByVal Value As String)
               If Fld4Dt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
                   MarkDirty = True
                   Fld4Dt_ = CDate(CType(Value, DateTime).ToShortDateString)
               End If
           End Set
       End Property
       ''' <summary>
       ''' Presence of date 4 is read from the stored date; False clears it through Field4Date.
       ''' </summary>
       Public Property Field4DateExists() As Boolean
           Get
               Return Fld4Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
           End Get
           Set(ByVal Value As Boolean)
               If Fld4DtExists_ <> Value Then
                   MarkDirty = True
                   Fld4DtExists_ = Value
               End If
               If Fld4DtExists_ = False Then
                   Field4Date = DateTime.MinValue.ToShortDateString
               End If
           End Set
       End Property
       ''' <summary>
       ''' Date 5 uses the same day-only compare and midnight storage.
       ''' </summary>
       Public Property Field5Date() As String
           Get
               Return Fld5Dt_.ToShortDateString
           End Get
           Set(ByVal Value As String)
               If Fld5Dt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
                   MarkDirty = True
                   Fld5Dt_ = CDate(CType(Value, DateTime).ToShortDateString)
               End If
           End Set
       End Property
       ''' <summary>
       ''' Presence of date 5 is read from the stored date; False clears it through Field5Date.
       ''' </summary>
       Public Property Field5DateExists() As Boolean
           Get
               Return Fld5Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
           End Get
           Set(ByVal Value As Boolean)
               If Fld5DtExists_ <> Value Then
                   MarkDirty = True
                   Fld5DtExists_ = Value
               End If
               If Fld5DtExists_ = False Then
                   Field5Date = DateTime.MinValue.ToShortDateString
               End If
           End Set
       End Property
       ''' <summary>
       ''' Date 6 uses the same day-only compare and midnight storage.
       ''' </summary>
       Public Property Field6Date() As String
           Get
               Return Fld6Dt_.ToShortDateString
           End Get
           Set(ByVal Value As String)
               If Fld6Dt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
                   MarkDirty = True
                   Fld6Dt_ = CDate(CType(Value, DateTime).ToShortDateString)
               End If
           End Set
       End Property
       ''' <summary>
       ''' Presence of date 6 is read from the stored date; False clears it through Field6Date.
       ''' </summary>
       Public Property Field6DateExists() As Boolean
           Get
               Return Fld6Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
           End Get
           Set(ByVal Value As Boolean)
               If Fld6DtExists_ <> Value Then
                   MarkDirty = True
                   Fld6DtExists_ = Value
               End If
               If Fld6DtExists_ = False Then
                   Field6Date = DateTime.MinValue.ToShortDateString
               End If
           End Set
       End Property
       ''' <summary>
       ''' Date 7 uses the same day-only compare and midnight storage.
       ''' </summary>
       Public Property Field7Date() As String
           Get
               Return Fld7Dt_.ToShortDateString
           End Get
           Set(ByVal Value As String)
               If Fld7Dt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
                   MarkDirty = True
                   Fld7Dt_ = CDate(CType(Value, DateTime).ToShortDateString)
               End If
           End Set
       End Property
       ''' <summary>
       ''' Presence of date 7 is read from the stored date; False clears it through Field7Date.
       ''' </summary>
       Public Property Field7DateExists() As Boolean
           Get
               Return Fld7Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
           End Get
           Set(ByVal Value As Boolean)
               If Fld7DtExists_ <> Value Then
                   MarkDirty = True
                   Fld7DtExists_ = Value
               End If
               If Fld7DtExists_ = False Then
                   Field7Date = DateTime.MinValue.ToShortDateString
               End If
           End Set
       End Property
       ''' <summary>
       ''' Date 8 uses the same day-only compare and midnight storage.
       ''' </summary>
       Public Property Field8Date() As String
           Get
               Return Fld8Dt_.ToShortDateString
           End Get
           Set(ByVal Value As String)
               If Fld8Dt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
                   MarkDirty = True
                   Fld8Dt_ = CDate(CType(Value, DateTime).ToShortDateString)
               End If
           End Set
       End Property
       ''' <summary>
       ''' Presence of date 8 is read from the stored date; False clears it through Field8Date.
       ''' </summary>
       Public Property Field8DateExists() As Boolean
           Get
               Return Fld8Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
           End Get
           Set(ByVal Value As Boolean)
               If Fld8DtExists_ <> Value Then
                   MarkDirty = True
                   Fld8DtExists_ = Value
               End If
               If Fld8DtExists_ = False Then
                   Field8Date = DateTime.MinValue.ToShortDateString
               End If
           End Set
       End Property
       ''' <summary>
       ''' Date 9 uses the same day-only compare and midnight storage.
       ''' </summary>
       Public Property Field9Date() As String
           Get
               Return Fld9Dt_.ToShortDateString
           End Get
           Set(ByVal Value As String)
               If Fld9Dt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
                   MarkDirty = True
                   Fld9Dt_ = CDate(CType(Value, DateTime).ToShortDateString)
               End If
           End Set
       End Property
       ''' <summary>
       ''' Presence of date 9 is read from the stored date; False clears it through Field9Date.
       ''' </summary>
       Public Property Field9DateExists() As Boolean
           Get
               Return Fld9Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
           End Get
           Set(ByVal Value As Boolean)
               If Fld9DtExists_ <> Value Then
                   MarkDirty = True
                   Fld9DtExists_ = Value
               End If
               If Fld9DtExists_ = False Then
                   Field9Date = DateTime.MinValue.ToShortDateString
               End If
           End Set
       End Property
       ''' <summary>
       ''' Date 10 uses the same day-only compare and midnight storage.
       ''' </summary>
       Public Property Field10Date() As String
           Get
               Return Fld10Dt_.ToShortDateString
           End Get
           Set(ByVal Value As String)
               If Fld10Dt_.ToShortDateString <> CType(Value, DateTime).ToShortDateString Then
                   MarkDirty = True
                   Fld10Dt_ = CDate(CType(Value, DateTime).ToShortDateString)
               End If
           End Set
       End Property
       ''' <summary>
       ''' Presence of date 10 is read from the stored date; False clears it through Field10Date.
       ''' </summary>
       Public Property Field10DateExists() As Boolean
           Get
               Return Fld10Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
           End Get
           Set(ByVal Value As Boolean)
               If Fld10DtExists_ <> Value Then
                   MarkDirty = True
                   Fld10DtExists_ = Value
               End If
               If Fld10DtExists_ = False Then
                   Field10Date = DateTime.MinValue.ToShortDateString
               End If
           End Set
       End Property
       ''' <summary>
       ''' Each case label concatenates to "Fld1" through "Fld10". A present date yields its
       ''' short-date text and an absent one yields "", whereas Save writes MinValue's text for the
       ''' same field.
       ''' </summary>
       Friend Default ReadOnly Property GetFieldData(ByVal FieldName As String) As String
           Get
               Dim RetVal As String = Nothing
               Select Case FieldName
                   Case "Fld" & 1
                       ' The empty string marks the tag as known even when no date is present, so
                       ' only an unmatched name leaves RetVal as Nothing.
                       RetVal = ""
                       If Field1DateExists = True Then
                           RetVal = Field1Date
                       End If
                   Case "Fld" & 2
                       RetVal = ""
                       If Field2DateExists = True Then
                           RetVal = Field2Date
                       End If
                   Case "Fld" & 3
                       RetVal = ""
                       If Field3DateExists = True Then
                           RetVal = Field3Date
                       End If
                   Case "Fld" & 4
                       RetVal = ""
                       If Field4DateExists = True Then
                           RetVal = Field4Date
                       End If
                   Case "Fld" & 5
                       RetVal = ""
                       If Field5DateExists = True Then
                           RetVal = Field5Date
                       End If
                   Case "Fld" & 6
                       RetVal = ""
                       If Field6DateExists = True Then
                           RetVal = Field6Date
                       End If
                   Case "Fld" & 7
                       RetVal = ""
                       If Field7DateExists = True Then
                           RetVal = Field7Date
                       End If
                   Case "Fld" & 8
                       RetVal = ""
                       If Field8DateExists = True Then
                           RetVal = Field8Date
                       End If
                   Case "Fld" & 9
                       RetVal = ""
                       If Field9DateExists = True Then
                           RetVal = Field9Date
                       End If
                   Case "Fld" & 10
                       RetVal = ""
                       If Field10DateExists = True Then
                           RetVal = Field10Date
                       End If
               End Select
               ' Reached by any name that no case label matches. The tags here begin with "Fld",
               ' while Save writes attribute names beginning with "fld".
               If RetVal Is Nothing Then
                   Throw New Exception(FieldName & " Not an valid field tag.")
               End If
               Return RetVal
           End Get
       End Property
	''' <summary>
	''' Writes one MiscDates element wherever the writer currently stands, so the caller must have
	''' the writer ready to start an element. The writer is left unflushed and open.
	''' </summary>
	Friend Sub [Save]()
		Dim Writer As XmlTextWriter = Manager_.TextWriter
		Writer.WriteStartElement("MiscDates")
		' The text of FieldNDate goes out as-is, so an absent date is written as MinValue's short
		' date instead of empty.
		Writer.WriteAttributeString("fld" & 1, Me.Field1Date)
		Writer.WriteAttributeString("fld" & 2, Me.Field2Date)
		Writer.WriteAttributeString("fld" & 3, Me.Field3Date)
		Writer.WriteAttributeString("fld" & 4, Me.Field4Date)
		Writer.WriteAttributeString("fld" & 5, Me.Field5Date)
		Writer.WriteAttributeString("fld" & 6, Me.Field6Date)
		Writer.WriteAttributeString("fld" & 7, Me.Field7Date)
		Writer.WriteAttributeString("fld" & 8, Me.Field8Date)
		Writer.WriteAttributeString("fld" & 9, Me.Field9Date)
		Writer.WriteAttributeString("fld" & 10, Me.Field10Date)
		' Having only attributes, MiscDates is closed by XmlTextWriter as an empty self-closing
		' element.
		Writer.WriteEndElement()
		' Clears just the local variable; the writer itself is not closed.
		Writer = Nothing
	End Sub 'Save
End Class 'MiscDateFlds
