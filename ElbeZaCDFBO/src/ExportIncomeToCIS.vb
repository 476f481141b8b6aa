' Writes the case's income data items as XML into the shared writer from
' Manager_.DataKeeper.TextWriter(). Save opens the ExportIncome root, ExportIncomesToCIS wraps all
' data item rows in a TaxItems element, and AddTaxAnalysisRowItem writes one child for each row
' that has a nonzero value, so the three elements nest in that order.
#Region " Export Income To CIS "

#Region " Imports "

Imports System.Xml
Imports ElbeZa.CDF.Enum
#End Region

Public Class ExportIncomeToCIS

#Region " Declarations "

	Private Manager_ As CaseManager

#End Region

#Region " Constructors "

	Friend Sub New(ByVal Manager As CaseManager)
		Me.Manager_ = Manager
	End Sub

#End Region

#Region " Methods "

	Friend Sub Save()
		Dim Writer_ As XmlTextWriter = Manager_.DataKeeper.TextWriter()

		Writer_.WriteStartElement("ExportIncome")
		Writer_.WriteAttributeString("ExportedBy", CStr(CInt(Global.ElbeZa.CIS.Common.ExportedByType.CDF)))
		Writer_.WriteAttributeString("docVersion", CStr(3000))

		Me.ExportIncomesToCIS()

		Writer_.WriteEndElement()

		Writer_ = Nothing
	End Sub

	Private Sub ExportIncomesToCIS()
		Dim Writer_ As XmlTextWriter = Manager_.DataKeeper.TextWriter()

		Writer_.WriteStartElement("TaxItems")

		For Each dataRow_ As DataRow In Manager_.DataItemsObject.DataTable.Rows
			AddTaxAnalysisRowItem(dataRow_)
		Next

		Writer_.WriteEndElement()

		Writer_ = Nothing
	End Sub

	Private Sub AddTaxAnalysisRowItem(ByVal row As DataRow)
		Dim dblCPItemYearly_ As Double = 0
		Dim StrCPColName_ As String
		Dim StrNCPColName_ As String
		Dim dblNCPItemYearly_ As Double = 0
		' Payor
		StrCPColName_ = "PayorValue"
		StrNCPColName_ = "ReceiverValue"
		' With PayorStatusID 2 the columns swap, so CP takes ReceiverValue and NCP takes
		' PayorValue; LoadRowData applies the same swap when reading back.
		If Me.Manager_.PayorStatusID = 2 Then
			StrCPColName_ = "ReceiverValue"
			StrNCPColName_ = "PayorValue"
		End If

		' Each stored value is divided by 52 and formatted to a whole number, so a PayorValue of
		' 5200 is written as CP 100; LoadRowData multiplies by 52 on import.
		dblCPItemYearly_ = CDbl(Format(row(StrCPColName_) / 52, "0"))
		dblNCPItemYearly_ = CDbl(Format(row(StrNCPColName_) / 52, "0"))

		' A row whose two converted values are both zero produces no element; element names carry
		' the DataItemID, for example item10.
		If dblCPItemYearly_ <> 0 Or dblNCPItemYearly_ <> 0 Then
			Dim strNodeName_ As String = "item" & row("DataItemID").ToString

			Dim Writer_ As XmlTextWriter = Manager_.DataKeeper.TextWriter()

			Writer_.WriteStartElement(strNodeName_)
			Writer_.WriteAttributeString("id", row("DataItemID").ToString)
			Writer_.WriteAttributeString("description", row("DataItemDesc").ToString)
			Writer_.WriteAttributeString("CP", dblCPItemYearly_.ToString)
			Writer_.WriteAttributeString("NCP", dblNCPItemYearly_.ToString)
			Writer_.WriteEndElement()


			Writer_ = Nothing
		End If
	End Sub

#End Region

End Class
#End Region
