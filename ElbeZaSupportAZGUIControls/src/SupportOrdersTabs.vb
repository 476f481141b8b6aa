''' <summary>
''' Hosts an order control and a modifications control, each docked to fill its own tab page and
''' created together on the first Load or RefreshControl, whichever comes first. RefreshControl
''' refreshes both children, while SelectTab and ChangeTab only change which page is shown.
''' </summary>
Public Class SupportOrdersTabs

    Private WithEvents SupportOrder_ As ucSupportOrder
    Private WithEvents SupportModification_ As ucSupportModifications

    Public Sub RefreshControl()
        ' Creates the children if Load has not run yet, so the two calls below never hit Nothing.
        If SupportOrder_ Is Nothing Then LoadAllControls()
        SupportOrder_.RefreshControl()
        SupportModification_.RefreshControl()
    End Sub

    ''' <summary>
    ''' TabName is a section key (SupportOrderSection), the pages are in the section order.
    ''' </summary>
    Public Sub SelectTab(ByVal TabName As String)
        ' Enum.Parse throws for a name not in SupportOrderSection; the value is shifted down by
        ' one, so a section worth 1 selects page 0.
        Me.tabSupportOrders_.SelectedIndex = CInt([Enum].Parse(GetType(SupportOrderSection), TabName)) - 1
    End Sub

    Private Sub SupportOrdersTabs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips creation when RefreshControl already built the children, so no second copy is
        ' added to the pages.
        If SupportOrder_ Is Nothing Then LoadAllControls()
    End Sub

    Private Sub LoadAllControls()

        SupportOrder_ = New ucSupportOrder
        SupportOrder_.Dock = DockStyle.Fill
        Me.tabSupportOrder_.Controls.Add(SupportOrder_)

        SupportModification_ = New ucSupportModifications
        SupportModification_.Dock = DockStyle.Fill
        Me.tabSupportModification_.Controls.Add(SupportModification_)

    End Sub

    ''' <summary>
    ''' Stops at the first or last page instead of wrapping, keeping SelectedIndex within 0 to
    ''' TabCount - 1.
    ''' </summary>
    Public Sub ChangeTab(ByVal MoveTo As ElbeZa.SupportAZ.Common.ChangeTabTo)
        Select Case MoveTo
            Case Common.ChangeTabTo.Privious
                If tabSupportOrders_.SelectedIndex > 0 Then
                    tabSupportOrders_.SelectedIndex = tabSupportOrders_.SelectedIndex - 1
                End If
            Case Common.ChangeTabTo.Next
                If tabSupportOrders_.SelectedIndex < tabSupportOrders_.TabCount - 1 Then
                    tabSupportOrders_.SelectedIndex = tabSupportOrders_.SelectedIndex + 1
                End If
        End Select
    End Sub

End Class
