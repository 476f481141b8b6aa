Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.Data

''' <summary>A dialog of labelled fields with OK and Cancel; OK validates the fields first.</summary>
Public MustInherit Class frmFieldsDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' btnOK has no DialogResult of its own, so a click does not close the form; btnOK_Click sets
    ''' DialogResult only after ApplyChanges returns without an exception.
    ''' </summary>
    Protected WithEvents btnOK As New Button
    Protected WithEvents btnCancel As New Button

    Protected Sub New(ByVal Title As String, ByVal Rows As Integer)
        Text = Title
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ' The height allows 28 pixels per field row plus 60 for the button strip; for example,
        ' Rows = 9 gives a client area of 390×312.
        ClientSize = New Size(390, 60 + Rows * 28)
        ' The buttons are placed from the computed ClientSize, 40 pixels above the bottom edge;
        ' with a width of 390, OK sits at x = 190 and Cancel at x = 290.
        btnOK.Text = "&OK" : btnOK.SetBounds(ClientSize.Width - 200, ClientSize.Height - 40, 85, 27)
        btnCancel.Text = "&Cancel" : btnCancel.SetBounds(ClientSize.Width - 100, ClientSize.Height - 40, 85, 27)
        ' Cancel closes the dialog through its DialogResult alone, with no validation and no call
        ' to ApplyChanges.
        btnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange(New Control() {btnOK, btnCancel})
        ' Enter runs the same validation and apply path as a click on OK, and Esc acts like
        ' Cancel.
        AcceptButton = btnOK : CancelButton = btnCancel
    End Sub

    ''' <summary>Applies the entries; an exception keeps the dialog open with its message.</summary>
    Protected MustOverride Sub ApplyChanges()

    ''' <summary>
    ''' Adds a caption and a control bound to DataSource.Member at row Row and returns the control
    ''' (a TextBox unless one is given).
    ''' </summary>
    Protected Function AddField(ByVal Row As Integer, ByVal Caption As String, ByVal DataSource As Object, _
                                ByVal Member As String, Optional ByVal Ctrl As Control = Nothing) As Control
        If Ctrl Is Nothing Then Ctrl = New TextBox
        ' Rows use the same 28-pixel step as the constructor's height formula, so row Rows−1 ends
        ' above the buttons; with Rows = 9, row 8 starts at y = 236 and the buttons start at y =
        ' 272.
        Controls.Add(New Label With {.Text = Caption, .Location = New Point(12, 15 + Row * 28), .Size = New Size(150, 20)})
        Ctrl.Location = New Point(167, 12 + Row * 28)
        Ctrl.Width = 210
        ' The bound property depends on the control type: Checked for a CheckBox, SelectedValue
        ' for a ComboBox (the ID column that NewPickList sets as ValueMember), and Text for
        ' anything else.
        Dim Prop As String = If(TypeOf Ctrl Is CheckBox, "Checked", If(TypeOf Ctrl Is ComboBox, "SelectedValue", "Text"))
        ' A pick list selects a value only with a binding context: Mono passes the form's on when it is shown.
        If TypeOf Ctrl Is ComboBox Then Ctrl.BindingContext = BindingContext
        ' With OnValidation, a typed value reaches DataSource.Member only when the control
        ' validates, which is why btnOK_Click calls ValidateChildren before ApplyChanges.
        Ctrl.DataBindings.Add(Prop, DataSource, Member, False, DataSourceUpdateMode.OnValidation)
        Controls.Add(Ctrl)
        Return Ctrl
    End Function

    ''' <summary>A drop-down list over a two-column pick list (ID, Description).</summary>
    Protected Shared Function NewPickList(ByVal List As DataTable) As ComboBox
        Dim cbo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        ' The list must have at least two columns: column 1 is what the user sees and column 0 is
        ' the value that gets bound, so a one-column table throws here.
        cbo.DisplayMember = List.Columns(1).ColumnName
        cbo.ValueMember = List.Columns(0).ColumnName
        cbo.DataSource = List
        Return cbo
    End Function

    Protected Shared ReadOnly Property DataProvider() As IDataProvider
        Get
            ' GetPlugin is called again on every access and nothing is cached; DirectCast throws
            ' if the registered plugin is not an IDataProvider.
            Return DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportAZ.Data.DataProvider"), IDataProvider)
        End Get
    End Property

    ''' <summary>A row value, or Default where the row holds none.</summary>
    Protected Shared Function RowValue(ByVal Row As DataRow, ByVal Column As String, ByVal [Default] As Object) As Object
        ' The default covers both a column the table lacks and a DBNull cell; for example,
        ' RowValue(Row, "GroupID", 0) on an empty GroupID gives 0, which CInt then accepts.
        If Not Row.Table.Columns.Contains(Column) OrElse Row(Column) Is DBNull.Value Then Return [Default]
        Return Row(Column)
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            ' This is where pending edits in bound controls are written into the detail object,
            ' before ApplyChanges reads it.
            Me.ValidateChildren()
            ApplyChanges()
            DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class

