' Stores ten numeric case fields as Doubles, each starting at 0. A setter sets MarkDirty on the
' owning CaseManager before storing a changed value. GetFieldData returns a field as text by tag,
' "Fld1" to "Fld10". Save writes all ten as fld1 to fld10 attributes of a MiscNumbers element on
' the manager's XmlTextWriter, with CStr producing culture-dependent text.
Imports System.Xml
Public Class MiscNumberFlds
	''' <summary>
	''' The manager is not checked, so Nothing fails on the first real change or on Save.
	''' </summary>
	Friend Sub New(Manager As CaseManager)
		Manager_ = Manager
	End Sub 'New
	''' <summary>
	''' Relays the value to the manager; only True is sent from this class.
	''' </summary>
	Private WriteOnly Property MarkDirty() As Boolean
		Set(Value As Boolean)
			Manager_.MarkDirty = Value
		End Set
	End Property
	Private Manager_ As CaseManager
	''' <summary>
	''' Zero is the start value and also a normal value; there is no unset state, so every field is
	''' always saved.
	''' </summary>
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
	''' <summary>
	''' The value is compared before it is assigned, so an equal value causes no dirty notification.
	''' Because NaN is unequal to itself, storing Double.NaN marks dirty on each call.
	''' </summary>
	Public Property Field1() As Double
		Get
			Return Fld1_
		End Get
		Set(Value As Double)
			If Fld1_ <> Value Then
				MarkDirty = True
				Fld1_ = Value
			End If
		End Set
	End Property
	''' <summary>
	''' Fields 2 to 10 repeat the compare, mark-dirty, assign sequence of Field1.
	''' </summary>
	Public Property Field2() As Double
		Get
			Return Fld2_
		End Get
		Set(Value As Double)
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
		Set(Value As Double)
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
		Set(Value As Double)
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
		Set(Value As Double)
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
		Set(Value As Double)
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
		Set(Value As Double)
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
		Set(Value As Double)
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
		Set(Value As Double)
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
		Set(Value As Double)
			If Fld10_ <> Value Then
				MarkDirty = True
				Fld10_ = Value
			End If
		End Set
	End Property
	''' <summary>
	''' Names other than "Fld1" to "Fld10" leave RetVal as Nothing and throw below; a stored 0 comes
	''' back as "0".
	''' </summary>
	Friend Default ReadOnly Property [GetFieldData](ByVal FieldName As String) As String
		Get
			Dim RetVal As String = Nothing
			Select Case FieldName
				Case "Fld" & 1
					RetVal = CStr(Field1)
				Case "Fld" & 2
					RetVal = CStr(Field2)
				Case "Fld" & 3
					RetVal = CStr(Field3)
				Case "Fld" & 4
					RetVal = CStr(Field4)
				Case "Fld" & 5
					RetVal = CStr(Field5)
				Case "Fld" & 6
					RetVal = CStr(Field6)
				Case "Fld" & 7
					RetVal = CStr(Field7)
				Case "Fld" & 8
					RetVal = CStr(Field8)
				Case "Fld" & 9
					RetVal = CStr(Field9)
				Case "Fld" & 10
					RetVal = CStr(Field10)
			End Select
			If RetVal Is Nothing Then
				Throw New Exception(FieldName & " Not an valid field tag.")
			End If
			Return RetVal
		End Get
	End Property
	''' <summary>
	''' Emits MiscNumbers at the writer's current position without closing the writer; a field
	''' holding 0 is written as "0".
	''' </summary>
	Friend Sub [Save]()
		Dim Writer As XmlTextWriter = Manager_.TextWriter
		Writer.WriteStartElement("MiscNumbers")
		Writer.WriteAttributeString("fld" & 1, CStr(Me.Field1))
		Writer.WriteAttributeString("fld" & 2, CStr(Me.Field2))
		Writer.WriteAttributeString("fld" & 3, CStr(Me.Field3))
		Writer.WriteAttributeString("fld" & 4, CStr(Me.Field4))
		Writer.WriteAttributeString("fld" & 5, CStr(Me.Field5))
		Writer.WriteAttributeString("fld" & 6, CStr(Me.Field6))
		Writer.WriteAttributeString("fld" & 7, CStr(Me.Field7))
		Writer.WriteAttributeString("fld" & 8, CStr(Me.Field8))
		Writer.WriteAttributeString("fld" & 9, CStr(Me.Field9))
		Writer.WriteAttributeString("fld" & 10, CStr(Me.Field10))
		Writer.WriteEndElement()
		Writer = Nothing
	End Sub 'Save
End Class 'MiscNumberFlds
