Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data

''' <summary>A dialog of labelled fields with OK and Cancel; OK validates the fields first.</summary>
Public MustInherit Class frmFieldsDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' OK has no DialogResult of its own, so clicking it never closes the dialog directly;
    ''' btnOK_Click sets the result only after ApplyChanges returns without throwing.
    ''' </summary>
    Protected WithEvents btnOK As New Button
    Protected WithEvents btnCancel As New Button

    Protected Sub New(ByVal Title As String, ByVal Rows As Integer, Optional ByVal Columns As Integer = 1)
        Text = Title
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ' The width is 390 per column and the height is 60 plus 28 per row; frmAsset's 10 rows
        ' give 390 by 340, with both buttons placed 40 above the bottom at y = 300.
        ClientSize = New Size(390 * Columns, 60 + Rows * 28)
        btnOK.Text = "&OK" : btnOK.SetBounds(ClientSize.Width - 200, ClientSize.Height - 40, 85, 27)
        btnCancel.Text = "&Cancel" : btnCancel.SetBounds(ClientSize.Width - 100, ClientSize.Height - 40, 85, 27)
        ' Cancel closes the modal dialog with DialogResult.Cancel without ApplyChanges running,
        ' while Esc reaches it through CancelButton below.
        btnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange(New Control() {btnOK, btnCancel})
        AcceptButton = btnOK : CancelButton = btnCancel
    End Sub

    ''' <summary>Applies the entries; an exception keeps the dialog open with its message.</summary>
    Protected MustOverride Sub ApplyChanges()

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            ' Validating runs on every child first, so fields bound by AddField with OnValidation
            ' write their text to the data source before ApplyChanges reads or saves it.
            Me.ValidateChildren()
            ApplyChanges()
            ' Setting DialogResult closes a modal dialog, and it is reached only when ApplyChanges
            ' did not throw.
            DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class

''' <summary>Adds or edits one asset of a category (Finances, Assets).</summary>
Public Class frmAsset
    Inherits frmFieldsDialog

    ''' <summary>
    ''' Each pair is a column name and its caption, and the order sets the screen row; init adds
    ''' TitleID and Exempt as two more rows after these.
    ''' </summary>
    Private Shared ReadOnly Fields_()() As String = { _
        New String() {"Description", "Description"}, New String() {"Location", "Institution/Location"}, _
        New String() {"AccountNo", "Account No"}, New String() {"NameOfOwners", "Name of Owners"}, _
        New String() {"DateOpened", "Date Opened/Acquired"}, New String() {"OriginalPrice", "Original Price"}, _
        New String() {"Balance", "Current Value"}, New String() {"Notes", "Notes"}}

#Region " Fields "
    Private Manager_ As CaseManager
    Private Group_ As Integer
    Private RecID_ As Guid
    ''' <summary>
    ''' Keyed by column name, so ApplyChanges writes each control back to the column of the same
    ''' name.
    ''' </summary>
    Private Entries_ As New Dictionary(Of String, Control)
#End Region

    Public Sub New(ByVal Manager As CaseManager)
        ' Eight text fields plus the title pick list and the Exempt box make 10 rows.
        MyBase.New("Asset", Fields_.Length + 2)
        Manager_ = Manager
    End Sub

    ''' <summary>The category, and the asset to edit (Guid.Empty adds one).</summary>
    Public Sub init(ByVal Group As Integer, ByVal RecID As Guid)
        Group_ = Group
        RecID_ = RecID
        Dim Source As DataRow = FindRow()
        Dim Provider As IDataProvider = DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
        ' The loop runs from 0 to Fields_.Length + 1, so with eight fields i = 8 is TitleID and i
        ' = 9 is Exempt.
        For i As Integer = 0 To Fields_.Length + 1
            Dim Key As String = If(i < Fields_.Length, Fields_(i)(0), If(i = Fields_.Length, "TitleID", "Exempt"))
            ' The CType gives both branches of the inner If the common type Control.
            Dim Entry As Control = If(Key = "TitleID", NewPickList(Provider.GetTitleList), If(Key = "Exempt", New CheckBox, CType(New TextBox, Control)))
            ' The extra rows have no caption pair, so "TitleID" shows as "Title" and "Exempt"
            ' stays as it is.
            Controls.Add(New Label With {.Text = If(i < Fields_.Length, Fields_(i)(1), Key.Replace("ID", "")), .Location = New Point(12, 15 + i * 28), .Size = New Size(150, 20)})
            Entry.SetBounds(167, 12 + i * 28, 210, 21)
            Controls.Add(Entry)
            Entries_(Key) = Entry
            ' With no source row (a new asset) or a null column, the control keeps its empty or
            ' unchecked default.
            If Source Is Nothing OrElse Source.IsNull(Key) Then Continue For
            If TypeOf Entry Is CheckBox Then
                CType(Entry, CheckBox).Checked = CBool(Source(Key))
            ElseIf TypeOf Entry Is ComboBox Then
                ' A pick list selects a value only with a binding context: Mono passes the form's on when it is shown.
                Entry.BindingContext = BindingContext
                CType(Entry, ComboBox).SelectedValue = CInt(Source(Key))
            Else
                Entry.Text = Source(Key).ToString
            End If
        Next
        ActiveControl = Entries_("Description")
    End Sub

    ''' <summary>
    ''' Scans the category's view for the row whose AssetDebtID equals RecID_, returning Nothing for
    ''' Guid.Empty or no match; ApplyChanges calls it again rather than keeping the row from init.
    ''' </summary>
    Private Function FindRow() As DataRow
        If RecID_ = Guid.Empty Then Return Nothing
        For Each RowView As DataRowView In Manager_.AssetsDebts.Assets.GetDataView(CType(Group_, AssetGroup))
            If CType(RowView("AssetDebtID"), Guid) = RecID_ Then Return RowView.Row
        Next
        Return Nothing
    End Function

    Protected Overrides Sub ApplyChanges()
        ' Empty amounts pass, and non-empty ones must pass IsNumeric; this runs before any row is
        ' added, so a failure leaves the table untouched and the dialog open.
        For Each Amount As String In New String() {"OriginalPrice", "Balance"}
            If Entries_(Amount).Text.Trim.Length > 0 AndAlso Not IsNumeric(Entries_(Amount).Text) Then Throw New Exception("Value must be numeric.")
        Next
        Dim Row As DataRow = FindRow()
        ' With no existing row, a new one is added to the category held in Group_.
        If Row Is Nothing Then Row = Manager_.AssetsDebts.Assets.AddNew(CType(Group_, AssetGroup))
        For Each Entry As KeyValuePair(Of String, Control) In Entries_
            Dim Value As Object = Entry.Value.Text.Trim
            If TypeOf Entry.Value Is CheckBox Then Value = CType(Entry.Value, CheckBox).Checked
            ' With no selection, SelectedValue is Nothing and the column is set to null.
            If TypeOf Entry.Value Is ComboBox Then Value = If(CType(Entry.Value, ComboBox).SelectedValue, DBNull.Value)
            ' Empty text cannot go into a column of any other type than String, so it becomes
            ' DBNull.
            If Value.Equals("") AndAlso Row.Table.Columns(Entry.Key).DataType IsNot GetType(String) Then Value = DBNull.Value
            ' Values are compared as objects, so text for a non-string column never equals the
            ' stored value and is always assigned, leaving the conversion to the table.
            If Not Row(Entry.Key).Equals(Value) Then Row(Entry.Key) = Value
        Next
        ' Net worth is recomputed after each applied change so that the totals include it.
        Manager_.AssetsDebts.CalculateNetWorth()
    End Sub