''' <summary>The details of one asset of the Assets grid (Finances, Assets).</summary>
Public Class frmAssetDetail
    Inherits frmFieldsDialog

    Private Detail_ As AssetDetail
    Private Manager_ As CaseManager

    Public Sub New(ByVal Detail As AssetDetail)
        MyBase.New("Asset Details", 9)
        Detail_ = Detail
        ' The case manager is captured once, so the dialog keeps working on the case that was
        ' current when it was constructed.
        Manager_ = DataProvider.CaseManager
    End Sub

    ''' <summary>IsEdit: the detail is filled from its row of the case's asset list first.</summary>
    Public Sub init(ByVal IsEdit As Boolean)
        ' Rows.Find searches by the table's primary key, so the table needs one; when no row
        ' matches, Row is Nothing and the fields show whatever Detail_ already holds.
        Dim Row As DataRow = Manager_.AssetDebt.Assets.GetDataView().Table.Rows.Find(Detail_.AssetID)
        If IsEdit AndAlso Row IsNot Nothing Then
            With Detail_
                .LoadingData = True
                ' Row columns map onto differently named properties: GroupID to Category, TitleID
                ' to Ownership, StatusID to Status and CurrentValue to GrossValue.
                .Category = CInt(RowValue(Row, "GroupID", 0))
                .Description = CStr(RowValue(Row, "Description", ""))
                .Ownership = CInt(RowValue(Row, "TitleID", 0))
                .NameOfOwners = CStr(RowValue(Row, "NameOfOwners", ""))
                .Status = CInt(RowValue(Row, "StatusID", 0))
                .EvalDate = CStr(RowValue(Row, "EvalDate", ""))
                ' The value fields fall back to DBNull.Value rather than 0, so a missing value
                ' stays distinct from a value of zero.
                .GrossValue = RowValue(Row, "CurrentValue", DBNull.Value)
                .NetValue = RowValue(Row, "NetValue", DBNull.Value)
                .Notes = CStr(RowValue(Row, "Notes", ""))
                .LoadingData = False
            End With
        End If
        ' The fields are bound only after the detail is filled, so each control first shows the
        ' loaded values; rows 0 to 8 fit the nine rows passed to the base constructor.
        AddField(0, "Description", Detail_, "Description")
        AddField(1, "Category", Detail_, "Category", NewPickList(DataProvider.GetAssetCategoryList))
        AddField(2, "Ownership", Detail_, "Ownership", NewPickList(DataProvider.GetTitleList))
        AddField(3, "Name of Owners", Detail_, "NameOfOwners")
        AddField(4, "Status", Detail_, "Status", NewPickList(DataProvider.GetStatusList))
        AddField(5, "Evaluation Date", Detail_, "EvalDate")
        AddField(6, "Gross Value", Detail_, "GrossValue")
        AddField(7, "Net Value", Detail_, "NetValue")
        AddField(8, "Notes", Detail_, "Notes")
    End Sub

    Protected Overrides Sub ApplyChanges()
        ' The detail is written into the cache first, so Update then works on data that already
        ' includes the dialog's entries.
        Manager_.AssetDebt.Assets.SaveToCache(Detail_)
        Manager_.AssetDebt.Assets.Update()
    End Sub
