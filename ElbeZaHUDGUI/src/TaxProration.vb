' Edits a tax proration business object on a form. On load the form fetches the data provider
' plugin if none is set yet, fills the tax period list from it, and binds each control to a
' property of the object. Entries write into the object as they change. After an entry is
' validated, the boxes the object computes are read again, because their bindings get no change
' notice. The date pickers bind their Checked state to the object's existence flags, and the
' Format and Parse handlers move the dates themselves as short date strings.
Imports Infragistics.Win.UltraWinEditors
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data

Public Class TaxProration

    ''' <summary>
    ''' Carries no data: a handler reads the edited values from TaxProBO_.
    ''' </summary>
    Public Event OnApplyChanges()

    ''' <summary>
    ''' Declared WithEvents so the Format and Parse handlers below can attach to these two Checked
    ''' bindings; each MapScreenControls call replaces them with new ones.
    ''' </summary>
    Private WithEvents dtStDtBinder As Binding
    Private WithEvents dtCloseBinder As Binding

    ''' <summary>
    ''' Stays Nothing until the Load handler fetches it from the registrar, and LoadTaxPeriodCombo
    ''' needs it set by then.
    ''' </summary>
    Private moDataProvider_ As IDataProvider

    Private WithEvents TaxProBO_ As TaxProGrp

    Public Sub New(ByVal TaxProBO As TaxProGrp)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TaxProBO_ = TaxProBO
    End Sub

    Private Sub TaxProration_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.HUD.Data.DataProvider"), IDataProvider)
        End If
        ' Order matters: the combo needs its DataSource and ValueMember before its SelectedValue
        ' binding is added, or PeriodType cannot be matched to a list item.
        LoadTaxPeriodCombo()
        MapScreenControls()
    End Sub

    Private Sub MapScreenControls()
        With dtpStDt_
            ' Clearing first lets this method run again without adding a second binding to the
            ' same property, which the framework rejects.
            .DataBindings.Clear()
            dtStDtBinder = New Binding("Checked", TaxProBO_, "StartDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtStDtBinder)
        End With

        With dtpCloseDt_
            .DataBindings.Clear()
            dtCloseBinder = New Binding("Checked", TaxProBO_, "ClosingDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtCloseBinder)
        End With

        With uceTaxDays
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxProBO_, "TaxDays", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceDueTaxAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxProBO_, "DueTaxAmount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceSellerAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxProBO_, "SellerAmt", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkInclude_
            .DataBindings.Clear()
            .DataBindings.Add("Checked", TaxProBO_, "Include", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chkCopySummary
            .DataBindings.Clear()
            .DataBindings.Add("Checked", TaxProBO_, "CopySummary", False, DataSourceUpdateMode.OnPropertyChanged)

        End With

        With uceSellerRespoDays
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxProBO_, "SellerResponsibleDays", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uceDiemAmt
            .DataBindings.Clear()
            ' This binding and the two below use the default update mode and are not written by
            ' the user. Entry_Validated reads them again after the entries change.
            .DataBindings.Add("Value", TaxProBO_, "PerDiemAmount")
        End With

        With uceUnderOverAmt
            .DataBindings.Clear()
            .DataBindings.Add("Value", TaxProBO_, "BalanceAmount")
        End With

        With lblUnderOverPaid
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxProBO_, "BalanceText")
        End With

        With cboTaxPeriod
            .DataBindings.Clear()
            .DataBindings.Add("SelectedValue", TaxProBO_, "PeriodType", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPayTo
            .DataBindings.Clear()
            .DataBindings.Add("Text", TaxProBO_, "Payee", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The copy box is shown only when ShowCopy is set, and its caption comes from the object.
        If TaxProBO_.ShowCopy Then
            chkCopySummary.Visible = True
            chkCopySummary.Text = TaxProBO_.GetCopyChkBoxText
        Else
            chkCopySummary.Visible = False
        End If
    End Sub

    Private Sub LoadTaxPeriodCombo()

        With cboTaxPeriod
            ' Each item's TaxPeriodTypeID is what SelectedValue yields, and the binding stores it
            ' in PeriodType.
            .DataSource = moDataProvider_.GetTaxPeriodTypeList()
            .DisplayMember = "Description"
            .ValueMember = "TaxPeriodTypeID"
        End With
    End Sub

    ''' <summary>
    ''' Runs when the binding pushes StartDateExists into Checked, and also loads the stored date
    ''' string into the picker. When the flag is false, Value is left unchanged.
    ''' </summary>
    Private Sub dtStDtBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtStDtBinder.Format
        If TaxProBO_.StartDateExists Then
            dtpStDt_.Value = CDate(TaxProBO_.StartDate)
        End If
    End Sub

    ''' <summary>
    ''' Runs when Checked is written back. Only a checked picker stores its date as a short date
    ''' string in the current culture; unchecking leaves StartDate as it was.
    ''' </summary>
    Private Sub dtStDtBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtStDtBinder.Parse
        If dtpStDt_.Checked Then
            TaxProBO_.StartDate = dtpStDt_.Value.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' Same pairing as the start date handlers, for the closing date.
    ''' </summary>
    Private Sub dtCloseBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtCloseBinder.Format
        If TaxProBO_.ClosingDateExists Then
            dtpCloseDt_.Value = CDate(TaxProBO_.ClosingDate)
        End If
    End Sub

    Private Sub dtCloseBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtCloseBinder.Parse
        If dtpCloseDt_.Checked Then
            TaxProBO_.ClosingDate = dtpCloseDt_.Value.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' An entry left writes its bindings, as the HUD-1 pages' pickers do (Mono writes a picker's
    ''' Checked binding only on CheckedChanged, which a picker lacks), a picker also once it has lost
    ''' the focus (Mono's picker takes a part typed only then, after Validated). The boxes the business
    ''' object derives from the entries then show its values again: nothing tells their bindings of a change.
    ''' </summary>
    Private Sub Entry_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles dtpStDt_.Validated, dtpCloseDt_.Validated, cboTaxPeriod.Validated, uceTaxDays.Validated, uceDueTaxAmt.Validated, uceSellerAmt.Validated, chkInclude_.Validated, dtpStDt_.LostFocus, dtpCloseDt_.LostFocus
        ScreenBuilder.WriteBindings(sender, e)
        ' dtpStDt_ is in this list, so reading its Checked binding again also runs the Format
        ' handler, and the picker shows whatever StartDate the object now holds.
        For Each Derived As Binding In New Control() {dtpStDt_, uceTaxDays, uceSellerRespoDays, uceDiemAmt, uceUnderOverAmt, lblUnderOverPaid}.SelectMany(Function(c) c.DataBindings.Cast(Of Binding)())
            Derived.ReadValue()
        Next
    End Sub

    ''' <summary>
    ''' Mono offers a plain character typed into a date picker to the mnemonics, so the labels 4. and 5.
    ''' took the 4s and 5s typed into the dates. The picker keeps them; with Alt they go on to the labels.
    ''' </summary>
    Protected Overrides Function ProcessDialogChar(ByVal charCode As Char) As Boolean
        ' Returning False keeps the character from reaching any label's mnemonic.
        If TypeOf ActiveControl Is DateTimePicker AndAlso (ModifierKeys And Keys.Alt) = 0 Then Return False
        Return MyBase.ProcessDialogChar(charCode)
    End Function

    Private Sub btnApply__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply_.Click
        RaiseEvent OnApplyChanges()
    End Sub

    Private Sub uceControls_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uceSellerAmt.GotFocus, uceDueTaxAmt.GotFocus, uceTaxDays.GotFocus
        Try
            ' sender is untyped, so this is a late-bound call. Any failure is swallowed, so that
            ' gaining focus never raises an error.
            sender.SelectAll()
        Catch ex As Exception

        End Try
    End Sub
End Class
