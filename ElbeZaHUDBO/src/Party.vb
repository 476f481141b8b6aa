' Four kinds of party attached to a Purchase are modelled here: OtherParty, Realtor (built on
' OtherParty), Survey and Title, each adding its own fields to the grpParty base. Every property
' setter compares the new value with the old one and, only on a real change, flags the parent's
' Manager as dirty, so edits to any party dirty the whole purchase. Save(ElementName) writes one
' XML element through the Manager's shared XmlTextWriter: base attributes first via SaveAtributes,
' then the class's own. The GetFieldData indexer turns a line tag and field tag into display text,
' handing unknown fields to GetFldData and throwing when nothing matches. Name-change events are
' held back while the Manager reports LoadingData.
Imports System.Xml
Imports ElbeZa.HUD.Common.Constants

''' <summary>
''' Party with a file number, invoice amount and notes, whose dirty flag, load state and file type
''' all come from the owning Purchase.
''' </summary>
Public Class OtherParty
    Inherits BO.grpParty

    ''' <summary>
    ''' Owning purchase; every setter, Save and event check goes through its Manager, so it must be
    ''' non-null before any property is set.
    ''' </summary>
    Private ParentBO_ As Purchase

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub
#Region "Public Properties"
    Private FileNum_ As String = ""
    Public Property FileNum() As String
        Get
            Return FileNum_
        End Get
        Set(ByVal Value As String)
            ' Assigning the same value leaves the Manager's dirty flag untouched, so reloading
            ' unchanged data does not ask the user to save.
            If FileNum_ <> Value Then
                Me.MarkDirty = True
                FileNum_ = Value
            End If
        End Set
    End Property

    Private InvoiceAmt_ As Double = 0.0
    Public Property InvoiceAmt() As Double
        Get
            Return InvoiceAmt_
        End Get
        Set(ByVal Value As Double)
            If InvoiceAmt_ <> Value Then
                Me.MarkDirty = True
                InvoiceAmt_ = Value
            End If
        End Set
    End Property

    Private Notes_ As String = ""
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                Me.MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
#End Region

#Region "Public Routines"
    ''' <summary>
    ''' Dirty state lives on the parent's Manager, not on the party; setting it here marks the whole
    ''' purchase as changed.
    ''' </summary>
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' While the Manager is loading data the event is not raised, so handlers see only user edits
    ''' and not the bulk fill from a file.
    ''' </summary>
    Protected Overrides Sub OnName1Changed()
        If ParentBO_.Manager.LoadingData = False Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If ParentBO_.Manager.LoadingData = False Then
            RaiseName2ChangedEvent()
        End If
    End Sub

    ''' <summary>
    ''' The parameterless save from the base is refused; callers must use Save(ElementName) so the
    ''' element sits inside the Manager's open document.
    ''' </summary>
    Public Overrides Sub Save()
        Throw New Exception("This function is not implemented.")
    End Sub

    ''' <summary>
    ''' Writes one element named by the caller into the Manager's writer, which must already be
    ''' positioned where a child element may start.
    ''' </summary>
    Public Overloads Sub Save(ByVal ElementName As String)
        Dim tw As XmlTextWriter
        tw = ParentBO_.Manager.TextWriter

        tw.WriteStartElement(ElementName)
        ' Base attributes must be written right after the start tag and before any attribute or
        ' content of this class, because the writer accepts attributes only while the start tag is
        ' open.
        SaveAtributes(ParentBO_)

        tw.WriteAttributeString("FileNum", Me.FileNum)
        ' The Double is converted to text implicitly, so a zero amount is saved as "0", unlike
        ' GetFieldData, which shows it as an empty string.
        tw.WriteAttributeString("InvAmt", Me.InvoiceAmt)
        tw.WriteAttributeString("Notes", Me.Notes)

        tw.WriteEndElement()
        ' Only the local reference is dropped; the writer stays open and owned by the Manager.
        tw = Nothing
    End Sub

    ''' <summary>
    ''' Resolves a field tag on line "L0" to display text; any other line name leaves Value as
    ''' Nothing and ends in the exception below.
    ''' </summary>
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim Value As String = Nothing

            Select Case LineName
            Case "L0"
                Select Case FieldName
                Case "FileNum" : Value = Me.FileNum
                Case "InvAmt"
                    Value = ""
                    ' Zero shows as an empty string; otherwise two decimals with digit grouping,
                    ' e.g. 1234.5 becomes "1,234.50" under a culture that groups with commas.
                    If Me.InvoiceAmt <> 0 Then
                        Value = Format(Me.InvoiceAmt, "#,##0.00")
                    End If
                Case "Notes" : Value = Me.Notes
                Case Else
                    ' Tags not handled by this class fall to the base lookup, which may also
                    ' return Nothing and so trigger the exception.
                    Value = Me.GetFldData(FieldName)
                End Select
            End Select
            ' Every recognised tag sets Value to a string, even an empty one, so Nothing here
            ' means the line or field tag is unknown.
            If Value Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Else
                Return Value
            End If
        End Get
    End Property

    ''' <summary>
    ''' After the base copies the common contact columns, the row's company name goes into Name2,
    ''' cut down by GetMaxValue to Name_Max_Len.
    ''' </summary>
    Public Overrides Sub CopyContactData(ByVal Data As System.Data.DataRow)
        Me.CopyData(Data)
        ' Appending "" turns the column value into a string before its length is limited.
        Me.Name2 = Me.GetMaxValue(Data("CompanyName") & "", Name_Max_Len)
    End Sub
