' Bundles three NumericCP_NCPAmt pairs, all built on one CaseManager, and relays their changes
' upward as three separate events. A custodial or a non-custodial change in a pair is collapsed
' into the single event for that pair. Listeners therefore learn which pair moved, but not which
' side. Saving writes one wrapper element that holds the three pairs in a fixed order. ImportData
' copies another instance pair by pair into the existing objects.
Imports System.Xml

'The Base Class
''' <summary>
''' Groups three CP/NCP pairs: the worksheet pair, the odd custodial pair and the odd
''' non-custodial pair.
''' </summary>
Public Class NumericWS_ODD_CPAndODD_NCP

#Region "Initialize Object and Member variables"

    Protected Manager_ As CaseManager
    ''' <summary>
    ''' All three pairs share the caller's manager, which also supplies the XML writer.
    ''' SaveCompElement dereferences Manager_, so saving needs a manager that is not Nothing.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New()
        Manager_ = Manager
        WS_ = New NumericCP_NCPAmt(Manager_)
        ODD_CP_ = New NumericCP_NCPAmt(Manager_)
        ODD_NCP_ = New NumericCP_NCPAmt(Manager_)
    End Sub

    ''' <summary>
    ''' The fields are declared WithEvents so the Handles clauses below subscribe automatically.
    ''' They are assigned only in the constructor, so the subscriptions last for the object's whole
    ''' life.
    ''' </summary>
    Private WithEvents WS_ As NumericCP_NCPAmt
    Private WithEvents ODD_CP_ As NumericCP_NCPAmt
    Private WithEvents ODD_NCP_ As NumericCP_NCPAmt


    'fire individual events
    Public Event WSChanged As System.EventHandler
    Public Event ODD_CPChanged As System.EventHandler
    Public Event ODD_NCPChanged As System.EventHandler

#End Region

#Region "Properties to get values from object variables"

    Public ReadOnly Property WS() As NumericCP_NCPAmt
        Get
            Return WS_
        End Get
    End Property


    Public ReadOnly Property ODD_CP() As NumericCP_NCPAmt
        Get
            Return ODD_CP_
        End Get
    End Property
    Public ReadOnly Property ODD_NCP() As NumericCP_NCPAmt
        Get
            Return ODD_NCP_
        End Get
    End Property


#End Region

#Region "Private Event Handlers that expose the embedded classes events"

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Not (Manager_ Is Nothing) Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property


    ''' <summary>
    ''' Both sides of the worksheet pair feed this one handler, and it passes Nothing for sender and
    ''' arguments. Subscribers cannot tell whether the custodial or the non-custodial amount
    ''' changed.
    ''' </summary>
    Private Sub WS_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles WS_.CustodialChanged, WS_.NonCustodialChanged
        RaiseEvent WSChanged(Nothing, Nothing)
    End Sub

    Private Sub ODD_CP_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ODD_CP_.CustodialChanged, ODD_CP_.NonCustodialChanged
        RaiseEvent ODD_CPChanged(Nothing, Nothing)
    End Sub

    Private Sub ODD_NCP_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ODD_NCP_.CustodialChanged, ODD_NCP_.NonCustodialChanged
        RaiseEvent ODD_NCPChanged(Nothing, Nothing)
    End Sub

#End Region

#Region "Saves value of NumericWS_ODD_CPAndODD_NCP Object"
    ''' <summary>
    ''' Manager_.TextWriter must be ready before this is called. The three child saves run between
    ''' WriteStartElement and WriteEndElement, so their output is meant to sit inside compName in
    ''' the order worksheet, odd_custodial, odd_non_custodial.
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        Dim TextWriter As XmlTextWriter
        TextWriter = Manager_.TextWriter

        TextWriter.WriteStartElement(compName)
        WS.SaveCompElement("worksheet")
        ODD_CP.SaveCompElement("odd_custodial")
        ODD_NCP.SaveCompElement("odd_non_custodial")
        TextWriter.WriteEndElement()
        ' This only drops the local reference. The manager's writer is not closed, so later
        ' elements can still be written to it.
        TextWriter = Nothing

    End Sub

#End Region

#Region "Imports data from another object"
    ''' <summary>
    ''' Data is copied into the existing pairs rather than replacing them, so code already holding
    ''' WS, ODD_CP or ODD_NCP keeps seeing the same objects. BO must not be Nothing, because .WS is
    ''' read from it.
    ''' </summary>
    Friend Sub ImportData(ByVal BO As NumericWS_ODD_CPAndODD_NCP)
        With BO
            WS.ImportData(.WS)
            ODD_CP.ImportData(.ODD_CP)
            ODD_NCP.ImportData(.ODD_NCP)
        End With
    End Sub
#End Region

End Class
