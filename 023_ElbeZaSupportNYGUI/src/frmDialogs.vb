Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data

''' <summary>A dialog of labelled fields with OK and Cancel; OK validates the fields first.</summary>
Public MustInherit Class frmFieldsDialog
    Inherits System.Windows.Forms.Form

    Protected WithEvents btnOK As New Button
    Protected WithEvents btnCancel As New Button

    Protected Sub New(ByVal Title As String, ByVal Rows As Integer, Optional ByVal Columns As Integer = 1)
        Text = Title
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False : MinimizeBox = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(390 * Columns, 60 + Rows * 28)
        btnOK.Text = "&OK" : btnOK.SetBounds(ClientSize.Width - 200, ClientSize.Height - 40, 85, 27)
        btnCancel.Text = "&Cancel" : btnCancel.SetBounds(ClientSize.Width - 100, ClientSize.Height - 40, 85, 27)
        btnCancel.DialogResult = DialogResult.Cancel
        Controls.AddRange(New Control() {btnOK, btnCancel})
        AcceptButton = btnOK : CancelButton = btnCancel
    End Sub

    ''' <summary>Applies the entries; an exception keeps the dialog open with its message.</summary>
    Protected MustOverride Sub ApplyChanges()

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            Me.ValidateChildren()
            ApplyChanges()
            DialogResult = DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class

''' <summary>Adds or edits one asset of a category (Finances, Assets).</summary>
Public Class frmAsset
    Inherits frmFieldsDialog

    Private Shared ReadOnly Fields_()() As String = { _
        New String() {"Description", "Description"}, New String() {"Location", "Institution/Location"}, _
        New String() {"AccountNo", "Account No"}, New String() {"NameOfOwners", "Name of Owners"}, _
        New String() {"DateOpened", "Date Opened/Acquired"}, New String() {"OriginalPrice", "Original Price"}, _
        New String() {"Balance", "Current Value"}, New String() {"Notes", "Notes"}}

#Region " Fields "
    Private Manager_ As CaseManager
    Private Group_ As Integer
    Private RecID_ As Guid
    Private Values_ As New DataTable
#End Region

    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New("Asset", Fields_.Length + 2)
        Manager_ = Manager
    End Sub

    ''' <summary>The category, and the asset to edit (Guid.Empty adds one).</summary>
    Public Sub init(ByVal Group As Integer, ByVal RecID As Guid)
        Group_ = Group
        RecID_ = RecID
        For Each Field() As String In Fields_
            Values_.Columns.Add(Field(0), GetType(String))
        Next
        Values_.Columns.Add("TitleID", GetType(Object))
        Values_.Columns.Add("Exempt", GetType(Boolean))
        Dim Source As DataRow = FindRow()
        Dim Row As DataRow = Values_.NewRow
        For Each Col As DataColumn In Values_.Columns
            Row(Col.ColumnName) = If(Source Is Nothing, If(Col.DataType Is GetType(Boolean), CObj(False), ""), Source(Col.ColumnName))
        Next
        Values_.Rows.Add(Row)
        Dim View As DataView = Values_.DefaultView
        For i As Integer = 0 To Fields_.Length - 1
            AddField(Me, i, Fields_(i)(1), View, Fields_(i)(0))
        Next
        Dim Provider As IDataProvider = DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
        AddField(Me, Fields_.Length, "Title", View, "TitleID", NewPickList(Provider.GetTitleList))
        AddField(Me, Fields_.Length + 1, "Exempt", View, "Exempt", New CheckBox)
    End Sub

    Private Function FindRow() As DataRow
        If RecID_ = Guid.Empty Then Return Nothing
        For Each RowView As DataRowView In Manager_.AssetsDebts.Assets.GetDataView(CType(Group_, AssetGroup))
            If CType(RowView("AssetDebtID"), Guid) = RecID_ Then Return RowView.Row
        Next
        Return Nothing
    End Function

    Protected Overrides Sub ApplyChanges()
        Dim Values As DataRow = Values_.Rows(0)
        For Each Amount As String In New String() {"OriginalPrice", "Balance"}
            If CStr(Values(Amount)).Trim.Length > 0 AndAlso Not IsNumeric(Values(Amount)) Then Throw New Exception("Value must be numeric.")
        Next
        Dim Row As DataRow = FindRow()
        If Row Is Nothing Then Row = Manager_.AssetsDebts.Assets.AddNew(CType(Group_, AssetGroup))
        For Each Col As DataColumn In Values_.Columns
            Dim Value As Object = Values(Col.ColumnName)
            If TypeOf Value Is String AndAlso CStr(Value).Trim.Length = 0 AndAlso Row.Table.Columns(Col.ColumnName).DataType IsNot GetType(String) Then Value = DBNull.Value
            If Not Row(Col.ColumnName).Equals(Value) Then Row(Col.ColumnName) = Value
        Next
        Manager_.AssetsDebts.CalculateNetWorth()
    End Sub
End Class

''' <summary>The details of one vehicle of the auto expenses: make, year, number and use.</summary>
Public Class frmVehicleDetails
    Inherits frmFieldsDialog

    Public Sub New(ByVal BO As VehicleExpense)
        MyBase.New("Vehicle Details", 6)
        AddField(Me, 0, "Make", BO, "Make")
        AddField(Me, 1, "Year", BO, "Year")
        AddField(Me, 2, "Vehicle Number", BO, "Number")
        AddField(Me, 3, "Business Use %", BO, "BusinessUsePer")
        AddField(Me, 4, "Personal Use %", BO, "PersonalUsePer")
        AddField(Me, 5, "Notes", BO, "Notes")
    End Sub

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
            Manager_ = DirectCast(Registrar.Instance.GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider).CaseManager
            Detail_ = New TimerDetail(Manager_)
        End Sub

        ''' <summary>Today, the user and the hours (rounded to hundredths) for the log row.</summary>
        Public Sub init(ByVal Hours As Double)
            Detail_.TimerDate = Today.ToShortDateString
            Detail_.UserName = Environment.UserName
            Detail_.TimeSpent = Math.Round(Hours, 2)
            AddField(Me, 0, "Date", Detail_, "TimerDate")
            AddField(Me, 1, "User", Detail_, "UserName")
            AddField(Me, 2, "Hours", Detail_, "TimeSpent")
            AddField(Me, 3, "Description", Detail_, "Description")
        End Sub

        Protected Overrides Sub ApplyChanges()
            Manager_.TimerBO.SaveToCache(Detail_)
            Manager_.TimerBO.ComputeTotal()
        End Sub
    End Class
End Namespace
