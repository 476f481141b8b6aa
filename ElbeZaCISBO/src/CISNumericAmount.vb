''' <summary>
''' Holds one optional currency amount for a case, with DBNull meaning no amount, and exposes it as
''' a number, as save text and as printed currency text. Assigning Amount checks the input and lets
''' listeners veto or replace it. It then stores the value, marks the owning CaseManager dirty and
''' raises the recalculation and change events. SaveAttribute writes the amount as an attribute on
''' the manager's XML writer.
''' </summary>
Public Class CISNumericAmount
	''' <summary>
	''' Owning manager: supplies the dirty flag, the LoadingData switch and the XML writer used by
	''' SaveAttribute.
	''' </summary>
	Protected Manager_ As CaseManager

	Friend Event CalcTotal As System.EventHandler

	Friend Event AmountChanged As System.EventHandler

	''' <summary>
	''' Raised before a user change is stored. A handler may set Cancel to keep the old value. For
	''' non-blank input it may also replace NewVal, because Value is passed ByRef and is stored
	''' afterward.
	''' </summary>
	Friend Event BeforeValueChanged(ByRef NewVal As Object, ByRef Cancel As Boolean)

	Friend Sub New(ByVal Manager As CaseManager)
		Manager_ = Manager
	End Sub

	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			If Not Manager_ Is Nothing Then
				Manager_.MarkDirty = Value
			End If
		End Set
	End Property

	''' <summary>
	''' DBNull.Value means no amount; otherwise this holds whatever numeric value the setter
	''' accepted.
	''' </summary>
	Private Amt_ As Object = DBNull.Value
	Public ReadOnly Property GetAmount() As Long
		Get
			' A blank amount reads as 0. A stored value is converted to Long, so a fractional
			' input is rounded.
			If Amt_ Is DBNull.Value Then
				Return 0
			Else
				Return Amt_
			End If
		End Get
	End Property
	Public ReadOnly Property GetSaveAmount() As String
		Get
			If Amt_ Is DBNull.Value Then
				Return ""
			Else
				Return Amt_.ToString
			End If
		End Get
	End Property
	Public ReadOnly Property GetPrintAmount() As String
		Get
			If Amt_ Is DBNull.Value Then
				Return ""
			Else
				' Negative amounts use the second format section, e.g. -1234 prints as ($-1,234)
				' and 1234 as $1,234.
				Return Format(CLng(Amt_), "$#,##0;($-#,##0)")
			End If
		End Get
	End Property

	Public Property Amount() As Object
		Get
			Return Amt_
		End Get

		Set(ByVal Value As Object)
			Dim Cancel As Boolean = False
			' Null, empty or all-blank text clears the amount; clearing an amount that is already
			' blank does nothing.
			If Value Is DBNull.Value Or (TypeOf Value Is String And _
			 String.IsNullOrEmpty(Value.ToString.Trim)) Then
				If Not Amt_ Is DBNull.Value Then
					' While the manager is loading data, the veto event is skipped and
					' AmountChanged is suppressed, but CalcTotal still fires so totals follow the
					' loaded values.
					If Not Manager_.LoadingData Then
						RaiseEvent BeforeValueChanged(DBNull.Value, Cancel)
					End If
					If Not Cancel Then
						Amt_ = DBNull.Value
						MarkDirty = True
						RaiseEvent CalcTotal(Nothing, Nothing)
						If Not Manager_.LoadingData Then RaiseEvent AmountChanged(Nothing, Nothing)
					End If
				End If
			Else
				' Any other input must be a number or numeric text, or the assignment fails before
				' any state changes.
				If Not IsNumeric(Value) Then
					Throw New Exception("Value must be numeric.")
				End If
				If Amt_ Is DBNull.Value Then
					If Not Manager_.LoadingData Then
						RaiseEvent BeforeValueChanged(Value, Cancel)
					End If
					If Not Cancel Then
						Amt_ = Value
						MarkDirty = True
						RaiseEvent CalcTotal(Nothing, Nothing)
						If Not Manager_.LoadingData Then RaiseEvent AmountChanged(Nothing, Nothing)
					End If
				Else
					' An unchanged value raises no events and leaves the dirty flag alone.
					If Amt_ <> Value Then
						If Not Manager_.LoadingData Then
							RaiseEvent BeforeValueChanged(Value, Cancel)
						End If
						If Not Cancel Then
							Amt_ = Value
							MarkDirty = True
							RaiseEvent CalcTotal(Nothing, Nothing)
							If Not Manager_.LoadingData Then RaiseEvent AmountChanged(Nothing, Nothing)
						End If
					End If
				End If
			End If
		End Set
	End Property

	Public Overridable Sub SaveAttribute(ByVal AttributeName As String)
		With Manager_.TextWriter
			' A blank amount writes no attribute, so an absent attribute stands for DBNull when
			' the data is read back.
			If Me.GetSaveAmount.Length > 0 Then .WriteAttributeString(AttributeName, Me.GetSaveAmount)
		End With
	End Sub

End Class
