Public Class grp300

    Private ParentBO_ As Purchase

    Public Delegate Sub UserNeedRefreshEventHandler()
    Public Event UserNeedRefresh As UserNeedRefreshEventHandler

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

#Region "Line Data"
    'Line 303 Txt and default state order ( True before False )
    Public ReadOnly Property Line303Text() As String
        Get
            Dim ln303Amt As Double = L303Amount
            Dim ln303txt As String = ""
            ' Zero counts as cash from borrower; e.g. Group100 250,000 and Group200 260,000 give
            ' -10,000, so the text reads "To Borrower".
            If ln303Amt >= 0 Then
                ln303txt = "303. Cash From Borrower"

            Else
                ln303txt = "303. Cash To Borrower"
            End If
            Return ln303txt
        End Get
    End Property

    'Line 303 Amount
    Private ReadOnly Property L303Amount() As Double
        Get
            ' Positive when the Group100 total exceeds the Group200 total; e.g. 250,000 - 240,000
            ' = 10,000.
            Return ParentBO_.Group100.Line20Amount - ParentBO_.Group200.Line20Amount
        End Get
    End Property
    'Line 303 Amount
    Public ReadOnly Property Line303Amount() As Double
        Get
            ' The sign is dropped here, so the direction must come from Line303Text or the
            ' "Fr"/"To" fields.
            Return Math.Abs(L303Amount)
        End Get
    End Property

    Friend Sub OnLine120or220Change()
        ' Suppressed while the manager loads data, so a bulk load does not trigger a refresh for
        ' each changed line.
        If Not ParentBO_.Manager.LoadingData Then
            RaiseEvent UserNeedRefresh()
        End If
    End Sub

    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim result As String = Nothing
            ' For these two load types every tag returns an empty string, including invalid ones,
            ' because validation is skipped.
            If LoadType = Constants.DataType.AmountType Or _
               LoadType = Constants.DataType.W2FixedWidth Then
                Return ""
            End If

            Select Case LineName
                Case "L1"
                    'Line1ClosingCost
                    If FieldName = "Amt" Then
                        result = ""
                        ' A zero total gives an empty string instead of "0.00"; e.g. 1234.5
                        ' becomes "1,234.50".
                        If ParentBO_.Group100.Line20Amount <> 0 Then
                            result = Format(ParentBO_.Group100.Line20Amount, "#,##0.00")
                        End If
                    End If
                Case "L2"
                    'Line2ClosingCost
                    If FieldName = "Amt" Then
                        result = ""
                        If ParentBO_.Group200.Line20Amount <> 0 Then
                            result = Format(ParentBO_.Group200.Line20Amount, "#,##0.00")
                        End If
                    End If
                Case "L3"
                    'Line303
                    If FieldName = "Amt" Then
                        result = ""
                        ' Unlike L1 and L2, a zero amount is shown as "0.00" here.
                        result = Format(Line303Amount, "#,##0.00")
                    End If
                    If FieldName = "Fr" Then
                        ' "Fr" and "To" are complementary and exactly one is "True"; a zero amount
                        ' makes "Fr" true.
                        If L303Amount >= 0 Then
                            result = "True"
                        Else
                            result = "False"
                        End If
                    End If
                    If FieldName = "To" Then
                        If L303Amount < 0 Then
                            result = "True"
                        Else
                            result = "False"
                        End If
                    End If
            End Select
            ' result stays Nothing for any unrecognized line or field name, such as "L3"/"Desc" or
            ' "L4", so every such tag throws.
            If result Is Nothing Then
                Throw New System.Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If
            Return result
        End Get
    End Property
#End Region

End Class
