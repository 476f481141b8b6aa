''' <summary>
''' Holds a Purchase's escrow answers: whether an escrow payment exists, the additional and total
''' monthly amounts, included flags for property tax, homeowner's and flood insurance, and three
''' custom items, each with an included flag and a description. Setters raise the parent manager's
''' dirty flag only on a real change. GetFieldData maps field tags to display strings and masks
''' every dependent field while PaymentExists is False. Save writes the unmasked stored values as
''' attributes of one element through the manager's writer.
''' </summary>
Public Class grpLTEscrow
	Friend Const gESC As String = "gESC"
	Private Const PayNo As String = "PayNo"
	Private Const PayYes As String = "PayYes"
	Private Const AddPay As String = "AddPay"
	Private Const TotMoAmt As String = "TotMoAmt"
	Private Const ProTax As String = "ProTax"
	Private Const HomIns As String = "HomIns"
	Private Const FloIns As String = "FloIns"
	Private Const It1 As String = "It1"
	Private Const It1Desc As String = "It1Desc"
	Private Const It2 As String = "It2"
	Private Const It2Desc As String = "It2Desc"
	Private Const It3 As String = "It3"
	Private Const It3Desc As String = "It3Desc"

	''' <summary>
	''' Owning purchase; its Manager supplies both the dirty flag and the writer used by Save, so it
	''' must not be Nothing when either is used.
	''' </summary>
	Private ParentBO_ As Purchase

	Friend Sub New(ByVal Parent As Purchase)
		ParentBO_ = Parent
	End Sub

	Private WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			ParentBO_.Manager.MarkDirty = Value
		End Set
	End Property

#Region " Escrow "

