''' <summary>
''' Stores ten optional dates for a case, each kept as a Date with DateTime.MinValue meaning no
''' date, and exposes them as short-date text. Each field has a text property that parses the input
''' and stores only the day. A paired Exists property reports whether a date is present from the
''' date itself, and setting it False clears that date. Any change marks the owning CaseManager
''' dirty. The default indexer returns a field's text by tag, or "" when the date is absent, and
''' Save writes all ten dates as attributes of one XML element.
''' </summary>
Public Class MiscDateFlds
	Private Manager_ As CaseManager

	Friend Sub New(ByVal Manager As CaseManager)
		Manager_ = Manager
	End Sub

	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			' Requires a non-Nothing manager, because no check is made before setting its dirty
			' flag.
			Manager_.MarkDirty = Value
		End Set
	End Property

	''' <summary>
	''' DateTime.MinValue doubles as the no-date marker; Field1DateExists compares against it.
	''' </summary>
	Private Fld1Dt_ As Date = DateTime.MinValue
	''' <summary>
	''' Holds the last value given to Field1DateExists. Only that setter reads it; the getter
	''' derives presence from Fld1Dt_.
	''' </summary>
	Private Fld1DtExists_ As Boolean = False
	Public Property Field1Date() As String
		Get
			' An absent date still returns the short-date text of MinValue, not an empty string.
			' Use Field1DateExists or the indexer to tell the two apart.
			Return Fld1Dt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			' Both sides are compared as short-date text, so a new value on the same day but at a
			' different time is not a change. CDate parses with the current culture and throws on
			' text that is not a date, including an empty string.
			If Fld1Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				' Round-tripping through the short-date string drops the time of day, e.g. 3:45 PM
				' on a given day is stored as midnight of that day.
				Fld1Dt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	Public Property Field1DateExists() As Boolean
		Get
			' Presence comes from the stored date, not from Fld1DtExists_, so setting this True
			' shows no effect until a real date is assigned.
			Return Fld1Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			' Flipping the flag marks the manager dirty even when the date itself does not change.
			If Not Fld1DtExists_ = Value Then
				MarkDirty = True
				Fld1DtExists_ = Value
			End If
			' Setting False always resets the date to MinValue through Field1Date, which marks
			' dirty only if a date was stored.
			If Not Fld1DtExists_ Then Field1Date = Date.MinValue.ToShortDateString
		End Set
	End Property

	''' <summary>
	''' Fields 2 through 10 repeat field 1's pattern exactly, so any change to one field's rules
	''' must be copied to each of them.
	''' </summary>
	Private Fld2Dt_ As Date = DateTime.MinValue
	Private Fld2DtExists_ As Boolean = False
	Public Property Field2Date() As String
		Get
			Return Fld2Dt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If Fld2Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				Fld2Dt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	Public Property Field2DateExists() As Boolean
		Get
			Return Fld2Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If Not Fld2DtExists_ = Value Then
				MarkDirty = True
				Fld2DtExists_ = Value
			End If
			' Setting Field2DateExists to True while no date is stored leaves the getter returning
			' False.
			If Not Fld2DtExists_ Then Field2Date = Date.MinValue.ToShortDateString
		End Set
	End Property

	Private Fld3Dt_ As Date = DateTime.MinValue
	Private Fld3DtExists_ As Boolean = False
	Public Property Field3Date() As String
		Get
			Return Fld3Dt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If Fld3Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				Fld3Dt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	Public Property Field3DateExists() As Boolean
		Get
			Return Fld3Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If Not Fld3DtExists_ = Value Then
				MarkDirty = True
				Fld3DtExists_ = Value
			End If
			If Not Fld3DtExists_ Then Field3Date = Date.MinValue.ToShortDateString
		End Set
	End Property

	Private Fld4Dt_ As Date = DateTime.MinValue
	Private Fld4DtExists_ As Boolean = False
	Public Property Field4Date() As String
		Get
			Return Fld4Dt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If Fld4Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				Fld4Dt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	Public Property Field4DateExists() As Boolean
		Get
			Return Fld4Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If Not Fld4DtExists_ = Value Then
				MarkDirty = True
				Fld4DtExists_ = Value
			End If
			If Not Fld4DtExists_ Then Field4Date = Date.MinValue.ToShortDateString
		End Set
	End Property

	Private Fld5Dt_ As Date = DateTime.MinValue
	Private Fld5DtExists_ As Boolean = False
	Public Property Field5Date() As String
		Get
			Return Fld5Dt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If Fld5Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				Fld5Dt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	Public Property Field5DateExists() As Boolean
		Get
			Return Fld5Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			' The flag and date steps are independent, so turning the flag off can mark dirty
			' twice in a row, once for the flag and once for the cleared date.
			If Not Fld5DtExists_ = Value Then
				MarkDirty = True
				Fld5DtExists_ = Value
			End If
			If Not Fld5DtExists_ Then Field5Date = Date.MinValue.ToShortDateString
		End Set
	End Property

	Private Fld6Dt_ As Date = DateTime.MinValue
	Private Fld6DtExists_ As Boolean = False
	Public Property Field6Date() As String
		Get
			Return Fld6Dt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If Fld6Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				Fld6Dt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	Public Property Field6DateExists() As Boolean
		Get
			Return Fld6Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If Not Fld6DtExists_ = Value Then
				MarkDirty = True
				Fld6DtExists_ = Value
			End If
			If Not Fld6DtExists_ Then Field6Date = Date.MinValue.ToShortDateString
		End Set
	End Property

	Private Fld7Dt_ As Date = DateTime.MinValue
	Private Fld7DtExists_ As Boolean = False
	Public Property Field7Date() As String
		Get
			Return Fld7Dt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If Fld7Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				Fld7Dt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	Public Property Field7DateExists() As Boolean
		Get
			Return Fld7Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If Not Fld7DtExists_ = Value Then
				MarkDirty = True
				Fld7DtExists_ = Value
			End If
			If Not Fld7DtExists_ Then Field7Date = Date.MinValue.ToShortDateString
		End Set
	End Property

	Private Fld8Dt_ As Date = DateTime.MinValue
	Private Fld8DtExists_ As Boolean = False
	Public Property Field8Date() As String
		Get
			Return Fld8Dt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If Fld8Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				Fld8Dt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	Public Property Field8DateExists() As Boolean
		Get
			Return Fld8Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If Not Fld8DtExists_ = Value Then
				MarkDirty = True
				Fld8DtExists_ = Value
			End If
			If Not Fld8DtExists_ Then Field8Date = Date.MinValue.ToShortDateString
		End Set
	End Property

	Private Fld9Dt_ As Date = DateTime.MinValue
	Private Fld9DtExists_ As Boolean = False
	Public Property Field9Date() As String
		Get
			Return Fld9Dt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If Fld9Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				Fld9Dt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	Public Property Field9DateExists() As Boolean
		Get
			Return Fld9Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If Not Fld9DtExists_ = Value Then
				MarkDirty = True
				Fld9DtExists_ = Value
			End If
			If Not Fld9DtExists_ Then Field9Date = Date.MinValue.ToShortDateString
		End Set
	End Property

	''' <summary>
	''' The tag "Fld10" in the indexer and the attribute "fld10" in Save both map to this pair.
	''' </summary>
	Private Fld10Dt_ As Date = DateTime.MinValue
	Private Fld10DtExists_ As Boolean = False
	Public Property Field10Date() As String
		Get
			Return Fld10Dt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If Fld10Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				Fld10Dt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
	Public Property Field10DateExists() As Boolean
		Get
			Return Fld10Dt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If Not Fld10DtExists_ = Value Then
				MarkDirty = True
				Fld10DtExists_ = Value
			End If
			If Not Fld10DtExists_ Then Field10Date = Date.MinValue.ToShortDateString
		End Set
	End Property

	Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
		Get
			' Nothing marks an unmatched tag. Each matched case overwrites it with "" or a date,
			' so only an unknown tag reaches the throw.
			Dim str$ = Nothing
			Select Case FieldName
				' Tags are "Fld" followed by a number from 1 to 10, e.g. "Fld3"; each
				' concatenation is a constant string.
				Case "Fld" & 1
					str = ""
					If Field1DateExists Then str = Field1Date
				Case "Fld" & 2
					str = ""
					If Field2DateExists Then str = Field2Date
				Case "Fld" & 3
					str = ""
					If Field3DateExists Then str = Field3Date
				Case "Fld" & 4
					str = ""
					If Field4DateExists Then str = Field4Date
				Case "Fld" & 5
					str = ""
					If Field5DateExists Then str = Field5Date
				Case "Fld" & 6
					str = ""
					If Field6DateExists Then str = Field6Date
				Case "Fld" & 7
					str = ""
					If Field7DateExists Then str = Field7Date
				Case "Fld" & 8
					str = ""
					If Field8DateExists Then str = Field8Date
				Case "Fld" & 9
					str = ""
					If Field9DateExists Then str = Field9Date
				Case "Fld" & 10
					str = ""
					If Field10DateExists Then str = Field10Date
			End Select
			' Tags outside "Fld1" to "Fld10", such as "fld1" in a different case or "Fld11", end
			' here.
			If str Is Nothing Then Throw New Exception(FieldName & " Not an valid field tag.")
			Return str
		End Get
	End Property

	Friend Sub Save()
		With Manager_.TextWriter
			' Unlike the indexer, Save writes absent dates as the short-date text of MinValue, and
			' the attribute names use lowercase "fld1" to "fld10".
			.WriteStartElement("MiscDates")
			.WriteAttributeString("fld" & 1, Field1Date)
			.WriteAttributeString("fld" & 2, Field2Date)
			.WriteAttributeString("fld" & 3, Field3Date)
			.WriteAttributeString("fld" & 4, Field4Date)
			.WriteAttributeString("fld" & 5, Field5Date)
			.WriteAttributeString("fld" & 6, Field6Date)
			.WriteAttributeString("fld" & 7, Field7Date)
			.WriteAttributeString("fld" & 8, Field8Date)
			.WriteAttributeString("fld" & 9, Field9Date)
			.WriteAttributeString("fld" & 10, Field10Date)
			' Closes the MiscDates element, so all ten attributes always sit on that single
			' element.
			.WriteEndElement()
		End With
	End Sub
End Class
