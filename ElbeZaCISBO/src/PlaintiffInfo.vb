''' <summary>
''' Extends the case party with plaintiff data: a maiden name and an integer kept as text. Save
''' calls the inherited overload with the element name PI, and SaveAdditionalAttribs writes the two
''' extra attributes on the manager's writer. GetFieldData answers the maiden name and two fixed
''' plaintiff markers and passes any other tag to the base lookup. The notes label is always the
''' wife label constant.
''' </summary>
Public Class PlaintiffInfo
    Inherits CaseInfoParty
    Private Const WifeNotesLblValue As String = "Wife Info"


    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub

    Private MaidenName_ As String = ""
    ''' <summary>
    ''' Kept as text starting at "0"; the property converts with CInt and CStr on every access, so
    ''' callers read 0 until a value is set.
    ''' </summary>
    Private MaidenNameResume_ As String = CStr(0)

#Region " Additional properties"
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
            Return CInt(MaidenNameResume_)
        End Get
        Set(ByVal Value As Integer)
            If CDbl(MaidenNameResume_) <> Value Then
                MarkDirty = True
                MaidenNameResume_ = CStr(Value)
            End If
        End Set
    End Property
#End Region

    Friend Overrides Sub Save()
        Save("PI")
    End Sub

    Friend Overrides Sub SaveAdditionalAttribs()
        With Manager_.TextWriter
            .WriteAttributeString("maidenname", MaidenName)
            .WriteAttributeString("Maiden_Name_Resume", CStr(MaidenNameResume))
        End With
    End Sub

    Default Friend Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim FieldData As String = Nothing
            Select Case FieldName
                Case "maidenname"
                    FieldData = MaidenName
                Case "PorD"
                    ' ToString gives the enum member's name, Plaintiff, not its numeric value.
                    FieldData = Common.AttForType.Plaintiff.ToString
                Case "chkPlaintiff"
                    ' CStr(True) yields "True", so this tag always reads as checked for a
                    ' plaintiff.
                    FieldData = CStr(True)
                Case Else : FieldData = MyBase.GetFieldData(SubObjName1, FieldName)
            End Select

            If FieldData Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
            Return FieldData
        End Get
    End Property

    Protected Overrides ReadOnly Property GetNotesLblValue() As String
        Get
            Return WifeNotesLblValue
        End Get
    End Property
End Class
