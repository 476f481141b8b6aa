''' <summary>
''' Holds the case's settlement, divorce, marriage, complaint and separation dates plus a free-text
''' prior-statement field, and reports each real change to the owning CaseManager so the case is
''' marked dirty. Each date is a DateTime in which DateTime.MinValue means "not set". The string
''' properties parse and format through short-date text, and each Exists getter is worked out from
''' that sentinel rather than from its stored flag. Save writes all values as attributes of one
''' dates element on the manager's shared TextWriter. The default GetFieldData indexer maps field
''' tags to display text and turns unset dates into empty strings.
''' </summary>
Public Class Dates
	Private Manager_ As CaseManager
	Private SettleDt_ As DateTime = DateTime.MinValue
	''' <summary>
	''' Only this flag's own setter reads it, to decide whether to mark dirty; SettlementDateExists
	''' reports existence from SettleDt_ instead.
	''' </summary>
	Private SettleDtExists_ As Boolean = False
	Private DivorceDt_ As DateTime = DateTime.MinValue
	Private DivorceDtExists_ As Boolean = False
	Private MarriageDt_ As DateTime = DateTime.MinValue
	Private MarriageDtExists_ As Boolean = False
	Private ComplaintDt_ As DateTime = DateTime.MinValue
	Private ComplaintDtExists_ As Boolean = False
	Private SeparationDt_ As DateTime = DateTime.MinValue
	Private SeparationDtExists_ As Boolean = False
	Private PriorStatementDates_ As String = ""

	Friend Sub New(ByVal Manager As CaseManager)
		Manager_ = Manager
	End Sub

	''' <summary>
	''' Write-only relay to the manager's dirty flag. The setters below assign it only when a value
	''' really changes, so setting an equal value again leaves the case clean.
	''' </summary>
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property
	Public Property SettlementDate() As String
		Get
			' An unset date returns the short-date text of DateTime.MinValue, not an empty string;
			' callers that need blank output check SettlementDateExists, as GetFieldData does.
			Return SettleDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			' CDate parses with the current culture and throws on empty or unparsable text.
			' Comparing short-date strings ignores the time of day, and storing the re-parsed
			' short-date text drops it, so any time is kept as midnight of that day.
			If SettleDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				SettleDt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property

	Public Property SettlementDateExists() As Boolean
		Get
			' Existence comes from the date itself, so setting SettlementDateExists to True alone
			' still reports False until a real date is assigned.
			Return SettleDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If (SettleDtExists_ <> Value) Then
				MarkDirty = True
				SettleDtExists_ = Value
			End If

			' Runs even when the flag did not change. It resets the date to the sentinel through
			' SettlementDate, which marks dirty again only if a real date was stored.
			If (SettleDtExists_ = False) Then
				SettlementDate = DateTime.MinValue.ToShortDateString
			End If
		End Set
	End Property

	Public Property DivorceDate() As String
		Get
			Return DivorceDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If DivorceDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				DivorceDt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property

	Public Property DivorceDateExists() As Boolean
		Get
			Return DivorceDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If (DivorceDtExists_ <> Value) Then
				MarkDirty = True
				DivorceDtExists_ = Value
			End If

			If (DivorceDtExists_ = False) Then
				DivorceDate = DateTime.MinValue.ToShortDateString
			End If
		End Set
	End Property

	Public Property MarriageDate() As String
		Get
			Return MarriageDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If MarriageDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				MarriageDt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property

	Public Property MarriageDateExists() As Boolean
		Get
			Return MarriageDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If (MarriageDtExists_ <> Value) Then
				MarkDirty = True
				MarriageDtExists_ = Value
			End If

			If (MarriageDtExists_ = False) Then
				MarriageDate = DateTime.MinValue.ToShortDateString
			End If
		End Set
	End Property

	Public Property ComplaintDate() As String
		Get
			Return ComplaintDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If ComplaintDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				ComplaintDt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property

	Public Property ComplaintDateExists() As Boolean
		Get
			Return ComplaintDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If (ComplaintDtExists_ <> Value) Then
				MarkDirty = True
				ComplaintDtExists_ = Value
			End If

			If (ComplaintDtExists_ = False) Then
				ComplaintDate = DateTime.MinValue.ToShortDateString
			End If
		End Set
	End Property

	Public Property SeparationDate() As String
		Get
			Return SeparationDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If SeparationDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				SeparationDt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property

	Public Property SeparationDateExists() As Boolean
		Get
			Return SeparationDt_.ToShortDateString <> DateTime.MinValue.ToShortDateString
		End Get
		Set(ByVal Value As Boolean)
			If (SeparationDtExists_ <> Value) Then
				MarkDirty = True
				SeparationDtExists_ = Value
			End If

			If (SeparationDtExists_ = False) Then
				SeparationDate = DateTime.MinValue.ToShortDateString
			End If
		End Set
	End Property

	Public Property PriorStatementDates() As String
		Get
			Return PriorStatementDates_
		End Get
		Set(ByVal Value As String)
			If PriorStatementDates_ <> Value Then
				MarkDirty = True
				PriorStatementDates_ = Value
			End If
		End Set
	End Property
	Public Sub Save()
		With Manager_.TextWriter
			.WriteStartElement("dates")
			' Values come from the string getters, so an unset date is saved as the
			' culture-dependent short-date text of DateTime.MinValue rather than as a blank.
			.WriteAttributeString("statementDate", SettlementDate)
			.WriteAttributeString("divorceDate", DivorceDate)
			.WriteAttributeString("marriageDate", MarriageDate)
			.WriteAttributeString("seperationDate", ComplaintDate)
			.WriteAttributeString("complaintDate", SeparationDate)
			.WriteAttributeString("priorDate", PriorStatementDates)
			.WriteEndElement()
		End With
	End Sub
	''' <summary>
	''' Default indexer for field lookup: SubObjName is ignored and FieldName picks the value.
	''' Nothing marks an unmatched tag and ends in an exception, while an empty string is a valid
	''' blank for an unset date.
	''' </summary>
	Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
		Get
			Dim Value As String = Nothing
			Select Case FieldName
				Case "marriageDate"
					If MarriageDateExists Then
						Value = MarriageDate.ToString()
					Else
						Value = ""
					End If
				Case "statementDate"
					If SettlementDateExists Then
						Value = SettlementDate.ToString()
					Else
						Value = ""
					End If
				Case "divorceDate"
					If DivorceDateExists Then
						Value = DivorceDate.ToString()
					Else
						Value = ""
					End If
				Case "priorDate"
					Value = PriorStatementDates.ToString()

				' For petitioner-side AttorneyFor values birthDate reads PlaintiffInfoBO and
				' otherBirthDate reads DefendantInfoBO; respondent-side values swap them. Any
				' other AttorneyFor leaves Value as Nothing, so the tag is reported as invalid.
				Case "birthDate"
					Select Case Manager_.GroupAttorney.AttorneyFor
						Case ATTypeClient.PetitionerAttorney, ATTypeClient.PetitionerOther_AttorneyAttorney
							If Manager_.PlaintiffInfoBO.BirthDateExists Then
								Value = Manager_.PlaintiffInfoBO.BirthDate
							Else
								Value = ""
							End If

						Case ATTypeClient.RespondentAttorney, ATTypeClient.RespondentOther_AttorneyAttorney
							If Manager_.DefendantInfoBO.BirthDateExists Then
								Value = Manager_.DefendantInfoBO.BirthDate
							Else
								Value = ""
							End If
					End Select
				Case "otherBirthDate"
					Select Case Manager_.GroupAttorney.AttorneyFor
						Case ATTypeClient.PetitionerAttorney, ATTypeClient.PetitionerOther_AttorneyAttorney
							If Manager_.DefendantInfoBO.BirthDateExists Then
								Value = Manager_.DefendantInfoBO.BirthDate
							Else
								Value = ""
							End If

						Case ATTypeClient.RespondentAttorney, ATTypeClient.RespondentOther_AttorneyAttorney
							If Manager_.PlaintiffInfoBO.BirthDateExists Then
								Value = Manager_.PlaintiffInfoBO.BirthDate
							Else
								Value = ""
							End If
					End Select

				Case "seperationDate"
					If SeparationDateExists Then
						Value = SeparationDate.ToString()
					Else
						Value = ""
					End If
				Case "complaintDate"
					If ComplaintDateExists Then
						Value = ComplaintDate.ToString()
					Else
						Value = ""
					End If
			End Select
			' The message names the tag that matched no case.
			If Value Is Nothing Then
				Throw New Exception(FieldName & " Not a valid field tag.")
			Else
				Return Value
			End If
		End Get
	End Property
End Class
