Option Strict Off
Option Explicit On
Imports ElbeZa.SupportNY.Common


''' <summary>
''' Court details for a case: county, judge and clerk. Edits are reported to the case manager.
''' </summary>
Public Class CourtInfo
	Private Manager_ As CaseManager
	''' <summary>
	''' Judge and clerk objects are created here, so they are never Nothing.
	''' </summary>
	Friend Sub New(ByVal Manager As CaseManager)
		Manager_ = Manager
		JudgeInfoBO_ = New OtherParty(Manager_)
		ClerkInfoBO_ = New OtherParty(Manager_)
	End Sub
	''' <summary>
	''' Court info keeps no changed flag of its own. Marking dirty goes straight to the manager.
	''' </summary>
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property
	
	'----- Judge Information ----
	Private JudgeInfoBO_ As OtherParty
	Public ReadOnly Property JudgeInfoBO() As OtherParty
		Get
			Return JudgeInfoBO_
		End Get
	End Property
	
	'----- Clerk Information ----
	Private ClerkInfoBO_ As OtherParty
	Public ReadOnly Property ClerkInfoBO() As OtherParty
		Get
			Return ClerkInfoBO_
		End Get
	End Property
	
	Private County_ As String = ""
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
	
	Friend Sub Save()
		With Manager_.TextWriter
			.WriteStartElement("CourtInfo")
			' The attribute has to be written before the judge and clerk child elements,
			' because the XML writer takes no attributes after child content.
			.WriteAttributeString("County", County)
			JudgeInfoBO_.Save("JudgeInfo")
			ClerkInfoBO_.Save("ClerkInfo")
			.WriteEndElement()
		End With
	End Sub
	
	'-- This subroutine will be needed to the excell part when we
	'-- want to access any field inside the case patition.
	Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
		Get
			Dim szFieldData As String = Nothing
			'                   **** JUDGE INFO FIELDS ****
			'                   [JI.FirstName]
			'                   [JI.MidInitial]
			'                   [JI.LastName]
			'                   [JI.PreFix]
			'                   [JI.Title]
			'                   [JI.Address1]
			'                   [JI.Address2]
			'                   [JI.City]
			'                   [JI.State]
			'                   [JI.Zip]
			'                   [JI.phone1]
			'
			'                   **** CLERK INFO FIELDS ****
			'                   [CL.FirstName]
			'                   [CL.MidInitial]
			'                   [CL.LastName]
			'                   [CL.PreFix]
			'                   [CL.Title]
			'                   [CL.Address1]
			'                   [CL.Address2]
			'                   [CL.City]
			'                   [CL.State]
			'                   [CL.Zip]
			'                   [CL.phone1]
			Select Case SubObjName
				Case "JI"
					szFieldData = JudgeInfoBO("", FieldName)
				Case "CL"
					szFieldData = ClerkInfoBO("", FieldName)
				' Any prefix other than JI or CL answers only the County field.
				Case Else
					Select Case FieldName
						Case "County"
							szFieldData = Me.County
					End Select
			End Select
			' Nothing marks an unknown tag. An empty County returns an empty string rather
			' than throwing.
			If szFieldData Is Nothing Then
				Throw New Exception(FieldName & " Not a valid field tag.")
			End If
			Return szFieldData
		End Get
	End Property
End Class
