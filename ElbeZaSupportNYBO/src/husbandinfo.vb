' Specialises MainParty for the husband. It saves under the HI component name and adds no
' attributes of its own. It answers two field tags that depend on which spouse is plaintiff and
' defers every other tag to MainParty.
Option Explicit On 
Option Strict On


Public Class HusbandInfo
    Inherits MainParty

#Region " Private Constants "

    Private Const HusbandNotesLblValue As String = "Husband Info"

#End Region

    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub

    Friend Overrides Sub Save()
        MyBase.Save("HI")
    End Sub

    ''' <summary>
    ''' Left empty because the husband has no fields beyond those MainParty holds.
    ''' </summary>
    Friend Overrides Sub SaveAdditionalAttribs()
        'nothing available for specific saving
    End Sub

    Friend Default Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim Value As String = Nothing

            Select Case FieldName
                Case "PorD"
                    Value = ""
                    ' With PlaintiffIs 1 the husband gets the plaintiff caption and with 2 the
                    ' defendant caption. Any other value yields an empty string, which is not
                    ' Nothing and so passes the check below.
                    If Manager_.GeneralInfoBO.PlaintiffIs = 1 Then
                        Value = Manager_.GeneralInfoBO.GetPlaintiffCaption
                    ElseIf Manager_.GeneralInfoBO.PlaintiffIs = 2 Then
                        Value = Manager_.GeneralInfoBO.GetDefendantCaption
                    End If
                Case "chkPlaintiff"
                    ' CStr of a Boolean gives "True" or "False".
                    Value = CStr(Manager_.GeneralInfoBO.PlaintiffIs = 1)
                Case Else
                    Value = MyBase.GetFieldData(SubObjName1, FieldName)
            End Select

            If Value Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
            Return Value
        End Get
    End Property

    Protected Overrides ReadOnly Property GetNotesLblValue() As String
        Get
            Return HusbandNotesLblValue
        End Get
    End Property


End Class
