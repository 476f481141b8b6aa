' Provides a contact list panel: a toolbar and an Infragistics grid on one side of a split
' container, and a detail view on the other, all bound to one BindingSource. That BindingSource
' wraps the data table of a Contact business object fetched for the current category filter.
' Selecting a grid row moves the BindingSource position, so the bound detail fields follow it.
' Toolbar clicks are dispatched by item Name to add, edit, delete or print labels. Edits that
' report category changes clear the cached CategoryView and raise TreeNeedRefresh. Load must run
' before grid reloads and bindings take effect, because it builds the controls and the
' BindingSource they share.
Imports ElbeZa.HUD.BO
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Layout
Imports Infragistics.Win.Misc
Imports ElbeZa.Registrar

Public Class ContactGrid

    ''' <summary>
    ''' Resolved from the Registrar on first Load unless already set; every data call in this class
    ''' goes through it.
    ''' </summary>
    Dim moDataProvider_ As HUD.Data.IDataProvider
    ''' <summary>
    ''' The Menu constants are the Name keys of the toolbar items, used for dispatch in ItemClicked
    ''' and for lookup in ListChanged; the shown text can differ, as with "Add Contact" for New.
    ''' </summary>
    Const MenuAddContact As String = "New"
    Const MenuEditContact As String = "Edit"
    Const MenuRemoveContact As String = "Remove"
    Const MenuPrintLabels As String = "PrintLabels"
    ''' <summary>
    ''' The Col constants name data table columns, except Category, which is an unbound grid column
    ''' inserted in InitializeLayout and filled row by row.
    ''' </summary>
    Const ColCategoryDesc As String = "Category"
    Const ColContactName As String = "ContactName"
    Const ColCompanyName As String = "CompanyName"
    Const ColPhone As String = "Phone"
    Const ColFax As String = "Fax"
    Const ColEmail As String = "Email"

    ''' <summary>
    ''' Raised after an edit reports a category change, so a host showing the category tree can
    ''' reload it.
    ''' </summary>
    Public Event TreeNeedRefresh()

    Private WithEvents grdMain As UltraGrid
    Dim ContactBO_ As Contact
    ''' <summary>
    ''' Cache for turning a CategoryID into a description; NotifyCategoryChange clears it so the
    ''' next lookup reloads it.
    ''' </summary>
    Dim CategoryView_ As CategoryView

    WithEvents ctrlContactDetailView_ As ContactDetailView
    WithEvents ContactToolStrip_ As ToolStrip
    Dim igroup As UltraGroupBox

    WithEvents MainBinderSource As BindingSource
    ''' <summary>
    ''' Kept until Load, so a filter set earlier through SetGridFilter is the one used by the first
    ''' query.
    ''' </summary>
    Dim CategoryID_ As Guid = Guid.Empty

