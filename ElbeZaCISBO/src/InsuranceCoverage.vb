' Groups one case's health, life, auto, home and miscellaneous insurance collections with
' free-text notes and comments. All five collections are built with the same CaseManager. Edits to
' Notes and Comments mark that manager dirty rather than setting a flag of their own. Save writes
' an insurance_coverage element carrying notes and comments as attributes. It then lets each
' collection write its children in a fixed order before closing the element.
Imports ElbeZa.CDF.Enum
Imports System.Runtime.Remoting.Messaging

Public Class InsuranceCoverage
    Dim Manager_ As CaseManager
    Private HealthIns_ As HealthInsurance
    Private LifeIns_ As LifeInsurance
    Private AutoIns_ As AutoInsurance
    Private HomeIns_ As HomeInsurance
    Private MiscIns_ As MisInsurances
    Private Notes_ As String = ""
    Private Comments_ As String = ""

    Public Event UserNeedRefresh()

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        HealthIns_ = New HealthInsurance(Manager_)
        LifeIns_ = New LifeInsurance(Manager_)
        AutoIns_ = New AutoInsurance(Manager_)
        HomeIns_ = New HomeInsurance(Manager_)
        MiscIns_ = New MisInsurances(Manager_)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ReadOnly Property HealthIns() As HealthInsurance
        Get
            Return HealthIns_
        End Get
    End Property

    ReadOnly Property LifeIns() As LifeInsurance
        Get
            Return LifeIns_
        End Get
    End Property
    ReadOnly Property AutoIns() As AutoInsurance
        Get
            Return AutoIns_
        End Get
    End Property

    ReadOnly Property HomeIns() As HomeInsurance
        Get
            Return HomeIns_
        End Get
    End Property

    ReadOnly Property MiscIns() As MisInsurances
        Get
            Return MiscIns_
        End Get
    End Property


    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            ' The change check keeps an equal assignment from marking the whole case dirty.
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property
    Public Property Comments() As String
        Get
            Return Comments_
        End Get
        Set(ByVal Value As String)
            If Comments_ <> Value Then
                MarkDirty = True
                Comments_ = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Notes and comments are written as attributes before any child element, because an XML writer
    ''' cannot add them once the collections start writing content.
    ''' </summary>
    Public Sub Save()
        With Manager_.TextWriter
            .WriteStartElement("insurance_coverage")

            .WriteAttributeString("notes", Notes)
            .WriteAttributeString("comments", Comments)

            HealthIns.Save()
            LifeIns.Save()
            AutoIns.Save()
            HomeIns.Save()
            MiscIns.Save()

            .WriteEndElement()
        End With
    End Sub
    ' This property is used to get miscellaneous fields
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            ' Only FieldName selects the result; the two sub-object names are ignored. Starting
            ' from Nothing lets any unmatched tag fall through to the exception, while empty notes
            ' still return an empty string.
            Dim sValue As String = Nothing
            Select Case FieldName
                Case "Comments"
                    sValue = Comments
                Case "Notes_Label"
                    ' Puts a fixed heading line before the trimmed notes, separated by CR LF. With
                    ' blank notes the result is empty, so no heading appears.
                    If Notes.Trim.Length > 0 Then
                        sValue = "CIS ATTACHMENT – Insurance Certification" & vbCrLf & _
                                  Notes.Trim
                    Else
                        sValue = ""
                    End If
                Case "Notes"
                    sValue = Notes.Trim
            End Select
            If sValue Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
            Return sValue
        End Get
    End Property
End Class
