' A payee picker form that lists every contact in a grid showing only the contact name, while
' address labels follow the grid's current row through one shared BindingSource. OK or a row
' double-click copies that row into a PayeeDetail, sets the selected flag and closes the form.
' Cancel clears the flag and closes. Callers should check PayeeSelected before reading
' GetSelectedPayeeDetail.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.Data.HUD

Public Class PayeeSelector

	Private Const colContactName As String = "ContactName"
	Private WithEvents grdPayee_ As UltraGrid
	Private ContactViewBO_ As ContactView
	Public Structure PayeeDetail
		Friend PayeeName As String
		Friend Address1 As String
		Friend Address2 As String
		Friend City As String
		Friend StateID As String
		Friend Zip As String
	End Structure
	Private WithEvents PayeeBinderSource As BindingSource
	Private mbRecSelected As Boolean = False
	''' <summary>
	''' Keeps its default values, with Nothing strings, until FillReturnPayeeData runs. Cancel does
	''' not reset it.
	''' </summary>
	Private msPayee As PayeeDetail

	Public ReadOnly Property PayeeSelected() As Boolean
		Get
			Return mbRecSelected
		End Get
	End Property
	Public ReadOnly Property GetSelectedPayeeDetail() As PayeeDetail
		Get
			Return msPayee
		End Get
	End Property

	''' <summary>
	''' Removes any earlier grid first, so repeated calls leave a single grid in the panel.
	''' </summary>
	Private Sub InitPayeeGrid()
		If pnlGrid_.Controls.Contains(grdPayee_) Then
			pnlGrid_.Controls.Remove(grdPayee_)
		End If
		grdPayee_ = New UltraGrid
		Main.InitGrid(grdPayee_)
		pnlGrid_.Controls.Add(grdPayee_)
		With grdPayee_
			.Dock = DockStyle.Fill
			.BringToFront()
		End With
	End Sub

	''' <summary>
	''' The grid and BindingSource must exist before the data source is assigned and before
	''' MapScreenControl binds the labels to that source.
	''' </summary>
	Private Sub PayeeSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		InitPayeeGrid()
		PayeeBinderSource = New BindingSource
		ContactViewBO_ = Main.DataProvider.GetAllContactView
		PayeeBinderSource.DataSource = ContactViewBO_.DataTable
		grdPayee_.DataSource = PayeeBinderSource
		MapScreenControl()
	End Sub
	''' <summary>
	''' Each label's bindings are cleared first so a repeat call does not add a second binding to
	''' the same Text property.
	''' </summary>
	Private Sub MapScreenControl()
		With lblAdd1
			.DataBindings.Clear()
			.DataBindings.Add(New Binding("Text", PayeeBinderSource, "address1"))
		End With
		With lblAdd2
			.DataBindings.Clear()
			.DataBindings.Add(New Binding("Text", PayeeBinderSource, "address2"))
		End With
		With lblCity
			.DataBindings.Clear()
			.DataBindings.Add(New Binding("Text", PayeeBinderSource, "city"))
		End With
		With lblState
			.DataBindings.Clear()
			.DataBindings.Add("Text", PayeeBinderSource, "stateID")
		End With
		With lblZip
			.DataBindings.Clear()
			.DataBindings.Add(New Binding("Text", PayeeBinderSource, "zip"))
		End With
	End Sub

	''' <summary>
	''' Activating a row also marks it selected, so the highlighted row is the current one.
	''' </summary>
	Private Sub grdPayee__AfterRowActivate(ByVal sender As Object, ByVal e As EventArgs) Handles grdPayee_.AfterRowActivate
		grdPayee_.ActiveRow.Selected = True
	End Sub

	''' <summary>
	''' Any failure while copying the row is shown to the user instead of propagating out of the
	''' event.
	''' </summary>
	Private Sub grdPayee__DoubleClickRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.DoubleClickRowEventArgs) Handles grdPayee_.DoubleClickRow
		Try
			FillReturnPayeeData()
		Catch ex As Exception
			MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
		End Try
	End Sub
	''' <summary>
	''' Hides every column and then shows only ContactName, first and read-only. The table must
	''' contain that column.
	''' </summary>
	Private Sub grdPayee__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdPayee_.InitializeLayout
		For Each col As UltraGridColumn In e.Layout.Bands(0).Columns
			col.Hidden = True
		Next
		With e.Layout.Bands(0).Columns(colContactName)
			.Header.Caption = "Payee/Payor"
			.Header.VisiblePosition = 0
			.Hidden = False
			.CellActivation = Activation.NoEdit
		End With
	End Sub
	''' <summary>
	''' With no current row it returns without setting the flag or closing, so the form stays open.
	''' A database null becomes an empty string.
	''' </summary>
	Private Sub FillReturnPayeeData()
		If PayeeBinderSource.Current Is Nothing Then
			Return
		End If
		Dim row As DataRow = CType(PayeeBinderSource.Current, DataRowView).Row
		With msPayee
			If row.IsNull(colContactName) Then
				.PayeeName = ""
			Else
				.PayeeName = row(colContactName)
			End If
			If row.IsNull("address1") Then
				.Address1 = ""
			Else
				.Address1 = row("address1")
			End If
			If row.IsNull("address2") Then
				.Address2 = ""
			Else
				.Address2 = row("address2")
			End If
			If row.IsNull("city") Then
				.City = ""
			Else
				.City = row("city")
			End If
			If row.IsNull("stateID") Then
				.StateID = ""
			Else
				.StateID = row("stateID")
			End If
			If row.IsNull("zip") Then
				.Zip = ""
			Else
				.Zip = row("zip")
			End If
		End With
		' The flag is set before Close so the caller sees it once the form is gone.
		mbRecSelected = True
		Me.Close()
	End Sub

	Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
		FillReturnPayeeData()
	End Sub

	Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		mbRecSelected = False
		Close()
	End Sub
End Class
