''' <summary>
''' Holds the summary section of a purchase settlement statement: borrower and seller names, the
''' settlement agent, the closing date, print flags, and borrower and seller totals built from the
''' parent's other groups. Each property setter marks the parent's Manager dirty only when the value
''' really changes. The Friend On...Change methods take new values or amount notices, do nothing
''' while Manager.LoadingData is true, and otherwise raise UserNeedRefresh. The default property
''' GetFieldData turns "L0" field tags into output strings. Save writes an n1400 element, with
''' nested borrowers and sellers elements, to the Manager's shared XmlTextWriter.
''' </summary>
Public Class grp1400
    ''' <summary>
    ''' The parent supplies the Manager (dirty flag, loading flag, XML writer) and the Group700 to
    ''' Group1300 objects that the totals read.
    ''' </summary>
    Private ParentBO_ As Purchase

    Public Event UserNeedRefresh()

    Friend Event BorrowerAmountChanged()
    Friend Event SellerAmountChanged()

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' Only True is ever assigned through this property in this class, so nothing here
            ' clears the dirty state.
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    '12/19/2005  Total of All Borrower-Paid fields
    Public ReadOnly Property BorrowerAmt() As Double
        Get
            Dim myAmount As Double = 0
            With ParentBO_
                myAmount = .Group700.GetGroupBorrowerTotal() + _
                            .Group800.GetGroupBorrowerTotal + _
                            .Group900.GetGroupBorrowerTotal + _
                            .Group1000.Line1BorrowerAmount + _
                            .Group1100.GetGroupBorrowerTotal + _
                            .Group1200.GetGroupBorrowerTotal + _
                            .Group1300.GetGroupBorrowerTotal
            End With
            Return myAmount
        End Get
    End Property

    '12/19/2005  Total of All Seller-Paid fields
    Public ReadOnly Property SellerAmt() As Double
        Get
            Dim myAmount As Double = 0
            With ParentBO_
                myAmount = .Group700.GetGroupSellerTotal() + _
                            .Group800.GetGroupSellerTotal + _
                            .Group900.GetGroupSellerTotal + _
                            .Group1000.Line1SellerAmount + _
                            .Group1100.GetGroupSellerTotal + _
                            .Group1200.GetGroupSellerTotal + _
                            .Group1300.GetGroupSellerTotal

            End With
            Return myAmount
        End Get
    End Property


    ''' <summary>
    ''' Defaults to True; when it is False, the "PCS" field returns a form-feed character that
    ''' starts a new printed page.
    ''' </summary>
    Private PrintCertSign_ As Boolean = True
    Public Property PrintCertficate() As Boolean
        Get
            Return PrintCertSign_
        End Get
        Set(ByVal NewStatus As Boolean)
            ' Comparing first means assigning the current value again leaves the dirty flag alone.
            If PrintCertSign_ <> NewStatus Then
                MarkDirty = True
                PrintCertSign_ = NewStatus
            End If
        End Set
    End Property

    '12/16/2005  These are the names of the borrower(s)
    Private bName1_ As String = ""
    Private bName2_ As String = ""
    Public Property BorrowerName1() As String
        Get
            Return bName1_
        End Get
        Set(ByVal myName As String)
            ' VB string comparison treats Nothing and "" as equal, so replacing an empty name with
            ' Nothing does not count as a change.
            If bName1_ <> myName Then
                MarkDirty = True
                bName1_ = myName
            End If
        End Set
    End Property
    Public Property BorrowerName2() As String
        Get
            Return bName2_
        End Get
        Set(ByVal myName As String)
            If bName2_ <> myName Then
                MarkDirty = True
                bName2_ = myName
            End If
        End Set
    End Property

    '12/16/2005  These are the names of the seller(s)
    Private sName1_ As String = ""
    Private sName2_ As String = ""
    Public Property SellerName1() As String
        Get
            Return sName1_
        End Get
        Set(ByVal myName As String)
            If sName1_ <> myName Then
                MarkDirty = True
                sName1_ = myName
            End If
        End Set
    End Property
    Public Property SellerName2() As String
        Get
            Return sName2_
        End Get
        Set(ByVal myName As String)
            If sName2_ <> myName Then
                MarkDirty = True
                sName2_ = myName
            End If
        End Set
    End Property

    '12/16/2005  This is the settlement agent on the HUD form
    Private settlementAgent_ As String = ""
    Public Property SettlementAgent() As String
        Get
            Return settlementAgent_
        End Get
        Set(ByVal myName As String)
            If settlementAgent_ <> myName Then
                MarkDirty = True
                settlementAgent_ = myName
            End If
        End Set
    End Property

    '12/04/2005  Becasue the value contained by CloseDt is date and time (04/27/2005 11:00:00PM), we
    '            truncate it when we expose the value through the property


    Private CloseDt_ As New Date
    ''' <summary>
    ''' The ClosingDateExists getter ignores this flag and decides from CloseDt_ alone; the flag
    ''' matters only inside that property's setter.
    ''' </summary>
    Private CloseDtExists_ As Boolean = False
    Public Property ClosingDate() As String
        Get
            ' The short-date text follows the current culture and drops the time part.
            Return CloseDt_.ToShortDateString
        End Get
        Set(ByVal myValue As String)
            ' CDate throws on text it cannot parse, so callers must pass a valid date string; only
            ' the date parts are compared, so "04/27/2005 11:00:00 PM" against a stored 04/27/2005
            ' is no change.
            If CloseDt_.ToShortDateString <> CDate(myValue).ToShortDateString Then
                MarkDirty = True
                ' Round-tripping through the short-date string stores the date at midnight,
                ' discarding any time of day.
                CloseDt_ = CDate(CDate(myValue).ToShortDateString)
            End If
        End Set
    End Property
    Public Property ClosingDateExists() As Boolean
        Get
            ' CDate(Nothing) is the default Date (01/01/0001), so a date "exists" only when it
            ' differs from that default.
            Return (CloseDt_.ToShortDateString <> CDate(Nothing).ToShortDateString)
        End Get
        Set(ByVal myValue As Boolean)
            If CloseDtExists_ <> myValue Then
                MarkDirty = True
                CloseDtExists_ = myValue
            End If
            ' Clearing the flag resets the date to the default, which makes the getter report
            ' False; setting it True leaves the date as it is, so the getter stays False until a
            ' real date is assigned.
            If Not CloseDtExists_ Then
                ClosingDate = CDate(Nothing).ToShortDateString
            End If
        End Set
    End Property


    Private BuyerPOCPrint_ As Boolean = False
    Public Property POCBuyer() As Boolean
        Get
            Return BuyerPOCPrint_
        End Get
        Set(ByVal NewStatus As Boolean)
            If BuyerPOCPrint_ <> NewStatus Then
                MarkDirty = True
                BuyerPOCPrint_ = NewStatus
            End If
        End Set
    End Property

    Private SellerPOCPrint_ As Boolean = False
    Public Property POCSeller() As Boolean
        Get
            Return SellerPOCPrint_
        End Get
        Set(ByVal NewStatus As Boolean)
            If SellerPOCPrint_ <> NewStatus Then
                MarkDirty = True
                SellerPOCPrint_ = NewStatus
            End If
        End Set
    End Property

    Private LenderPOCPrint_ As Boolean = False
    Public Property POCLender() As Boolean
        Get
            Return LenderPOCPrint_
        End Get
        Set(ByVal NewStatus As Boolean)
            If LenderPOCPrint_ <> NewStatus Then
                MarkDirty = True
                LenderPOCPrint_ = NewStatus
            End If
        End Set
    End Property


    Friend Sub OnBorrowerAmountChange()
        ' The guard keeps events from firing while data is loading.
        If ParentBO_.Manager.LoadingData Then Exit Sub
        ' The specific event is raised before the general refresh request.
        RaiseEvent BorrowerAmountChanged()
        RaiseEvent UserNeedRefresh()
    End Sub

    Friend Sub OnSellerAmountChange()
        If ParentBO_.Manager.LoadingData Then Exit Sub
        RaiseEvent SellerAmountChanged()
        RaiseEvent UserNeedRefresh()
    End Sub

    Friend Sub OnSellerName1Change(ByVal NewName As String)
        If ParentBO_.Manager.LoadingData Then Exit Sub
        ' Going through the property applies its dirty check, but UserNeedRefresh is raised even
        ' when the name did not change.
        SellerName1 = NewName
        RaiseEvent UserNeedRefresh()
    End Sub

    Friend Sub OnSellerName2Change(ByVal NewName As String)
        If ParentBO_.Manager.LoadingData Then Exit Sub
        SellerName2 = NewName
        RaiseEvent UserNeedRefresh()
    End Sub

    Friend Sub OnBorrowerName1Change(ByVal NewName As String)
        If ParentBO_.Manager.LoadingData Then Exit Sub
        BorrowerName1 = NewName
        RaiseEvent UserNeedRefresh()
    End Sub

    Friend Sub OnBorrowerName2Change(ByVal NewName As String)
        If ParentBO_.Manager.LoadingData Then Exit Sub
        BorrowerName2 = NewName
        RaiseEvent UserNeedRefresh()
    End Sub

    Friend Sub OnSettlementAgentChange(ByVal NewName As String)
        If ParentBO_.Manager.LoadingData Then Exit Sub
        SettlementAgent = NewName
        RaiseEvent UserNeedRefresh()
    End Sub

    Friend Sub OnClosingDateChange(ByVal NewDate As Date)
        If ParentBO_.Manager.LoadingData Then Exit Sub
        ' The date goes out as text and comes back through the ClosingDate setter, which removes
        ' the time part.
        ClosingDate = CStr(NewDate)
        RaiseEvent UserNeedRefresh()
    End Sub

    ''' <summary>
    ''' Only line "L0" is known; any other line or field leaves myString as Nothing and ends in the
    ''' exception below. SellerData loads blank the borrower amount, and BorrowerData loads blank
    ''' the seller amount; a zero total also gives "". For example, a BorrowerAmt of 1234.5 becomes
    ''' "1,234.50".
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim myString As String = Nothing

            Select Case LineName
                Case "L0"
                    Select Case FieldName
                        Case "BAmt"
                            myString = ""
                            If LoadType <> Constants.DataType.SellerData Then
                                If BorrowerAmt <> 0 Then myString = Format(BorrowerAmt, "#,##0.00")
                            End If
                        Case "SAmt"
                            myString = ""
                            If LoadType <> Constants.DataType.BorrowerData Then
                                If SellerAmt <> 0 Then myString = Format(SellerAmt, "#,##0.00")
                            End If
                        Case "Borro1"
                            myString = BorrowerName1
                        Case "Borro2"
                            myString = BorrowerName2
                        Case "Seller1"
                            myString = SellerName1
                        Case "Seller2"
                            myString = SellerName2
                        Case "SettlementAgent"
                            myString = SettlementAgent
                        Case "CloseDate"
                            myString = ""
                            If ClosingDateExists Then myString = ClosingDate
                        Case "PCS" 'New page for the Printed form
                            myString = ""
                            ' A form feed is returned only when printing on the current page is
                            ' off.
                            If Not PrintCertficate Then myString = Chr(&HC)
                        Case "POCfootnotes"
                            myString = ""
                            ' Footnotes are joined with two spaces and followed by CRLF when any
                            ' are set; with buyer and lender on, the result is the B* note, two
                            ' spaces, the L* note, then CRLF.
                            If POCBuyer Then myString = "B* == Paid outside of closing by borrower"
                            If POCSeller Then
                                If myString.Trim.Length = 0 Then
                                    myString = "S* == Paid outside of closing by seller"
                                Else
                                    myString &= Space(2) & "S* == Paid outside of closing by seller"
                                End If
                            End If
                            If POCLender Then
                                If myString.Trim.Length = 0 Then
                                    myString = "L* == Paid outside of closing by lender"
                                Else
                                    myString &= Space(2) & "L* == Paid outside of closing by lender"
                                End If
                            End If
                            If myString.Trim.Length > 0 Then myString &= vbCrLf
                        Case "FooterType"
                            ' A new DefaultSettings is created on every request, and its option is
                            ' compared with the Ref1A enum name as a string.
                            Dim ds As DefaultSettings = New DefaultSettings

                            Select Case ds.DefaultRefDisclosureOpt
                                Case Constants.RefDisclosureOption.Ref1A.ToString()
                                    myString = "The undersigned hereby acknowledges receipt of a completed copy of this document. To the best of my knowledge the HUD-1A ref. RESPA Settlement Statement is a true and accurate account of the funds which were received and have been or will be disbursed by the undersigned as part of the settlement of this transaction."
                                Case Else
                                    myString = "The Public Reporting Burden for this collection of information is estimated at 35 minutes per response for collecting, reviewing, and reporting the data. This agency may not collect this information, and you are not required to complete this form, unless it displays a currently valid OMB control number. No confidentiality is assured; this disclosure is mandatory. This is designed to provide the parties to a RESPA covered transaction with information during the settlement process."
                            End Select
                    End Select
            End Select

            ' Valid fields that have no value return "" rather than Nothing, which is why several
            ' cases set myString to "" first.
            If myString Is Nothing Then Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Return myString
        End Get
    End Property

    Public Sub Save()
        ' The writer belongs to the Manager and must already be open at the right place; Save adds
        ' one complete n1400 element and leaves the writer open.
        Dim writer As Xml.XmlTextWriter = ParentBO_.Manager.TextWriter

        writer.WriteStartElement("n1400")
        ' CStr on a Boolean writes "True" or "False".
        writer.WriteAttributeString("PrintcertonCurPage", CStr(PrintCertficate)) '10/14/2005

        writer.WriteAttributeString("settlementAgent", SettlementAgent) '12/16/2005 
        ' The raw date is written even when no closing date exists, so the default date is saved
        ' as text in the current culture's format.
        writer.WriteAttributeString("settlementDate", CStr(CloseDt_)) '12/16/2005

        writer.WriteAttributeString("PrintBPOC", CStr(POCBuyer))
        writer.WriteAttributeString("PrintSPOC", CStr(POCSeller))
        writer.WriteAttributeString("PrintLPOC", CStr(POCLender))

        '12/16/2005 Add borrower element
        writer.WriteStartElement("borrowers")
        writer.WriteAttributeString("name1", BorrowerName1)
        writer.WriteAttributeString("name2", BorrowerName2)
        writer.WriteEndElement()

        '12/16/2005 Add seller element
        writer.WriteStartElement("sellers")
        writer.WriteAttributeString("name1", SellerName1)
        writer.WriteAttributeString("name2", SellerName2)
        writer.WriteEndElement()

        writer.WriteEndElement()

        ' Clearing the local reference does not close or flush the Manager's writer.
        writer = Nothing
    End Sub
End Class
