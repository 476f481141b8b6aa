' Gathers three sample paychecks for gross pay and for eight withholding categories, plus a pay
' period code and a check date, and turns them into projected figures. Each category is a
' Chk1Chk2AndChk3 built on the shared CaseManager. ComputeGross and ComputeTaxes average the three
' checks and scale the result by GetMultiplier, which reads CurrentPayPeriod. The scalar setters
' flag the manager dirty only when a value really changes. Save writes everything through the
' manager's XmlTextWriter, so the caller must already have that writer open at the right position.
Imports System.Xml
Imports ElbeZa.CIS.Common

Public Class IncomeCalculations
    Private Manager_ As CaseManager
    Private CurrentPayPeriod_ As Integer
    ''' <summary>
    ''' Nothing is the default Date here, so CheckDateExists reports an unset date and an explicitly
    ''' cleared date the same way, as absent.
    ''' </summary>
    Private CheckDt_ As Date = Nothing
    ''' <summary>
    ''' Only the CheckDateExists setter reads or writes this flag; that property's getter ignores it
    ''' and looks at CheckDt_ instead.
    ''' </summary>
    Private CheckDtExists_ As Boolean = False

    Private WithEvents GrossPay_ As Chk1Chk2AndChk3
    Private WithEvents FedIncTaxes_ As Chk1Chk2AndChk3
    Private WithEvents NJIncTaxes_ As Chk1Chk2AndChk3
    Private WithEvents OtherStIncTaxes_ As Chk1Chk2AndChk3
    Private WithEvents FICA_ As Chk1Chk2AndChk3
    Private WithEvents Medicare_ As Chk1Chk2AndChk3
    Private WithEvents SUISDI_ As Chk1Chk2AndChk3
    Private WithEvents OtherTax1_ As Chk1Chk2AndChk3
    Private WithEvents OtherTax2_ As Chk1Chk2AndChk3

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        GrossPay_ = New Chk1Chk2AndChk3(Manager_)
        FedIncTaxes_ = New Chk1Chk2AndChk3(Manager_)
        NJIncTaxes_ = New Chk1Chk2AndChk3(Manager_)
        OtherStIncTaxes_ = New Chk1Chk2AndChk3(Manager_)
        FICA_ = New Chk1Chk2AndChk3(Manager_)
        Medicare_ = New Chk1Chk2AndChk3(Manager_)
        SUISDI_ = New Chk1Chk2AndChk3(Manager_)
        OtherTax1_ = New Chk1Chk2AndChk3(Manager_)
        OtherTax2_ = New Chk1Chk2AndChk3(Manager_)
    End Sub

    ''' <summary>
    ''' Write-only relay to the manager's flag; the setters below call it only when a value actually
    ''' differs, so assigning the same value again leaves the flag alone.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property CurrentPayPeriod() As Integer
        Set(ByVal Value As Integer)
            If CurrentPayPeriod_ <> Value Then
                MarkDirty = True
                CurrentPayPeriod_ = Value
            End If
        End Set
        Get
            Return CurrentPayPeriod_
        End Get
    End Property

    Public Property CheckDate() As String
        Set(ByVal Value As String)
            ' CType throws if Value cannot be read as a date. Comparing short-date strings ignores
            ' time of day, so a value that differs only in its time counts as unchanged and does
            ' not mark dirty.
            If CheckDt_.ToShortDateString <> CType(Value, Date).ToShortDateString Then
                MarkDirty = True
                ' The round trip through the short-date string drops any time part, so the stored
                ' value is midnight of the given day.
                CheckDt_ = CType(CType(Value, Date).ToShortDateString, Date)
            End If
        End Set
        Get
            Return CheckDt_.ToShortDateString
        End Get
    End Property

    Public Property CheckDateExists() As Boolean
        Set(ByVal Value As Boolean)
            If CheckDtExists_ <> Value Then
                MarkDirty = True
                CheckDtExists_ = Value
            End If
            ' Clearing the flag also resets the date to the default, and that assignment marks
            ' dirty on its own if a date was set. Setting True changes no date, so the getter
            ' keeps returning False until CheckDate receives a real date.
            If CheckDtExists_ = False Then
                CheckDate = CType(Nothing, Date).ToShortDateString
            End If
        End Set
        Get
            ' The result is derived from the stored date, not from CheckDtExists_: any date other
            ' than the default counts as existing.
            If CheckDt_.ToShortDateString = CType(Nothing, Date).ToShortDateString Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property GrossPay() As Chk1Chk2AndChk3
        Get
            Return GrossPay_
        End Get
    End Property

    Public ReadOnly Property FedIncTaxes() As Chk1Chk2AndChk3
        Get
            Return FedIncTaxes_
        End Get
    End Property

    Public ReadOnly Property NJIncTaxes() As Chk1Chk2AndChk3
        Get
            Return NJIncTaxes_
        End Get
    End Property

    Public ReadOnly Property OtherStIncTaxes() As Chk1Chk2AndChk3
        Get
            Return OtherStIncTaxes_
        End Get
    End Property

    Public ReadOnly Property Medicare() As Chk1Chk2AndChk3
        Get
            Return Medicare_
        End Get
    End Property

    Public ReadOnly Property FICA() As Chk1Chk2AndChk3
        Get
            Return FICA_
        End Get
    End Property

    Public ReadOnly Property SUISDI() As Chk1Chk2AndChk3
        Get
            Return SUISDI_
        End Get
    End Property

    Public ReadOnly Property OtherTax1() As Chk1Chk2AndChk3
        Get
            Return OtherTax1_
        End Get
    End Property

    Public ReadOnly Property OtherTax2() As Chk1Chk2AndChk3
        Get
            Return OtherTax2_
        End Get
    End Property

    Public Event ApplyChangesToParent As EventHandler

    Public Sub ApplyChanges()
        ' Both the sender and the event args are Nothing, so handlers must not read them.
        RaiseEvent ApplyChangesToParent(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Computes the total gross on the basis of the current pay period.
    ''' </summary>
    ''' <returns>The average of the three checks multiplied by the factor of the pay period.</returns>
    Public Function ComputeGross() As Long
        Dim Total As Long
        Dim Multiplier As Double

        ' Example: a gross total of 3001 divided by 3 gives 1000.33, which rounds to 1000. With
        ' pay period 2, 1000 * 0.4615 = 461.5, and CType to Long rounds the half to the even
        ' number, 462.
        Total = GrossPay.GetTotal
        Total = CType(Total / 3, Long)
        Multiplier = Me.GetMultiplier                       'multiply by factor
        Total = CType(Total * Multiplier, Long)

        Return Total
    End Function

    Public Function ComputeTaxes() As Long
        Dim Total As Long
        Dim Multiplier As Double

        ' All eight tax categories are summed, OtherTax2 included, and then get the same averaging
        ' and pay-period scaling that ComputeGross applies.
        Total = 0
        Total = Total + FedIncTaxes.GetTotal
        Total = Total + NJIncTaxes.GetTotal
        Total = Total + OtherStIncTaxes.GetTotal
        Total = Total + Me.FICA.GetTotal
        Total = Total + Medicare.GetTotal
        Total = Total + SUISDI.GetTotal
        Total = Total + Me.OtherTax1_.GetTotal
        Total = Total + Me.OtherTax2_.GetTotal


        Total = CType(Total / 3, Long)
        Multiplier = Me.GetMultiplier
        Total = CType(Total * Multiplier, Long)

        Return Total

    End Function

    ''' <summary>
    ''' Each Is check looks at a single category's total: positive means present, and zero or
    ''' negative means absent. IsState reads only NJIncTaxes, and IsOther reads only OtherTax1.
    ''' </summary>
    Public Function IsFederal() As Boolean
        If Me.FedIncTaxes.GetTotal > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsState() As Boolean
        If Me.NJIncTaxes.GetTotal > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsFica() As Boolean
        If Me.FICA.GetTotal > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsOther() As Boolean
        If Me.OtherTax1.GetTotal > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsSUI() As Boolean
        If Me.SUISDI.GetTotal > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    'returns the multiplier to be used in computing the tax/gross
    Private Function GetMultiplier() As Double
        ' Codes 0 to 3 map to the factors below. Any other code, including a negative one, falls
        ' through the Select and keeps factor 1, which leaves the average unscaled.
        Dim Multiplier As Double = 1

        Select Case Me.CurrentPayPeriod
            Case 0
                Multiplier = 1
            Case 1
                Multiplier = 0.5
            Case 2
                Multiplier = 0.4615
            Case 3
                Multiplier = 0.230769
        End Select

        Return Multiplier
    End Function

    '<part_b1 currentPayPeriod="2" date="8/19/1997">
    '	<grossPay check1="1" check2="34234" check3="33243" />
    '	<federalTax check1="234" check2="234" check3="234" />
    '	<njTax check1="234" check2="234" check3="234" />
    '	<otherState check1="234" check2="234" check3="234" />
    '	<fica check1="234" check2="234" check3="234" />
    '	<medicare check1="234" check2="234" check3="234" />
    '	<sui check1="234" check2="234" check3="234" />
    '	<otherTax1 check1="98" check2="-98" check3="98" />
    '	<otherTax2 check1="234" check2="234" check3="234" />
    '</part_b1>
    Public Sub Save(ByVal CompName As String)
        Dim Output As XmlTextWriter = Manager_.TextWriter

        With Output
            .WriteStartElement(CompName)
            ' Attributes must precede any child element for XmlTextWriter. CurrentPayPeriod is
            ' implicitly converted to a string, and an unset check date is written as the default
            ' date's short string.
            .WriteAttributeString("currentPayPeriod", CurrentPayPeriod)
            .WriteAttributeString("date", CheckDate)

            GrossPay.SaveCompElement("grossPay")
            FedIncTaxes.SaveCompElement("federalTax")
            NJIncTaxes.SaveCompElement("njTax")
            OtherStIncTaxes.SaveCompElement("otherState")
            FICA.SaveCompElement("fica")
            Medicare.SaveCompElement("medicare")
            SUISDI.SaveCompElement("sui")
            OtherTax1.SaveCompElement("otherTax1")
            OtherTax2.SaveCompElement("otherTax2")

            ' Closes the element opened with CompName, so it must come after every child has been
            ' written.
            .WriteEndElement() ' /part_b1

        End With

    End Sub


End Class
