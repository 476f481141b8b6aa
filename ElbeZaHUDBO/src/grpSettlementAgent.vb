Imports ElbeZa.HUD.Common
'********************************************** BIZ OBJECT *********************************************
'**** Name		grpSettlementAgent
'**** Purpose	Settlement Agent Attributes
    '2-22-06 Added HNameandAddress and HUD_REF    :20112
    '5/29/2009 Split grpsett
'********************************************************************************************************
Partial Public Class grpSettlementAgent
    Inherits grpParty

#Region " Events "
    Friend Event ClosingDateChanged(ByVal NewDate As Date)
    Friend Event FundDateChanged(ByVal NewDate As Date)
#End Region

#Region "Circular reference members"
    ''' <summary>
    ''' Back reference to the owning Purchase, used for its Manager's loading and dirty state, its
    ''' writer and its loaded file type.
    ''' </summary>
    Private ParentBO_ As Purchase
#End Region

#Region "Private Member Variables"
    Private WithEvents SettleAddBO_ As Address

    Private SettleDt_ As Date = Date.MinValue    'Settlement Date 
    Private FundDt_ As Date = Date.MinValue      'Funding Date
    Private SettleDtExists_ As Boolean = False 'Has the user entered this date 
    Private FundDtExists_ As Boolean = False
