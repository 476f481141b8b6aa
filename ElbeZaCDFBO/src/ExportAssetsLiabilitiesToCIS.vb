' Writes a case's assets and liabilities as XML into the shared writer that
' Manager_.DataKeeper.TextWriter() returns, so every method here appends to one document in the
' order it is called. Save opens the ExportAL root and has CreateAssetsLiabilitiesItems write an
' Assets group and then a Liabilities group. Each group walks its data table and passes every row
' to AddAssetLiabilityRowItem, which writes one element for each row that carries data.
#Region " Export Assets & Liabilities To CIS "

#Region " Imports "

Imports System.Xml
Imports ElbeZa.CDF.Enum
#End Region

Public Class ExportAssetsLiabilitiesToCIS

#Region " Declarations "

Private Manager_ As CaseManager

#End Region

#Region " Constructors "

Friend Sub New(ByVal Manager As CaseManager)
Me.Manager_ = Manager
End Sub

#End Region

#Region " Methods "

''' <summary>
''' Start and end calls must stay paired in this order: the two group elements nest inside ExportAL
''' only because they are written between its WriteStartElement and WriteEndElement.
''' </summary>
Friend Sub Save()
Dim Writer_ As XmlTextWriter = Manager_.DataKeeper.TextWriter()

Writer_.WriteStartElement("ExportAL")

Writer_.WriteAttributeString("ExportedBy", CStr(CInt(Global.ElbeZa.CIS.Common.ExportedByType.CDF)))
Writer_.WriteAttributeString("docVersion", CStr(3000))

Me.CreateAssetsLiabilitiesItems(ElbeZa.CDF.Enum.CDFEnum.AssetLiability.Asset)
Me.CreateAssetsLiabilitiesItems(ElbeZa.CDF.Enum.CDFEnum.AssetLiability.Liability)

Writer_.WriteEndElement()

Writer_ = Nothing
End Sub

Private Sub CreateAssetsLiabilitiesItems(ByVal NodeType As ElbeZa.CDF.Enum.CDFEnum.AssetLiability)
Dim Dt_ As DataTable, I_ As Integer
Dim StrGroupName_ As String = ""

Dt_ = Nothing

' Only the two AssetLiability values are handled, and the group name is the ExportGroup member
' name, so Asset gives an element named Assets and Liability one named Liabilities.
Select Case NodeType
Case CDFEnum.AssetLiability.Asset
	StrGroupName_ = CDFEnum.ExportGroup.Assets.ToString()
	Dt_ = Manager_.Assets.DataTable()

Case CDFEnum.AssetLiability.Liability
	StrGroupName_ = CDFEnum.ExportGroup.Liabilities.ToString()
	Dt_ = Manager_.Liabilities.DataTable()

End Select

Dim Writer_ As XmlTextWriter = Manager_.DataKeeper.TextWriter()

Writer_.WriteStartElement(StrGroupName_)

' I_ is the row's position in the whole table and becomes part of the element name, so skipped
' rows leave gaps: if only rows 0 and 2 hold data, the elements are n0 and n2.
For I_ = 0 To Dt_.Rows.Count - 1
AddAssetLiabilityRowItem(Dt_.Rows(I_), I_, NodeType)
Next

Writer_.WriteEndElement()

Writer_ = Nothing

End Sub

Private Sub AddAssetLiabilityRowItem(ByVal row As DataRow, ByVal RowNum As Integer, ByVal NodeType As ElbeZa.CDF.Enum.CDFEnum.AssetLiability)
Dim AssetDesc_ As String = ""
If row.IsNull("Description") = False Then
AssetDesc_ = CType(row("Description"), String)
End If

