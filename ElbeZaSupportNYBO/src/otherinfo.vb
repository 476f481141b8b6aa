' Specialises MainParty for a party other than the spouses. It adds an integer gender and a
' relationship string, and each marks the case dirty only when it changes. The parameterless Save
' always throws, so this record must be written through the overload that takes a component name,
' which hands off to MainParty's Save. SaveAdditionalAttribs adds Sex and Relation, and
' GetFieldData answers those two tags itself before deferring to MainParty.
Option Explicit On 
Option Strict On


Public Class OtherInfo
    Inherits MainParty

#Region " Private Constants "

    Private Const OtherNotesLblValue As String = "Other Info"

#End Region

#Region " Private Data Members "

    ''' <summary>
    ''' Raw integer that GetFieldData compares against Common.GenderType values; it starts at 0.
    ''' </summary>
    Private Gender_ As Integer = 0
    Private Relationship_ As String = ""

#End Region

    Public Sub New(ByVal Manager As CaseManager)
        MyBase.New(Manager)
    End Sub

#Region " Public Properties "

    Public Property Gender() As Integer
        Get
            Return Gender_
        End Get
        Set(ByVal Value As Integer)
            If Gender_ <> Value Then
                MarkDirty = True
                Gender_ = Value
            End If
        End Set
    End Property

    Public Property Relationship() As String
        Get
            Return Relationship_
        End Get
        Set(ByVal Value As String)
            If Relationship_ <> Value Then
                MarkDirty = True
                Relationship_ = Value
            End If
        End Set
    End Property

#End Region

#Region " Friend Methods "

    Friend Overrides Sub Save()
        Throw New Exception("Other info can not be saved." & ControlChars.NewLine & _
            "Please call Northwind Support at 800-555-0199.")
    End Sub

    Friend Overloads Sub Save(ByVal CompName As String)
        MyBase.Save(CompName)
    End Sub

    Friend Overrides Sub SaveAdditionalAttribs()
        With Manager_.TextWriter
            ' The raw Gender integer is saved here, whereas GetFieldData maps it to "1" or "2".
            .WriteAttributeString("Sex", CStr(Gender))
            .WriteAttributeString("Relation", Relationship)
        End With
    End Sub

    Friend Default Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim Value As String = Nothing

            Select Case FieldName
                Case "Sex"
                    ' Male maps to "1" and Female to "2". Any other Gender, such as the starting 0
                    ' unless that matches an enum value, gives an empty string, which still passes
                    ' the Nothing check.
                    Value = ""
                    If Gender = Common.GenderType.Male Then
                        Value = CStr(1)
                    End If
                    If Gender = Common.GenderType.Female Then
                        Value = CStr(2)
                    End If
                Case "Relation"
                    Value = Relationship
                Case Else
                    Value = MyBase.GetFieldData(SubObjName1, FieldName)
            End Select

            ' If MainParty also returns Nothing for the tag, it is rejected as invalid.
            If Value Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
            Return Value
        End Get
    End Property

    Protected Overrides ReadOnly Property GetNotesLblValue() As String
        Get
            Return OtherNotesLblValue
        End Get
    End Property
#End Region

End Class
