''' <summary>
''' Records which issues are in dispute as a set of yes/no flags, a free-text description for the
''' Other issue and a YesNo answer on whether an agreement exists, and marks the owning CaseManager
''' dirty whenever a value changes. Save writes the flags as attributes of an issuesInDispute
''' element on the manager's TextWriter and lets the YesNo object add its output before the element
''' is closed. The default GetFieldData indexer returns single values, or a combined list of the
''' selected issues built by GetIssuesAndDispute.
''' </summary>
Public Class IssuesInDispute
	Private Manager_ As CaseManager
	Private CauseOfAction_ As Boolean = False
	Private Custody_ As Boolean = False
	Private ParentingTime_ As Boolean = False
	Private Alimony_ As Boolean = False
	Private ChildSupport_ As Boolean = False
	Private EquitableDistribution_ As Boolean = False
	Private CounselFees_ As Boolean = False
	Private Other_ As Boolean = False
	Private OtherDesc_ As String = ""
	''' <summary>
	''' Created in the constructor with the same manager and exposed read-only, so callers cannot
	''' replace the object and work through its own members instead.
	''' </summary>
	Private AgreementExists_ As YesNo

	Friend Sub New(ByVal Manager As CaseManager)
		Manager_ = Manager
		AgreementExists_ = New YesNo(Manager_)
	End Sub
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property
	Public Property CauseOfAction() As Boolean
		Get
			Return CauseOfAction_
		End Get
		Set(ByVal Value As Boolean)
			If CauseOfAction_ <> Value Then
				MarkDirty = True
				CauseOfAction_ = Value
			End If
		End Set
	End Property

	Public Property Custody() As Boolean
		Get
			Return Custody_
		End Get
		Set(ByVal Value As Boolean)
			If Custody_ <> Value Then
				MarkDirty = True
				Custody_ = Value
			End If
		End Set
	End Property

	Public Property ParentingTime() As Boolean
		Get
			Return ParentingTime_
		End Get
		Set(ByVal Value As Boolean)
			If ParentingTime_ <> Value Then
				MarkDirty = True
				ParentingTime_ = Value
			End If
		End Set
	End Property

	Public Property Alimony() As Boolean
		Get
			Return Alimony_
		End Get
		Set(ByVal Value As Boolean)
			If Alimony_ <> Value Then
				MarkDirty = True
				Alimony_ = Value
			End If
		End Set
	End Property

	Public Property ChildSupport() As Boolean
		Get
			Return ChildSupport_
		End Get
		Set(ByVal Value As Boolean)
			If ChildSupport_ <> Value Then
				MarkDirty = True
				ChildSupport_ = Value
			End If
		End Set
	End Property

	Public Property EquitableDistribution() As Boolean
		Get
			Return EquitableDistribution_
		End Get
		Set(ByVal Value As Boolean)
			If EquitableDistribution_ <> Value Then
				MarkDirty = True
				EquitableDistribution_ = Value
			End If
		End Set
	End Property

	Public Property CounselFees() As Boolean
		Get
			Return CounselFees_
		End Get
		Set(ByVal Value As Boolean)
			If CounselFees_ <> Value Then
				MarkDirty = True
				CounselFees_ = Value
			End If
		End Set
	End Property

	Public Property Other() As Boolean
		Get
			Return Other_
		End Get
		Set(ByVal Value As Boolean)
			If Other_ <> Value Then
				MarkDirty = True
				Other_ = Value
			End If
		End Set
	End Property

	Public Property OtherDesc() As String
		Get
			Return OtherDesc_
		End Get
		Set(ByVal Value As String)
			If OtherDesc_ <> Value Then
				MarkDirty = True
				OtherDesc_ = Value
			End If
		End Set
	End Property

	Public ReadOnly Property AgreementExists() As YesNo
		Get
			Return AgreementExists_
		End Get
	End Property
	Public Sub Save()
		With Manager_.TextWriter
			.WriteStartElement("issuesInDispute")
			' Each Boolean converts implicitly to the text True or False for the attribute value.
			.WriteAttributeString("causeOfAction", CauseOfAction)
			.WriteAttributeString("custody", Custody)
			.WriteAttributeString("parentingTime", ParentingTime)
			.WriteAttributeString("alimony", Alimony)
			.WriteAttributeString("childSupport", ChildSupport)
			.WriteAttributeString("equableDistribution", EquitableDistribution)
			.WriteAttributeString("counselFees", CounselFees)
			.WriteAttributeString("other", Other)
			.WriteAttributeString("otherDesc", OtherDesc)

			' Called before WriteEndElement, so anything it writes with the manager's writer is
			' nested inside issuesInDispute.
			AgreementExists.Save("agreement_exists")
			.WriteEndElement()
		End With
	End Sub
	''' <summary>
	''' SubObjName is ignored. Flag tags yield True or False as text, and the two list tags differ
	''' only in their separator. Unmatched tags leave Value as Nothing and throw.
	''' </summary>
	Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
		Get
			Dim Value As String = Nothing
			Select Case FieldName
				Case "chkCauseOfAction"
					Value = CauseOfAction

				Case "chkCustody"
					Value = Custody

				Case "chkParentingTime"
					Value = ParentingTime

				Case "chkAlimony"
					Value = Alimony

				Case "chkChildSupport"
					Value = ChildSupport

				Case "chkEquitableDistribution"
					Value = EquitableDistribution

				Case "chkCounselFees"
					Value = CounselFees

				Case "chkOtherIssues"
					Value = Other

				' Only this tag exposes the description; the combined lists show just the word
				' Other.
				Case "OtherIssuesDesc"
					Value = OtherDesc

				Case "IssuesInDisputeH"
					Value = GetIssuesAndDispute(False)

				Case "IssuesInDisputeV"
					Value = GetIssuesAndDispute(True)

			End Select
			If Value Is Nothing Then
				Throw New Exception(FieldName & " Not a valid field tag.")
			Else
				Return Value
			End If
		End Get
	End Property

	''' <summary>
	''' Appends the label of each set flag in a fixed order and adds the separator only once
	''' something is already present. With Custody and Alimony set it gives "Custody, Alimony", or
	''' the two labels on separate lines when EachOnSeperateLine is True. With no flags set it
	''' returns an empty string.
	''' </summary>
	Private Function GetIssuesAndDispute(ByVal EachOnSeperateLine As Boolean) As String
		Dim Value As String = ""
		Dim Seperator As String = ", "
		If EachOnSeperateLine Then
			Seperator = vbCrLf
		End If

		If CauseOfAction Then
			' No label is blank, so this test is true exactly when an earlier label was added,
			' which keeps a separator from leading the result.
			If Value.Trim.Length > 0 Then
				Value &= Seperator
			End If
			Value &= "Cause of Action"
		End If

		If Custody Then
			If Value.Trim.Length > 0 Then
				Value &= Seperator
			End If
			Value &= "Custody"
		End If

		If ParentingTime Then
			If Value.Trim.Length > 0 Then
				Value &= Seperator
			End If
			Value &= "Parenting Time"
		End If

		If Alimony Then
			If Value.Trim.Length > 0 Then
				Value &= Seperator
			End If
			Value &= "Alimony"
		End If

		If ChildSupport Then
			If Value.Trim.Length > 0 Then
				Value &= Seperator
			End If
			Value &= "Child Support"
		End If

		If EquitableDistribution Then
			If Value.Trim.Length > 0 Then
				Value &= Seperator
			End If
			Value &= "Equitable Distribution"
		End If

		If CounselFees Then
			If Value.Trim.Length > 0 Then
				Value &= Seperator
			End If
			Value &= "Counsel Fees"
		End If

		If Other Then
			If Value.Trim.Length > 0 Then
				Value &= Seperator
			End If
			Value &= "Other"
		End If

		Return Value
	End Function

End Class
