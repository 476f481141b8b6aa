Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Namespace Controls
    ''' <summary>
    ''' A page of labelled fields bound to the current case; the fields are built again on each
    ''' refresh, so they always edit the case the data provider holds.
    ''' </summary>
    Public MustInherit Class ucFieldPage
        Inherits System.Windows.Forms.UserControl
        Implements ISupportNYControl

        ''' <summary>
        ''' Fetched once in the constructor, unlike the grid lists, which look the provider up on
        ''' every refresh.
        ''' </summary>
        Protected moDataProvider_ As IDataProvider

        Protected Sub New()
            AutoScroll = True
            moDataProvider_ = DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
        End Sub

        Protected MustOverride Sub AddFields(ByVal Manager As CaseManager)

        ''' <summary>
        ''' Each refresh throws the old fields away and builds new ones, so no binding to a previous
        ''' case's objects stays on the page.
        ''' </summary>
        Public Sub RefreshControl() Implements ISupportNYControl.RefreshControl
            ' Layout is suspended while the fields are added, so the page is laid out once at the
            ' end instead of after each added control.
            SuspendLayout()
            Controls.Clear()
            ' The case manager is read at this point, so the fields bind to whatever case the
            ' provider holds now.
            AddFields(moDataProvider_.CaseManager)
            ResumeLayout()
        End Sub
    End Class

    ''' <summary>Case Info, General: the case's court, numbers, parties and dates.</summary>
    Public Class ucGeneral
        Inherits ucFieldPage

        Protected Overrides Sub AddFields(ByVal Manager As CaseManager)
            Dim GI As GeneralInfo = Manager.GeneralInfoBO
            AddField(Me, 0, "Internal File No/Case", GI, "InternalFileNoOrCaseName")
            AddField(Me, 1, "Index No", GI, "IndexNo")
            AddField(Me, 2, "Docket No", GI, "DocketNo")
            ' The court, attorney and plaintiff fields get pick lists built from the provider's
            ' lists instead of the default editor.
            AddField(Me, 3, "Court", GI, "Court", NewPickList(moDataProvider_.GetCourtList(True)))
            AddField(Me, 4, "County", GI, "County")
            AddField(Me, 5, "Attorney For", GI, "AttorneyFor", NewPickList(moDataProvider_.GetAttorneyForList))
            AddField(Me, 6, "Plaintiff Is", GI, "PlaintiffIs", NewPickList(moDataProvider_.GetPlaintiff_IsList))
            ' These fields reuse the row numbers 0 to 5 of the first block and differ from it only
            ' by the trailing 1.
            AddField(Me, 0, "Prepared Date", GI, "PreparedDate", Nothing, 1)
            AddField(Me, 1, "Marriage Date", GI, "MarriageDate", Nothing, 1)
            AddField(Me, 2, "Separation Date", GI, "SeparationDate", Nothing, 1)
            AddField(Me, 3, "Complaint Date", GI, "ComplaintDate", Nothing, 1)
            AddField(Me, 4, "Marriage City", GI, "MarriageCity", Nothing, 1)
            AddField(Me, 5, "Marriage State", GI, "MarriageState", Nothing, 1)
            ' Notes sits at row 7 with a multiline box, 80 high and 600 wide.
            AddField(Me, 7, "Notes", GI, "Notes", New TextBox With {.Multiline = True, .Height = 80, .Width = 600})
        End Sub
    End Class

    ''' <summary>Case Info, Misc Values: ten free texts, numbers and dates for the documents.</summary>
    Public Class ucMiscValues
        Inherits ucFieldPage

        ''' <summary>
        ''' Text i and Number i share row i - 1, and the number passes the trailing 1; dates go on
        ''' rows 10 to 19. For example, i = 3 puts "Text 3" (MiscTexts.Field3) and "Number 3"
        ''' (MiscNumbers.Field3) on row 2, and "Date 3" (MiscDates.Field3Date) on row 12.
        ''' </summary>
        Protected Overrides Sub AddFields(ByVal Manager As CaseManager)
            For i As Integer = 1 To 10
                AddField(Me, i - 1, "Text " & i, Manager.MiscTexts, "Field" & i)
                AddField(Me, i - 1, "Number " & i, Manager.MiscNumbers, "Field" & i, Nothing, 1)
            Next
            For i As Integer = 1 To 10
                AddField(Me, 9 + i, "Date " & i, Manager.MiscDates, "Field" & i & "Date")
            Next
        End Sub
    End Class

    ''' <summary>Finances, Basic Info: statement, display and the parties' circumstances.</summary>
    Public Class ucFinancesBasicInfo
        Inherits ucFieldPage

        Protected Overrides Sub AddFields(ByVal Manager As CaseManager)
            Dim BI As FinancesBasicInfo = Manager.FinancesBasicInfo
            AddField(Me, 0, "Statement For", BI, "StatementsFor", NewPickList(moDataProvider_.GetStatementsForList))
            AddField(Me, 1, "Statement Date", BI, "StatementDate")
            AddField(Me, 2, "Display Expenses As", BI, "DisplayExpenseAs", NewPickList(moDataProvider_.GetDisplayExpensesAsList))
            ' A CheckBox is passed as the editor for this field.
            AddField(Me, 3, "Include Exempt Assets/Debts", BI, "IncludeExemptAssetsDebts", New CheckBox)
            AddField(Me, 4, "Husband Occupation", BI, "Husband_Occupation")
            AddField(Me, 5, "Husband Education", BI, "Husband_Education")
            AddField(Me, 6, "Husband Health", BI, "Husband_Health")
            ' The wife's fields reuse rows 4 to 6 of the husband's and pass the trailing 1.
            AddField(Me, 4, "Wife Occupation", BI, "Wife_Occupation", Nothing, 1)
            AddField(Me, 5, "Wife Education", BI, "Wife_Education", Nothing, 1)
            AddField(Me, 6, "Wife Health", BI, "Wife_Health", Nothing, 1)
            AddField(Me, 7, "Children Health", BI, "Children_Health")
            AddField(Me, 8, "Notes", BI, "Notes", New TextBox With {.Multiline = True, .Height = 80, .Width = 600})
        End Sub
    End Class

    ''' <summary>Finances, Debts: the debts of the case by category, with their total.</summary>
    Public Class ucDebts
        Inherits ucGridList

        ''' <summary>
        ''' No manager is taken here; CaseManager_ is set only by the base RefreshControl.
        ''' </summary>
        Public Sub New()
            MyBase.New("AssetDebtID", "GroupID|Category|180", "Location|Creditor|140", "Description|Description|160", _
                       "Balance|Current Amount|90", "CreditBalance|Monthly Payment|90", "Notes|Notes|140")
        End Sub

        Protected Overrides Function GetDataView() As DataView
            Return CaseManager_.AssetsDebts.Debts.GetDataView
        End Function

        Protected Overrides Sub AddRow()
            ' New debts start in the OtherLiabilities group; the Category cell lets the user
            ' change it.
            CaseManager_.AssetsDebts.Debts.AddNew(DebtGroup.OtherLiabilities)
        End Sub

        Protected Overrides Sub DeleteRow(ByVal ID As Guid)
            CaseManager_.AssetsDebts.Debts.Delete(ID, False)
        End Sub

        ''' <summary>
        ''' Relies on moDataProvider_ already being set, which RefreshControl does before it assigns
        ''' the grid's DataSource. The GroupID cells show each category's Description but store its
        ''' GroupID.
        ''' </summary>
        Private Sub Grid__InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles Grid_.InitializeLayout
            Dim Categories As New ValueList
            For Each Row As DataRow In moDataProvider_.GetDebtCategoryList.Rows
                Categories.ValueListItems.Add(Row("GroupID"), CStr(Row("Description")))
            Next
            e.Layout.Bands(0).Columns("GroupID").ValueList = Categories
        End Sub

        ''' <summary>
        ''' This handles the grid's own cell event: net worth is recalculated after every edited
        ''' debt cell.
        ''' </summary>
        Private Sub Grid__AfterCellUpdate(ByVal sender As Object, ByVal e As CellEventArgs) Handles Grid_.AfterCellUpdate
            CaseManager_.AssetsDebts.CalculateNetWorth()
        End Sub
    End Class
End Namespace
