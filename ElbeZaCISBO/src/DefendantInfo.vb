''' <summary>
''' Defendant side of the case, adding maiden name data to CaseInfoParty. It saves as the "DI"
''' element, supplies its two extra attributes when the base Save asks for them, and labels its
''' notes as husband info. Its field lookup answers a few defendant tags before deferring to the
''' base lookup.
''' </summary>
Public Class DefendantInfo
    Inherits CaseInfoParty
    Private Const HusbandNotesLblValue As String = "Husband Info"

    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub

    Dim MaidenName_ As String = ""
    Dim MaidenNameResume_ As String = 0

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

    Public Property MaidenNameResume() As Integer
        Get
            Return MaidenNameResume_
        End Get
        Set(ByVal Value As Integer)
            If MaidenNameResume_ <> Value Then
                MarkDirty = True
                MaidenNameResume_ = Value
            End If
        End Set
    End Property


    Friend Overloads Overrides Sub Save()
        MyBase.Save("DI")
    End Sub

    ''' <summary>
    ''' Called by the base Save while the "DI" element has only attributes, before the birth address
    ''' and employers are nested.
    ''' </summary>
    Friend Overrides Sub SaveAdditionalAttribs()
        Dim xmlWriter As System.Xml.XmlTextWriter = Manager_.TextWriter

        xmlWriter.WriteAttributeString("maidenname", MaidenName)
        xmlWriter.WriteAttributeString("Maiden_Name_Resume", MaidenNameResume())
    End Sub

    Friend Default Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim strValue As String = Nothing

            ' These tags are checked before the base's sub-object routing. For example,
            ' "maidenname" returns the maiden name even when SubObjName1 is "E1".
            Select Case FieldName
                Case "maidenname"
                    strValue = MaidenName
                Case "PorD"
                    ' Yields the enum member's name, "Defendant", for templates that print which
                    ' side this party is.
                    strValue = Common.AttForType.Defendant.ToString
                Case "chkPlaintiff"
                    ' Always the string "False" for a defendant.
                    strValue = False
                Case Else
                    strValue = MyBase.GetFieldData(SubObjName1, FieldName)
            End Select
            If strValue Is Nothing Then
                Throw New System.Exception(FieldName & " Not an valid field tag.")
            Else
                Return strValue
            End If

        End Get
    End Property

    Protected Overrides ReadOnly Property GetNotesLblValue() As String
        Get
            Return HusbandNotesLblValue
        End Get
    End Property
End Class
