''' <summary>
''' Holds the court details for a case: county, notes, and judge and clerk records kept as
''' OtherParty objects created with the same CaseManager. Changes to county or notes set MarkDirty,
''' which forwards to the manager. Save writes a CourtInfo element through the manager's writer,
''' with attributes first and then the judge and clerk child elements. GetFieldData maps tags to
''' text and sends "JI" and "CL" lookups to the judge and clerk.
''' </summary>
Public Class CourtInfo
    Private Const CourtInfoNotesLblValue As String = "Court Info"

    Private Manager_ As CaseManager
    Private JudgeInfoBO_ As OtherParty
    Private ClerkInfoBO_ As OtherParty

    Dim County_ As String = ""
    Dim Notes_ As String = ""

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        JudgeInfoBO_ = New OtherParty(Manager_)
        ClerkInfoBO_ = New OtherParty(Manager_)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property JudgeInfoBO() As OtherParty
        Get
            ' Assigning to the property name sets the return value, VB's function-style return.
            ' County and Notes use the same style.
            JudgeInfoBO = JudgeInfoBO_
        End Get
    End Property

    Public ReadOnly Property ClerkInfoBO() As OtherParty
        Get
            ClerkInfoBO = ClerkInfoBO_
        End Get
    End Property

    Public Property County() As String
        Get
            County = County_
        End Get
        Set(ByVal Value As String)
            If County_ <> Value Then
                MarkDirty = True
                County_ = Value
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Notes = Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

    Friend Sub Save()
        Dim xmlWriter As System.Xml.XmlTextWriter = Manager_.TextWriter

        xmlWriter.WriteStartElement("CourtInfo")
        xmlWriter.WriteAttributeString("county", County)
        xmlWriter.WriteAttributeString("notes", Notes)
        ' The judge and clerk are saved after both attributes, because attributes cannot follow
        ' child elements in XmlTextWriter.
        JudgeInfoBO_.Save("JudgeInfo")
        ClerkInfoBO_.Save("ClerkInfo")
        xmlWriter.WriteEndElement()
    End Sub

    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            Dim StrValue As String = Nothing
            Select Case SubObjName

                Case "JI"
                    StrValue = JudgeInfoBO.GetFieldData("", FieldName)
                Case "CL"
                    StrValue = ClerkInfoBO.GetFieldData("", FieldName)
                Case Else
                    ' Without a sub-object key, only "County" and "Notes_Label" are known here.
                    ' Any other tag leaves StrValue as Nothing and throws below.
                    Select Case FieldName
                        Case "County"
                            StrValue = Me.County
                        Case "Notes_Label"
                            StrValue = ""
                            If Me.Notes.Trim.Length > 0 Then
                                StrValue = CourtInfoNotesLblValue & vbCrLf & Me.Notes.Trim
                            End If
                    End Select
            End Select
            If StrValue Is Nothing Then
                Throw New System.Exception(FieldName & " Not a valid field tag.")
            Else
                Return StrValue
            End If
        End Get
    End Property
End Class
