' Holds the parties of a Purchase (borrower, broker, and lender with a nested mortgage broker)
' plus a table of linked documents, and writes each to the XML writer owned by the Purchase's
' Manager. Each property setter compares first and calls MarkDirty only on a real change. Each
' class forwards MarkDirty to ParentBO_.Manager, so one flag covers the whole document.
' Name-change events are held back while the Manager reports LoadingData. GetFieldData is a
' default indexer that turns "L0" field tags into display strings, hands unmatched tags to the
' base party, and throws when nothing is found. Each Save expects the Manager's writer to be
' positioned where its element belongs, because it opens an element, writes attributes and nested
' children, then closes it.
Option Explicit On

Imports System.Xml


''' <summary>
''' Borrower party: adds tax, marital, entity, signatory, witness and marriage data to the base
''' party, and owns a grpBuyorMore whose output is written inside the borrower's element.
''' </summary>
Public Class grpBorrower
    Inherits grpParty
    ''' <summary>
    ''' Supplies the Manager (dirty flag, loading state, XML writer) and LoadedFileType, so it must
    ''' be set before any setter, event or Save runs.
    ''' </summary>
    Private ParentBO_ As Purchase
    Private TaxID2_ As String = ""
    Private TaxID2Type_ As Constants.TaxIdType = Constants.TaxIdType.nTin
    Private MaritalStatus_ As Constants.MaritalStatus = Constants.MaritalStatus.nMaritalStatus
    Private IsEntity_ As Boolean = False
    Private EntityType_ As String = ""
    Private SignName_ As String = ""
    Private SignTitle_ As String = ""
    Private MaidenName_ As String = ""
    Private WitnessName_ As String = ""
    Private WitnessTitle_ As String = ""
    Private MarriageDt_ As Date = Nothing
    Private MarriageDtExists_ As Boolean = False
    ''' <summary>
    ''' Has no initializer, so it starts as Nothing; GetFieldData appends "" to turn that into an
    ''' empty string.
    ''' </summary>
    Private Notes_ As String
    Private WithEvents grpBorroMore_ As grpBuyorMore

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        ' Created once here and never replaced, so More always returns the same instance for this
        ' borrower.
        grpBorroMore_ = New grpBuyorMore(ParentBO_)
    End Sub

