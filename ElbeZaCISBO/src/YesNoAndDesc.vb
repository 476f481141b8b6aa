' Pairs a YesNo answer with a free-text description, both on one CaseManager. The description
' setter marks the case dirty only on a real change. The yes/no flags follow their own rules
' inside the embedded YesNo. Saving flattens all three values into attributes of a single element
' instead of nesting a YesNo element.
Imports System.Xml

Public Class YesNoAndDesc
    Private Description_ As String = ""
    Private YesNo_ As YesNo
    Private Manager_ As CaseManager
    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
        ' The YesNo is created once here and exposed read-only. Callers change answers through
        ' YesNo.Yes and YesNo.No, so its mutual clearing still applies.
        YesNo_ = New YesNo(Manager_)
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public ReadOnly Property YesNo() As YesNo
        Get
            Return YesNo_
        End Get
    End Property

    Public Property Description() As String
        Get
            Return Description_
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" compare equal here, so assigning Nothing to an empty description has
            ' no effect.
            If Description_ <> Value Then
                MarkDirty = True
                Description_ = Value
            End If
        End Set
    End Property

    Public Sub Save(ByVal CompName As String)
        'write compName xml element
        Dim TextWriter As XmlTextWriter = Manager_.TextWriter
        TextWriter.WriteStartElement(CompName)

        'write attributes
        TextWriter.WriteAttributeString("description", Description)
        ' The flags are written directly rather than through YesNo.Save, which would start a
        ' separate element. CStr yields "True" or "False".
        TextWriter.WriteAttributeString("yes", CStr(YesNo_.Yes))
        TextWriter.WriteAttributeString("no", CStr(YesNo_.No))

        TextWriter.WriteEndElement()
        TextWriter = Nothing

    End Sub


    ''' <summary>
    ''' This reuses the chkYes and chkNo tags of YesNo and adds Desc. The empty Case Else leaves the
    ''' result Nothing, so the check below throws.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            GetFieldData = Nothing

            Select Case FieldName
                Case "chkYes"
                    GetFieldData = CStr(YesNo.Yes)
                Case "chkNo"
                    GetFieldData = CStr(YesNo.No)

                Case "Desc"
                    GetFieldData = Description
                Case Else

            End Select

            If GetFieldData Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
        End Get
    End Property
End Class