End Class

''' <summary>The details of one debt of the Debts grid (Finances, Debts); a new one is added on OK.</summary>
Public Class frmDebtDetail
    Inherits frmFieldsDialog

    Private Detail_ As DebtDetail
    Private Manager_ As CaseManager

    Public Sub New(ByVal Detail As DebtDetail)
        MyBase.New("Debt Details", 10)
        Detail_ = Detail
        Manager_ = DataProvider.CaseManager
    End Sub

    ''' <summary>IsEdit: the detail is filled from its row of the case's debt list first.</summary>
    Public Sub init(ByVal IsEdit As Boolean)
        Dim Row As DataRow = Manager_.AssetDebt.Debts.GetDataView().Table.Rows.Find(Detail_.DebtID)
        If IsEdit AndAlso Row IsNot Nothing Then
            With Detail_
                .LoadingData = True
                .Category = CInt(RowValue(Row, "GroupID", 0))
                .Description = CStr(RowValue(Row, "Description", ""))
                .Ownership = CInt(RowValue(Row, "TitleID", 0))
                ' NameOfCreditors is read from the NameOfOwners column, and at 549 MonthlyValue is
                ' read from CurrentValue.
                .NameOfCreditors = CStr(RowValue(Row, "NameOfOwners", ""))
                .LastPaymentDate = CStr(RowValue(Row, "LastPaymentDate", ""))
                .Status = CInt(RowValue(Row, "StatusID", 0))
                .MonthlyValue = RowValue(Row, "CurrentValue", DBNull.Value)
                .TotalOwed = RowValue(Row, "TotalOwed", DBNull.Value)
                .Notes = CStr(RowValue(Row, "Notes", ""))
                .LoadingData = False
            End With
        Else
            ' A new debt, or an edit whose row was not found, starts in the DebtGroup.Debts
            ' category, so the Category list opens on that choice.
            Detail_.Category = DebtGroup.Debts
        End If
        AddField(0, "Description", Detail_, "Description")
        AddField(1, "Category", Detail_, "Category", NewPickList(DataProvider.GetDebtCategoryList))
        AddField(2, "Ownership", Detail_, "Ownership", NewPickList(DataProvider.GetTitleList))
        AddField(3, "Name of Creditors", Detail_, "NameOfCreditors")
        AddField(4, "Last Payment Date", Detail_, "LastPaymentDate")
        AddField(5, "Status", Detail_, "Status", NewPickList(DataProvider.GetStatusList))
        AddField(6, "Monthly Payment", Detail_, "MonthlyValue")
        AddField(7, "Total Owed", Detail_, "TotalOwed")
        AddField(8, "Notes", Detail_, "Notes")
    End Sub

    Protected Overrides Sub ApplyChanges()
        Manager_.AssetDebt.Debts.SaveToCache(Detail_)
        Manager_.AssetDebt.Debts.Update()
    End Sub
End Class

