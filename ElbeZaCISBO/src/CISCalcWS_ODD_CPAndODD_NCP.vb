''' <summary>
''' Groups three custodial/non-custodial calculation pairs (worksheet, ODD custodial, ODD
''' non-custodial) that share one CaseManager. Any change in a pair is passed on as this object's
''' own event for that pair. Saving writes one XML element whose children each pair writes itself,
''' and ImportData copies another instance pair by pair.
''' </summary>
Public Class CISCalcWS_ODD_CPAndODD_NCP
    Protected Manager_ As CaseManager

    Private WithEvents WS_ As CISCalcCPAndNCP
    Private WithEvents ODD_CP_ As CISCalcCPAndNCP
    Private WithEvents ODD_NCP_ As CISCalcCPAndNCP

    Public Event WSChanged As EventHandler
    Public Event ODD_CPChanged As EventHandler
    Public Event ODD_NCPChanged As EventHandler

    ''' <summary>
    ''' All three pairs get the same manager, so they share its dirty flag and XML writer.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        WS_ = New CISCalcCPAndNCP(Manager_)
        ODD_CP_ = New CISCalcCPAndNCP(Manager_)
        ODD_NCP_ = New CISCalcCPAndNCP(Manager_)
    End Sub

    Public ReadOnly Property WS() As CISCalcCPAndNCP
        Get
            Return WS_
        End Get
    End Property

    Public ReadOnly Property ODD_CP() As CISCalcCPAndNCP
        Get
            Return ODD_CP_
        End Get
    End Property

    Public ReadOnly Property ODD_NCP() As CISCalcCPAndNCP
        Get
            Return ODD_NCP_
        End Get
    End Property

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Not Manager_ Is Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set

    End Property

    ''' <summary>
    ''' A custodial or a non-custodial change both raise the one WSChanged event with Nothing sender
    ''' and args, so listeners cannot tell which side or which object changed.
    ''' </summary>
    Private Sub WS_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles WS_.CustodialChanged, WS_.NonCustodialChanged
        RaiseEvent WSChanged(Nothing, Nothing)
    End Sub

    Private Sub ODD_CP_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles ODD_CP_.CustodialChanged, ODD_CP_.NonCustodialChanged
        RaiseEvent ODD_CPChanged(Nothing, Nothing)
    End Sub

    Private Sub ODD_NCP_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles ODD_NCP_.NonCustodialChanged, ODD_NCP_.CustodialChanged
        RaiseEvent ODD_NCPChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The three child saves run between the start and end tags, so whatever they write to the
    ''' manager's writer is nested inside compName, in the order worksheet, odd_custodial,
    ''' odd_non_custodial.
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        Dim Textwriter As Xml.XmlTextWriter = Manager_.TextWriter
        Textwriter.WriteStartElement(compName)
        WS.SaveCompElement("worksheet")

        ODD_CP.SaveCompElement("odd_custodial")

        ODD_NCP.SaveCompElement("odd_non_custodial")

        Textwriter.WriteEndElement()

        ' This only clears the local reference; the writer stays open and owned by the manager.
        Textwriter = Nothing
    End Sub

    ''' <summary>
    ''' Each pair copies its matching pair from BO; a BO of Nothing throws NullReferenceException at
    ''' the first access.
    ''' </summary>
    Friend Sub ImportData(ByVal BO As CISCalcWS_ODD_CPAndODD_NCP)
        With BO
            WS.ImportData(BO.WS)
            ODD_CP.ImportData(BO.ODD_CP)
            ODD_NCP.ImportData(BO.ODD_NCP)
        End With
    End Sub

End Class
