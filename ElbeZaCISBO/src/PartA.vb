''' <summary>
''' Groups the Part A data of a case (notes, children, dates and issues in dispute) under one
''' CaseManager and passes that same manager to each of the three child objects it creates. Save
''' emits a part_a element holding the notes attribute and the children's own output in a fixed
''' order. The default GetFieldData indexer routes a sub-object name and field tag either to one of
''' those children or to the plaintiff or defendant record, depending on which side the group
''' attorney acts for.
''' </summary>
Public Class PartA

#Region "Private Class Data Members"
	Private Manager_ As CaseManager
	Private Notes_ As String = ""

	Private WithEvents IssuesInDispute_ As IssuesInDispute
	Private WithEvents Dates_ As Dates
	Private WithEvents Children_ As CaseChildren
#End Region
#Region "Event Declaration"
	Public Event UserNeedRefresh()

#End Region

	Friend Sub New(ByVal Manager As CaseManager)
		Manager_ = Manager

		Children_ = New CaseChildren(Manager_)
		Dates_ = New Dates(Manager_)
		IssuesInDispute_ = New IssuesInDispute(Manager_)
	End Sub
#Region "Private Functions"
#Region "Private Property"
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property
#End Region
#End Region
#Region "Public Functions"
#Region "Public Properties"
	Public ReadOnly Property Children() As CaseChildren
		Get
			Return Children_
		End Get
	End Property

	Public ReadOnly Property IssuesInDispute() As IssuesInDispute
		Get
			Return IssuesInDispute_
		End Get
	End Property

	Public ReadOnly Property Dates() As Dates
		Get
			Return Dates_
		End Get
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

#End Region
#End Region
	''' <summary>
	''' The children are saved between WriteStartElement and WriteEndElement so their output nests
	''' inside part_a, in the order dates, issues, children.
	''' </summary>
	Public Sub Save()
		With Manager_.TextWriter
			.WriteStartElement("part_a")
			.WriteAttributeString("notes", Notes)
			Dates_.Save()
			IssuesInDispute.Save()
			Children_.Save()
			.WriteEndElement()

		End With
	End Sub
	''' <summary>
	''' YourParty and OtherParty are resolved relative to AttorneyFor: for a petitioner-side value
	''' YourParty reads PlaintiffInfoBO and OtherParty reads DefendantInfoBO, and a respondent-side
	''' value swaps them. Other sub-objects pass the call to their own indexers, which throw on tags
	''' they do not know.
	''' </summary>
	Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
		Get
			Dim Value As String = Nothing

			Select Case SubObjName
				Case "YourParty"
					Select Case FieldName
						Case "LastFirstAndMidName"
							Select Case Manager_.GroupAttorney.AttorneyFor
								Case ATTypeClient.PetitionerAttorney, ATTypeClient.PetitionerOther_AttorneyAttorney
									With Manager_.PlaintiffInfoBO
										Value = Common.GetLastFirstAndMidName(.Name2, .Name1, .MiddleInitial)
									End With
								Case ATTypeClient.RespondentAttorney, ATTypeClient.RespondentOther_AttorneyAttorney
									With Manager_.DefendantInfoBO
										Value = Common.GetLastFirstAndMidName(.Name2, .Name1, .MiddleInitial)
									End With
							End Select
						Case Else
							Select Case Manager_.GroupAttorney.AttorneyFor
								Case ATTypeClient.PetitionerAttorney, ATTypeClient.PetitionerOther_AttorneyAttorney
									Value = Manager_.PlaintiffInfoBO(SubObjName, FieldName)
								Case ATTypeClient.RespondentAttorney, ATTypeClient.RespondentOther_AttorneyAttorney
									Value = Manager_.DefendantInfoBO(SubObjName, FieldName)
							End Select
					End Select

				Case "OtherParty"
					Select Case FieldName
						Case "LastFirstAndMidName"
							Select Case Manager_.GroupAttorney.AttorneyFor
								Case ATTypeClient.PetitionerAttorney, ATTypeClient.PetitionerOther_AttorneyAttorney
									' OtherParty's name is built by GetLastFirstAndMidName,
									' the same as YourParty.
									Value = Common.GetLastFirstAndMidName(Manager_.DefendantInfoBO.Name2, Manager_.DefendantInfoBO.Name1, Manager_.DefendantInfoBO.MiddleInitial)
								Case ATTypeClient.RespondentAttorney, ATTypeClient.RespondentOther_AttorneyAttorney
									Value = Common.GetLastFirstAndMidName(Manager_.PlaintiffInfoBO.Name2, Manager_.PlaintiffInfoBO.Name1, Manager_.PlaintiffInfoBO.MiddleInitial)
							End Select
						Case Else
							Select Case Manager_.GroupAttorney.AttorneyFor
								Case ATTypeClient.PetitionerAttorney, ATTypeClient.PetitionerOther_AttorneyAttorney
									Value = Manager_.DefendantInfoBO(SubObjName, FieldName)
								Case ATTypeClient.RespondentAttorney, ATTypeClient.RespondentOther_AttorneyAttorney
									Value = Manager_.PlaintiffInfoBO(SubObjName, FieldName)
							End Select
					End Select

				Case "CaseChildren"
					Value = Children_(SubObjName, FieldName)

				Case "Dates"
					Value = Dates(SubObjName, FieldName)

				Case "Issues"
					Value = IssuesInDispute(SubObjName, FieldName)

				Case "Agreement"
					Value = IssuesInDispute.AgreementExists(SubObjName, FieldName)

				' An empty SubObjName addresses PartA's own notes. Notes_Label puts a "CIS: Part
				' A" heading line before the trimmed notes, and notes that are empty or only
				' whitespace give an empty string, so no heading appears.
				Case ""
					Select Case FieldName
						Case "Notes_Label"
							If Notes.Trim.Length > 0 Then
								Value = "CIS: Part A" + vbCrLf + Notes.Trim()
							Else
								Value = ""
							End If

						Case "Notes"
							Value = Notes.Trim()
					End Select

			End Select
			' Nothing arrives here for an unknown SubObjName, an unknown tag under the empty one,
			' or an AttorneyFor outside the listed cases; the message names only FieldName.
			If Value Is Nothing Then
				Throw New Exception(FieldName & " Not a valid field tag.")
			Else
				Return Value
			End If
		End Get
	End Property

End Class
