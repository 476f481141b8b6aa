' Shows a dialog for editing one party's overnight figures by binding its text boxes to the
' party's overnight calculator. When the form loads, each box is bound to a property of that
' calculator. Whenever the calculator raises UserNeedRefresh, the form binds everything again.
' Pressing OK commits the edits through ApplyChanges and closes the form.
Imports ElbeZa.SupportAZ.GUI.Controls
Imports ElbeZa.SupportAZ.Common
Imports ElbeZa.SupportAZ.BO


Namespace Global.ElbeZa.SupportAZ.GUI.Forms
Public Class frmOvernight
    Private WithEvents ParentBO_ As Party
    ''' <summary>
    ''' Declared WithEvents so that the UserNeedRefresh handler at the end of the class can
    ''' subscribe to this calculator.
    ''' </summary>
    Private WithEvents OvernightBO_ As OvernightCalculator

    Public Sub New(ByVal ParentBO As ElbeZa.SupportAZ.BO.Party)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.ParentBO_ = ParentBO
        ' The calculator is read once here, so all later bindings and ApplyChanges use this
        ' instance.
        Me.OvernightBO_ = ParentBO.Overnight
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' ApplyChanges runs before Close, and this is the only place in the form that calls it.
        OvernightBO_.ApplyChanges()
        Me.Close()
    End Sub

    Private Sub frmIncomeCalculations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MapScreenControls()
    End Sub

    Private Sub MapScreenControls()
        With Me.txtNotes
            ' Each box is cleared before it is bound because adding a second binding to the same
            ' Text property would throw. Clearing lets this method run again on every refresh.
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "Notes")
        End With

        With Me.uneWeekly3to5hr
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "Weekly3to5hr")
        End With
        With Me.uneWeekly3to5Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "Weekly3to5hrAnnualTotal")
        End With
        With Me.uneWeekly6to11hr
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "Weekly6to11hr")
        End With
        With Me.uneWeekly6to11Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "Weekly6to11hrAnnualTotal")
        End With
        With Me.uneWeekly12to24hr
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "Weekly12to24hr")
        End With
        With Me.uneWeekly12to24Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "Weekly12to24hrAnnualTotal")
        End With

        With Me.uneBiWeekly
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "BiWeeklyFullDays")
        End With
        With Me.uneBiWeekly_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "BiWeeklyFullDaysAnnualTotal")
        End With

        With Me.uneMonthly
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "MonthlyFullDays")
        End With
        With Me.uneMonthly_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "MonthlyFullDaysAnnualTotal")
        End With

        With Me.uneAddAnnual
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "AdditionalAnnulaDays")
        End With
        With Me.uneAddAnnual_Total
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "AdditionalAnnualTotal")
        End With

        With Me.uneTotal
            .DataBindings.Clear()
            .DataBindings.Add("Text", OvernightBO_, "Total")
        End With
    End Sub

    ''' <summary>
    ''' Only the six input boxes are listed here, not the total boxes. SelectAll is late-bound on
    ''' sender, and any failure from it is ignored.
    ''' </summary>
    Private Sub Amt_OnFocus(ByVal sender As Object, ByVal e As EventArgs) Handles uneMonthly.GotFocus, uneWeekly3to5hr.GotFocus, uneWeekly6to11hr.GotFocus, uneWeekly12to24hr.GotFocus, uneBiWeekly.GotFocus, uneAddAnnual.GotFocus
        Try
            sender.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebinding makes every box read its property again, so the displayed totals pick up whatever
    ''' the calculator recomputed.
    ''' </summary>
    Private Sub OvernightBO__UserNeedRefresh() Handles OvernightBO_.UserNeedRefresh
        Me.MapScreenControls()
    End Sub
End Class
End Namespace
