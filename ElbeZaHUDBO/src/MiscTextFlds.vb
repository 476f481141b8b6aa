' Holds ten text values and a notes string for one Purchase, and exposes them as properties, as a
' read accessor keyed by tag and as an XML writer. A setter forwards the dirty mark to the
' parent's Manager only when the text actually changes. Save appends a MiscTexts element to the
' Manager's shared XmlTextWriter, so it must run at the point where that element belongs.
Option Explicit On 
Imports System
Imports System.Xml
Public Class MiscTextFlds

#Region " Private Members "
	''' <summary>
	''' Owning purchase, set once by the constructor; the dirty flag and the XML writer both come
	''' from its Manager.
	''' </summary>
	Private ParentBO_ As ElbeZa.HUD.BO.Purchase

	Private Fld1_ As String = ""
	Private Fld2_ As String = ""
	Private Fld3_ As String = ""
	Private Fld4_ As String = ""
	Private Fld5_ As String = ""
	Private Fld6_ As String = ""
	Private Fld7_ As String = ""
	Private Fld8_ As String = ""
	Private Fld9_ As String = ""
	Private Fld10_ As String = ""
	''' <summary>
	''' Fields start as "" rather than Nothing, so GetFieldData and Save see empty text on a new
	''' object.
	''' </summary>
	Private Notes_ As String = ""

#End Region

#Region " Constructor and Initialiser "

	Friend Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
		ParentBO_ = Parent
	End Sub
#End Region

	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			ParentBO_.Manager.MarkDirty = Value
		End Set
	End Property

#Region " Public Properties "

	Public Property Field1() As String
		Get
			Return Fld1_
		End Get
		Set(ByVal Value As String)
			' VB string comparison treats Nothing as "", so assigning Nothing to an empty field
			' counts as no change and leaves the purchase clean, while assigning Nothing to a
			' non-empty field stores Nothing. Every setter here follows this rule.
			If Fld1_ <> Value Then
				MarkDirty = True
				Fld1_ = Value
			End If
		End Set
	End Property
	Public Property Field2() As String
		Get
			Return Fld2_
		End Get
		Set(ByVal Value As String)
			If Fld2_ <> Value Then
				MarkDirty = True
				Fld2_ = Value
			End If
		End Set
	End Property
	Public Property Field3() As String
		Get
			Return Fld3_
		End Get
		Set(ByVal Value As String)
			If Fld3_ <> Value Then
				MarkDirty = True
				Fld3_ = Value
			End If
		End Set
	End Property
	Public Property Field4() As String
		Get
			Return Fld4_
		End Get
		Set(ByVal Value As String)
			If Fld4_ <> Value Then
				MarkDirty = True
				Fld4_ = Value
			End If
		End Set
	End Property
	Public Property Field5() As String
		Get
			Return Fld5_
		End Get
		Set(ByVal Value As String)
			If Fld5_ <> Value Then
				MarkDirty = True
				Fld5_ = Value
			End If
		End Set
	End Property
	Public Property Field6() As String
		Get
			Return Fld6_
		End Get
		Set(ByVal Value As String)
			If Fld6_ <> Value Then
				MarkDirty = True
				Fld6_ = Value
			End If
		End Set
	End Property
	Public Property Field7() As String
		Get
			Return Fld7_
		End Get
		Set(ByVal Value As String)
			If Fld7_ <> Value Then
				MarkDirty = True
				Fld7_ = Value
			End If
		End Set
	End Property
	Public Property Field8() As String
		Get
			Return Fld8_
		End Get
		Set(ByVal Value As String)
			If Fld8_ <> Value Then
				MarkDirty = True
				Fld8_ = Value
			End If
		End Set
	End Property
	Public Property Field9() As String
		Get
			Return Fld9_
		End Get
		Set(ByVal Value As String)
			If Fld9_ <> Value Then
				MarkDirty = True
				Fld9_ = Value
			End If
		End Set
	End Property
	Public Property Field10() As String
		Get
			Return Fld10_
		End Get
		Set(ByVal Value As String)
			If Fld10_ <> Value Then
				MarkDirty = True
				Fld10_ = Value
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

#End Region

#Region " Private Methods "

	''' <summary>
	''' Accepted tags are "Fld1" to "Fld10" and "Notes", with exact case. Any other tag throws;
	''' a field holding Nothing gives "".
	''' </summary>
	Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
		Get
			Dim Value As String = Nothing

			' Unlike the numeric class, "Notes" is a valid tag here, which makes eleven accepted
			' names.
			Select Case FieldName
				Case "Fld" & 1
					Value = Me.Field1
				Case "Fld" & 2
					Value = Me.Field2
				Case "Fld" & 3
					Value = Me.Field3
				Case "Fld" & 4
					Value = Me.Field4
				Case "Fld" & 5
					Value = Me.Field5
				Case "Fld" & 6
					Value = Me.Field6
				Case "Fld" & 7
					Value = Me.Field7
				Case "Fld" & 8
					Value = Me.Field8
				Case "Fld" & 9
					Value = Me.Field9
				Case "Fld" & 10
					Value = Me.Field10
				Case "Notes"
					Value = Me.Notes
				Case Else
					' Throwing in Case Else means an unmatched tag never reaches the Return; Value
					' arrives there as Nothing only when the matched field holds Nothing.
					Throw New System.Exception(FieldName & " Not an valid field tag.")
			End Select
			Return Value & ""
		End Get
	End Property

#End Region

#Region " Friend Methods "

	''' <summary>
	''' Writes one MiscTexts element with the attributes fld1 to fld10 (lowercase, unlike the tags
	''' GetFieldData reads) and Notes; the writer stays open for the Manager.
	''' </summary>
	Friend Sub Save()
		' open the file stream for writing
		Dim wr As System.Xml.XmlTextWriter = ParentBO_.Manager.TextWriter
		wr.WriteStartElement("MiscTexts")

		wr.WriteAttributeString("fld" & 1, Field1)
		wr.WriteAttributeString("fld" & 2, Field2)
		wr.WriteAttributeString("fld" & 3, Field3)
		wr.WriteAttributeString("fld" & 4, Field4)
		wr.WriteAttributeString("fld" & 5, Field5)
		wr.WriteAttributeString("fld" & 6, Field6)
		wr.WriteAttributeString("fld" & 7, Field7)
		wr.WriteAttributeString("fld" & 8, Field8)
		wr.WriteAttributeString("fld" & 9, Field9)
		wr.WriteAttributeString("fld" & 10, Field10)
		wr.WriteAttributeString("Notes", Notes)

		wr.WriteEndElement()
		' Clears only the local variable; closing the writer is left to its owner.
		wr = Nothing
	End Sub

#End Region

End Class
