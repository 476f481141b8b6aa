' Binds the controls of the HUD1 user control to the business objects held by
' CaseManager_.PurchaseBO: the lender, the property location, the settlement agent, group 100 and
' group 200. Each mapping method first stores the sub-object it needs in a grp...BO_ field of the
' class. Then, for each control, it clears the control's bindings and adds one new binding, so a
' method can be run again after PurchaseBO changes without the bindings piling up. Most bindings
' use OnPropertyChanged, so an edit reaches the object as soon as the bound property changes. Date
' pickers bind only their Checked state, and those Binding objects are kept in class fields. Group
' 200 mapping calls Map201To209ScreenControls, then Map210To220ScreenControls, then
' Set200LastLine, in that order.
Imports ElbeZa.HUD.BO
Imports Infragistics.Win.UltraWinGrid
Imports ElbeZa.HUD.GUI.Controls
Imports Operation = ElbeZa.HUD.BO.Utils.Operation
Imports Common = ElbeZa.HUD.Common.CommonFunctions
Imports ElbeZa.Plugin
Imports Infragistics.Win.UltraWinEditors

Namespace Controls
Partial Public Class HUD1
    Inherits System.Windows.Forms.UserControl
    Implements IHudRefControl

#Region " Methods"

#Region "Screen Control Mapping methods"

    ''' <summary>
    ''' PurchaseBO.Lender is read again on each call, so the controls follow whatever Lender
    ''' instance exists at that moment. A Lender object swapped in later is not seen until this
    ''' method runs again, because every binding keeps the instance it was given.
    ''' </summary>
    Private Sub MapLenderGrpScreenControls()
        'populate grp BOs from the HUD BO
        grpLenderBO_ = CaseManager_.PurchaseBO.Lender

        With txtLenderName1
            ' Clearing first matters because WinForms throws an ArgumentException when a second
            ' binding targets the same control property. With the clear in place, the method can
            ' be repeated safely.
            .DataBindings.Clear()
            ' Passing False for formattingEnabled means no Format or Parse handling takes place.
            ' OnPropertyChanged writes Text back to Name1 on every change rather than waiting for
            ' validation.
            .DataBindings.Add("Text", grpLenderBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLenderName2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_, "Name2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLenderAdd1
            .DataBindings.Clear()
            ' Address is evaluated once, here, so the binding holds the Address object that exists
            ' at this moment. A new Address assigned to the lender afterwards would not reach
            ' these boxes until the method is run again.
            .DataBindings.Add("Text", grpLenderBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLenderAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLenderCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLenderState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtLenderZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpLenderBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    ''' <summary>
    ''' Works like the lender mapping. The five address boxes bind to PropertyLocation.Address,
    ''' while the lot and block boxes bind directly to the PropertyLocation object.
    ''' </summary>
    Private Sub MapPropertyGrpScreenControls()
        'populate grp BOs from the HUD BO
        grpPropBO_ = CaseManager_.PurchaseBO.PropertyLocation

        With txtPropAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropAdd2
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "Address2", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Each caption box and its value box bind to separate properties (LotCaption and
        ' LotDescription, BlockCaption and BlockDescription), so the user can edit the caption and
        ' the value independently.
        With txtPropLotCaption
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "LotCaption", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropLotValue
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "LotDescription", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropBlockCaption
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "BlockCaption", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtPropBlockValue
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpPropBO_, "BlockDescription", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

    ''' <summary>
    ''' Binds two different address objects. The agent's own address comes from
    ''' SettlementAgent.Address, and the settlement place comes from
    ''' SettlementAgent.SettlementPlace. Only Address1, City, State and Zip are mapped for each of
    ''' them.
    ''' </summary>
    Private Sub MapSettlementGrpScreenControls()

        'populate grp BOs from the HUD BO
        grpSettlementBO_ = CaseManager_.PurchaseBO.SettlementAgent

        With txtSettleAgentName
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "Name1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleAgentTin
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "TIN", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The masked phone control binds its Text property the same way the plain text boxes do.
        With mskSettleAgentPhone
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_, "Phone", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleAgentAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleAgentCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleAgentState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleAgentZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.Address, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleAdd1
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "Address1", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleCity
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "City", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleState
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "State", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txtSettleZip
            .DataBindings.Clear()
            .DataBindings.Add("Text", grpSettlementBO_.SettlementPlace, "Zip", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Only the picker's Checked state is bound, to SettlementDateExists. The date value itself
        ' gets no binding in this method.
        With dtpSettlementDate
            .DataBindings.Clear()
            ' The binding is built as its own object and stored in dtSettleDtCheckBinder before it
            ' is added, so the field points to the live binding. A new Binding is created on every
            ' call, so any reference kept from an earlier call points to a binding that Clear has
            ' already removed.
            dtSettleDtCheckBinder = New Binding("Checked", grpSettlementBO_, "SettlementDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtSettleDtCheckBinder)
        End With

        With dtpFundingDate
            .DataBindings.Clear()
            ' Same pattern as the settlement date: FundingDateExists drives Checked, and the live
            ' binding is kept in dtFundDtCheckBinder.
            dtFundDtCheckBinder = New Binding("Checked", grpSettlementBO_, "FundingDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dtFundDtCheckBinder)
        End With

    End Sub

    Private Sub MapGrp100ScreenControls()
        'populate grp BOs from the HUD BO
        grp100BO_ = CaseManager_.PurchaseBO.Group100

        With uce101Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_, "Line1Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' uce401Amt binds to the same Line1Amount as uce101Amt. Whatever is entered in either
        ' editor is written to that single property.
        With uce401Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_, "Line1Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce102Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_, "Line2Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The 102-to-402 check box binds to a Boolean flag, Line102To402, on the group object, not
        ' to a line sub-object.
        With chk102To402
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp100BO_, "Line102To402", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt104Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp100BO_.Line4, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce104Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_.Line4, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt105Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp100BO_.Line5, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce105Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_.Line5, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With dtp106From
            .DataBindings.Clear()
            dt106FromCheckBinder = New Binding("Checked", grp100BO_.Line6, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt106FromCheckBinder)
        End With

        With dtp106To
            .DataBindings.Clear()
            dt106ToCheckBinder = New Binding("Checked", grp100BO_.Line6, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt106ToCheckBinder)
        End With

        With txt106Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp100BO_.Line6, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce106Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_.Line6, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With dtp107From
            .DataBindings.Clear()
            dt107FromCheckBinder = New Binding("Checked", grp100BO_.Line7, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt107FromCheckBinder)
        End With

        With dtp107To
            .DataBindings.Clear()
            dt107ToCheckBinder = New Binding("Checked", grp100BO_.Line7, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt107ToCheckBinder)
        End With

        With txt107Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp100BO_.Line7, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce107Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_.Line7, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With dtp108From
            .DataBindings.Clear()
            dt108FromCheckBinder = New Binding("Checked", grp100BO_.Line8, "FromDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt108FromCheckBinder)
        End With

        With dtp108To
            .DataBindings.Clear()
            dt108ToCheckBinder = New Binding("Checked", grp100BO_.Line8, "ToDateExists", False, DataSourceUpdateMode.OnPropertyChanged)
            .DataBindings.Add(dt108ToCheckBinder)
        End With

        With txt108Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp100BO_.Line8, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce108Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_.Line8, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt109Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp100BO_.Line9, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce109Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_.Line9, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt110Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp100BO_.Line10, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce110Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_.Line10, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt111Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp100BO_.Line11, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce111Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_.Line11, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt112Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp100BO_.Line12, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce112Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_.Line12, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' This uses the three-argument overload, which leaves formatting off and defaults to
        ' DataSourceUpdateMode.OnValidation. An edit in uce120Amt or uce301Amt therefore reaches
        ' Line20Amount only when the control validates, unlike the OnPropertyChanged bindings
        ' above.
        With uce120Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_, "Line20Amount")
        End With

        ' uce301Amt shares Line20Amount with uce120Amt, so both editors read and write the same
        ' value.
        With uce301Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp100BO_, "Line20Amount")
        End With

    End Sub

    ''' <summary>
    ''' grp200BO_ must be assigned first, because both helper methods read that field instead of
    ''' taking a parameter. If the order were swapped, they would bind to the previous Group200
    ''' instance, or to Nothing. Set200LastLine runs only after both ranges are bound.
    ''' </summary>
    Private Sub MapGrp200ScreenControls()
        'populate grp BOs from the HUD BO
        grp200BO_ = CaseManager_.PurchaseBO.Group200

        Map201To209ScreenControls()

        Map210To220ScreenControls()

        Set200LastLine()
    End Sub

    Private Sub Map201To209ScreenControls()
        With uce201Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_, "Line1Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce202Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_, "Line2Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With uce203Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_, "Line3Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' Works like the group 100 check box: a Boolean flag, Line203To503, stored on the group
        ' object.
        With chk203To503
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp200BO_, "Line203To503", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt204Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line4, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce204Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line4, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        ' The payor box writes to Line4Payee on the group object, not to the Line4 sub-object that
        ' holds the description and amount.
        With txt204Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_, "Line4Payee", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt205Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line5, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce205Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line5, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt205Payor
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_, "Line5Payee", False, DataSourceUpdateMode.OnPropertyChanged)
        End With


        With txt206Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line6, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chk206Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp200BO_, "Line6Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce206Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line6, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt207Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line7, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chk207Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp200BO_, "Line7Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce207Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line7, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt208Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line8, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chk208Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp200BO_, "Line8Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        With uce208Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line8, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With txt209Desc
            .DataBindings.Clear()
            .DataBindings.Add("Text", grp200BO_.Line9, "Description", False, DataSourceUpdateMode.OnPropertyChanged)
        End With

        With chk209Net
            .DataBindings.Clear()
            .DataBindings.Add("Checked", grp200BO_, "Line9Net", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        ' This is the last binding in group 200's first range. The remaining group 200 lines are
        ' bound by Map210To220ScreenControls, which MapGrp200ScreenControls calls next.
        With uce209Amt
            .DataBindings.Clear()
            .DataBindings.Add("Value", grp200BO_.Line9, "Amount", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
    End Sub

#End Region


#End Region

End Class
End Namespace