#Region " Public Interface "
    Public Property TaxID2() As String
        Get
            Return TaxID2_
        End Get
        Set(ByVal Value As String)
            If TaxID2_ <> Value Then
                MarkDirty = True
                TaxID2_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Exposed as Integer. The setter compares the raw integer with the stored enum and casts
    ''' without a range check, so an integer outside the enum is stored as given.
    ''' </summary>
    Public Property TaxID2Type() As Integer
        Get
            Return TaxID2Type_
        End Get
        Set(ByVal Value As Integer)
            If TaxID2Type_ <> Value Then
                MarkDirty = True
                TaxID2Type_ = CType(Value, Constants.TaxIdType)
            End If
        End Set
    End Property
    Public Property MaritalStatus() As Integer
        Get
            Return MaritalStatus_
        End Get
        Set(ByVal Value As Integer)
            If MaritalStatus_ <> Value Then
                MarkDirty = True
                MaritalStatus_ = CType(Value, Constants.MaritalStatus)
            End If
        End Set
    End Property

    Public Property IsEntity() As Boolean
        Get
            Return IsEntity_
        End Get
        Set(ByVal Value As Boolean)
            If IsEntity_ <> Value Then
                MarkDirty = True
                IsEntity_ = Value
            End If
        End Set
    End Property

    Public Property EntityType() As String
        Get
            Return EntityType_
        End Get
        Set(ByVal Value As String)
            If EntityType_ <> Value Then
                MarkDirty = True
                EntityType_ = Value
            End If
        End Set
    End Property
    Public Property SignatoryName() As String
        Get
            Return SignName_
        End Get
        Set(ByVal Value As String)
            If SignName_ <> Value Then
                MarkDirty = True
                SignName_ = Value
            End If
        End Set
    End Property
    Public Property SignatoryTitle() As String
        Get
            Return SignTitle_
        End Get
        Set(ByVal Value As String)
            If SignTitle_ <> Value Then
                MarkDirty = True
                SignTitle_ = Value
            End If
        End Set
    End Property
    Public Property MaidenName() As String
        Get
            Return MaidenName_
        End Get
        Set(ByVal Value As String)
            If MaidenName_ <> Value Then
                MarkDirty = True
                MaidenName_ = Value
            End If
        End Set
    End Property
    Public Property WitnessName() As String
        Get
            Return WitnessName_
        End Get
        Set(ByVal Value As String)
            If WitnessName_ <> Value Then
                MarkDirty = True
                WitnessName_ = Value
            End If
        End Set
    End Property
    Public Property WitnessTitle() As String
        Get
            Return WitnessTitle_
        End Get
        Set(ByVal Value As String)
            If WitnessTitle_ <> Value Then
                MarkDirty = True
                WitnessTitle_ = Value
            End If
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' On the default field (Nothing, which is Date.MinValue) this returns MinValue's short date
    ''' string, which MarriageDateExists reads as "no date".
    ''' </summary>
    Public Property MarriageDate() As String
        Get
            Return MarriageDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Comparing and storing through short date strings drops any time of day: a value with
            ' a time stores midnight of that day, and it marks nothing dirty if the day already
            ' matched. CDate throws on text it cannot parse.
            If MarriageDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                MarriageDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Existence is worked out from the stored date, not from MarriageDtExists_, so any date other
    ''' than MinValue counts as existing.
    ''' </summary>
    Public Property MarriageDateExists() As Boolean
        Get
            Return MarriageDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If MarriageDtExists_ <> Value Then
                MarkDirty = True
                MarriageDtExists_ = Value
            End If
            ' Clearing the flag resets the date to MinValue through the MarriageDate setter, which
            ' marks dirty only if a real date was held. Setting True leaves the date unchanged.
            If Not MarriageDtExists_ Then
                Me.MarriageDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property
    Public ReadOnly Property More() As grpBuyorMore
        Get
            Return grpBorroMore_
        End Get
    End Property

    ''' <summary>
    ''' Writes a "d" element with the base attributes from SaveAtributes, then the borrower's
    ''' attributes, then the More group as nested content. All attribute writes must come before
    ''' grpBorroMore_.Save, because an XmlTextWriter cannot add attributes once child content has
    ''' started.
    ''' </summary>
    Public Overrides Sub Save()
        Dim Writer As XmlTextWriter = ParentBO_.Manager.TextWriter
        Writer.WriteStartElement("d")

        SaveAtributes(ParentBO_)

        Writer.WriteAttributeString("TIN", TIN)
        Writer.WriteAttributeString("TaxID2", TaxID2)
        ' CStr on an enum gives its numeric value, so the file stores numbers while GetFieldData
        ' returns the enum names.
        Writer.WriteAttributeString("TaxID2Type", CStr(TaxID2Type_))

        Writer.WriteAttributeString("MaritalStatus", CStr(MaritalStatus_))
        Writer.WriteAttributeString("IsPartyEntity", IsEntity.ToString)
        Writer.WriteAttributeString("EntityType", EntityType_)
        Writer.WriteAttributeString("SignName", SignatoryName)
        Writer.WriteAttributeString("SignTitle", SignatoryTitle)
        Writer.WriteAttributeString("MaidenName", MaidenName)
        Writer.WriteAttributeString("WitnessName", WitnessName)
        Writer.WriteAttributeString("WitnessTitle", WitnessTitle)
        ' Uses the short date string, so a borrower without a marriage date is stored with
        ' MinValue's short date.
        Writer.WriteAttributeString("MarriageDate", MarriageDate)
        Writer.WriteAttributeString("Notes", Notes_)

        grpBorroMore_.Save()

        Writer.WriteEndElement() '</D>
        Writer = Nothing
    End Sub
#End Region


