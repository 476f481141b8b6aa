''' <summary>
''' Lets the user choose which release-order documents to print, using the order info taken from the
''' release-track object passed to the constructor. Both the payoff and invoice boxes start ticked.
''' On load, the IncludeStatuaryFlag checkbox is bound to the order, and its visibility and
''' enablement are set; both are set again each time the payoff box changes. OK copies the two boxes
''' into PrintPayoff and PrintInvoice and sets ContinuePrinting, but it keeps the form open when
''' neither box is ticked. Close leaves ContinuePrinting False, so a caller reads the three
''' properties after the form closes to decide what to print.
''' </summary>
Public Class frmPrintOption
    ' ----------------------------------------------------------------------------------
    ' This class displays the print option/selection
    ' The print option is based on the Release order level.
    ' ----------------------------------------------------------------------------------
    Private ReleaseTrackBO_ As BO.ReleaseTrack = Nothing
    Private OrderBO_ As BO.ReleaseOrderInfo = Nothing

    ''' <summary>
    ''' Nothing assigned to a Boolean gives False, so PrintInvoice and PrintPayoff read False until
    ''' OK succeeds.
    ''' </summary>
    Private PrintInvoice_ As Boolean = Nothing
    Private PrintPayoff_ As Boolean = Nothing
    ''' <summary>
    ''' Only a successful OK sets this True; Close sets it False, and closing the window any other
    ''' way leaves it at False.
    ''' </summary>
    Private PrintContinue_ As Boolean = False

    ' --------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------
    Public Sub New(ByVal RTractBO As BO.ReleaseTrack)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ReleaseTrackBO_ = RTractBO
        ' The order object is fetched once here and then serves both the checkbox binding and the
        ' visibility rules.
        OrderBO_ = ReleaseTrackBO_.OrderInfo()
        chkPayoff_.Checked = True
        chkInv_.Checked = True
    End Sub
    ' --------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------
    Public ReadOnly Property PrintInvoice() As Boolean
        Get
            Return PrintInvoice_
        End Get
    End Property
    ' --------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------
    Public ReadOnly Property PrintPayoff() As Boolean
        Get
            Return PrintPayoff_
        End Get
    End Property
    ' --------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------
    Public ReadOnly Property ContinuePrinting() As Boolean
        Get
            Return PrintContinue_
        End Get
    End Property
    ' --------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------
    Private Sub frmPrintOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MapScreenControls()

    End Sub
    ' --------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------
    Private Sub MapScreenControls()
        With chkIncStatuary_
            .DataBindings.Clear()
            ' With OnPropertyChanged, each tick is written straight to IncludeStatuaryFlag on the
            ' order object, whether the form later closes by OK or Close.
            .DataBindings.Add("Checked", OrderBO_, "IncludeStatuaryFlag", False, DataSourceUpdateMode.OnPropertyChanged)
        End With
        SetControlProperties()
    End Sub
    ' --------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------
    Private Sub SetControlProperties()
        With chkIncStatuary_
            ' The box is visible only when the order has statuary language and payoff is ticked;
            ' for example, StatuaryLanguageExists True with payoff unticked hides it.
            .Visible = Me.OrderBO_.StatuaryLanguageExists And chkPayoff_.Checked
            ' When StatuaryMandatoryFlag is True, the box can still be shown but cannot be
            ' changed.
            .Enabled = Not Me.OrderBO_.StatuaryMandatoryFlag
        End With
    End Sub
    ' --------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            PrintContinue_ = False
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ' --------------------------------------------------------------------------------
    ' --------------------------------------------------------------------------------
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            PrintPayoff_ = chkPayoff_.Checked
            PrintInvoice_ = chkInv_.Checked
            ' With neither box ticked, the exception is caught below, the message is shown, and
            ' the form stays open with ContinuePrinting unchanged.
            If Not (PrintPayoff_ Or PrintInvoice_) Then
                Throw New Exception("No print option is selected.")
            Else
                PrintContinue_ = True
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every payoff toggle so that the statuary box appears and disappears with it.
    ''' </summary>
    Private Sub chkPayoff__CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPayoff_.CheckedChanged
        Try
            SetControlProperties()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
