Imports System.Reflection
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data

''' <summary>
''' An OK/Cancel dialog that edits a business object field by field: a text box for each
''' writable text or number, a check box for each flag, an amount box for each amount, and a
''' captioned group for each part object (address, coverage, check amounts). The detail and
''' calculator dialogs of the CIS screens derive from it.
''' </summary>
Public Class frmDetailEditor
    Inherits System.Windows.Forms.Form

#Region " Fields "
    Protected moDataProvider_ As IDataProvider
    Protected CaseManager_ As CaseManager
    Protected Target_ As Object
    ''' <summary>
    ''' Fields stack top to bottom in one column without wrapping, and the panel scrolls once the
    ''' rows outgrow the dialog.
    ''' </summary>
    Protected pnlFields_ As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
    ''' <summary>
    ''' btnOK has no DialogResult of its own, so the dialog closes only when btnOK_Click sets one
    ''' after ApplyChanges succeeds.
    ''' </summary>
    Friend WithEvents btnOK As New Button With {.Text = "OK"}
    ''' <summary>
    ''' Cancel closes the dialog through its DialogResult without calling ApplyChanges, so the
    ''' target keeps any values already pushed into it by bindings.
    ''' </summary>
    Friend WithEvents btnCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
    ''' <summary>
    ''' Set only after ApplyChanges returns without an exception, so a failed OK leaves it False.
    ''' </summary>
    Private mbNeedRefresh As Boolean = False
    ''' <summary>
    ''' Property names that AddFields never turns into controls.
    ''' </summary>
    Private Shared ReadOnly SkipNames As String() = {"LoadingData", "IsDataChanged", "Item", "GetFieldData"}
