' Holds whether an amount can rise and the maximum rise amount, and marks the Purchase manager
' dirty only when a value actually changes. GetFieldData renders the values as text for the field
' tags RiseNo, RiseYes and RiseMaxAmt. Save writes both values as attributes of a single XML
' element named by the caller.
Option Explicit On

Public Class grpLTPrePay

    ''' <summary>
    ''' Used as the prefix in the message for an unknown field tag.
    ''' </summary>
    Friend Const gPP As String = "gPP"

    Private Const RiseNo As String = "RiseNo"
    Private Const RiseYes As String = "RiseYes"
    Private Const RiseMaxAmt As String = "RiseMaxAmt"


    Private ParentBO_ As Purchase

    Private MaxRiseAmt_ As Double = 0
    Private CanIncrease_ As Boolean = False

#Region " - Constructor - "
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub
#End Region

#Region " - Private Properties - "
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property
#End Region

#Region " - Public Properties - "
    Public Property CanRise() As Boolean
        Get
            Return CanIncrease_
        End Get
        Set(ByVal Value As Boolean)
            ' Setting the same value again leaves the dirty flag alone.
            If CanIncrease_ <> Value Then
                MarkDirty = True
                CanIncrease_ = Value
            End If
        End Set
    End Property

    Public Property MaximumRiseAmount() As Double
        Get
            Return MaxRiseAmt_
        End Get
        Set(ByVal Value As Double)
            If MaxRiseAmt_ <> Value Then
                MarkDirty = True
                MaxRiseAmt_ = Value
            End If
        End Set
    End Property
#End Region

#Region " - Friend Properties -"
    ''' <summary>
    ''' RiseNo is the inverse of CanRise. RiseMaxAmt is blank unless CanRise is set and the amount
    ''' is not zero, so 1500 gives "1,500.00". Any other tag leaves FData as Nothing and raises an
    ''' exception.
    ''' </summary>
    Friend ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim FData As String = Nothing

            Select Case FieldName
                Case RiseNo
                    If CanRise Then FData = "False" Else FData = "True"
                Case RiseYes
                    If CanRise Then FData = "True" Else FData = "False"
                Case RiseMaxAmt
                    FData = ""
                    If CanRise AndAlso MaximumRiseAmount <> 0 Then FData = Format(MaximumRiseAmount, "#,##0.00")
            End Select

            If FData Is Nothing Then
                Throw New Exception(gPP & "." & FieldName & " Not an valid field tag.")
            End If
            Return FData
        End Get
    End Property
#End Region

#Region " - Friend Methods - "
    ''' <summary>
    ''' The caller chooses the element name, and the Boolean and Double values are written through
    ''' implicit conversion to string.
    ''' </summary>
    Friend Sub Save(ByVal compName As String)
        With ParentBO_.Manager.TextWriter
            .WriteStartElement(compName)
            .WriteAttributeString("CanRise", CanRise)
            .WriteAttributeString("MaximumRiseAmount", MaximumRiseAmount)
            .WriteEndElement()
        End With
    End Sub
#End Region

End Class
