' Represents a mortgage company party on a Purchase, adding an account line, statement and
' per-diem amounts and three optional dates to the party data inherited from grpParty. Changing
' the statement amount, the per diem or either the good-through or payment-receipt date
' recalculates FinalAmt as the statement amount plus the per diem times the days between those two
' dates, unless the parent's Manager is loading data. Every edit marks the Manager dirty, and
' edits to amounts and text also set IsDataChanged. Save(ElementName) writes the XML element,
' GetFieldData returns formatted values by tag, and CopyDataFromSourceObject and SaveToMainCache
' move the calculation inputs between two instances; SaveToMainCache also posts FinalAmt to a
' Group500 line.
Option Strict Off
Option Explicit On 
Imports System

Imports System.Xml
Public Class MortgageCompany
	Inherits ElbeZa.HUD.BO.grpParty

#Region " Private Members "
	''' <summary>
	''' Owning purchase; it supplies the Manager (dirty flag, loading state, XML writer), the loaded
	''' file type and the Group500 lines.
	''' </summary>
	Private ParentBO_ As ElbeZa.HUD.BO.Purchase

	Private Account1_ As String = ""
	Private Acct1Amt_ As Double = 0

	Private ReqDt_ As Date = Nothing
	''' <summary>
	''' The *Exists_ flags are only written; the matching *Exists getters decide presence by whether
	''' the date differs from Date.MinValue.
	''' </summary>
	Private ReqDtExists_ As Boolean = False

	Private StmtAmt_ As Double = 0
	Private FinalAmt_ As Double = 0
	Private PerDiem_ As Double = 0

	Private GoodThruDt_ As Date = Nothing
	Private GoodThruDtExists_ As Boolean = False

	Private PaymentReceiptDt_ As Date = Nothing
	Private PaymentReceiptDtExists_ As Boolean = False

	Private Notes_ As String = ""

	''' <summary>
	''' Set by the account, amount and notes setters and by FinalAmt. The date setters set it only
	''' indirectly, when their recalculation changes FinalAmt, and only the IsDataChanged setter
	''' clears it.
	''' </summary>
	Private mbDataChanged_ As Boolean = False

#End Region

#Region " Events Data "
	Public Event UserNeedRefresh()
	''' <summary>Tells a control bound to FinalAmt that the calculation changed it.</summary>
	Public Event FinalAmtChanged As EventHandler
#End Region

#Region " Constructor and Initialiser "

	Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
		ParentBO_ = Parent
	End Sub

#End Region

