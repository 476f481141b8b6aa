' Adds a second phone number to the party data from PartyBase, passes every change flag up to the
' owning CaseManager, writes itself as one XML element through the manager's writer, and resolves
' field tags for the spreadsheet part.
Option Strict Off
Option Explicit On

Imports ElbeZa.SupportNY.Common
Public Class Employer
	Inherits PartyBase
	Private Manager_ As CaseManager
	Friend Sub New(ByVal Manager As CaseManager)
		Manager_ = Manager
	End Sub
	
	Private PHONE_2_ As String = ""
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
	
	''' <summary>
	''' Editing Phone2 flags the owning CaseManager as changed, not this object.
	''' </summary>
	Protected Overrides WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property
	
	Friend Sub Save(ByVal CompName As String)
		With Manager_.TextWriter
			.WriteStartElement(CompName)
			' Attributes must come between WriteStartElement and WriteEndElement, so the base
			' attributes and phone2 land on the same element.
			SaveAtributes(Manager_)
			Manager_.TextWriter.WriteAttributeString("phone2", Phone2)
			.WriteEndElement()
		End With
	End Sub
	
	'-- This subroutine will be needed to the excell part when we
	'-- want to access any field inside the case patition.
	Default Friend Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
		Get
			Dim szFieldData As String = Nothing
			Select Case FieldName
				Case "phone2"
					szFieldData = Phone2
				Case Else
					' Any tag other than "phone2" goes to the base lookup. SubObjName1 is ignored,
					' and an unknown tag yields Nothing, which raises the exception below.
					szFieldData = GetBaseFieldData(FieldName)
			End Select
			If szFieldData Is Nothing Then
				Throw New Exception(FieldName & " Not an valid field tag.")
			End If
			Return szFieldData
		End Get
	End Property
End Class