#End Region

#Region "Protected Properties"
    ''' <summary>
    ''' The file type is whatever the parent purchase reports as loaded; the party keeps none of its
    ''' own.
    ''' </summary>
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property
#End Region
End Class

''' <summary>
''' Realtor party whose display name also draws on a separate DescAmt line holding the firm name.
''' </summary>
Public Class Realtor
    Inherits BO.OtherParty

    ''' <summary>
    ''' A private copy of the parent, separate from the base class's own private field, so this
    ''' class can reach the Manager.
    ''' </summary>
    Private ParentBO_ As Purchase

    Private FirmNameLine_ As DescAmt = Nothing

    ''' <summary>
    ''' The base constructor runs first and stores the parent for the inherited setters; the firm
    ''' line is kept for the NameAddress tag.
    ''' </summary>
    Friend Sub New(ByVal Parent As Purchase, ByVal FirmNameLine As DescAmt)
        MyBase.New(Parent)
        ParentBO_ = Parent
        FirmNameLine_ = FirmNameLine
    End Sub

#Region "Public Routines"
    ''' <summary>
    ''' Replaces the base lookup: only NameAddress and Notes are matched here, so FileNum, InvAmt
    ''' and other tags go to GetFldData instead of the OtherParty cases.
    ''' </summary>
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim Value As String = Nothing

            Select Case LineName
            Case "L0"
                Select Case FieldName
                Case "NameAddress"
                    ' The shown name is Name1 combined with the firm line's Description by
                    ' GetNames using the CR separator; the firm line must be set for this tag.
                    Dim Name As String = GetNames(Me.Name1, FirmNameLine_.Description, NameSeperator.CR)
                    Dim Address As String = Me.Address.GetAddress(0)
                    ' A line break goes between name and address only when both have visible text,
                    ' e.g. name only gives just the name with no trailing break.
                    If Address.Trim.Length > 0 AndAlso Name.Trim.Length > 0 Then
                        Name &= vbCrLf
                    End If
                    Value = Name & Address

                Case "Notes" : Value = Me.Notes
                Case Else
                    Value = Me.GetFldData(FieldName)
                End Select
            End Select
            If Value Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Else
                Return Value
            End If
        End Get
    End Property

    ''' <summary>
    ''' Declared with Overloads on the same signature, so this version runs only when the call is
    ''' made through a Realtor reference; through an OtherParty reference the base Save(String)
    ''' runs.
    ''' </summary>
    Public Overloads Sub Save(ByVal ElementName As String)
        Dim tw As XmlTextWriter
        tw = ParentBO_.Manager.TextWriter

        tw.WriteStartElement(ElementName)
        SaveAtributes(ParentBO_)

        tw.WriteAttributeString("FileNum", Me.FileNum)
        ' No InvAmt attribute is written for a realtor, only the file number and notes after the
        ' base attributes.
        tw.WriteAttributeString("Notes", Me.Notes)

        tw.WriteEndElement()
        tw = Nothing
    End Sub
