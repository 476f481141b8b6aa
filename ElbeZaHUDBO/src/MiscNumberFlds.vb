' Holds ten numeric values and a notes string for one Purchase, and exposes them as properties, as
' a read accessor keyed by tag and as an XML writer. A setter tells the parent's Manager that data
' is dirty only when the new value differs, so assigning the same number again leaves the purchase
' clean. Reading by tag and saving both turn numbers into text with CStr, so the text follows the
' current culture. Save writes into the Manager's shared XmlTextWriter and must be called at the
' point where a MiscNumbers element belongs.
Option Explicit On 
Imports System
Imports System.Xml
Public Class MiscNumberFlds

#Region " Private Members "
	''' <summary>
	''' Owning purchase, set by the constructor; its Manager supplies the dirty flag and the XML
	''' writer, so if it is Nothing every setter and Save throw NullReferenceException.
	''' </summary>
	Private ParentBO_ As ElbeZa.HUD.BO.Purchase

	Private Fld1_ As Double = 0
	Private Fld2_ As Double = 0
	Private Fld3_ As Double = 0
	Private Fld4_ As Double = 0
	Private Fld5_ As Double = 0
	Private Fld6_ As Double = 0
	Private Fld7_ As Double = 0
	Private Fld8_ As Double = 0
	Private Fld9_ As Double = 0
	Private Fld10_ As Double = 0
	Private Notes_ As String = ""

#End Region

#Region " Constructor and Initialiser "
	Friend Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
		ParentBO_ = Parent
	End Sub
#End Region

	''' <summary>
	''' Write-only relay to the Manager's dirty flag; nothing here reads the flag back or clears it.
	''' </summary>
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			ParentBO_.Manager.MarkDirty = Value
		End Set
	End Property

#Region " Public Properties "

	Public Property Field1() As Double
		Get
			Return Fld1_
		End Get
		Set(ByVal Value As Double)
			' NaN never equals itself, so assigning Double.NaN marks the purchase dirty on every
			' call, even when the field already holds NaN.
			If Fld1_ <> Value Then
				MarkDirty = True
				Fld1_ = Value
			End If
		End Set
	End Property
	Public Property Field2() As Double
		Get
			Return Fld2_
		End Get
		Set(ByVal Value As Double)
			If Fld2_ <> Value Then
				MarkDirty = True
				Fld2_ = Value
			End If
		End Set
	End Property
	Public Property Field3() As Double
		Get
			Return Fld3_
		End Get
		Set(ByVal Value As Double)
			If Fld3_ <> Value Then
				MarkDirty = True
				Fld3_ = Value
			End If
		End Set
	End Property
	Public Property Field4() As Double
		Get
			Return Fld4_
		End Get
		Set(ByVal Value As Double)
			If Fld4_ <> Value Then
				MarkDirty = True
				Fld4_ = Value
			End If
		End Set
	End Property
	Public Property Field5() As Double
		Get
			Return Fld5_
		End Get
		Set(ByVal Value As Double)
			If Fld5_ <> Value Then
				MarkDirty = True
				Fld5_ = Value
			End If
		End Set
	End Property
	Public Property Field6() As Double
		Get
			Return Fld6_
		End Get
		Set(ByVal Value As Double)
			If Fld6_ <> Value Then
				MarkDirty = True
				Fld6_ = Value
			End If
		End Set
	End Property
	Public Property Field7() As Double
		Get
			Return Fld7_
		End Get
		Set(ByVal Value As Double)
			If Fld7_ <> Value Then
				MarkDirty = True
				Fld7_ = Value
			End If
		End Set
	End Property
	Public Property Field8() As Double
		Get
			Return Fld8_
		End Get
		Set(ByVal Value As Double)
			If Fld8_ <> Value Then
				MarkDirty = True
				Fld8_ = Value
			End If
		End Set
	End Property
	Public Property Field9() As Double
		Get
			Return Fld9_
		End Get
		Set(ByVal Value As Double)
			If Fld9_ <> Value Then
				MarkDirty = True
				Fld9_ = Value
			End If
		End Set
	End Property
	Public Property Field10() As Double
		Get
			Return Fld10_
		End Get
		Set(ByVal Value As Double)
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
	''' Reads a value by the tags "Fld1" to "Fld10" ("Fld" &amp; 1 concatenates to "Fld1"); Notes
	''' has no tag here. For example, Field3 = 1234.5 gives "1234.5" under a culture with a dot
	''' decimal separator and "1234,5" under one with a comma.
	''' </summary>
	Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
		Get
			Dim Value As String = Nothing

			Select Case FieldName
				Case "Fld" & 1
					Value = CStr(Me.Field1)
				Case "Fld" & 2
					Value = CStr(Me.Field2)
				Case "Fld" & 3
					Value = CStr(Me.Field3)
				Case "Fld" & 4
					Value = CStr(Me.Field4)
				Case "Fld" & 5
					Value = CStr(Me.Field5)
				Case "Fld" & 6
					Value = CStr(Me.Field6)
				Case "Fld" & 7
					Value = CStr(Me.Field7)
				Case "Fld" & 8
					Value = CStr(Me.Field8)
				Case "Fld" & 9
					Value = CStr(Me.Field9)
				Case "Fld" & 10
					Value = CStr(Me.Field10)
			End Select
			' CStr of a Double never yields Nothing, so Nothing here can only mean the tag matched
			' no case.
			If Value Is Nothing Then Throw New System.Exception(FieldName & " Not an valid field tag.")
			Return Value
		End Get
	End Property
	
#End Region

#Region " Friend Methods "

	''' <summary>
	''' Writes one MiscNumbers element holding the ten values and Notes as attributes; it neither
	''' opens nor closes the writer, which the Manager owns.
	''' </summary>
	Friend Sub Save()
		' open the file stream for writing
		Dim wr As System.Xml.XmlTextWriter = ParentBO_.Manager.TextWriter
		wr.WriteStartElement("MiscNumbers")

		' Attribute names use lowercase "fld", unlike the "Fld" tags GetFieldData accepts, so
		' anything reading the saved XML must match this spelling.
		wr.WriteAttributeString("fld" & 1, CStr(Field1))
		wr.WriteAttributeString("fld" & 2, CStr(Field2))
		wr.WriteAttributeString("fld" & 3, CStr(Field3))
		wr.WriteAttributeString("fld" & 4, CStr(Field4))
		wr.WriteAttributeString("fld" & 5, CStr(Field5))
		wr.WriteAttributeString("fld" & 6, CStr(Field6))
		wr.WriteAttributeString("fld" & 7, CStr(Field7))
		wr.WriteAttributeString("fld" & 8, CStr(Field8))
		wr.WriteAttributeString("fld" & 9, CStr(Field9))
		wr.WriteAttributeString("fld" & 10, CStr(Field10))
		wr.WriteAttributeString("Notes", Notes)

		wr.WriteEndElement()
		' Drops only the local reference; the Manager's writer stays open for later elements.
		wr = Nothing
	End Sub

#End Region

End Class
