''' <summary>
''' Holds the interest-rate-rise terms of a Purchase: a CanRise switch, plus percentage, period and
''' date details that matter only when it is True. Setters raise the parent manager's dirty flag
''' only on a real change, and the date setters store dates without time of day. GetFieldData maps
''' field tags to display strings, blanks every dependent field unless CanRise is True, and throws
''' on unknown tags. Save writes the stored values as attributes of one element through the
''' manager's writer.
''' </summary>
Public Class grpLTInterest
	Friend Const gInt As String = "gInt"
	Private Const RiseNo As String = "RiseNo"
	Private Const RiseYes As String = "RiseYes"
	Private Const RiseMaxPer As String = "RiseMaxPer"
	Private Const FirstDt As String = "FirstDt"
	Private Const ChangePeriod As String = "ChangePeriod"
	Private Const PerType As String = "PerType"
	Private Const ChangeAfterDt As String = "ChangeAfterDt"
	Private Const ChangePercent As String = "ChangePercent"
	Private Const DurIntMin As String = "DurIntMin"
	Private Const DurIntMax As String = "DurIntMax"
	''' <summary>
	''' Stored as an Integer in InterestPeriodType; GetFieldData displays the member name with "(s)"
	''' appended.
	''' </summary>
	Public Enum PeriodType
		Month = 1
		Year = 2
	End Enum

	Private ParentBO_ As Purchase

	Friend Sub New(ByVal Parent As Purchase)
		ParentBO_ = Parent
	End Sub

	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			ParentBO_.Manager.MarkDirty = Value
		End Set
	End Property

#Region " Interest Rate Increase "

#Region " Can Increase "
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

#Region " Maximum Rise Percentage "
	''' <summary>
	''' The percentages and the change period are kept as free text with no numeric parsing or range
	''' check, and GetFieldData passes them through unchanged.
	''' </summary>
	Private MaxRisePer_ As String = ""
	Public Property MaximumRisePercentage() As String
		Get
			Return MaxRisePer_
		End Get
		Set(ByVal Value As String)
			If MaxRisePer_ <> Value Then
				MarkDirty = True
				MaxRisePer_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Interest Change Period "
	Private IntChangePeriod_ As String = ""
	Public Property InterestChangePeriod() As String
		Get
			Return IntChangePeriod_
		End Get
		Set(ByVal Value As String)
			If IntChangePeriod_ <> Value Then
				MarkDirty = True
				IntChangePeriod_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Period Type "
	''' <summary>
	''' PeriodType.Year is the default.
	''' </summary>
	Private PeriodType_ As Integer = PeriodType.Year
	''' <summary>
	''' Typed as Integer, so any number can be stored, not only the PeriodType values.
	''' </summary>
	Public Property InterestPeriodType() As Integer
		Get
			Return PeriodType_
		End Get
		Set(ByVal Value As Integer)
			If PeriodType_ <> Value Then
				MarkDirty = True
				PeriodType_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Change Percent "
	Private IntChangePer_ As String = ""
	Public Property InterestChangePercent() As String
		Get
			Return IntChangePer_
		End Get
		Set(ByVal Value As String)
			If IntChangePer_ <> Value Then
				MarkDirty = True
				IntChangePer_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " During Inteterest Rate Duration Min "
	Private DurIntMinPer_ As String = ""
	Public Property DurationMinIntPercentage() As String
		Get
			Return DurIntMinPer_
		End Get
		Set(ByVal Value As String)
			If DurIntMinPer_ <> Value Then
				MarkDirty = True
				DurIntMinPer_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " During Inteterest Rate Duration Max "
	Private DurIntMaxPer_ As String = ""
	Public Property DurationMaxIntPercentage() As String
		Get
			Return DurIntMaxPer_
		End Get
		Set(ByVal Value As String)
			If DurIntMaxPer_ <> Value Then
				MarkDirty = True
				DurIntMaxPer_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " First Interest Change "
	Private FirstIntChgDt_ As Date = Date.MinValue
	Public Property FirstInterestChangeDate() As String
		Get
			Return FirstIntChgDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			' Compares short-date strings, so a time-of-day difference counts as no change. CDate
			' throws on text it cannot convert, and the stored value keeps only the date part.
			If FirstIntChgDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				FirstIntChgDt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
#End Region 

#Region " First Interest Change Date Exists "
	Private FirstIntChgDtExists_ As Boolean = False
	Public Property FirstInterestChangeDateExists() As Boolean
		Get
			' Derived from the stored date alone: True once the date is anything other than
			' Date.MinValue.
			Return (FirstIntChgDt_.ToShortDateString <> Date.MinValue.ToShortDateString)
		End Get
		Set(ByVal Value As Boolean)
			If FirstIntChgDtExists_ <> Value Then
				MarkDirty = True
				FirstIntChgDtExists_ = Value
			End If
			' Clearing the flag resets the date to Date.MinValue, so the getter reports False
			' again. Setting True stores no date.
			If Not FirstIntChgDtExists_ Then
				FirstInterestChangeDate = Date.MinValue.ToShortDateString
			End If
		End Set
	End Property
