' Holds the five parts of a postal address and reports edits through events: each property setter
' acts only when the value differs, raising DataChanged first and then the event for that field.
' getFullAddress trims the parts and joins them into one display string, with separators set by
' the Common.AddressCombinedType passed in, and reformats the zip through GetFormattedZip. Save
' writes the raw, unformatted values as attributes of one XML element through the case manager's
' TextWriter.
Option Explicit On


Public Class Address

#Region "Events"
	Friend Event DataChanged()
	Friend Event Add1Changed()
	Friend Event Add2Changed()
	Friend Event CityChanged()
	Friend Event StateChanged()
	Friend Event ZipChanged()

#End Region

#Region "Declarations"

	''' <summary>
	''' Fields start empty so the Trim calls in getFullAddress have a value to work on; because VB
	''' string comparison treats Nothing as "", assigning Nothing to an empty field counts as no
	''' change.
	''' </summary>
	Private Add1_ As String = "", Add2_ As String = "", City_ As String = "", State_ As String = "", Zip_ As String = ""

#End Region

#Region "Constructor"

	Friend Sub New()

	End Sub

#End Region

	''' <summary>
	''' The assigned value is ignored, so assigning True or False both raise DataChanged.
	''' </summary>
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			RaiseEvent DataChanged()
		End Set
	End Property

#Region "Properties"
	Public Property Address1() As String
		Get
			Return Add1_
		End Get
		Set(ByVal Value As String)
			' DataChanged is raised before the field is updated, so its handlers still see the old
			' value; Add1Changed comes after the update. The other four setters follow the same
			' order.
			If Add1_ <> Value Then
				MarkDirty = True
				Add1_ = Value
				RaiseEvent Add1Changed()
			End If
		End Set
	End Property
	Public Property Address2() As String
		Get
			Return Add2_
		End Get
		Set(ByVal Value As String)
			If Add2_ <> Value Then
				MarkDirty = True
				Add2_ = Value
				RaiseEvent Add2Changed()
			End If
		End Set
	End Property
	Public Property City() As String
		Get
			Return City_
		End Get
		Set(ByVal Value As String)
			If City_ <> Value Then
				MarkDirty = True
				City_ = Value
				RaiseEvent CityChanged()
			End If
		End Set
	End Property
	Public Property State() As String
		Get
			Return State_
		End Get
		Set(ByVal Value As String)
			If State_ <> Value Then
				MarkDirty = True
				State_ = Value
				RaiseEvent StateChanged()
			End If
		End Set
	End Property
	Public Property Zip() As String
		Get
			Return Zip_
		End Get
		Set(ByVal Value As String)
			If Zip_ <> Value Then
				MarkDirty = True
				Zip_ = Value
				RaiseEvent ZipChanged()
			End If
		End Set
	End Property

	''' <summary>
	''' Declared Default, so a caller can write addr(type). For Address1 "12 Main St", Address2 "Apt
	''' 4", City "Albany", State "NY" and Zip "122071234", HorzComma gives "12 Main St, Apt 4,
	''' Albany, NY 12207-1234". VertComma keeps "12 Main St, Apt 4" on the first line and puts the
	''' city part on a second line.
	''' </summary>
	Default Public ReadOnly Property getFullAddress(ByVal CombinedType As Common.AddressCombinedType) As String
		Get
			Dim Add1Part As String = ""
			Add1Part = Address1.Trim()
			' A comma joins the two street lines for either comma type; every other type puts
			' Address2 on its own line.
			If Address2.Trim().Length > 0 Then
				If Add1Part.Trim().Length > 0 Then
					Select Case CombinedType
						Case Common.AddressCombinedType.VertComma, Common.AddressCombinedType.HorzComma
							Add1Part &= ", "
						Case Else
							Add1Part &= vbCrLf
					End Select

				End If
				Add1Part &= Address2.Trim()
			End If
			Dim CityStZipPart As String = ""
			CityStZipPart = City.Trim()
			If State.Trim().Length > 0 Then
				If City.Trim().Length > 0 Then
					CityStZipPart &= ", "
				End If
				CityStZipPart &= State.Trim()
			End If
			' The zip follows the state after a space, follows the city after a comma when there
			' is no state, and stands alone when both are blank.
			If Zip.Trim().Length > 0 Then
				If State.Trim().Length > 0 Then
					CityStZipPart &= " "
				ElseIf City.Trim().Length > 0 Then
					CityStZipPart &= ", "
				End If
				CityStZipPart &= GetFormattedZip(Zip)
			End If
			Dim tempAdd As String = ""
			If Add1Part.Trim().Length > 0 Then
				tempAdd = Add1Part
			End If

			If CityStZipPart.Trim.Length > 0 Then
				If Add1Part.Trim.Length > 0 Then
					' Only HorzComma puts a comma between the street and city parts; VertComma and
					' Vert use a line break. When the street part is blank, the city part is
					' returned alone.
					Select Case CombinedType
						Case Common.AddressCombinedType.HorzComma
							Add1Part = Add1Part.Trim & ", "
						Case Else
							Add1Part = Add1Part.Trim & vbCrLf
					End Select
				End If

				tempAdd = Add1Part & CityStZipPart
			End If

			Return tempAdd
		End Get
	End Property
#End Region

	''' <summary>
	''' Trims the input and inserts a hyphen after the fifth character when the text is longer than
	''' five characters and has no hyphen there. For example, "122071234" becomes "12207-1234",
	''' while "12207-1234" and "12207" are returned trimmed and unchanged.
	''' </summary>
	Friend Function GetFormattedZip(ByVal strZip As String)
		Dim strFormattedZip As String = strZip
		Dim intZIPFormatLength As Integer = 5
		strZip = strZip.Trim()
		If strZip.Length > intZIPFormatLength AndAlso strZip.Chars(intZIPFormatLength) <> "-"c Then
			Dim Add As String
			Dim AddExtPart As Integer = 0
			Add = strZip.Substring(0, intZIPFormatLength)
			AddExtPart = strZip.Trim().Length - intZIPFormatLength
			Add &= "-" & strZip.Substring(intZIPFormatLength, AddExtPart)
			strFormattedZip = Add.Trim()
		Else
			strFormattedZip = strZip.Trim()
		End If
		Return strFormattedZip
	End Function

	''' <summary>
	''' The element is opened inside whatever element the writer currently has open, and it is
	''' closed again before returning.
	''' </summary>
	Public Sub Save(ByVal Manager As CaseManager, ByVal CompName As String)
		With Manager.TextWriter
			.WriteStartElement(CompName)
			.WriteAttributeString("address1", Address1)
			.WriteAttributeString("address2", Address2)
			.WriteAttributeString("city", City)
			.WriteAttributeString("state", State)
			.WriteAttributeString("zip", Zip)
			.WriteEndElement()
		End With

	End Sub

End Class
