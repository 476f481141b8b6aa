' Holds three free-text details of a provider: its name, policy number and group number. Edits are
' reported to the CaseManager as dirty marks. Each setter stores the value and marks the case
' dirty only when the new text differs, so assigning the same value again leaves the case clean.
' The data leaves the object in two ways: as attributes of one XML element when saving, and by
' field tag through the default GetFieldData property.
Option Strict On
Option Explicit On
Imports System.Xml

Public Class ProviderInfo

#Region "Initialize Object and Member variables"
    Protected Manager_ As CaseManager
    Friend Sub New(ByVal Manager As CaseManager)
        MyBase.New()
        Manager_ = Manager
    End Sub
    Private Name_ As String = ""
    Private PolicyNum_ As String = ""
    Private GroupNum_ As String = ""

    Public Event RefreshTotal As EventHandler
#End Region

#Region "Properties to get values from object variables"
    Public Property Name() As String
        Get
            Name = Name_
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing and "" as equal. Assigning Nothing while the
            ' name is "" is therefore ignored and does not mark the case dirty.
            If Name_ <> Value Then
                MarkDirty = True
                Name_ = Value
            End If
        End Set
    End Property


    Public Property PolicyNum() As String
        Get
            PolicyNum = PolicyNum_
        End Get
        Set(ByVal Value As String)
            If PolicyNum_ <> Value Then
                MarkDirty = True
                PolicyNum_ = Value
            End If
        End Set
    End Property

    Public Property GroupNum() As String
        Get
            GroupNum = GroupNum_
        End Get
        Set(ByVal Value As String)
            If GroupNum_ <> Value Then
                MarkDirty = True
                GroupNum_ = Value
            End If
        End Set
    End Property

#End Region

#Region "Saves value of ProviderInfo Object"
    ''' <summary>
    ''' There is no check for a missing manager here. Any assignment that changes a property throws
    ''' if Manager_ is Nothing.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    Public Overridable Sub SaveCompElement(ByVal compName As String)

        Dim TextWriter As XmlTextWriter
        TextWriter = Manager_.TextWriter

        TextWriter.WriteStartElement(compName)

        ' The attribute names are name, policyNum and groupNum, while GetFieldData accepts the
        ' tags Name, PolicyNo and GroupNo. The two sets must be kept apart when renaming.
        TextWriter.WriteAttributeString("name", Name)
        TextWriter.WriteAttributeString("policyNum", PolicyNum)
        TextWriter.WriteAttributeString("groupNum", GroupNum)


        TextWriter.WriteEndElement()
        TextWriter = Nothing

    End Sub
#End Region
    ''' <summary>
    ''' The result depends on FieldName matching one of three exact tags. Any other tag leaves the
    ''' result Nothing, and the check below then throws.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, ByVal FieldName As String) As String
        Get
            GetFieldData = Nothing

            Select Case FieldName
                Case "Name"
                    GetFieldData = Name
                Case "PolicyNo"
                    GetFieldData = PolicyNum
                Case "GroupNo"
                    GetFieldData = GroupNum
            End Select

            If GetFieldData Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
        End Get
    End Property

End Class