#End Region
End Class

''' <summary>
''' Survey party with the same file number, invoice amount and notes as OtherParty, plus tags that
''' expose the two names separately.
''' </summary>
Public Class Survey
    Inherits BO.grpParty

    Private ParentBO_ As Purchase

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

#Region "Public Properties"
    Private FileNum_ As String = ""
    Public Property FileNum() As String
        Get
            Return FileNum_
        End Get
        Set(ByVal Value As String)
            If FileNum_ <> Value Then
                Me.MarkDirty = True
                FileNum_ = Value
            End If
        End Set
    End Property

    Private InvAmt_ As Double = 0.0
    Public Property InvoiceAmt() As Double
        Get
            Return InvAmt_
        End Get
        Set(ByVal Value As Double)
            If InvAmt_ <> Value Then
                Me.MarkDirty = True
                InvAmt_ = Value
            End If
        End Set
    End Property

    Private Notes_ As String = ""
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                Me.MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
#End Region

#Region "Public Routines"
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Protected Overrides Sub OnName1Changed()
        If ParentBO_.Manager.LoadingData = False Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If ParentBO_.Manager.LoadingData = False Then
            RaiseName2ChangedEvent()
        End If
    End Sub

    Public Overrides Sub Save()
        Throw New Exception("This function is not implemented.")
    End Sub

    Public Overloads Sub Save(ByVal ElementName As String)
        Dim tw As XmlTextWriter
        tw = ParentBO_.Manager.TextWriter

        tw.WriteStartElement(ElementName)
        SaveAtributes(ParentBO_)

        tw.WriteAttributeString("FileNum", Me.FileNum)
        tw.WriteAttributeString("InvAmt", Me.InvoiceAmt)
        tw.WriteAttributeString("Notes", Me.Notes)

        tw.WriteEndElement()
        tw = Nothing
    End Sub

    ''' <summary>
    ''' Same lookup rules as OtherParty, with Firm and Name giving Name2 and Name1 directly.
    ''' </summary>
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim Value As String = Nothing

            Select Case LineName
            Case "L0"
                Select Case FieldName
                Case "FileNum" : Value = Me.FileNum
                Case "InvAmt"
                    Value = ""
                    If Me.InvoiceAmt <> 0 Then
                        Value = Format(Me.InvoiceAmt, "#,##0.00")
                    End If
                ' CopyContactData puts the company name in Name2, so this tag yields the firm
                ' taken from a contact row.
                Case "Firm"
                    Value = Me.Name2
                Case "Name"
                    Value = Me.Name1
                Case "Notes" : Value = Me.Notes
                Case Else
                    Value = Me.GetFldData(FieldName)
                End Select
            End Select
            If Value Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Else
                Return Value
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same copy as OtherParty: common columns through the base, then the company name into Name2,
    ''' limited to Name_Max_Len.
    ''' </summary>
    Public Overrides Sub CopyContactData(ByVal Data As System.Data.DataRow)
        Me.CopyData(Data)
        Me.Name2 = Me.GetMaxValue(Data("CompanyName") & "", Name_Max_Len)
    End Sub
#End Region

#Region "Protected Properties"
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property
#End Region
End Class

''' <summary>
''' Title party carrying policy numbers, premium totals, deed references and four optional dates,
''' and sharing its payor name with the parent's Group1100 line.
''' </summary>
Public Class Title
    Inherits BO.grpParty

    Private ParentBO_ As Purchase

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub

#Region "Public Properties"
    Private FileNum_ As String = ""
    Public Property FileNum() As String
        Get
            Return FileNum_
        End Get
        Set(ByVal Value As String)
            If FileNum_ <> Value Then
                Me.MarkDirty = True
                FileNum_ = Value
            End If
        End Set
    End Property
    Private InvAmt_ As Double = 0.0
    Public Property InvoiceAmt() As Double
        Get
            Return InvAmt_
        End Get
        Set(ByVal Value As Double)
            If InvAmt_ <> Value Then
                Me.MarkDirty = True
                InvAmt_ = Value
            End If
        End Set
    End Property
    Private TransType_ As String = ""
    Public Property TransType() As String
        Get
            Return TransType_
        End Get
        Set(ByVal Value As String)
            If TransType_ <> Value Then
                Me.MarkDirty = True
                TransType_ = Value
            End If
        End Set
    End Property
    Private OPNum_ As String = ""
    Public Property OwnersPolicyNum() As String
        Get
            Return OPNum_
        End Get
        Set(ByVal Value As String)
            If OPNum_ <> Value Then
                Me.MarkDirty = True
                OPNum_ = Value
            End If
        End Set
    End Property
    Private MPNum_ As String = ""
    Public Property MortPolicyNum() As String
        Get
            Return MPNum_
        End Get
        Set(ByVal Value As String)
            If MPNum_ <> Value Then
                Me.MarkDirty = True
                MPNum_ = Value
            End If
        End Set
    End Property
    Private SPPremium_ As Double = 0.0
    Public Property SimultaneousPolicyPremium() As Double
        Get
            Return SPPremium_
        End Get
        Set(ByVal Value As Double)
            If SPPremium_ <> Value Then
                Me.MarkDirty = True
                SPPremium_ = Value
            End If
        End Set
    End Property
    Private TotPremium_ As Double = 0.0
    Public Property TotalPremium() As Double
        Get
            Return TotPremium_
        End Get
        Set(ByVal Value As Double)
            If TotPremium_ <> Value Then
                Me.MarkDirty = True
                TotPremium_ = Value
            End If
        End Set
    End Property
    Private TotOtherCharges_ As Double = 0.0
    Public Property TotalOtherCharges() As Double
        Get
            Return TotOtherCharges_
        End Get
        Set(ByVal Value As Double)
            If TotOtherCharges_ <> Value Then
                Me.MarkDirty = True
                TotOtherCharges_ = Value
            End If
        End Set
    End Property
    Private GrandTot_ As Double = 0.0
    Public Property GrandTotal() As Double
        Get
            Return GrandTot_
        End Get
        Set(ByVal Value As Double)
            If GrandTot_ <> Value Then
                Me.MarkDirty = True
                GrandTot_ = Value
            End If
        End Set
    End Property
    Private Grantor_ As String = ""
    Public Property Grantor() As String
        Get
            Return Grantor_
        End Get
        Set(ByVal Value As String)
            If Grantor_ <> Value Then
                Me.MarkDirty = True
                Grantor_ = Value
            End If
        End Set
    End Property
    Private BookNum_ As String = ""
    Public Property BookNum() As String
        Get
            Return BookNum_
        End Get
        Set(ByVal Value As String)
            If BookNum_ <> Value Then
                Me.MarkDirty = True
                BookNum_ = Value
            End If
        End Set
    End Property
    Private DeedPageNum_ As String = ""
    Public Property DeedPageNum() As String
        Get
            Return DeedPageNum_
        End Get
        Set(ByVal Value As String)
            If DeedPageNum_ <> Value Then
                Me.MarkDirty = True
                DeedPageNum_ = Value
            End If
        End Set
    End Property
    Private Notes_ As String = ""
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                Me.MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dates are held as Date but read and written as short-date strings; Date.MinValue means "no
    ''' date".
    ''' </summary>
    Private DeedDt_ As Date = Date.MinValue
    Public Property DeedDate() As String
        Get
            Return DeedDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Comparison is on the short-date text, so a change in time of day alone does not
            ' count as a change; a string CDate cannot parse throws here.
            If DeedDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                Me.MarkDirty = True
                ' Re-parsing the short-date text drops the time part, so a value with a time of
                ' day is stored as midnight of that day.
                DeedDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    ''' <summary>
    ''' The flag only decides, in the setter, whether the date is cleared; reading DeedDateExists
    ''' looks at the stored date instead.
    ''' </summary>
    Private DeedDtExists_ As Boolean = False
    Public Property DeedDateExists() As Boolean
        Get
            ' True whenever a date other than Date.MinValue is stored, whatever value was last
            ' given to the setter.
            Return DeedDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If DeedDtExists_ <> Value Then
                Me.MarkDirty = True
                DeedDtExists_ = Value
            End If
            ' Setting the flag to False clears the date back to Date.MinValue, which marks dirty
            ' if a date was set; setting True leaves the date as it is.
            If Not DeedDtExists_ Then Me.DeedDate = Date.MinValue.ToShortDateString
        End Set
    End Property

    Private RecordingDt_ As Date = Date.MinValue
    Public Property RecordingDate() As String
        Get
            Return RecordingDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If RecordingDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                Me.MarkDirty = True
                RecordingDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Private RecordingDtExists_ As Boolean = False
    ''' <summary>
    ''' Same rules as DeedDateExists: the getter reads the stored date, and False in the setter
    ''' resets RecordingDate to Date.MinValue.
    ''' </summary>
    Public Property RecordingDateExists() As Boolean
        Get
            Return RecordingDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If RecordingDtExists_ <> Value Then
                Me.MarkDirty = True
                RecordingDtExists_ = Value
            End If
            If Not RecordingDtExists_ Then Me.RecordingDate = Date.MinValue.ToShortDateString
        End Set
    End Property

    Private PolicyDt_ As Date = Date.MinValue
    Public Property PolicyDate() As String
        Get
            Return PolicyDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If PolicyDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                Me.MarkDirty = True
                PolicyDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Private PolicyDtExists_ As Boolean = False
    Public Property PolicyDateExists() As Boolean
        Get
            Return PolicyDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If PolicyDtExists_ <> Value Then
                Me.MarkDirty = True
                PolicyDtExists_ = Value
            End If
            If Not PolicyDtExists_ Then Me.PolicyDate = Date.MinValue.ToShortDateString
        End Set
    End Property

    Private CommitmentDt_ As Date = Date.MinValue
    Public Property CommitmentDate() As String
        Get
            Return CommitmentDt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If CommitmentDt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                Me.MarkDirty = True
                CommitmentDt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Private CommitmentDtExists_ As Boolean = False
    Public Property CommitmentDateExists() As Boolean
        Get
            Return CommitmentDt_.ToShortDateString <> Date.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If CommitmentDtExists_ <> Value Then
                Me.MarkDirty = True
                CommitmentDtExists_ = Value
            End If
            If Not CommitmentDtExists_ Then Me.CommitmentDate = Date.MinValue.ToShortDateString
        End Set
    End Property
#End Region

#Region "Public Routines"
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

    Protected Overrides Sub OnName1Changed()
        If ParentBO_.Manager.LoadingData = False Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If ParentBO_.Manager.LoadingData = False Then
            RaiseName2ChangedEvent()
        End If
    End Sub

    Public Overrides Sub Save()
        Throw New Exception("This function is not implemented.")
    End Sub

    ''' <summary>
    ''' Writes every title field as an attribute, after the base attributes; amounts are converted
    ''' implicitly to text.
    ''' </summary>
    Public Overloads Sub Save(ByVal ElementName As String)
        Dim tw As XmlTextWriter
        tw = ParentBO_.Manager.TextWriter

        tw.WriteStartElement(ElementName)
        SaveAtributes(ParentBO_)

        tw.WriteAttributeString("FileNum", Me.FileNum)
        tw.WriteAttributeString("InvAmt", Me.InvoiceAmt)
        tw.WriteAttributeString("transType", Me.TransType)
        tw.WriteAttributeString("OwnersPolicyNum", Me.OwnersPolicyNum)
        tw.WriteAttributeString("MortPolicyNum", Me.MortPolicyNum)
        tw.WriteAttributeString("SimulPolicyPremium", Me.SimultaneousPolicyPremium)
        tw.WriteAttributeString("TotalPremium", Me.TotalPremium)
        tw.WriteAttributeString("TotalOtherCharges", Me.TotalOtherCharges)
        tw.WriteAttributeString("GrandTotal", Me.GrandTotal)
        tw.WriteAttributeString("Grantor", Me.Grantor)
        tw.WriteAttributeString("BookNum", Me.BookNum)
        tw.WriteAttributeString("DeedPageNum", Me.DeedPageNum)
        ' Dates are written through their short-date properties, so a missing date is saved as the
        ' short form of Date.MinValue rather than left empty.
        tw.WriteAttributeString("DeedDate", Me.DeedDate)
        tw.WriteAttributeString("RecordingDate", Me.RecordingDate)
        tw.WriteAttributeString("CommitmentDate", Me.CommitmentDate)
        tw.WriteAttributeString("PolicyDate", Me.PolicyDate)
        tw.WriteAttributeString("Notes", Me.Notes)

        tw.WriteEndElement()
        tw = Nothing
    End Sub

    ''' <summary>
    ''' Same lookup rules as OtherParty; amount tags give "" for zero, and date tags give "" when no
    ''' date is stored.
    ''' </summary>
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim Value As String = Nothing

            Select Case LineName
            Case "L0"
                Select Case FieldName
                Case "FileNum" : Value = Me.FileNum
                Case "InvAmt"
                    Value = ""
                    If Me.InvoiceAmt <> 0 Then
                        Value = Format(Me.InvoiceAmt, "#,##0.00")
                    End If
                Case "TransType" : Value = Me.TransType
                Case "OwnersPolicyNum" : Value = Me.OwnersPolicyNum
                Case "MortPolicyNum" : Value = Me.MortPolicyNum
                Case "SimulPolicyPremium"
                    Value = ""
                    If Me.SimultaneousPolicyPremium <> 0 Then
                        Value = Format(Me.SimultaneousPolicyPremium, "#,##0.00")
                    End If
                Case "TotalPremium"
                    Value = ""
                    If Me.TotalPremium <> 0 Then
                        Value = Format(Me.TotalPremium, "#,##0.00")
                    End If
                Case "TotalOtherCharges"
                    Value = ""
                    If Me.TotalOtherCharges <> 0 Then
                        Value = Format(Me.TotalOtherCharges, "#,##0.00")
                    End If
                Case "GrandTotal"
                    Value = ""
                    If Me.GrandTotal <> 0 Then
                        Value = Format(Me.GrandTotal, "#,##0.00")
                    End If
                Case "Grantor" : Value = Me.Grantor
                Case "BookNum" : Value = Me.BookNum
                Case "DeedPageNum" : Value = Me.DeedPageNum
                ' The Exists check turns the Date.MinValue placeholder into an empty string, e.g.
                ' a never-set deed date shows as "".
                Case "DeedDate" : If Me.DeedDateExists Then Value = Me.DeedDate Else Value = ""
                Case "RecordingDate" : If Me.RecordingDateExists Then Value = Me.RecordingDate Else Value = ""
                Case "CommitmentDate" : If Me.CommitmentDateExists Then Value = Me.CommitmentDate Else Value = ""
                Case "PolicyDate" : If Me.PolicyDateExists Then Value = Me.PolicyDate Else Value = ""
                Case "NameAddress"
                    ' The name comes from the payor on the parent's Group1100 line, not from Name1
                    ' or Name2, so CopyContactData and this tag stay in step.
                    Dim Name As String = ParentBO_.Group1100.Line1.Payor
                    Dim Address As String = Me.Address.GetAddress(0)
                    ' A line break goes between name and address only when both have visible text.
                    If Address.Trim.Length > 0 AndAlso Name.Trim.Length > 0 Then
                        Name &= vbCrLf
                    End If
                    Value = Name & Address

                Case "Notes" : Value = Me.Notes
                Case Else
                    Value = Me.GetFldData(FieldName)
                End Select
            End Select
            If Value Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            Else
                Return Value
            End If
        End Get
    End Property

    ''' <summary>
    ''' The company name goes to the parent's Group1100 payor instead of Name2, so NameAddress shows
    ''' it.
    ''' </summary>
    Public Overrides Sub CopyContactData(ByVal Data As System.Data.DataRow)
        Me.CopyData(Data)
        ParentBO_.Group1100.Line1.Payor = Me.GetMaxValue(Data("CompanyName") & "", Name_Max_Len)
    End Sub
#End Region

#Region "Protected Properties"
    ''' <summary>
    ''' Delegates to the parent purchase, as in the other party classes.
    ''' </summary>
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property
#End Region
End Class