' A row is exported when any one of these holds: a non-blank description, a nonzero TitleID,
' Exempt set, a nonzero current value, a nonzero amount subject to disbursement, or an evaluation
' date. A row with none of them writes nothing.
If ((AssetDesc_.Trim.Length > 0 Or CType(row("TitleID"), Integer) <> 0 Or (CType(row("Exempt"), Boolean))) Or _
(row("CurrentValue") <> 0) Or _
(row("AmtSubjectToDisburse") <> 0) Or _
(row.IsNull("EvalDate") = False)) Then

Dim NodeNameStr_ As String = "n" & RowNum.ToString()
Dim Dt_ As Date
Dim Writer_ As XmlTextWriter = Manager_.DataKeeper.TextWriter()

Writer_.WriteStartElement(NodeNameStr_)
Writer_.WriteAttributeString(CDFEnum.ALExportCol.AssetGroupID.ToString, row("GroupID").ToString)
' A null Description is written as an empty attribute, since DBNull converts to an empty string.
Writer_.WriteAttributeString(CDFEnum.ALExportCol.Description.ToString, row("Description").ToString)
Writer_.WriteAttributeString(CDFEnum.ALExportCol.OwnerID.ToString, row("TitleID").ToString)
' StatusID is always empty and TotalOwed always 0, so a liability's amount appears only in
' CurrentValue.
Writer_.WriteAttributeString(CDFEnum.ALExportCol.StatusID.ToString, "")
Writer_.WriteAttributeString(CDFEnum.ALExportCol.Exempt.ToString, row("Exempt").ToString)
' Amounts are formatted with two decimals, so 1234.5 is written as 1234.50.
Writer_.WriteAttributeString(CDFEnum.ALExportCol.CurrentValue.ToString, Format(row("CurrentValue"), "0.00"))
Writer_.WriteAttributeString(CDFEnum.ALExportCol.TotalOwed.ToString, CType(0, String))

' A missing date is still written, as an empty attribute, so every element carries
' EvaluationDate.
If row.IsNull("EvalDate") = True Then
	Writer_.WriteAttributeString(CDFEnum.ALExportCol.EvaluationDate.ToString, "")
Else
	' ToShortDateString uses the current culture, so the date text follows the machine's regional
	' settings.
	Dt_ = CDate(row("EvalDate").ToString)
	Writer_.WriteAttributeString(CDFEnum.ALExportCol.EvaluationDate.ToString, Dt_.ToShortDateString)
End If

Writer_.WriteAttributeString(CDFEnum.ALExportCol.AmtSubToDis.ToString, Format(row("AmtSubjectToDisburse"), "0.00"))
Writer_.WriteAttributeString(CDFEnum.ALExportCol.DistribPer_H.ToString, Format(row("EquitableDistributionValue"), "0.00"))
Writer_.WriteAttributeString(CDFEnum.ALExportCol.DistributionOptionID.ToString, row("EquitableDistributionTypeID").ToString)

Writer_.WriteAttributeString(CDFEnum.ALExportCol.DistribAmt_H.ToString, Format(row("HusbandEquiDistribAmt"), "0.00"))
Writer_.WriteAttributeString(CDFEnum.ALExportCol.DistribAmt_W.ToString, Format(row("WifeEquiDistribAmt"), "0.00"))
Writer_.WriteAttributeString(CDFEnum.ALExportCol.EffectDistribPer_H.ToString, Format(row("EffectuatingDistributionValue"), "0.00"))
Writer_.WriteAttributeString(CDFEnum.ALExportCol.EffectDistributionOptionID.ToString, row("EffectuatingDistributionTypeID").ToString)
Writer_.WriteAttributeString(CDFEnum.ALExportCol.EffectDistribAmt_H.ToString, Format(row("HusbandEffectDistribAmt"), "0.00"))
Writer_.WriteAttributeString(CDFEnum.ALExportCol.EffectDistribAmt_W.ToString, Format(row("WifeEffectDistribAmt"), "0.00"))

Writer_.WriteEndElement()

Writer_ = Nothing
End If
End Sub

#End Region

End Class
#End Region
