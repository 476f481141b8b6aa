' Specialises MainParty for the wife. It saves under the WI component name, writes the maiden name
' as an extra attribute, and answers wife-specific field tags before deferring to MainParty. Its
' plaintiff logic mirrors HusbandInfo, reading the same PlaintiffIs setting with the values 1 and
' 2 swapped.
Option Explicit On 
Option Strict On


Public Class WifeInfo
    Inherits MainParty

#Region " Private Constants "

    Private Const WifeNotesLblValue As String = "Wife Info"

#End Region

#Region " Private Data Members "

    Private MaidenName_ As String = ""

#End Region

    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub

#Region " Public Properties "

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

#End Region

    Friend Overrides Sub Save()
        MyBase.Save("WI")
    End Sub

    Friend Overrides Sub SaveAdditionalAttribs()
        With Manager_.TextWriter
            ' The attribute name is lowercase maidenname, the same tag GetFieldData accepts.
            .WriteAttributeString("maidenname", MaidenName)
        End With
    End Sub

    Friend Default Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim Value As String = Nothing

            Select Case FieldName
                Case "maidenname"
                    Value = MaidenName
                Case "PorD"
                    Value = ""
                    ' With PlaintiffIs 2 the wife gets the plaintiff caption and with 1 the
                    ' defendant caption. Any other value gives an empty string.
                    If Manager_.GeneralInfoBO.PlaintiffIs = 2 Then
                        Value = Manager_.GeneralInfoBO.GetPlaintiffCaption
                    ElseIf Manager_.GeneralInfoBO.PlaintiffIs = 1 Then
                        Value = Manager_.GeneralInfoBO.GetDefendantCaption
                    End If
                Case "chkPlaintiff"
                    ' Yields "True" only when PlaintiffIs is 2.
                    Value = CStr(Manager_.GeneralInfoBO.PlaintiffIs = 2)
                Case Else
                    Value = MyBase.GetFieldData(SubObjName1, FieldName)
            End Select

            ' Nothing here means MainParty did not recognise the tag either.
            If Value Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
            Return Value
        End Get
    End Property

    Protected Overrides ReadOnly Property GetNotesLblValue() As String
        Get
            Return WifeNotesLblValue
        End Get
    End Property
End Class