#End Region


    Friend Sub New(ByVal Parent As Purchase)
        MyBase.New()

        ParentBO_ = Parent
        SettleAddBO_ = New Address()
    End Sub


    ''' <summary>
    ''' Any change to the settlement place address marks the whole file as modified.
    ''' </summary>
    Private Sub SettleAddBO__DataChanged() Handles SettleAddBO_.DataChanged
        MarkDirty = True
    End Sub

#Region "Proerties"
    'Sets the Settlement Date 
    Public Property SettlementDate() As String
        Get
            Return SettleDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Dates are compared as short date strings, so a value differing only in time of day
            ' is not a change. CDate throws on text that is not a date.
            If SettleDt_.ToShortDateString <> CDate(Value).ToShortDateString() Then
                MarkDirty = True
                ' Only the date part is stored. For example "3/4/2024 5:30 PM" is kept as 3/4/2024
                ' at midnight.
                SettleDt_ = CDate(CDate(Value).ToShortDateString)
                'Check to see if loading from file
                If Not ParentBO_.Manager.LoadingData Then
                    ' Outside loading, a new settlement date always becomes the funding date too,
                    ' which raises FundDateChanged when it differs.
                    FundingDate = SettleDt_
                    RaiseEvent ClosingDateChanged(SettleDt_)
                End If
            End If
        End Set
    End Property

    'Am i modifing if this exists
    Public Property SettlementDateExists() As Boolean
        Get
            ' The getter ignores SettleDtExists_ and reports only whether a date other than
            ' Date.MinValue is set.
            Return (SettleDt_.ToShortDateString <> Date.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If SettleDtExists_ <> Value Then
                MarkDirty = True   'Sets the File as modified
                SettleDtExists_ = Value
            End If
            If SettleDtExists_ = False Then
                ' Clearing the flag resets the date to Date.MinValue. Outside loading, this also
                ' resets the funding date through the SettlementDate setter.
                SettlementDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public Property FundingDate() As String
        Get
            Return FundDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If FundDt_.ToShortDateString <> CDate(Value).ToShortDateString() Then
                MarkDirty = True
                FundDt_ = CDate(CDate(Value).ToShortDateString)
                RaiseEvent FundDateChanged(FundDt_)
            End If
        End Set
    End Property

    Public Property FundingDateExists() As Boolean
        Get
            ' As with the settlement date, this is derived from the stored date, not from
            ' FundDtExists_.
            Return (FundDt_.ToShortDateString <> Date.MinValue.ToShortDateString)
        End Get
        Set(ByVal Value As Boolean)
            If FundDtExists_ <> Value Then
                MarkDirty = True   'Sets the File as modified
                FundDtExists_ = Value
            End If
            If FundDtExists_ = False Then
                FundingDate = Date.MinValue.ToShortDateString
            End If
        End Set
    End Property

    Public ReadOnly Property SettlementPlace() As Address
        Get
            Return SettleAddBO_
        End Get
    End Property
#End Region


#Region "IO Data Subs "
    'This Sub is called when it is time to write the data to a file
    Public Overrides Sub Save()
        Dim Writer As System.Xml.XmlTextWriter
        Writer = ParentBO_.Manager.TextWriter
        Writer.WriteStartElement("h")
        SaveAtributes(ParentBO_)
        Writer.WriteEndElement()

        Writer = Nothing
    End Sub

#End Region
#Region "Layered Functions/ Properties"
    'This property Marks the parents dirty flag
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' The dirty flag belongs to the file's Manager, so marking this object marks the whole
            ' file.
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    'Overrides the event in Party.vb
    'Raises the event to the integration layer.  This is only raised if we are not loading the data
    Protected Overrides Sub OnName1Changed()
        ' Change events are held back while data is loading, so reading a file does not look like
        ' a user edit.
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName2ChangedEvent()
        End If

    End Sub

    'Gets the data specific to this Object
    'We use the Line name to determine which data the derived object will return
    'The base object will handle most Parties, but some are unique to each file and 
    'their is no relationship so we must handle that here
    'EX. The Borrower in the Purchase file is not the same as the Seller
    'Return the data here if specified to do so, else let the base class handle it
    'END Overide-------------------------------------------------------------
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim sRet As String = Nothing
            Dim objDefaultSettings As DefaultSettings
            Dim CombinedType As Constants.AddressCombinedType

            'Check to see if we are to handel this here
            Select Case LineName
                ' Only line "L0" is handled here. Any other line name leaves sRet as Nothing and
                ' ends in the exception below.
                Case "L0"
                    'Returning data from a line
                    Select Case FieldName
                        Case "Logo"
                            objDefaultSettings = New DefaultSettings
                            sRet = objDefaultSettings.LogoFileName
                        Case "Signature"
                            objDefaultSettings = New DefaultSettings
                            sRet = objDefaultSettings.SignFileName
                        Case "Footer"
                            objDefaultSettings = New DefaultSettings
                            sRet = objDefaultSettings.FooterFileName
                        Case "HudRefSettleNameAdd", "NameAddress"
                            'Get the Combined street screen Address for the Settlement Agent Name/Address
                            CombinedType = Constants.AddressCombinedType.Street
                            ' HUD-1A forms get street, city, state and zip combined. Other forms
                            ' get the street style only.
                            If ParentBO_.LoadedFileType = Constants.FileType.HUD_1A Then CombinedType = Constants.AddressCombinedType.StReCountrySTZip
                            sRet = GetHudRefSettleNameAddress(CombinedType)

                            'Settlement Agent's Place of Settlement
                        Case "Place"
                            'Change to do Both for HUD-1 Place of Settlement  :20086
                            CombinedType = Constants.AddressCombinedType.Street
                            If ParentBO_.LoadedFileType = Constants.FileType.HUD_1A Then CombinedType = Constants.AddressCombinedType.StReCountrySTZip
                            sRet = SettlementPlace(CombinedType)

                            'Printing H-Lines  :20086
                        Case "HPlace"
                            'Get Combined-Street View address
                            sRet = SettlementPlace(Constants.AddressCombinedType.StReCountrySTZip)

                        Case "SettleDate"
                            ' An absent date returns "" rather than Nothing, so it prints blank
                            ' instead of Date.MinValue and does not trip the invalid tag check.
                            sRet = ""
                            If Me.SettlementDateExists Then
                                sRet = Me.SettlementDate
                            End If
                        Case "FundDate"
                            sRet = ""
                            If Me.FundingDateExists Then
                                sRet = Me.FundingDate
                            End If

                            ' Start Added for Layout of pre-printed forms   02/11/2008   
                        Case "Address"
                            'Settlement Agent's Street Address
                            sRet = Me.Address(Constants.AddressCombinedType.Street)
                            ' End Added for Layout of pre-printed forms

                        Case "Name"
                            'Settlement Agent's Name
                            sRet = Me.Name1
                            ' Start Added for Layout of pre-printed forms   02/11/2008   
                        Case "Tin"
                            'Settlement Agent's TIN#
                            sRet = Me.TIN
                        Case "Phone"
                            'Settlement Agent's Phone #
                            sRet = Me.Phone
                            ' End Added for Layout of pre-printed forms
                        Case "HNameAddress"
                            sRet = GetNamesAndAddress(Common.NameSeperator.Returns)

                        Case Else
                            ' Unknown field names fall through to the base data. If that also
                            ' returns Nothing, the tag is rejected below.
                            sRet = GetFldData(FieldName)
                    End Select

            End Select

            ' Nothing here means the line and field pair was not recognised. An empty string is a
            ' valid blank value.
            If sRet Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If

            Return sRet

        End Get
    End Property


    Private ReadOnly Property GetHudRefSettleNameAddress(ByVal CombinedType As Constants.AddressCombinedType) As String
        Get
            Dim sRet As String

            sRet = Name1()

            Dim objAddressBO As Address
            Dim sAddLine As String = ""

            objAddressBO = Address
            sAddLine = ElbeZa.HUD.Common.getFullAddress(objAddressBO.Address1, "", objAddressBO.City, objAddressBO.State, objAddressBO.Zip, CombinedType)
            objAddressBO = Nothing

            ' Name and address are joined by a line break only when both are non-blank. For
            ' example, a name with no address returns the name alone.
            If sAddLine.Trim.Length > 0 Then
                If sRet.Trim.Length > 0 Then
                    sRet = sRet & vbCrLf
                End If
                sRet = sRet & sAddLine
            End If

            Return sRet

        End Get
    End Property

#End Region


#Region "Contact"
    'This routine will copy data specific to this object
    Public Overrides Sub CopyContactData(ByVal Data As DataRow)
        CopyData(Data)

        ' Name2 is set after CopyData, so this value is the one kept. The & "" turns a DBNull
        ' company name into an empty string first.
        Name2 = GetMaxValue(Data("CompanyName") & "", Name_Max_Len)
    End Sub
#End Region

#Region "Settings"
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property
#End Region

End Class
