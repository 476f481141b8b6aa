' Holds one monetary amount for a case, which may be blank or marked to be determined, and writes
' it as an XML element. The raw value stays stored while TBD is on, and the getters mask it as
' DBNull, 0 or "" instead. Every actual change marks the CaseManager dirty and raises
' AmountChanged or TBDChanged.
Imports ElbeZa.SupportNY.Utils.Common
Imports System.Xml
Imports ElbeZa.Data.DataServer

Public Class SupportNYAmount
    ''' <summary>
    ''' DBNull.Value means no amount was entered; otherwise it holds whatever numeric value was
    ''' passed to Amount.
    ''' </summary>
    Dim Amt_ As Object = DBNull.Value
    Dim TBD_ As Boolean = False
    Friend Event AmountChanged As EventHandler
    Friend Event TBDChanged As EventHandler

    Protected Manager_ As CaseManager


    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Friend ReadOnly Property GetAmount() As Long
        Get
            If TBD_ Then Return 0
            If Amt_ Is DBNull.Value Then Return 0
            ' CLng rounds halves to even, so a stored 2.5 gives 2 and 3.5 gives 4.
            Return CLng(Amt_)
        End Get
    End Property

    Friend ReadOnly Property GetSaveAmount() As String
        Get
            If TBD_ Then Return ""
            If Amt_ Is DBNull.Value Then Return ""
            Return Amt_.ToString
        End Get
    End Property

    Public Property Amount() As Object
        Get
            If TBD_ Then Return DBNull.Value
            Return Amt_
        End Get
        Set(ByVal Value As Object)
            ' Changes are compared with the stored Amt_, not the TBD-masked value, so an amount
            ' can be set while TBD is on and reappears once TBD is cleared.
            If Value Is DBNull.Value Then
                If Amt_ IsNot DBNull.Value Then
                    Amt_ = Value
                    MarkDirty = True
                    RaiseEvent AmountChanged(Nothing, Nothing)
                End If
            Else
                If Not IsNumeric(Value) Then Throw New Exception("Value must be numeric.")
                If Amt_ Is DBNull.Value Then
                    Amt_ = Value
                    MarkDirty = True
                    RaiseEvent AmountChanged(Nothing, Nothing)
                Else
                    ' Both sides are Objects, so the comparison is resolved at run time from the
                    ' stored and new values' actual types.
                    If Amt_ <> Value Then
                        Amt_ = Value
                        MarkDirty = True
                        RaiseEvent AmountChanged(Nothing, Nothing)
                    End If
                End If
            End If
        End Set
    End Property

    Public Property TBD() As Boolean
        Get
            Return TBD_
        End Get
        Set(ByVal Value As Boolean)
            If TBD_ <> Value Then
                TBD_ = Value
                MarkDirty = True
                RaiseEvent TBDChanged(Nothing, Nothing)
            End If
        End Set
    End Property
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        Dim wrXml As XmlTextWriter
        wrXml = Manager_.TextWriter
        wrXml.WriteStartElement(compName)
        ' A blank or TBD amount writes no amount attribute at all, while tbd is always written as
        ' "True" or "False".
        If GetSaveAmount.Length > 0 Then wrXml.WriteAttributeString("amount", GetSaveAmount)
        wrXml.WriteAttributeString("tbd", CStr(TBD))
        wrXml.WriteEndElement()
        wrXml = Nothing
    End Sub
End Class
