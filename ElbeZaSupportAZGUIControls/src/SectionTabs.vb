Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data

''' <summary>
''' Pages of one navigation group on tabs, keyed like the group's items (the section's name);
''' Previous/Next move between them. A refresh re-reads the current case on every page.
''' </summary>
Public MustInherit Class ucSectionTabs
    Inherits System.Windows.Forms.UserControl

#Region " Fields "
    Protected tabMain_ As New TabControl
    Private Pages_ As New List(Of Control)
#End Region

    Protected Sub New()
        tabMain_.Dock = DockStyle.Fill
        Controls.Add(tabMain_)
    End Sub

    Protected Sub AddPage(ByVal Key As String, ByVal Text As String, ByVal PageControl As Control)
        Dim Page As New TabPage(Text) With {.Name = Key, .AutoScroll = True}
        PageControl.Dock = DockStyle.Fill
        Page.Controls.Add(PageControl)
        Pages_.Add(PageControl)
        tabMain_.TabPages.Add(Page)
    End Sub

    Public Sub RefreshControl()
        For Each Page As Control In Pages_
            CallByName(Page, "RefreshControl", CallType.Method)
        Next
    End Sub

    Public Sub SelectTab(ByVal Key As String)
        If tabMain_.TabPages.ContainsKey(Key) Then tabMain_.SelectedTab = tabMain_.TabPages(Key)
    End Sub

    Public Sub ChangeTab(ByVal MoveTo As ChangeTabTo)
        Select Case MoveTo
            Case ChangeTabTo.MovePrevious
                If tabMain_.SelectedIndex > 0 Then tabMain_.SelectedIndex -= 1
            Case ChangeTabTo.MoveNext
                If tabMain_.SelectedIndex < tabMain_.TabCount - 1 Then tabMain_.SelectedIndex += 1
        End Select
    End Sub

    Protected Shared ReadOnly Property DataProvider() As IDataProvider
        Get
            Return DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider)
        End Get
    End Property
End Class

