' Holds two parts of a case that share one CaseManager: OtherDeductions keeps ten
' amount-and-description entries, sums them and re-raises their RefreshTotal events, while PartC
' groups five sub-sections with a free-text note. Edits report changes through the manager's
' MarkDirty setter. Save writes each part into the manager's shared XmlTextWriter as one element,
' calling the children's Save methods between its start and end tags so that their output nests
' inside it. The default GetFieldData properties answer lookups by tag name and throw when a tag
' is not recognised.
Imports System.Xml
Imports ElbeZa.CIS.Common
Imports ElbeZa.CIS.Common.LovCaseRole
Imports ElbeZa.CIS.SPUtility

''' <summary>
''' Ten entries, A through J, each built on the same manager, whose amounts add up to one deduction
''' total.
''' </summary>
Public Class OtherDeductions
    Private Manager_ As CaseManager

    ''' <summary>
    ''' WithEvents lets OnTotalChanged subscribe to each entry's RefreshTotal through its Handles
    ''' clause.
    ''' </summary>
    Private WithEvents A_ As AmtTXTDescAndMandatory
    Private WithEvents B_ As AmtTXTDescAndMandatory
    Private WithEvents C_ As AmtTXTDescAndMandatory
    Private WithEvents D_ As AmtTXTDescAndMandatory
    Private WithEvents E_ As AmtTXTDescAndMandatory
    Private WithEvents F_ As AmtTXTDescAndMandatory
    Private WithEvents G_ As AmtTXTDescAndMandatory
    Private WithEvents H_ As AmtTXTDescAndMandatory
    Private WithEvents I_ As AmtTXTDescAndMandatory
    Private WithEvents J_ As AmtTXTDescAndMandatory

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager

        A_ = New AmtTXTDescAndMandatory(Manager_)
        B_ = New AmtTXTDescAndMandatory(Manager_)
        C_ = New AmtTXTDescAndMandatory(Manager_)
        D_ = New AmtTXTDescAndMandatory(Manager_)
        E_ = New AmtTXTDescAndMandatory(Manager_)
        F_ = New AmtTXTDescAndMandatory(Manager_)
        G_ = New AmtTXTDescAndMandatory(Manager_)
        H_ = New AmtTXTDescAndMandatory(Manager_)
        I_ = New AmtTXTDescAndMandatory(Manager_)
        J_ = New AmtTXTDescAndMandatory(Manager_)

    End Sub

    ''' <summary>
    ''' Forwards to the manager, so every object built on that manager shares the dirty state.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property A() As AmtTXTDescAndMandatory
        Get
            Return A_
        End Get
    End Property
    Public ReadOnly Property B() As AmtTXTDescAndMandatory
        Get
            Return B_
        End Get
    End Property
    Public ReadOnly Property C() As AmtTXTDescAndMandatory
        Get
            Return C_
        End Get
    End Property
    Public ReadOnly Property D() As AmtTXTDescAndMandatory
        Get
            Return D_
        End Get
    End Property
    Public ReadOnly Property E() As AmtTXTDescAndMandatory
        Get
            Return E_
        End Get
    End Property
    Public ReadOnly Property F() As AmtTXTDescAndMandatory
        Get
            Return F_
        End Get
    End Property
    Public ReadOnly Property G() As AmtTXTDescAndMandatory
        Get
            Return G_
        End Get
    End Property
    Public ReadOnly Property H() As AmtTXTDescAndMandatory
        Get
            Return H_
        End Get
    End Property
    Public ReadOnly Property I() As AmtTXTDescAndMandatory
        Get
            Return I_
        End Get
    End Property
    Public ReadOnly Property J() As AmtTXTDescAndMandatory
        Get
            Return J_
        End Get
    End Property

    ''' <summary>
    ''' Recomputed on every read by adding the ten GetAmount values, so nothing is cached and
    ''' nothing needs to be kept in step with edits.
    ''' </summary>
    Public ReadOnly Property Total() As Long
        Get
            Return A_.AmtTxtAndDesc.Amount.GetAmount + B_.AmtTxtAndDesc.Amount.GetAmount + C_.AmtTxtAndDesc.Amount.GetAmount + D_.AmtTxtAndDesc.Amount.GetAmount _
            + E_.AmtTxtAndDesc.Amount.GetAmount + F_.AmtTxtAndDesc.Amount.GetAmount + G_.AmtTxtAndDesc.Amount.GetAmount + H_.AmtTxtAndDesc.Amount.GetAmount _
            + I_.AmtTxtAndDesc.Amount.GetAmount + J_.AmtTxtAndDesc.Amount.GetAmount
        End Get
    End Property

    Public Event RefreshTotal As EventHandler

    ''' <summary>
    ''' Funnels the RefreshTotal events of all ten entries into one event. The sender and args are
    ''' both Nothing, so a listener cannot tell which entry changed and should re-read Total.
    ''' </summary>
    Private Sub OnTotalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles A_.RefreshTotal, B_.RefreshTotal, C_.RefreshTotal, D_.RefreshTotal _
          , E_.RefreshTotal, F_.RefreshTotal, G_.RefreshTotal, H_.RefreshTotal _
          , I_.RefreshTotal, J_.RefreshTotal
        RaiseEvent RefreshTotal(Nothing, Nothing)
    End Sub


    '------------------------
    ' sava data
    Public Sub Save()
        ' The local variable only borrows the manager's writer, and setting it to Nothing at the
        ' end leaves the shared writer open for the caller.
        Dim objWriter As Xml.XmlTextWriter
        objWriter = Manager_.TextWriter
        objWriter.WriteStartElement("otherDeductions")

        ' Each entry is written after the start tag and before the end tag, under lowercase names
        ' "a" to "j", so anything it writes through the shared writer lands inside
        ' otherDeductions.
        Me.A_.SaveCompElement("a")
        Me.B_.SaveCompElement("b")
        Me.C_.SaveCompElement("c")
        Me.D_.SaveCompElement("d")
        Me.E_.SaveCompElement("e")
        Me.F_.SaveCompElement("f")
        Me.G_.SaveCompElement("g")
        Me.H_.SaveCompElement("h")
        Me.I_.SaveCompElement("i")
        Me.J_.SaveCompElement("j")

        objWriter.WriteEndElement()
        objWriter = Nothing
    End Sub


    '-------------------------
    ' get data
    ' by system
    '-------------------------
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim st As String = Nothing
            ' Routing uses SubObjName2 alone. An empty name selects this object's own fields, and
            ' "A" to "J" forward to that entry's default property.
            Select Case SubObjName2
                Case ""
                    Select Case FieldName
                        Case "Total"
                            ' A total of 1234 gives "$1,234". A negative total takes the
                            ' parenthesised second section of the format.
                            Return Format(Total, "$#,##0;($-#,##0)")
                    End Select
                Case "A"
                    st = A(SubObjName2, FieldName)
                Case "B"
                    st = B(SubObjName2, FieldName)
                Case "C"
                    st = C(SubObjName2, FieldName)
                Case "D"
                    st = D(SubObjName2, FieldName)
                Case "E"
                    st = E(SubObjName2, FieldName)
                Case "F"
                    st = F(SubObjName2, FieldName)
                Case "G"
                    st = G(SubObjName2, FieldName)
                Case "H"
                    st = H(SubObjName2, FieldName)
                Case "I"
                    st = I(SubObjName2, FieldName)
                Case "J"
                    st = J(SubObjName2, FieldName)
            End Select
            ' Nothing means the tag matched no case: an unknown sub-object name, an unknown field
            ' under "", or an entry that returned Nothing. All of these raise the same exception.
            If st Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            Else
                Return st
            End If
        End Get
    End Property
    '-------------
