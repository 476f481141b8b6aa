' Holds a case's tax deduction items and tax return amounts, and writes them as XML elements
' through the case manager's TextWriter. TaxDeductions owns nine AmtTXTAndDesc items, sums them
' into Total, forwards each item's RefreshTotal as its own event, and answers field lookups from a
' UI layer by letter and field name. TaxReturn owns a filing status and four
' YoursJointAndSpouseAmt amounts. Entering a yours, joint or spouse value in a refund amount
' clears the same slot in the matching paid amount, and the reverse, then raises UserNeedRefresh.
' Both classes share one CaseManager with their items, which holds the dirty flag and the writer.
#Region " TaxReturn "
Imports System.IO
Imports CIS200
Imports ElbeZa.Data

''' <summary>
''' Groups nine deduction items, A through I, that are summed into one total and saved together.
''' </summary>
Public Class TaxDeductions
    ''' <summary>
    ''' Passed unchanged to every item, so all items share this manager's dirty flag and writer.
    ''' </summary>
    Dim Manager_ As CaseManager

#Region " All items property "
    ''' <summary>
    ''' Declared WithEvents so OnTotalChanged can handle RefreshTotal from every item.
    ''' </summary>
    Private WithEvents A_ As AmtTXTAndDesc
    Private WithEvents B_ As AmtTXTAndDesc
    Private WithEvents C_ As AmtTXTAndDesc
    Private WithEvents D_ As AmtTXTAndDesc
    Private WithEvents E_ As AmtTXTAndDesc
    Private WithEvents F_ As AmtTXTAndDesc
    Private WithEvents G_ As AmtTXTAndDesc
    Private WithEvents H_ As AmtTXTAndDesc
    Private WithEvents I_ As AmtTXTAndDesc


#End Region


    ''' <summary>
    ''' Raised with Nothing for both sender and args, so listeners cannot tell which item changed
    ''' and must re-read Total.
    ''' </summary>
    Public Event RefreshTotal As EventHandler

    ''' <summary>
    ''' Every item is built here and never replaced, because Total, Save and GetFieldData use the
    ''' fields without null checks.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager

        A_ = New AmtTXTAndDesc(Manager_)
        B_ = New AmtTXTAndDesc(Manager_)
        C_ = New AmtTXTAndDesc(Manager_)
        D_ = New AmtTXTAndDesc(Manager_)
        E_ = New AmtTXTAndDesc(Manager_)
        F_ = New AmtTXTAndDesc(Manager_)
        G_ = New AmtTXTAndDesc(Manager_)
        H_ = New AmtTXTAndDesc(Manager_)
        I_ = New AmtTXTAndDesc(Manager_)

    End Sub

