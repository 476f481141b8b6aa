' Holds a deed amount and a mortgage amount for one parent StateCharges object. Setting either to
' a different value marks the parent dirty, stores the value and, unless the parent is loading
' data, raises the matching change event; setting an equal value does nothing. SaveCompElement
' writes both amounts as attributes of one element named by the caller, using the XML writer
' reached through the parent's PurchaseBO.Manager.
Imports System.Xml

Public Class OFeeLine

    Friend Event DeedChanged As EventHandler
    Friend Event MortgageChanged As EventHandler

    Private ParentBO_ As StateCharges
    Private LDeedAmt_ As Double = 0, LMortAmt_ As Double = 0
    Public Sub New(ByVal Parent As StateCharges)
        ParentBO_ = Parent
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.MarkDirty = Value
        End Set
    End Property

    Public Property Deed() As Double
        Get
            Return LDeedAmt_
        End Get
        Set(ByVal Value As Double)
            If LDeedAmt_ <> Value Then
                MarkDirty = True
                LDeedAmt_ = Value

                ' While the parent loads, the value is still stored and the parent still marked
                ' dirty; only the change event is held back.
                If ParentBO_.LoadingData Then Exit Property
                RaiseEvent DeedChanged(Nothing, Nothing)
            End If
        End Set
    End Property
    Public Property Mortgage() As Double
        Get
            Return LMortAmt_
        End Get
        Set(ByVal Value As Double)
            If LMortAmt_ <> Value Then
                MarkDirty = True
                LMortAmt_ = Value
                If ParentBO_.LoadingData Then Exit Property
                RaiseEvent MortgageChanged(Nothing, Nothing)
            End If
        End Set
    End Property

    Friend Sub SaveCompElement(ByVal compName As String)
        Dim tw As XmlTextWriter = ParentBO_.PurchaseBO.Manager.TextWriter
        tw.WriteStartElement(compName)
        tw.WriteAttributeString("deed", CStr(Deed))
        tw.WriteAttributeString("mortgage", CStr(Mortgage))
        tw.WriteEndElement()
        tw = Nothing
    End Sub

End Class
