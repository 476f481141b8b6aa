' Carries up to four licence strings for a litigant's employment section and answers template tags
' for them. It also answers an employer phone tag using the plaintiff or defendant record. Setters
' mark the owning CaseManager dirty on change, and Save writes the four licences to one
' employmentinfo element. The default property picks the plaintiff or defendant side from the
' group attorney's AttorneyFor category.
Imports ElbeZa.CIS.Common

Public Class EmploymentInfo


#Region " Class Member Declarations "
    Private Manager_ As CaseManager
    Private Phone_ As String = ""
    Private License1_ As String = ""
    Private License2_ As String = ""
    Private License3_ As String = ""
    Private License4_ As String = ""
#End Region

#Region " Events "
    Public Event UserNeedRefresh()
#End Region

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Me.Manager_.MarkDirty = Value
        End Set
    End Property


    Public Property License1() As String
        Get
            Return License1_
        End Get
        Set(ByVal Value As String)
            ' Only a real change marks dirty. License1 to License4 are independent slots, so the
            ' same text may sit in more than one of them.
            If License1_ <> Value Then
                MarkDirty = True
                License1_ = Value
            End If
        End Set
    End Property

    Public Property License2() As String
        Get
            Return License2_
        End Get
        Set(ByVal Value As String)
            If License2_ <> Value Then
                MarkDirty = True
                License2_ = Value
            End If
        End Set
    End Property

    Public Property License3() As String
        Get
            Return License3_
        End Get
        Set(ByVal Value As String)
            If License3_ <> Value Then
                MarkDirty = True
                License3_ = Value
            End If
        End Set
    End Property

    Public Property License4() As String
        Get
            Return License4_
        End Get
        Set(ByVal Value As String)
            If License4_ <> Value Then
                MarkDirty = True
                License4_ = Value
            End If
        End Set
    End Property

    Public Sub Save()
        ' The four licence values are written; the caller must already have a parent element open
        ' on the manager's writer.
        With Me.Manager_.TextWriter
            .WriteStartElement("employmentinfo")
            .WriteAttributeString("license1", Me.License1)
            .WriteAttributeString("license2", Me.License2)
            .WriteAttributeString("license3", Me.License3)
            .WriteAttributeString("license4", Me.License4)
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Resolves a tag only when SubObjName2 is empty; SubObjName1 is not read.
    ''' </summary>
    Friend Default ReadOnly Property GetFieldData(ByVal SubObjName1 As String, ByVal SubObjName2 As String, ByVal FieldName As String) As String
        Get
            Dim Result As String = Nothing
            Select Case SubObjName2
                Case ""
                    Select Case FieldName
                        Case "Phone"
                            ' Phone comes from the first employer of the side the attorney
                            ' represents. PLAINTIFF or APPELLANT reads the plaintiff record, and
                            ' DEFENDANT or RESPONDENT reads the defendant record. Any other
                            ' AttorneyFor value leaves Result as Nothing, so "Phone" is then
                            ' reported as an invalid tag.
                            Select Case Me.Manager_.GroupAttorney.AttorneyFor
                                Case AttorneyCategory.PLAINTIFF, AttorneyCategory.APPELLANT
                                    Result = Me.Manager_.PlaintiffInfoBO.Employer1.Phone
                                Case AttorneyCategory.DEFENDANT, AttorneyCategory.RESPONDENT
                                    Result = Me.Manager_.DefendantInfoBO.Employer1.Phone
                            End Select
                        Case "License1"
                            Result = Me.License1
                        Case "License2"
                            Result = Me.License2
                        Case "License3"
                            Result = Me.License3
                        Case "License4"
                            Result = Me.License4
                    End Select
            End Select
            If Result Is Nothing Then
                Throw New System.Exception(FieldName + " Not a valid field tag.")
            End If
            Return Result
        End Get
    End Property


End Class
