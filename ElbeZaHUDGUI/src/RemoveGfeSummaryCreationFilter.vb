' Collapses a grid band's summary footer unless its rows belong to the lender-credit tolerance
' category. After the grid builds each summary value element, the first row of that summary's rows
' supplies the category, and for any other category the enclosing footer gets an empty rectangle.
Imports ElbeZa.HUD.BO.grpGFE
Imports ElbeZa.HUD.BO.grpOrder
Public Class RemoveGfeSummaryCreationFilter
    Implements Infragistics.Win.IUIElementCreationFilter


#Region " IUIElementCreationFilter Members "

    Public Sub AfterCreateChildElements(ByVal parent As Infragistics.Win.UIElement) Implements Infragistics.Win.IUIElementCreationFilter.AfterCreateChildElements
        If TypeOf parent Is Infragistics.Win.UltraWinGrid.SummaryValueUIElement Then
            Dim Summary As Infragistics.Win.UltraWinGrid.SummaryValue = DirectCast(parent.GetContext(GetType(Infragistics.Win.UltraWinGrid.SummaryValue), True), Infragistics.Win.UltraWinGrid.SummaryValue)

            ' Only the first row decides for the whole footer; with no rows nothing changes.
            If Summary.ParentRows.Count > 0 Then
                Dim GridRow As Infragistics.Win.UltraWinGrid.UltraGridRow = Summary.ParentRows(0)

                ' Bands lacking TolCatID keep their footer.
                If GridRow.Band.Columns.Exists("TolCatID") Then
                    Select Case CType(GridRow.Cells("TolCatID").Value, GfeTolCategoryType)

                        Case Is = GfeTolCategoryType.LenderCreditInGFE
                        Case Else
                            ' Climbs from summary line to fixed summary area to footer; any other
                            ' element type at a step leaves the layout as is.
                            Dim hRemoveElement As Infragistics.Win.UIElement = parent.Parent
                            If TypeOf hRemoveElement Is Infragistics.Win.UltraWinGrid.FixedSummaryLineUIElement Then
                                hRemoveElement = hRemoveElement.Parent
                                If TypeOf (hRemoveElement) Is Infragistics.Win.UltraWinGrid.FixedSummaryAreaUIElement Then
                                    hRemoveElement = hRemoveElement.Parent
                                    If TypeOf hRemoveElement Is Infragistics.Win.UltraWinGrid.SummaryFooterUIElement Then
                                        hRemoveElement.Rect = New Rectangle(0, 0, 0, 0)
                                    End If
                                End If
                            End If
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' False lets the grid build children normally; all work happens afterwards.
    ''' </summary>
    Public Function BeforeCreateChildElements(ByVal parent As Infragistics.Win.UIElement) As Boolean Implements Infragistics.Win.IUIElementCreationFilter.BeforeCreateChildElements
        Return False
    End Function

#End Region

End Class