#Region " Private Methods"

    Private Sub ContactGrid_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Plugins
        If moDataProvider_ Is Nothing Then
            ' Fetched only when no provider is set, so a provider assigned beforehand is kept.
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), HUD.Data.IDataProvider)
        End If

        'Initialize controls
        igroup = New UltraGroupBox
        igroup.Dock = DockStyle.Fill
        igroup.ViewStyle = GroupBoxViewStyle.Office2003
        igroup.Text = "Contact Details"

        ' The toolbar must exist before the BindingSource gets data, because ListChanged looks up
        ' its items as soon as the DataSource is assigned.
        InitContactToolStrip()
        InitMainGrid()

        ctrlContactDetailView_ = New ContactDetailView
        ctrlContactDetailView_.Dock = DockStyle.Fill


        spMain.Panel2.Controls.Add(igroup)
        igroup.Controls.Add(ctrlContactDetailView_)


        ' Initialize BindingSource
        MainBinderSource = New BindingSource
        ' Queried with CategoryID_, which is Guid.Empty unless SetGridFilter ran first.
        ContactBO_ = moDataProvider_.GetContactBO(CategoryID_)
        MainBinderSource.DataSource = ContactBO_.DataTable
        grdMain.DataSource = MainBinderSource

        ' Runs last because every binding needs both the detail view and the BindingSource created
        ' above.
        MapScreenControl()

    End Sub

    Private Sub InitMainGrid()
        ' Guarded so the grid is created and added to panelTop at most once.
        If grdMain Is Nothing Then
            grdMain = New UltraGrid
            grdMain.Dock = DockStyle.Fill
            panelTop.Controls.Add(grdMain)
            ' Sent to the back so that, with Fill docking, it takes only the space left by the
            ' other docked controls in the panel.
            grdMain.SendToBack()
            Main.InitGrid(grdMain)
        End If

    End Sub

    Private Sub InitContactToolStrip()
        ' Init Toolstrip
        ContactToolStrip_ = New ToolStrip
        With ContactToolStrip_
            .Dock = DockStyle.Top
            .BackColor = SystemColors.GradientInactiveCaption
        End With
        spMain.Panel1.Controls.Add(ContactToolStrip_)

        Dim toolstrip As ToolStripItem
        toolstrip = ContactToolStrip_.Items.Add("Add Contact", Registrar.Instance().GetImage("imgAdd"))
        toolstrip.Name = MenuAddContact

        toolstrip = ContactToolStrip_.Items.Add(MenuEditContact, Registrar.Instance().GetImage("imgEditSmall"))
        toolstrip.Name = MenuEditContact

        toolstrip = ContactToolStrip_.Items.Add(MenuRemoveContact, Registrar.Instance().GetImage("imgRemoveSmall"))
        toolstrip.Name = MenuRemoveContact

        Dim ToolStripSeparator As New ToolStripSeparator
        ContactToolStrip_.Items.Add(ToolStripSeparator)

        toolstrip = ContactToolStrip_.Items.Add("Print Labels", Registrar.Instance().GetImage("imgDocument"))
        toolstrip.Name = MenuPrintLabels

    End Sub

    ''' <summary>
    ''' Binds each detail field's Text to a column of the current BindingSource row; clearing first
    ''' matters if this runs again, since WinForms rejects a second binding of the same property.
    ''' </summary>
    Private Sub MapScreenControl()
        With ctrlContactDetailView_
            With .txtName
                .DataBindings.Clear()
                .DataBindings.Add(New Binding("Text", MainBinderSource, ColContactName))
            End With
            With .txtCompany
                .DataBindings.Clear()
                .DataBindings.Add(New Binding("Text", MainBinderSource, ColCompanyName))
            End With
            With .txtEmail
                .DataBindings.Clear()
                .DataBindings.Add(New Binding("Text", MainBinderSource, ColEmail))
            End With
            With .mskPhone
                .DataBindings.Clear()
                .DataBindings.Add("Text", MainBinderSource, ColPhone)
            End With
            With .mskFax
                .DataBindings.Clear()
                .DataBindings.Add("Text", MainBinderSource, ColFax)
            End With
            With .txtAddress1
                .DataBindings.Clear()
                .DataBindings.Add(New Binding("Text", MainBinderSource, "Address1"))
            End With
            With .txtAddress2
                .DataBindings.Clear()
                .DataBindings.Add(New Binding("Text", MainBinderSource, "Address2"))
            End With
            With .txtCity
                .DataBindings.Clear()
                .DataBindings.Add(New Binding("Text", MainBinderSource, "City"))
            End With
            With .txtState
                .DataBindings.Clear()
                .DataBindings.Add("Text", MainBinderSource, "StateID")
            End With
            With .txtZip
                .DataBindings.Clear()
                .DataBindings.Add(New Binding("Text", MainBinderSource, "Zip"))
            End With
            With .txtTaxID
                .DataBindings.Clear()
                .DataBindings.Add(New Binding("Text", MainBinderSource, "TaxID"))
            End With
            With .txtNotes
                .DataBindings.Clear()
                .DataBindings.Add(New Binding("Text", MainBinderSource, "Notes"))
            End With
        End With
    End Sub

    Private Sub grdMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.AfterRowActivate
        ' Marks the activated row as selected, so the highlight follows both clicks and keyboard
        ' moves.
        grdMain.ActiveRow.Selected = True
    End Sub

    Private Sub grdMain_DoubleClickRow(ByVal sender As Object, ByVal e As DoubleClickRowEventArgs) Handles grdMain.DoubleClickRow
        Try
            AddEditContact(MenuEditContact)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' Only the New and Edit keys act; any other key does nothing. New passes Guid.Empty as the
    ''' record ID and Edit passes the current row's ContactID. After Init returns, the form's flags
    ''' decide whether the tree is notified and the grid refreshed, and then the form is disposed.
    ''' </summary>
    Private Sub AddEditContact(ByVal Key As String)
        Dim frmEdit As EditDetail
        Select Case Key
            Case MenuAddContact
                frmEdit = New EditDetail
                frmEdit.Init(EditDetail.EditType.Contact, ContactBO_, Guid.Empty)
                With frmEdit
                    If .TreeNeedRefresh Then
                        NotifyCategoryChange()
                    End If
                    If .CallerNeedRefresh Then
                        RefreshContactGrid(.NewRecID)
                    End If
                    .Dispose()
                End With
            Case MenuEditContact
                frmEdit = New EditDetail
                frmEdit.Init(EditDetail.EditType.Contact, ContactBO_, GetCurrentContactID)
                With frmEdit
                    If .TreeNeedRefresh Then
                        NotifyCategoryChange()
                    End If
                    If .CallerNeedRefresh Then
                        RefreshContactGrid(GetCurrentContactID)
                    End If
                    .Dispose()
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Label data comes from a freshly fetched Contact object for the current filter, not from
    ''' ContactBO_. When the provider returns no rows, no dialog opens. Errors are shown here with
    ''' the cursor reset, so they do not reach the caller's handler.
    ''' </summary>
    Private Sub PrintLabels()

        Try
            Dim oContact As Contact = moDataProvider_.GetContactBO(CategoryID_)
            Dim dtAddressLabel As System.Data.DataTable = moDataProvider_.GetClientAddressLabelData(oContact.DataTable)
            If dtAddressLabel.Rows.Count > 0 Then
                Dim ucLabelForm As HUD.Print.IucTxControl = New HUD.Print.ucLabel(dtAddressLabel)
                ' Using disposes the dialog once ShowDialog returns.
                Using frm As New HUD.Print.frmTemplateTextControl(ucLabelForm)
                    frm.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            System.Windows.Forms.Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

    End Sub

