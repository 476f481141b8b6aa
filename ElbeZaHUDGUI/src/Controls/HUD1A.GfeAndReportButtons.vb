' Handles the GFE and report buttons of the HUD1A control. The simplified GFE button opens a modal
' window sized from saved settings and then refreshes GFECtrl_. The manual GFE checkbox sets
' grpGFEBO_.AutoGFEPrint, and ResetGfeTabs adds or removes the manual GFE tab to match.
' colRemovedGfeTabs is the state these methods share: it holds the removed tab until the tab is
' reinserted.
Imports ElbeZa.HUD.BO
Imports ElbeZa.HUD.Data.DataFetcher
Imports ElbeZa.HUD.GUI.Controls.Classes
Imports ElbeZa.HUD.Data.Common
Imports ElbeZa.GridEditControlWrapper
Imports System.Windows.Forms
Imports ElbeZa.HUD.GUI.BindingControls
Imports ElbeZa.HUD.Print

Namespace Controls

    Partial Public Class HUD1A
        Inherits System.Windows.Forms.UserControl
        Implements IHudRefControl

        Private Sub btnSimplifiedGFE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimplifiedGFE.Click
            Try
                Dim ucSimplifiedGfe As ucGFESimplified
                Dim pnl As Form

                Try
                    ucSimplifiedGfe = New ucGFESimplified(PurchaseBO_)
                    With ucSimplifiedGfe
                        .Dock = DockStyle.Fill
                        .Font = btnSimplifiedGFE.Font
                        ucSimplifiedGfe.RefreshControl()
                    End With

                    pnl = New Form
                    With pnl
                        .Width = 750
                        .Height = 580
                        .StartPosition = FormStartPosition.CenterParent
                        .ShowIcon = False
                        .Text = "Simplified GFE View"

                        'open the form based on last used state
                        Try
                            ' Any failure while reading the saved window settings is swallowed, so
                            ' the form still opens with its default size and position.
                            If My.Settings.SimpleGfeWindowState = FormWindowState.Normal Then
                                If My.Settings.SimpleGfeStartPos = FormStartPosition.Manual Then _
                                    .Size = My.Settings.SimpleGfeSize
                            Else
                                .WindowState = FormWindowState.Maximized
                            End If
                        Catch exp As Exception
                        End Try

                    End With

                    ucSimplifiedGfe.Parent = pnl

                    ' The form is disposed explicitly because ShowDialog does not dispose a form
                    ' when it closes.
                    pnl.ShowDialog()
                    pnl.Dispose()

                Catch exp As Exception
                    MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Finally
                ' This runs in Finally, so the main GFE control is refreshed even if building or
                ' showing the dialog fails.
                GFECtrl_.RefreshControl()
            End Try
        End Sub

        Private Sub lblGfePrintOpt__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGfePrintOpt_.Click
            ' If auto print is off, the checkbox stays visible. If auto print is on, each click
            ' toggles it: visible True gives False, then False gives True.
            chkManualGfe_.Visible = Not grpGFEBO_.AutoGFEPrint Or Not chkManualGfe_.Visible
        End Sub

        Private Sub chkManualGfe__CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkManualGfe_.CheckedChanged
            ' Checking the manual box turns auto printing off, and unchecking it turns auto
            ' printing back on.
            grpGFEBO_.AutoGFEPrint = Not chkManualGfe_.Checked
            ResetGfeTabs()
        End Sub

        Private Sub ResetGfeTabs()
            Dim manualTabPage As TabPage = Nothing
            If grpGFEBO_.AutoGFEPrint Then
                ' The tab is stashed only if it is currently present, which keeps a second removal
                ' from overwriting the stored page with nothing.
                If Not tabGFE_.TabPages.Item(Constants.GFETab.ManualGFE.ToString) Is Nothing Then
                    colRemovedGfeTabs = New Microsoft.VisualBasic.Collection
                    manualTabPage = tabGFE_.TabPages.Item(Constants.GFETab.ManualGFE.ToString)
                    colRemovedGfeTabs.Add(manualTabPage, manualTabPage.Name)
                    tabGFE_.TabPages.RemoveByKey(Constants.GFETab.ManualGFE.ToString())
                End If
            Else
                If Not colRemovedGfeTabs Is Nothing Then
                    ' Microsoft.VisualBasic.Collection is 1-based, so item 1 is the single stored
                    ' page. The page is reinserted as the second tab at index 1.
                    manualTabPage = CType(colRemovedGfeTabs(1), TabPage)
                    tabGFE_.TabPages.Insert(1, manualTabPage)
                    colRemovedGfeTabs = Nothing
                    'Load the manual GFE tab when it's added to the GFE tabcontrol
                    LoadManualGFEControl()
                    GFEManualCtrl_.RefreshControl()
                    tabGFE_.SelectedTab = tabGFE_.TabPages.Item(Constants.GFETab.ManualGFE.ToString)
                End If
            End If
        End Sub

        Private Sub btnPrint1100Rpt__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint1100Rpt_.Click
            Try
                Dim frm As Print.frmTemplateTextControl
                Dim uc As Print.IucTxControl
                ' The report control is built in Update mode on the current purchase object and is
                ' hosted by the template form.
                uc = New uc1101Report(PurchaseBO_, HUDKey.clsMain.HUDModStatus.Update)
                frm = New Print.frmTemplateTextControl(uc)
                frm.ShowDialog()
                frm.Dispose()
            Catch exp As Exception
                MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Sub

    End Class

End Namespace
