''' <summary>
''' Pairs two calculated amounts, one custodial and one non-custodial, both created against the same
''' case manager. Each amount's total, apply-to-parent, TBD and amount events are merged into a
''' single CustodialChanged or NonCustodialChanged event. A parent therefore reacts per side without
''' wiring eight handlers. SaveCompElement wraps both sides in one element, and ImportData copies
''' both sides from another instance of this class.
''' </summary>
Public Class CISCalcCPAndNCP

#Region " Class Member Declarations "
    Protected Manager_ As CaseManager
    Private WithEvents Custodial_ As CISCalcAmount
    Private WithEvents NonCustodial_ As CISCalcAmount
    Public Event CustodialChanged As EventHandler
    Public Event NonCustodialChanged As EventHandler

#End Region

#Region " Business Constructors "
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager

        Custodial_ = New CISCalcAmount(Manager_)
        NonCustodial_ = New CISCalcAmount(Manager_)
    End Sub
#End Region

#Region " Business Properties and Methods "
    Public ReadOnly Property Custodial() As CISCalcAmount
        Get
            Return Custodial_
        End Get
    End Property
    Public ReadOnly Property NonCustodial() As CISCalcAmount
        Get
            Return NonCustodial_
        End Get
    End Property
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' A missing manager is tolerated, so marking dirty on a detached object does nothing
            ' instead of failing.
            If Manager_ IsNot Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property
#End Region

#Region "Business Methods"

    Private Sub Custodial_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Custodial_.TotalChanged _
                                                                                          , Custodial_.ApplyChangesToParent _
                                                                                          , Custodial_.TBDChanged _
                                                                                          , Custodial_.AmountChanged
        ' Any of the four custodial events collapses into one notification with Nothing for sender
        ' and arguments.
        RaiseEvent CustodialChanged(Nothing, Nothing)
    End Sub

    Private Sub NonCustodial_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles NonCustodial_.TotalChanged _
                                                                                         , NonCustodial_.ApplyChangesToParent _
                                                                                         , NonCustodial_.TBDChanged _
                                                                                         , NonCustodial_.AmountChanged
        RaiseEvent NonCustodialChanged(Nothing, Nothing)
    End Sub
#End Region

#Region " XML Persistence "
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        With Manager_.TextWriter

            .WriteStartElement(compName)

            ' Children are written in a fixed order, custodial then non_custodial, inside the
            ' compName element.
            Me.Custodial.SaveCompElement("custodial")
            Me.NonCustodial.SaveCompElement("non_custodial")

            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' BO must not be Nothing; each side is handed to its own ImportData, so CISCalcAmount decides
    ''' how the values are copied.
    ''' </summary>
    Friend Sub ImportData(ByVal BO As CISCalcCPAndNCP)
        With BO
            Me.Custodial.ImportData(BO.Custodial)
            Me.NonCustodial.ImportData(BO.NonCustodial)
        End With
    End Sub
#End Region

End Class
