' Holds a case's court details: the county, notes, and separate judge and clerk OtherParty objects
' built with the same CaseManager. County and Notes setters mark the manager dirty only when the
' value really changes. Save writes a CourtInfo element on the manager's shared writer and calls
' the judge and clerk Save between its start and end, so their output can sit inside it.
' GetFieldData sends "JI" and "CL" lookups to the judge and clerk, answers County and Notes_Label
' itself, and throws when the result is Nothing.
Imports ElbeZa.SupportAZ.Common
Imports System.Xml

'************************************************************************************
'Purpose:		Deals with all of the court information.
'Created:	
'************************************************************************************
Public Class CourtInfo
	''' <summary>
	''' Heading placed above the notes text for the Notes_Label merge field.
	''' </summary>
	Const CourtInfoNotesLblValue As String = "Court Info"
	Private Manager_ As CaseManager
	Private JudgeInfoBO_ As OtherParty
	Private ClerkInfoBO_ As OtherParty
	Private County_ As String = ""
	Private Notes_ As String = ""
	'*******************************************************************************
	'Purpose:		Used internal to create the object
	'Created:	
	'*******************************************************************************
	Friend Sub New(ByVal Manager As CaseManager)
		Manager_ = Manager
		JudgeInfoBO_ = New OtherParty(Manager_)
		ClerkInfoBO_ = New OtherParty(Manager_)
	End Sub
	'*******************************************************************************
	'Purpose:	Marks the parent as dirty.
	'*******************************************************************************
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property

	Public ReadOnly Property JudgeInfoBO() As OtherParty
		Get
			JudgeInfoBO = JudgeInfoBO_
		End Get
	End Property
	Public ReadOnly Property ClerkInfoBO() As OtherParty
		Get
			ClerkInfoBO = ClerkInfoBO_
		End Get
	End Property
	Public Property County() As String
		Get
			County = County_
		End Get
		Set(ByVal Value As String)
			If County_ <> Value Then
				' The same value assigned again does not mark the manager dirty.
				MarkDirty = True : County_ = Value
			End If
		End Set
	End Property

	Public Property Notes() As String
		Get
			Return Notes_
		End Get
		Set(ByVal Value As String)
			If Notes_ <> Value Then
				MarkDirty = True : Notes_ = Value
			End If
		End Set
	End Property
	'*******************************************************************************
	'Purpose:	Saves the Court Info
	'Created:	
	'*******************************************************************************
	Friend Sub Save()
		Dim textwriter As XmlTextWriter

		textwriter = Manager_.TextWriter

		With textwriter
			.WriteStartElement("CourtInfo")
			.WriteAttributeString("County", County)
			.WriteAttributeString("Notes", Notes)
			' Called before WriteEndElement, so anything these write to the shared writer lands
			' inside CourtInfo.
			JudgeInfoBO_.Save("JudgeInfo")
			ClerkInfoBO_.Save("ClerkInfo")

			.WriteEndElement()
		End With
	End Sub
	'*******************************************************************************
	'Purpose:	The following methods allow us to get mail merge fields.
	'Created:	
	'*******************************************************************************
	Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
		Get
			GetFieldData = Nothing

			Select Case SubObjName
				' The field name is passed on unchanged, with an empty sub-object name.
				Case "JI"
					GetFieldData = JudgeInfoBO.GetFieldData("", FieldName)
				Case "CL"
					GetFieldData = ClerkInfoBO.GetFieldData("", FieldName)
				Case Else
					Select Case FieldName
						Case "County"
							GetFieldData = County
						Case "Notes_Label"
							' Blank notes give "" rather than Nothing, so they do not cause the
							' invalid-tag exception.
							GetFieldData = ""
							If Notes IsNot Nothing AndAlso Notes.Trim.Length > 0 Then
								GetFieldData = CourtInfoNotesLblValue & vbNewLine & Notes.Trim()
							End If
					End Select
			End Select

			' Unknown field names, and judge or clerk lookups that return Nothing, all end in this
			' exception.
			If GetFieldData Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")
		End Get
	End Property
End Class
