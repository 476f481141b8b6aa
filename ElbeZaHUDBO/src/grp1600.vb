Imports ElbeZa.HUD.Common

''' <summary>
''' Holds the two entered amounts saved as the n1600 element and derives the amount to the borrower
''' from them and from the parent's Group1400 and Group1500. Edits mark the parent's manager dirty
''' and, outside data loading, raise UserNeedRefresh.
''' </summary>
Public Class grp1600
    ''' <summary>
    ''' These constants serve as field tags in GetFieldData, and LoanAmt also names the saved
    ''' attribute.
    ''' </summary>
    Const LoanAmt As String = "LoanAmt"
    Const AmtFromB As String = "AmtFromB"
    Const AmtToB As String = "AmtToB"

    Private ParentBO_ As Purchase
#Region "Events"
    ''' <summary>
    ''' Raised after an edit or a change notice, never while the manager is loading data, so loading
    ''' a file triggers no refreshes.
    ''' </summary>
    Public Event UserNeedRefresh()
#End Region
    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Private LoanAmt_ As Double = 0
    Public Property LoanAmount() As Double
        Get
            Return LoanAmt_
        End Get
        Set(ByVal Value As Double)
            ' Assigning the current value does nothing: the data is not marked dirty and no event
            ' is raised.
            If LoanAmt_ <> Value Then
                MarkDirty = True
                LoanAmt_ = Value
                If Not ParentBO_.Manager.LoadingData Then RaiseEvent UserNeedRefresh()
            End If
        End Set
    End Property
    Private BorroAmt_ As Double = 0
    Public Property BorrowerPaidAmount() As Double
        Get
            Return BorroAmt_
        End Get
        Set(ByVal Value As Double)
            If BorroAmt_ <> Value Then
                MarkDirty = True
                BorroAmt_ = Value
                If Not ParentBO_.Manager.LoadingData Then RaiseEvent UserNeedRefresh()
            End If
        End Set
    End Property
    Public ReadOnly Property AmountToBorrower() As Double
        Get
            ' Computed on each read, so it is never stale. Example: loan 100,000 plus paid 5,000,
            ' minus BorrowerAmt 3,000 and disbursed 20,000, gives 82,000. The result can be
            ' negative.
            Return LoanAmount + BorrowerPaidAmount - ParentBO_.Group1400.BorrowerAmt - ParentBO_.Group1500.TotalDisbursedAmount
        End Get
    End Property
    ''' <summary>
    ''' Both notices only raise UserNeedRefresh, because AmountToBorrower keeps no stored value to
    ''' update.
    ''' </summary>
    Friend Sub OnDisburseToOthersChange()
        If Not ParentBO_.Manager.LoadingData Then RaiseEvent UserNeedRefresh()
    End Sub
    Friend Sub OnSettlementChargesChange()
        If Not ParentBO_.Manager.LoadingData Then RaiseEvent UserNeedRefresh()
    End Sub
    ''' <summary>
    ''' Only line L0 with one of the three tags is valid; any other pair leaves the result Nothing
    ''' and throws. The Bk load type and zero amounts give an empty string. Example: 1234.5 is
    ''' formatted as "1,234.50".
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim GetFieldData_ As String = Nothing
            Select Case LineName
                Case "L0"
                    Select Case FieldName
                        Case LoanAmt
                            GetFieldData_ = ""
                            If LoadType <> Constants.DataType.Bk Then
                                If LoanAmount <> 0 Then
                                    GetFieldData_ = Format(LoanAmount, "#,##0.00")
                                End If
                            End If
                        Case AmtFromB
                            GetFieldData_ = ""
                            If LoadType <> Constants.DataType.Bk Then
                                If BorrowerPaidAmount <> 0 Then
                                    GetFieldData_ = Format(BorrowerPaidAmount, "#,##0.00")
                                End If
                            End If
                        Case AmtToB
                            GetFieldData_ = ""
                            If LoadType <> Constants.DataType.Bk Then
                                If AmountToBorrower <> 0 Then
                                    GetFieldData_ = Format(AmountToBorrower, "#,##0.00")
                                End If
                            End If
                    End Select
            End Select
            If GetFieldData_ Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If
            Return GetFieldData_
        End Get
    End Property


    ''' <summary>
    ''' Only the two stored amounts are written, since AmountToBorrower is derived. The borrower
    ''' attribute is named "BorrowerAmt", not the AmtFromB tag.
    ''' </summary>
    Friend Sub Save()
        With ParentBO_.Manager.TextWriter
            .WriteStartElement("n1600")
            .WriteAttributeString(LoanAmt, CStr(LoanAmt_))
            .WriteAttributeString("BorrowerAmt", CStr(BorroAmt_))
            .WriteEndElement()
        End With
    End Sub
End Class