#End Region 

#Region " Change After Date "
	Private IntChgAfterDt_ As Date = Date.MinValue
	Public Property InterestChangeAfterDate() As String
		Get
			Return IntChgAfterDt_.ToShortDateString
		End Get
		Set(ByVal Value As String)
			If IntChgAfterDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
				MarkDirty = True
				IntChgAfterDt_ = CDate(CDate(Value).ToShortDateString)
			End If
		End Set
	End Property
#End Region 

#Region " Change After Date Exists "
	Private IntChgAfterDtExists_ As Boolean = False
	Public Property InterestChangeAfterExists() As Boolean
		Get
			' Derived the same way, from whether the change-after date still equals Date.MinValue.
			Return (IntChgAfterDt_.ToShortDateString <> Date.MinValue.ToShortDateString)
		End Get
		Set(ByVal Value As Boolean)
			If IntChgAfterDtExists_ <> Value Then
				MarkDirty = True
				IntChgAfterDtExists_ = Value
			End If
			' Clearing resets InterestChangeAfterDate to Date.MinValue through its own setter.
			If Not IntChgAfterDtExists_ Then
				InterestChangeAfterDate = Date.MinValue.ToShortDateString
			End If
		End Set
	End Property
#End Region 

#End Region 

	Friend ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
		Get
			' Stays Nothing only for an unmatched tag, which the check after the Select rejects
			' with an exception.
			Dim FieldData As String = Nothing

			Select Case FieldName

#Region " Interest Rate Increase "
				' RiseNo and RiseYes always return opposite strings, driven by CanRise.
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

				Case RiseMaxPer
					FieldData = ""
					If CanRise Then
						FieldData = MaximumRisePercentage
					End If

				Case FirstDt
					FieldData = ""
					If CanRise Then
						If FirstInterestChangeDateExists Then
							FieldData = FirstInterestChangeDate
						End If
					End If

				Case ChangePeriod
					FieldData = ""
					If CanRise Then
						FieldData = InterestChangePeriod
					End If

				Case PerType
					FieldData = ""
					If CanRise Then
						' An Integer outside the enum still converts, and Enum.ToString then gives
						' its digits, so 2 yields "Year(s)" and 3 yields "3(s)".
						Dim DataPeriodType As PeriodType = CType(InterestPeriodType, PeriodType)
						FieldData = DataPeriodType.ToString & "(s)"
					End If

				Case ChangeAfterDt
					FieldData = ""
					If CanRise Then
						If InterestChangeAfterExists Then
							FieldData = InterestChangeAfterDate
						End If
					End If

				Case ChangePercent
					FieldData = ""
					If CanRise Then
						FieldData = InterestChangePercent
					End If

				Case DurIntMin
					FieldData = ""
					If CanRise Then
						FieldData = DurationMinIntPercentage
					End If

				Case DurIntMax
					FieldData = ""
					If CanRise Then
						FieldData = DurationMaxIntPercentage
					End If
#End Region 

			End Select

			If FieldData Is Nothing Then Throw New Exception(gInt & "." & FieldName & " Not an valid field tag.")
			Return FieldData
		End Get
	End Property

	''' <summary>
	''' The two Exists flags are not written because their getters derive from these dates. An unset
	''' date is saved as the short-date text of Date.MinValue.
	''' </summary>
	Friend Sub Save(ByVal compName As String)
		With ParentBO_.Manager.TextWriter
			.WriteStartElement(compName)
			.WriteAttributeString("CanRise", CStr(CanRise))
			.WriteAttributeString("MaximumRisePercentage", MaximumRisePercentage)
			.WriteAttributeString("InterestChangePeriod", InterestChangePeriod)
			' Saved as its integer, for example "2" for Year, not as the enum name.
			.WriteAttributeString("InterestPeriodType", CStr(InterestPeriodType))
			.WriteAttributeString("InterestChangePercent", InterestChangePercent)
			.WriteAttributeString("DurationMinIntPercentage", DurationMinIntPercentage)
			.WriteAttributeString("DurationMaxIntPercentage", DurationMaxIntPercentage)
			.WriteAttributeString("FirstInterestChangeDate", FirstInterestChangeDate)
			.WriteAttributeString("InterestChangeAfterDate", InterestChangeAfterDate)
			.WriteEndElement()
		End With
	End Sub

End Class
