' Shows a dialog with two drop-down lists, attorney-for and plaintiff-is, each bound to a table
' from a data provider that is found through the registrar. The constructor builds the controls,
' then resolves the provider and binds both lists. On OK, a caller reads the chosen IDs from the
' two read-only properties.
Imports ElbeZa.SupportNY.BO
Imports ElbeZa.SupportNY.Data
Imports System.Windows.Forms
Imports ElbeZa.SupportNY.CalcAmountCtl
Imports ElbeZa.SupportNY.NumericCtl
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.Registrar
Imports System.Data

Public Class frmLiteImport


    Private AttForDT_ As DataTable
    Private TitleDT_ As DataTable
    Private WithEvents genInfoBO_ As GeneralInfo
    Private CaseManager_ As CaseManager

    Private moDataProvider_ As IDataProvider

#Region " Windows Controls "

    Public ReadOnly Property AttFor() As Integer
        Get
            ' With nothing selected, SelectedValue is Nothing and CInt turns it into 0.
            Return CInt(Me.cboAttorneyFor.SelectedValue)
        End Get
    End Property

    Public ReadOnly Property PlaintiffIs() As Integer
        Get
            Return CInt(Me.cboPlaintiffIs.SelectedValue)
        End Get
    End Property

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.		
        MapScreenControls()
    End Sub


    Private Sub MapScreenControls()

        ' CaseManager_ is set only inside this branch, and the next step reads it.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.SupportNY.Data.DataProvider"), IDataProvider)
            CaseManager_ = moDataProvider_.CaseManager
        End If

        genInfoBO_ = CaseManager_.GeneralInfoBO

        ' Both loaders query moDataProvider_, so they must run after it is resolved.
        LoadAttorneyForCombo()
        LoadPlaintiffIsCombo()

    End Sub

	Private Sub LoadAttorneyForCombo()
        'load the attorney objs 
        If AttForDT_ Is Nothing Then
            AttForDT_ = moDataProvider_.GetAttorneyForList()

            If Not AttForDT_ Is Nothing Then
                With Me.cboAttorneyFor
                    .DataSource = AttForDT_
                    .DisplayMember = "Description"
                    .ValueMember = "AttorneyForID"
                End With
            End If
        End If
    End Sub

    Private Sub LoadPlaintiffIsCombo()
        'and the title objs 
        If TitleDT_ Is Nothing Then
            TitleDT_ = moDataProvider_.GetPlaintiff_IsList()

            If Not TitleDT_ Is Nothing Then
                With Me.cboPlaintiffIs
                    .DataSource = TitleDT_
                    .DisplayMember = "Description"
                    .ValueMember = "Plaintiff_IsID"
                End With
            End If
        End If
    End Sub



    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The OK result lets a caller of ShowDialog tell a confirmation from a cancel before
            ' reading AttFor and PlaintiffIs.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pnlButtons_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlButtons.Paint

    End Sub
End Class
