' A user control that shows and edits the case details of one spousal worksheet: the parties'
' names, the petitioner, court, county and attorney choices, the case numbers, the number of
' children, notes, the worksheet name, a default flag, and a grid of worksheet alerts. The
' constructor gets the data provider from the registrar and fills the lookup combos.
' RefreshControl must then be called to bind the controls, because CaseManager_, GeneralInfoBO_
' and the party info objects stay Nothing until it runs. Events from the worksheet, its basic info
' and its child support object re-bind controls or re-read their bindings, so the page follows
' changes made on other pages.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.GUI.Controls
Imports ElbeZa.SupportNY.Data
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.GUI.Forms
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Namespace Controls
Public Class ucWsCaseInfo
    ''' <summary>
    ''' Set from the data provider in MapScreenControls and used by the plaintiff details button, so
    ''' it is Nothing until RefreshControl has run.
    ''' </summary>
    Dim CaseManager_ As BO.CaseManager
    '///Data Provider Reference
    Private moDataProvider_ As IDataProvider
    '///Warning Grid 
    Private WithEvents grdWarnings_ As Infragistics.Win.UltraWinGrid.UltraGrid
    '///BO Object for holding warnings
    Private WithEvents WarningBO_ As BO.SpousalWarningData
    '///BindingSource for warning grid
    Private WithEvents WarningDataBinder_ As BindingSource
    '///DataTables for the combos 
    Private CourtDT_ As DataTable
    Private CountyDT_ As DataTable
    Private AttForDT_ As DataTable
    Private PetitionerDT_ As DataTable
    '///// Business Objects for the Data control bindings 
    Private WithEvents GeneralInfoBO_ As BO.GeneralInfo
    '///// Current Worksheet 
    Private WithEvents WorkSheetBO_ As BO.SpousalWS
    '///// Basic Info for the current worksheet
    Private WithEvents BasicInfoBO_ As BO.BasicInfo
    Private WithEvents ChildSupportBO_ As BO.ChildSupport
    ''////Husband /wife  Info 
    Private WithEvents HusbandBO_ As BO.Party
    Private WithEvents WifeBO_ As BO.Party
    Private WifeInfoBO_ As BO.WifeInfo
    Private HusbandInfoBO_ As BO.HusbandInfo
    ''' <summary>
    ''' The combos are filled here, before any binding exists, so the SelectedValue bindings added
    ''' later find their lists. Assigning the WithEvents field hooks the worksheet's
    ''' AlertNeedRefresh handler.
    ''' </summary>
    Public Sub New(ByVal WorksheetBO As BO.SpousalWS)
        InitializeComponent()
        '/// Get a reference to the data provider  
        If moDataProvider_ Is Nothing Then
            ' The field is always Nothing in a new instance. The plugin is looked up by name, and
            ' CType throws if the object returned does not implement IDataProvider.
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
        End If
        InitWarningGrid()
        WorkSheetBO_ = WorksheetBO
        LoadCourtCombo()
        LoadCountyCombo()
        LoadPetitionerIsCombo()
        LoadAttorneyForCombo()

    End Sub

    ''' <summary>
    ''' Can be called again at any time, because every mapping step clears a control's bindings
    ''' before adding new ones.
    ''' </summary>
    Public Sub RefreshControl()
        '/// Refresh the Ctrl with the latest
        '//Map the controls from the Worksheet Data
        MapScreenControls()
    End Sub

#Region "Warning Grid"
    ''' <summary>
    ''' Rebuilds the alert grid from scratch, removing any grid that is already in the panel.
    ''' </summary>
    Private Sub InitWarningGrid()
        ' Remove the existing warning grid 
        If pnlWarning_.Controls.Contains(grdWarnings_) Then
            pnlWarning_.Controls.Remove(grdWarnings_)
        End If
        ' Assigning a new grid to the WithEvents field attaches the InitializeLayout and
        ' InitializeRow handlers to it before any data source is set.
        grdWarnings_ = New Infragistics.Win.UltraWinGrid.UltraGrid()
        InitReadOnlyGrid(grdWarnings_)
        pnlWarning_.Controls.Add(grdWarnings_)
        With grdWarnings_
            .DisplayLayout.AutoFitStyle = AutoFitStyle.ExtendLastColumn
            .DisplayLayout.Override.WrapHeaderText = DefaultableBoolean.True
            .DisplayLayout.Override.HeaderAppearance.FontData.Bold = DefaultableBoolean.True
            .TabStop = False
            .Dock = DockStyle.Fill
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' The BindingSource is created once and reused. Only its DataSource is swapped, so a warning
    ''' object the worksheet has replaced is picked up on each call.
    ''' </summary>
    Private Sub RefreshWarningGrid()
        If WarningDataBinder_ Is Nothing Then
            WarningDataBinder_ = New BindingSource()
        End If
        '// Get warnings  
        WarningBO_ = WorkSheetBO_.WarningBO
        ' The grid is given the binder again on every call, which re-runs InitializeLayout and
        ' InitializeRow for the new table.
        WarningDataBinder_.DataSource = WarningBO_.WarningDT
        grdWarnings_.DataSource = WarningDataBinder_

    End Sub

    ''' <summary>
    ''' Hides every column of the top band, then shows only Description at the first position with
    ''' the caption "Worksheet Alerts".
    ''' </summary>
    Private Sub grdWarnings__InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles grdWarnings_.InitializeLayout
        Dim band As UltraGridBand = e.Layout.Bands(0)
        ' Hide all columns 
        With band
            Dim redColumn As UltraGridColumn
            With .Columns
                Dim ccol As UltraGridColumn
                For Each ccol In band.Columns
                    ccol.Hidden = True
                Next
                redColumn = .Item("Description")
                With redColumn
                    .Header.Caption = "Worksheet Alerts"
                    .Header.VisiblePosition = 0
                    .Hidden = False
                End With
            End With
        End With

    End Sub
    Private Sub grdWarnings__InitializeRow(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs) Handles grdWarnings_.InitializeRow
        Dim band As UltraGridBand = Me.grdWarnings_.DisplayLayout.Bands(0)
        If e.Row.Band Is band Then
            ' Error rows turn red and every other warning type turns black. Black is set
            ' explicitly because a row can be initialized again after its value changes, and an
            ' earlier red would otherwise remain.
            If e.Row.Cells.Item("WarningType").Value = WarningType.Error Then
                e.Row.Appearance.ForeColor = Color.Red
            Else
                e.Row.Appearance.ForeColor = Color.Black
            End If
        End If
    End Sub
    ''' <summary>
    ''' The worksheet raises this when its alerts change, and the grid is re-bound to the current
    ''' warning table.
    ''' </summary>
    Private Sub WorkSheetBO__AlertNeedRefresh() Handles WorkSheetBO_.AlertNeedRefresh
        RefreshWarningGrid()

    End Sub

    ''' <summary>
    ''' The number of children, bound once, is read again when child support is recalculated (Mono's
    ''' binding does not read it when the Child Support tab changes it).
    ''' </summary>
    Private Sub ChildSupportBO__CSSheetNeedRefresh() Handles ChildSupportBO_.CSSheetNeedRefresh
        uneNumOfChildren.DataBindings(0).ReadValue()
    End Sub

    ''' <summary>
    ''' The parties' names and case fields, bound once, are read again whenever this page is shown (Mono's
    ''' binding does not read them when Case Info changes them, and a Tab here would write the old ones back).
    ''' </summary>
    Private Sub ucWsCaseInfo_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' Skipped while the page is hidden, and before the first mapping sets WifeInfoBO_, because
        ' until then the boxes have no bindings and DataBindings(0) would fail.
        If Not Visible OrElse WifeInfoBO_ Is Nothing Then Return
        For Each Box As Control In New Control() {txtFirstName_M, txtMiddleName_M, txtLastName_M, txtFirstName_F, txtMiddleName_F, txtLastName_F,
                                                  cboPetitionerIs, cboCourt, cboCounty, cboAttorneyFor, txtFileNoCaseName, txtIndexNo, txtDocNo}
            Box.DataBindings(0).ReadValue()
        Next
    End Sub

    ''' <summary>
    ''' Re-binds the Default checkbox when the worksheet's default flag changes. Errors are shown in
    ''' a message box instead of propagating back to the object that raised the event.
    ''' </summary>
    Private Sub BasicInfoBO__DefaultChanged(ByVal value As Boolean) Handles BasicInfoBO_.DefaultWSChanged
        Try
            MapDefaultControl()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region "Screen Control Mapping"

    '////Maps the screen controls to the data 
    Sub MapScreenControls()
        ' Order matters here: MapBasicInfoControls reads CaseManager_ and GeneralInfoBO_, and
        ' MapDefaultControl reads BasicInfoBO_. Assigning ChildSupportBO_ also hooks its
        ' CSSheetNeedRefresh handler.
        CaseManager_ = moDataProvider_.CaseManager
        GeneralInfoBO_ = CaseManager_.GeneralInfoBO
        BasicInfoBO_ = WorkSheetBO_.BasicInfo
        '///Map BasicInfo Controls Controls 
        MapBasicInfoControls()
        ChildSupportBO_ = WorkSheetBO_.ChildSupportBO
        MapDefaultControl()
        RefreshWarningGrid()
    End Sub

    Private Sub MapBasicInfoControls()
        ' Custodial-parent values other than Mother or Father leave both options unchanged.
        ' Setting Checked raises CheckedChanged, which writes the same value back to the
        ' worksheet.
        Dim CustodialParent As CustodialParentIs = WorkSheetBO_.CustodialParentIs
        WifeInfoBO_ = CaseManager_.WifeInfoBO
        HusbandInfoBO_ = CaseManager_.HusbandInfoBO
        Select Case CustodialParent
            Case CustodialParentIs.Mother
                Me.optMother.Checked = True
            Case CustodialParentIs.Father
                Me.optFather.Checked = True
        End Select

        With txtFirstName_M
            ' Each control is cleared before binding, because WinForms rejects a second binding to
            ' the same property. Clearing also keeps DataBindings(0) as the only binding, which
            ' VisibleChanged and CSSheetNeedRefresh rely on.
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Name1")
        End With

        With txtMiddleName_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "MiddleInitial")
        End With

        With txtLastName_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", WifeInfoBO_, "Name2")
        End With

        With txtFirstName_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Name1")
        End With

        With txtMiddleName_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "MiddleInitial")
        End With

        With txtLastName_F
            .DataBindings.Clear()
            .DataBindings.Add("Text", HusbandInfoBO_, "Name2")
        End With

        With cboPetitionerIs
            .DataBindings.Clear()
            ' The combos use OnPropertyChanged, so a selection is written to GeneralInfo at once.
            ' The text boxes keep the default mode and write only when they are validated.
            ' PlaintiffIs must hold values that appear in the Petitioner_IsID column for a
            ' selection to show.
            .DataBindings.Add("SelectedValue", GeneralInfoBO_, "PlaintiffIs", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboCourt
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", GeneralInfoBO_, "Court", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboCounty
            .DataBindings.Clear()
            ' County is bound through Text rather than SelectedValue, so GeneralInfo stores the
            ' displayed description and not CountyID.
            .DataBindings.Add("Text", GeneralInfoBO_, "County", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With cboAttorneyFor
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", GeneralInfoBO_, "AttorneyFor", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtFileNoCaseName
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "InternalFileNoOrCaseName")
        End With

        With txtIndexNo
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "IndexNo")
        End With
        With txtDocNo
            .DataBindings.Clear()
            .DataBindings.Add("Text", GeneralInfoBO_, "DocketNo")
        End With

        'Map the numeric amount controls
        MapNumericControl(uneNumOfChildren, WorkSheetBO_.NumOfChildren)

        With txtNotes
            .DataBindings.Clear()
            ' Formatting is turned off, so Notes is passed through as plain text.
            .DataBindings.Add("Text", WorkSheetBO_, "Notes", False)
        End With


        With txtWorkSheetName
            .DataBindings.Clear()
            .DataBindings.Add("Text", WorkSheetBO_, "WorksheetName")
        End With


    End Sub
    ''' <summary>
    ''' Maps a NumerucAmount BO to a  supplied Amount  
    ''' </summary>
    ''' <param name="uneCtrl">Wraper control</param>
    ''' <param name="NumericBO">Numeric BO</param>
    ''' <remarks></remarks>
    Private Sub MapNumericControl(ByVal uneCtrl As Infragistics.Win.UltraWinEditors.UltraNumericEditor, ByVal NumericBO As SupportNYNumericAmount)
        ' Binds to the Amount of the specific numeric object passed in, so the editor follows that
        ' instance.
        With uneCtrl
            .DataBindings.Clear()
            .DataBindings.Add("Text", NumericBO, "Amount")
        End With
    End Sub
    Private Sub MapDefaultControl()

        With Me.chkDefault
            .DataBindings.Clear()
            ' OnPropertyChanged writes IsDefault as soon as the box is clicked, without waiting
            ' for focus to leave.
            .DataBindings.Add("Checked", BasicInfoBO_, "IsDefault", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub
#End Region


#Region "Load Combos"

    ''' <summary>
    ''' Each lookup table is fetched at most once per control. If the provider returns Nothing, the
    ''' combo stays unbound and the next call queries the provider again.
    ''' </summary>
    Private Sub LoadCourtCombo()
        If CourtDT_ Is Nothing Then
            CourtDT_ = moDataProvider_.GetCourtList(True)
            If Not CourtDT_ Is Nothing Then
                cboCourt.DataSource = CourtDT_
                With cboCourt
                    .DisplayMember = "Description"
                    .ValueMember = "CourtID"
                End With
            End If
        End If

    End Sub
    Private Sub LoadCountyCombo()
        If CountyDT_ Is Nothing Then
            CountyDT_ = moDataProvider_.GetCountyList()
            If Not CountyDT_ Is Nothing Then
                cboCounty.DataSource = CountyDT_
                With cboCounty
                    .DisplayMember = "Description"
                    .ValueMember = "CountyID"
                End With
            End If
        End If
    End Sub
    '///Loads the   Is combo 
    Private Sub LoadPetitionerIsCombo()
        If PetitionerDT_ Is Nothing Then
            PetitionerDT_ = moDataProvider_.GetPetitioner_IsList()
            If Not PetitionerDT_ Is Nothing Then
                cboPetitionerIs.DataSource = PetitionerDT_
                With cboPetitionerIs
                    .DisplayMember = "Description"
                    .ValueMember = "Petitioner_IsID"
                End With
            End If
        End If

    End Sub
    Private Sub LoadAttorneyForCombo()
        If AttForDT_ Is Nothing Then
            AttForDT_ = moDataProvider_.GetAttorneyForList()
            If Not AttForDT_ Is Nothing Then
                cboAttorneyFor.DataSource = AttForDT_
                With cboAttorneyFor
                    .DisplayMember = "Description"
                    .ValueMember = "AttorneyForID"
                End With
            End If
        End If

    End Sub
#End Region

    Private Sub cboPetitionerIs_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPetitionerIs.SelectedValueChanged
        If Not GeneralInfoBO_ Is Nothing Then
            ' The GeneralInfoBO_ guard ignores the selection events raised while the constructor
            ' sets DataSource, before any mapping. Values that match none of the three cases leave
            ' the button's enabled state unchanged.
            Select Case cboPetitionerIs.SelectedValue
                Case PlaintiffIs.Mom, PlaintiffIs.Dad
                    btnPlOtherDetails.Enabled = False
                Case PlaintiffIs.Other
                    btnPlOtherDetails.Enabled = True
            End Select
        End If
    End Sub

    Private Sub CaseInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCourtCombo()
        LoadCountyCombo()
        LoadPetitionerIsCombo()
        ' The lists were filled in the constructor, before any binding selects in them, so these
        ' calls find the tables cached and do nothing.
        LoadAttorneyForCombo()
    End Sub


    Private Sub btnPlOtherDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlOtherDetails.Click

        Try
            ' The dialog edits the case manager's plaintiff other-info object directly. Using
            ' disposes the form after it closes, and any error is shown instead of being raised
            ' further.
            Using PlaintiffInfoFrm As New frmOtherDetails(CaseManager_.PlaintiffOtherInfoBO)
                PlaintiffInfoFrm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Both options share this handler and it fires for the one being unchecked as well, but only
    ''' the checked option writes a value.
    ''' </summary>
    Private Sub OnCustodialParentIsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFather.CheckedChanged, optMother.CheckedChanged
        If optFather.Checked Then WorkSheetBO_.CustodialParentIs = CustodialParentIs.Father
        If optMother.Checked Then WorkSheetBO_.CustodialParentIs = CustodialParentIs.Mother

    End Sub


    ''' <summary>
    ''' Selects the current text (if any)   
    ''' </summary>
    ''' <param name="sender">the contol</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneNumOfChildren.GotFocus

        Try
            ' SelectAll is called late-bound on the sender, and any exception, such as one from a
            ' sender without that method, is ignored.
            sender.SelectAll()
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
