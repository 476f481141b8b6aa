' Hosts a set of case-information user controls, one per tab page, and routes refresh and tab
' navigation to them. The constructor builds the designer layout, creates each child control and
' places it in its page, then marks the general-info control as active. RefreshControl fans out to
' every child, while SelectTab and ChangeTab only move the tab selection.
Option Explicit On 
Imports ElbeZa.CIS.BO
Imports ElbeZa.CIS.Data
Imports System.Windows.Forms

Namespace Controls
Public Class ucCaseInfoTabs
    Implements ICISControl

#Region "Private Members"

    Private WithEvents GenInfo_ As ucGeneralInfo
    Private WithEvents WifeInfo_ As ucPlaintiffInfo
    Private WithEvents HusbandInfo_ As ucDefendantInfo
    Private WithEvents ChildrenInfo_ As ucChildreInfo
    Private WithEvents CourtInfo_ As ucCourtInfo
    Private WithEvents AttorneyInfo_ As ucAttorneyInfo
    Private WithEvents OtherAttorney_ As ucOtherAttorney
    Private WithEvents MiscParties_ As ucMiscParties
    Private WithEvents MiscValues_ As ucMiscValues

#End Region


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Must run after InitializeComponent, because the tab pages it fills are created there,
        ' and before the next line, which would otherwise touch a field that is still Nothing.
        LoadAllControls()

        ' Only the general-info control is flagged active here; the others keep their default
        ' IsControlActive value.
        GenInfo_.IsControlActive = True

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub CaseInfoTabs_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Refreshes every hosted control in this fixed order, whether or not its tab is visible.
    ''' </summary>
    Public Sub RefreshControl() Implements ICISControl.RefreshControl

        GenInfo_.RefreshControl()
        WifeInfo_.RefreshControl()
        HusbandInfo_.RefreshControl()
        ChildrenInfo_.RefreshControl()
        CourtInfo_.RefreshControl()
        AttorneyInfo_.RefreshControl()
        OtherAttorney_.RefreshControl()
        MiscParties_.RefreshControl()
        MiscValues_.RefreshControl()

    End Sub

    ''' <summary>
    ''' Brings the desired tab in focus
    ''' </summary>
    ''' <param name="TabName"></param>
    ''' <remarks></remarks>
    Public Sub SelectTab(ByVal TabName As String)

        ' The string indexer finds the page by its Name, so TabName must match a page's Name
        ' rather than its caption; an unmatched name yields Nothing.
        Me.tabCaseInfo_.SelectedTab = Me.tabCaseInfo_.TabPages(TabName.ToString)

    End Sub


    ''' <summary>
    ''' Each child fills its own tab page through DockStyle.Fill.
    ''' </summary>
    Private Sub LoadAllControls()

        GenInfo_ = New ucGeneralInfo
        GenInfo_.Dock = DockStyle.Fill
        tabGeneralInfo_.Controls.Add(GenInfo_)

        WifeInfo_ = New ucPlaintiffInfo
        WifeInfo_.Dock = DockStyle.Fill
        tabPlaintiffInfo_.Controls.Add(WifeInfo_)

        HusbandInfo_ = New ucDefendantInfo
        HusbandInfo_.Dock = DockStyle.Fill

        tabDefendantInfo_.Controls.Add(HusbandInfo_)

        ChildrenInfo_ = New ucChildreInfo
        ChildrenInfo_.Dock = DockStyle.Fill
        tabChildrenInfo_.Controls.Add(ChildrenInfo_)

        CourtInfo_ = New ucCourtInfo
        CourtInfo_.Dock = DockStyle.Fill
        tabCourtInfo_.Controls.Add(CourtInfo_)

        AttorneyInfo_ = New ucAttorneyInfo
        AttorneyInfo_.Dock = DockStyle.Fill
        tabAttorneyInfo_.Controls.Add(AttorneyInfo_)

        OtherAttorney_ = New ucOtherAttorney
        OtherAttorney_.Dock = DockStyle.Fill
        tabOppAttorney_.Controls.Add(OtherAttorney_)

        MiscParties_ = New ucMiscParties
        MiscParties_.Dock = DockStyle.Fill
        tbMiscParties_.Controls.Add(MiscParties_)

        MiscValues_ = New ucMiscValues
        MiscValues_.Dock = DockStyle.Fill
        tbMiscValues_.Controls.Add(MiscValues_)
    End Sub


    ''' <summary>
    ''' Moves the selection one page and stops at either end: with 9 pages, NextTab from index 8
    ''' fails the 8 &lt; 8 test and PrevTab from index 0 fails the &gt; 0 test, so neither changes
    ''' anything. Any other value of MoveTo is ignored.
    ''' </summary>
    Public Sub ChangeTab(ByVal MoveTo As ElbeZa.CIS.Common.ChangeTabTo)

        Select Case MoveTo
            Case Common.ChangeTabTo.PrevTab
                If tabCaseInfo_.SelectedIndex > 0 Then
                    tabCaseInfo_.SelectedIndex = tabCaseInfo_.SelectedIndex - 1
                End If

            Case Common.ChangeTabTo.NextTab
                If tabCaseInfo_.SelectedIndex < tabCaseInfo_.TabCount - 1 Then
                    tabCaseInfo_.SelectedIndex = tabCaseInfo_.SelectedIndex + 1
                End If
        End Select
    End Sub
End Class
End Namespace
