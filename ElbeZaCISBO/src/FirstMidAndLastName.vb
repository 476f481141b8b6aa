''' <summary>
''' Keeps a person's first, middle and last name for a case. It marks the owning CaseManager dirty
''' and raises NamesChanged whenever one of the parts actually changes. GetFullName joins the parts
''' for display, and Save writes them as one XML element. ImportData copies another instance through
''' the same setters, so the same dirty and event rules apply.
''' </summary>
Public Class FirstMidAndLastName
	Private FirstName_ As String = ""
	Private MiddleName_ As String = ""
	Private LastName_ As String = ""

	Private Manager_ As CaseManager

	Friend Event NamesChanged As System.EventHandler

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

	Public Property FirstName() As String
		Get
			Return FirstName_
		End Get
		Set(ByVal Value As String)
			' VB string equality treats Nothing and "" as equal, so swapping one for the other is
			' not a change. The dirty flag is set before the value is stored, and the event is
			' raised after it.
			If Not FirstName_ = Value Then
				MarkDirty = True
				FirstName_ = Value
				RaiseEvent NamesChanged(Nothing, Nothing)
			End If
		End Set
	End Property

	Public Property MiddleName() As String
		Get
			Return MiddleName_
		End Get
		Set(ByVal Value As String)
			If Not MiddleName_ = Value Then
				MarkDirty = True
				MiddleName_ = Value
				RaiseEvent NamesChanged(Nothing, Nothing)
			End If
		End Set
	End Property

	Public Property LastName() As String
		Get
			Return LastName_
		End Get
		Set(ByVal Value As String)
			If Not LastName_ = Value Then
				MarkDirty = True
				LastName_ = Value
				RaiseEvent NamesChanged(Nothing, Nothing)
			End If
		End Set
	End Property

	Public ReadOnly Property GetFullName() As String
		Get
			Dim str$ = ""
			str = FirstName
			' The middle and last parts are added only when non-blank, each preceded by one space
			' if something visible came before. For example, "Ann", "" and "Lee" give "Ann Lee".
			' The first name is used as given, so a blank first name adds no leading space.
			If MiddleName.Trim.Length > 0 Then
				If str.Trim.Length > 0 Then str = str & " "
				str = str & MiddleName
			End If
			If LastName.Trim.Length > 0 Then
				If str.Trim.Length > 0 Then str = str & " "
				str = str & LastName
			End If
			Return str
		End Get
	End Property

	Public Sub Save(ByVal CompName As String)
		With Manager_.TextWriter
			.WriteStartElement(CompName)
			' All three attributes are written even when empty.
			.WriteAttributeString("FirstName", FirstName)
			.WriteAttributeString("MiddleName", MiddleName)
			.WriteAttributeString("LastName", LastName)
			.WriteEndElement()
		End With
	End Sub

	Public Sub ImportData(ByVal BO As FirstMidAndLastName)
		With BO
			' Assigning through the properties means each differing part marks the manager dirty
			' and raises its own NamesChanged, so one import can raise up to three events.
			FirstName = .FirstName
			MiddleName = .MiddleName
			LastName = .LastName
		End With
	End Sub

End Class
