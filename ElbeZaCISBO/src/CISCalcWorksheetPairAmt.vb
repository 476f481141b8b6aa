''' <summary>
''' Groups four calculated amounts, a custodial and non-custodial pair plus a second odd pair, all
''' bound to one case manager. Every amount's total, apply-to-parent, TBD and amount events feed one
''' dedicated change event per amount. Listeners therefore learn which of the four moved, but not
''' why. SaveCompElement nests the four saved amounts under a single element. ImportData pulls each
''' amount from the matching member of another instance, pairing CP with CP and ODD_CP with ODD_CP.
''' </summary>
Public Class CISCalcWorksheetPairAmt

#Region " Class Member Declarations "

    Protected Manager_ As CaseManager
    Private WithEvents CP_ As CISCalcAmount
    Private WithEvents NCP_ As CISCalcAmount
    Private WithEvents ODD_CP_ As CISCalcAmount
    Private WithEvents ODD_NCP_ As CISCalcAmount

    Public Event CPChanged As EventHandler
    Public Event NCPChanged As EventHandler
    Public Event ODD_CPChanged As EventHandler
    Public Event ODD_NCPChanged As EventHandler

#End Region

#Region " Business Constructors "

    ''' <summary>
    ''' All four amounts receive the same manager as this object.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager

        CP_ = New CISCalcAmount(Manager_)
        NCP_ = New CISCalcAmount(Manager_)
        ODD_CP_ = New CISCalcAmount(Manager_)
        ODD_NCP_ = New CISCalcAmount(Manager_)
    End Sub
#End Region

#Region " Business Properties and Methods "
    Public ReadOnly Property CP() As CISCalcAmount
        Get
            Return CP_
        End Get
    End Property
    Public ReadOnly Property NCP() As CISCalcAmount
        Get
            Return NCP_
        End Get
    End Property

    Public ReadOnly Property ODD_CP() As CISCalcAmount
        Get
            Return ODD_CP_
        End Get
    End Property

    Public ReadOnly Property ODD_NCP() As CISCalcAmount
        Get
            Return ODD_NCP_
        End Get
    End Property

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' A Nothing manager is tolerated here, which turns the dirty flag into a no-op.
            If Manager_ IsNot Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property
#End Region

#Region "Business Methods"

    Private Sub CP_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles CP_.TotalChanged _
                                                                                          , CP_.ApplyChangesToParent _
                                                                                          , CP_.TBDChanged _
                                                                                          , CP_.AmountChanged
        ' Four distinct sources map onto CPChanged, and the handler passes Nothing for sender and
        ' arguments, so subscribers must read CP again themselves.
        RaiseEvent CPChanged(Nothing, Nothing)
    End Sub

    Private Sub NCP_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles NCP_.TotalChanged _
                                                                                         , NCP_.ApplyChangesToParent _
                                                                                         , NCP_.TBDChanged _
                                                                                         , NCP_.AmountChanged
        RaiseEvent NCPChanged(Nothing, Nothing)
    End Sub

    Private Sub ODD_CP_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles ODD_CP_.TotalChanged _
                                                                                          , ODD_CP_.ApplyChangesToParent _
                                                                                          , ODD_CP_.TBDChanged _
                                                                                          , ODD_CP_.AmountChanged
        ' The odd pair reports through its own events, keeping its changes apart from CPChanged
        ' and NCPChanged.
        RaiseEvent ODD_CPChanged(Nothing, Nothing)
    End Sub

    Private Sub ODD_NCP_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles ODD_NCP_.TotalChanged _
                                                                                         , ODD_NCP_.ApplyChangesToParent _
                                                                                         , ODD_NCP_.TBDChanged _
                                                                                         , ODD_NCP_.AmountChanged
        RaiseEvent ODD_NCPChanged(Nothing, Nothing)
    End Sub

#End Region

#Region " XML Persistence "

    Public Overridable Sub SaveCompElement(ByVal compName As String)
        ' Saving requires Manager_ and its TextWriter to be set; the children follow in the order
        ' custodial, non_custodial, odd_custodial, odd_non_custodial.
        With Manager_.TextWriter
            .WriteStartElement(compName)
            CP.SaveCompElement("custodial")
            NCP.SaveCompElement("non_custodial")

            ODD_CP.SaveCompElement("odd_custodial")
            ODD_NCP.SaveCompElement("odd_non_custodial")

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Each amount imports from its namesake in BO, which must not be Nothing; the odd amounts
    ''' never take values from the regular pair.
    ''' </summary>
    Friend Sub ImportData(ByVal BO As CISCalcWorksheetPairAmt)
        With BO
            CP.ImportData(BO.CP)
            NCP.ImportData(BO.NCP)

            ODD_CP.ImportData(BO.ODD_CP)
            ODD_NCP.ImportData(BO.ODD_NCP)
        End With
    End Sub
#End Region

End Class
