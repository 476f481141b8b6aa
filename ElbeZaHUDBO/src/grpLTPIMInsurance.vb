''' <summary>
''' Holds a Purchase's rise terms for this insurance group: a CanRise switch, a rise-to amount, a
''' maximum rise amount and a first change date. Setters raise the parent manager's dirty flag only
''' on a real change. GetFieldData renders each tag as a display string that stays blank unless
''' CanRise is True, and throws on unknown tags. Save writes the stored values as attributes of one
''' element through the manager's writer.
''' </summary>
Public Class grpLTPIMInsurance
	Friend Const gPIM As String = "gPIM"
	Private Const RiseNo As String = "RiseNo"
	Private Const RiseYes As String = "RiseYes"
	Private Const RiseMaxAmt As String = "RiseMaxAmt"
	''' <summary>
	''' The constant's value is "RiseToAmt"; that tag, not "RiseAmt", selects RiseToAmount in
	''' GetFieldData.
	''' </summary>
	Private Const RiseAmt As String = "RiseToAmt"
	Private Const FirstChgDt As String = "FirstChgDt"

	Private ParentBO_ As Purchase

	Friend Sub New(ByVal Parent As Purchase)
		ParentBO_ = Parent
	End Sub

	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			ParentBO_.Manager.MarkDirty = Value
		End Set
	End Property

#Region " PIMI Insurance "

#Region " Can Rise "
	Private CanIncrease_ As Boolean = False
	Public Property CanRise() As Boolean
		Get
			Return CanIncrease_
		End Get
		Set(ByVal Value As Boolean)
			If CanIncrease_ <> Value Then
				MarkDirty = True
				CanIncrease_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Rise To Amount "
	Private RiseToAmt_ As Double = 0
	Public Property RiseToAmount() As Double
		Get
			Return RiseToAmt_
		End Get
		Set(ByVal Value As Double)
			If RiseToAmt_ <> Value Then
				MarkDirty = True
				RiseToAmt_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Maximum Rise Amount "
	Private MaxRiseAmt_ As Double = 0
	Public Property MaximumRiseAmount() As Double
		Get
			Return MaxRiseAmt_
		End Get
		Set(ByVal Value As Double)
			If MaxRiseAmt_ <> Value Then
				MarkDirty = True
				MaxRiseAmt_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " First Payment Change "
	Private FirstPayChgDt_ As Date = Date.MinValue
	Public Property FirstPayChangeDate() As String
		Get
			Return FirstPayChgDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			' Short-date comparison ignores time of day; CDate throws on text it cannot convert,
			' and only the date part is stored.
			If FirstPayChgDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				FirstPayChgDt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
#End Region 

#Region " First Payment Change Date Exists "
	Private FirstPayChgDtExists_ As Boolean = False
	Public Property FirstPayChangeDateExists() As Boolean
		Get
			' True once the stored date is anything other than Date.MinValue; the flag field is
			' not consulted.
			Return (FirstPayChgDt_.ToShortDateString <> Date.MinValue.ToShortDateString)
		End Get
		Set(ByVal Value As Boolean)
			If FirstPayChgDtExists_ <> Value Then
				MarkDirty = True
				FirstPayChgDtExists_ = Value
			End If
			' Clearing the flag resets FirstPayChangeDate to Date.MinValue, which marks the object
			' dirty if a date was stored.
			If Not FirstPayChgDtExists_ Then
				FirstPayChangeDate = Date.MinValue.ToShortDateString
			End If
		End Set
	End Property
#End Region 

#End Region 

	Friend ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
		Get
			' Left as Nothing only when the tag matches no case, which triggers the exception
			' below.
			Dim FieldData As String = Nothing

			Select Case FieldName

#Region " PIMI Insurance "
				Case RiseNo
					If CanRise Then
						FieldData = "False"
					Else
						FieldData = "True"
					End If

				Case RiseYes
					If CanRise Then
						FieldData = "True"
					Else
						FieldData = "False"
					End If

				Case RiseAmt
					FieldData = ""
					If CanRise Then
						' A zero amount stays blank; for example, 2500 renders as "2,500.00" in
						' the current culture.
						If RiseToAmount <> 0 Then
							FieldData = Format(RiseToAmount, "#,##0.00")
						End If
					End If

				Case FirstChgDt
					FieldData = ""
					If CanRise Then
						If FirstPayChangeDateExists Then
							FieldData = FirstPayChangeDate
						End If
					End If

				Case RiseMaxAmt
					FieldData = ""
					If CanRise Then
						If MaximumRiseAmount <> 0 Then
							FieldData = Format(MaximumRiseAmount, "#,##0.00")
						End If
					End If
#End Region 

			End Select

			If FieldData Is Nothing Then Throw New Exception(gPIM & "." & FieldName & " Not an valid field tag.")
			Return FieldData
		End Get
	End Property

	''' <summary>
	''' Writes raw values whatever CanRise is; FirstPayChangeDateExists is not written because its
	''' getter derives from FirstPayChangeDate.
	''' </summary>
	Friend Sub Save(ByVal compName As String)
		With ParentBO_.Manager.TextWriter
			.WriteStartElement(compName)
			.WriteAttributeString("CanRise", CStr(CanRise))
			.WriteAttributeString("RiseToAmount", CStr(RiseToAmount))
			.WriteAttributeString("MaximumRiseAmount", CStr(MaximumRiseAmount))
			.WriteAttributeString("FirstPayChangeDate", FirstPayChangeDate)
			.WriteEndElement()
		End With
	End Sub

End Class
