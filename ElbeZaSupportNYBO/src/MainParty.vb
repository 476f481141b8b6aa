' Abstract base for a person in a case. It adds personal details, a birth address, two employers
' and group insurance to PartyBase, all sharing one CaseManager. Every change made through a
' setter, and every DataChanged from the birth address, is forwarded to Manager_.MarkDirty. Save
' writes one XML element: base attributes first, then its own, then those of the subclass, and
' then the child elements. GetFieldData turns a sub-object tag or field tag into display text and
' throws when nothing matches. Subclasses must supply Save(), SaveAdditionalAttribs and the notes
' label.
Partial Public MustInherit Class MainParty
	Inherits PartyBase


#Region "Declarations"

	''' <summary>
	''' This is the source of the XML writer, the target of dirty marking and the supplier of the
	''' statement date used for Age; it is also passed to both employers and the insurance.
	''' </summary>
	Protected Manager_ As CaseManager
	Private WithEvents MI_ As String = ""
	Private PHONE_2_ As String = "",
	CELL_No_ As String = "", Notes_ As String = "", DOB_ As Date = Nothing,
	DOBExists_ As Boolean = False
	''' <summary>
	''' Declared WithEvents so that BirthAddressBO__DataChanged can forward edits made to the birth
	''' address.
	''' </summary>
	Private WithEvents BirthAddressBO_ As Address
	''' <summary>
	''' The default of 1 is cast to Common.LocalityType when the Locality tag is read.
	''' </summary>
	Private Locality_ As Integer = 1,
	County_ As String = "",
	SSN_ As String = ""
	Private Emp1 As Employer
	Private Emp2 As Employer
	Private GroupInsurance_ As GrpInsurance

	Private CP_NCP_Status_ As String = "" ' Business Rule sets this field.

#End Region

#Region "Constructor"

	Friend Sub New(ByVal Manager As CaseManager)
		Manager_ = Manager
		BirthAddressBO_ = New Address()
		Emp1 = New Employer(Manager_)
		Emp2 = New Employer(Manager_)
		GroupInsurance_ = New GrpInsurance(Manager_)


	End Sub

#End Region

#Region "Properties"

	Public Property MiddleInitial() As String
		Get
			Return MI_
		End Get
		Set(ByVal Value As String)
			If MI_ <> Value Then
				MarkDirty = True
				MI_ = Value
			End If
		End Set
	End Property
	Public Property Phone2() As String
		Get
			Return PHONE_2_
		End Get
		Set(ByVal Value As String)
			If PHONE_2_ <> Value Then
				MarkDirty = True
				PHONE_2_ = Value
			End If
		End Set
	End Property
	Public Property CellPhone() As String
		Get
			Return CELL_No_
		End Get
		Set(ByVal Value As String)
			If CELL_No_ <> Value Then
				MarkDirty = True
				CELL_No_ = Value
			End If
		End Set
	End Property
	Public ReadOnly Property BirthAddress() As Address
		Get
			Return BirthAddressBO_
		End Get
	End Property

	Public Property Locality() As Integer
		Get
			Return Locality_
		End Get
		Set(ByVal Value As Integer)
			If Locality_ <> Value Then
				MarkDirty = True
				Locality_ = Value
			End If
		End Set
	End Property
	Public Property County() As String
		Get
			Return County_
		End Get
		Set(ByVal Value As String)
			If County_ <> Value Then
				MarkDirty = True
				County_ = Value
			End If
		End Set
	End Property
	Public Property SSN() As String
		Get
			Return SSN_
		End Get
		Set(ByVal Value As String)
			If SSN_ <> Value Then
				MarkDirty = True
				SSN_ = Value
			End If
		End Set
	End Property

	Public Property Notes() As String
		Get
			Return Notes_
		End Get
		Set(ByVal Value As String)
			If Notes_ <> Value Then
				MarkDirty = True
				Notes_ = Value
			End If
		End Set
	End Property
	''' <summary>
	''' The getter returns Date's default (unset) value as a short date string while no date is set.
	''' The setter converts the text with CType, which throws on text that is not a date. It
	''' compares only the date part and keeps the time stripped.
	''' </summary>
	Public Property BirthDate() As String
		Get
			Return DOB_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If DOB_.ToShortDateString <> CType(Value, Date).ToShortDateString Then
				MarkDirty = True
				DOB_ = CType(CType(Value, Date).ToShortDateString, Date)
			End If
		End Set
	End Property
	''' <summary>
	''' The getter ignores DOBExists_ and tests only whether DOB_ still holds Date's default value.
	''' Setting False resets BirthDate through its setter, which marks the case dirty only if the
	''' date actually changes.
	''' </summary>
	Public Property BirthDateExists() As Boolean
		Get
			Dim Dt As String = DOB_.ToShortDateString
			Return (Dt <> CDate(Nothing).ToShortDateString)
		End Get
		Set(ByVal Value As Boolean)
			If DOBExists_ <> Value Then
				MarkDirty = True
				DOBExists_ = Value
			End If

			If DOBExists_ = False Then
				BirthDate = CDate(Nothing).ToShortDateString
			End If
		End Set
	End Property
	Public ReadOnly Property Employer1() As Employer
		Get
			Return Emp1
		End Get
	End Property
	Public ReadOnly Property Employer2() As Employer
		Get
			Return Emp2
		End Get
	End Property
	Public ReadOnly Property GroupInsurance() As GrpInsurance
		Get
			Return GroupInsurance_
		End Get
	End Property

	Public Property CP_NCP_Status() As String
		Get
			Return CP_NCP_Status_
		End Get
		Friend Set(ByVal Value As String)
			If CP_NCP_Status_ <> Value Then
				MarkDirty = True
				CP_NCP_Status_ = Value
			End If
		End Set
	End Property

	Protected MustOverride ReadOnly Property GetNotesLblValue() As String

#End Region

	''' <summary>
	''' All attributes, including those from SaveAdditionalAttribs, must be written before the first
	''' child element, because XmlWriter allows no attributes after child content.
	''' </summary>
	Protected Sub Save(ByVal CompName As String)

		With Manager_.TextWriter
			.WriteStartElement(CompName)
			SaveAtributes(Manager_)
			.WriteAttributeString("mi", MiddleInitial)
			.WriteAttributeString("phone2", Phone2)
			.WriteAttributeString("cellphone", CellPhone)
			.WriteAttributeString("Notes", Notes)
			' Written as a short date string, so the format follows the current culture.
			.WriteAttributeString("dob", BirthDate)
			.WriteAttributeString("Locality", CStr(Locality))
			.WriteAttributeString("County", County)
			.WriteAttributeString("ssn", SSN)
			SaveAdditionalAttribs()
			BirthAddressBO_.Save(Manager_, "birthAddress")
			Employer1.Save("E1")
			Employer2.Save("E2")
			GroupInsurance.Save()
			.WriteEndElement()
		End With
	End Sub

	Friend MustOverride Sub Save()
	Friend MustOverride Sub SaveAdditionalAttribs()
	''' <summary>
	''' Routes every dirty mark from this party to the CaseManager, so an edit here marks the whole
	''' case changed.
	''' </summary>
	Protected Overrides WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property

	Private Sub BirthAddressBO__DataChanged() Handles BirthAddressBO_.DataChanged
		MarkDirty = True
	End Sub

	''' <summary>
	''' E1, E2 and IP send the tag to the matching sub-object; any other sub-object name is looked
	''' up among this party's own fields, and tags not listed below go to GetBaseFieldData.
	''' </summary>
	Default Friend Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
		Get
			Dim strReturn As String = Nothing

			Select Case SubObjName1
				Case "E1" : strReturn = Emp1.GetFieldData("", FieldName)
				Case "E2" : strReturn = Emp2.GetFieldData("", FieldName)
				Case "IP" : strReturn = GroupInsurance.GetFieldData(FieldName)
				Case Else
					Select Case FieldName
						Case "Notes_Label"
							' Gives the subclass label, a line break and the trimmed notes, or ""
							' when there are no notes.
							If Notes.Trim().Length > 0 Then
								strReturn = GetNotesLblValue & vbCrLf & Notes.Trim()
							Else
								strReturn = ""
							End If
						Case "Name"
							strReturn = Common.GetFullName(Name1, MiddleInitial, Name2)
						Case "County"
							strReturn = County
						Case "ssn"
							strReturn = Common.GetSSNFormat(SSN)
						Case "dob"
							strReturn = ""
							If BirthDateExists = True Then
								strReturn = BirthDate
							End If
						Case "VBirthAddress"
							strReturn = BirthAddressBO_.getFullAddress(Common.AddressCombinedType.Vert)
						Case "HBirthAddress"
							strReturn = BirthAddressBO_.getFullAddress(Common.AddressCombinedType.HorzComma)
						Case "BirthState"
							strReturn = BirthAddressBO_.State
						Case "Locality"
							Dim loc As Common.LocalityType
							' The enum member name plus " of" is returned; a value with no defined
							' member appears as its number, such as "7 of".
							loc = CType(Locality, Common.LocalityType)
							strReturn = loc.ToString() & " of"
						Case "Age"
							' The age is measured to the case's statement date, not to today. This
							' check reads the DOBExists_ flag, whereas the dob tag above uses the
							' BirthDateExists getter.
							If Manager_.FinancesBasicInfo.StatementDateExists = True Then
								If DOBExists_ Then
									strReturn = Common.GetAge(DOB_, CType(Manager_.FinancesBasicInfo.StatementDate, Date))
								Else
									strReturn = ""
								End If
							Else
								strReturn = ""
							End If
						Case "StatusCPNCP"
							strReturn = CP_NCP_Status
						Case "Address"
							' Uses the party's own address from the base class, not the birth
							' address.
							strReturn = Me.Address.getFullAddress(Common.AddressCombinedType.HorzComma)
						Case "Employer"
							strReturn = Emp1.Name1
						Case Else
							strReturn = GetBaseFieldData(FieldName)
					End Select
			End Select

			' Only Nothing counts as an unknown tag; an empty string is a valid blank result.
			If strReturn Is Nothing Then
				Throw New Exception(FieldName & " Not an valid field tag.")
			End If

			Return strReturn
		End Get
	End Property

End Class
