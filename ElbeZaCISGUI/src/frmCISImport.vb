' Modal dialog that lets the user choose an attorney-for value and a plaintiff-is value from
' lookup tables supplied by a data provider plugin. The constructor resolves the provider and
' binds both combo boxes. After the dialog closes with OK, the caller reads the chosen IDs through
' the two read-only properties.
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data

Public Class frmCISImport
    Dim AttForDT_ As DataTable
    Dim TitleDT_ As DataTable
    Private WithEvents grpAttorney_ As grpAttorney

    Dim CaseManager_ As CaseManager
    Private moDataProvider_ As IDataProvider

    ''' <summary>
    ''' Returns the selected row's AttorneyForID as an Integer; with no selection, SelectedValue is
    ''' Nothing and CInt yields 0.
    ''' </summary>
    Public ReadOnly Property AttFor() As Integer
        Get
            Return CInt(cboAttorneyFor.SelectedValue)
        End Get
    End Property

    Public ReadOnly Property PlaintiffIs() As Integer
        Get
            Return CInt(cboPlaintiffIs.SelectedValue)
        End Get
    End Property

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MapScreenControls()
    End Sub

    Private Sub MapScreenControls()
        ' The provider is looked up by name from the Registrar only once; CaseManager_ must be set
        ' here before GroupAttorney is read below.
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(Registrar.Instance().GetPlugin("ElbeZa.CIS.Data.DataProvider"), IDataProvider)
            CaseManager_ = moDataProvider_.CaseManager()
        End If
        grpAttorney_ = CaseManager_.GroupAttorney
        LoadAttorneyForCombo()
        LoadPlaintiffIsCombo()
    End Sub

    Private Sub LoadAttorneyForCombo()
        ' The list is fetched only while uncached, so the combo is bound once; a Nothing result
        ' leaves it unbound.
        If (AttForDT_ Is Nothing) Then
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

    Private Sub LoadPlaintiffIsCombo()
        If (TitleDT_ Is Nothing) Then
            TitleDT_ = moDataProvider_.GetPlaintiff_IsList()

            If Not TitleDT_ Is Nothing Then
                cboPlaintiffIs.DataSource = TitleDT_
                With cboPlaintiffIs
                    .DisplayMember = "Description"
                    .ValueMember = "Plaintiff_IsID"
                End With
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' Setting DialogResult makes ShowDialog return OK so the caller knows to read AttFor
            ' and PlaintiffIs.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pnlButtons_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlButtons.Paint

    End Sub

End Class
