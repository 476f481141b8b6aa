''' <summary>
''' Edits one row of a grpLinkedDocs business object, either adding a new row or changing an
''' existing one picked by its LinkedDocID. Init is expected to run before the form is shown, since
''' Load reads the ID it stores and the Browse button uses the data provider it fetches. Init binds
''' a BindingSource to the object's data table, selects or adds the row, and ties the date and text
''' controls to its columns. Change events set a dirty flag. Save and Cancel use that flag to decide
''' whether to validate, commit the edit and call Update, or cancel the pending row edit. After the
''' form closes, callers read CallerNeedRefresh and, for added rows, NewRecID.
''' </summary>
Public Class frmLinkedDocsDetail
    Private moDataProvider_ As ElbeZa.HUD.Data.IDataProvider

    Private LinkedDocsBO_ As ElbeZa.HUD.BO.grpLinkedDocs
    Private WithEvents MainBinderSource As BindingSource

    ''' <summary>
    ''' Guid.Empty means add mode; Load, Init and SaveChanges all branch on this value.
    ''' </summary>
    Private LinkedDocID_ As Guid

    ''' <summary>
    ''' Stays False until Load runs, so the change handlers ignore any text changes raised before
    ''' that.
    ''' </summary>
    Private mbLoaded As Boolean = False
    Private mNewLinkedDocsID As Guid = Guid.Empty
    Private mbNewLinkedDocs As Boolean
    Private mNewRecID As Guid = Guid.Empty
    Private mbDataChanged As Boolean
    ''' <summary>
    ''' Set just before the commit in SaveChanges, so it stays True even if Update then throws.
    ''' </summary>
    Private mbCallerNeedRefresh As Boolean

    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbCallerNeedRefresh
        End Get
    End Property

    Public ReadOnly Property NewRecID() As Guid
        Get
            Return mNewRecID
        End Get
    End Property

    Private Sub frmLinkedDocsDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mbLoaded = True

        If LinkedDocID_ = Guid.Empty Then
            Me.Text = "Add LinkedDoc"
        Else
            Me.Text = "Edit LinkedDoc"
        End If
    End Sub

    Public Sub New()

        ' This call is required by designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ' This subroutine initializes and fills the data controls on the form
    Public Sub Init(ByVal LinkedDocsBO As ElbeZa.HUD.BO.grpLinkedDocs, ByVal LinkedDocID As Guid)

        Try
            LinkedDocID_ = LinkedDocID

            LinkedDocsBO_ = LinkedDocsBO

            ' The provider is fetched only once and is reused if Init is called again.
            If moDataProvider_ Is Nothing Then
                moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider")
            End If

            If MainBinderSource Is Nothing Then
                MainBinderSource = New BindingSource
            End If

            MainBinderSource.DataSource = LinkedDocsBO.GetDataTable


            ' In add mode, AddNew appends a blank row and makes it current, so the bound controls
            ' edit that new row.
            If LinkedDocID = Guid.Empty Then
                MainBinderSource.AddNew()
                Dim oRow As DataRow = DirectCast(MainBinderSource.Current, System.Data.DataRowView).Row
            Else
                ' Find searches the LinkedDocID column for the given ID, and the row it finds
                ' becomes the current one.
                MainBinderSource.Position = MainBinderSource.Find("LinkedDocID", LinkedDocID)
            End If
            MapScreenControl()
        Catch ex As Exception
            If MainBinderSource IsNot Nothing Then
                Me.CancelChanges()
            End If
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Each control's bindings are cleared before it is bound again, so a repeated Init does not
    ''' add a second Text binding to the same control.
    ''' </summary>
    Private Sub MapScreenControl()

        With dtDate
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "Date"))
        End With

        With txtName
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "Name"))
        End With

        With txtOwner
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "Owner"))
        End With

        With txtDescription
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", MainBinderSource, "Description"))
        End With


        With txtLocation
            .DataBindings.Clear()
            ' The Location box maps to the Path column, which ValidateData checks as a file on
            ' disk.
            .DataBindings.Add(New Binding("Text", MainBinderSource, "Path"))
        End With
    End Sub

    Private Sub CancelChanges()

        ' The date control's binding is removed before the cancel, so that control is no longer
        ' tied to the row being rolled back.
        If Not MainBinderSource.Current Is Nothing Then
            With dtDate
                .DataBindings.Clear()
            End With
            MainBinderSource.CurrencyManager.CancelCurrentEdit()
        End If
    End Sub

    Private Sub SaveChanges()

        ' With no change, nothing is written and CallerNeedRefresh keeps its value.
        If mbDataChanged Then
            ' ValidateData throws instead of returning False, so its message reaches the button
            ' handler that called this method.
            If Not ValidateData() Then Exit Sub

            'set Calling form Refresh flag
            mbCallerNeedRefresh = True

            ' EndCurrentEdit pushes the bound values into the DataRow before Update persists the
            ' table.
            MainBinderSource.CurrencyManager.EndCurrentEdit()
            LinkedDocsBO_.Update()

            If LinkedDocID_ = Guid.Empty Then
                ' The ID is read after Update, so it is whatever value the new row holds once it
                ' has been saved.
                mNewRecID = DirectCast(MainBinderSource.Current, DataRowView).Row.Item("LinkedDocID")
            End If
        End If
    End Sub

    Private Function ValidateData() As Boolean
        Dim fileDoc As String = txtLocation.Text.Trim
        If txtName.Text.Length = 0 Then
            Throw New Exception("Name is Required.")
        End If
        If fileDoc.Length = 0 Then
            Throw New Exception("Path is Required.")
        End If
        ' File.Exists also returns False for a directory or for a path it cannot access, so a
        ' folder path fails here.
        If Not System.IO.File.Exists(fileDoc) Then
            Throw New Exception(fileDoc & " File not found.")
        End If


        Return True


    End Function

    Private Sub AskForSaveCurrentChanges()
        If mbDataChanged Then
            If MessageBox.Show("Do you want to save changes before closing?", _
                                "Save Changes", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Me.SaveChanges()
            Else
                Me.CancelChanges()
            End If
            ' The flag is cleared only when SaveChanges did not throw; a validation error skips
            ' this line.
            mbDataChanged = False
        Else
            Me.CancelChanges()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            AskForSaveCurrentChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' If validation or Update throws, Close is skipped and the message is shown, so the
            ' form stays open for the user to correct the fields.
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the change handlers below it only mark the form as dirty; checking happens
    ''' later in ValidateData.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If mbLoaded Then
            mbDataChanged = True
        End If
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If mbLoaded Then
            mbDataChanged = True
        End If
    End Sub

    Private Sub txtOwner_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOwner.TextChanged
        If mbLoaded Then
            mbDataChanged = True
        End If
    End Sub

    Private Sub txtLocation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocation.TextChanged
        If mbLoaded Then
            mbDataChanged = True
        End If
    End Sub

    Private Sub dtDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtDate.ValueChanged
        If mbLoaded Then
            mbDataChanged = True
        End If
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Dim OpenFileDialog1 As New OpenFileDialog
        Dim result As DialogResult

        With OpenFileDialog1
            ' The start folder comes from the case manager's default settings, so Init must
            ' already have set moDataProvider_.
            .InitialDirectory = moDataProvider_.CaseManager().DefaultSettingsBO.DefaultHudFilesFolder
            .Filter = "All Files (*.*)|*.*"
            .RestoreDirectory = True
            .Title = "Select LinkedDoc file"
            .CheckFileExists = True
            result = .ShowDialog()
            If result = DialogResult.OK Then
                txtLocation.Text = .FileName
                ' The box never takes focus, so its binding is written here rather than on leaving it.
                txtLocation.DataBindings("Text").WriteValue()
            End If
        End With
    End Sub
End Class
