''' <summary>
''' Shows contacts in an UltraGrid bound through a BindingSource to the DataTable of a Contact
''' business object from the data provider. The grid is filled only when the provider reports the
''' user server as available. Most source columns are hidden, and an added Category column is filled
''' per row from a lazily fetched CategoryView. The BindingSource's current position is what
''' GetCurrentContactRow and GetCurrentContactID read.
''' </summary>
Public Class ucContacts

#Region " Private Members "
  Private moDataProvider_ As ElbeZa.HUD.Data.IDataProvider
  Private WithEvents grdMain As Infragistics.Win.UltraWinGrid.UltraGrid
  Private ContactBO_ As ElbeZa.HUD.BO.Contact
  ''' <summary>
  ''' Fetched on the first category lookup and reused for every row after that.
  ''' </summary>
  Private CategoryView_ As ElbeZa.HUD.BO.CategoryView

  ''' <summary>
  ''' Key of the column added in InitializeLayout. It is filled from CategoryID, not from the data
  ''' source.
  ''' </summary>
  Private Const ColCategoryDesc As String = "Category"
  Private Const ColContactName As String = "ContactName"
  Private Const ColCompanyName As String = "CompanyName"
  Private Const ColAddress1 As String = "Address1"
  Private Const ColCity As String = "City"
  Private Const ColStateID As String = "StateID"
  Private Const ColZip As String = "Zip"

  Private searchHelper_ As ElbeZa.WinGridKeyboardSearchHelper
  Private WithEvents MainBinderSource As BindingSource
#End Region

#Region " Constructor "
  Public Sub New()
    InitializeComponent()
  End Sub
#End Region

#Region " Form Control Events "
  Private Sub ucContacts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    If moDataProvider_ Is Nothing Then
      moDataProvider_ = ElbeZa.Registrar.Instance.GetPlugin("ElbeZa.HUD.Data.DataProvider")
    End If

    InitMainGrid()
    ' The BindingSource is created even when the server is unavailable. With no data source its
    ' Current stays Nothing, and the getters below handle that.
    MainBinderSource = New BindingSource

    If moDataProvider_.IsUserServerAvailable Then

      ' The contact object is requested with Guid.Empty, and its DataTable becomes the grid's data
      ' through the BindingSource.
      ContactBO_ = moDataProvider_.GetContactBO(Guid.Empty)
      MainBinderSource.DataSource = ContactBO_.DataTable
      ' Binding through MainBinderSource lets the grid and the getters share one current position.
      grdMain.DataSource = MainBinderSource
      searchHelper_ = New ElbeZa.WinGridKeyboardSearchHelper(grdMain)
      ResetClientGridSort()

    End If

  End Sub


#End Region

