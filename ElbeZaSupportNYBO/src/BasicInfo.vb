' Keeps a worksheet's default flag and makes sure that marking one worksheet as default clears the
' flag on every other worksheet in the case manager's list. Clearing goes through the other
' worksheet's own IsDefault setter, wrapped by its InternallCall flag, because that setter ignores
' a False value unless InternallCall is set. SaveData writes the flag into the manager's shared
' XML writer.
Imports System.Xml

Public Class BasicInfo
    Implements ISpousalWSXML
    Public Event DefaultWSChanged(ByVal Value As Boolean)
#Region "member_variables"
    Private Manager_ As CaseManager
    Private ParentBO_ As SpousalWS

    Private IsDefault_ As Boolean = False
    Private InternallCall_ As Boolean = False
#End Region

#Region "constructor"
    ''' <summary>
    ''' Parent supplies the WorksheetID used to skip this worksheet when the others are cleared.
    ''' </summary>
    Friend Sub New(ByVal Manager As CaseManager, ByVal Parent As SpousalWS)
        Manager_ = Manager
        ParentBO_ = Parent
    End Sub

#End Region

#Region "Private Method/Property"

    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the IsDefault setter, this neither marks the case dirty nor raises DefaultWSChanged.
    ''' </summary>
    Friend Sub MarkAsDefaultWorkSheet()
        ClearDefaultWorksheet()
        IsDefault_ = True
    End Sub

#End Region
#Region "Public Method/Property"

    Public Property IsDefault() As Boolean
        Get
            Return IsDefault_
        End Get
        Set(ByVal Value As Boolean)
            ' An outside caller can only turn the flag on; a False from outside leaves it True,
            ' yet DefaultWSChanged still fires with the unchanged value.
            If IsDefault_ <> Value Then

                If Value Then
                    MarkDirty = True
                    ClearDefaultWorksheet()
                    IsDefault_ = Value
                ElseIf (InternallCall_) Then
                    MarkDirty = True
                    IsDefault_ = Value
                End If
                RaiseEvent DefaultWSChanged(IsDefault_)
            End If
        End Set
    End Property

    Public Property InternallCall() As Boolean
        Get
            Return InternallCall_
        End Get
        Set(ByVal Value As Boolean)
            If InternallCall_ <> Value Then
                MarkDirty = True
                InternallCall_ = Value
            End If
        End Set
    End Property

    Friend Sub ImportData(ByVal BasicInfoBO As BasicInfo)

    End Sub

    Friend Sub ClearDefaultWorksheet()
        If Manager_.SpousalWorksheets IsNot Nothing AndAlso Manager_.SpousalWorksheets.WorksheetsList IsNot Nothing Then

            For Each SpousalWSBO As SpousalWS In Manager_.SpousalWorksheets.WorksheetsList
                With SpousalWSBO
                    ' Comparing by WorksheetID skips the parent worksheet, so the new default is
                    ' never cleared by its own call.
                    If .WorksheetID <> ParentBO_.WorksheetID Then
                        If (.BasicInfo.IsDefault) Then
                            .BasicInfo.InternallCall = True
                            .BasicInfo.IsDefault = False
                            .BasicInfo.InternallCall = False
                        End If
                    End If
                End With
            Next
        End If

    End Sub


    Public Sub SaveData() Implements ISpousalWSXML.SaveData
        Dim xmlWriter As XmlTextWriter
        xmlWriter = Manager_.TextWriter
        xmlWriter.WriteStartElement("worksheetBasicInfo")
        ' The Boolean is converted to the text True or False for the attribute.
        xmlWriter.WriteAttributeString("Default", IsDefault)

        xmlWriter.WriteEndElement()
        xmlWriter = Nothing
    End Sub


#End Region
End Class