#End Region

    Protected Sub New(ByVal Title As String, ByVal Target As Object)
        ' CaseManager_ stays Nothing when the registrar has no such plugin or it is not an
        ' IDataProvider.
        moDataProvider_ = TryCast(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
        If moDataProvider_ IsNot Nothing Then CaseManager_ = moDataProvider_.CaseManager
        Text = Title
        Size = New Size(560, 600)
        StartPosition = FormStartPosition.CenterParent
        ' Right-to-left flow puts the first added control, btnCancel, at the right edge and btnOK
        ' to its left.
        Dim pnlButtons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 34}
        pnlButtons.Controls.AddRange(New Control() {btnCancel, btnOK})
        ' The Fill panel is added before the Bottom panel, so the button strip is docked first and
        ' the fields take the space above it; the reverse order would let the fields cover the
        ' buttons.
        Controls.Add(pnlFields_)
        Controls.Add(pnlButtons)
        AcceptButton = btnOK
        CancelButton = btnCancel
        ' Derived dialogs that pass Nothing here set Target_ themselves before building their
        ' fields.
        Target_ = Target
    End Sub

    ''' <summary>True once OK has stored the changes.</summary>
    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbNeedRefresh
        End Get
    End Property

    ''' <summary>Adds the fields of Obj under a caption (none for the top object).</summary>
    Protected Friend Sub AddFields(ByVal Caption As String, ByVal Obj As Object)
        If Obj Is Nothing Then Exit Sub
        ' An empty caption marks the top object, which gets no heading; a part object gets a bold
        ' label with extra space above it.
        If Caption.Length > 0 Then pnlFields_.Controls.Add(New Label With {.Text = Caption, .AutoSize = True, .Font = New Font(Font, FontStyle.Bold), .Margin = New Padding(3, 10, 3, 3)})
        For Each prop As PropertyInfo In Obj.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance)
            ' Indexed properties such as a default Item are skipped because they cannot be read
            ' without arguments.
            If Array.IndexOf(SkipNames, prop.Name) >= 0 OrElse prop.GetIndexParameters().Length > 0 Then Continue For
            Dim t As Type = prop.PropertyType
            ' Exact type tests, so a property of a type derived from CISAmount falls through to
            ' the later branches.
            If t Is GetType(CISAmount) Then
                Dim uca As New CISAmountCtl.ucAmount
                uca.MapScreenControls(CType(prop.GetValue(Obj, Nothing), CISAmount))
                AddRow(prop.Name, uca)
            ElseIf t Is GetType(CISNumericAmount) Then
                Dim ucn As New CISNumericAmountCtl.ucNumericAmount
                ucn.MapScreenControls(CType(prop.GetValue(Obj, Nothing), CISNumericAmount))
                AddRow(prop.Name, ucn)
            ElseIf t Is GetType(Boolean) AndAlso prop.CanWrite Then
                ' The check box writes to the object as soon as it is checked or cleared.
                Dim chk As New CheckBox With {.Text = prop.Name, .AutoSize = True}
                chk.DataBindings.Add("Checked", Obj, prop.Name, False, DataSourceUpdateMode.OnPropertyChanged)
                pnlFields_.Controls.Add(chk)
            ElseIf (t Is GetType(String) OrElse t.IsPrimitive OrElse t Is GetType(Decimal) OrElse t Is GetType(Object)) AndAlso prop.CanWrite AndAlso Not prop.Name.EndsWith("ID") Then
                Dim txt As New TextBox With {.Width = 300}
                ' The typed text reaches the object only when the box validates, on leaving it or
                ' on ValidateChildren from btnOK_Click.
                txt.DataBindings.Add("Text", Obj, prop.Name, True, DataSourceUpdateMode.OnValidation)
                ' A blank amount is no amount (DBNull), as in a row read from the database.
                If t Is GetType(Object) Then AddHandler txt.DataBindings(0).Parse, Sub(sender As Object, e As ConvertEventArgs) If "".Equals(e.Value) Then e.Value = DBNull.Value
                AddRow(prop.Name, txt)
            ElseIf Not prop.CanWrite AndAlso t.Namespace = GetType(CaseManager).Namespace AndAlso t.IsClass AndAlso Caption.Length = 0 Then
                AddFields(prop.Name, prop.GetValue(Obj, Nothing))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each row holds the name label at index 0 and the editor at index 1;
    ''' frmLiabilitiesDetail.init finds and replaces editors by that order.
    ''' </summary>
    Private Sub AddRow(ByVal Name As String, ByVal Ctrl As Control)
        Dim row As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Margin = New Padding(0)}
        row.Controls.Add(New Label With {.Text = Name, .Width = 200, .TextAlign = ContentAlignment.MiddleLeft})
        row.Controls.Add(Ctrl)
        pnlFields_.Controls.Add(row)
    End Sub

    ''' <summary>Copies the values of a stored row into the fields of the same names (on edit).</summary>
    Protected Sub LoadFromRow(ByVal Row As DataRow, ByVal Obj As Object)
        ' A Nothing row, as for a new record, leaves the object unchanged.
        If Row Is Nothing Then Exit Sub
        For Each col As DataColumn In Row.Table.Columns
            ' Names match without regard to case, so a column dob fills a property DOB.
            Dim prop As PropertyInfo = Obj.GetType().GetProperty(col.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            ' Null cells are skipped, so the property keeps the value it already had.
            If prop IsNot Nothing AndAlso prop.CanWrite AndAlso Not Row.IsNull(col) AndAlso prop.GetIndexParameters().Length = 0 Then
                Try
                    ' The cell is converted to the property type, for example an Int32 cell into a
                    ' Decimal property; a cell that cannot be cast leaves the property as it was.
                    prop.SetValue(Obj, Convert.ChangeType(Row(col), prop.PropertyType), Nothing)
                Catch ex As InvalidCastException
                End Try
            End If
        Next
    End Sub

    ''' <summary>Stores the edited object; the dialogs say where.</summary>
    Protected Overridable Sub ApplyChanges()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            ' Validation comes first so text boxes bound OnValidation push their last edits into
            ' the target before it is stored.
            Me.ValidateChildren()
            ApplyChanges()
            mbNeedRefresh = True
            ' Setting DialogResult closes the modal dialog; any exception above skips this and
            ' shows its message instead.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class