Namespace Global.ElbeZa.SupportAZ.GUI.Forms
    ''' <summary>The time just stopped on the timer, as a new row of the case's time log.</summary>
    Public Class frmTimerDetail
        Inherits ElbeZa.SupportAZ.GUI.Controls.frmFieldsDialog

        Private Detail_ As TimerDetail
        Private Manager_ As CaseManager

        Public Sub New()
            MyBase.New("Time Spent", 4)
            Manager_ = DataProvider.CaseManager
            ' The detail is built from the same case manager that ApplyChanges later saves into.
            Detail_ = New TimerDetail(Manager_)
        End Sub

        ''' <summary>Today, the user and the hours (rounded to hundredths) for the log row.</summary>
        Public Sub init(ByVal Hours As Double)
            ' The date is stored as a short-date string in the current culture, and the hours are
            ' rounded to two places, so 1.23456 becomes 1.23.
            Detail_.TimerDate = Today.ToShortDateString
            Detail_.UserName = Environment.UserName
            Detail_.TimeSpent = Math.Round(Hours, 2)
            AddField(0, "Date", Detail_, "TimerDate")
            AddField(1, "User", Detail_, "UserName")
            AddField(2, "Hours", Detail_, "TimeSpent")
            AddField(3, "Description", Detail_, "Description")
        End Sub

        Protected Overrides Sub ApplyChanges()
            Manager_.TimerBO.SaveToCache(Detail_)
            ' The total is recomputed after SaveToCache, so it takes in the row just added.
            Manager_.TimerBO.ComputeTotal()
        End Sub
    End Class
End Namespace

Namespace Global.ElbeZa.SupportAZ.GUI
    ''' <summary>
    ''' The firm's default settings (No_Local: attorney, firm, address, document folder) and this
    ''' machine's e-mail settings (Local). SaveOnly allows closing only through Save.
    ''' </summary>
    Public Class frmDefaultSettings
        Inherits System.Windows.Forms.Form

#Region " Fields "
        Private DefBO_ As BO.DefaultSettings
        ''' <summary>
        ''' This is set only after a successful Save, which lets FormClosing pass the Close that
        ''' follows without prompting or cancelling.
        ''' </summary>
        Private mbOkToClose_ As Boolean = False
        Private mbSaveOnly_ As Boolean
        Private tabMain_ As New TabControl
        Private WithEvents btnSave As New Button
        Private WithEvents btnClose As New Button
