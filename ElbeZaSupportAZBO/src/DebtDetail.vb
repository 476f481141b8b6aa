' Holds one debt entry's editable values and keeps the paired distribution values in step. Each
' setter that changes a stored value raises mbDataChanged. Changes to TotalOwed, DistribAmt_H or
' DistributionOption rerun CalculateDistributionAmounts, which rewrites DistribAmt_W. Setting
' either percentage rewrites the other so the two add up to 100. The money-like properties are
' typed Object so they can hold DBNull or a blank string as well as a number, and they reject
' anything else that is not numeric.
Imports System.ComponentModel

Public Class DebtDetail
    Implements INotifyPropertyChanged
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Only a few setters raise this: Exempt, the two percentages, TotalOwed, NetValue, and
    ''' CalculateDistributionAmounts for DistribAmt_W. Every other setter changes state without
    ''' notifying and only raises mbDataChanged.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
    End Sub

    'Init member variables
    Private DebtID_ As Guid = Guid.Empty
    Private Description_ As String = ""
    Private Category_ As Int32
    Private Ownership_ As Int32
    Private Exempt_ As Boolean
    Private ReasonForExclusion_ As String = ""
    Private NameOfCreditors_ As String = ""
    Private LastPaymentDate_ As String = ""
    ''' <summary>
    ''' TotalOwed_, MonthlyValue_, NetValue_ and the two monthly payment fields start as Nothing,
    ''' not DBNull. The first numeric assignment therefore goes through the late-bound &lt;&gt;
    ''' comparison branch of their setters.
    ''' </summary>
    Private TotalOwed_ As Object
    Private MonthlyValue_ As Object
    Private Status_ As Int32
    Private EvalDate_ As String = ""
    Private NetValue_ As Object
    ''' <summary>
    ''' With the default DistributionOption of 2, this 50 gives DistribAmt_W = 100 - 50 = 50 on the
    ''' first recalculation.
    ''' </summary>
    Private DistribAmt_H_ As Object = 50
    Private DistribPer_H_ As Int32 = 50
    Private DistribPer_W_ As Int32 = 50
    ''' <summary>
    ''' Selects the formula in CalculateDistributionAmounts: 1 splits TotalOwed, 2 splits 100. Any
    ''' other value leaves DistribAmt_W untouched.
    ''' </summary>
    Private DistributionOption_ As Int32 = 2
    Private DistribAmt_W_ As Int32 = 50
    Private Notes_ As String = ""
    Private MonthlyPayment_H_ As Object
    Private MonthlyPayment_W_ As Object


    ''' <summary>
    ''' Set to True by every setter that actually changes a value. Only the IsDataChanged setter
    ''' resets it.
    ''' </summary>
    Private mbDataChanged As Boolean = False
    ''' <summary>
    ''' No setter in this class reads this flag, so assignments made while it is True still mark the
    ''' data as changed.
    ''' </summary>
    Private mbLoadingData As Boolean = False

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Creates an entry bound to an existing row id. The parameterless constructor keeps
    ''' Guid.Empty.
    ''' </summary>
    Public Sub New(ByVal RowID As Guid)

        DebtID_ = RowID

    End Sub

    Public Property LoadingData() As Boolean
        Get
            Return mbLoadingData
        End Get
        Set(ByVal value As Boolean)
            mbLoadingData = value
        End Set
    End Property

    Public Property IsDataChanged() As Boolean
        Get
            Return mbDataChanged
        End Get
        Set(ByVal value As Boolean)
            mbDataChanged = value
        End Set
    End Property

    Public Property DebtID() As Guid
        Get
            Return DebtID_
        End Get
        Friend Set(ByVal value As Guid)
            DebtID_ = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return Description_
        End Get
        Set(ByVal value As String)
            If Description_ <> value Then
                mbDataChanged = True
                Description_ = value
            End If
        End Set
    End Property

    Public Property Category() As Int32
        Get
            Return Category_
        End Get
        Set(ByVal value As Int32)
            If Category_ <> value Then
                mbDataChanged = True
                Category_ = value
            End If
        End Set
    End Property

    Public Property Ownership() As Int32
        Get
            Return Ownership_
        End Get
        Set(ByVal value As Int32)
            If Ownership_ <> value Then
                mbDataChanged = True
                Ownership_ = value
            End If
        End Set
    End Property

    Public Property Exempt() As Boolean
        Get
            Return Exempt_
        End Get
        Set(ByVal value As Boolean)
            ' Toggling the flag in either direction wipes ReasonForExclusion, so a reason never
            ' outlives the state it was written for.
            If Exempt_ <> value Then
                mbDataChanged = True
                Exempt_ = value
                ReasonForExclusion = ""
                NotifyPropertyChanged("ReasonForExclusion")
            End If
        End Set
    End Property

    Public Property ReasonForExclusion() As String
        Get
            Return ReasonForExclusion_
        End Get
        Set(ByVal value As String)
            If ReasonForExclusion_ <> value Then
                mbDataChanged = True
                ReasonForExclusion_ = value
            End If
        End Set
    End Property

    Public Property NameOfCreditors() As String
        Get
            Return NameOfCreditors_
        End Get
        Set(ByVal value As String)
            If NameOfCreditors_ <> value Then
                mbDataChanged = True
                NameOfCreditors_ = value
            End If
        End Set
    End Property

    Public Property LastPaymentDate() As String
        Get
            Return LastPaymentDate_
        End Get
        Set(ByVal value As String)
            If LastPaymentDate_ <> value Then
                mbDataChanged = True
                LastPaymentDate_ = value
            End If
        End Set
    End Property

    Public Property Status() As Int32
        Get
            Return Status_
        End Get
        Set(ByVal value As Int32)
            If Status_ <> value Then
                mbDataChanged = True
                Status_ = value
            End If
        End Set
    End Property

    Public Property EvalDate() As String
        Get
            Return EvalDate_
        End Get
        Set(ByVal value As String)
            If EvalDate_ <> value Then
                mbDataChanged = True
                EvalDate_ = value
            End If
        End Set
    End Property

    Public Property DistribPer_H() As Int32
        Get
            Return DistribPer_H_
        End Get
        Set(ByVal value As Int32)
            ' The paired setters call each other, and the inequality check ends the chain. For
            ' example, setting H to 70 sets W to 30, and W's setter then tries H = 70, which is
            ' already stored, so it stops.
            If DistribPer_H_ <> value Then
                mbDataChanged = True
                DistribPer_H_ = value
                ' Values above 100 leave the partner unchanged. For example, H = 120 gives -20, so
                ' W keeps its old value and the pair no longer adds up to 100.
                If (100 - DistribPer_H_) >= 0 Then
                    DistribPer_W = 100 - DistribPer_H_
                    NotifyPropertyChanged("DistribPer_W")
                End If
            End If
        End Set
    End Property

    Public Property DistribPer_W() As Int32
        Get
            Return DistribPer_W_
        End Get
        Set(ByVal value As Int32)
            If DistribPer_W_ <> value Then
                mbDataChanged = True
                DistribPer_W_ = value
                ' Mirror of DistribPer_H. Setting W to 25 makes H 75, and H's setter then finds W
                ' already 25.
                If (100 - DistribPer_W_) >= 0 Then
                    DistribPer_H = 100 - DistribPer_W_
                    NotifyPropertyChanged("DistribPer_H")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This setter does not recalculate anything, so CalculateDistributionAmounts can assign it
    ''' without re-entering itself.
    ''' </summary>
    Public Property DistribAmt_W() As Int32
        Get
            Return DistribAmt_W_
        End Get
        Set(ByVal value As Int32)
            If DistribAmt_W_ <> value Then
                mbDataChanged = True
                DistribAmt_W_ = value
            End If
        End Set
    End Property

    Public Property MonthlyValue() As Object
        Get
            Return MonthlyValue_
        End Get
        Set(ByVal value As Object)
            ' DBNull or a whitespace-only string counts as "empty". It is stored as given whenever
            ' the current value is not DBNull, so a blank string replacing a blank string still
            ' marks the data changed.
            If value Is DBNull.Value Or (TypeOf value Is String AndAlso String.IsNullOrEmpty(value.ToString().Trim())) Then
                If MonthlyValue_ IsNot DBNull.Value Then
                    MonthlyValue_ = value
                    mbDataChanged = True
                End If
            Else
                ' Anything non-empty must pass IsNumeric, so text such as "abc" throws instead of
                ' being stored.
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                Else
                    ' When the current value is empty, the new number is stored without comparing,
                    ' which avoids a late-bound comparison against DBNull or blank text.
                    If MonthlyValue_ Is DBNull.Value OrElse (TypeOf MonthlyValue_ Is String AndAlso CStr(MonthlyValue_).Trim.Length = 0) Then
                        MonthlyValue_ = value
                        mbDataChanged = True
                    Else
                        ' Late-bound comparison between two numeric Objects, so 5 and "5" compare
                        ' equal and the change is not recorded.
                        If MonthlyValue_ <> value Then
                            MonthlyValue_ = value
                            mbDataChanged = True
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Public Property TotalOwed() As Object
        Get
            Return TotalOwed_
        End Get
        Set(ByVal value As Object)
            ' Same empty/numeric rules as MonthlyValue. In addition, every accepted change
            ' notifies listeners and recomputes DistribAmt_W, because option 1 derives it from
            ' this total.
            If value Is DBNull.Value Or (TypeOf value Is String AndAlso String.IsNullOrEmpty(value.ToString().Trim())) Then
                If TotalOwed_ IsNot DBNull.Value Then
                    TotalOwed_ = value
                    mbDataChanged = True
                    NotifyPropertyChanged("TotalOwed")
                    CalculateDistributionAmounts()
                End If
            Else
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                Else
                    If TotalOwed_ Is DBNull.Value OrElse (TypeOf TotalOwed_ Is String AndAlso CStr(TotalOwed_).Trim.Length = 0) Then
                        TotalOwed_ = value
                        mbDataChanged = True
                        NotifyPropertyChanged("TotalOwed")
                        ' For example, with option 1, TotalOwed 1000 and DistribAmt_H 400, this
                        ' call sets DistribAmt_W to 600.
                        CalculateDistributionAmounts()
                    Else
                        If TotalOwed_ <> value Then
                            TotalOwed_ = value
                            mbDataChanged = True
                            NotifyPropertyChanged("TotalOwed")
                            CalculateDistributionAmounts()
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Public Property NetValue() As Object
        Get
            Return NetValue_
        End Get
        Set(ByVal value As Object)
            ' Follows the TotalOwed pattern but feeds no other property, so it only notifies.
            If value Is DBNull.Value Or (TypeOf value Is String AndAlso String.IsNullOrEmpty(value.ToString().Trim())) Then
                If NetValue_ IsNot DBNull.Value Then
                    NetValue_ = value
                    mbDataChanged = True
                    NotifyPropertyChanged("NetValue")
                End If
            Else
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                Else
                    If NetValue_ Is DBNull.Value OrElse (TypeOf NetValue_ Is String AndAlso CStr(NetValue_).Trim.Length = 0) Then
                        NetValue_ = value
                        mbDataChanged = True
                        NotifyPropertyChanged("NetValue")
                    Else
                        If NetValue_ <> value Then
                            NetValue_ = value
                            mbDataChanged = True
                            NotifyPropertyChanged("NetValue")
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    Public Property DistribAmt_H() As Object
        Get
            Return DistribAmt_H_
        End Get
        Set(ByVal value As Object)
            ' Only DBNull counts as empty here. A blank string fails IsNumeric and throws, unlike
            ' the other Object-typed setters.
            If value Is DBNull.Value Then
                If DistribAmt_H_ IsNot DBNull.Value Then
                    DistribAmt_H_ = value
                    mbDataChanged = True
                    CalculateDistributionAmounts()
                End If
            Else
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                Else
                    If DistribAmt_H_ Is DBNull.Value Then
                        DistribAmt_H_ = value
                        mbDataChanged = True
                        CalculateDistributionAmounts()
                    Else
                        If DistribAmt_H_ <> value Then
                            DistribAmt_H_ = value
                            mbDataChanged = True
                            CalculateDistributionAmounts()
                        End If
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Switching the formula recomputes DistribAmt_W immediately. For example, moving from 2 to 1
    ''' with TotalOwed 800 and H 300 gives W = 500.
    ''' </summary>
    Public Property DistributionOption() As Int32
        Get
            Return DistributionOption_
        End Get
        Set(ByVal value As Int32)
            If DistributionOption_ <> value Then
                mbDataChanged = True
                DistributionOption_ = value
                CalculateDistributionAmounts()
            End If
        End Set
    End Property

    Public Property MonthlyPayment_H() As Object
        Get
            Return MonthlyPayment_H_
        End Get
        Set(ByVal value As Object)
            ' Same empty/numeric rules as MonthlyValue, with no notification or recalculation.
            ' MonthlyPayment_W below follows the identical pattern.
            If value Is DBNull.Value Or (TypeOf value Is String AndAlso String.IsNullOrEmpty(value.ToString().Trim())) Then
                If MonthlyPayment_H_ IsNot DBNull.Value Then
                    MonthlyPayment_H_ = value
                    mbDataChanged = True
                End If
            Else
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                Else
                    If MonthlyPayment_H_ Is DBNull.Value OrElse (TypeOf MonthlyPayment_H_ Is String AndAlso CStr(MonthlyPayment_H_).Trim.Length = 0) Then
                        MonthlyPayment_H_ = value
                        mbDataChanged = True
                    Else
                        If MonthlyPayment_H_ <> value Then
                            MonthlyPayment_H_ = value
                            mbDataChanged = True
                        End If
                    End If
                End If
            End If

        End Set
    End Property

    Public Property MonthlyPayment_W() As Object
        Get
            Return MonthlyPayment_W_
        End Get
        Set(ByVal value As Object)
            If value Is DBNull.Value Or (TypeOf value Is String AndAlso String.IsNullOrEmpty(value.ToString().Trim())) Then
                If MonthlyPayment_W_ IsNot DBNull.Value Then
                    MonthlyPayment_W_ = value
                    mbDataChanged = True
                End If
            Else
                If Not IsNumeric(value) Then
                    Throw New Exception("Value must be numeric.")
                Else
                    If MonthlyPayment_W_ Is DBNull.Value OrElse (TypeOf MonthlyPayment_W_ Is String AndAlso CStr(MonthlyPayment_W_).Trim.Length = 0) Then
                        MonthlyPayment_W_ = value
                        mbDataChanged = True
                    Else
                        If MonthlyPayment_W_ <> value Then
                            MonthlyPayment_W_ = value
                            mbDataChanged = True
                        End If
                    End If
                End If
            End If

        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            If Notes_ <> value Then
                mbDataChanged = True
                Notes_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Derives DistribAmt_W from DistribAmt_H through Common.GetAmount, so DBNull or blank amounts
    ''' go through that helper rather than straight arithmetic. The result is stored in an Int32
    ''' property.
    ''' </summary>
    Public Sub CalculateDistributionAmounts()
        Select Case DistributionOption
            ' Amount split: W takes whatever of TotalOwed is not assigned to H.
            Case 1
                DistribAmt_W = Common.GetAmount(TotalOwed) - Common.GetAmount(DistribAmt_H)
                NotifyPropertyChanged("DistribAmt_W")
            ' Share split: W takes the remainder of 100. For example, H = 30 gives W = 70.
            Case 2
                DistribAmt_W = 100 - Common.GetAmount(DistribAmt_H)
                NotifyPropertyChanged("DistribAmt_W")
        End Select
    End Sub

End Class
