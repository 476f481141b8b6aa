Imports System.ComponentModel

''' <summary>
''' Deductions of one party: three entered amounts plus a FICA deduction computed from that
''' party's business income.
''' </summary>
Public Class Deduction
    Implements IWorkSheetsXML
    Implements INotifyPropertyChanged

    Private Manager_ As CaseManager
    Private PartyBO_ As Party
    Friend Event DeductionChanged()

    Public Sub New(ByVal Manager As CaseManager, ByVal PartyBO As Party)
        Manager_ = Manager
        PartyBO_ = PartyBO
        Business_Selfemployment_expenses_ = New SupportAZCalcAmount(Manager_)
        Rents_ = New SupportAZCalcAmount(Manager_)
        Royalties_ = New SupportAZCalcAmount(Manager_)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Not Manager_ Is Nothing Then
                Manager_.MarkDirty = Value
            End If
        End Set
    End Property
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal Info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(Info))
    End Sub

    Private WithEvents Business_Selfemployment_expenses_ As SupportAZCalcAmount
    Private WithEvents Rents_ As SupportAZCalcAmount
    Private WithEvents Royalties_ As SupportAZCalcAmount
    Private FicaDeduction_ As Integer = 0

    Public ReadOnly Property Business_Selfemployment_expenses() As SupportAZCalcAmount
        Get
            Return Business_Selfemployment_expenses_
        End Get
    End Property
    Public ReadOnly Property Rents() As SupportAZCalcAmount
        Get
            Return Rents_
        End Get
    End Property
    Public ReadOnly Property Royalties() As SupportAZCalcAmount
        Get
            Return Royalties_
        End Get
    End Property
    Public Property FicaDeduction() As Integer
        Get
            Return FicaDeduction_
        End Get
        Set(ByVal Value As Integer)
            ' There is no change check, so every set raises PropertyChanged. Unlike the three
            ' amounts, it neither marks the case dirty nor raises DeductionChanged.
            FicaDeduction_ = Value
            NotifyPropertyChanged("FicaDeduction")
        End Set
    End Property


    Public ReadOnly Property Total() As Integer
        Get
            ' CInt rounds the sum half to even and throws OverflowException beyond the Integer
            ' range.
            Return CInt(Business_Selfemployment_expenses_.GetAmount + Rents_.GetAmount + Royalties_.GetAmount + FicaDeduction_)
        End Get


    End Property
    ''' <summary>
    ''' Up to the 8900 limit, earnings are taxed at 6.2% + 1.45%. Above it, only 8900 is taxed
    ''' at 6.2%, and the full earnings at 1.45%. Example: 4,000 gives 306. 20,000 gives 551.8 +
    ''' 290 = 841.8, stored as 842.
    ''' </summary>
    Friend Sub CalculateFICA()
        Dim FicaRatePercent As Double = 0.00
        Dim SeMaximumAllowed As Integer
        Dim FicaCap As Double = 0.00
        Dim Medicare As Double = 0.00

        ' Files Schedule SE - Start
        'Social Security FICA Rate = 7.65 % [of Net Earnings]
        '		1x = Social Security FICA Rate = 7.65 %
        '		2x = amount paid by employer by w2 + self-employed income tax + self-employed's percent of FICA Rate 
        'FICA = ( Social Security FICA Rate = 7.65 % ) * ( Net Earnings )


        'Files Schedule SE: Start
        '	Net Earnings:
        '		GROSS Business Income - ( Business Expenses + Capital Expenses ) 
        '		1x = Business/Self-employment income
        '		2x = deductions: other business expenses, capital loss (if any) and state and local taxes [if Option 1 itemized deduction]
        '	Net Earnings = 	Business Income - ( Business Expenses + Capital Expenses)
        '	
        '	Net Earnings = 100 %
        '	Social Security FICA Rate = Social Security Tax Rate =  6.20 % [of Net Earnings] + Medicare = 1.45 %
        '			There is no Wage Base for Medicare Tax in 2005 securities.	
        '   FICA = (NET Earnings * ( SocialSecurityTaxRate + Medicare ))
        '

        ' FICA: Social Security Tax = Social Security Tax = ( Net Earnings * 6.20 %) + ( Net Earnings * 1.45) %

        Dim TmpNetEarnings As Integer

        SeMaximumAllowed = 8900     'As of Jan 01, 2010
        FicaRatePercent = 0.062
        Medicare = 0.0145


        TmpNetEarnings = CInt(PartyBO_.Income.BusinessSelfemployment.GetAmount)
        If TmpNetEarnings <= SeMaximumAllowed Then
            FicaCap = TmpNetEarnings * (FicaRatePercent + Medicare)
        Else
            FicaCap = (SeMaximumAllowed * FicaRatePercent) + (TmpNetEarnings * Medicare)
        End If


        ' Format rounds to whole units as a string, which the implicit conversion turns back
        ' into an Integer.
        FicaDeduction = (Format(FicaCap, "0"))
    End Sub
    ''' <summary>
    ''' Only the three entered amounts are written, each as its own child element.
    ''' </summary>
    Public Sub SaveData() Implements IWorkSheetsXML.SaveData
        Dim Writer As System.Xml.XmlTextWriter = Manager_.TextWriter

        Writer.WriteStartElement("deduction")
        Business_Selfemployment_expenses.SaveCompElement("business_selfemployment_other_expenses")
        Rents.SaveCompElement("rents_expenses")
        Royalties.SaveCompElement("royalties_expenses")
        Writer.WriteEndElement()
        Writer = Nothing
    End Sub

    ''' <summary>
    ''' FicaDeduction is copied as stored, not recalculated.
    ''' </summary>
    Friend Sub ImportData(ByVal DeductionBO As Deduction)
        With DeductionBO
            Business_Selfemployment_expenses.ImportData(.Business_Selfemployment_expenses)
            Rents.ImportData(.Rents)
            Royalties.ImportData(.Royalties)
            FicaDeduction = .FicaDeduction
        End With
    End Sub

    ''' <summary>
    ''' Any amount or TBD change on the three entries raises DeductionChanged. Setting
    ''' FicaDeduction does not.
    ''' </summary>
    Private Sub Deductions_DeductionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Business_Selfemployment_expenses_.AmountChanged, Rents_.AmountChanged, Royalties_.AmountChanged, Business_Selfemployment_expenses_.TBDChanged, Rents_.TBDChanged, Royalties_.TBDChanged
        RaiseEvent DeductionChanged()
    End Sub
End Class
