' Lets the user edit a purchase's group 200 retained, trust and seller amounts while showing their
' running sum. On load the form takes Group200 from the purchase passed to the constructor and
' copies its values into five editors. Any editor change recomputes the total. OK writes the
' values back, copies the seller amount to group 500, and sets the flag the caller reads after
' closing. Cancel closes without writing anything.
Imports ElbeZa.HUD.BO

Namespace Forms
Public Class frm201Details


    ''' <summary>
    ''' Assigned only in MapScreenControls, so btnOk_Click depends on the form having loaded first.
    ''' </summary>
    Private WithEvents grp200BO_ As grp200

#Region "Constructor"
    Public Sub New(ByVal Parent As ElbeZa.HUD.BO.Purchase)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ParentBO_ = Parent
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region


#Region "Properties"

    Private bNeedRefresh As Boolean = False
    Private ParentBO_ As Purchase


    ''' <summary>
    ''' Read by the caller after the dialog closes; true only when OK was pressed.
    ''' </summary>
    Public ReadOnly Property CallerNeedRefresh() As Boolean
        Get
            Return bNeedRefresh
        End Get
    End Property

#End Region

#Region "Form Events"

    Private Sub frm201Details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MapScreenControls()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        bNeedRefresh = True

        With grp200BO_
            .Retained701Amount = uce701Ret.Value
            .Retained702Amount = uce702Ret.Value
            .Retained704Amount = uce704Ret.Value
            .AmountToTrust = uceTrustAmt.Value
            .AmountToSeller = uce501Seller.Value

            ParentBO_.Group500.Line1Amount = uce501Seller.Value

        End With

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        bNeedRefresh = False

        Me.Close()
    End Sub

#End Region

#Region "Methods"

    Private Sub MapScreenControls()
        grp200BO_ = ParentBO_.Group200

        With grp200BO_
            uce701Ret.Value = .Retained701Amount
            uce702Ret.Value = .Retained702Amount
            uce704Ret.Value = .Retained704Amount
            uce501Seller.Value = .AmountToSeller
            uceTrustAmt.Value = .AmountToTrust
        End With

        ' The total is computed from the editors, not the business object.
        RefreshTotal()

    End Sub

    Private Sub RefreshTotal()
        uce201Total.Value = Total201Amount
    End Sub
#End Region

#Region "  Utility  "

    Private ReadOnly Property Total201Amount() As Double
        Get
            Dim dTotal As Double = 0.0

            ' For example, 100 + 50 + 0 + 300 + 25 gives 475.
            dTotal = uce701Ret.Value + uce702Ret.Value + uce704Ret.Value + uce501Seller.Value + uceTrustAmt.Value
            Return dTotal
        End Get
    End Property

#End Region

#Region " General Entry Screen Processesing "

    Private Sub uceRet_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uce701Ret.GotFocus, uce702Ret.GotFocus, uce704Ret.GotFocus, uce501Seller.GotFocus, uceTrustAmt.GotFocus

        Try
            ' sender is typed Object, so SelectAll is bound late; any exception is swallowed and
            ' the editor keeps focus without a selection.
            sender.SelectAll()

        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub uceRet_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uce701Ret.ValueChanged, uce702Ret.ValueChanged, uce704Ret.ValueChanged, uce501Seller.ValueChanged, uceTrustAmt.ValueChanged

        ' This also fires while MapScreenControls fills the editors.
        RefreshTotal()

    End Sub
End Class
End Namespace
