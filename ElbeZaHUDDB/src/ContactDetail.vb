' A Windows Forms user control that edits one contact row through a BindingSource over the contact
' business object's DataTable. Init gets the data provider, fills the state and category lists,
' points the binder at the table, picks either a fresh row or the row with the given ID, and then
' binds every field. Save checks the required fields, commits the edit, passes the row's ID to the
' business object's Update and can hand back the new ID. Cancel rolls the table back and raises
' UnloadMe when an unsaved new row disappears. The change handlers raise OnDataChanged only after
' Load has run, so binding values during Init does not count as an edit.
Imports ElbeZa.HUD.BO
Imports ElbeZa.Registrar
Imports ElbeZa.HUD.Data
Imports ElbeZa.HUD.Common
Imports System.Windows.Forms
Partial Class ContactDetail
    Inherits System.Windows.Forms.UserControl

    Public Event OnDataChanged()
    Public Event UnloadMe()

    ''' <summary>
    ''' Looked up once from the Registrar plugin lookup and kept for later Init calls. Both combo
    ''' loaders read from it.
    ''' </summary>
    Dim moDataProvider_ As IDataProvider
    Dim ContactBO_ As Contact
    ''' <summary>
    ''' Fetched lazily and shared with the EditCategory dialog, so that dialog works on the same
    ''' object that feeds cboCategory.
    ''' </summary>
    Dim CategoryBO_ As Category
    Private WithEvents MainBinderSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The ID given to Init. Guid.Empty means the control was opened for a new contact, and Save
    ''' checks this to decide whether to report the generated ID.
    ''' </summary>
    Dim ContactID_ As Guid

    ''' <summary>
    ''' Stays False until the Load event, which keeps the TextChanged and SelectedIndexChanged
    ''' handlers quiet while Init fills the bound controls.
    ''' </summary>
    Dim mbLoaded As Boolean = False
    ''' <summary>
    ''' Copied from the category dialog after it closes, so the caller can tell whether category
    ''' data was changed.
    ''' </summary>
    Dim mbContactCategoryNeedRefresh As Boolean

    Public ReadOnly Property ContactCategoryNeedRefresh() As Boolean
        Get
            Return mbContactCategoryNeedRefresh
        End Get
    End Property

    ''' <summary>
    ''' Must run before Save or Cancel, because both use MainBinderSource. The combos are filled
    ''' before MapScreenControl so their SelectedValue bindings find a list with ValueMember already
    ''' set.
    ''' </summary>
    Public Sub Init(ByVal ContactBO As Contact, ByVal ContactID As Guid)
        ContactID_ = ContactID
        ContactBO_ = ContactBO
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider")
        End If

        LoadStateCombo()
        LoadCategoryCombo()
        ' Kept across repeated Init calls. Only its DataSource is swapped, and MapScreenControl
        ' clears the old bindings.
        If MainBinderSource Is Nothing Then
            MainBinderSource = New BindingSource
        End If
        MainBinderSource.DataSource = ContactBO_.DataTable
        ' Guid.Empty starts a new contact row and shows it (Mono's AddNew leaves the position on
        ' the first row); any other ID moves to the row whose ContactID matches.
        If ContactID = Guid.Empty Then
            MainBinderSource.Position = MainBinderSource.IndexOf(MainBinderSource.AddNew())
        Else
            MainBinderSource.Position = MainBinderSource.Find("ContactID", ContactID)
        End If
        MapScreenControl()
    End Sub
    ''' <summary>
    ''' Reverts every pending change in the contact table, not only the current row.
    ''' </summary>
    Public Sub Cancel()
        Try
            Dim IsNewRow As Boolean = False
            If Not MainBinderSource Is Nothing AndAlso Not MainBinderSource.Current Is Nothing Then
                ' The state must be read before RejectChanges. After that call an Added row is
                ' gone from the table, and its state can no longer be checked.
                Select Case (CType(MainBinderSource.Current, DataRowView)).Row.RowState
                    Case DataRowState.Added, DataRowState.Detached
                        IsNewRow = True
                End Select
                MainBinderSource.CurrencyManager.CancelCurrentEdit()
                '-> CancelCurrentEdit does not cancel the edit of 
                '       the current DataRowView object
                ContactBO_.DataTable.RejectChanges()
                If IsNewRow AndAlso MainBinderSource.Current Is Nothing Then
                    '-> The current row has been rejected and is 
                    '       removed from the DataView object
                    '-> MainBinderSource.CurrencyManager.CancelCurrentEdit
                    '       has removed the invalid row from the binding collection
                    RaiseEvent UnloadMe()
                End If
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' NewContactID is written only when the control was opened with Guid.Empty and a current row
    ''' still exists. Otherwise the caller's value is left as it was.
    ''' </summary>
    Public Sub Save(ByRef NewContactID As Guid, ByVal NewAfterSave As Boolean)
        ' Only one of the two fields is required. For example, an empty name with company "Acme"
        ' passes, but both empty throws.
        If String.IsNullOrEmpty(txtName.Text) AndAlso String.IsNullOrEmpty(txtCompany.Text) Then
            Throw New Exception("Name or Company is required to save contact.")
        End If
        ' SelectedIndex -1 means no category is chosen, because the combo lists
        ' CategoryBO_.DataTable rows.
        If cboCategory.SelectedIndex = -1 Then
            Throw New Exception("Category is required to save contact.")
        End If
        ' Read from the row before EndCurrentEdit and Update, so Update receives the ID of the row
        ' being saved.
        Dim CurrentContactID As Guid = CType(MainBinderSource.Current, DataRowView).Row("ContactID")
        MainBinderSource.CurrencyManager.EndCurrentEdit()
        ContactBO_.Update(CurrentContactID)
        If ContactID_ = Guid.Empty AndAlso (Not MainBinderSource.Current Is Nothing) Then
            NewContactID = CType(MainBinderSource.Current, DataRowView).Row("ContactID")
        End If
        ' Appends a blank row for the next entry. The existing bindings follow it without another
        ' Init.
        If NewAfterSave Then
            MainBinderSource.AddNew()
        End If
    End Sub

    ''' <summary>
    ''' Display and value both use StateID, so the combo shows the same code that is stored in the
    ''' contact's StateID column.
    ''' </summary>
    Private Sub LoadStateCombo()

        With cboState

            .DataSource = moDataProvider_.GetAllStatesView.DataTable
            .DisplayMember = "StateID"
            .ValueMember = "StateID"

        End With

    End Sub

    ''' <summary>
    ''' Reuses CategoryBO_ when it already exists, so later Init calls rebind the same object the
    ''' category dialog edits.
    ''' </summary>
    Private Sub LoadCategoryCombo()

        If CategoryBO_ Is Nothing Then
            CategoryBO_ = moDataProvider_.GetCategoryBO
        End If
        With cboCategory

            .DataSource = CategoryBO_.DataTable
            .DisplayMember = "Description"
            .ValueMember = "CategoryID"

        End With

    End Sub

    ''' <summary>
    ''' Each control's bindings are cleared first. Adding a second binding to the same property
    ''' throws, and Init may run more than once on one control.
    ''' </summary>
    Private Sub MapScreenControl()
        With Me.txtName
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "ContactName"))
        End With
        With Me.txtCompany
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "CompanyName"))
        End With
        With Me.txtEmail
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "Email"))
        End With
        With Me.txtPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", MainBinderSource, "Phone")
        End With
        With Me.txtFax
            .DataBindings.Clear()
            .DataBindings.Add("Text", MainBinderSource, "Fax")
        End With
        With Me.txtCell
            .DataBindings.Clear()
            .DataBindings.Add("Text", MainBinderSource, "Cell")
        End With
        With Me.txtAddress1
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "Address1"))
        End With
        With Me.txtAddress2
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "Address2"))
        End With
        With Me.txtCity
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "City"))
        End With
        ' Binds SelectedValue, not Text, so the row stores the StateID key. This needs ValueMember
        ' to be set first in LoadStateCombo.
        With Me.cboState
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", MainBinderSource, "StateID")
        End With
        With Me.txtZip
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "Zip"))
        End With
        ' Binds the row's CategoryID to the combo's ValueMember. Save relies on SelectedIndex here
        ' to reject a missing category.
        With Me.cboCategory
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", MainBinderSource, "CategoryID")
        End With
        With Me.txtTaxID
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "TaxID"))
        End With
        With Me.txtNotes
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "Notes"))
        End With

    End Sub

    ''' <summary>
    ''' From here on, edits and row moves raise OnDataChanged.
    ''' </summary>
    Private Sub ContactDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mbLoaded = True
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    ''' <summary>
    ''' One handler covers company, fax, phone and cell, with the same Load guard as the others.
    ''' </summary>
    Private Sub txtCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged, txtFax.TextChanged, txtPhone.TextChanged, txtCell.TextChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    Private Sub mskPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    Private Sub mskFax_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    Private Sub txtEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmail.TextChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    Private Sub txtTaxID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTaxID.TextChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    Private Sub txtAddress1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress1.TextChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    Private Sub txtAddress2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddress2.TextChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    Private Sub txtCity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCity.TextChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    ''' <summary>
    ''' After load this also fires when the binder moves to another row or a new row, not only on
    ''' user picks.
    ''' </summary>
    Private Sub cboState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboState.SelectedIndexChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    Private Sub txtZip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZip.TextChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    ''' <summary>
    ''' As with cboState, moving between rows changes the selection and raises OnDataChanged.
    ''' </summary>
    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        If mbLoaded Then
            RaiseEvent OnDataChanged()
        End If
    End Sub

    ''' <summary>
    ''' The dialog receives the shared CategoryBO_, so its edits show up in cboCategory's data
    ''' source. The refresh flag is read after the modal dialog closes.
    ''' </summary>
    Private Sub btnCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCategory.Click
        Dim ECat As EditCategory = Nothing

        ECat = New EditCategory(CategoryBO_)
        With ECat
            .ShowDialog()
            mbContactCategoryNeedRefresh = .CallerNeedRefresh
        End With
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        ECat.Dispose()
    End Sub

End Class
