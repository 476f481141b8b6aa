' Exports the lifestyle analyzer's transactions as one net figure per category into the shared
' writer from Manager_.DataKeeper.TextWriter(). Save writes the ExportExpenses root with an
' ExpenseFor code taken from LSAExportType. ExportExpensesToCIS lists the distinct categories, and
' GetCategoryTotal sums each category's income and expense amounts so their difference can be
' written.
#Region " Export Life Style Analyzer To CIS "

#Region " Imports "

Imports System.Xml
Imports ElbeZa.CDF.Enum
Imports System.Data

#End Region

Public Class ExportLSAToCIS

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
		Writer_.WriteStartElement("ExportExpenses")
		Writer_.WriteAttributeString("ExportedBy", CStr(CInt(Global.ElbeZa.CIS.Common.ExportedByType.CDF)))
		Writer_.WriteAttributeString("docVersion", CStr(3000))

		Dim ExpenseType As Global.ElbeZa.CIS.Common.ExpenseFor
		ExpenseType = CType(Manager_.LifeStyleAnalyzerBO.LSAExportType, Global.ElbeZa.CIS.Common.ExpenseFor)
		Writer_.WriteAttributeString("ExpenseFor", CType(ExpenseType, Integer))

		Me.ExportExpensesToCIS()

		Writer_.WriteEndElement()
		Writer_ = Nothing
	End Sub

	Private Sub ExportExpensesToCIS()
		Dim CategoryTotal_ As Double ' Sum of the Categeory(Income - Expenses)
		Dim IncomeTotal_, ExpenseTotal_ As Double ' Total Income - Total Expenses
		Dim NodeNameStr_, StrCategoryName_ As String
		Dim StrExportedNode1_ As Integer = 0

		Dim DataTable_ As DataTable = Manager_.LifeStyleAnalyzerBO.Transaction ' Data Table
		Dim dataView_ As DataView = DataTable_.DefaultView ' View


		NodeNameStr_ = ""
		CategoryTotal_ = 0
		ExpenseTotal_ = 0
		IncomeTotal_ = 0
		StrCategoryName_ = ""
		' Sorting the default view before ToTable makes the distinct category list come out in
		' category order; the sort stays set on the table's DefaultView after this call.
		dataView_.Sort = "Category"
		Dim dataTableCopy_ As DataTable = dataView_.ToTable(True, _
			"Category")

		For Each dataRow_ As DataRow In dataTableCopy_.Rows
			' The counter advances for every category, including those skipped below, so element
			' names can have gaps such as n1, n3.
			StrExportedNode1_ = StrExportedNode1_ + 1
			NodeNameStr_ = "n" & StrExportedNode1_.ToString
			IncomeTotal_ = Me.GetCategoryTotal(CInt(dataRow_("Category")), CDFEnum.TransType.Income, DataTable_)
			ExpenseTotal_ = Me.GetCategoryTotal(CInt(dataRow_("Category")), CDFEnum.TransType.Expense, DataTable_)
			' The net is income minus expenses, so a category with more expenses than income is
			' written with a negative Total.
			CategoryTotal_ = IncomeTotal_ - ExpenseTotal_

			Dim Writer_ As XmlTextWriter = Manager_.DataKeeper.TextWriter
			If CategoryTotal_ <> 0 Then
				Writer_.WriteStartElement(NodeNameStr_)
				Writer_.WriteAttributeString("CategoryID", dataRow_("Category").ToString)
				Writer_.WriteAttributeString("Total", Format(CategoryTotal_, "0.00"))
				Writer_.WriteEndElement()
			End If
			Writer_ = Nothing
		Next
	End Sub


	Private Function GetCategoryTotal(ByVal CatID As Integer, ByVal Trans_Type As ElbeZa.CDF.Enum.CDFEnum.TransType, ByVal TransDT As DataTable) As Double
		Dim ExpFilter_ As String = ""
		Dim RetVal As Object = Nothing
		Dim Months_ As Integer

		' Only non-exempt transactions of the given category and type are summed.
		ExpFilter_ = "Category = '" & CatID & _
					"' AND TransType = " & CType(Trans_Type, Integer) & _
					" AND ExemptFlag = " & False
		Months_ = Manager_.LifeStyleAnalyzerBO.TotalStatMonths
		' Compute returns DBNull when no row matches the filter, and both checks below turn that
		' into 0.
		RetVal = TransDT.Compute("Sum(Amount)", ExpFilter_)
		' With a positive month count the sum becomes a monthly average, e.g. 1200 over 12 months
		' gives 100; with zero or fewer months the raw sum is returned.
		If Months_ > 0 Then
			If IsDBNull(RetVal) Then
				RetVal = 0
			End If
			RetVal = RetVal / Months_
		End If
		If IsDBNull(RetVal) Then
			RetVal = 0
		End If

		Return CType(RetVal, Double)
	End Function

#End Region

End Class
#End Region
