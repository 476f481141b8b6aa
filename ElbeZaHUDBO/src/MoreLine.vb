''' <summary>
''' Holds one editable addendum line with a description, a payor text, a net flag and separate
''' borrower and seller amounts, keyed by a row Guid. Each value setter compares the new value with
''' the stored one and sets the dirty flag only when they differ, so assigning an identical value
''' leaves IsDataChanged untouched. The flag is cleared only by setting IsDataChanged directly.
''' </summary>
Public Class MoreLine
    Private RowID_ As Guid = Guid.Empty
    Private LDesc_ As String = ""
    ''' <summary>
    ''' Payor starts as the text "to " rather than empty, so a new line is not blank in that field.
    ''' </summary>
    Private LPayor_ As String = "to "
    Private LNet_ As Boolean = False
    Private LBorroAmt_ As Double = 0
    Private LSellerAmt_ As Double = 0
    Private mbDataChanged As Boolean = False

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Reuses an existing row key; the parameterless constructor leaves RowID as Guid.Empty.
    ''' </summary>
    Public Sub New(ByVal RowID As Guid)
        RowID_ = RowID
    End Sub

    Public Property IsDataChanged() As Boolean
        Get
            Return mbDataChanged
        End Get
        Set(ByVal Value As Boolean)
            mbDataChanged = Value
        End Set
    End Property

    Public Property RowID() As Guid
        Get
            Return RowID_
        End Get
        Friend Set(ByVal Value As Guid)
            RowID_ = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return LDesc_
        End Get
        Set(ByVal Value As String)
            If LDesc_ <> Value Then
                mbDataChanged = True
                LDesc_ = Value
            End If
        End Set
    End Property

    Public Property Payor() As String
        Get
            Return LPayor_
        End Get
        Set(ByVal Value As String)
            If LPayor_ <> Value Then
                mbDataChanged = True
                LPayor_ = Value
            End If
        End Set
    End Property

    Public Property Net() As Boolean
        Get
            Return LNet_
        End Get
        Set(ByVal Value As Boolean)
            If LNet_ <> Value Then
                mbDataChanged = True
                LNet_ = Value
            End If
        End Set
    End Property

    Public Property BorrowerAmt() As Double
        Get
            Return LBorroAmt_
        End Get
        Set(ByVal Value As Double)
            If LBorroAmt_ <> Value Then
                LBorroAmt_ = Value
                mbDataChanged = True
            End If
        End Set
    End Property

    Public Property SellerAmt() As Double
        Get
            Return LSellerAmt_
        End Get
        Set(ByVal Value As Double)
            If LSellerAmt_ <> Value Then
                LSellerAmt_ = Value
                mbDataChanged = True
            End If
        End Set
    End Property

End Class