#Region " Public Properties "

	Public Property Account1() As String
		Get
			Return Account1_
		End Get
		Set(ByVal Value As String)
			If Account1_ <> Value Then
				MarkDirty = True
				mbDataChanged_ = True
				Account1_ = Value
			End If
		End Set
	End Property
	Public Property Acct1Amount() As Double
		Get
			Return Acct1Amt_
		End Get
		Set(ByVal Value As Double)
			If Acct1Amt_ <> Value Then
				MarkDirty = True
				mbDataChanged_ = True
				Acct1Amt_ = Value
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
				mbDataChanged_ = True
				Notes_ = Value
			End If
		End Set
	End Property
	Public Property StmtAmt() As Double
		Get
			Return StmtAmt_
		End Get
		Set(ByVal Value As Double)
			If StmtAmt_ <> Value Then
				MarkDirty = True
				StmtAmt_ = Value
				mbDataChanged_ = True
				CalculateFinalAmount()
			End If
		End Set
	End Property
	Public Property FinalAmt() As Double
		Get
			Return FinalAmt_
		End Get
		Set(ByVal Value As Double)
			' The event fires only on a real change, and that includes changes made by
			' CalculateFinalAmount, so a bound control refreshes after a recalculation.
			If FinalAmt_ <> Value Then
				MarkDirty = True
				FinalAmt_ = Value
				mbDataChanged_ = True
				RaiseEvent FinalAmtChanged(Me, EventArgs.Empty)
			End If
		End Set
	End Property
	Public Property PerDiem() As Double
		Get
			Return PerDiem_
		End Get
		Set(ByVal Value As Double)
			If PerDiem_ <> Value Then
				MarkDirty = True
				mbDataChanged_ = True
				PerDiem_ = Value
				CalculateFinalAmount()
			End If
		End Set
	End Property
	Public Property IsDataChanged() As Boolean
		Get
			Return mbDataChanged_
		End Get
		Set(ByVal Value As Boolean)
			mbDataChanged_ = Value
		End Set
	End Property

	''' <summary>
	''' Skipped while the Manager is loading, so values read from file keep their stored FinalAmt.
	''' Example: StmtAmt 1000, PerDiem 12.5, good-through on day 1 and receipt on day 5 give 4 days,
	''' 50 in per diem and FinalAmt 1050; a receipt 2 days before good-through gives -25, clamped to
	''' 0, so FinalAmt is 1000.
	''' </summary>
	Public Sub CalculateFinalAmount()
		If ParentBO_.Manager.LoadingData Then Exit Sub

		Dim dRunningValue As Double
		dRunningValue = Me.PerDiem * GetNoOfDays()
		' The clamp applies to the product, so with a positive PerDiem an early receipt date never
		' pulls the total below StmtAmt.
		If dRunningValue < 0 Then dRunningValue = 0
		Me.FinalAmt = StmtAmt + dRunningValue
	End Sub

	Private Function GetNoOfDays() As Integer
		Dim dDays As Integer = 0
		' Presence comes from the date getters' MinValue test, not from the stored flags; if
		' either date is absent the day count is 0 and FinalAmt equals StmtAmt.
		If GoodthroughDateExists And PaymentReceiptDateExists Then

			Dim dGoodthroughDate As Date = Me.GoodthroughDate
			Dim dPaymentReceiptDate As Date = Me.PaymentReceiptDate

			' DateDiff counts calendar days from good-through to receipt, and the count is
			' negative when the receipt is earlier; the setters strip the time of day from both
			' dates.
			dDays = CInt(DateDiff(DateInterval.Day, dGoodthroughDate, dPaymentReceiptDate))
		End If
		Return dDays
	End Function

	Public Property RequestDate() As String
		Get
			Return ReqDt_.ToShortDateString()
		End Get
		Set(ByVal Value As String)
			' CDate parses with the current culture and throws InvalidCastException on text it
			' cannot read. Comparing short-date strings ignores the time of day, and the round
			' trip through ToShortDateString stores midnight.
			If ReqDt_.ToShortDateString() <> CDate(Value).ToShortDateString() Then
				MarkDirty = True
				ReqDt_ = CDate(CDate(Value).ToShortDateString())
			End If
		End Set
	End Property
	Public Property RequestDateExists() As Boolean
		Get
			' Presence is read from the date alone: Date.MinValue, the field's default, means
			' absent.
			Return (ReqDt_.ToShortDateString() <> Date.MinValue.ToShortDateString())
		End Get
		Set(ByVal Value As Boolean)
			' Setting True changes only the flag, so the getter keeps reporting False until a real
			' date is assigned; setting False also resets the date to Date.MinValue.
			If ReqDtExists_ <> Value Then
				MarkDirty = True
				ReqDtExists_ = Value
			End If

			' Make this member equal to nothing
			If Not ReqDtExists_ Then RequestDate = Date.MinValue.ToShortDateString()
		End Set
	End Property
	Public Property GoodthroughDate() As String
		Get
			Return GoodThruDt_.ToShortDateString()
		End Get
		Set(ByVal Value As String)
			If GoodThruDt_.ToShortDateString() <> CDate(Value).ToShortDateString() Then
				MarkDirty = True
				GoodThruDt_ = CDate(CDate(Value).ToShortDateString())
				CalculateFinalAmount()
			End If
		End Set
	End Property
	Public Property GoodthroughDateExists() As Boolean
		Get
			Return (GoodThruDt_.ToShortDateString() <> Date.MinValue.ToShortDateString())
		End Get
		Set(ByVal Value As Boolean)
			' When the flag is turned off, the recalculation here still sees the old date; the
			' date reset below, with its own recalculation, is what drops the per-diem days from
			' FinalAmt.
			If GoodThruDtExists_ <> Value Then
				MarkDirty = True
				GoodThruDtExists_ = Value
				CalculateFinalAmount()
			End If

			' Make this member equal to nothing
			If Not GoodThruDtExists_ Then GoodthroughDate = Date.MinValue.ToShortDateString()
		End Set
	End Property
	Public Property PaymentReceiptDate() As String
		Get
			Return PaymentReceiptDt_.ToShortDateString()
		End Get
		Set(ByVal Value As String)
			If PaymentReceiptDt_.ToShortDateString() <> CDate(Value).ToShortDateString() Then
				MarkDirty = True
				PaymentReceiptDt_ = CDate(CDate(Value).ToShortDateString())
				CalculateFinalAmount()
			End If
		End Set
	End Property
	Public Property PaymentReceiptDateExists() As Boolean
		Get
			Return (PaymentReceiptDt_.ToShortDateString() <> Date.MinValue.ToShortDateString())
		End Get
		Set(ByVal Value As Boolean)
			If PaymentReceiptDtExists_ <> Value Then
				MarkDirty = True
				PaymentReceiptDtExists_ = Value
				CalculateFinalAmount()
			End If

			' Make this member equal to nothing
			If Not PaymentReceiptDtExists_ Then PaymentReceiptDate = Date.MinValue.ToShortDateString()
		End Set
	End Property