#Region " Internal property's "
    ''' <summary>
    ''' Write-only pass-through to the manager's dirty flag. There is no getter, so dirty state is
    ''' read only from the manager.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
#End Region

#Region " Property for all items "
    Public ReadOnly Property A() As AmtTXTAndDesc
        Get
            Return A_
        End Get
    End Property

    Public ReadOnly Property B() As AmtTXTAndDesc
        Get
            Return B_
        End Get
    End Property

    Public ReadOnly Property C() As AmtTXTAndDesc
        Get
            Return C_
        End Get
    End Property

    Public ReadOnly Property D() As AmtTXTAndDesc
        Get
            Return D_
        End Get
    End Property

    Public ReadOnly Property E() As AmtTXTAndDesc
        Get
            Return E_
        End Get
    End Property

    Public ReadOnly Property F() As AmtTXTAndDesc
        Get
            Return F_
        End Get
    End Property

    Public ReadOnly Property G() As AmtTXTAndDesc
        Get
            Return G_
        End Get
    End Property

    Public ReadOnly Property H() As AmtTXTAndDesc
        Get
            Return H_
        End Get
    End Property

    Public ReadOnly Property I() As AmtTXTAndDesc
        Get
            Return I_
        End Get
    End Property
#End Region


#Region " Calculated items "
    ''' <summary>
    ''' Adds each item's Amount.GetAmount as a Long. For example, A = 100, B = 250 and all others 0
    ''' gives 350. It is recalculated on every read and not cached.
    ''' </summary>
    Public ReadOnly Property Total() As Long
        Get
            'A - I

            Total = _
             A_.Amount.GetAmount + _
             B_.Amount.GetAmount + _
             C_.Amount.GetAmount + _
             D_.Amount.GetAmount + _
             E_.Amount.GetAmount + _
             F_.Amount.GetAmount + _
             G_.Amount.GetAmount + _
             H_.Amount.GetAmount + _
             I_.Amount.GetAmount

        End Get
    End Property
#End Region

    ''' <summary>
    ''' Writes a taxDeductions element holding the nine items as children a through i. The order of
    ''' the calls fixes the order in the output.
    ''' </summary>
    Public Sub Save()

        With Manager_.TextWriter


            ' Every item save below runs between this start call and the matching end call.
            .WriteStartElement("taxDeductions")

            A_.SaveCompElement("a")
            B_.SaveCompElement("b")
            C_.SaveCompElement("c")
            D_.SaveCompElement("d")
            E_.SaveCompElement("e")
            F_.SaveCompElement("f")
            G_.SaveCompElement("g")
            H_.SaveCompElement("h")
            I_.SaveCompElement("i")

            .WriteEndElement()

        End With

    End Sub

    ''' <summary>
    ''' One handler covers all nine items, so a change to any item raises this class's RefreshTotal
    ''' once.
    ''' </summary>
    Private Sub OnTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles A_.RefreshTotal, B_.RefreshTotal, C_.RefreshTotal, D_.RefreshTotal, E_.RefreshTotal, F_.RefreshTotal, G_.RefreshTotal, H_.RefreshTotal, I_.RefreshTotal
        RaiseEvent RefreshTotal(Nothing, Nothing)
    End Sub

#Region " Internal GUI to UI methods "
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            ' Nothing marks "no match" and is checked after the Select, so an unknown letter and
            ' an unknown field fail in the same way.
            Dim ThisName As String = Nothing

            Select Case SubObjName2
                Case ""
                    Select Case FieldName
                        Case "Total"
                            ' The format's first section handles zero and positive totals, and the
                            ' second wraps negatives. For example, 1234 gives "$1,234" and -500
                            ' gives "($-500)", with the group separator set by the current
                            ' culture.
                            Return Format$(Total, "$#,##0;($-#,##0)")
                    End Select
                Case "A"
                    ThisName = A(SubObjName2, FieldName)
                Case "B"
                    ThisName = B(SubObjName2, FieldName)
                Case "C"
                    ThisName = C(SubObjName2, FieldName)
                Case "D"
                    ThisName = D(SubObjName2, FieldName)
                Case "E"
                    ThisName = E(SubObjName2, FieldName)
                Case "F"
                    ThisName = F(SubObjName2, FieldName)
                Case "G"
                    ThisName = G(SubObjName2, FieldName)
                Case "H"
                    ThisName = H(SubObjName2, FieldName)
                Case "I"
                    ThisName = I(SubObjName2, FieldName)
            End Select

            ' Reached both for unknown names and for an empty SubObjName2 with any field other
            ' than "Total". The message holds only FieldName.
            If ThisName Is Nothing Then Throw New Exception(FieldName & " Not a valid field tag.")

            Return ThisName
        End Get


    End Property
#End Region

End Class

''' <summary>
''' Holds filing status plus federal and state refund and paid amounts, each split into yours, joint
''' and spouse values.
''' </summary>
Public Class TaxReturn

    Dim Manager_ As CaseManager

#Region " Class information "
    ''' <summary>
    ''' Defaults to 0 and is saved as an attribute by Save.
    ''' </summary>
    Private FilingStatus_ As Integer
    ''' <summary>
    ''' WithEvents lets the twelve handlers below react to each slot's change event on all four
    ''' amounts.
    ''' </summary>
    Private WithEvents FedTaxRefund_ As YoursJointAndSpouseAmt
    Private WithEvents StateTaxRefund_ As YoursJointAndSpouseAmt
    Private WithEvents FedTaxPaid_ As YoursJointAndSpouseAmt
    Private WithEvents StateTaxPaid_ As YoursJointAndSpouseAmt
#End Region

#Region " PropertyModified events declarations "
    ''' <summary>
    ''' Raised after a handler clears the opposite amount, so the UI re-reads both values.
    ''' </summary>
    Public Event UserNeedRefresh As EventHandler
    ''' <summary>
    ''' Reentrancy guard. If clearing the opposite Amount raises that amount's own change event, the
    ''' handler it reaches sees True and exits. This stops the refund and paid amounts from clearing
    ''' each other back.
    ''' </summary>
    Dim InternalUpdate_ As Boolean = False
#End Region


    Friend Sub New(ByVal Manager As CaseManager)

        Manager_ = Manager

        FedTaxRefund_ = New YoursJointAndSpouseAmt(Manager_)
        StateTaxRefund_ = New YoursJointAndSpouseAmt(Manager_)
        FedTaxPaid_ = New YoursJointAndSpouseAmt(Manager_)
        StateTaxPaid_ = New YoursJointAndSpouseAmt(Manager_)

    End Sub

#Region " Internal property's "
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
#End Region