''' <summary>Part C2's pay-check income calculation (yours or your spouse's); OK applies it.</summary>
Public Class frmIncomeCalculations
    Inherits frmDetailEditor

    Public Sub New(ByVal IncomeCalc As IncomeCalculations)
        MyBase.New("Income Calculations", IncomeCalc)
        AddFields("", IncomeCalc)
    End Sub

    Protected Overrides Sub ApplyChanges()
        ' The calculation object stores its own values.
        CType(Target_, IncomeCalculations).ApplyChanges()
    End Sub
End Class

''' <summary>Part C1's income tax calculation from the W-2 forms and the tax return; OK applies it.</summary>
Public Class frmIncomeTaxCalc
    Inherits frmDetailEditor

    Public Sub New()
        MyBase.New("Income Tax Calculation", Nothing)
        ' Target_ can be read only here, from the CaseManager_ that the base constructor took from
        ' the data provider.
        Target_ = CaseManager_.PartC.PartC1.IncomeTaxCalc
        AddFields("", Target_)
    End Sub

    Protected Overrides Sub ApplyChanges()
        CType(Target_, Income_TaxCalc).ApplyChanges()
    End Sub
End Class

''' <summary>Adds or edits a child of the case (this or other relationships).</summary>
Public Class frmAddEditChild
    Inherits frmDetailEditor

    Private Party_ As ChildParty

    Public Sub New(ByVal Party As ChildParty)
        ' No target yet: init builds the child detail and its fields, so it must run before the
        ' dialog is shown.
        MyBase.New("Child", Nothing)
        Party_ = Party
    End Sub

    Public Sub init(ByVal ChildID As Guid)
        Dim Detail As New CaseChildDetail(CaseManager_, ChildID, Party_)
        ' Rows.Find searches the primary key for ChildID; a new child has no row and gets a blank
        ' detail.
        Dim Row As DataRow = CaseManager_.PartA.Children.GetDataView(Party_).Table.Rows.Find(ChildID)
        If Row IsNot Nothing Then
            ' The name and birth-date columns differ from the property names, so LoadFromRow
            ' cannot match them and they are copied by hand.
            Detail.FirstName = Row("FName").ToString
            Detail.MidInitial = Row("MidInitials").ToString
            Detail.LastName = Row("LName").ToString
            If Not Row.IsNull("DOB") Then Detail.BirthDate = CDate(Row("DOB")).ToShortDateString
            ' LoadFromRow then fills every other same-named column, first on the detail and then
            ' on its address.
            LoadFromRow(Row, Detail)
            LoadFromRow(Row, Detail.Address)
        End If
        Target_ = Detail
        AddFields("", Detail)
    End Sub

    Protected Overrides Sub ApplyChanges()
        ' Party_ chooses which children list receives the detail.
        CaseManager_.PartA.Children.SaveToCache(CType(Target_, CaseChildDetail), Party_)
    End Sub
End Class

''' <summary>Adds or edits a liability of Part E.</summary>
Public Class frmLiabilitiesDetail
    Inherits frmDetailEditor

    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New("Liability", Nothing)
        ' The passed manager is used only when the data provider gave none.
        If CaseManager_ Is Nothing Then CaseManager_ = Manager
    End Sub

    Public Sub init(ByVal Group As Object, ByVal RecID As Guid)
        Dim Row As DataRow = CaseManager_.PartE.Liabilities.GetDataView().Table.Rows.Find(RecID)
        ' An existing record is built from its row and keeps its stored group; only a new record
        ' takes Group, converted with CInt.
        Dim Detail As LiabilityDetail = If(Row Is Nothing, New LiabilityDetail(), New LiabilityDetail(Row))
        If Row Is Nothing Then Detail.GroupID = CInt(Group)
        Target_ = Detail
        AddFields("", Detail)
        ' The distribution type by name, from the list the distribution grid offers.
        Dim Box As Control = pnlFields_.Controls.OfType(Of FlowLayoutPanel)().First(Function(r) r.Controls(0).Text = "DistributionOption").Controls(1)
        ' The combo box is not parented yet, so it is given the form's BindingContext to let its
        ' data source and binding work before it is added.
        Dim Types As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = Box.Width, .BindingContext = BindingContext, .DisplayMember = "Description", .ValueMember = "DistributionOptionID", .DataSource = moDataProvider_.GetDistributionOptionList()}
        ' The chosen option ID is written to DistributionOption as soon as the selection changes.
        Types.DataBindings.Add("SelectedValue", Detail, "DistributionOption", False, DataSourceUpdateMode.OnPropertyChanged)
        Box.Parent.Controls.Add(Types)
        ' Disposing the text box removes it from the row, so the combo box sits next to the label
        ' in its place.
        Box.Dispose()
    End Sub

    Protected Overrides Sub ApplyChanges()
        CaseManager_.PartE.Liabilities.SaveToCache(CType(Target_, LiabilityDetail))
        ' The detail is cached first, and Update then stores the liabilities.
        CaseManager_.PartE.Liabilities.Update()
    End Sub
