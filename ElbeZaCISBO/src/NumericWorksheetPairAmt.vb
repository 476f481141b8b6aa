' Keeps four CISNumericAmount values for a single worksheet line: CP, NCP, ODD_CP and ODD_NCP, all
' created on the same CaseManager. Each amount's AmountChanged is relayed through its own public
' event, so listeners can react to each amount separately. Saving writes one element for the line,
' and its attributes are only the amounts that have something to save. Empty amounts leave no
' trace in the XML.
Option Strict On
Option Explicit On
Imports System.Xml
Imports ElbeZa.CDF.Enum

'The numeric worksheet pair contains Numeric fields. The worksheet pair
' is designed to allow users to enter a set of numbers that use a short name
' instead of a label written on the application.  For example:
'CP          NCP
'________   ________
''' <summary>
''' Holds four numeric amounts for one worksheet line: CP and NCP, plus ODD_CP and ODD_NCP. Each
''' amount's change is passed on as its own event.
''' </summary>
Public Class NumericWorksheetPairAmt

#Region "Initializes Object and Member variables"

    Protected Manager_ As CaseManager
    ''' <summary>
    ''' All four amounts are created up front, so the read-only properties never return Nothing
    ''' after construction.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New()
        Manager_ = Manager
        CP_ = New CISNumericAmount(Manager_)
        NCP_ = New CISNumericAmount(Manager_)

        ODD_CP_ = New CISNumericAmount(Manager_)
        ODD_NCP_ = New CISNumericAmount(Manager_)

    End Sub

    ''' <summary>
    ''' These WithEvents fields wire up the Handles clauses below. They are assigned only in the
    ''' constructor.
    ''' </summary>
    Private WithEvents CP_ As CISNumericAmount
    Private WithEvents NCP_ As CISNumericAmount

    Private WithEvents ODD_CP_ As CISNumericAmount
    Private WithEvents ODD_NCP_ As CISNumericAmount

    Public Event CPChanged As System.EventHandler
    Public Event NCPChanged As System.EventHandler
    Public Event ODD_CPChanged As System.EventHandler
    Public Event ODD_NCPChanged As System.EventHandler


#End Region

#Region "Properties to get values from object variables"
    Public ReadOnly Property CP() As CISNumericAmount
        Get
            Return CP_
        End Get
    End Property

    Public ReadOnly Property NCP() As CISNumericAmount
        Get
            Return NCP_
        End Get
    End Property

    Public ReadOnly Property ODD_CP() As CISNumericAmount
        Get
            Return ODD_CP_
        End Get
    End Property

    Public ReadOnly Property ODD_NCP() As CISNumericAmount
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
    ''' The relays pass Nothing for sender and arguments, so the event name alone tells which amount
    ''' changed.
    ''' </summary>
    Private Sub CP_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CP_.AmountChanged
        RaiseEvent CPChanged(Nothing, Nothing)
    End Sub

    Private Sub NCP_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles NCP_.AmountChanged
        RaiseEvent NCPChanged(Nothing, Nothing)
    End Sub

    Private Sub ODD_CP_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ODD_CP_.AmountChanged
        RaiseEvent ODD_CPChanged(Nothing, Nothing)
    End Sub

    Private Sub ODD_NCP_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ODD_NCP_.AmountChanged
        RaiseEvent ODD_NCPChanged(Nothing, Nothing)
    End Sub

#End Region

#Region "Saves value of Worksheet Pair Amt Object"
    ''' <summary>
    ''' This reads Manager_.TextWriter, so Manager_ and its writer must be set first. For example,
    ''' CP saving "250" with the other three empty yields an element with only custodial="250". If
    ''' all four are empty, the element is still written, with no attributes.
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        Dim TextWriter As XmlTextWriter
        TextWriter = Manager_.TextWriter
        TextWriter.WriteStartElement(compName)

        ' GetSaveAmount is called once for the length test and again for the value. Both calls
        ' must return the same text for the check to guard what is written.
        If CP.GetSaveAmount.Length > 0 Then
            TextWriter.WriteAttributeString("custodial", CP.GetSaveAmount)
        End If
        If NCP.GetSaveAmount.Length > 0 Then
            TextWriter.WriteAttributeString("non_custodial", NCP.GetSaveAmount)
        End If

        If ODD_CP.GetSaveAmount.Length > 0 Then
            TextWriter.WriteAttributeString("odd_custodial", ODD_CP.GetSaveAmount)
        End If
        If ODD_NCP.GetSaveAmount.Length > 0 Then
            TextWriter.WriteAttributeString("odd_non_custodial", ODD_NCP.GetSaveAmount)
        End If

        ' This closes compName after the last optional attribute. Any new attribute has to be
        ' written before this call.
        TextWriter.WriteEndElement()
        TextWriter = Nothing

    End Sub
#End Region

#Region "Imports data from another object"
    Friend Sub ImportData(ByVal BO As NumericWorksheetPairAmt)
    End Sub
#End Region

End Class