#End Region

        Public Sub New(ByVal SaveOnly As Boolean, ByVal DefaultTab As DefSettingsTabs)
            mbSaveOnly_ = SaveOnly
            DefBO_ = New BO.DefaultSettings
            Text = "Default Settings"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False : MinimizeBox = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(420, 420)
            tabMain_.SetBounds(8, 8, 404, 360)
            ' Tab names are the DefSettingsTabs names, so the lookup by DefaultTab.ToString in the
            ' last line of the constructor finds the matching page.
            Dim Firm As New TabPage("Firm") With {.Name = DefSettingsTabs.No_Local.ToString}
            Dim Local As New TabPage("E-mail") With {.Name = DefSettingsTabs.Local.ToString}
            tabMain_.TabPages.AddRange(New TabPage() {Firm, Local})
            ' Each pair is a caption and a member of DefBO_; their rows run from 0 to 8, and the
            ' address fields take rows 9 to 11.
            Dim FirmFields(,) As String = {{"Attorney Name", "AttName"}, {"Firm Name", "FirmName"}, {"Phone", "Phone"}, {"Fax", "Fax"}, _
                                           {"E-mail", "AttEmail"}, {"Web Site", "WebSite"}, {"Paralegal", "Paralegal"}, _
                                           {"County", "AttCounty"}, {"Documents Folder", "DefaultDocumentFolder"}}
            For i As Integer = 0 To FirmFields.GetUpperBound(0)
                AddField(Firm, i, FirmFields(i, 0), DefBO_, FirmFields(i, 1), New TextBox)
            Next
            AddField(Firm, 9, "Address", DefBO_.Address, "Address1", New TextBox)
            AddField(Firm, 10, "City", DefBO_.Address, "City", New TextBox)
            ' The State box stays 40 pixels wide because AddField widens only controls wider than
            ' 60; it ends at x = 175, leaving room for Zip at x = 180.
            AddField(Firm, 11, "State / Zip", DefBO_.Address, "State", New TextBox With {.Width = 40})
            ' Zip is placed by hand on row 11 so it shares that row with State; its y of 10 + 11 ×
            ' 26 = 296 matches the y that AddField gives row 11.
            Dim Zip As New TextBox With {.Location = New Point(180, 10 + 11 * 26), .Width = 80}
            Zip.DataBindings.Add("Text", DefBO_.Address, "Zip", False, DataSourceUpdateMode.OnValidation)
            Firm.Controls.Add(Zip)
            With DefBO_.EmailSettings
                AddField(Local, 0, "SMTP Server", DefBO_.EmailSettings, "SMTPServer", New TextBox)
                AddField(Local, 1, "Sender Name", DefBO_.EmailSettings, "SenderName", New TextBox)
                AddField(Local, 2, "Sender E-mail", DefBO_.EmailSettings, "EmailFrom", New TextBox)
                AddField(Local, 3, "Authenticate", DefBO_.EmailSettings, "Authenticate", New CheckBox)
                AddField(Local, 4, "User", DefBO_.EmailSettings, "AuthEmail", New TextBox)
                AddField(Local, 5, "Password", DefBO_.EmailSettings, "Password", New TextBox With {.UseSystemPasswordChar = True})
            End With
            btnSave.Text = "&Save" : btnSave.SetBounds(230, 380, 85, 27)
            btnClose.Text = "&Close" : btnClose.SetBounds(325, 380, 85, 27)
            ' In SaveOnly mode the title-bar close button still raises FormClosing, and
            ' FormClosing cancels it.
            btnClose.Enabled = Not SaveOnly
            Controls.AddRange(New Control() {tabMain_, btnSave, btnClose})
            tabMain_.SelectedTab = tabMain_.TabPages(DefaultTab.ToString)
        End Sub

        Private Sub AddField(ByVal Page As TabPage, ByVal Row As Integer, ByVal Caption As String, ByVal DataSource As Object, _
                             ByVal Member As String, ByVal Ctrl As Control)
            Page.Controls.Add(New Label With {.Text = Caption, .Location = New Point(10, 13 + Row * 26), .Size = New Size(120, 20)})
            Ctrl.Location = New Point(135, 10 + Row * 26)
            ' Controls wider than 60 pixels, such as a default TextBox, are widened to 250, while
            ' deliberately narrow ones like the State box keep their width.
            If Ctrl.Width > 60 Then Ctrl.Width = 250
            ' Bindings update only on validation, so both btnSave_Click and FormClosing call
            ' ValidateChildren before they read or save DefBO_.
            Ctrl.DataBindings.Add(If(TypeOf Ctrl Is CheckBox, "Checked", "Text"), DataSource, Member, False, DataSourceUpdateMode.OnValidation)
            Page.Controls.Add(Ctrl)
        End Sub

        Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
            Try
                Me.ValidateChildren()
                ' If Save throws, mbOkToClose_ stays False and Close is never reached, so the form
                ' stays open and shows the message.
                DefBO_.Save()
                mbOkToClose_ = True
                Me.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

        Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
            Me.Close()
        End Sub

        ''' <summary>In SaveOnly mode the dialog stays until Save succeeds; otherwise changes are offered for saving.</summary>
        Private Sub frmDefaultSettings_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
            ' Closes not started by the user, such as application exit or system shutdown, go
            ' through without a prompt, as does the Close that follows a successful Save.
            If mbOkToClose_ OrElse e.CloseReason <> CloseReason.UserClosing Then Return
            If mbSaveOnly_ Then
                e.Cancel = True
                Return
            End If
            ' Pending edits are pushed into DefBO_ first, so IsDirty also sees a value still being
            ' typed.
            Me.ValidateChildren()
            If DefBO_.IsDirty Then
                ' Cancel is the default button, so pressing Enter keeps the form open; answering
                ' No closes the form without saving.
                Select Case MessageBox.Show("Do you want to save changes?", "Save", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                    Case DialogResult.Yes : DefBO_.Save()
                    Case DialogResult.Cancel : e.Cancel = True
                End Select
            End If
        End Sub
    End Class
End Namespace
