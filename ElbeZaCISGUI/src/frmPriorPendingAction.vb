' Edits one prior pending action detail at a time, with Prev and Next toolbar buttons that step
' through the case's prior pending actions list. The caller must call init after the constructor,
' because init gets the data provider and binds a BindingSource to the list's data view. In edit
' mode, init moves to the row matching the passed detail and rebuilds the detail from that row.
' Otherwise it moves to the last row and keeps the passed detail. The screen controls are then
' bound to the detail. Before a move or a close, a changed detail can be saved; SaveChanges writes
' it through the list and sets CallerNeedRefresh.
Imports ElbeZa.CIS.BO

Public Class frmPriorPendingAction

    Const mnuPrev As String = "TPrev"
    Const mnuNext As String = "TNext"

    Private WithEvents tsToolStrip_ As ToolStrip

    Private bindingSource_ As BindingSource = Nothing
    Private m_bDataChanged As Boolean = False
    Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider
    Private CaseManager_ As ElbeZa.CIS.BO.CaseManager
    Private PriorPendingActionBO_ As ElbeZa.CIS.BO.PriorPendingActions
    Private PriorPendingActionDetailBO_ As ElbeZa.CIS.BO.PriorPendingActionDetail
    Private mbNeedRefresh As Boolean
    Private CountyDT_ As DataTable


    ''' <summary>
    ''' The passed detail stays bound until edit-mode init or navigation replaces it with one built
    ''' from a row.
    ''' </summary>
    Public Sub New(ByVal BO As ElbeZa.CIS.BO.PriorPendingActionDetail)
        MyBase.New()
        InitializeComponent()
        bindingSource_ = New BindingSource()
        PriorPendingActionDetailBO_ = BO
        InitControls()
    End Sub

    ''' <summary>
    ''' Becomes True once SaveChanges has written a changed detail, and nothing in this form resets
    ''' it.
    ''' </summary>
    ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return mbNeedRefresh
        End Get
    End Property
    Public Sub init(ByVal bEdit As Boolean)
        ' The provider and case manager are fetched from the registrar only on the first init, and
        ' later calls reuse them.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = DirectCast(Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), Data.IDataProvider)
            CaseManager_ = moDataProvider_.CaseManager
        End If

        ' Disposes any earlier BindingSource, including the one from the constructor, so repeated
        ' init calls start from a fresh binding.
        If Not bindingSource_ Is Nothing Then
            bindingSource_.Dispose()
            bindingSource_ = Nothing
        End If

        bindingSource_ = New BindingSource()


        PriorPendingActionBO_ = CaseManager_.PriorPendingActionsSummary.PriorPendingActions
        bindingSource_.DataSource = PriorPendingActionBO_.GetDataView()


        If bEdit Then
            ' Edit mode moves to the row whose PriorPendingActionID matches the passed detail,
            ' then replaces the detail with one read from that row.
            bindingSource_.Position = GetPosition(PriorPendingActionDetailBO_.PriorPendingActionID)

            Dim dr As DataRow = GetCurrentRow()
            UpdateChildBO(dr)
        Else
            ' New mode only moves to the last row, and the detail passed to the constructor stays
            ' the bound object.
            bindingSource_.MoveLast()
        End If

        MapScreenControls()

    End Sub
    Private Sub InitControls()
        pnlMain.Controls.Clear()
        Me.tsToolStrip_ = New ToolStrip
        Me.InitToolStrip()
        pnlMain.Controls.Add(tsToolStrip_)

    End Sub
    Private Sub InitToolStrip()
        Dim itm As ToolStripItem
        itm = tsToolStrip_.Items.Add("Prev", Registrar.Instance().GetImage("imgPrev"))
        itm.Name = mnuPrev
        itm = tsToolStrip_.Items.Add("Next", Registrar.Instance().GetImage("imgNext"))
        itm.Name = mnuNext

    End Sub

    ''' <summary>
    ''' BindingSource.Find returns the index of the first matching row, or -1 when no row matches.
    ''' </summary>
    Private Function GetPosition(ByVal PriorPendingActionID As Guid) As Integer
        Dim nPos As Integer = 0
        nPos = Me.bindingSource_.Find("PriorPendingActionID", PriorPendingActionID)
        Return nPos
    End Function

    ''' <summary>
    ''' If the save throws, the message is shown and the form stays open; Close runs only after
    ''' SaveChanges succeeds.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            SaveChanges()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub tsToolStrip__ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsToolStrip_.ItemClicked


        Dim dr As DataRow

        Select Case e.ClickedItem.Name
            Case mnuPrev
                ' goAhead runs before the move so a pending change is saved, discarded or the move
                ' is cancelled. The detail is then rebuilt from the new current row and the
                ' controls are rebound to it.
                If goAhead() Then
                    bindingSource_.MovePrevious()

                    dr = GetCurrentRow()
                    UpdateChildBO(dr)
                    MapScreenControls()
                End If


            Case mnuNext
                If goAhead() Then
                    bindingSource_.MoveNext()

                    dr = GetCurrentRow()
                    UpdateChildBO(dr)
                    MapScreenControls()
                End If
        End Select

    End Sub

    Private Sub UpdateChildBO(ByVal dr As DataRow)
        If dr Is Nothing Then
            Exit Sub
        End If
        ' Each call creates a new detail object, so the controls stay bound to the old one until
        ' MapScreenControls runs.
        PriorPendingActionDetailBO_ = New PriorPendingActionDetail(dr("PriorPendingActionID"))

        With PriorPendingActionDetailBO_
            Try
                ' LoadingData stays True while the columns are copied and is reset in Finally even
                ' if a read fails; the exception is rethrown.
                .LoadingData = True
                .DocketNumber = dr("docketNumber")
                .County = dr("county")
                .State = dr("State")
                .Disposition = dr("disposition")
            Catch ex As Exception
                Throw
            Finally
                .LoadingData = False
            End Try
        End With

    End Sub

    ''' <summary>
    ''' Returns Nothing when there is no current row, for example in an empty view, and
    ''' UpdateChildBO then keeps the existing detail.
    ''' </summary>
    Private Function GetCurrentRow() As DataRow
        If Not bindingSource_.Current Is Nothing Then
            Return DirectCast(bindingSource_.Current, DataRowView).Row
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns False when the user picks Cancel or the save fails. An unchanged detail returns True.
    ''' </summary>
    Private Function goAhead()
        If PriorPendingActionDetailBO_.IsDataChanged Then
            Try
                ' If he wants to save the changes then update the database else
                ' nothing will happen
                Dim res As DialogResult = MessageBox.Show( _
                     "Do you want to save the changes ?" _
                     , "Save", _
                     MessageBoxButtons.YesNoCancel)

                If res = DialogResult.Yes Then
                    SaveChanges()
                    Return True
                ElseIf res = DialogResult.No Then
                    ' On No, pending edits on the current BindingSource row are cancelled, and the
                    ' unsaved detail is dropped when navigation rebuilds it.
                    bindingSource_.CurrencyManager.CancelCurrentEdit()

                    Return True
                ElseIf res = DialogResult.Cancel Then
                    Return False
                End If
            Catch ex As Exception
                ' A failed save returns False, so navigation stays on the current row with the
                ' change flag still set.
                MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK)
                Return False
            Finally

            End Try
        End If
        Return True
    End Function


    ''' <summary>
    ''' Offers a Yes/No save with No as the default, and the change flag is cleared whatever the
    ''' answer.
    ''' </summary>
    Private Sub AskForSaveCurrentChanges()

        If Me.PriorPendingActionDetailBO_.IsDataChanged Then

            If MessageBox.Show( _
                "Do you want to save changes before closing?", _
                "Save Changes", _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2) = DialogResult.Yes Then

                Me.SaveChanges()
            End If

        End If

        PriorPendingActionDetailBO_.IsDataChanged = False

    End Sub
    ''' <summary>
    ''' Only a changed detail is written: first into the list's cache, then Update on the list. If
    ''' either call throws, the exception reaches the caller with the flag still set.
    ''' </summary>
    Private Sub SaveChanges()

        If Me.PriorPendingActionDetailBO_.IsDataChanged Then
            mbNeedRefresh = True
            Me.PriorPendingActionBO_.SaveToCache(Me.PriorPendingActionDetailBO_)
            Me.PriorPendingActionBO_.Update()
            PriorPendingActionDetailBO_.IsDataChanged = False
        End If

    End Sub


    ''' <summary>
    ''' The county table is fetched and bound only once. If GetCountyList returns Nothing, the next
    ''' call tries again.
    ''' </summary>
    Private Sub LoadCountyCombo()
        If CountyDT_ Is Nothing Then
            CountyDT_ = moDataProvider_.GetCountyList()
            If Not CountyDT_ Is Nothing Then
                With cboCounty
                    .DataSource = CountyDT_
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With
            End If
        End If

    End Sub
    ''' <summary>
    ''' Bindings are cleared and added again on each call because the detail object may have been
    ''' replaced since the last binding.
    ''' </summary>
    Private Sub MapScreenControls()
        LoadCountyCombo()

        With txtDocketNumber
            .DataBindings.Clear()
            .DataBindings.Add("Text", PriorPendingActionDetailBO_, "DocketNumber")
        End With
        With cboCounty
            .DataBindings.Clear()
            ' County writes back on every selection change, while the text boxes use the default
            ' update mode.
            .DataBindings.Add("SelectedValue", PriorPendingActionDetailBO_, _
                "County", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With txtState
            .DataBindings.Clear()
            .DataBindings.Add("Text", PriorPendingActionDetailBO_, "State")
        End With
        With txtDisposition
            .DataBindings.Clear()
            .DataBindings.Add("Text", PriorPendingActionDetailBO_, "Disposition")
        End With

        m_bDataChanged = False
        ' Clearing the flag after binding makes a freshly loaded detail start unchanged, so
        ' goAhead does not prompt until the user edits.
        PriorPendingActionDetailBO_.IsDataChanged = False
    End Sub

End Class
