''' <summary>
''' One amount of the CIS form that can be blank or "to be determined" (TBD): a CISCalcAmount
''' without the calculator.
''' </summary>
Public Class CISAmount

#Region " Fields "
    ''' <summary>
    ''' Assigned once in the constructor; every change is reported through it, and the TextWriter
    ''' used by SaveCompElement is taken from it.
    ''' </summary>
    Protected Manager_ As CaseManager
    ''' <summary>
    ''' DBNull.Value, not Nothing, marks a blank amount. TBD_ is kept apart so the stored amount
    ''' survives TBD being switched on and off.
    ''' </summary>
    Private Amt_ As Object = DBNull.Value
    Private TBD_ As Boolean = False
#End Region

    Friend Event AmountChanged As EventHandler
    Friend Event TBDChanged As EventHandler

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            If Manager_ Is Nothing = False Then Manager_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>Unknown and empty amounts count as 0 in totals.</summary>
    Friend ReadOnly Property GetAmount() As Long
        Get
            If TBD_ OrElse Amt_ Is DBNull.Value Then Return 0
            Return CLng(Amt_)
        End Get
    End Property

    Friend ReadOnly Property GetSaveAmount() As String
        Get
            ' A TBD amount saves no amount attribute, so after a reload only the tbd flag remains.
            If TBD_ OrElse Amt_ Is DBNull.Value Then Return ""
            Return Amt_.ToString
        End Get
    End Property

    Friend ReadOnly Property GetPrintAmount() As String
        Get
            If TBD_ Then Return "Unknown"
            If Amt_ Is DBNull.Value Then Return ""
            ' The negative section supplies its own sign and brackets: 1500 gives "$1,500", while
            ' -1500 gives "($-1,500)".
            Return Format(CLng(Amt_), "$#,##0;($-#,##0)")
        End Get
    End Property

    Public Property Amount() As Object
        Get
            ' The stored amount is hidden while TBD is set, not cleared.
            If TBD_ Then Return DBNull.Value
            Return Amt_
        End Get
        Set(ByVal Value As Object)
            ' DBNull or a blank or whitespace-only string clears the amount. Clearing an already
            ' blank amount returns without marking dirty or raising an event.
            If Value Is DBNull.Value OrElse (TypeOf Value Is String AndAlso String.IsNullOrEmpty(Value.ToString.Trim)) Then
                If Amt_ Is DBNull.Value Then Return
                Amt_ = DBNull.Value
            ElseIf Not IsNumeric(Value) Then
                Throw New Exception("Value must be numeric.")
            ElseIf Amt_ Is DBNull.Value OrElse Amt_ <> Value Then
                Amt_ = Value
            Else
                Return
            End If
            ' Reached only after Amt_ has actually changed.
            MarkDirty = True
            ' While data is loading, the case is still marked dirty, but no AmountChanged listener
            ' is told.
            If Manager_.LoadingData = False Then RaiseEvent AmountChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property TBD() As Boolean
        Get
            Return TBD_
        End Get
        Set(ByVal Value As Boolean)
            If TBD_ <> Value Then
                TBD_ = Value
                MarkDirty = True
                If Manager_.LoadingData = False Then RaiseEvent TBDChanged(Me, EventArgs.Empty)
            End If
        End Set
    End Property

    ''' <summary>Writes the element that BaseCISFile.LoadCISAmount reads: amount (when set) and tbd.</summary>
    Public Overridable Sub SaveCompElement(ByVal compName As String)
        With Manager_.TextWriter
            .WriteStartElement(compName)
            If GetSaveAmount.Length > 0 Then .WriteAttributeString("amount", GetSaveAmount)
            ' CStr writes the flag as "True" or "False".
            .WriteAttributeString("tbd", CStr(TBD))
            .WriteEndElement()
        End With
    End Sub

End Class
