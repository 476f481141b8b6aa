' Reads income and asset/liability data from CIS XML nodes back into the case held by
' CaseManager_, replacing what the case held. BaseImportFromCIS does the work: LoadIncome clears
' all data item values and refills them from the TaxItems children. LoadAssetLiability rebuilds
' the asset table and then the liability table from their child nodes through the overridable
' LoadAssetLiabilityRow. ImportVer200 only forwards to the base class, while ImportVer230 also
' reads distribution fields for each asset or liability row.
Imports ElbeZa.CDF.Enum
Imports ElbeZa.CIS.Common
Imports System.Xml


''' <summary>
''' Base Logic For Import From CIS
''' </summary>
''' <remarks></remarks>
Public MustInherit Class BaseImportFromCIS
	Protected CaseManager_ As CaseManager

	Friend Sub New(ByVal CManager As CaseManager)
		CaseManager_ = CManager
	End Sub
	''' <summary>
	''' The reload runs only when a TaxItems child exists; without one, the current data item values
	''' stay untouched.
	''' </summary>
	Friend Overridable Sub LoadIncome(ByVal IncomeNode As XmlNode)

		Dim TaxItemsNode As XmlNode

		TaxItemsNode = IncomeNode.SelectSingleNode("TaxItems")
		If TaxItemsNode IsNot Nothing Then


			Dim dtDataItems_ As DataTable = Nothing
			Dim drAlimonyRecFormPrior_() As DataRow = Nothing
			Dim drNonTaxIncome_() As DataRow = Nothing
			Dim drdataItemRow_ As DataRowView

			' A copy is taken before clearing so that the two items picked out below can be
			' restored afterwards from their previous values.
			dtDataItems_ = CaseManager_.DataItemsObject.DataTable.Copy()
			' Alimony Received from prior marriage
			drAlimonyRecFormPrior_ = dtDataItems_.Select("DataItemID = " & 10)
			' NonTaxableIncome
			drNonTaxIncome_ = dtDataItems_.Select("DataItemID = " & 60)

			' Every data item value is cleared first, so items absent from the XML end up cleared
			' rather than keeping their old values.
			CaseManager_.DataItemsObject.ClearAllRowValues()

			For Each item As XmlNode In TaxItemsNode.ChildNodes

				LoadRowData(item)
			Next

			' After the XML is loaded, these two items get their previous payor value, receiver
			' value and notes back over whatever the XML gave them. This happens only when the
			' snapshot held exactly one matching row and the live row is found.
			If drAlimonyRecFormPrior_.Length = 1 Then
				' Alimony Received from prior marriage
				drdataItemRow_ = CaseManager_.DataItemsObject.GetDataItemRow(DataItems.DataItem.AlimonyReceivedPriorMarriage)
				If drdataItemRow_ IsNot Nothing Then
					drdataItemRow_("PayorValue") = drAlimonyRecFormPrior_(0)("PayorValue")
					drdataItemRow_("ReceiverValue") = drAlimonyRecFormPrior_(0)("ReceiverValue")
					drdataItemRow_("Notes") = drAlimonyRecFormPrior_(0)("Notes")
				End If
			End If
			If drNonTaxIncome_.Length = 1 Then
				drdataItemRow_ = CaseManager_.DataItemsObject.GetDataItemRow(DataItems.DataItem.NonTaxableIncome)
				If drdataItemRow_ IsNot Nothing Then
					drdataItemRow_("PayorValue") = drNonTaxIncome_(0)("PayorValue")
					drdataItemRow_("ReceiverValue") = drNonTaxIncome_(0)("ReceiverValue")
					drdataItemRow_("Notes") = drNonTaxIncome_(0)("Notes")
				End If
			End If

		End If
	End Sub

	' Load values for row of table tblTaxAnalysis, child of Income Node
	Private Sub LoadRowData(ByVal ItemNode As XmlNode)
		' Each item node needs an id attribute holding a data item number; an id that
		' GetDataItemRow does not find is skipped.
		Dim strDataItemID_ As String = ItemNode.Attributes.GetNamedItem("id").Value
		Dim drResult_ As DataRowView = Nothing
		Dim strCPColName_ As String = "CP"
		Dim strNCPColName_ As String = "NCP"
		Dim strProp_ As String

		drResult_ = CaseManager_.DataItemsObject.GetDataItemRow(CType(CInt(strDataItemID_), DataItems.DataItem))

		If drResult_ IsNot Nothing Then
			' With PayorStatusID 2 the attribute names swap, as on export, so CP fills
			' ReceiverValue and NCP fills PayorValue.
			If CaseManager_.PayorStatusID = 2 Then
				strCPColName_ = "NCP"
				strNCPColName_ = "CP"
			End If
			strProp_ = ""

			' payor
			strProp_ = BaseReader.GetAttributeValue(ItemNode, strCPColName_)
			' A blank attribute leaves the column as LoadIncome cleared it; a value is multiplied
			' by 52, so CP 100 stores 5200.
			If strProp_.Trim.Length > 0 Then
				drResult_("PayorValue") = CDbl(strProp_) * 52
			End If

			' Receiver
			strProp_ = BaseReader.GetAttributeValue(ItemNode, strNCPColName_)
			If strProp_.Trim.Length > 0 Then
				drResult_("ReceiverValue") = CDbl(strProp_) * 52
			End If

		End If
	End Sub

	Friend Overridable Sub LoadAssetLiability(ByVal ALNode As XmlNode)
		Me.LoadAssets(ALNode)
		Me.LoadLiabilities(ALNode)
	End Sub

	' Load assets from CIS
	Private Sub LoadAssets(ByVal ALNode As XmlNode)
		Dim AssetsNode As XmlNode
		Dim dvAssets_ As DataView
		Dim drAsset_ As DataRow
		Dim AssetGroup_ As CDFEnum.AssetGroup

		AssetsNode = ALNode.SelectSingleNode("assets")

		If AssetsNode IsNot Nothing Then

			' Existing assets are cleared only when an assets node is present; otherwise the case
			' keeps its assets.
			CaseManager_.Assets.ClearDataTable()

			drAsset_ = Nothing
			dvAssets_ = Nothing

			For Each item As XmlNode In AssetsNode.ChildNodes
				' Each child's GroupID selects the asset group that AddNew creates the row in, so
				' the attribute must hold an integer.
				AssetGroup_ = CType(CInt(BaseReader.GetAttributeValue(item, "GroupID")), CDFEnum.AssetGroup)
				dvAssets_ = CaseManager_.Assets.GetDataView(AssetGroup_)
				drAsset_ = CaseManager_.Assets.AddNew(AssetGroup_)

				LoadAssetLiabilityRow(item, drAsset_, AssetLiability.Asset)
			Next

			CaseManager_.Assets.CompleteAllGroupRows()

		End If

	End Sub

	' Load liabilities from CIS
	Private Sub LoadLiabilities(ByVal ALNode As XmlNode)
		Dim LibNode As XmlNode
		Dim dvLiabs_ As DataView
		Dim drLiability_ As DataRow
		Dim LibGroup_ As CDFEnum.LibilityGroup

		LibNode = ALNode.SelectSingleNode("liabilities")
		If LibNode IsNot Nothing Then

			' Liabilities follow the same rules as assets: the table is cleared only when a
			' liabilities node exists, and each child gets one new row in the group named by its
			' GroupID.
			CaseManager_.Liabilities.ClearDataTable()

			drLiability_ = Nothing
			dvLiabs_ = Nothing

			For Each item As XmlNode In LibNode.ChildNodes

				LibGroup_ = CType(CInt(BaseReader.GetAttributeValue(item, "GroupID")), CDFEnum.LibilityGroup)
				dvLiabs_ = CaseManager_.Liabilities.GetDataView(LibGroup_)
				drLiability_ = CaseManager_.Liabilities.AddNew(LibGroup_)

				LoadAssetLiabilityRow(item, drLiability_, AssetLiability.Liability)
			Next
			CaseManager_.Liabilities.CompleteAllGroupRows()
		End If
	End Sub

	Protected Overridable Sub LoadAssetLiabilityRow(ByVal ItemNode As XmlNode, ByVal row As DataRow, ByVal ALType As AssetLiability)
		row("Description") = BaseReader.GetAttributeValue(ItemNode, "Description")

		' A missing TitleID gives ALPartyType.None and a missing Exempt gives False, so every
		' imported row has both columns set.
		If String.IsNullOrEmpty(BaseReader.GetAttributeValue(ItemNode, "TitleID")) = True Then
			row("TitleID") = CDFEnum.ALPartyType.None
		Else
			row("TitleID") = BaseReader.GetAttributeValue(ItemNode, "TitleID")
		End If

		If String.IsNullOrEmpty(BaseReader.GetAttributeValue(ItemNode, "Exempt")) = True Then
			row("Exempt") = False
		Else
			' Exempt is converted from text, so it must read as a Boolean such as True or False.
			row("Exempt") = CType(BaseReader.GetAttributeValue(ItemNode, "Exempt"), Boolean)
		End If

		Dim strCurrentValueColName_ As String = "CurrentValue"

		' Liabilities take their amount from TotalOwed and assets from CurrentValue, but both are
		' stored in the CurrentValue column; a missing amount leaves the column at its default.
		If ALType = AssetLiability.Liability Then
			strCurrentValueColName_ = "TotalOwed"
		End If

		If String.IsNullOrEmpty(BaseReader.GetAttributeValue(ItemNode, strCurrentValueColName_)) = False Then
			row("CurrentValue") = BaseReader.GetAttributeValue(ItemNode, strCurrentValueColName_)

		End If

		Dim strEvalDate_ As String = BaseReader.GetAttributeValue(ItemNode, "EvalDate")

		' The date is stored only when it parses and is not Date.MinValue, so an empty or minimum
		' date leaves EvalDate unset.
		If String.IsNullOrEmpty(strEvalDate_) = False AndAlso IsDate(strEvalDate_) = True AndAlso CDate(strEvalDate_) <> Date.MinValue Then
			row("EvalDate") = strEvalDate_
		End If

		' The base class always sets the equitable distribution type to Percent.
		row("EquitableDistributionTypeID") = CDFEnum.DistributionType.Percent

	End Sub