#Region " Friend Implementation "
    ''' <summary>
    ''' Sends the flag to the parent's Manager, so a change to this party marks the whole Purchase
    ''' dirty; the party keeps no dirty state of its own.
    ''' </summary>
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Raises the event only outside data loading, so filling the party from a file does not fire
    ''' change handlers.
    ''' </summary>
    Protected Overrides Sub OnName1Changed()
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName2ChangedEvent()
        End If
    End Sub

    ''' <summary>
    ''' Only LineName "L0" is recognised. Any other line leaves FieldValue as Nothing and reaches
    ''' the exception below. Borrower tags are answered here and all others go to the base
    ''' GetFldData.
    ''' </summary>
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim FieldValue As String = Nothing
            Dim AddressType As Constants.AddressCombinedType

            Select Case LineName
                Case "L0"
                    Select Case FieldName

                        Case "NameAddress"
                            ' Starts from the enum's zero value; only a SellerStatement load
                            ' switches to the mailing address.
                            AddressType = Nothing
                            If ParentBO_.LoadedFileType = Constants.FileType.SellerStatement Then
                                AddressType = Constants.AddressCombinedType.nMailingAddress
                            End If
                            FieldValue = MyBase.GetFullNameAddress(AddressType)

                        Case "TaxID2"
                            FieldValue = TaxID2()
                        Case "TaxID2Type"
                            FieldValue = CType(TaxID2Type_, Constants.TaxIdType).ToString
                        Case "MaritalStatus"
                            FieldValue = CType(MaritalStatus_, Constants.MaritalStatus).ToString

                        Case "IsPartyEntity"
                            ' Produces the text "True" or "False" from CStr.
                            If IsEntity Then
                                FieldValue = CStr(True)
                            Else
                                FieldValue = CStr(False)
                            End If
                        Case "EntityType"
                            FieldValue = EntityType_
                        Case "SignName"
                            FieldValue = SignName_
                        Case "SignTitle"
                            FieldValue = SignTitle_
                        Case "MaidenName"
                            FieldValue = MaidenName()
                        Case "WitnessName"
                            FieldValue = WitnessName()
                        Case "WitnessTitle"
                            FieldValue = WitnessTitle()
                        Case "Notes"
                            ' Appending "" turns an unset Notes_ into "", so a borrower with no
                            ' notes does not fall into the invalid-tag exception.
                            FieldValue = Notes() & ""
                        Case "MarriageDate"
                            ' Returns "" instead of MinValue's string when there is no marriage
                            ' date.
                            If MarriageDateExists Then
                                FieldValue = MarriageDate()
                            Else
                                FieldValue = ""
                            End If
                        Case Else
                            FieldValue = MyBase.GetFldData(FieldName)
                    End Select
            End Select

            ' A Nothing result, whether from an unknown line or from the base lookup, is treated
            ' as an invalid tag.
            If FieldValue Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If
            Return FieldValue
        End Get
    End Property


    ''' <summary>
    ''' Copies only the base contact data; the borrower's own fields are left as they were.
    ''' </summary>
    Public Overrides Sub CopyContactData(ByVal Data As DataRow)
        CopyData(Data)
    End Sub


    ''' <summary>
    ''' Lets the base class read the file type that the parent loaded.
    ''' </summary>
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property

#End Region

End Class

''' <summary>
''' Broker party with no extra fields, saved under an element name chosen by the caller; grpLender
''' holds one as its MortgageBroker.
''' </summary>
Public Class grpBroker
    Inherits grpParty
    Private ParentBO_ As Purchase

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

#Region " Public Interface "
    ''' <summary>
    ''' Always throws; callers must use the overload that names the element.
    ''' </summary>
    Public Overrides Sub Save()
        Throw New Exception("This function is not implemented.")
    End Sub

    ''' <summary>
    ''' Writes only the base attributes inside an element named by the caller.
    ''' </summary>
    Public Overloads Sub Save(ByVal ElementName As String)
        Dim Writer As XmlTextWriter = ParentBO_.Manager.TextWriter
        Writer.WriteStartElement(ElementName)

        SaveAtributes(ParentBO_)

        Writer.WriteEndElement() '</ELEMENTNAME>
        Writer = Nothing
    End Sub

#End Region

#Region " Friend Implementation "
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Protected Overrides Sub OnName1Changed()
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName2ChangedEvent()
        End If
    End Sub

    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim FieldValue As String = Nothing
            Dim AddressType As Constants.AddressCombinedType

            Select Case LineName
                Case "L0"
                    Select Case FieldName

                        Case "NameAddress"
                            ' Starts from the enum's zero value; only a SellerStatement load
                            ' selects the mailing address.
                            AddressType = Nothing
                            If ParentBO_.LoadedFileType = Constants.FileType.SellerStatement Then
                                AddressType = Constants.AddressCombinedType.nMailingAddress
                            End If
                            FieldValue = MyBase.GetFullNameAddress(AddressType)

                        ' Returns Name2, which CopyContactData fills from the CompanyName column.
                        Case "Firm"
                            FieldValue = Name2()
                        Case Else
                            FieldValue = MyBase.GetFldData(FieldName)
                    End Select
            End Select

            If FieldValue Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If
            Return FieldValue
        End Get
    End Property


    ''' <summary>
    ''' After the base copy, overwrites Name2 with CompanyName cut through GetMaxValue with
    ''' Name_Max_Len. Appending "" makes a DBNull column an empty string before CStr.
    ''' </summary>
    Public Overrides Sub CopyContactData(ByVal Data As DataRow)
        CopyData(Data)
        Name2 = GetMaxValue(CStr(Data("CompanyName") & ""), Name_Max_Len)
    End Sub

    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Lender party carrying loan number, rate, term, amounts and a phrase, with a nested broker saved
''' inside the lender's element.
''' </summary>
Public Class grpLender
    Inherits grpParty
    Private ParentBO_ As Purchase
    Private CaseDataName_ As String = ""
    Private LoanNum_ As String = ""
    Private Phrase_ As String = ""
    ''' <summary>
    ''' These Double fields start at zero. GetFieldData treats zero as "not entered" and returns an
    ''' empty string for it.
    ''' </summary>
    Private MortIntRate_ As Double = 0.0
    Private MortYears_ As Double = 0.0
    Private MortAmt_ As Double = 0.0
    Private MonthlyAmt_ As Double = 0.0
    Private Notes_ As String = ""

    Private MortgageBroker_ As grpBroker

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        ' The broker is created once with the same parent, so its changes also mark the parent's
        ' Manager dirty.
        MortgageBroker_ = New grpBroker(Parent)
    End Sub

#Region " Public Interface "
    Public Property CaseDataName() As String
        Get
            Return CaseDataName_
        End Get
        Set(ByVal Value As String)
            If CaseDataName_ <> Value Then
                MarkDirty = True
                CaseDataName_ = Value
            End If
        End Set
    End Property
    Public Property Phrase() As String
        Get
            Return Phrase_
        End Get
        Set(ByVal Value As String)
            If Phrase_ <> Value Then
                MarkDirty = True
                Phrase_ = Value
            End If
        End Set
    End Property
    Public Property LoanNum() As String
        Get
            Return LoanNum_
        End Get
        Set(ByVal Value As String)
            If LoanNum_ <> Value Then
                MarkDirty = True
                LoanNum_ = Value
            End If
        End Set
    End Property
    Public Property MortIntRate() As Double
        Get
            Return MortIntRate_
        End Get
        Set(ByVal Value As Double)
            If MortIntRate_ <> Value Then
                MarkDirty = True
                MortIntRate_ = Value
            End If
        End Set
    End Property
    Public Property MortYears() As Double
        Get
            Return MortYears_
        End Get
        Set(ByVal Value As Double)
            If MortYears_ <> Value Then
                MarkDirty = True
                MortYears_ = Value
            End If
        End Set
    End Property
    Public Property MortAmount() As Double
        Get
            Return MortAmt_
        End Get
        Set(ByVal Value As Double)
            If MortAmt_ <> Value Then
                MarkDirty = True
                MortAmt_ = Value
            End If
        End Set
    End Property
    Public Property MonthlyAmount() As Double
        Get
            Return MonthlyAmt_
        End Get
        Set(ByVal Value As Double)
            If MonthlyAmt_ <> Value Then
                MarkDirty = True
                MonthlyAmt_ = Value
            End If
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    Public ReadOnly Property MortgageBroker() As grpBroker
        Get
            Return MortgageBroker_
        End Get
    End Property

    ''' <summary>
    ''' Always throws; callers must use Save(ElementName).
    ''' </summary>
    Public Overrides Sub Save()
        Throw New Exception("This function is not implemented.")
    End Sub
    ''' <summary>
    ''' Writes the base attributes and then the loan attributes. CStr formats the Double values with
    ''' the current culture.
    ''' </summary>
    Public Overloads Sub Save(ByVal ElementName As String)
        Dim Writer As XmlTextWriter = ParentBO_.Manager.TextWriter
        Writer.WriteStartElement(ElementName)

        SaveAtributes(ParentBO_)

        Writer.WriteAttributeString("loanNum", LoanNum)
        Writer.WriteAttributeString("MortIntRate", CStr(MortIntRate))
        Writer.WriteAttributeString("MortYears", CStr(MortYears))
        Writer.WriteAttributeString("MortAmount", CStr(MortAmount))
        Writer.WriteAttributeString("MonthlyAmount", CStr(MonthlyAmount))
        Writer.WriteAttributeString("Phrase", Phrase)
        Writer.WriteAttributeString("CaseDataName", CaseDataName_)
        Writer.WriteAttributeString("Notes", Notes_)

        ' The broker element is written inside the lender element, so every lender attribute must
        ' come before this call.
        MortgageBroker.Save("MortgageBroker")

        Writer.WriteEndElement() '</ELEMENTNAME>
        Writer = Nothing
    End Sub

