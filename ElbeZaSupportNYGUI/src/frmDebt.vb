' Builds a dialog for adding or editing one debt entry. It picks a detail user control from a
' DebtGroup value, places it in a panel and forwards the Previous, Next and Save buttons to it.
' The constructor only stores the case manager, so init must be called next to create the control;
' until then the button handlers do nothing. Every handler repeats init's group-to-control
' mapping, so the DirectCast in each branch matches the type init created. Adding the control to
' the panel triggers a resize that fits the form around it.
Imports ElbeZa.SupportNY.Common
Imports ElbeZa.SupportNY.BO

Public Class frmDebt
    ' Fields
    Private debtDetailCtrl_ As UserControl = Nothing

    ''' <summary>
    ''' Group passed to init; the handlers switch on it to know which control type to cast to.
    ''' </summary>
    Private Group_ As DebtGroup

    ''' <summary>
    ''' Case manager from the constructor, handed to each detail control that init creates.
    ''' </summary>
    Private Manager_ As CaseManager


    ' Methods
    Public Sub New(ByVal Manager As CaseManager)
        Me.InitializeComponent()
        Me.Manager_ = Manager
    End Sub

    ''' <summary>
    ''' Creates the control for the group and passes it the case manager and ID, plus the group
    ''' itself for the two controls that serve several groups. It then adds the control to the panel
    ''' and calls the control's init. Guid.Empty gives an "Add" title and any other ID gives "Edit";
    ''' for example, TaxesPayable with a non-empty ID yields "Edit Taxes Payable".
    ''' </summary>
    Public Sub init(ByVal group As DebtGroup, ByVal ID As Guid)
        Me.Group_ = group
        Dim Title As String = ""
        Select Case group
            Case DebtGroup.AccountsPayable, DebtGroup.NotesPayable, DebtGroup.InstallmentAcctsPayable, DebtGroup.OtherLiabilities
                Me.debtDetailCtrl_ = New Controls.ucAcctsNotesAndInstallmentPayable(Me.Manager_, ID, group)
                ' Adding the control fires panelDetail_ControlAdded, so the form is sized to the
                ' control before the control's own init runs.
                Me.panelDetail.Controls.Add(Me.debtDetailCtrl_)
                DirectCast(Me.debtDetailCtrl_, Controls.ucAcctsNotesAndInstallmentPayable).init()
                Exit Select
            Case DebtGroup.BrokersMarginAccts
                Me.debtDetailCtrl_ = New Controls.ucBrokersMarginAccts(Me.Manager_, ID)
                Me.panelDetail.Controls.Add(Me.debtDetailCtrl_)
                DirectCast(Me.debtDetailCtrl_, Controls.ucBrokersMarginAccts).init()
                Exit Select
            Case DebtGroup.MortgagePayable
                Me.debtDetailCtrl_ = New Controls.ucMortgagePayable(Me.Manager_, ID)
                Me.panelDetail.Controls.Add(Me.debtDetailCtrl_)
                DirectCast(Me.debtDetailCtrl_, Controls.ucMortgagePayable).init()
                Exit Select
            Case DebtGroup.InterestPayable, DebtGroup.TaxesPayable
                Me.debtDetailCtrl_ = New Controls.ucInterestAndTaxesPayable(Me.Manager_, ID, group)
                Me.panelDetail.Controls.Add(Me.debtDetailCtrl_)
                DirectCast(Me.debtDetailCtrl_, Controls.ucInterestAndTaxesPayable).init()
                Exit Select
            Case DebtGroup.LoansOnLifeInsPol
                Me.debtDetailCtrl_ = New Controls.ucLoansOnLifeInsPolicy(Me.Manager_, ID)
                Me.panelDetail.Controls.Add(Me.debtDetailCtrl_)
                DirectCast(Me.debtDetailCtrl_, Controls.ucLoansOnLifeInsPolicy).init()
                Exit Select
        End Select
        ' When no case matched, the form's text is left unchanged.
        If (Not Me.debtDetailCtrl_ Is Nothing) Then
            If (ID = Guid.Empty) Then
                Title = "Add " + Me.GetCaption(Me.Group_)
            Else
                Title = "Edit " + Me.GetCaption(Me.Group_)
            End If
            Me.Text = Title
        End If
    End Sub

    ''' <summary>
    ''' Maps each group to its display text for the title; a group not listed here gives an empty
    ''' string.
    ''' </summary>
    Private Function GetCaption(ByVal Group As DebtGroup) As String
        Dim Caption As String = ""
        Select Case Group
            Case DebtGroup.AccountsPayable
                Caption = "Accounts Payable"
                Exit Select
            Case DebtGroup.NotesPayable
                Caption = "Notes Payable"
                Exit Select
            Case DebtGroup.InstallmentAcctsPayable
                Caption = "Installment Accts Payable (security arrangements, chattel mortgages)"
                Exit Select
            Case DebtGroup.BrokersMarginAccts
                Caption = "Broker’s Margin Accounts"
                Exit Select
            Case DebtGroup.MortgagePayable
                Caption = "Mortgage Payable on Real Estate"
                Exit Select
            Case DebtGroup.InterestPayable
                Caption = "Interest Payable"
                Exit Select
            Case DebtGroup.TaxesPayable
                Caption = "Taxes Payable"
                Exit Select
            Case DebtGroup.LoansOnLifeInsPol
                Caption = "Loan’s on Life Insurance Policies"
                Exit Select
            Case DebtGroup.OtherLiabilities
                Caption = "(i) Other Liabilities"
                Exit Select
        End Select
        Return Caption
    End Function

    ''' <summary>
    ''' Closing with DialogResult.Cancel lets the caller tell that the edit was dropped.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks the current control to move to its next record; the cast type must match what init
    ''' created for Group_.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
        If (Not Me.debtDetailCtrl_ Is Nothing) Then
            Select Case Me.Group_
                Case DebtGroup.AccountsPayable, DebtGroup.NotesPayable, DebtGroup.InstallmentAcctsPayable, DebtGroup.OtherLiabilities
                    DirectCast(Me.debtDetailCtrl_, Controls.ucAcctsNotesAndInstallmentPayable).MoveNext()
                    Exit Select
                Case DebtGroup.BrokersMarginAccts
                    DirectCast(Me.debtDetailCtrl_, Controls.ucBrokersMarginAccts).MoveNext()
                    Exit Select
                Case DebtGroup.MortgagePayable
                    DirectCast(Me.debtDetailCtrl_, Controls.ucMortgagePayable).MoveNext()
                    Exit Select
                Case DebtGroup.InterestPayable, DebtGroup.TaxesPayable
                    DirectCast(Me.debtDetailCtrl_, Controls.ucInterestAndTaxesPayable).MoveNext()
                    Exit Select
                Case DebtGroup.LoansOnLifeInsPol
                    DirectCast(Me.debtDetailCtrl_, Controls.ucLoansOnLifeInsPolicy).MoveNext()
                    Exit Select
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Uses the same dispatch as btnNext_Click, but moves to the previous record.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrev.Click
        If (Not Me.debtDetailCtrl_ Is Nothing) Then
            Select Case Me.Group_
                Case DebtGroup.AccountsPayable, DebtGroup.NotesPayable, DebtGroup.InstallmentAcctsPayable, DebtGroup.OtherLiabilities
                    DirectCast(Me.debtDetailCtrl_, Controls.ucAcctsNotesAndInstallmentPayable).MovePrev()
                    Exit Select
                Case DebtGroup.BrokersMarginAccts
                    DirectCast(Me.debtDetailCtrl_, Controls.ucBrokersMarginAccts).MovePrev()
                    Exit Select
                Case DebtGroup.MortgagePayable
                    DirectCast(Me.debtDetailCtrl_, Controls.ucMortgagePayable).MovePrev()
                    Exit Select
                Case DebtGroup.InterestPayable, DebtGroup.TaxesPayable
                    DirectCast(Me.debtDetailCtrl_, Controls.ucInterestAndTaxesPayable).MovePrev()
                    Exit Select
                Case DebtGroup.LoansOnLifeInsPol
                    DirectCast(Me.debtDetailCtrl_, Controls.ucLoansOnLifeInsPolicy).MovePrev()
                    Exit Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Closes with OK only when SaveData returns without throwing. If it throws, the exception's
    ''' message is shown and the dialog stays open. When no control exists, SaveData does nothing,
    ''' so the dialog still closes with OK.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Me.SaveData()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Invalid", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>
    ''' Delegates saving to the current detail control; any exception from that control's Save
    ''' propagates to btnSave_Click, which reports it.
    ''' </summary>
    Private Sub SaveData()
        If (Not Me.debtDetailCtrl_ Is Nothing) Then
            Select Case Me.Group_
                Case DebtGroup.AccountsPayable, DebtGroup.NotesPayable, DebtGroup.InstallmentAcctsPayable, DebtGroup.OtherLiabilities
                    DirectCast(Me.debtDetailCtrl_, Controls.ucAcctsNotesAndInstallmentPayable).Save()
                    Exit Select
                Case DebtGroup.BrokersMarginAccts
                    DirectCast(Me.debtDetailCtrl_, Controls.ucBrokersMarginAccts).Save()
                    Exit Select
                Case DebtGroup.MortgagePayable
                    DirectCast(Me.debtDetailCtrl_, Controls.ucMortgagePayable).Save()
                    Exit Select
                Case DebtGroup.InterestPayable, DebtGroup.TaxesPayable
                    DirectCast(Me.debtDetailCtrl_, Controls.ucInterestAndTaxesPayable).Save()
                    Exit Select
                Case DebtGroup.LoansOnLifeInsPol
                    DirectCast(Me.debtDetailCtrl_, Controls.ucLoansOnLifeInsPolicy).Save()
                    Exit Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Fits the form around the added control: the form is 10 wider than the control and taller by
    ''' the button panel's height plus &amp;H32 (50). The button panel is made as wide as the detail
    ''' panel and placed at a top of the control's height plus 10. For example, a 600 by 400 control
    ''' with a 40-high button panel gives a 610 by 490 form and puts the buttons at top 410.
    ''' </summary>
    Private Sub panelDetail_ControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs) Handles panelDetail.ControlAdded
        Dim PanelHeight As Integer = e.Control.Height
        Dim PanelWidth As Integer = e.Control.Width
        Me.Size = New Size((PanelWidth + 10), ((PanelHeight + Me.pnlButtons.Height) + &H32))
        Me.panelDetail.Size = New Size(PanelWidth, PanelHeight)
        Me.pnlButtons.Width = Me.panelDetail.Width
        Me.pnlButtons.Top = (PanelHeight + 10)
    End Sub

End Class
