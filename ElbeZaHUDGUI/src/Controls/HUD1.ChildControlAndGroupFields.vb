' Holds the child controls and business objects of HUD1 as WithEvents fields, so that Handles
' clauses elsewhere in the partial class follow whichever instance each field currently holds.
Imports System.Windows.Forms
Imports ElbeZa.HUD.GUI.Controls.SharedClass

Namespace Controls
Partial Public Class HUD1
    Inherits System.Windows.Forms.UserControl
    Implements IHudRefControl

#Region " Global Members "

    ''' <summary>
    ''' Because the field is declared WithEvents, assigning a new object to it detaches
    ''' Handles-bound handlers from the old object and attaches them to the new one, and assigning
    ''' Nothing detaches them.
    ''' </summary>
    Private WithEvents LedCtrl_ As Ledger

    Private WithEvents s1099Ctrl_ As _1099s
    Private WithEvents ReleaseTrackCtrl_ As ReleaseTrack
    Private WithEvents GFECtrl_ As ucGFE
    Private WithEvents GFEManualCtrl_ As ucGFEManual
    Private WithEvents LTCtrl_ As ucLoanTerm
    Private WithEvents CaseInfoCtrl_ As ucCaseInfo
    Private WithEvents DocVwCtrl_ As ucHudDocsViewer
    Private WithEvents TaskDocsCtrl_ As ucDocsTasks

    '//Bind Group
    Private WithEvents PurchaseBO_ As ElbeZa.HUD.BO.Purchase
    ''' <summary>
    ''' The business-object fields follow the same rule: a Handles clause on one of them receives
    ''' events only while that field holds an instance, so events raised before the assignment are
    ''' not seen.
    ''' </summary>
    Private WithEvents grpBBO_ As ElbeZa.HUD.BO.grpB
    Private WithEvents grpBorrowerBO_ As ElbeZa.HUD.BO.grpBorrower
    Private WithEvents grpSellerBO_ As ElbeZa.HUD.BO.grpSeller
    Private WithEvents grpLenderBO_ As ElbeZa.HUD.BO.grpLender
    Private WithEvents grpPropBO_ As ElbeZa.HUD.BO.grpProperty
    Private WithEvents grpSettlementBO_ As ElbeZa.HUD.BO.grpSettlementAgent

    Private WithEvents grp100BO_ As ElbeZa.HUD.BO.grp100
    Private WithEvents grp200BO_ As ElbeZa.HUD.BO.grp200
    Private WithEvents grp300BO_ As ElbeZa.HUD.BO.grp300
    Private WithEvents grp400BO_ As ElbeZa.HUD.BO.grp400
    Private WithEvents grp500BO_ As ElbeZa.HUD.BO.grp500
    Private WithEvents grp600BO_ As ElbeZa.HUD.BO.grp600
    Private WithEvents grp700BO_ As ElbeZa.HUD.BO.grp700
    Private WithEvents grp800BO_ As ElbeZa.HUD.BO.grp800
    Private WithEvents grp900BO_ As ElbeZa.HUD.BO.grp900
    Private WithEvents grp1000BO_ As ElbeZa.HUD.BO.grp1000
    Private WithEvents grp1100BO_ As ElbeZa.HUD.BO.grp1100
    Private WithEvents grp1200BO_ As ElbeZa.HUD.BO.grp1200
    Private WithEvents grp1300BO_ As ElbeZa.HUD.BO.grp1300
    '//---------------------------------------------------------------


#End Region

End Class
End Namespace
