' Computes one recording fee line from two sets of pages, each priced either per page or as a flat
' amount, and keeps the result in TotalAmount. Each page setter stores the value, marks the parent
' dirty through MarkDirty and, outside a data load, calls CalculateTax. The BuyerPercentage and
' TotalAmount setters raise UserNeedRefresh instead. CalculateTax reads BlockedUIFlag,
' FixedAmtFlag and FixedAmount from the parent's RecordFeeBO, so those must be current before it
' runs. SaveCompElement writes the inputs as a child of whatever element the shared writer has
' open.
Imports System.Math
Imports System.Xml

Public Class RecordFeeLine
    ''' <summary>
    ''' Raised with Nothing for both sender and arguments, so handlers cannot tell which line raised
    ''' it.
    ''' </summary>
    Friend Event UserNeedRefresh As EventHandler

    Private ParentBO_ As StateCharges

    Private firstNumOfPages_ As Integer = 0
    Private firstAmtPerPage_ As Double = 0
    Private firstFixedFlag_ As Boolean = False

    Private secondNumOfPages_ As Integer = 0
    Private secondAmtPerPage_ As Double = 0
    Private secondFixedFlag_ As Boolean = False

    Private buyerPercentage_ As Double

    Private totalAmount_ As Double = 0

    Public Sub New(ByVal Parent As StateCharges)
        ParentBO_ = Parent
    End Sub

    ''' <summary>
    ''' Write-only pass-through, so every setter dirties the owning StateCharges rather than keeping
    ''' a flag on this line.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.MarkDirty = Value
        End Set
    End Property
    ''' <summary>
    ''' The page setters change the total only through CalculateTax, which writes totalAmount_
    ''' directly, so they raise no UserNeedRefresh themselves.
    ''' </summary>
    Public Property FirstNumOfPages() As Integer
        Get
            Return firstNumOfPages_
        End Get
        Set(ByVal Value As Integer)
            If firstNumOfPages_ <> Value Then
                MarkDirty = True
                firstNumOfPages_ = Value
                If Not ParentBO_.LoadingData Then
                    CalculateTax()
                End If
            End If
        End Set
    End Property

    Public Property FirstAmtPerPage() As Double
        Get
            Return firstAmtPerPage_
        End Get
        Set(ByVal Value As Double)
            If firstAmtPerPage_ <> Value Then
                MarkDirty = True
                firstAmtPerPage_ = Value
                If Not ParentBO_.LoadingData Then
                    CalculateTax()
                End If
            End If
        End Set
    End Property

    Public Property FirstFixedFlag() As Boolean
        Get
            Return firstFixedFlag_
        End Get
        Set(ByVal Value As Boolean)
            If firstFixedFlag_ <> Value Then
                MarkDirty = True
                firstFixedFlag_ = Value
                If Not ParentBO_.LoadingData Then
                    CalculateTax()
                End If
            End If
        End Set
    End Property

    Public Property SecondNumOfPages() As Integer
        Get
            Return secondNumOfPages_
        End Get
        Set(ByVal Value As Integer)
            If secondNumOfPages_ <> Value Then
                MarkDirty = True
                secondNumOfPages_ = Value
                If Not ParentBO_.LoadingData Then
                    CalculateTax()
                End If
            End If
        End Set
    End Property

    Public Property SecondAmtPerPage() As Double
        Get
            Return secondAmtPerPage_
        End Get
        Set(ByVal Value As Double)
            If secondAmtPerPage_ <> Value Then
                MarkDirty = True
                secondAmtPerPage_ = Value
                If Not ParentBO_.LoadingData Then
                    CalculateTax()
                End If
            End If
        End Set
    End Property

    Public Property SecondFixedFlag() As Boolean
        Get
            Return secondFixedFlag_
        End Get
        Set(ByVal Value As Boolean)
            If secondFixedFlag_ <> Value Then
                MarkDirty = True
                secondFixedFlag_ = Value
                If Not ParentBO_.LoadingData Then
                    CalculateTax()
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not used by CalculateTax; a change only requests a refresh.
    ''' </summary>
    Public Property BuyerPercentage() As Double
        Get
            Return buyerPercentage_
        End Get
        Set(ByVal Value As Double)
            If buyerPercentage_ <> Value Then
                MarkDirty = True
                buyerPercentage_ = Value
                If Not ParentBO_.LoadingData Then
                    RaiseEvent UserNeedRefresh(Nothing, Nothing)

                End If

            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting the total from outside, as RecordFee does for a fixed release amount, marks the
    ''' parent dirty and raises the event; CalculateTax bypasses this setter.
    ''' </summary>
    Public Property TotalAmount() As Double
        Get
            Return totalAmount_
        End Get
        Set(ByVal Value As Double)
            If totalAmount_ <> Value Then
                MarkDirty = True
                totalAmount_ = Value
                If Not ParentBO_.LoadingData Then
                    RaiseEvent UserNeedRefresh(Nothing, Nothing)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each set contributes its amount per page times its page count or, when its fixed flag is on,
    ''' the amount once if it has at least one page. Example: 3 pages at 5, not fixed, gives 15; a
    ''' fixed set with 2 pages at 10 gives 10; the total is 25. A fixed set with 0 pages gives 0.
    ''' </summary>
    Public Sub CalculateTax()

        Dim firstAmt As Double = 0
        Dim secondAmt As Double = 0
        Dim totalAmt As Double = 0
        ' While the record fee is blocked, both set amounts stay 0, so the total is 0 except for
        ' the release override below.
        If Not ParentBO_.RecordFeeBO.BlockedUIFlag Then
            If (firstFixedFlag_) Then
                If (firstNumOfPages_ > 0) Then
                    firstAmt = firstAmtPerPage_
                End If
            Else
                firstAmt = (firstAmtPerPage_ * firstNumOfPages_)
            End If
            If (secondFixedFlag_ = True) Then
                If (secondNumOfPages_ > 0) Then
                    secondAmt = secondAmtPerPage_
                End If
            Else
                secondAmt = (secondNumOfPages_ * secondAmtPerPage_)
            End If
            totalAmt = firstAmt + secondAmt

        End If
        ' While the parent's Fixed Amount flag is on, the release line keeps the flat amount.
        If ParentBO_.RecordFeeBO.FixedAmtFlag AndAlso Me Is ParentBO_.RecordFeeBO.RecFeeLineRelease Then totalAmt = ParentBO_.RecordFeeBO.FixedAmount
        ' Format rounds to two decimals as text and the String converts back to Double, e.g. 22.5
        ' becomes "22.50" and then 22.5; writing the field directly skips MarkDirty and the
        ' refresh event.
        totalAmount_ = Format(totalAmt, "0.00")
    End Sub

    ''' <summary>
    ''' Must be called while the parent's element is open on the shared writer, as RecordFee.Save
    ''' does, so this element nests inside it; only the inputs are written, not the total.
    ''' </summary>
    Friend Sub SaveCompElement(ByVal compName As String)
        Dim xmlWriter As XmlTextWriter

        xmlWriter = ParentBO_.PurchaseBO.Manager.TextWriter
        xmlWriter.WriteStartElement(compName)

        ' Integer, Double and Boolean values are converted to String implicitly.
        xmlWriter.WriteAttributeString("Set1NumPages", FirstNumOfPages)
        xmlWriter.WriteAttributeString("Set1PageAmt", FirstAmtPerPage)
        xmlWriter.WriteAttributeString("Set1Fixed", FirstFixedFlag)

        xmlWriter.WriteAttributeString("Set2NumPages", SecondNumOfPages)
        xmlWriter.WriteAttributeString("Set2PageAmt", SecondAmtPerPage)
        xmlWriter.WriteAttributeString("Set2Fixed", SecondFixedFlag)

        xmlWriter.WriteAttributeString("BuyerPay", BuyerPercentage)
        xmlWriter.WriteEndElement()
        xmlWriter = Nothing
    End Sub
End Class
