' Groups three CISAmount values, yours, joint and spouse, that share one CaseManager, and turns
' their change notifications into events for listeners. Every TBD or amount change raises
' RefreshTotal, while the per-party YoursChanged, SpouseChanged and JointChanged events are
' skipped while InternalCall is True, letting callers update amounts without triggering them.
' SaveCompElement writes the three amounts under one element through the manager's shared
' TextWriter, and GetFieldData returns a party's print amount for a field tag.
Option Strict On
Option Explicit On 

Public Class YoursJointAndSpouseAmt
    Protected Manager_ As CaseManager
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive each amount's TBDChanged and
    ''' AmountChanged.
    ''' </summary>
    Private WithEvents Yours_, Joint_, Spouse_ As CISAmount

    Public Event RefreshTotal As EventHandler
    Public Event YoursChanged As EventHandler
    Public Event JointChanged As EventHandler
    Public Event SpouseChanged As EventHandler


    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        Yours_ = New CISAmount(Manager_)
        Joint_ = New CISAmount(Manager_)
        Spouse_ = New CISAmount(Manager_)
    End Sub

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
    Public ReadOnly Property Joint() As CISAmount
        Get
            Return Joint_
        End Get
    End Property

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Private InternalCall_ As Boolean = False
    'when false, it's ok to raise event
    Public Property InternalCall() As Boolean
        Get
            Return InternalCall_
        End Get
        Set(ByVal Value As Boolean)
            ' Changing the flag in either direction also sets the manager's dirty flag; assigning
            ' the current value does nothing.
            If Not InternalCall_.Equals(Value) Then
                Manager_.MarkDirty = True
                InternalCall_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not filtered by InternalCall, so totals refresh even during internal updates; each change
    ''' also reaches one of the per-party handlers below.
    ''' </summary>
    Private Sub CISAmount_AmountChange(ByVal sender As Object, ByVal e As EventArgs) Handles Yours_.TBDChanged, _
                Yours_.AmountChanged, Spouse_.TBDChanged, Spouse_.AmountChanged, Joint_.TBDChanged, _
                Joint_.AmountChanged

        ' Sender and arguments are Nothing, so listeners cannot tell from this event which amount
        ' changed.
        RaiseEvent RefreshTotal(Nothing, Nothing)
    End Sub
    Private Sub Yours_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Yours_.TBDChanged, _
                                 Yours_.AmountChanged
        If InternalCall_ = True Then Exit Sub
        RaiseEvent YoursChanged(Me, Nothing)
    End Sub
    Private Sub Spouse_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Spouse_.TBDChanged, _
                                  Spouse_.AmountChanged
        If InternalCall_ = True Then Exit Sub
        RaiseEvent SpouseChanged(Me, Nothing)
    End Sub
    Private Sub Joint_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles Joint_.TBDChanged, _
                   Joint_.AmountChanged
        If InternalCall_ = True Then Exit Sub
        RaiseEvent JointChanged(Me, Nothing)
    End Sub
    ''' <summary>
    ''' Writes compName with yours, spouse and joint child elements in that order, so it must run
    ''' while the manager's TextWriter is inside the document being saved.
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        With Manager_.TextWriter
            .WriteStartElement(compName)
            Yours.SaveCompElement("yours")
            Spouse.SaveCompElement("spouse")
            Joint.SaveCompElement("joint")
            .WriteEndElement()
        End With
    End Sub
    'GetFieldData
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            ' SubObjName is not used; an unknown FieldName, or a print amount of Nothing, leaves
            ' sAns Nothing and throws below.
            Dim sAns As String = Nothing
            Select Case FieldName
                Case "Yours"
                    sAns = Yours.GetPrintAmount
                Case "Spouse"
                    sAns = Spouse.GetPrintAmount
                Case "Joint"
                    sAns = Joint.GetPrintAmount
            End Select
            If sAns Is Nothing Then
                Throw New Exception(FieldName + " Not a valid field tag.")
            Else
                Return sAns
            End If
        End Get
    End Property

End Class