#End Region

#Region " Notify "

    Private Sub NotifyCategoryChange()
        ' Dropping the cache makes the next GetCategoryDescription call reload category
        ' descriptions from the provider.
        CategoryView_ = Nothing
        RaiseEvent TreeNeedRefresh()
    End Sub

#End Region

    ''' <summary>
    ''' Gives Guid.Empty when there is no current row; returning Nothing from a Guid function also
    ''' yields Guid.Empty.
    ''' </summary>
    Private Function GetCurrentContactID() As Guid
        If Not MainBinderSource.Current Is Nothing Then
            Dim dr As DataRow = (CType(MainBinderSource.Current, DataRowView)).Row
            Dim res As Object = dr.Item("ContactID")
            If res Is Nothing Then Return Nothing Else Return CType(res, Guid)
        Else
            Return Guid.Empty
        End If

    End Function

    ''' <summary>
    ''' Shows the contacts of one category (its ID as text); an empty filter shows them all.
    ''' </summary>
    Public Sub SetGridFilter(ByVal CategoryID As String)
        ' Non-empty text that is not a valid Guid makes New Guid throw a FormatException. Before
        ' Load the ID is only stored, and Load applies it.
        CategoryID_ = If(String.IsNullOrEmpty(CategoryID), Guid.Empty, New Guid(CategoryID))
        If MainBinderSource Is Nothing Then Return
        ContactBO_ = moDataProvider_.GetContactBO(CategoryID_)
        ' Replacing the DataSource raises ListChanged, which updates the Edit and Remove buttons
        ' for the new row count.
        MainBinderSource.DataSource = ContactBO_.DataTable
    End Sub

    Private Sub RefreshContactGrid(ByVal ContactID As Guid)

    End Sub

#Region " Grid Handling "

    ''' <summary>
    ''' Hides every band-0 column, then shows only chosen ones in a fixed order: the unbound
    ''' Category column at 0, then name, company, phone, fax and email at positions 1 to 5.
    ''' </summary>
    Private Sub grdMain_InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs) Handles grdMain.InitializeLayout
        With grdMain.DisplayLayout.Bands(0).Columns
            'Hiding the values in all columns
            Dim column As UltraGridColumn
            Dim enumerator As ColumnEnumerator = .GetEnumerator()
            While enumerator.MoveNext()
                column = enumerator.Current
                column.Hidden = True
            End While

            ' Category Description Column
            With .Insert(0, ColCategoryDesc)
                .Header.Caption = ColCategoryDesc
                .Header.VisiblePosition = 0
                ' Read only, because the cell holds a description derived from CategoryID rather
                ' than stored data.
                .CellActivation = Activation.NoEdit
            End With

            ' Contact Name Column
            With .Item(ColContactName)
                .Header.Caption = "Contact Name"
                .Header.VisiblePosition = 1
                .Hidden = False
            End With

            ' Company Name Column
            With .Item(ColCompanyName)
                .Header.Caption = "Company"
                .Header.VisiblePosition = 2
                .Hidden = False
            End With

            ' Phone Column
            With .Item(ColPhone)
                .Header.Caption = ColPhone
                .Header.VisiblePosition = 3
                .Hidden = False
            End With

            ' Fax Column
            With .Item(ColFax)
                .Header.Caption = ColFax
                .Header.VisiblePosition = 4
                .Hidden = False
            End With

            ' Email Column
            With .Item(ColEmail)
                .Header.Caption = ColEmail
                .Header.VisiblePosition = 5
                .Hidden = False
            End With
        End With

    End Sub

    'Convert the CategoryID to Description
    Private Sub grdMain_InitializeRow(ByVal sender As Object, ByVal e As InitializeRowEventArgs) Handles grdMain.InitializeRow

        Dim band As UltraGridBand = grdMain.DisplayLayout.Bands(0)
        ' Acts only on a row's first initialization and only for band-0 rows, so the lookup is not
        ' repeated when a row is reinitialized.
        If Not e.ReInitialize AndAlso e.Row.Band Is band Then
            ' A CategoryID whose text is blank, such as "  " trimming to length 0, leaves the
            ' Category cell empty.
            If e.Row.Cells("CategoryID").Value.ToString.Trim.Length > 0 Then
                e.Row.Cells(ColCategoryDesc).Value = GetCategoryDescription(e.Row.Cells("CategoryID").Value.ToString)
            End If
        End If

    End Sub

    'Get the description from the CategoryID
    Private Function GetCategoryDescription(ByVal CategoryID As String) As String
        ' The view is loaded once and reused until NotifyCategoryChange clears it.
        If CategoryView_ Is Nothing Then
            CategoryView_ = moDataProvider_.GetCategoryView()
        End If
        Return CategoryView_.GetCategoryDescription(CategoryID)
    End Function

#End Region

#Region " Delete Row in Grid"

    Private Sub DeleteContact()
        ' ContactID is read before RemoveCurrent because removal moves Current to another row. A
        ' current row is required; Remove is disabled while the list is empty.
        Dim ContactID As Guid = CType((CType(MainBinderSource.Current, DataRowView)).Row.Item("ContactID"), Guid)
        With MainBinderSource
            .RemoveCurrent()
            ' EndEdit commits the removal to the data table before Update is called with the saved
            ' ID.
            .EndEdit()
        End With
        ContactBO_.Update(ContactID)
    End Sub

#End Region

#Region " Events "

    Private Sub ContactToolStrip__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContactToolStrip_.ItemClicked
        Dim ContactID As Guid
        Select Case e.ClickedItem.Name
            Case MenuAddContact, MenuEditContact
                Try
                    AddEditContact(e.ClickedItem.Name)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End Try
            Case MenuRemoveContact
                ' Button2 makes No the default answer, so pressing Enter does not delete.
                If MessageBox.Show("Are you sure you want to delete selected contact?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                    Try
                        ' The ID is captured before the delete so the Finally block still has it
                        ' after the row is gone.
                        Dim res As Object = CType(MainBinderSource.Current, DataRowView).Row.Item("ContactID")
                        ContactID = If(res Is Nothing, Nothing, CType(res, Guid))
                        DeleteContact()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Finally
                        RefreshContactGrid(ContactID)
                    End Try
                End If
            Case MenuPrintLabels
                Try
                    PrintLabels()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End Try
        End Select
    End Sub

#End Region

#Region " Binder Source "

    Private Sub MainBinderSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles MainBinderSource.ListChanged
        ' Edit and Remove are enabled only while the list has rows; Add and Print Labels are not
        ' touched here.
        ContactToolStrip_.Items(MenuEditContact).Enabled = MainBinderSource.Count > 0
        ContactToolStrip_.Items(MenuRemoveContact).Enabled = MainBinderSource.Count > 0
    End Sub

#End Region

End Class
