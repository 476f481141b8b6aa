''' <summary>
''' Works out one cash line as the Group400 Line20 amount minus the Group500 Line20 amount, read
''' from the parent each time it is asked for. The sign of that difference picks the caption and the
''' Fr/To flags, and the amount shown is its magnitude. GetFieldData turns these values into display
''' strings keyed by line and field tags, and rejects unknown tags. OnLine120or220Change raises
''' UserNeedRefresh so the display can re-read the values, but only when the parent's manager is not
''' loading data.
''' </summary>
Public Class grp600

    Private ParentBO_ As Purchase

    Public Event UserNeedRefresh()

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub


    Public ReadOnly Property Line603Text() As String
        Get
            Dim Amt As Double = L603Amount
            Dim strDescription As String = ""

            If Amt >= 0 Then strDescription = "603. Cash To Seller" Else strDescription = "603. Cash From Seller"

            Return strDescription
        End Get
    End Property

    Private ReadOnly Property L603Amount() As Double
        Get
            Return ParentBO_.Group400.Line20Amount - ParentBO_.Group500.Line20Amount
        End Get
    End Property

    Public ReadOnly Property Line603Amount() As Double
        Get
            Return Math.Abs(L603Amount)
        End Get
    End Property

    Friend Sub OnLine120or220Change()

        If ParentBO_.Manager.LoadingData = False Then
            RaiseEvent UserNeedRefresh()
        End If

    End Sub

    Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim strResult As String = Nothing
            Dim dblAmount As Double

            If LoadType = Constants.DataType.ClearAllData Or LoadType = Constants.DataType.UnderWriter Then
                Return ""
            End If

            Select Case LineName
                Case "L1"
                    Select Case FieldName
                        Case "Amt"
                            strResult = ""
                            If ParentBO_.Group400.Line20Amount <> 0 Then strResult = Format(ParentBO_.Group400.Line20Amount, "#,##0.00")
                    End Select
                Case "L2"
                    Select Case FieldName
                        Case "Amt"
                            strResult = ""
                            If ParentBO_.Group500.Line20Amount <> 0 Then strResult = Format(ParentBO_.Group500.Line20Amount, "#,##0.00")
                    End Select
                Case "L3"
                    Select Case FieldName
                        Case "Amt"
                            strResult = ""
                            strResult = Format(Line603Amount, "#,##0.00")
                        Case "Fr"
                            dblAmount = L603Amount
                            If dblAmount < 0 Then
                                strResult = "True"
                            Else
                                strResult = "False"
                            End If
                        Case "To"
                            dblAmount = L603Amount
                            If dblAmount >= 0 Then
                                strResult = "True"
                            Else
                                strResult = "False"
                            End If
                    End Select
            End Select

            If strResult Is Nothing Then Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")

            Return strResult

        End Get
    End Property

End Class
