''' <summary>
''' Lets the user edit tax prorations for a purchase across five tabbed sections: city, county,
''' school, condominium and sewer. A working copy is created in the constructor and filled from the
''' parent purchase when the form loads. One editor control is built per section, bound to that
''' section of the copy, and docked into its tab. When an editor raises its apply event, only that
''' section is written back to the parent and the user is told.
''' </summary>
Public Class frmTaxProration

#Region "Declarations"

    ''' <summary>
    ''' The five editors are declared WithEvents so the handlers below can catch each one's apply
    ''' event.
    ''' </summary>
    Private WithEvents ctrlCity_ As TaxProration
    Private WithEvents ctrlCounty_ As TaxProration
    Private WithEvents ctrlSchool_ As TaxProration
    Private WithEvents ctrlCondo_ As TaxProration
    Private WithEvents ctrlSewer_ As TaxProration

    Private ParentBO_ As BO.Purchase
    ''' <summary>
    ''' The editors change this working copy, and ParentBO_ changes only when a section is applied.
    ''' </summary>
    Private LocalTaxPro_ As BO.TaxProration

#End Region

#Region "Constructor"

    Public Sub New(ByVal Parent As BO.Purchase)

        InitializeComponent()

        ParentBO_ = Parent
        ' Created empty here and filled from the parent only when the form loads.
        LocalTaxPro_ = New BO.TaxProration

    End Sub

#End Region

#Region "Form Events"

    Private Sub frmTaxProration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' If setup throws, the error is shown and the form closes rather than staying open half
        ' built.
        Try
            ' Load specific controls
            InitControls()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    Private Sub InitControls()

        ' This must run before the editors are built, since each editor is handed one section of
        ' this copy.
        LocalTaxPro_.CopyData(ParentBO_)

        ' Each editor gets one section of the local copy and fills its tab page.
        ctrlCity_ = New TaxProration(LocalTaxPro_.CityTax)
        ctrlCity_.Dock = DockStyle.Fill
        tbCity.Controls.Add(ctrlCity_)

        ctrlCounty_ = New TaxProration(LocalTaxPro_.CountyTax)
        ctrlCounty_.Dock = DockStyle.Fill
        tbCounty.Controls.Add(ctrlCounty_)

        ctrlSchool_ = New TaxProration(LocalTaxPro_.SchoolTax)
        ctrlSchool_.Dock = DockStyle.Fill
        tbSchool.Controls.Add(ctrlSchool_)

        ctrlCondo_ = New TaxProration(LocalTaxPro_.CondominiumTax)
        ctrlCondo_.Dock = DockStyle.Fill
        tbCondominium.Controls.Add(ctrlCondo_)

        ctrlSewer_ = New TaxProration(LocalTaxPro_.SewerTax)
        ctrlSewer_.Dock = DockStyle.Fill
        tbSewer.Controls.Add(ctrlSewer_)

    End Sub

    ''' <summary>
    ''' Closing applies nothing, so edits to a section that was never applied are not written back
    ''' by this form.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Only the city section is written to the parent here, and the other sections wait for their
    ''' own apply events.
    ''' </summary>
    Private Sub ctrlCity__OnApplyChanges() Handles ctrlCity_.OnApplyChanges

        ' Apply changes to Main Cache
        LocalTaxPro_.CityTax.ApplytoMainCache(ParentBO_)

        Dim UserMsg As String = "City tax proration values have been entered."

        MessageBox.Show(UserMsg, "City Tax Proration", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub ctrlCounty__OnApplyChanges() Handles ctrlCounty_.OnApplyChanges

        ' Apply changes to Main Cache
        LocalTaxPro_.CountyTax.ApplytoMainCache(ParentBO_)

        Dim UserMsg As String = "County tax proration values have been entered."

        MessageBox.Show(UserMsg, "County Tax Proration", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub ctrlSchool__OnApplyChanges() Handles ctrlSchool_.OnApplyChanges

        ' Apply changes to Main Cache
        LocalTaxPro_.SchoolTax.ApplytoMainCache(ParentBO_)

        Dim UserMsg As String = "School tax proration values have been entered."

        MessageBox.Show(UserMsg, "School Tax Proration", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub ctrlCondo__OnApplyChanges() Handles ctrlCondo_.OnApplyChanges

        ' Apply changes to Main Cache
        LocalTaxPro_.CondominiumTax.ApplytoMainCache(ParentBO_)

        Dim UserMsg As String = "Condominium tax proration values have been entered."

        MessageBox.Show(UserMsg, "Condominium Tax Proration", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub ctrlSewer__OnApplyChanges() Handles ctrlSewer_.OnApplyChanges

        ' Apply changes to Main Cache
        LocalTaxPro_.SewerTax.ApplytoMainCache(ParentBO_)

        Dim UserMsg As String = "Sewer tax proration values have been entered."

        MessageBox.Show(UserMsg, "Sewer Tax Proration", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

#End Region

End Class
