' Ten text boxes, a notes box, ten numeric editors and ten date pickers are bound to the misc
' text, number and date objects read from the current case manager. RefreshControl is the only
' entry point: it looks up the data provider once, then re-reads the case manager and rebuilds
' every binding, so it must run before the controls show case data and again whenever the case
' changes. Text and number edits are written to their source objects as each property changes.
' Each date picker binds only its Checked state to an "exists" flag, while the Format and Parse
' handlers on ten stored Binding objects carry the date value itself.
Option Explicit On 

Imports ElbeZa.CIS.BO
Imports ElbeZa.Registrar
Imports ElbeZa.CIS

Namespace Controls
Public Class ucMiscValues
    Inherits System.Windows.Forms.UserControl
    Implements ICISControl

#Region " Private members "
    ''' <summary>
    ''' Cached after the first RefreshControl call and reused afterwards; it stays Nothing until
    ''' then.
    ''' </summary>
    Private moDataProvider_ As ElbeZa.CIS.Data.IDataProvider
    ''' <summary>
    ''' Replaced on every refresh so the bindings always point at the current case's objects.
    ''' </summary>
    Private CaseManager_ As CaseManager
    'Binding Source for the TextValues.
    Private WithEvents MiscTextBO_ As MiscTextFlds
    ''' <summary>
    ''' Reassigned by MapMiscNumberControls before its numeric controls are rebound.
    ''' </summary>
    Private WithEvents MiscNumBO_ As MiscNumberFlds
    ''' <summary>
    ''' The Format and Parse handlers read and write this object directly, so it must be set before
    ''' the date bindings are created.
    ''' </summary>
    Private WithEvents MiscDateBO_ As MiscDateFlds
    ''' <summary>
    ''' These ten Binding fields are declared WithEvents so the Format and Parse handlers below
    ''' attach to whichever Binding is currently stored; storing a new Binding on each refresh moves
    ''' the handlers to it.
    ''' </summary>
    Private WithEvents dtMisc1DtCheckBinder As Binding
    Private WithEvents dtMisc2DtCheckBinder As Binding
    Private WithEvents dtMisc3DtCheckBinder As Binding
    Private WithEvents dtMisc4DtCheckBinder As Binding
    Private WithEvents dtMisc5DtCheckBinder As Binding
    Private WithEvents dtMisc6DtCheckBinder As Binding
    Private WithEvents dtMisc7DtCheckBinder As Binding
    Private WithEvents dtMisc8DtCheckBinder As Binding
    Private WithEvents dtMisc9DtCheckBinder As Binding
    Private WithEvents dtMisc10DtCheckBinder As Binding
#End Region


#Region " ICISControl members implementation "
    ''' <summary>
    ''' Invoke this method after the there is a change in 
    ''' the business domain.
    ''' </summary>
    Public Sub RefreshControl() Implements ICISControl.RefreshControl
        'The first time this method will be invoked when the
        'underlying BusinessDomain is initialized.
        If moDataProvider_ Is Nothing Then
            ' The provider is resolved by name through the registrar; if the plugin is not an
            ' IDataProvider, CType throws, and if the lookup gives Nothing, the next line fails on
            ' a null reference.
            moDataProvider_ = CType(Registrar.Instance().GetPlugin(
                "ElbeZa.CIS.Data.DataProvider"), 
                ElbeZa.CIS.Data.IDataProvider)
        End If
        ' Read again on each call instead of cached, so a refresh after a case change binds to the
        ' new case's data.
        CaseManager_ = Me.moDataProvider_.CaseManager()

        'Map the data in the form to the datasources
        MapMiscFieldsControls()
    End Sub
#End Region

#Region " Map Data from DB to the class proprties / variables "

#Region " Map Misc Fields "

    ''' <summary>
    ''' Each step first stores its business object in a field and then rebinds, so the date handlers
    ''' see the same object the date bindings use.
    ''' </summary>
    Private Sub MapMiscFieldsControls()
        MapMiscTextControls()
        MapMiscNumberControls()
        MapMiscDateControls()
    End Sub

    ''' <summary>
    ''' Binds the ten text fields and the notes box to the MiscTexts object's Field1 to Field10 and
    ''' Notes properties.
    ''' </summary>
    Private Sub MapMiscTextControls()
        Me.MiscTextBO_ = CaseManager_.MiscTexts

        With Me.txtMiscText1
            ' Clearing first is needed on every refresh because adding a second binding for the
            ' same control property throws ArgumentException.
            .DataBindings.Clear()
            ' OnPropertyChanged writes each keystroke straight to Field1, so the source is current
            ' even if the control never loses focus.
            .DataBindings.Add("Text", Me.MiscTextBO_, "Field1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With Me.txtMiscText2
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.MiscTextBO_, "Field2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMiscText3
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.MiscTextBO_, "Field3", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMiscText4
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.MiscTextBO_, "Field4", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMiscText5
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.MiscTextBO_, "Field5", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMiscText6
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.MiscTextBO_, "Field6", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMiscText7
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.MiscTextBO_, "Field7", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMiscText8
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.MiscTextBO_, "Field8", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMiscText9
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.MiscTextBO_, "Field9", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.txtMiscText10
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.MiscTextBO_, "Field10", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' Notes uses the short Add overload, so it keeps the default OnValidation mode and reaches
        ' the source only when the box is validated, unlike the ten fields above.
        With Me.txtNotes
            .DataBindings.Clear()
            .DataBindings.Add("Text", Me.MiscTextBO_, "Notes")
        End With


    End Sub

    ''' <summary>
    ''' Binds the Value property of the ten numeric editors to Field1 to Field10 of the MiscNumbers
    ''' object, writing changes immediately.
    ''' </summary>
    Private Sub MapMiscNumberControls()
        Me.MiscNumBO_ = CaseManager_.MiscNumbers
        With Me.uceMiscNum1
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.MiscNumBO_, "Field1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uceMiscNum2
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.MiscNumBO_, "Field2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uceMiscNum3
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.MiscNumBO_, "Field3", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uceMiscNum4
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.MiscNumBO_, "Field4", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uceMiscNum5
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.MiscNumBO_, "Field5", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uceMiscNum6
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.MiscNumBO_, "Field6", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uceMiscNum7
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.MiscNumBO_, "Field7", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uceMiscNum8
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.MiscNumBO_, "Field8", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uceMiscNum9
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.MiscNumBO_, "Field9", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With Me.uceMiscNum10
            .DataBindings.Clear()
            .DataBindings.Add("Value", Me.MiscNumBO_, "Field10", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    ''' <summary>
    ''' Only the Checked state of each picker is bound here; the picker's date is set and read by
    ''' the matching Format and Parse handlers.
    ''' </summary>
    Private Sub MapMiscDateControls()
        Me.MiscDateBO_ = CaseManager_.MiscDates
        With Me.dtpMiscDate1
            .DataBindings.Clear()
            ' The Binding is kept in its WithEvents field before being added, so its Format and
            ' Parse handlers are attached when the binding first pushes the flag into the picker.
            Me.dtMisc1DtCheckBinder = New Binding("Checked", Me.MiscDateBO_, "Field1DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc1DtCheckBinder)
        End With
        With Me.dtpMiscDate2
            .DataBindings.Clear()
            Me.dtMisc2DtCheckBinder = New Binding("Checked", Me.MiscDateBO_, "Field2DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc2DtCheckBinder)
        End With
        With Me.dtpMiscDate3
            .DataBindings.Clear()
            Me.dtMisc3DtCheckBinder = New Binding("Checked", Me.MiscDateBO_, "Field3DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc3DtCheckBinder)
        End With
        With Me.dtpMiscDate4
            .DataBindings.Clear()
            Me.dtMisc4DtCheckBinder = New Binding("Checked", Me.MiscDateBO_, "Field4DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc4DtCheckBinder)
        End With
        With Me.dtpMiscDate5
            .DataBindings.Clear()
            Me.dtMisc5DtCheckBinder = New Binding("Checked", Me.MiscDateBO_, "Field5DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc5DtCheckBinder)
        End With
        With Me.dtpMiscDate6
            .DataBindings.Clear()
            Me.dtMisc6DtCheckBinder = New Binding("Checked", Me.MiscDateBO_, "Field6DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc6DtCheckBinder)
        End With
        With Me.dtpMiscDate7
            .DataBindings.Clear()
            Me.dtMisc7DtCheckBinder = New Binding("Checked", Me.MiscDateBO_, "Field7DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc7DtCheckBinder)
        End With
        With Me.dtpMiscDate8
            .DataBindings.Clear()
            Me.dtMisc8DtCheckBinder = New Binding("Checked", Me.MiscDateBO_, "Field8DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc8DtCheckBinder)
        End With
        With Me.dtpMiscDate9
            .DataBindings.Clear()
            Me.dtMisc9DtCheckBinder = New Binding("Checked", Me.MiscDateBO_, "Field9DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc9DtCheckBinder)
        End With
        With Me.dtpMiscDate10
            .DataBindings.Clear()
            Me.dtMisc10DtCheckBinder = New Binding("Checked", Me.MiscDateBO_, "Field10DateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtMisc10DtCheckBinder)
        End With
    End Sub

#Region " Binders for the Misc Date Values "

    ''' <summary>
    ''' Format runs when the binding pushes Field1DateExists into the picker; the handler ignores
    ''' the event value and sets the picker's date directly, and the binding then applies the flag
    ''' to Checked.
    ''' </summary>
    Private Sub dtMisc1DtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc1DtCheckBinder.Format
        If MiscDateBO_.Field1DateExists Then
            Me.dtpMiscDate1.Value = MiscDateBO_.Field1Date
        Else
            ' With no stored date, the picker shows today; the round trip through a short date
            ' string gives today at midnight in the current culture.
            Me.dtpMiscDate1.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Parse runs when the picker's Checked state is written back; the date is stored first as a
    ''' short date string, and the binding then writes the flag to Field1DateExists.
    ''' </summary>
    Private Sub dtMisc1DtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc1DtCheckBinder.Parse
        If Me.dtpMiscDate1.Checked Then
            MiscDateBO_.Field1Date = Me.dtpMiscDate1.Value.ToShortDateString
        Else
            ' CDate(Nothing) is the default Date, 1 January of year 1, so an unchecked picker
            ' writes that date's short string as the cleared value.
            MiscDateBO_.Field1Date = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Same as field 1: shows Field2Date, or today when Field2DateExists is False.
    ''' </summary>
    Private Sub dtMisc2DtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc2DtCheckBinder.Format
        If MiscDateBO_.Field2DateExists Then
            Me.dtpMiscDate2.Value = MiscDateBO_.Field2Date
        Else
            Me.dtpMiscDate2.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Same as field 1: checked writes the picker's date, unchecked writes the default Date's short
    ''' string.
    ''' </summary>
    Private Sub dtMisc2DtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc2DtCheckBinder.Parse
        If Me.dtpMiscDate2.Checked Then
            MiscDateBO_.Field2Date = Me.dtpMiscDate2.Value.ToShortDateString
        Else
            MiscDateBO_.Field2Date = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Field 3 follows the same Format rule as field 1.
    ''' </summary>
    Private Sub dtMisc3DtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc3DtCheckBinder.Format
        If MiscDateBO_.Field3DateExists Then
            Me.dtpMiscDate3.Value = MiscDateBO_.Field3Date
        Else
            Me.dtpMiscDate3.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Field 3 follows the same Parse rule as field 1.
    ''' </summary>
    Private Sub dtMisc3DtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc3DtCheckBinder.Parse
        If Me.dtpMiscDate3.Checked Then
            MiscDateBO_.Field3Date = Me.dtpMiscDate3.Value.ToShortDateString
        Else
            MiscDateBO_.Field3Date = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Field 4 follows the same Format rule as field 1.
    ''' </summary>
    Private Sub dtMisc4DtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc4DtCheckBinder.Format
        If MiscDateBO_.Field4DateExists Then
            Me.dtpMiscDate4.Value = MiscDateBO_.Field4Date
        Else
            Me.dtpMiscDate4.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Field 4 follows the same Parse rule as field 1.
    ''' </summary>
    Private Sub dtMisc4DtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc4DtCheckBinder.Parse
        If Me.dtpMiscDate4.Checked Then
            MiscDateBO_.Field4Date = Me.dtpMiscDate4.Value.ToShortDateString
        Else
            MiscDateBO_.Field4Date = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Field 5 follows the same Format rule as field 1.
    ''' </summary>
    Private Sub dtMisc5DtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc5DtCheckBinder.Format
        If MiscDateBO_.Field5DateExists Then
            Me.dtpMiscDate5.Value = MiscDateBO_.Field5Date
        Else
            Me.dtpMiscDate5.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Field 5 follows the same Parse rule as field 1.
    ''' </summary>
    Private Sub dtMisc5DtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc5DtCheckBinder.Parse
        If Me.dtpMiscDate5.Checked Then
            MiscDateBO_.Field5Date = Me.dtpMiscDate5.Value.ToShortDateString
        Else
            MiscDateBO_.Field5Date = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Field 6 follows the same Format rule as field 1.
    ''' </summary>
    Private Sub dtMisc6DtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc6DtCheckBinder.Format
        If MiscDateBO_.Field6DateExists Then
            Me.dtpMiscDate6.Value = MiscDateBO_.Field6Date
        Else
            Me.dtpMiscDate6.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Field 6 follows the same Parse rule as field 1.
    ''' </summary>
    Private Sub dtMisc6DtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc6DtCheckBinder.Parse
        If Me.dtpMiscDate6.Checked Then
            MiscDateBO_.Field6Date = Me.dtpMiscDate6.Value.ToShortDateString
        Else
            MiscDateBO_.Field6Date = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Field 7 follows the same Format rule as field 1.
    ''' </summary>
    Private Sub dtMisc7DtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc7DtCheckBinder.Format
        If MiscDateBO_.Field7DateExists Then
            Me.dtpMiscDate7.Value = MiscDateBO_.Field7Date
        Else
            Me.dtpMiscDate7.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Field 7 follows the same Parse rule as field 1.
    ''' </summary>
    Private Sub dtMisc7DtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc7DtCheckBinder.Parse
        If Me.dtpMiscDate7.Checked Then
            MiscDateBO_.Field7Date = Me.dtpMiscDate7.Value.ToShortDateString
        Else
            MiscDateBO_.Field7Date = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Field 8 follows the same Format rule as field 1.
    ''' </summary>
    Private Sub dtMisc8DtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc8DtCheckBinder.Format
        If MiscDateBO_.Field8DateExists Then
            Me.dtpMiscDate8.Value = MiscDateBO_.Field8Date
        Else
            Me.dtpMiscDate8.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Field 8 follows the same Parse rule as field 1.
    ''' </summary>
    Private Sub dtMisc8DtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc8DtCheckBinder.Parse
        If Me.dtpMiscDate8.Checked Then
            MiscDateBO_.Field8Date = Me.dtpMiscDate8.Value.ToShortDateString
        Else
            MiscDateBO_.Field8Date = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Field 9 follows the same Format rule as field 1.
    ''' </summary>
    Private Sub dtMisc9DtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc9DtCheckBinder.Format
        If MiscDateBO_.Field9DateExists Then
            Me.dtpMiscDate9.Value = MiscDateBO_.Field9Date
        Else
            Me.dtpMiscDate9.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Field 9 follows the same Parse rule as field 1.
    ''' </summary>
    Private Sub dtMisc9DtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc9DtCheckBinder.Parse
        If Me.dtpMiscDate9.Checked Then
            MiscDateBO_.Field9Date = Me.dtpMiscDate9.Value.ToShortDateString
        Else
            MiscDateBO_.Field9Date = CDate(Nothing).ToShortDateString
        End If
    End Sub

    ''' <summary>
    ''' Field 10 follows the same Format rule as field 1; when adding a field, a matching Binding
    ''' field, binding and handler pair are all needed.
    ''' </summary>
    Private Sub dtMisc10DtCheckBinder_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc10DtCheckBinder.Format
        If MiscDateBO_.Field10DateExists Then
            Me.dtpMiscDate10.Value = MiscDateBO_.Field10Date
        Else
            Me.dtpMiscDate10.Value = CDate(DateTime.Today.ToShortDateString)
        End If
    End Sub

    ''' <summary>
    ''' Field 10 follows the same Parse rule as field 1.
    ''' </summary>
    Private Sub dtMisc10DtCheckBinder_Parse(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs) Handles dtMisc10DtCheckBinder.Parse
        If Me.dtpMiscDate10.Checked Then
            MiscDateBO_.Field10Date = Me.dtpMiscDate10.Value.ToShortDateString
        Else
            MiscDateBO_.Field10Date = CDate(Nothing).ToShortDateString
        End If
    End Sub

#End Region

#End Region

#End Region

#Region "Other events"
    ''' <summary>
    ''' Shared by all ten numeric editors so that focusing one highlights its contents for
    ''' overtyping; sender is used late-bound as Object, so the member calls are resolved at run
    ''' time.
    ''' </summary>
    Private Sub AmountField_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles uceMiscNum1.GotFocus, uceMiscNum2.GotFocus, uceMiscNum3.GotFocus, uceMiscNum4.GotFocus, uceMiscNum5.GotFocus, uceMiscNum6.GotFocus, uceMiscNum7.GotFocus, uceMiscNum8.GotFocus, uceMiscNum9.GotFocus, uceMiscNum10.GotFocus
        Try
            If TypeOf sender Is NumericUpDown Then
                ' For a NumericUpDown, the selection length is the length of Value as a string;
                ' for example, a Value of 1250 gives "1250" and selects the first four characters.
                sender.Select(0, (sender.Value.ToString.Length))
            Else
                ' Any other editor type is asked to select all of its text.
                sender.SelectAll()
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region


End Class
End Namespace
