' Holds two CISAmount values, one for the user and one for the spouse, on a shared CaseManager.
' For either side, an amount change and a TBD change are both relayed as the single YoursChanged
' or SpouseChanged event. Saving nests a yours element and a spouse element inside one wrapper.
' GetFieldData returns each side's print form by tag.
Option Strict On
Option Explicit On
Imports System.Xml

Public Class YoursAndSpouseAmt
    Protected Manager_ As CaseManager
    ''' <summary>
    ''' Both amounts are created here, so Yours and Spouse are never Nothing after construction.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New()
        Manager_ = Manager
        Yours_ = New CISAmount(Manager_)
        Spouse_ = New CISAmount(Manager_)
    End Sub

    Private WithEvents Yours_ As CISAmount
    Private WithEvents Spouse_ As CISAmount


    Public Event YoursChanged As System.EventHandler
    Public Event SpouseChanged As System.EventHandler

#Region "Properties to get values from object variables"
    Public ReadOnly Property Yours() As CISAmount
        Get
            Return Yours_
        End Get
    End Property

    Public ReadOnly Property Spouse() As CISAmount
        Get
            Return Spouse_
        End Get
    End Property

#End Region

#Region "Private Event Handlers that expose the embedded classes events"
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' AmountChanged and TBDChanged share this handler, and sender and arguments are passed as
    ''' Nothing. A listener to YoursChanged gets no hint which of the two fired.
    ''' </summary>
    Private Sub Yours_AmtChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Yours_.AmountChanged, Yours_.TBDChanged

        RaiseEvent YoursChanged(Nothing, Nothing)
    End Sub

    Private Sub CISAmount_AmountChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles Spouse_.AmountChanged, Spouse_.TBDChanged

        RaiseEvent SpouseChanged(Nothing, Nothing)
    End Sub
#End Region

#Region "Saves value of YoursAndSpouseAmt Object"
    ''' <summary>
    ''' Manager_.TextWriter must be ready before this runs. Inside compName, yours is saved before
    ''' spouse.
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        Dim TextWriter As XmlTextWriter
        TextWriter = Manager_.TextWriter

        TextWriter.WriteStartElement(compName)

        Yours_.SaveCompElement("yours")
        Spouse_.SaveCompElement("spouse")

        TextWriter.WriteEndElement()
        TextWriter = Nothing

    End Sub

#End Region
    ''' <summary>
    ''' This returns the print form from GetPrintAmount, not the saved form written by
    ''' SaveCompElement. Tags other than Yours and Spouse throw.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            GetFieldData = Nothing

            Select Case FieldName
                Case "Yours"
                    GetFieldData = Yours.GetPrintAmount
                Case "Spouse"
                    GetFieldData = Spouse.GetPrintAmount
            End Select

            If GetFieldData Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
        End Get
    End Property
End Class