End Class

''' <summary>
''' Import From CIS ver. 0.0.0.200
''' </summary>
''' <remarks></remarks>
Public Class ImportVer200
	Inherits BaseImportFromCIS

	Friend Sub New(ByVal CManager As CaseManager)
		MyBase.New(CManager)
	End Sub

	Friend Overrides Sub LoadIncome(ByVal IncomeNode As System.Xml.XmlNode)
		MyBase.LoadIncome(IncomeNode)
	End Sub

	Friend Overrides Sub LoadAssetLiability(ByVal ALNode As System.Xml.XmlNode)
		MyBase.LoadAssetLiability(ALNode)
	End Sub
End Class

''' <summary>
''' Import From CIS ver. 0.0.0.230
''' </summary>
''' <remarks></remarks>
Public Class ImportVer230
	Inherits BaseImportFromCIS


	Friend Sub New(ByVal CManager As CaseManager)
		MyBase.New(CManager)
	End Sub

	Friend Overrides Sub LoadIncome(ByVal IncomeNode As System.Xml.XmlNode)
		MyBase.LoadIncome(IncomeNode)
	End Sub

	Friend Overrides Sub LoadAssetLiability(ByVal ALNode As System.Xml.XmlNode)
		MyBase.LoadAssetLiability(ALNode)
	End Sub


	''' <summary>
	''' Runs the base row logic first and then adds distribution fields. Each field is written only
	''' when its attribute is present, so a missing one keeps whatever the base logic or the new row
	''' gave it.
	''' </summary>
	Protected Overrides Sub LoadAssetLiabilityRow(ByVal ItemNode As XmlNode, ByVal row As DataRow, ByVal ALType As ElbeZa.CIS.Common.AssetLiability)

		MyBase.LoadAssetLiabilityRow(ItemNode, row, ALType)

		Dim DisType As DistributionType
		Dim vDistribAmt_H As Decimal
		Dim vAmtSubjectToDis As Decimal = 0


		' get amtSubjectToDis
		If String.IsNullOrEmpty(BaseReader.GetAttributeValue(ItemNode, "SubToDisAmt")) = False Then
			' CDec keeps the cents: "1234.56" gives 1234.56.
			vAmtSubjectToDis = CDec(BaseReader.GetAttributeValue(ItemNode, "SubToDisAmt"))
			row("AmtSubjectToDisburse") = vAmtSubjectToDis
		End If

		' distribPer_H
		If String.IsNullOrEmpty(BaseReader.GetAttributeValue(ItemNode, "DistribPer_H")) = False Then
			row("EquitableDistributionValue") = BaseReader.GetAttributeValue(ItemNode, "DistribPer_H")
		End If

		vDistribAmt_H = 0
		If String.IsNullOrEmpty(BaseReader.GetAttributeValue(ItemNode, "DistribAmt_H")) = False Then

			vDistribAmt_H = CDec(BaseReader.GetAttributeValue(ItemNode, "DistribAmt_H"))
			' DistribAmt_H is read the same way and stored in
			' EffectuatingDistributionValue.
			row("EffectuatingDistributionValue") = vDistribAmt_H
		End If

		' DistributionOptionID maps the CIS Amount type to the CDF Amount type and any other value
		' to Percent; without the attribute, the effectuating type is not set.
		DisType = DistributionType.Percent
		If String.IsNullOrEmpty(BaseReader.GetAttributeValue(ItemNode, "DistributionOptionID")) = False Then
			DisType = CType(CInt(BaseReader.GetAttributeValue(ItemNode, "DistributionOptionID")), DistributionType)

			Select Case DisType
				Case Global.ElbeZa.CIS.Common.DistributionType.Amount
					row("EffectuatingDistributionTypeID") = CDFEnum.DistributionType.Amount

				Case Else
					row("EffectuatingDistributionTypeID") = CDFEnum.DistributionType.Percent

			End Select

		End If

	End Sub


End Class
