' Lets the user pick which party's monthly expense data goes to CIS and records that pick on the
' case's LifeStyleAnalyzer, for whoever opened the form to act on. Load fetches the data provider
' through the Registrar plugin lookup, takes the analyzer from its CaseManager and preselects an
' option from LSAnalysis4. OK starts disabled and is turned on by the option handlers. After a
' warning confirmation, OK writes LSAExportType and sets NeedExport, which stays False if the user
' declines or cancels.
Imports ElbeZa.CDF.Data

Public Class frmLSAExportToCIS
    Dim LifeStyleAnalyzerBO_ As ElbeZa.CDF.BO.LifeStyleAnalyzer = Nothing
    Dim moDataProvider_ As ElbeZa.CDF.Data.IDataProvider
    Dim CaseManager_ As ElbeZa.CDF.BO.CaseManager

    Private NeedExport_ As Boolean = False
    Public ReadOnly Property NeedExport() As Boolean
        Get
            Return NeedExport_
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        ' The preselection in Load checks one option, which raises CheckedChanged and turns OK
        ' back on.
        btnOk.Enabled = False
    End Sub

    Private Sub frmLSAExportToCIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If moDataProvider_ Is Nothing Then
            moDataProvider_ = CType(ElbeZa.Registrar.Instance().GetPlugin("ElbeZa.CDF.Data.DataProvider"), IDataProvider)
            Me.CaseManager_ = moDataProvider_.CaseManager
            Me.LifeStyleAnalyzerBO_ = Me.CaseManager_.LifeStyleAnalyzerBO
        End If
        ' Only the value 3 selects the joint option; any other value, 0 included, selects current.
        Select Case LifeStyleAnalyzerBO_.LSAnalysis4
            Case 3
                optJoint.Checked = True
            Case Else
                optCurrent.Checked = True
        End Select

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' Throwing skips Me.Close, so the form stays open after the error message below.
            If (optJoint.Checked = False And optCurrent.Checked = False) Then
                Throw New Exception("Select Life Style Analysis Data Entered For option.")
            Else
                Dim str_ As String = "Upon export, all monthly expense data entered in CIS (Part D) for the party selected" & Environment.NewLine _
                & "above will be replaced by data from Divorce Financials. Divorce Financials file will" & Environment.NewLine _
                & "be saved. Continue?"

                ' No is the default button; answering No still closes the form, with NeedExport
                ' left False.
                If MessageBox.Show(str_, "Export Data to CIS", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    If optJoint.Checked Then
                        ' Joint maps to 1 and current to 2.
                        LifeStyleAnalyzerBO_.LSAExportType = 1
                    Else
                        LifeStyleAnalyzerBO_.LSAExportType = 2
                    End If
                    NeedExport_ = True
                End If
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub optJoint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint.CheckedChanged
        ' Only a change to checked enables OK; unchecking never disables it again.
        If optJoint.Checked Then
            btnOk.Enabled = True
        End If
    End Sub

    Private Sub optCurrent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCurrent.CheckedChanged
        If optCurrent.Checked Then
            btnOk.Enabled = True
        End If
    End Sub
End Class