End Class

''' <summary>
''' Gathers the sub-sections of Part C and a note, and writes them as one part_c element.
''' </summary>
Public Class PartC
    Private Manager_ As CaseManager

    ''' <summary>
    ''' Starts as "" so the notes attribute and the Trim calls below have a string to work on when
    ''' no note has been set.
    ''' </summary>
    Private Notes_ As String = ""
    Private PartC1_ As PartC1
    Private PartC2_ As PartC2
    Private PartC3_ As PartC3
    Private UnEarnedIncome_ As UnEarnedIncome
    Private PartC5_ As PartC5

    Public Event UserNeedRefresh()

    ''' <summary>
    ''' Every sub-section receives the same manager, so their dirty marks and XML output go to the
    ''' same place.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        PartC1_ = New PartC1(Manager_)
        PartC2_ = New PartC2(Manager_)
        PartC3_ = New PartC3(Manager_)
        UnEarnedIncome_ = New UnEarnedIncome(Manager_)
        PartC5_ = New PartC5(Manager_)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks the case dirty, so assigning the current text again leaves
            ' the dirty state untouched.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property


    'Get Method for PartC1_
    Public ReadOnly Property PartC1() As PartC1
        Get
            Return PartC1_
        End Get
    End Property
    'Get Method for PartC2_
    Public ReadOnly Property PartC2() As PartC2
        Get
            Return PartC2_
        End Get
    End Property
    'Get Method for PartC3_
    Public ReadOnly Property PartC3() As PartC3
        Get
            Return PartC3_
        End Get
    End Property
    'Get Method for UnEarnedIncome_
    Public ReadOnly Property UnEarnedIncome() As UnEarnedIncome
        Get
            Return UnEarnedIncome_
        End Get
    End Property
    'Get Method for PartC5_
    Public ReadOnly Property PartC5() As PartC5
        Get
            Return PartC5_
        End Get
    End Property


    '----------------
    ' sava date
    '----------------
    Public Sub Save()
        Dim objWriter As Xml.XmlTextWriter
        objWriter = Manager_.TextWriter
        objWriter.WriteStartElement("part_c")
        ' The attribute must be written before the sub-sections add child content, because
        ' XmlTextWriter rejects attributes once element content has started.
        objWriter.WriteAttributeString("notes", Notes)
        ' Sub-sections are written in a fixed order, C1, C2, C3, unearned income, C5, and that
        ' order becomes their order inside part_c.
        Me.PartC1.Save()
        Me.PartC2.Save()
        Me.PartC3.Save()
        Me.UnEarnedIncome.Save()
        Me.PartC5.Save()

        objWriter.WriteEndElement()
        objWriter = Nothing
    End Sub


    '-----------------
    ' get field value
    '-----------------
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim st As String = Nothing
            Select Case SubObjName
                ' Only this object's own fields are served here, and any non-empty SubObjName
                ' falls through to the exception.
                Case ""
                    Select Case FieldName
                        Case "Notes_Label"
                            ' A note of "  abc " yields the heading "CIS: Part C, 1-4", a line
                            ' break and "abc". A blank note yields "", which is returned rather
                            ' than treated as an invalid tag.
                            If Notes.Trim.Length > 0 Then
                                st = "CIS: Part C, 1-4" & vbCrLf & Notes.Trim
                            Else
                                st = ""
                            End If
                        Case "Notes"
                            st = Notes.Trim
                    End Select
            End Select
            If st Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            Else
                Return st
            End If
        End Get
    End Property

    '--------------
End Class