#End Region

#Region " Friend Implementation "
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Protected Overrides Sub OnName1Changed()
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName2ChangedEvent()
        End If
    End Sub

    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim FieldValue As String = Nothing
            Dim AddressType As Constants.AddressCombinedType
            Dim AddressLine As String
            Dim NameLine As String

            Select Case LineName
                Case "L0"
                    Select Case FieldName
                        Case "NameAddress"
                            ' Starts from the enum's zero value; only a SellerStatement load
                            ' selects the mailing address.
                            AddressType = Nothing
                            If ParentBO_.LoadedFileType = Constants.FileType.SellerStatement Then
                                AddressType = Constants.AddressCombinedType.nMailingAddress
                            End If
                            FieldValue = MyBase.GetFullNameAddress(AddressType)
                        Case "CaseDataName"
                            FieldValue = CaseDataName
                        Case "LoanNum"
                            FieldValue = LoanNum
                        Case "MortIntRate"
                            FieldValue = ""
                            ' Comparing a Double with Nothing compares with 0, so a zero rate
                            ' gives "" instead of a formatted zero.
                            If MortIntRate <> Nothing Then
                                FieldValue = GetFormatCurrencyString(MortIntRate, 4, 2)
                            End If
                        Case "MortYears"
                            FieldValue = ""
                            If MortYears <> Nothing Then
                                FieldValue = MortYears.ToString
                            End If
                        Case "MortAmount"
                            FieldValue = ""
                            If MortAmount <> Nothing Then
                                ' For example, 1234.5 gives "1,234.50", with separators taken from
                                ' the current culture; zero gives "".
                                FieldValue = Format(MortAmount, "#,##0.00")
                            End If
                        Case "MonthlyAmount"
                            FieldValue = ""
                            If MonthlyAmount <> Nothing Then
                                FieldValue = Format(MonthlyAmount, "#,##0.00")
                            End If
                        Case "Phrase"
                            FieldValue = Phrase
                        Case "CaseNameAddress"

                            ' Joins Name1 and the lender address with CR LF only when both contain
                            ' non-blank text. A name "X" with a blank address gives just "X", and
                            ' a blank name gives just the address.
                            NameLine = Name1()
                            AddressLine = Address(Constants.AddressCombinedType.nLenderAddress)
                            If AddressLine.Trim.Length > 0 AndAlso NameLine.Trim.Length > 0 Then
                                NameLine &= Chr(13) & Chr(10)
                            End If
                            FieldValue = NameLine & AddressLine

                        Case "Notes"
                            FieldValue = Notes
                        Case Else
                            FieldValue = MyBase.GetFldData(FieldName)
                    End Select
            End Select

            If FieldValue Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If

            Return FieldValue
        End Get
    End Property

    ''' <summary>
    ''' Sets CaseDataName from ContactName and Name1 from CompanyName after CopyData, so these
    ''' replace whatever the base copy put there. Both are cut to Name_Max_Len, and DBNull becomes
    ''' "".
    ''' </summary>
    Public Overrides Sub CopyContactData(ByVal Data As DataRow)
        CopyData(Data)
        CaseDataName = GetMaxValue(CStr(Data("ContactName") & ""), Name_Max_Len)
        Name1 = GetMaxValue(CStr(Data("CompanyName") & ""), Name_Max_Len)
    End Sub

    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property
#End Region

End Class

''' <summary>
''' Keeps linked-document records in an in-memory DataTable keyed by Guid. Column edits mark the
''' parent dirty, rows may be removed only through Delete or ClearDataTable, and Save writes the
''' rows as numbered XML elements.
''' </summary>
Public Class grpLinkedDocs

    Private ParentBO_ As Purchase
    Protected WithEvents table_ As DataTable
    Private mbNewRec As Boolean = False
    ''' <summary>
    ''' One-time permission read by the RowDeleting handler: it is set just before each permitted
    ''' removal and cleared by the handler.
    ''' </summary>
    Private Deleting As Boolean

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
        Dim PrimaryKey(0) As DataColumn
        Dim Columns As DataColumnCollection
        table_ = New DataTable("LinkedDocs")

        Columns = table_.Columns
        ' The Guid primary key lets Delete use Rows.Find and makes the table reject two rows with
        ' the same ID.
        PrimaryKey(0) = Columns.Add("LinkedDocID", Type.GetType("System.Guid"))
        Columns.Add("Description", Type.GetType("System.String"))
        Columns.Add("Name", Type.GetType("System.String"))
        Columns.Add("Owner", Type.GetType("System.String"))
        Columns.Add("Path", Type.GetType("System.String"))
        ' A DateTime column, so a string assigned to it is converted on assignment and text that
        ' cannot be parsed throws.
        Columns.Add("Date", Type.GetType("System.DateTime"))
        Columns = Nothing
        table_.PrimaryKey = PrimaryKey
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Private ReadOnly Property DataTable() As DataTable
        Get
            Return table_
        End Get
    End Property