#End Region

#Region " Abstract Methods Implementations "

	''' <summary>
	''' Forwards dirty marks to the parent's Manager, the same flag every setter in this class uses.
	''' </summary>
	Protected Overrides WriteOnly Property MarkDirty() As Boolean
		Set(ByVal Value As Boolean)
			ParentBO_.Manager.MarkDirty() = Value
		End Set
	End Property

	Protected Overrides Sub OnName1Changed()
		' Name-change events are suppressed during loading, so listeners hear only of changes made
		' after the load.
		If ParentBO_.Manager.LoadingData Then Exit Sub

		RaiseName1ChangedEvent()
	End Sub
	Protected Overrides Sub OnName2Changed()
		If ParentBO_.Manager.LoadingData Then Exit Sub

		RaiseName2ChangedEvent()
	End Sub

	''' <summary>
	''' Only the overload that takes an element name writes anything; this one always throws.
	''' </summary>
	Public Overloads Overrides Sub Save()
		Throw New System.Exception("This function is not implemented.")
	End Sub

#End Region

#Region " Public Methods "
	''' <summary>
	''' Writes the inherited party attributes first, then this class's own. An absent date is
	''' written as the short-date text of Date.MinValue rather than left out, and amounts go through
	''' CStr, so both follow the current culture.
	''' </summary>
	Public Overloads Sub Save(ByVal ElementName As String)
		' open the file stream for writing
		Dim wr As System.Xml.XmlTextWriter = ParentBO_.Manager.TextWriter
		wr.WriteStartElement(ElementName)
		SaveAtributes(ParentBO_)
		wr.WriteAttributeString("Acct1", Account1)
		wr.WriteAttributeString("Acct1Amt", CStr(Acct1Amount))
		wr.WriteAttributeString("RequestDate", RequestDate)
		wr.WriteAttributeString("StatementAmt", CStr(StmtAmt))
		wr.WriteAttributeString("PerDiem", CStr(PerDiem))
		wr.WriteAttributeString("FinalAmount", CStr(FinalAmt))
		wr.WriteAttributeString("GoodThruDate", GoodthroughDate)
		wr.WriteAttributeString("PaymentReceiptDate", PaymentReceiptDate)
		wr.WriteAttributeString("Notes", Notes_)
		wr.WriteEndElement()
		wr = Nothing
	End Sub

#End Region

#Region " Friend Methods "

	''' <summary>
	''' Only line "L0" is recognised; any other line leaves Value as Nothing and throws. An amount
	''' comes back as "" when it is zero and otherwise in #,##0.00 form, so 1234.5 becomes
	''' "1,234.50" with comma grouping; an absent date comes back as "".
	''' </summary>
	Default Friend Overloads Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
		Get
			Dim Value As String = Nothing
			Select Case LineName
				Case "L0"
					Select Case FieldName
						Case "Name"
							Value = Me.Name1
						Case "Acct1"
							Value = Me.Account1
						Case "Acct1Amt"
							Value = ""
							If Me.Acct1Amount <> 0 Then Value = Format(Me.Acct1Amount, "#,##0.00")
						Case "RequestDate"
							If Me.RequestDateExists Then
								Value = Me.RequestDate
							Else
								Value = ""
							End If
						Case "StatementAmt"
							Value = ""
							If Me.StmtAmt <> 0 Then Value = Format(Me.StmtAmt, "#,##0.00")
						Case "PerDiem"
							Value = ""
							If Me.PerDiem <> 0 Then Value = Format(Me.PerDiem, "#,##0.00")
						Case "GoodThruDate"
							If Me.GoodthroughDateExists Then
								Value = Me.GoodthroughDate
							Else
								Value = ""
							End If
						Case "PaymentReceiptDate"
							If Me.PaymentReceiptDateExists Then
								Value = Me.PaymentReceiptDate
							Else
								Value = ""
							End If
						Case "FinalAmount"
							Value = ""
							If Me.FinalAmt <> 0 Then Value = Format(Me.FinalAmt, "#,##0.00")
						Case "Notes"
							Value = Me.Notes
						Case "NameAddress"
							Value = Me.GetFirmNameAddress
						Case Else
							' Field names not listed here go to the inherited lookup; if that
							' returns Nothing, the tag is reported as invalid below.
							Value = GetFldData(FieldName)
					End Select
			End Select
			If Value Is Nothing Then Throw New System.Exception(LineName & "." & FieldName & " Not an valid field tag.")
			Return Value
		End Get
	End Property

	Public Overloads Overrides Sub CopyContactData(ByVal Data As DataRow)
		CopyData(Data)

		' Concatenating "" turns a DBNull column into an empty string before it passes through
		' GetMaxValue.
		Name1 = GetMaxValue(Data("ContactName") & "", Name_Max_Len)
		Name2 = GetMaxValue(Data("CompanyName") & "", Name_Max_Len)
	End Sub

	Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
		Get
			Return ParentBO_.LoadedFileType
		End Get
	End Property

	''' <summary>
	''' Copies the calculation inputs through the public setters, so each one marks the purchase
	''' dirty and may recalculate. FinalAmt is assigned last, so the result matches the source even
	''' when loading suppresses the calculation. The request date goes straight into the fields and
	''' marks nothing dirty.
	''' </summary>
	Public Sub CopyDataFromSourceObject(ByVal BO As MortgageCompany)
		Try
			ReqDt_ = BO.ReqDt_
			ReqDtExists_ = BO.ReqDtExists_
			StmtAmt = BO.StmtAmt
			PerDiem = BO.PerDiem
			GoodthroughDate = BO.GoodthroughDate
			' Copying a False flag resets the date just copied to Date.MinValue, so the source's
			' absence carries over.
			GoodthroughDateExists = BO.GoodthroughDateExists
			PaymentReceiptDate = BO.PaymentReceiptDate
			PaymentReceiptDateExists = BO.PaymentReceiptDateExists
			FinalAmt = BO.FinalAmt
		Catch ex As Exception
			Throw
		Finally

		End Try
	End Sub
	''' <summary>
	''' Pushes these values into BO through its setters, with Date fields turned into strings
	''' implicitly. The payment-receipt flag is written straight to BO's field, so its setter's
	''' reset and recalculation do not run.
	''' </summary>
	Public Sub SaveToMainCache(ByVal BO As MortgageCompany)
		Try
			BO.RequestDate = ReqDt_
			BO.RequestDateExists = RequestDateExists
			BO.StmtAmt = StmtAmt_
			BO.PerDiem = PerDiem_
			BO.GoodthroughDate = GoodThruDt_
			BO.GoodthroughDateExists = GoodthroughDateExists
			BO.PaymentReceiptDate = PaymentReceiptDt_
			BO.PaymentReceiptDtExists_ = PaymentReceiptDtExists_
			BO.FinalAmt = FinalAmt_
			' Reference comparison: the first case mortgage company feeds Group500 Line4 and any
			' other instance feeds Line5; the amount posted is this object's FinalAmt.
			If BO Is ParentBO_.CaseMortgageCompany1 Then
				ParentBO_.Group500.Line4.Amount = FinalAmt
			Else
				ParentBO_.Group500.Line5.Amount = FinalAmt
			End If
		Catch ex As Exception
			Throw
		Finally

		End Try
	End Sub

#End Region

End Class