#Region " Class properties "

    ''' <summary>
    ''' Plain integer with no range check. Any value is stored and saved as given.
    ''' </summary>
    Public Property FilingStatus() As Integer
        Get
            Return FilingStatus_
        End Get
        Set(ByVal Value As Integer)
            ' Returns early when the value is unchanged, so a no-op write leaves the case clean.
            If FilingStatus_ = Value Then Return
            MarkDirty = True
            FilingStatus_ = Value
        End Set
    End Property


    Public ReadOnly Property FedTaxRefund() As YoursJointAndSpouseAmt
        Get
            Return FedTaxRefund_
        End Get
    End Property

    Public ReadOnly Property StateTaxRefund() As YoursJointAndSpouseAmt
        Get
            Return StateTaxRefund_
        End Get
    End Property

    Public ReadOnly Property FedTaxPaid() As YoursJointAndSpouseAmt
        Get
            Return FedTaxPaid_
        End Get
    End Property

    Public ReadOnly Property StateTaxPaid() As YoursJointAndSpouseAmt
        Get
            Return StateTaxPaid_
        End Get
    End Property

#End Region

    ''' <summary>
    ''' A refund and a payment for the same slot exclude each other. For example, entering a joint
    ''' federal refund sets FedTaxPaid.Joint.Amount to DBNull, then asks the UI to refresh.
    ''' </summary>
    Private Sub FedTaxRefund__JointChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FedTaxRefund_.JointChanged

        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            FedTaxPaid.Joint.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)


        Catch ex As Exception
            ' Rethrows the original exception. Finally still runs, so a failed update does not
            ' leave the guard set and block later handlers.
            Throw
        Finally
            ' Always resets the guard, both on normal exit and when an exception propagates.
            InternalUpdate_ = False
        End Try
    End Sub

    Private Sub FedTaxRefund__SpouseChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FedTaxRefund_.SpouseChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            FedTaxPaid.Spouse.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub

    Private Sub FedTaxRefund__YoursChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FedTaxRefund_.YoursChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True
            FedTaxPaid.Yours.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub

    ''' <summary>
    ''' Reverse direction: entering a joint federal payment clears the joint federal refund.
    ''' </summary>
    Private Sub FedTaxPaid__JointChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FedTaxPaid_.JointChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            FedTaxRefund.Joint.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub

    Private Sub FedTaxPaid__SpouseChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FedTaxPaid_.SpouseChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            FedTaxRefund.Spouse.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub

    Private Sub FedTaxPaid__YoursChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FedTaxPaid_.YoursChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            FedTaxRefund.Yours.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try

    End Sub

    ''' <summary>
    ''' The state handlers repeat the federal pairing, with StateTaxRefund and StateTaxPaid clearing
    ''' each other slot by slot.
    ''' </summary>
    Private Sub StateTaxRefund__JointChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateTaxRefund_.JointChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            StateTaxPaid.Joint.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub

    Private Sub StateTaxRefund__SpouseChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateTaxRefund_.SpouseChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            StateTaxPaid.Spouse.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub

    Private Sub StateTaxRefund__YoursChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateTaxRefund_.YoursChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            StateTaxPaid.Yours.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub

    ''' <summary>
    ''' Entering a joint state payment clears the joint state refund.
    ''' </summary>
    Private Sub StateTaxPaid__JointChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateTaxPaid_.JointChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            StateTaxRefund.Joint.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub

    Private Sub StateTaxPaid__SpouseChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateTaxPaid_.SpouseChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            StateTaxRefund.Spouse.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub

    Private Sub StateTaxPaid__YoursChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StateTaxPaid_.YoursChanged
        Try
            If InternalUpdate_ Then Exit Try
            InternalUpdate_ = True

            StateTaxRefund.Yours.Amount = DBNull.Value
            RaiseEvent UserNeedRefresh(Nothing, Nothing)
        Catch ex As Exception
            Throw
        Finally
            InternalUpdate_ = False
        End Try
    End Sub


#Region " Save "

    ''' <summary>
    ''' Writes an element named by the caller. The filing status goes in as attribute
    ''' taxFillingStatus, for example status 2 gives taxFillingStatus="2". Then come four child
    ''' elements in a fixed order.
    ''' </summary>
    Public Sub Save(ByVal CompName As String)
        With Manager_.TextWriter
            .WriteStartElement(CompName)


            ' Must come before the child saves, because an XML writer accepts attributes only
            ' before the element's content starts.
            .WriteAttributeString("taxFillingStatus", CType(FilingStatus, String))

            FedTaxRefund.SaveCompElement("FedRefund")
            StateTaxRefund.SaveCompElement("StateRefund")
            FedTaxPaid.SaveCompElement("FedPaid")
            StateTaxPaid.SaveCompElement("StatePaid")

            .WriteEndElement()
        End With

    End Sub


#End Region

End Class
#End Region
