' grpLoanTerm groups seven loan-term parts, each created once in its constructor with the same
' Purchase and exposed through a read-only property. A field lookup goes to grpLoanTerm with a
' group tag, is routed to the matching part, and that part maps its field tag to display text; an
' unmatched group or field tag ends in an exception naming both. Save writes a LoanTerm element
' and asks each part to write its own nested element in a fixed order. grpLTAmount and
' grpLTBalance keep the pattern of marking the document dirty on a real change, but raise no
' events.
Imports System.Xml
Imports ElbeZa.HUD.Common.Constants

Public Class grpLoanTerm
    Private ParentBO_ As Purchase
    ''' <summary>
    ''' All seven parts are built in the constructor and never replaced, so the properties below
    ''' never return Nothing.
    ''' </summary>
    Private grpAmt_ As grpLTAmount
    Private grpInt_ As grpLTInterest
    Private grpBal_ As grpLTBalance
    Private grpPIM_ As grpLTPIMInsurance
    Private grpPrePay_ As grpLTPrePay
    Private grpBalloon_ As grpLTBalloon
    Private grpEscrow_ As grpLTEscrow

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        grpAmt_ = New grpLTAmount(ParentBO_)
        grpInt_ = New grpLTInterest(ParentBO_)
        grpBal_ = New grpLTBalance(ParentBO_)
        grpPIM_ = New grpLTPIMInsurance(ParentBO_)
        grpPrePay_ = New grpLTPrePay(ParentBO_)
        grpBalloon_ = New grpLTBalloon(ParentBO_)
        grpEscrow_ = New grpLTEscrow(ParentBO_)
    End Sub

    Public ReadOnly Property Amount() As grpLTAmount
        Get
            Return grpAmt_
        End Get
    End Property

    Public ReadOnly Property Interest() As grpLTInterest
        Get
            Return grpInt_
        End Get
    End Property

    Public ReadOnly Property Balance() As grpLTBalance
        Get
            Return grpBal_
        End Get
    End Property

    Public ReadOnly Property PIM() As grpLTPIMInsurance
        Get
            Return grpPIM_
        End Get
    End Property

    Public ReadOnly Property PrePay() As grpLTPrePay
        Get
            Return grpPrePay_
        End Get
    End Property

    Public ReadOnly Property Balloon() As grpLTBalloon
        Get
            Return grpBalloon_
        End Get
    End Property

    Public ReadOnly Property Escrow() As grpLTEscrow
        Get
            Return grpEscrow_
        End Get
    End Property

    ''' <summary>
    ''' Three-key indexer, e.g. term("gBal", "RiseMaxAmt", loadType); the first key picks the part
    ''' by its Friend group constant and the rest passes through unchanged.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal ChildObjectName As String, ByVal FieldName As String, ByVal LoadType As DataType) As String
        Get
            Dim rvalue As String = Nothing
            Select Case ChildObjectName
                Case grpLTAmount.gAmt : rvalue = grpAmt_.GetFieldData(FieldName, LoadType)
                Case grpLTInterest.gInt : rvalue = grpInt_.GetFieldData(FieldName, LoadType)
                Case grpLTBalance.gBal : rvalue = grpBal_.GetFieldData(FieldName, LoadType)
                Case grpLTPIMInsurance.gPIM : rvalue = grpPIM_.GetFieldData(FieldName, LoadType)
                Case grpLTPrePay.gPP : rvalue = grpPrePay_.GetFieldData(FieldName, LoadType)
                Case grpLTBalloon.gBP : rvalue = grpBalloon_.GetFieldData(FieldName, LoadType)
                Case grpLTEscrow.gESC : rvalue = grpEscrow_.GetFieldData(FieldName, LoadType)
            End Select
            ' An unmatched group tag leaves rvalue as Nothing and is reported here with both tags.
            If rvalue Is Nothing Then
                Throw New Exception(ChildObjectName & "." & FieldName & " Not an valid field tag.")
            Else
                Return rvalue
            End If
        End Get
    End Property

    ''' <summary>
    ''' Must be called while the writer sits inside the parent element. Each part's element name is
    ''' given here and differs from its group tag, so "gAmt" is saved as "Amount"; a reader has to
    ''' expect these names in this order.
    ''' </summary>
    Friend Sub Save()
        Dim writer As XmlTextWriter = ParentBO_.Manager.TextWriter
        writer.WriteStartElement("LoanTerm")
        grpAmt_.Save("Amount")
        grpInt_.Save("Interest")
        grpBal_.Save("Balance")
        grpPIM_.Save("PIM")
        grpPrePay_.Save("PrePay")
        grpBalloon_.Save("Balloon")
        grpEscrow_.Save("Escrow")
        writer.WriteEndElement()
        writer = Nothing
    End Sub