#Region " Public Methods "
  ''' <summary>
  ''' Returns the DataRow under the current position, or Nothing when no row is current.
  ''' </summary>
  Public Function GetCurrentContactRow() As DataRow
    If Not MainBinderSource.Current Is Nothing Then

      Return CType(MainBinderSource.Current, DataRowView).Row
    End If
    Return Nothing
  End Function
#End Region

#Region " Private Methods "

  ''' <summary>
  ''' A default sort is applied only when the user has not sorted. It sorts by Category ascending
  ''' and activates the first row if there is one.
  ''' </summary>
  Private Sub ResetClientGridSort()
    If grdMain.DisplayLayout.Bands(0).SortedColumns.Count = 0 Then
      grdMain.DisplayLayout.Bands(0).Columns(ColCategoryDesc).SortIndicator = Infragistics.Win.UltraWinGrid.SortIndicator.Ascending
      If grdMain.Rows.Count > 0 Then
        grdMain.ActiveRow = grdMain.Rows(0)
      End If
    End If
  End Sub

  ''' <summary>
  ''' The grid is created only once. SendToBack keeps it docking last so it fills the remaining
  ''' space.
  ''' </summary>
  Private Sub InitMainGrid()
    If grdMain Is Nothing Then
      grdMain = New Infragistics.Win.UltraWinGrid.UltraGrid
      grdMain.Dock = DockStyle.Fill
      Me.Controls.Add(grdMain)
      grdMain.SendToBack()
      InitGrid(grdMain)
    End If

  End Sub

  Private Sub grdMain_AfterRowActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMain.AfterRowActivate
    ' Activating a row also selects it, so the highlight follows the keyboard and the mouse.
    grdMain.ActiveRow.Selected = True
  End Sub

  Private Sub grdMain_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdMain.InitializeLayout
    With grdMain.DisplayLayout.Bands(0).Columns
      Dim clm As Infragistics.Win.UltraWinGrid.UltraGridColumn
      ' Every column is hidden first. Then only the six listed ones are shown, with captions and
      ' positions 0 to 5.
      Dim Enum_ As Infragistics.Win.UltraWinGrid.ColumnEnumerator = .GetEnumerator
      While Enum_.MoveNext
        clm = Enum_.Current
        clm.Hidden = True
      End While

      With .Item(ColContactName)
        .Header.Caption = "Contact Name"
        .Header.VisiblePosition = 0
        .Hidden = False
      End With
      With .Item(ColCompanyName)
        .Header.Caption = "Company"
        .Header.VisiblePosition = 1
        .Hidden = False
      End With
      With .Item(ColAddress1)
        .Header.Caption = "Address"
        .Header.VisiblePosition = 2
        .Hidden = False
      End With
      With .Item(ColCity)
        .Header.Caption = ColCity
        .Header.VisiblePosition = 3
        .Hidden = False
      End With
      With .Item(ColStateID)
        .Header.Caption = "State"
        .Header.VisiblePosition = 4
        .Hidden = False
      End With
      With .Item(ColZip)
        .Header.Caption = ColZip
        .Header.VisiblePosition = 5
        .Hidden = False
      End With
      ' Category is inserted as an extra column at position 6 and set to NoEdit, because its value
      ' is derived, not stored.
      With .Insert(6, ColCategoryDesc)
        .Header.Caption = ColCategoryDesc
        .Header.VisiblePosition = 6
        .CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
      End With
    End With
  End Sub

  Private Sub grdMain_InitializeRow(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdMain.InitializeRow
    Dim band As Infragistics.Win.UltraWinGrid.UltraGridBand = grdMain.DisplayLayout.Bands(0)

    ' The description is filled only on a row's first initialization, only for band 0, and only
    ' when CategoryID is not blank. For example, a CategoryID of "  " trims to length 0, so the
    ' cell stays empty.
    If e.ReInitialize = False Then
      If e.Row.Band Is band Then
        If e.Row.Cells("CategoryID").Value.ToString.Trim.Length > 0 Then
          e.Row.Cells(ColCategoryDesc).Value = GetCategoryDescription(e.Row.Cells("CategoryID").Value.ToString)
        End If
      End If
    End If
  End Sub

  Private Function GetCategoryDescription(ByVal CategoryID As String) As String
    If CategoryView_ Is Nothing Then
      CategoryView_ = moDataProvider_.GetCategoryView
    End If

    Return CategoryView_.GetCategoryDescription(CategoryID)


  End Function

  ''' <summary>
  ''' Returns Guid.Empty when no row is current. In Visual Basic, returning Nothing from a Guid
  ''' function also yields Guid.Empty.
  ''' </summary>
  Private Function GetCurrentContactID() As Guid
    If Not MainBinderSource.Current Is Nothing Then

      Dim SelRow As DataRow = CType(MainBinderSource.Current, DataRowView).Row

      Dim value As Object
      value = SelRow.Item("ContactID")

      If value Is Nothing Then
        Return Nothing
      Else
        Return CType(value, Guid)
      End If

    End If
    Return Guid.Empty
  End Function

#End Region

End Class
