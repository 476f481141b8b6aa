' Holds the recording fee settings as three RecordFeeLine objects, one each for deed, mortgage and
' release, plus flags shared by all three. Setters mark the parent dirty on a real change and,
' outside a data load, raise UserNeedRefresh. FixedAmtFlag also pushes a flat amount into the
' release line or recalculates that line. Save writes the settings and the three lines as one XML
' element.
Imports System.Math
Imports System.Xml

Public Class RecordFee
    Event UserNeedRefresh()

    Private ParentBO_ As StateCharges

    Private blockedUIFlag_ As Boolean = False
    Private fixedAmtFlag_ As Boolean

    Private fixedAmount_ As Double

    Private payee_ As String

    Private AutoCalc_ As Boolean = True

    Private recFeeLineDeed_ As RecordFeeLine
    Private recFeeLineMortgage_ As RecordFeeLine
    Private recFeeLineRelease_ As RecordFeeLine

    ''' <summary>
    ''' Each line receives the same parent, which its CalculateTax uses to read the RecordFeeBO
    ''' flags and fixed amount.
    ''' </summary>
    Friend Sub New(ByVal Parent As StateCharges)
        ParentBO_ = Parent
        recFeeLineDeed_ = New RecordFeeLine(ParentBO_)
        recFeeLineMortgage_ = New RecordFeeLine(ParentBO_)
        recFeeLineRelease_ = New RecordFeeLine(ParentBO_)

    End Sub
    ''' <summary>
    ''' Changing it recalculates no line; the lines read RecordFeeBO.BlockedUIFlag the next time
    ''' their CalculateTax runs.
    ''' </summary>
    Public Property BlockedUIFlag() As Boolean
        Get
            Return blockedUIFlag_
        End Get
        Set(ByVal Value As Boolean)
            If blockedUIFlag_ <> Value Then
                ParentBO_.MarkDirty = True
                blockedUIFlag_ = Value
                If Not ParentBO_.LoadingData Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property
    Public Property AutoCalculate() As Boolean
        Get
            Return AutoCalc_
        End Get
        Set(ByVal Value As Boolean)
            If AutoCalc_ <> Value Then
                ParentBO_.MarkDirty = True
                AutoCalc_ = Value
                If Not ParentBO_.LoadingData Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property

    Public Property Payee() As String
        Get
            Return payee_
        End Get
        Set(ByVal Value As String)
            If payee_ <> Value Then
                ParentBO_.MarkDirty = True
                payee_ = Value
                If Not ParentBO_.LoadingData Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property
    Public Property FixedAmtFlag() As Boolean
        Get
            Return fixedAmtFlag_
        End Get
        Set(ByVal Value As Boolean)
            If fixedAmtFlag_ <> Value Then
                ParentBO_.MarkDirty = True
                fixedAmtFlag_ = Value
                If Not ParentBO_.LoadingData Then
                    ' The field is updated before the release line is touched, because
                    ' RecordFeeLine.CalculateTax reads RecordFeeBO.FixedAmtFlag and substitutes
                    ' FixedAmount while it is on. Turning the flag on writes through the line's
                    ' TotalAmount setter, which marks the parent dirty and raises that line's own
                    ' event; turning it off recomputes the total from the pages.
                    If fixedAmtFlag_ Then
                        recFeeLineRelease_.TotalAmount = FixedAmount
                    Else
                        RecFeeLineRelease.CalculateTax()
                    End If
                    RaiseEvent UserNeedRefresh()

                End If

            End If
        End Set
    End Property
    ''' <summary>
    ''' Changing the amount only refreshes; the release line picks it up when FixedAmtFlag is next
    ''' switched on or when that line recalculates while the flag is on.
    ''' </summary>
    Public Property FixedAmount() As Double
        Get
            Return fixedAmount_
        End Get
        Set(ByVal Value As Double)
            If fixedAmount_ <> Value Then
                ParentBO_.MarkDirty = True
                fixedAmount_ = Value
                If Not ParentBO_.LoadingData Then
                    RaiseEvent UserNeedRefresh()
                End If
            End If
        End Set
    End Property
    Public ReadOnly Property RecFeeLineDeed() As RecordFeeLine
        Get
            Return recFeeLineDeed_
        End Get
    End Property

    Public ReadOnly Property RecFeeLineMortgage() As RecordFeeLine
        Get
            Return recFeeLineMortgage_
        End Get
    End Property

    Public ReadOnly Property RecFeeLineRelease() As RecordFeeLine
        Get
            Return recFeeLineRelease_
        End Get
    End Property

    ''' <summary>
    ''' Writes a StateCharges1201 element with the flags as attributes, then one child per line
    ''' through SaveCompElement on the shared writer; the attributes must come before the children.
    ''' </summary>
    Public Sub Save()
        Dim xmlWriter As XmlTextWriter
        xmlWriter = ParentBO_.PurchaseBO.Manager.TextWriter
        xmlWriter.WriteStartElement("StateCharges1201")

        xmlWriter.WriteAttributeString("AutoCalcTax", AutoCalculate)
        xmlWriter.WriteAttributeString("UIFlag", BlockedUIFlag)
        xmlWriter.WriteAttributeString("FixedAmt", FixedAmount)
        xmlWriter.WriteAttributeString("ChkFixedAmt", FixedAmtFlag)
        xmlWriter.WriteAttributeString("payee", Payee)

        RecFeeLineDeed.SaveCompElement("deed")
        RecFeeLineMortgage.SaveCompElement("mortgage")
        RecFeeLineRelease.SaveCompElement("release")

        xmlWriter.WriteEndElement()
        xmlWriter = Nothing
    End Sub
End Class
