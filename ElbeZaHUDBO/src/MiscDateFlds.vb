' Holds ten optional dates and a notes string for a Purchase. Each date is kept as a Date but read
' and written as a short-date string in the current culture. Every setter compares the new value
' with the stored one and, only on a real change, sets the parent manager's dirty flag through
' MarkDirty before storing. A date counts as present when it differs from DateTime.MinValue, and
' clearing its Exists flag resets it to that minimum. GetFieldData maps the tags "Fld1" to "Fld10"
' to date text, and Save writes all ten dates and the notes as attributes of one MiscDates
' element.
Imports ElbeZa.Data
Public Class MiscDateFlds
    ''' <summary>
    ''' Set once by the constructor; MarkDirty and Save both reach the shared manager through this
    ''' reference, so it must not be Nothing.
    ''' </summary>
    Private ParentBO_ As ElbeZa.HUD.BO.Purchase

    Friend Sub New(ByVal Parent As Purchase)
        ParentBO_ = Parent
    End Sub
    ''' <summary>
    ''' Write-only forwarder, so the dirty flag lives on the parent's manager rather than in this
    ''' object; setters only ever pass True here.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property

#Region "Miscing Dates"


    ''' <summary>
    ''' DateTime.MinValue is the "no date" marker, and it is what Field1DateExists compares against.
    ''' </summary>
    Private Fld1Dt_ As Date = System.DateTime.MinValue
    ''' <summary>
    ''' Only written, never read by the getter below, which derives presence from Fld1Dt_ alone.
    ''' </summary>
    Private Fld1DtExists_ As Boolean = False
    Public Property Field1Date() As String
        Get
            ' Returns the culture's short-date text, so an absent date reads as the minimum date's
            ' text, not as an empty string.
            Return Fld1Dt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            ' Comparing short-date strings ignores the time of day, so a new value on the same day
            ' as the stored one leaves the field and the dirty flag untouched. CDate throws on
            ' text it cannot parse, including an empty string, before anything changes.
            If Fld1Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                ' Round-tripping through the short-date string strips the time, so a value with a
                ' time of 14:30 is stored as midnight of that day.
                Fld1Dt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property Field1DateExists() As Boolean
        Get
            ' Because presence comes from the stored date, setting Field1DateExists to True has no
            ' visible effect until a date other than the minimum is stored.
            Return Fld1Dt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            ' Marks dirty only when the flag itself changes, independently of the date.
            If Fld1DtExists_ <> Value Then
                MarkDirty = True
                Fld1DtExists_ = Value
            End If
            ' Runs whenever the flag ends up False, even if it already was; the reset goes through
            ' the Field1Date setter, which marks dirty only if the stored day was not already the
            ' minimum.
            If Fld1DtExists_ = False Then Field1Date = System.DateTime.MinValue.ToShortDateString
        End Set
    End Property

    ''' <summary>
    ''' Fields 2 through 10 repeat the Field1 pattern exactly, each with its own pair of backing
    ''' fields.
    ''' </summary>
    Private Fld2Dt_ As Date = System.DateTime.MinValue
    Private Fld2DtExists_ As Boolean = False
    Public Property Field2Date() As String
        Get
            Return Fld2Dt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Fld2Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Fld2Dt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property Field2DateExists() As Boolean
        Get
            Return Fld2Dt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If Fld2DtExists_ <> Value Then
                MarkDirty = True
                Fld2DtExists_ = Value
            End If
            If Fld2DtExists_ = False Then Field2Date = System.DateTime.MinValue.ToShortDateString
        End Set
    End Property

    Private Fld3Dt_ As Date = System.DateTime.MinValue
    Private Fld3DtExists_ As Boolean = False
    Public Property Field3Date() As String
        Get
            Return Fld3Dt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Fld3Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Fld3Dt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property Field3DateExists() As Boolean
        Get
            Return Fld3Dt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If Fld3DtExists_ <> Value Then
                MarkDirty = True
                Fld3DtExists_ = Value
            End If
            If Fld3DtExists_ = False Then Field3Date = System.DateTime.MinValue.ToShortDateString
        End Set
    End Property

    Private Fld4Dt_ As Date = System.DateTime.MinValue
    Private Fld4DtExists_ As Boolean = False
    Public Property Field4Date() As String
        Get
            Return Fld4Dt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Fld4Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Fld4Dt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property Field4DateExists() As Boolean
        Get
            Return Fld4Dt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If Fld4DtExists_ <> Value Then
                MarkDirty = True
                Fld4DtExists_ = Value
            End If
            If Fld4DtExists_ = False Then Field4Date = System.DateTime.MinValue.ToShortDateString
        End Set
    End Property

    Private Fld5Dt_ As Date = System.DateTime.MinValue
    Private Fld5DtExists_ As Boolean = False
    Public Property Field5Date() As String
        Get
            Return Fld5Dt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Fld5Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Fld5Dt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property Field5DateExists() As Boolean
        Get
            Return Fld5Dt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If Fld5DtExists_ <> Value Then
                MarkDirty = True
                Fld5DtExists_ = Value
            End If
            If Fld5DtExists_ = False Then Field5Date = System.DateTime.MinValue.ToShortDateString
        End Set
    End Property

    Private Fld6Dt_ As Date = System.DateTime.MinValue
    Private Fld6DtExists_ As Boolean = False
    Public Property Field6Date() As String
        Get
            Return Fld6Dt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Fld6Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Fld6Dt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property Field6DateExists() As Boolean
        Get
            Return Fld6Dt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If Fld6DtExists_ <> Value Then
                MarkDirty = True
                Fld6DtExists_ = Value
            End If
            If Fld6DtExists_ = False Then Field6Date = System.DateTime.MinValue.ToShortDateString
        End Set
    End Property

    Private Fld7Dt_ As Date = System.DateTime.MinValue
    Private Fld7DtExists_ As Boolean = False
    Public Property Field7Date() As String
        Get
            Return Fld7Dt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Fld7Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Fld7Dt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property Field7DateExists() As Boolean
        Get
            Return Fld7Dt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If Fld7DtExists_ <> Value Then
                MarkDirty = True
                Fld7DtExists_ = Value
            End If
            If Fld7DtExists_ = False Then Field7Date = System.DateTime.MinValue.ToShortDateString
        End Set
    End Property

    Private Fld8Dt_ As Date = System.DateTime.MinValue
    Private Fld8DtExists_ As Boolean = False
    Public Property Field8Date() As String
        Get
            Return Fld8Dt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Fld8Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Fld8Dt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property Field8DateExists() As Boolean
        Get
            Return Fld8Dt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If Fld8DtExists_ <> Value Then
                MarkDirty = True
                Fld8DtExists_ = Value
            End If
            If Fld8DtExists_ = False Then Field8Date = System.DateTime.MinValue.ToShortDateString
        End Set
    End Property

    Private Fld9Dt_ As Date = System.DateTime.MinValue
    Private Fld9DtExists_ As Boolean = False
    Public Property Field9Date() As String
        Get
            Return Fld9Dt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Fld9Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Fld9Dt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property Field9DateExists() As Boolean
        Get
            Return Fld9Dt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If Fld9DtExists_ <> Value Then
                MarkDirty = True
                Fld9DtExists_ = Value
            End If
            If Fld9DtExists_ = False Then Field9Date = System.DateTime.MinValue.ToShortDateString
        End Set
    End Property

    Private Fld10Dt_ As Date = System.DateTime.MinValue
    Private Fld10DtExists_ As Boolean = False
    Public Property Field10Date() As String
        Get
            Return Fld10Dt_.ToShortDateString
        End Get
        Set(ByVal Value As String)
            If Fld10Dt_.ToShortDateString <> CDate(Value).ToShortDateString Then
                MarkDirty = True
                Fld10Dt_ = CDate(CDate(Value).ToShortDateString)
            End If
        End Set
    End Property
    Public Property Field10DateExists() As Boolean
        Get
            Return Fld10Dt_.ToShortDateString <> System.DateTime.MinValue.ToShortDateString
        End Get
        Set(ByVal Value As Boolean)
            If Fld10DtExists_ <> Value Then
                MarkDirty = True
                Fld10DtExists_ = Value
            End If
            If Fld10DtExists_ = False Then Field10Date = System.DateTime.MinValue.ToShortDateString
        End Set
    End Property
#End Region

#Region " Notes Definition "

    ''' <summary>
    ''' Starts as an empty string, so Save writes an empty Notes attribute when nothing was set.
    ''' </summary>
    Private Notes_ As String = ""
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            ' Unlike the date setters, the text is compared as-is with no conversion, so any
            ' difference, including case or spacing, marks the parent dirty.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The tags are built by concatenation, so "Fld" &amp; 1 matches the text "Fld1". A matched tag
    ''' yields the date text when present and an empty string when absent.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            Dim ReturnValue As String = Nothing
            Select Case FieldName
                ' ReturnValue is first set to an empty string so a matched but absent date is told
                ' apart from an unknown tag, which leaves it Nothing.
                Case "Fld" & 1 : ReturnValue = "" : If Field1DateExists Then ReturnValue = Field1Date
                Case "Fld" & 2 : ReturnValue = "" : If Field2DateExists Then ReturnValue = Field2Date
                Case "Fld" & 3 : ReturnValue = "" : If Field3DateExists Then ReturnValue = Field3Date
                Case "Fld" & 4 : ReturnValue = "" : If Field4DateExists Then ReturnValue = Field4Date
                Case "Fld" & 5 : ReturnValue = "" : If Field5DateExists Then ReturnValue = Field5Date
                Case "Fld" & 6 : ReturnValue = "" : If Field6DateExists Then ReturnValue = Field6Date
                Case "Fld" & 7 : ReturnValue = "" : If Field7DateExists Then ReturnValue = Field7Date
                Case "Fld" & 8 : ReturnValue = "" : If Field8DateExists Then ReturnValue = Field8Date
                Case "Fld" & 9 : ReturnValue = "" : If Field9DateExists Then ReturnValue = Field9Date
                Case "Fld" & 10 : ReturnValue = "" : If Field10DateExists Then ReturnValue = Field10Date
            End Select
            ' Any tag outside "Fld1" to "Fld10", including Nothing, reaches this throw.
            If ReturnValue Is Nothing Then Throw (New System.Exception(FieldName & " Not an valid field tag."))
            Return ReturnValue
        End Get
    End Property

    ''' <summary>
    ''' Expects the manager's TextWriter to be positioned where a child element may start. The
    ''' element is opened and closed here, so the call writes one complete element.
    ''' </summary>
    Friend Sub Save()
        With ParentBO_.Manager.TextWriter
            .WriteStartElement("MiscDates")
            ' Attribute names are lowercase "fld1" to "fld10", unlike the "Fld1" tags GetFieldData
            ' accepts. Absent dates are written as the minimum date's short-date text, not left
            ' blank.
            .WriteAttributeString("fld" & 1, Field1Date)
            .WriteAttributeString("fld" & 2, Field2Date)
            .WriteAttributeString("fld" & 3, Field3Date)
            .WriteAttributeString("fld" & 4, Field4Date)
            .WriteAttributeString("fld" & 5, Field5Date)
            .WriteAttributeString("fld" & 6, Field6Date)
            .WriteAttributeString("fld" & 7, Field7Date)
            .WriteAttributeString("fld" & 8, Field8Date)
            .WriteAttributeString("fld" & 9, Field9Date)
            .WriteAttributeString("fld" & 10, Field10Date)
            ' Notes goes last, after the ten dates, and before the element is closed.
            .WriteAttributeString("Notes", Notes)
            .WriteEndElement()
        End With
    End Sub

End Class
