' Holds one monetary amount that can be typed directly or derived from per-period parts, each a
' SupportAZNumericAmount. When a part's amount changes it raises CalcTotal. The owner handles that
' by converting every part to a monthly figure and keeping the sum in Total_. ApplyChanges then
' copies that total into Amount. TBD masks the amount from all readers, changes flag the shared
' CaseManager as dirty, and user-facing events are held back while the manager is loading data.
' The calculator saves itself as one XML element and each part as one of its attributes.
Imports System.ComponentModel

Public Class SupportAZCalcAmount
	Implements INotifyPropertyChanged

	Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

	''' <summary>
	''' Only RaiseNotifyEvent calls this. The Amount setter raises no PropertyChanged, so a caller
	''' that needs a bound view refreshed must call RaiseNotifyEvent.
	''' </summary>
	Private Sub NotifyPropertyChanged(ByVal info As String)
		RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
	End Sub
    ''' <summary>
    ''' WithEvents lets CalculateTotal's Handles clause subscribe to each part as soon as the
    ''' constructor assigns it.
    ''' </summary>
    Private WithEvents Annually_ As SupportAZNumericAmount
    Private WithEvents SemiAnnually_ As SupportAZNumericAmount
    Private WithEvents Quarterly_ As SupportAZNumericAmount
    Private WithEvents Monthly_ As SupportAZNumericAmount
    Private WithEvents SemiMonthly_ As SupportAZNumericAmount
    Private WithEvents BiWeekly_ As SupportAZNumericAmount
    Private WithEvents Weekly_ As SupportAZNumericAmount
    Private WithEvents Hourly_ As SupportAZNumericAmount

    ''' <summary>
    ''' DBNull means no amount, which is kept distinct from zero. A set value is stored as passed,
    ''' so a numeric string stays a string until it is read.
    ''' </summary>
    Private Amt_ As Object = DBNull.Value
    ''' <summary>
    ''' TBD hides Amt_ without clearing it, so turning TBD off brings the earlier amount back.
    ''' </summary>
    Private TBD_ As Boolean = False
    Private NumOfHours_ As Integer = 40
    Private Notes_ As String = ""
    Private Total_ As Int64 = 0

    Public Event AmountChanged As EventHandler
    Public Event TBDChanged As EventHandler


    Protected Manager_ As CaseManager

    ''' <summary>
    ''' The per-period parts always roll up into a monthly total.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager

        Annually_ = New SupportAZNumericAmount(Manager_)
        SemiAnnually_ = New SupportAZNumericAmount(Manager_)
        Quarterly_ = New SupportAZNumericAmount(Manager_)

        Monthly_ = New SupportAZNumericAmount(Manager_)
        SemiMonthly_ = New SupportAZNumericAmount(Manager_)
        BiWeekly_ = New SupportAZNumericAmount(Manager_)
        Weekly_ = New SupportAZNumericAmount(Manager_)
        Hourly_ = New SupportAZNumericAmount(Manager_)

    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            If Not (Manager_ Is Nothing) Then Manager_.MarkDirty = value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 for TBD or no amount. Otherwise CLng rounds to the nearest whole number, with ties
    ''' going to even: 12.5 gives 12.
    ''' </summary>
    Public ReadOnly Property GetAmount() As Int64
        Get
            If TBD_ Then Return 0
            If Amt_ Is DBNull.Value Then Return 0 Else Return CLng(Amt_)
        End Get
    End Property

    ''' <summary>
    ''' The text is not rounded. An empty string here makes SaveCompElement leave the attribute out.
    ''' </summary>
    Friend ReadOnly Property GetSaveAmount() As String
        Get
            If TBD_ Then Return ""
            If Amt_ Is DBNull.Value Then Return "" Else Return Amt_.ToString
        End Get
    End Property

    ''' <summary>
    ''' 1234 prints as "$1,234". A negative value takes the second format section, so -1234 prints
    ''' as "($-1,234)".
    ''' </summary>
    Public ReadOnly Property GetPrintAmount() As String
        Get
            If TBD_ Then Return "Unknown"
            If Amt_ Is DBNull.Value Then Return "" Else Return Format(CLng(Amt_), "$#,##0;($-#,##0)")
        End Get
    End Property

    Friend Sub RaiseNotifyEvent()
        NotifyPropertyChanged("Amount")
    End Sub

    Public Property Amount() As Object
        Get
            If TBD_ Then Return DBNull.Value Else Return Amt_
        End Get
        Set(ByVal value As Object)
            ' DBNull or a blank string clears the amount. Clearing an amount that is already empty
            ' raises nothing and flags nothing.
            If value Is DBNull.Value Or (TypeOf (value) Is String And String.IsNullOrEmpty(value.ToString.Trim)) Then
                If Amt_ IsNot DBNull.Value Then
                    Amt_ = DBNull.Value
                    MarkDirty = True
                    If Not Manager_.LoadingData Then RaiseEvent AmountChanged(Nothing, Nothing)
                End If
            Else
                If Not IsNumeric(value) Then Throw New System.Exception("Value must be numeric.")

                If Amt_ Is DBNull.Value Then
                    Amt_ = value
                    MarkDirty = True
                    If Not Manager_.LoadingData Then RaiseEvent AmountChanged(Nothing, Nothing)
                Else
                    ' An equal value leaves the manager clean. Unlike the parts, this setter
                    ' raises no CalcTotal, so setting Amount never changes Total_.
                    If Amt_ <> value Then
                        Amt_ = value
                        MarkDirty = True
                        If Not Manager_.LoadingData Then RaiseEvent AmountChanged(Nothing, Nothing)
                    End If
                End If

            End If
        End Set
    End Property

    Public Property TBD() As Boolean
        Get
            Return TBD_
        End Get
        Set(ByVal value As Boolean)
            If TBD_ <> value Then
                TBD_ = value
                MarkDirty = True
                If Not Manager_.LoadingData Then RaiseEvent TBDChanged(Nothing, Nothing)
            End If
        End Set
    End Property

    Public ReadOnly Property Annually() As SupportAZNumericAmount
        Get
            Return Annually_
        End Get
    End Property

    Public ReadOnly Property SemiAnnually() As SupportAZNumericAmount
        Get
            Return SemiAnnually_
        End Get
    End Property

    Public ReadOnly Property Quarterly() As SupportAZNumericAmount
        Get
            Return Quarterly_
        End Get
    End Property

    Public ReadOnly Property Monthly() As SupportAZNumericAmount
        Get
            Return Monthly_
        End Get
    End Property

    Public ReadOnly Property SemiMonthly() As SupportAZNumericAmount
        Get
            Return SemiMonthly_
        End Get
    End Property

    Public ReadOnly Property BiWeekly() As SupportAZNumericAmount
        Get
            Return BiWeekly_
        End Get
    End Property

    Public ReadOnly Property Weekly() As SupportAZNumericAmount
        Get
            Return Weekly_
        End Get
    End Property

    Public ReadOnly Property Hourly() As SupportAZNumericAmount
        Get
            Return Hourly_
        End Get
    End Property

    Public Property NumOfHours() As Integer
        Get
            Return NumOfHours_
        End Get
        Set(ByVal value As Integer)
            ' The hourly part is multiplied by this count, so the total is recomputed immediately.
            If NumOfHours_ <> value Then
                NumOfHours_ = value
                MarkDirty = True
                CalculateTotal(Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal value As String)
            If Notes_ <> value Then
                Notes_ = value
                MarkDirty = True
            End If
        End Set
    End Property

    Public Property Total() As Int64
        Get
            Return Total_
        End Get
        Set(ByVal value As Int64)
            ' CalculateTotal writes Total_ directly, so a recalculation by itself neither flags
            ' the manager nor passes through this setter.
            If Total_ <> value Then
                MarkDirty = True
                Total_ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Empty amounts are left out, so a missing attribute means no value. tbd, num_of_hours and
    ''' Notes are always written, as text such as "True" or "40".
    ''' </summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        With Manager_.TextWriter
            .WriteStartElement(compName)
            If GetSaveAmount.Length > 0 Then .WriteAttributeString("amount", GetSaveAmount)
            .WriteAttributeString("tbd", TBD)
            If Annually.GetSaveAmount.Length > 0 Then .WriteAttributeString("annually", Annually.GetSaveAmount)
            If SemiAnnually.GetSaveAmount.Length > 0 Then .WriteAttributeString("semiAnnually", SemiAnnually.GetSaveAmount)
            If Quarterly.GetSaveAmount.Length > 0 Then .WriteAttributeString("quarterly", Quarterly.GetSaveAmount)
            If Monthly.GetSaveAmount.Length > 0 Then .WriteAttributeString("monthly", Monthly.GetSaveAmount)
            If SemiMonthly.GetSaveAmount.Length > 0 Then .WriteAttributeString("semiMonthly", SemiMonthly.GetSaveAmount)
            If BiWeekly.GetSaveAmount.Length > 0 Then .WriteAttributeString("biWeekly", BiWeekly.GetSaveAmount)
            If Weekly.GetSaveAmount.Length > 0 Then .WriteAttributeString("weekly", Weekly.GetSaveAmount)
            If Hourly.GetSaveAmount.Length > 0 Then .WriteAttributeString("hourly", Hourly.GetSaveAmount)
            .WriteAttributeString("num_of_hours", NumOfHours)
            .WriteAttributeString("Notes", Notes)
            .WriteEndElement()
        End With
    End Sub

    Friend Sub ImportData(ByVal CalcBO As SupportAZCalcAmount)
        With CalcBO
            ' Copying goes through the setters, so each part assignment recomputes the total.
            ' Amount is copied before TBD, and a TBD source reads as DBNull: a source with TBD on
            ' and 500 stored clears Amount here, then TBD is turned on. Total is not copied; it
            ' comes from the recalculations.
            Me.Amount = .Amount
            Me.TBD = .TBD
            Me.Annually.Amount = .Annually.Amount
            Me.SemiAnnually.Amount = .SemiAnnually.Amount
            Me.Quarterly.Amount = .Quarterly.Amount
            Me.Monthly.Amount = .Monthly.Amount
            Me.SemiMonthly.Amount = .SemiMonthly.Amount
            Me.BiWeekly.Amount = .BiWeekly.Amount
            Me.Weekly.Amount = .Weekly.Amount
            Me.Hourly.Amount = .Hourly.Amount
            Me.NumOfHours = .NumOfHours
            Me.Notes = .Notes
        End With
    End Sub

    Public Event ApplyChangesToParent As EventHandler
    Public Event TotalChanged As EventHandler
    Public Sub ApplyChanges()
        If Not TBD Then
            ' ApplyChangesToParent is raised even if Amount already equals the total.
            Amount = Total_
            If Not Manager_.LoadingData Then RaiseEvent ApplyChangesToParent(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' A sum outside the Int32 range is not stored, yet TotalChanged still fires. For example,
    ''' 3000000000 leaves Total_ at its previous value.
    ''' </summary>
    Private Sub CalculateTotal(ByVal sender As Object, ByVal e As System.EventArgs) Handles Annually_.CalcTotal, BiWeekly_.CalcTotal, Hourly_.CalcTotal, Monthly_.CalcTotal, Quarterly_.CalcTotal, SemiAnnually_.CalcTotal, SemiMonthly_.CalcTotal, Weekly_.CalcTotal
        Dim total As Int64 = GetMonthlyTotal()
        If (total < 2147483647) And (total > -2147483648) Then Total_ = total
        If Not Manager_.LoadingData Then RaiseEvent TotalChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Each part's rounded amount is scaled by its factor, and the sum is rounded once. Annually
    ''' 12000 alone gives 999.9996, which rounds to 1000. Hourly 20 at 40 hours gives 3478.4968,
    ''' which rounds to 3478.
    ''' </summary>
    Private Function GetMonthlyTotal() As Int64
        Return CLng(Annually_.GetAmount * 0.0833333 + SemiAnnually_.GetAmount * 0.1666666 + Quarterly_.GetAmount * 0.3333332 + Monthly_.GetAmount * 1.0 + SemiMonthly_.GetAmount * 2.0 + BiWeekly_.GetAmount * 2.174061 + Weekly_.GetAmount * 4.348121 + Hourly.GetAmount * NumOfHours * 4.348121)
    End Function

End Class

''' <summary>
''' A real change follows this order: BeforeValueChanged may veto it, then the value is stored, the
''' manager is flagged, CalcTotal is raised, and AmountChanged is raised, which in turn raises
''' PropertyChanged. While loading, only the veto and AmountChanged are skipped.
''' </summary>
Public Class SupportAZNumericAmount
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Raised even while loading, so the owner's total keeps up with the parts as they are loaded.
    ''' </summary>
    Friend Event CalcTotal As EventHandler

    Friend Event AmountChanged As EventHandler

    ''' <summary>
    ''' Raised for Amount with each AmountChanged (not while loading), so a screen bound to the
    ''' amount can read it again.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub Me_AmountChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.AmountChanged
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Amount"))
    End Sub

    ''' <summary>
    ''' A handler sets Cancel to True to stop the change. Where the setter passes its own value
    ''' variable, a handler that rewrites NewVal changes what gets stored.
    ''' </summary>
    Friend Delegate Sub BeforeValueChangedEventHandler(ByRef NewVal As Object, ByRef Cancel As Boolean)
    Friend Event BeforeValueChanged As BeforeValueChangedEventHandler

    Protected Manager_ As CaseManager
    Private Amt_ As Object = DBNull.Value

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal value As Boolean)
            If Not (Manager_ Is Nothing) Then Manager_.MarkDirty = value
        End Set
    End Property

    Public ReadOnly Property GetAmount() As Int64
        Get
            If Amt_ Is DBNull.Value Then Return 0 Else Return CLng(Amt_)
        End Get
    End Property

    Public ReadOnly Property GetSaveAmount() As String
        Get
            If Amt_ Is DBNull.Value Then Return "" Else Return Amt_.ToString
        End Get
    End Property

    Public ReadOnly Property GetPrintAmount() As String
        Get
            If Amt_ Is DBNull.Value Then Return "" Else Return Format(CLng(Amt_), "$#,##0;($-#,##0)")
        End Get
    End Property

    Public Property Amount() As Object
        Get
            Return Amt_
        End Get
        Set(ByVal value As Object)
            Dim cancel As Boolean = False
            If value Is DBNull.Value Or (TypeOf (value) Is String And String.IsNullOrEmpty(value.ToString.Trim)) Then
                If Amt_ IsNot DBNull.Value Then
                    If Not Manager_.LoadingData Then RaiseEvent BeforeValueChanged(DBNull.Value, cancel)
                    If Not cancel Then
                        Amt_ = DBNull.Value
                        MarkDirty = True
                        RaiseEvent CalcTotal(Nothing, Nothing)
                        If Not Manager_.LoadingData Then RaiseEvent AmountChanged(Nothing, Nothing)
                    End If
                End If
            Else
                If Not IsNumeric(value) Then Throw New System.Exception("Value must be numeric.")
                If Amt_ Is DBNull.Value Then
                    If Not Manager_.LoadingData Then RaiseEvent BeforeValueChanged(value, cancel)
                    If Not cancel Then
                        Amt_ = value
                        MarkDirty = True
                        RaiseEvent CalcTotal(Nothing, Nothing)
                        If Not Manager_.LoadingData Then RaiseEvent AmountChanged(Nothing, Nothing)
                    End If
                Else
                    ' An equal value skips the veto, the dirty flag and both events.
                    If Amt_ <> value Then
                        If Not Manager_.LoadingData Then RaiseEvent BeforeValueChanged(value, cancel)
                        If Not cancel Then
                            Amt_ = value
                            MarkDirty = True
                            RaiseEvent CalcTotal(Nothing, Nothing)
                            If Not Manager_.LoadingData Then RaiseEvent AmountChanged(Nothing, Nothing)
                        End If
                    End If
                End If

            End If
        End Set
    End Property

    ''' <summary>
    ''' Must run while the owner's start tag is still open. An empty amount writes nothing.
    ''' </summary>
    Public Overridable Sub SaveAttribute(ByVal AttributeName As String)
        With Manager_.TextWriter
            If GetSaveAmount.Length > 0 Then .WriteAttributeString(AttributeName, GetSaveAmount)
        End With
    End Sub

End Class
