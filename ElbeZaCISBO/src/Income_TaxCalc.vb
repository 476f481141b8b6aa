' Holds three W2 records for each of two people and one shared tax return, all built on the same
' CaseManager, and derives a total for each person. ComputeYourTotal and ComputeSpouseTotal add
' that person's three W2 totals, then subtract refunds and add taxes paid taken from the TaxReturn
' according to its FilingStatus. Save writes all seven objects inside one income_tax_calc element
' through the manager's writer.
Imports System.Xml
Imports ElbeZa.CIS.Common

Public Class Income_TaxCalc
    Private Manager_ As CaseManager
    Private WithEvents YourW2_1_ As W2
    Private WithEvents YourW2_2_ As W2
    Private WithEvents YourW2_3_ As W2
    Private WithEvents SpouseW2_1_ As W2
    Private WithEvents SpouseW2_2_ As W2
    Private WithEvents SpouseW2_3_ As W2
    Private WithEvents TaxReturn_ As TaxReturn

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        YourW2_1_ = New W2(Manager)
        YourW2_2_ = New W2(Manager)
        YourW2_3_ = New W2(Manager)
        SpouseW2_1_ = New W2(Manager)
        SpouseW2_2_ = New W2(Manager)
        SpouseW2_3_ = New W2(Manager)
        TaxReturn_ = New TaxReturn(Manager)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property YourW2_1() As W2
        Get
            Return YourW2_1_
        End Get
    End Property

    Public ReadOnly Property YourW2_2() As W2
        Get
            Return YourW2_2_
        End Get
    End Property

    Public ReadOnly Property YourW2_3() As W2
        Get
            Return YourW2_3_
        End Get
    End Property

    Public ReadOnly Property SpouseW2_1() As W2
        Get
            Return SpouseW2_1_
        End Get
    End Property

    Public ReadOnly Property SpouseW2_2() As W2
        Get
            Return SpouseW2_2_
        End Get
    End Property

    Public ReadOnly Property SpouseW2_3() As W2
        Get
            Return SpouseW2_3_
        End Get
    End Property

    Public ReadOnly Property TaxReturn() As TaxReturn
        Get
            Return TaxReturn_
        End Get
    End Property

    Public Event ApplyChangesToParent As EventHandler

    Public Sub ApplyChanges()
        RaiseEvent ApplyChangesToParent(Nothing, Nothing)
    End Sub

    Public Function ComputeYourTotal() As Integer
        Dim RetVal As Integer = 0
        Dim TaxRet As Integer
        Dim TaxWHeld As Integer
        ' Declared as Object, so the sum is late bound and becomes an Integer only when RetVal is
        ' assigned.
        Dim TotalFromW2 As Object

        TotalFromW2 = YourW2_1.GetTotal + YourW2_2.GetTotal + YourW2_3.GetTotal

        'handle the special case for the refund and taxes held
        TaxRet = 0
        TaxWHeld = 0

        ' With status Yours the person's own refund and paid amounts are used, and with Joint half
        ' of each joint amount is used. Any other status adds nothing, so the result is the plain
        ' W2 sum.
        If TaxReturn.FilingStatus = Enums.eFilingStatus.Yours Then
            TaxRet = TaxRet + TaxReturn.FedTaxRefund.Yours.GetAmount + TaxReturn.StateTaxRefund.Yours.GetAmount

            TaxWHeld = TaxWHeld + TaxReturn.FedTaxPaid.Yours.GetAmount + TaxReturn.StateTaxPaid.Yours.GetAmount
        End If

        If TaxReturn.FilingStatus = Enums.eFilingStatus.Joint Then
            ' Halving yields a Double; the whole expression is rounded once on assignment to
            ' Integer, with halves going to the even number. Example: a joint federal refund of
            ' 301 and no state refund give 150, so W2 totals of 10000 with nothing paid yield
            ' 9850.
            TaxRet = TaxRet + (TaxReturn.FedTaxRefund.Joint.GetAmount / 2) + (TaxReturn.StateTaxRefund.Joint.GetAmount / 2)

            TaxWHeld = TaxWHeld + (TaxReturn.FedTaxPaid.Joint.GetAmount / 2) + (TaxReturn.StateTaxPaid.Joint.GetAmount / 2)
        End If

        ' Refunds are subtracted and taxes paid are added back.
        RetVal = TotalFromW2 - TaxRet + TaxWHeld

        Return RetVal
    End Function

    Public Function ComputeSpouseTotal() As Integer
        Dim RetVal As Integer = 0
        Dim TaxRet As Integer
        Dim TaxWHeld As Integer
        Dim TotalFromW2 As Object

        TotalFromW2 = SpouseW2_1.GetTotal + SpouseW2_2.GetTotal + SpouseW2_3.GetTotal

        'handle the special case for the refund and taxes held
        TaxRet = 0
        TaxWHeld = 0

        ' Under status Yours this reads the Spouse entries of the refund and paid amounts.
        If TaxReturn.FilingStatus = Enums.eFilingStatus.Yours Then
            TaxRet = TaxRet + TaxReturn.FedTaxRefund.Spouse.GetAmount + TaxReturn.StateTaxRefund.Spouse.GetAmount

            TaxWHeld = TaxWHeld + TaxReturn.FedTaxPaid.Spouse.GetAmount + TaxReturn.StateTaxPaid.Spouse.GetAmount
        End If

        If TaxReturn.FilingStatus = Enums.eFilingStatus.Joint Then
            ' This is the same joint half used in ComputeYourTotal, so each person takes an equal
            ' share of every joint amount.
            TaxRet = TaxRet + (TaxReturn.FedTaxRefund.Joint.GetAmount / 2) + (TaxReturn.StateTaxRefund.Joint.GetAmount / 2)

            TaxWHeld = TaxWHeld + (TaxReturn.FedTaxPaid.Joint.GetAmount / 2) + (TaxReturn.StateTaxPaid.Joint.GetAmount / 2)
        End If

        RetVal = TotalFromW2 - TaxRet + TaxWHeld

        Return RetVal
    End Function

    ''' <summary>
    ''' Each child Save writes its own tag inside this element, so the start and end calls must
    ''' bracket all seven.
    ''' </summary>
    Public Sub Save()
        Dim Output As XmlTextWriter = Manager_.TextWriter

        With Output
            .WriteStartElement("income_tax_calc")
            YourW2_1.Save("yourw2_1")
            YourW2_2.Save("yourw2_2")
            YourW2_3.Save("yourw2_3")
            SpouseW2_1.Save("spousew2_1")
            SpouseW2_2.Save("spousew2_2")
            SpouseW2_3.Save("spousew2_3")
            TaxReturn.Save("taxReturn")
            .WriteEndElement()
        End With

    End Sub
End Class
