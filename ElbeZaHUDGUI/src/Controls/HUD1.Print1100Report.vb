' Shows a report for the current purchase object in a modal template form when the print button is
' clicked, and reports any failure in an error message box.
#Region " Imports "

Imports System.Data.SqlClient
Imports ElbeZa.HUD.BO

#End Region
Namespace Controls
    Partial Public Class HUD1
        Inherits System.Windows.Forms.UserControl
        Implements IHudRefControl


        Private Sub btnPrint1100Rpt__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint1100Rpt_.Click

            Try

                Dim frmGBC As ElbeZa.HUD.Print.frmTemplateTextControl
                Dim ucGBC As ElbeZa.HUD.Print.IucTxControl = New ElbeZa.HUD.Print.uc1101Report(PurchaseBO_, HUDKey.clsMain.HUDModStatus.Rpt)

                frmGBC = New ElbeZa.HUD.Print.frmTemplateTextControl(ucGBC)

                ' The Using block disposes the form once the modal dialog closes, whether
                ' ShowDialog returns normally or throws.
                Using frmGBC
                    frmGBC.ShowDialog()
                End Using

            Catch exp As Exception

                MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End Sub
    End Class
End Namespace
