''' <summary>
''' Holds the balloon-payment answers of a Purchase: whether a payment exists, plus its amount, due
''' period and due date. Each setter raises the parent manager's dirty flag only when the stored
''' value really changes. GetFieldData turns the values into display strings chosen by a field tag,
''' and blanks every dependent field while no payment exists. Save writes the stored values as
''' attributes of one element through the manager's writer, so the parent and its Manager must be
''' present before any setter or Save runs.
''' </summary>
Public Class grpLTBalloon
	Friend Const gBP As String = "gBP"
	Private Const PayNo As String = "PayNo"
	Private Const PayYes As String = "PayYes"
	Private Const PayAmt As String = "PayAmt"
	Private Const DueIn As String = "DueIn"
	Private Const PayDueDt As String = "PayDueDt"

	Private ParentBO_ As Purchase

	Friend Sub New(ByVal Parent As Purchase)
		ParentBO_ = Parent
	End Sub

	''' <summary>
	''' Passes the flag to the parent's manager; the setters in this class only ever pass True, so
	''' nothing here clears it.
	''' </summary>
	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			ParentBO_.Manager.MarkDirty = Value
		End Set
	End Property

#Region " Balloon Payment "

#Region " Payment Exists "
	Private PayExists_ As Boolean = False
	Public Property PaymentExists() As Boolean
		Get
			Return PayExists_
		End Get
		Set(ByVal Value As Boolean)
			If PayExists_ <> Value Then
				MarkDirty = True
				PayExists_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Payment Amount "
	Private PayAmt_ As Double = 0
	Public Property PaymentAmount() As Double
		Get
			Return PayAmt_
		End Get
		Set(ByVal Value As Double)
			If PayAmt_ <> Value Then
				MarkDirty = True
				PayAmt_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Payment Due Period "
	Private PayDuePeriod_ As String = ""
	Public Property PaymentDuePeriod() As String
		Get
			Return PayDuePeriod_
		End Get
		Set(ByVal Value As String)
			If PayDuePeriod_ <> Value Then
				MarkDirty = True
				PayDuePeriod_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Due In "
	Private DueDt_ As Date = Date.MinValue
	Public Property DueDate() As String
		Get
			Return DueDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			' Compares short-date strings, so a value that differs only in time of day counts as
			' unchanged. CDate throws if Value cannot be converted, and the stored date loses its
			' time part by round-tripping through ToShortDateString.
			If DueDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				DueDt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
#End Region 

#Region " Due In Exists "
	Private DueDtExists_ As Boolean = False
	Public Property DueDateExists() As Boolean
		Get
			' Derived from the stored date alone: True once DueDate holds anything other than
			' Date.MinValue.
			Return (DueDt_.ToShortDateString <> Date.MinValue.ToShortDateString)
		End Get
		Set(ByVal Value As Boolean)
			If DueDtExists_ <> Value Then
				MarkDirty = True
				DueDtExists_ = Value
			End If
			' Clearing the flag resets DueDate to Date.MinValue, so the getter then reports False.
			' Setting True assigns no date.
			If Not DueDtExists_ Then
				DueDate = Date.MinValue.ToShortDateString
			End If
		End Set
	End Property
#End Region 

#End Region 

	Friend ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
		Get
			' Starts as Nothing so that any tag not matched below reaches the throw after the
			' Select; every matched case assigns a string, possibly empty.
			Dim FieldData As String = Nothing

			Select Case FieldName

#Region " Balloon Payment "
				Case PayNo
					If PaymentExists Then
						FieldData = "False"
					Else
						FieldData = "True"
					End If

				Case PayYes
					If PaymentExists Then
						FieldData = "True"
					Else
						FieldData = "False"
					End If

				Case PayAmt
					FieldData = ""
					If PaymentExists Then
						If PaymentAmount <> 0 Then
							' A zero amount stays blank; otherwise, for example, 1234.5 becomes
							' "1,234.50", with separators from the current culture.
							FieldData = Format(PaymentAmount, "#,##0.00")
						End If
					End If

				Case DueIn
					FieldData = ""
					If PaymentExists Then
						FieldData = PaymentDuePeriod
					End If

				Case PayDueDt
					FieldData = ""
					If PaymentExists Then
						If DueDateExists Then
							FieldData = DueDate
						End If
					End If

#End Region 

			End Select

			If FieldData Is Nothing Then Throw New Exception(gBP & "." & FieldName & " Not an valid field tag.")
			Return FieldData
		End Get
	End Property

	Friend Sub Save(ByVal compName As String)
		With ParentBO_.Manager.TextWriter
			.WriteStartElement(compName)
			.WriteAttributeString("PaymentExists", CStr(PaymentExists))
			.WriteAttributeString("PaymentAmount", CStr(PaymentAmount))
			.WriteAttributeString("PaymentDuePeriod", PaymentDuePeriod)
			.WriteAttributeString("DueDate", DueDate)
			.WriteAttributeString("DueDateExists", CStr(DueDateExists))
			.WriteEndElement()
		End With
	End Sub

End Class