''' <summary>
''' A page of labelled fields bound to the current case's objects; a refresh builds the fields
''' again, since a new or opened case brings new objects.
''' </summary>
Public Class ucFieldsPage
    Inherits System.Windows.Forms.UserControl

    Private Builder_ As Action(Of ucFieldsPage, CaseManager)
    Private Row_ As Integer

    Public Sub New(ByVal Builder As Action(Of ucFieldsPage, CaseManager))
        Builder_ = Builder
        AutoScroll = True
    End Sub

    Public Sub RefreshControl()
        SuspendLayout()
        For Each Ctrl As Control In Controls
            Ctrl.DataBindings.Clear()
        Next
        Controls.Clear()
        Row_ = 0
        Builder_(Me, DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider).CaseManager)
        ResumeLayout()
    End Sub

    ''' <summary>A caption and a text box bound to DataSource.Member, on the next row.</summary>
    Public Sub Field(ByVal Caption As String, ByVal DataSource As Object, ByVal Member As String)
        Add(Caption, New TextBox With {.Width = 260}, "Text", DataSource, Member)
    End Sub

    ''' <summary>A date kept as text where Date.MinValue means none: shown and entered as blank.</summary>
    Public Sub DateField(ByVal Caption As String, ByVal DataSource As Object, ByVal Member As String)
        Dim txt As New TextBox With {.Width = 120}
        Add(Caption, txt, "Text", DataSource, Member)
        Dim b As Binding = txt.DataBindings("Text")
        AddHandler b.Format, Sub(sender, e) If IsDate(e.Value) AndAlso CDate(e.Value) = Date.MinValue Then e.Value = ""
        AddHandler b.Parse, Sub(sender, e) If CStr(e.Value).Trim.Length = 0 Then e.Value = Date.MinValue.ToShortDateString
        b.ReadValue()
    End Sub

    ''' <summary>A caption and a drop-down list of a pick list (ID, Description) bound to DataSource.Member, by ID or (Prop "Text") by name.</summary>
    Public Sub Choice(ByVal Caption As String, ByVal DataSource As Object, ByVal Member As String, ByVal List As DataTable, Optional ByVal Prop As String = "SelectedValue")
        Dim cbo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 260}
        cbo.DisplayMember = List.Columns(1).ColumnName
        cbo.ValueMember = List.Columns(0).ColumnName
        cbo.DataSource = List
        Add(Caption, cbo, Prop, DataSource, Member)
    End Sub

    ''' <summary>
    ''' A grid of a party's children with a caption above it; their keys are not shown. The
    ''' business object makes every new row: Add makes one by CaseChildren.AddNew with that party.
    ''' The view is sorted (by birth date, or by a clicked column), so a typed value can move its
    ''' row: the row is held in edit while it is typed across, and its edit ends when the grid
    ''' moves to another row (between RowLeave and RowEnter) or is left (it is then painted again). Mono's grid rebuilds its
    ''' rows when told of the move and then fails mid-move, so it is not told of it (it shows the
    ''' view's rows by position, so they appear in their new order); the grid then goes to the child
    ''' that was shown where it entered (clicked) a row. When the grid rejects a typed
    ''' value, Mono's grid ends the row's edit while the cell stays in edit: the row's edit is taken
    ''' back first, so the row keeps its place, and held again with its typed values after that (a
    ''' rejection that comes again before then keeps the values typed, not those taken back).
    ''' </summary>
    Public Sub Grid(ByVal Caption As String, ByVal Children As CaseChildren, ByVal Party As ChildParty)
        Controls.Add(New Label With {.Text = Caption, .Location = New Point(12, 12 + Row_ * 26), .AutoSize = True})
        Dim btnAdd As New Button With {.Text = "Add", .Location = New Point(637, 6 + Row_ * 26), .Size = New Size(75, 24)}
        AddHandler btnAdd.Click, Sub() Children.AddNew(Party)
        ' A click on Add while a cell is being edited leaves no control with the focus under Mono.
        AddHandler btnAdd.Click, Sub() btnAdd.Focus()
        Controls.Add(btnAdd)
        Dim Rows As DataView = Children.GetDataView(Party)
        ' The filter is given first: a binding source puts its own filter on the view.
        Dim View As New BindingSource With {.Filter = Rows.RowFilter, .DataSource = Rows}
        Dim grd As New DataGridView With {.DataSource = View, .AllowUserToAddRows = False, .Location = New Point(12, 32 + Row_ * 26), .Size = New Size(700, 160)}
        AddHandler grd.DataBindingComplete, Sub() If grd.Columns.Contains("ChildID") Then grd.Columns("ChildID").Visible = False : grd.Columns("PartyID").Visible = False
        AddHandler grd.CellBeginEdit, Sub() DirectCast(View.Current, DataRowView).BeginEdit()
        Dim Pending As Object() = Nothing
        AddHandler grd.DataError, Sub()
                                      Dim Row As DataRow = DirectCast(View.Current, DataRowView).Row
                                      Dim Typed As Object() = If(Pending, Row.ItemArray)
                                      Pending = Typed
                                      Row.CancelEdit()
                                      grd.BeginInvoke(New MethodInvoker(Sub()
                                                                            Pending = Nothing
                                                                            Row.BeginEdit()
                                                                            For Col As Integer = 0 To Typed.Length - 1
                                                                                Row(Col) = Typed(Col)
                                                                            Next
                                                                        End Sub))
                                  End Sub
        Dim Shown As Object() = {}
        AddHandler grd.RowLeave, Sub()
                                     View.RaiseListChangedEvents = False
                                     Shown = View.Cast(Of Object).ToArray
                                 End Sub
        AddHandler grd.RowEnter, Sub(sender, e)
                                     View.RaiseListChangedEvents = True
                                     Dim Entered As Integer = If(e.RowIndex < Shown.Length, View.IndexOf(Shown(e.RowIndex)), e.RowIndex)
                                     Shown = {}
                                     If Entered >= 0 AndAlso Entered <> e.RowIndex Then grd.BeginInvoke(New MethodInvoker(Sub() grd.CurrentCell = grd.Rows(Entered).Cells(e.ColumnIndex)))
                                 End Sub
        AddHandler grd.Leave, Sub()
                                  View.RaiseListChangedEvents = False
                                  View.EndEdit()
                                  View.RaiseListChangedEvents = True
                                  grd.Invalidate()
                              End Sub
        Controls.Add(grd)
        Row_ += 8
    End Sub

    Private Sub Add(ByVal Caption As String, ByVal Ctrl As Control, ByVal Prop As String, ByVal DataSource As Object, ByVal Member As String)
        Controls.Add(New Label With {.Text = Caption, .Location = New Point(12, 15 + Row_ * 26), .Size = New Size(160, 20)})
        Ctrl.Location = New Point(175, 12 + Row_ * 26)
        Controls.Add(Ctrl)
        Ctrl.DataBindings.Add(Prop, DataSource, Member, True, DataSourceUpdateMode.OnValidation)
        Row_ += 1
    End Sub
End Class

''' <summary>The Case Info pages, keyed by the Case Info navigation data.</summary>
Public Class CaseInfoTabs
    Inherits ucSectionTabs

    Public Sub New()
        AddPage(CaseInfoSection.General.ToString, "General", New ucFieldsPage(AddressOf General))
        AddPage(CaseInfoSection.WifeMotherInfo.ToString, "Wife/Mother", New ucFieldsPage(Sub(p, m) Party(p, m.WifeInfoBO)))
        AddPage(CaseInfoSection.HusbandFatherInfo.ToString, "Husband/Father", New ucFieldsPage(Sub(p, m) Party(p, m.HusbandInfoBO)))
        AddPage(CaseInfoSection.Children.ToString, "Children", New ucFieldsPage(AddressOf Children))
        AddPage(CaseInfoSection.CourtInfo.ToString, "Court Info", New ucFieldsPage(AddressOf Court))
        AddPage(CaseInfoSection.YourFirm.ToString, "Your Firm", New ucFieldsPage(Sub(p, m) Attorney(p, m.AttorneyInfoBO)))
        AddPage(CaseInfoSection.OpposingAttorney.ToString, "Opposing Attorney", New ucFieldsPage(Sub(p, m) Attorney(p, m.OtherAttorneyBO)))
        AddPage(CaseInfoSection.MiscParties.ToString, "Misc Parties", New ucFieldsPage(AddressOf MiscParties))
        AddPage(CaseInfoSection.MiscValues.ToString, "Misc Values", New ucFieldsPage(AddressOf MiscValues))
    End Sub

    Private Shared Sub General(ByVal p As ucFieldsPage, ByVal m As CaseManager)
        Dim G As GeneralInfo = m.GeneralInfoBO
        p.Field("Case Name / File No.", G, "InternalFileNoOrCaseName")
        p.Field("Case No.", G, "CaseNo")
        p.Field("ATLAS No.", G, "ATLASNo")
        p.Choice("County", G, "County", DataProvider.GetCountyList, "Text")
        p.DateField("Date Prepared", G, "PreparedDate")
        p.Choice("Attorney For", G, "AttorneyFor", DataProvider.GetAttorneyForList)
        p.Choice("Petitioner Is", G, "PetitionerIs", DataProvider.GetPetitioner_IsList)
        p.Field("Other Name", G, "OtherName")
        p.Choice("Residence Occupied By", G, "ResidenceOccupiedBy", DataProvider.GetResidenceOccupiedList)
        p.DateField("Date of Marriage", G, "MarriageDate")
        p.DateField("Date of Separation", G, "SeparationDate")
        p.DateField("Date of Complaint", G, "ComplaintDate")
        p.DateField("Date of Summons", G, "SummonDate")
        p.DateField("Date of Divorce", G, "DivorceDate")
        p.Field("Marriage City", G, "MarriageCity")
        p.Field("Marriage County", G, "MarriageCounty")
        p.Field("Marriage State", G, "MarriageState")
        p.Field("Marriage Zip", G, "MarriageZip")
        p.Field("Notes", G, "Notes")
    End Sub

    Private Shared Sub Party(ByVal p As ucFieldsPage, ByVal P1 As MainParty)
        p.Field("First Name", P1, "Name1")
        p.Field("Middle Initial", P1, "MiddleInitial")
        p.Field("Last Name", P1, "Name2")
        Address(p, P1.Address)
        p.Field("Phone", P1, "Phone")
        p.Field("Phone 2", P1, "Phone2")
        p.Field("Cell Phone", P1, "CellPhone")
        p.Field("E-mail", P1, "Email")
        p.DateField("Date of Birth", P1, "BirthDate")
        p.Field("SSN", P1, "SSN")
        p.Choice("Locality", P1, "Locality", DataProvider.GetLocalityList)
        p.Field("County", P1, "County")
        p.Field("Notes", P1, "Notes")
    End Sub

    Private Shared Sub Address(ByVal p As ucFieldsPage, ByVal A As BO.Address)
        p.Field("Address", A, "Address1")
        p.Field("", A, "Address2")
        p.Field("City", A, "City")
        p.Field("State", A, "State")
        p.Field("Zip", A, "Zip")
    End Sub

    Private Shared Sub Children(ByVal p As ucFieldsPage, ByVal m As CaseManager)
        p.Grid("Children of this relationship", m.ChildrenBO, ChildParty.Husand)
        p.Grid("Children of other relationships", m.ChildrenBO, ChildParty.Wife)
        p.Field("Notes", m.ChildrenBO, "Notes")
    End Sub

    Private Shared Sub Court(ByVal p As ucFieldsPage, ByVal m As CaseManager)
        p.Field("County", m.CourtInfoBO, "County")
        p.Field("Judge", m.CourtInfoBO.JudgeInfoBO, "Name1")
        p.Field("Clerk", m.CourtInfoBO.ClerkInfoBO, "Name1")
        Address(p, m.CourtInfoBO.ClerkInfoBO.Address)
        p.Field("Phone", m.CourtInfoBO.ClerkInfoBO, "Phone")
        p.Field("Notes", m.CourtInfoBO, "Notes")
    End Sub

    Private Shared Sub Attorney(ByVal p As ucFieldsPage, ByVal A As AttorneyInfo)
        p.Field("Attorney Name", A, "Name1")
        p.Field("Firm Name", A, "Name2")
        Address(p, A.Address)
        p.Field("Phone", A, "Phone")
        p.Field("Fax", A, "Fax")
        p.Field("E-mail", A, "Email")
        p.Field("Web Site", A, "WebSite")
        p.Field("Paralegal", A, "Paralegal")
        p.Field("County", A, "County")
        p.Field("File No.", A, "FileNum")
        p.Field("Notes", A, "Notes")
    End Sub

    Private Shared Sub MiscParties(ByVal p As ucFieldsPage, ByVal m As CaseManager)
        For Each Misc As OtherParty In New OtherParty() {m.MiscParty1, m.MiscParty2, m.MiscParty3}
            p.Field("Name", Misc, "Name1")
            p.Field("Last Name", Misc, "Name2")
            p.Field("Phone", Misc, "Phone")
            p.Field("E-mail", Misc, "Email")
        Next
    End Sub

    Private Shared Sub MiscValues(ByVal p As ucFieldsPage, ByVal m As CaseManager)
        For i As Integer = 1 To 10
            p.Field("Text " & i, m.MiscTexts, "Field" & i)
        Next
        For i As Integer = 1 To 10
            p.Field("Number " & i, m.MiscNumbers, "Field" & i)
        Next
        For i As Integer = 1 To 10
            p.DateField("Date " & i, m.MiscDates, "Field" & i & "Date")
        Next
    End Sub
End Class

''' <summary>The Finances pages, keyed by the Finances navigation data.</summary>
Public Class FinancesTabs
    Inherits ucSectionTabs

    Public Sub New()
        AddPage(FinancesSection.GeneralInfo.ToString, "General Info", New IEGeneralInfo)
        AddPage(FinancesSection.Employment.ToString, "Employment", New Employment)
        AddPage(FinancesSection.Income.ToString, "Income", New ucFinancesIncome)
        AddPage(FinancesSection.ChildExpenses.ToString, "Children's Expenses", New ucChildrensExpense)
        AddPage(FinancesSection.Expenses.ToString, "Expenses", New ucExpense)
        AddPage(FinancesSection.Assets.ToString, "Assets", New ucAssets)
        AddPage(FinancesSection.Debts.ToString, "Debts", New ucAssetDebt(DebtGroup.Debts))
    End Sub
End Class

''' <summary>The case's child support worksheets, a tab (ucWorksheet) each.</summary>
Public Class ucWorksheetsList
    Inherits System.Windows.Forms.UserControl
    Implements GUI.IWorksheetControl

    Public Event RefreshCaption()

#Region " Fields "
    Private Manager_ As CaseManager
    Private WithEvents ChildSupWorksheetsBO_ As ChildSupportWorksheets
    Private tabMain_ As New TabControl
#End Region

    Public Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        tabMain_.Dock = DockStyle.Fill
        Controls.Add(tabMain_)
    End Sub

    Public Sub RefreshControl(ByVal ChildSupWorksheetsBO As ChildSupportWorksheets) Implements GUI.IWorksheetControl.RefreshControl
        ChildSupWorksheetsBO_ = ChildSupWorksheetsBO
        For Each Tab As TabPage In tabMain_.TabPages
            Tab.Controls.Clear()
        Next
        tabMain_.TabPages.Clear()
        For Each WorksheetBO As Worksheet In ChildSupWorksheetsBO.WorksheetsList
            Dim Page As New TabPage(WorksheetBO.WorksheetName) With {.Name = WorksheetBO.WorksheetID, .Tag = WorksheetBO.WorksheetID, .AutoScroll = True}
            Dim WorksheetControl As New ucWorksheet(WorksheetBO) With {.Dock = DockStyle.Fill}
            Page.Controls.Add(WorksheetControl)
            AddHandler WorksheetControl.RefreshCaption, AddressOf OnRefreshCaption
            tabMain_.TabPages.Add(Page)
        Next
    End Sub

    Public Sub SaveToCache() Implements GUI.IWorksheetControl.SaveToCache
        For Each Tab As TabPage In tabMain_.TabPages
            For Each Ctrl As Control In Tab.Controls
                If TypeOf Ctrl Is ucWorksheet Then DirectCast(Ctrl, ucWorksheet).SaveToCache()
            Next
        Next
    End Sub

    ''' <summary>Tab captions follow the worksheets' names.</summary>
    Private Sub ChildSupWorksheetsBO__UserNeedRefresh() Handles ChildSupWorksheetsBO_.UserNeedRefresh
        For Each WorksheetBO As Worksheet In ChildSupWorksheetsBO_.WorksheetsList
            If tabMain_.TabPages.ContainsKey(WorksheetBO.WorksheetID) AndAlso WorksheetBO.WorksheetName.Length > 0 Then
                tabMain_.TabPages(WorksheetBO.WorksheetID).Text = WorksheetBO.WorksheetName
            End If
        Next
    End Sub

    Private Sub OnRefreshCaption()
        RaiseEvent RefreshCaption()
    End Sub
End Class