#Region " Public Interface "
    ''' <summary>
    ''' The Type argument is not used. A new Guid and empty strings are passed on, so the row keeps
    ''' the Date.Today default set by TableNewRow.
    ''' </summary>
    Public Function AddNew(ByVal Type As Constants.CaseType) As DataRow
        Return AddNew(System.Guid.NewGuid.ToString, "", "", "", "", "")
    End Function

    ''' <summary>
    ''' The row is added to the table before its fields are set, so each assignment raises
    ''' ColumnChanged and marks the parent dirty unless loading. A malformed Guid string throws with
    ''' the row already added; the Finally clears mbNewRec either way.
    ''' </summary>
    Friend Function AddNew(ByVal LinkedDocID As String, ByVal Name As String, ByVal DocDate As String, ByVal Owner As String, ByVal Description As String, ByVal Path As String) As DataRow
        AddNew = Nothing

        Try
            Try
                mbNewRec = True
                AddNew = DataTable.NewRow
                DataTable.Rows.Add(AddNew)

                With AddNew
                    .Item("LinkedDocID") = New System.Guid(LinkedDocID)
                    .Item("Name") = Name
                    ' A blank DocDate leaves the Date.Today default from TableNewRow in place.
                    If DocDate.Trim.Length > 0 Then
                        .Item("Date") = DocDate
                    End If

                    .Item("Owner") = Owner
                    .Item("Description") = Description
                    .Item("Path") = Path
                End With
            Catch ex As Exception
                Throw
            End Try
        Finally
            mbNewRec = False
        End Try
    End Function

    ''' <summary>
    ''' Finds the row by primary key; an ID that is not present does nothing. The flag lets the
    ''' RowDeleting handler allow this one removal.
    ''' </summary>
    Public Sub Delete(ByVal ID As System.Guid)
        Dim DataRow As DataRow = DataTable.Rows.Find(ID)
        If Not DataRow Is Nothing Then
            Deleting = True
            DataTable.Rows.Remove(DataRow)
        End If
    End Sub

    Public Function GetDataView() As System.Data.DataView
        Dim Sort As String = ""
        ' Returns a new view over the live table on each call, with no sort or filter.
        GetDataView = New System.Data.DataView(DataTable)
    End Function


    ''' <summary>
    ''' Returns the live table. A caller that deletes rows from it directly is stopped by the
    ''' RowDeleting handler.
    ''' </summary>
    Public Function GetDataTable() As DataTable
        Return DataTable
    End Function

    Friend Sub ClearDataTable()
        Dim I As Integer
        ' Count is read once at loop start, and index 0 is removed each time, so the loop empties
        ' the table. The flag is set again before every removal because the handler clears it.
        For I = 0 To DataTable.Rows.Count - 1
            Deleting = True
            DataTable.Rows.RemoveAt(0)
        Next
    End Sub

    ''' <summary>
    ''' Any column edit outside data loading marks the whole Purchase dirty.
    ''' </summary>
    Private Sub table__ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles table_.ColumnChanged
        If Not ParentBO_.Manager.LoadingData Then
            ParentBO_.Manager.MarkDirty = True
        End If
    End Sub

    ''' <summary>
    ''' A deletion without the flag is cancelled and rejected with an exception. An allowed deletion
    ''' clears the flag, so each permission covers exactly one removal.
    ''' </summary>
    Private Sub table__RowDeleting(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles table_.RowDeleting
        If Not Deleting Then
            e.Row.CancelEdit()
            Throw New Exception("To delete a Linked Doc call Delete method.")
        End If
        Deleting = False
    End Sub

    ''' <summary>
    ''' Fills every new row created by NewRow, including rows from bound controls, with a fresh
    ''' Guid, empty strings and today's date, so no string column starts as DBNull.
    ''' </summary>
    Private Sub table__TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles table_.TableNewRow
        With e.Row
            .Item("LinkedDocID") = System.Guid.NewGuid
            .Item("Name") = ""
            .Item("Owner") = ""
            .Item("Description") = ""
            .Item("Path") = ""
            .Item("Date") = Date.Today
        End With
    End Sub

    ''' <summary>
    ''' AcceptChanges commits the current rows; CancelChanges afterwards reverts values only back to
    ''' this point.
    ''' </summary>
    Public Sub Update()
        DataTable.AcceptChanges()
    End Sub

    Public Sub CancelChanges()
        DataTable.RejectChanges()
    End Sub

#End Region

#Region " Friend Implementation "
    ''' <summary>
    ''' Writes nothing when the table is empty. Otherwise it writes a LINKEDDOCS element with one
    ''' child per row, named LINKEDDOCS1, LINKEDDOCS2 and so on in row order. Writer and LinkedDoc
    ''' both refer to the Manager's writer.
    ''' </summary>
    Friend Sub Save()
        Dim Writer As XmlTextWriter = ParentBO_.Manager.TextWriter
        If table_.Rows.Count > 0 Then
            Dim LinkedDoc As XmlTextWriter = ParentBO_.Manager.TextWriter

            LinkedDoc.WriteStartElement("LINKEDDOCS")
            Dim Row As DataRow
            Dim I As Integer = 0
            Dim NodeName As String
            For Each Row In table_.Rows
                I += 1
                NodeName = "LINKEDDOCS" & I.ToString
                LinkedDoc.WriteStartElement(NodeName)
                LinkedDoc.WriteAttributeString("LinkedDocID", Row.Item("LinkedDocID").ToString)
                LinkedDoc.WriteAttributeString("Description", Row.Item("Description").ToString)
                LinkedDoc.WriteAttributeString("Name", Row.Item("Name").ToString)
                ' The Date attribute is left out when the cell is DBNull. Otherwise CStr formats
                ' it with the current culture.
                If Row.Item("Date") IsNot System.DBNull.Value Then
                    LinkedDoc.WriteAttributeString("Date", CStr(Row.Item("Date")))
                End If
                LinkedDoc.WriteAttributeString("Owner", Row.Item("Owner").ToString)
                LinkedDoc.WriteAttributeString("Path", Row.Item("Path").ToString)
                LinkedDoc.WriteEndElement()
            Next

            LinkedDoc.WriteEndElement()
            LinkedDoc = Nothing
        End If
        Writer = Nothing
    End Sub
#End Region
End Class