End Class

''' <summary>Adds or edits one insurance of the insurance certification.</summary>
Public MustInherit Class frmInsuranceDetail
    Inherits frmDetailEditor

    Protected Sub New(ByVal Title As String, ByVal Detail As Object)
        MyBase.New(Title, Detail)
    End Sub

    ''' <summary>
    ''' The insurance collection, called late-bound: it must offer GetDataView returning a DataView
    ''' and SaveToCache taking the detail.
    ''' </summary>
    Protected MustOverride ReadOnly Property Insurances() As Object

    ''' <summary>On edit the stored values of the insurance are read first.</summary>
    Public Sub init(ByVal bEdit As Boolean)
        If bEdit Then
            ' The stored row is found by the value of the first public Guid property of the
            ' detail.
            Dim IdProp As PropertyInfo = Target_.GetType().GetProperties().First(Function(p) p.PropertyType Is GetType(Guid))
            Dim Table As DataTable = CType(CallByName(Insurances, "GetDataView", CallType.Method), DataView).Table
            Dim Row As DataRow = Table.Rows.Find(IdProp.GetValue(Target_, Nothing))
            LoadFromRow(Row, Target_)
            For Each prop As PropertyInfo In Target_.GetType().GetProperties()
                ' Each read-only part object from the business-object namespace is filled from the
                ' same row.
                If Not prop.CanWrite AndAlso prop.PropertyType.Namespace = GetType(CaseManager).Namespace AndAlso prop.GetIndexParameters().Length = 0 Then LoadFromRow(Row, prop.GetValue(Target_, Nothing))
            Next
        End If
        ' Fields are built after loading so the controls start from the stored values.
        AddFields("", Target_)
    End Sub

    Protected Overrides Sub ApplyChanges()
        CallByName(Insurances, "SaveToCache", CallType.Method, Target_)
    End Sub
End Class

Public Class frmHealthInsurance
    Inherits frmInsuranceDetail
    Public Sub New(ByVal Detail As HealthInsuranceDetail)
        MyBase.New("Health Insurance", Detail)
    End Sub
    ''' <summary>
    ''' The insurance dialogs differ only in title and in the collection named here.
    ''' </summary>
    Protected Overrides ReadOnly Property Insurances() As Object
        Get
            Return CaseManager_.InsuranceCertification.InsCoverage.HealthIns
        End Get
    End Property
End Class

Public Class frmLifeInsurance
    Inherits frmInsuranceDetail
    Public Sub New(ByVal Detail As LifeInsuranceDetail)
        MyBase.New("Life Insurance", Detail)
    End Sub
    Protected Overrides ReadOnly Property Insurances() As Object
        Get
            Return CaseManager_.InsuranceCertification.InsCoverage.LifeIns
        End Get
    End Property
End Class

Public Class frmAutoInsurance
    Inherits frmInsuranceDetail
    Public Sub New(ByVal Detail As AutoInsuranceDetail)
        MyBase.New("Automobile Insurance", Detail)
    End Sub
    Protected Overrides ReadOnly Property Insurances() As Object
        Get
            Return CaseManager_.InsuranceCertification.InsCoverage.AutoIns
        End Get
    End Property
End Class

Public Class frmHomeInsurance
    Inherits frmInsuranceDetail
    Public Sub New(ByVal Detail As HomeInsuranceDetail)
        MyBase.New("Home Insurance", Detail)
    End Sub
    Protected Overrides ReadOnly Property Insurances() As Object
        Get
            Return CaseManager_.InsuranceCertification.InsCoverage.HomeIns
        End Get
    End Property
End Class

Public Class frmMiscInsurance
    Inherits frmInsuranceDetail
    Public Sub New(ByVal Detail As MisInsurancesDetail)
        MyBase.New("Miscellaneous Insurance", Detail)
    End Sub
    Protected Overrides ReadOnly Property Insurances() As Object
        Get
            Return CaseManager_.InsuranceCertification.InsCoverage.MiscIns
        End Get
    End Property
End Class
