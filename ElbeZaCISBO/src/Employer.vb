' Adds a second phone number to the inherited party data and ties change tracking to the
' CaseManager given at construction. Setters flag the manager as dirty, name-change events are
' held back while it loads data, and Save and GetFieldData write and look up fields.
Option Strict On

Public Class Employer
    Inherits PartyBase

    Private Manager_ As CaseManager
    Private PHONE_2_ As String = ""


    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub
    Public Property Phone2() As String
        Get
            Return PHONE_2_
        End Get

        Set(ByVal Value As String)
            ' Comparing first means assigning an unchanged value leaves the manager's dirty flag
            ' alone.
            If PHONE_2_ <> Value Then
                MarkDirty = True
                PHONE_2_ = Value
            End If
        End Set
    End Property

    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' The flag is kept on the manager, so this party holds no dirty state of its own.
            Manager_.MarkDirty = Value
        End Set
    End Property


    Protected Overrides Sub OnName1Changed()
        If Not Manager_.LoadingData Then
            RaiseName1ChangedEvent()
        End If
    End Sub

    Protected Overrides Sub OnName2Changed()
        If Not Manager_.LoadingData Then
            RaiseName2ChangedEvent()
        End If
    End Sub


    Friend Sub Save(ByVal CompName As String)
        With Manager_.TextWriter
            .WriteStartElement(CompName)
            SaveAtributes(Manager_)
            With Manager_.TextWriter
                ' phone2 is written after the inherited attributes and before the element closes,
                ' so it lands on the same element.
                .WriteAttributeString("phone2", Phone2)
            End With
            .WriteEndElement()
        End With
    End Sub

    Default Friend Overloads Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal FieldName As String) As String
        Get
            Dim FieldData As String = Nothing
            Select Case FieldName
                Case "phone2" : FieldData = Phone2
                Case Else : FieldData = GetBaseFieldData(FieldName)
            End Select

            ' A tag resolved by neither this class nor GetBaseFieldData yields Nothing and throws;
            ' an empty phone2 is "" and passes.
            If FieldData Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
            Return FieldData
        End Get
    End Property


End Class