End Class

Public Class grpLTAmount
    ''' <summary>
    ''' Group tag that grpLoanTerm matches to route lookups here; the private constants below are
    ''' the field tags, and some also serve as XML attribute names in Save.
    ''' </summary>
    Friend Const gAmt As String = "gAmt"
    Private Const InitLoAmt As String = "InitLoAmt"
    Private Const LoTerm As String = "LoTerm"
    Private Const InitIntRate As String = "InitIntRate"
    Private Const InitMoPay As String = "InitMoPay"
    Private Const PrinIncluded As String = "PrinIncluded"
    Private Const IntIncluded As String = "IntIncluded"
    Private Const MortInsIncluded As String = "MortInsIncluded"

    Private ParentBO_ As Purchase
    Private InitLoanAmt_ As Double = 0.0
    ''' <summary>
    ''' The loan term and initial rate are kept as strings and returned exactly as entered, with no
    ''' number formatting.
    ''' </summary>
    Private LoanTerm_ As String = ""
    Private InitIntRate_ As String = ""
    Private InitMoPay_ As Double = 0.0
    Private PrinIncluded_ As Boolean = False
    Private IntIncluded_ As Boolean = False
    Private MortInsIncluded_ As Boolean = False

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Public Property InitLoanAmount() As Double
        Get
            Return InitLoanAmt_
        End Get
        Set(ByVal Value As Double)
            ' These setters raise no events; a change only marks the document dirty.
            If InitLoanAmt_ <> Value Then
                MarkDirty = True
                InitLoanAmt_ = Value
            End If
        End Set
    End Property

    Public Property LoanTerm() As String
        Get
            Return LoanTerm_
        End Get
        Set(ByVal Value As String)
            If LoanTerm_ <> Value Then
                MarkDirty = True
                LoanTerm_ = Value
            End If
        End Set
    End Property

    Public Property InitInterestRate() As String
        Get
            Return InitIntRate_
        End Get
        Set(ByVal Value As String)
            If InitIntRate_ <> Value Then
                MarkDirty = True
                InitIntRate_ = Value
            End If
        End Set
    End Property

    Public Property InitMonthPayment() As Double
        Get
            Return InitMoPay_
        End Get
        Set(ByVal Value As Double)
            If InitMoPay_ <> Value Then
                MarkDirty = True
                InitMoPay_ = Value
            End If
        End Set
    End Property

    Public Property PrincipalIncluded() As Boolean
        Get
            Return PrinIncluded_
        End Get
        Set(ByVal Value As Boolean)
            If PrinIncluded_ <> Value Then
                MarkDirty = True
                PrinIncluded_ = Value
            End If
        End Set
    End Property

    Public Property InterestIncluded() As Boolean
        Get
            Return IntIncluded_
        End Get
        Set(ByVal Value As Boolean)
            If IntIncluded_ <> Value Then
                MarkDirty = True
                IntIncluded_ = Value
            End If
        End Set
    End Property

    Public Property MortgageInsIncluded() As Boolean
        Get
            Return MortInsIncluded_
        End Get
        Set(ByVal Value As Boolean)
            If MortInsIncluded_ <> Value Then
                MarkDirty = True
                MortInsIncluded_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Amounts give "" when zero and "#,##0.00" otherwise, e.g. 250000 gives "250,000.00"; the
    ''' three flags give "True" or "False".
    ''' </summary>
    Friend ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal LoadType As DataType) As String
        Get
            Dim rvalue As String = Nothing
            Select Case FieldName
                Case InitLoAmt : rvalue = "" : If InitLoanAmount <> 0 Then rvalue = Format(InitLoanAmount, "#,##0.00")
                Case LoTerm : rvalue = LoanTerm
                Case InitIntRate : rvalue = InitInterestRate
                Case InitMoPay : rvalue = "" : If InitMonthPayment <> 0 Then rvalue = Format(InitMonthPayment, "#,##0.00")
                Case PrinIncluded : rvalue = PrincipalIncluded.ToString
                Case IntIncluded : rvalue = InterestIncluded.ToString
                Case MortInsIncluded : rvalue = MortgageInsIncluded.ToString
            End Select
            ' A tag matching none of the cases leaves rvalue as Nothing and throws with the group
            ' tag as prefix.
            If rvalue Is Nothing Then
                Throw New Exception(gAmt & "." & FieldName & " Not an valid field tag.")
            Else
                Return rvalue
            End If
        End Get
    End Property

    ''' <summary>
    ''' The attribute names mix literals and constants, so the loan amount is written as
    ''' "InitLoanAmt" and the principal flag as "PrincipalIncluded", not under their field tags;
    ''' values go through implicit conversion to string.
    ''' </summary>
    Friend Sub Save(ByVal compName As String)
        Dim writer As XmlTextWriter = ParentBO_.Manager.TextWriter
        writer.WriteStartElement(compName)
        writer.WriteAttributeString("InitLoanAmt", InitLoanAmt_)
        writer.WriteAttributeString("LoanTerm", LoanTerm_)
        writer.WriteAttributeString(InitIntRate, InitIntRate_)
        writer.WriteAttributeString(InitMoPay, InitMoPay_)
        writer.WriteAttributeString("PrincipalIncluded", PrinIncluded_)
        writer.WriteAttributeString(IntIncluded, IntIncluded_)
        writer.WriteAttributeString(MortInsIncluded, MortInsIncluded_)
        writer.WriteEndElement()
        writer = Nothing
    End Sub
End Class

Public Class grpLTBalance
    ''' <summary>
    ''' Group tag used by grpLoanTerm to route lookups to this part.
    ''' </summary>
    Friend Const gBal As String = "gBal"
    Private Const RiseNo As String = "RiseNo"
    Private Const RiseYes As String = "RiseYes"
    Private Const RiseMaxAmt As String = "RiseMaxAmt"

    Private ParentBO_ As Purchase
    Private MaxRiseAmt_ As Double = 0.0
    Private CanIncrease_ As Boolean = False

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Only marks the document dirty; the stored maximum is kept when this is turned off.
    ''' </summary>
    Public Property CanRise() As Boolean
        Get
            Return CanIncrease_
        End Get
        Set(ByVal Value As Boolean)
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

    Friend ReadOnly Property GetFieldData(ByVal FieldName As String, ByVal LoadType As DataType) As String
        Get
            Dim rvalue As String = Nothing
            Select Case FieldName
                ' RiseNo and RiseYes are complementary views of the one flag, so exactly one of
                ' them is "True".
                Case RiseNo : If CanRise Then rvalue = "False" Else rvalue = "True"
                Case RiseYes : If CanRise Then rvalue = "True" Else rvalue = "False"
                Case RiseMaxAmt
                    rvalue = ""
                    ' The maximum shows only while CanRise is set; with CanRise False and 5000
                    ' stored the tag gives "", though Save still writes 5000.
                    If CanRise AndAlso MaximumRiseAmount <> 0 Then rvalue = Format(MaximumRiseAmount, "#,##0.00")
            End Select
            If rvalue Is Nothing Then
                Throw New Exception(gBal & "." & FieldName & " Not an valid field tag.")
            Else
                Return rvalue
            End If
        End Get
    End Property

    ''' <summary>
    ''' Both values are written whatever the flag, so switching CanRise back on after a reload
    ''' brings back the earlier maximum.
    ''' </summary>
    Friend Sub Save(ByVal compName As String)
        Dim writer As XmlTextWriter = ParentBO_.Manager.TextWriter
        writer.WriteStartElement(compName)
        writer.WriteAttributeString("CanRise", CanRise)
        writer.WriteAttributeString("MaximumRiseAmount", MaximumRiseAmount)
        writer.WriteEndElement()
        writer = Nothing
    End Sub
End Class