End Class

''' <summary>The details of one vehicle of the auto expenses: make, year, number and use.</summary>
Public Class frmVehicleDetails
    Inherits frmFieldsDialog

    Public Sub New(ByVal BO As VehicleExpense)
        ' Six rows give a client height of 60 + 6 × 28 = 228.
        MyBase.New("Vehicle Details", 6)
        AddField(Me, 0, "Make", BO, "Make")
        AddField(Me, 1, "Year", BO, "Year")
        AddField(Me, 2, "Vehicle Number", BO, "Number")
        AddField(Me, 3, "Business Use %", BO, "BusinessUsePer")
        AddField(Me, 4, "Personal Use %", BO, "PersonalUsePer")
        AddField(Me, 5, "Notes", BO, "Notes")
    End Sub

    ''' <summary>
    ''' AddField's bindings write each field to the VehicleExpense object when ValidateChildren runs
    ''' in btnOK_Click, so nothing is left to apply here.
    ''' </summary>
    Protected Overrides Sub ApplyChanges()
    End Sub
End Class

Namespace Forms
    ''' <summary>The time just stopped on the timer, as a new row of the case's time log.</summary>
    Public Class frmTimerDetail
        Inherits frmFieldsDialog

        Private Detail_ As TimerDetail
        Private Manager_ As CaseManager

        Public Sub New()
            MyBase.New("Time Spent", 4)
            ' The case manager comes from the registered data provider plugin, and the log row is
            ' saved to it.
            Manager_ = DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider).CaseManager
            Detail_ = New TimerDetail(Manager_)
        End Sub

        ''' <summary>Today, the user and the hours (rounded to hundredths) for the log row.</summary>
        Public Sub init(ByVal Hours As Double)
            ' The date is stored as text in the current culture's short date format.
            Detail_.TimerDate = Today.ToShortDateString
            Detail_.UserName = Environment.UserName
            ' For example, 1.23456 hours becomes 1.23.
            Detail_.TimeSpent = Math.Round(Hours, 2)
            ' The fields are bound only after the values above are set, so the bindings show them
            ' from the start.
            AddField(Me, 0, "Date", Detail_, "TimerDate")
            AddField(Me, 1, "User", Detail_, "UserName")
            AddField(Me, 2, "Hours", Detail_, "TimeSpent")
            AddField(Me, 3, "Description", Detail_, "Description")
        End Sub

        Protected Overrides Sub ApplyChanges()
            ' The row is cached first, and the total is recomputed afterwards so that it counts
            ' the new row.
            Manager_.TimerBO.SaveToCache(Detail_)
            Manager_.TimerBO.ComputeTotal()
        End Sub
    End Class
End Namespace
