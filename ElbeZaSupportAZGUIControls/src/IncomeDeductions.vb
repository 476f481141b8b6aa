' Binds the husband's and wife's deduction objects of a Worksheet to two columns of screen
' controls. RefreshControl, the interface entry point, runs MapScreenControls, which reads each
' spouse's Deduction, passes its self-employment, rent and royalty parts to child controls, and
' binds the FICA field directly.
Imports ElbeZa.SupportAZ.BO
Imports ElbeZa.SupportAZ.BusinessLayer
Imports ElbeZa.SupportAZ.FacadeLayer
Imports ElbeZa.SupportAZ.GUI.Utilities

Public Class IncomeDeductions

    Implements ISupportAZControl

#Region " Properties "
    Private WithEvents WorksheetBO_ As Worksheet
    Private WithEvents Col1DeductionBO_ As Deduction
    Private WithEvents Col2DeductionBO_ As Deduction
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Only keeps the worksheet, so the controls stay unbound until RefreshControl is called.
    ''' </summary>
    Public Sub New(ByVal WorksheetBO As Worksheet)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        WorksheetBO_ = WorksheetBO
    End Sub
#End Region

#Region " Publics "

    Public Sub RefreshControl() Implements ISupportAZControl.RefreshControl
        Me.MapScreenControls()
    End Sub

#End Region

#Region " Privates "

    ''' <summary>
    ''' Re-reads both Deduction objects on every call, so a replaced Husband or Wife deduction is
    ''' picked up.
    ''' </summary>
    Private Sub MapScreenControls()

        Col1DeductionBO_ = WorksheetBO_.Husband.Deduction
        Col2DeductionBO_ = WorksheetBO_.Wife.Deduction

#Region " Wife Column "
        ' Column 1 takes the Husband deduction and feeds the _F controls.
        With Col1DeductionBO_
            Me.uccD_Business_Other_F.MapScreenControls(.Business_Selfemployment_expenses)
            Me.uccD_Rent_F.MapScreenControls(.Rents)
            Me.uccD_Royalties_F.MapScreenControls(.Royalties)

            With Me.uneD_Business_FICA_F
                ' Clearing first stops a repeated refresh from adding a second Text binding, which
                ' WinForms rejects.
                .DataBindings.Clear()
                ' OnPropertyChanged writes each edit into FicaDeduction as the text changes, with
                ' formatting off.
                .DataBindings.Add("Text", Col1DeductionBO_, "FicaDeduction", False, DataSourceUpdateMode.OnPropertyChanged)
            End With

        End With
#End Region

#Region " Husband Column "
        ' Column 2 takes the Wife deduction and feeds the _M controls.
        With Col2DeductionBO_
            Me.uccD_Business_Other_M.MapScreenControls(.Business_Selfemployment_expenses)
            Me.uccD_Rent_M.MapScreenControls(.Rents)
            Me.uccD_Royalties_M.MapScreenControls(.Royalties)
        End With

        With Me.uneD_Business_FICA_M
            .DataBindings.Clear()
            .DataBindings.Add("Text", Col2DeductionBO_, "FicaDeduction", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
#End Region
    End Sub

#End Region

End Class