#Region " Payment Exists "
	Private PayExists_ As Boolean = False
	Public Property PaymentExists() As Boolean
		Get
			Return PayExists_
		End Get
		Set(ByVal Value As Boolean)
			' As in every setter below, the dirty flag is raised only when the new value differs,
			' so assigning the same value again leaves the manager untouched.
			If PayExists_ <> Value Then
				MarkDirty = True
				PayExists_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Additional Payment Amount "
	Private AddPayAmt_ As Double = 0
	Public Property AdditionalPaymentAmount() As Double
		Get
			Return AddPayAmt_
		End Get
		Set(ByVal Value As Double)
			If AddPayAmt_ <> Value Then
				MarkDirty = True
				AddPayAmt_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Total Monthly Amount "
	Private TotMoAmt_ As Double = 0
	Public Property TotalMonthlyAmount() As Double
		Get
			Return TotMoAmt_
		End Get
		Set(ByVal Value As Double)
			If TotMoAmt_ <> Value Then
				MarkDirty = True
				TotMoAmt_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Property Taxes Included "
	Private PropTaxIncluded_ As Boolean = False
	Public Property PropTaxIncluded() As Boolean
		Get
			Return PropTaxIncluded_
		End Get
		Set(ByVal Value As Boolean)
			If PropTaxIncluded_ <> Value Then
				MarkDirty = True
				PropTaxIncluded_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Homeowner's Insurance Included "
	Private HomeInsIncluded_ As Boolean = False
	Public Property HomeInsIncluded() As Boolean
		Get
			Return HomeInsIncluded_
		End Get
		Set(ByVal Value As Boolean)
			If HomeInsIncluded_ <> Value Then
				MarkDirty = True
				HomeInsIncluded_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Flood Insurance Included "
	Private FloodInsIncluded_ As Boolean = False
	Public Property FloodInsIncluded() As Boolean
		Get
			Return FloodInsIncluded_
		End Get
		Set(ByVal Value As Boolean)
			If FloodInsIncluded_ <> Value Then
				MarkDirty = True
				FloodInsIncluded_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Escrow # 1 "
	Private Esc1Included_ As Boolean = False
	Public Property Escrow1Included() As Boolean
		Get
			Return Esc1Included_
		End Get
		Set(ByVal Value As Boolean)
			If Esc1Included_ <> Value Then
				MarkDirty = True
				Esc1Included_ = Value
			End If
		End Set
	End Property

	''' <summary>
	''' Free text; no length or content check is applied when it is set.
	''' </summary>
	Private Esc1Desc_ As String = ""
	Public Property Escrow1Description() As String
		Get
			Return Esc1Desc_
		End Get
		Set(ByVal Value As String)
			If Esc1Desc_ <> Value Then
				MarkDirty = True
				Esc1Desc_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Escrow # 2 "
	Private Esc2Included_ As Boolean = False
	Public Property Escrow2Included() As Boolean
		Get
			Return Esc2Included_
		End Get
		Set(ByVal Value As Boolean)
			If Esc2Included_ <> Value Then
				MarkDirty = True
				Esc2Included_ = Value
			End If
		End Set
	End Property

	Private Esc2Desc_ As String = ""
	Public Property Escrow2Description() As String
		Get
			Return Esc2Desc_
		End Get
		Set(ByVal Value As String)
			If Esc2Desc_ <> Value Then
				MarkDirty = True
				Esc2Desc_ = Value
			End If
		End Set
	End Property
#End Region 

#Region " Escrow # 3 "
	Private Esc3Included_ As Boolean = False
	Public Property Escrow3Included() As Boolean
		Get
			Return Esc3Included_
		End Get
		Set(ByVal Value As Boolean)
			If Esc3Included_ <> Value Then
				MarkDirty = True
				Esc3Included_ = Value
			End If
		End Set
	End Property

	Private Esc3Desc_ As String = ""
	Public Property Escrow3Description() As String
		Get
			Return Esc3Desc_
		End Get
		Set(ByVal Value As String)
			If Esc3Desc_ <> Value Then
				MarkDirty = True
				Esc3Desc_ = Value
			End If
		End Set
	End Property
#End Region 

#End Region 

	Friend ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
		Get
			' Stays Nothing only when no case matches, which the throw after the Select turns into
			' an exception.
			Dim FieldData As String = Nothing

			Select Case FieldName

#Region " Escrow "
				' PayNo and PayYes are complementary: with no escrow payment, PayNo gives "True"
				' and PayYes gives "False".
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

				' Amounts render blank when no escrow payment exists or the amount is zero;
				' otherwise they are formatted with two decimals and group separators, for example
				' 850 gives "850.00".
				Case AddPay
					FieldData = ""
					If PaymentExists Then
						If AdditionalPaymentAmount <> 0 Then
							FieldData = Format(AdditionalPaymentAmount, "#,##0.00")
						End If
					End If

				Case TotMoAmt
					FieldData = ""
					If PaymentExists Then
						If TotalMonthlyAmount <> 0 Then
							FieldData = Format(TotalMonthlyAmount, "#,##0.00")
						End If
					End If

				' Included flags fall back to "False" rather than blank when no escrow payment
				' exists, so a stored True is hidden in that case; otherwise Boolean.ToString
				' yields "True" or "False".
				Case ProTax
					FieldData = "False"
					If PaymentExists Then
						FieldData = PropTaxIncluded.ToString
					End If

				Case HomIns
					FieldData = "False"
					If PaymentExists Then
						FieldData = HomeInsIncluded.ToString
					End If

				Case FloIns
					FieldData = "False"
					If PaymentExists Then
						FieldData = FloodInsIncluded.ToString
					End If

				Case It1
					FieldData = "False"
					If PaymentExists Then
						FieldData = Escrow1Included.ToString
					End If

				' The description is trimmed, so a whitespace-only description yields "" just as a
				' missing one does.
				Case It1Desc
					FieldData = ""
					If PaymentExists Then
						If Escrow1Description.Trim.Length > 0 Then FieldData = Escrow1Description.Trim
					End If

				Case It2
					FieldData = "False"
					If PaymentExists Then
						FieldData = Escrow2Included.ToString
					End If

				Case It2Desc
					FieldData = ""
					If PaymentExists Then
						If Escrow2Description.Trim.Length > 0 Then FieldData = Escrow2Description.Trim
					End If

				Case It3
					FieldData = "False"
					If PaymentExists Then
						FieldData = Escrow3Included.ToString
					End If

				Case It3Desc
					FieldData = ""
					If PaymentExists Then
						If Escrow3Description.Trim.Length > 0 Then FieldData = Escrow3Description.Trim
					End If
#End Region 

			End Select

			' Unknown tags end here; for example, tag "X" throws with a message beginning
			' "gESC.X".
			If FieldData Is Nothing Then Throw New Exception(gESC & "." & FieldName & " Not an valid field tag.")
			Return FieldData
		End Get
	End Property

	''' <summary>
	''' Writes raw stored values, not the masked strings from GetFieldData. Flags and descriptions
	''' set while PaymentExists is False are still persisted, and descriptions are written
	''' untrimmed.
	''' </summary>
	Friend Sub Save(ByVal compName As String)
		With ParentBO_.Manager.TextWriter
			.WriteStartElement(compName)
			' CStr renders Booleans as "True" or "False" and Doubles in the current culture's
			' number format.
			.WriteAttributeString("PaymentExists", CStr(PaymentExists))
			.WriteAttributeString("AdditionalPaymentAmount", CStr(AdditionalPaymentAmount))
			.WriteAttributeString("TotalMonthlyAmount", CStr(TotalMonthlyAmount))
			.WriteAttributeString("PropTaxIncluded", CStr(PropTaxIncluded))
			.WriteAttributeString("HomeInsIncluded", CStr(HomeInsIncluded))
			.WriteAttributeString("FloodInsIncluded", CStr(FloodInsIncluded))
			.WriteAttributeString("Escrow1Included", CStr(Escrow1Included))
			.WriteAttributeString("Escrow1Description", Escrow1Description)
			.WriteAttributeString("Escrow2Included", CStr(Escrow2Included))
			.WriteAttributeString("Escrow2Description", Escrow2Description)
			.WriteAttributeString("Escrow3Included", CStr(Escrow3Included))
			.WriteAttributeString("Escrow3Description", Escrow3Description)
			.WriteEndElement()
		End With
	End Sub

End Class
