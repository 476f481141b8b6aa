Option Explicit On
Imports ElbeZa.HUD.Common

''' <summary>
''' class to hold the attoney Address information for the 1099s print.
''' </summary>
Public Class Attoney
    Inherits grpParty
#Region " Private BO's Members "
    ''' <summary>
    ''' The owning purchase supplies the dirty flag, the loading state, the XML writer and the
    ''' loaded file type, so it must not be Nothing.
    ''' </summary>
    Private ParentBO_ As Purchase
    Private FileNum_, ParaName_, Notes_ As String

#End Region

#Region " Contructors "

    '**********************************************************************
    ' Purpose :	Initialize a new instance of Attoney Information class.
    '**********************************************************************
    Friend Sub New(ByVal Parent As Purchase)
        ' Text fields start empty rather than Nothing, because GetFieldData treats a Nothing
        ' result as an unknown tag and throws.
        FileNum_ = ""
        ParaName_ = ""
        Notes_ = ""
        ParentBO_ = Parent
    End Sub
#End Region

#Region " Public Properties "
    Public Property FileNum() As String
        Get
            Return FileNum_
        End Get
        Set(ByVal Value As String)
            ' The document is flagged as modified only when the value really differs, so
            ' assigning the same value again leaves it clean.
            If FileNum_ <> Value Then
                MarkDirty = True
                FileNum_ = Value
            End If
        End Set
    End Property


    Public Property Paralegal() As String
        Get
            Return ParaName_
        End Get
        Set(ByVal Value As String)
            If ParaName_ <> Value Then
                MarkDirty = True
                ParaName_ = Value
            End If
        End Set
    End Property


    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Notes_ <> Value Then
                MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

#End Region

#Region " Overriden Property Members "
    '**********************************************************************
    ' Purpose :  this property is overriden to be able to access
    '               the MainBO's attribute (MarkDirty)
    '               from the inside class (grpParty)
    ' Inputs  : Value: by default from the set of this property
    '**********************************************************************
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' This object keeps no dirty flag of its own; every change is recorded on the
            ' parent's manager.
            ParentBO_.Manager.MarkDirty = Value
        End Set
    End Property
#End Region

#Region " Overriden Methods Members "
    '**********************************************************************
    ' Purpose :  these method are overriden to do persist the same data
    '           on client's side as the group so the user won't see the difference
    '**********************************************************************
    Protected Overrides Sub OnName1Changed()
        ' Name change events are held back while the manager loads data, so reading a file
        ' does not fire notifications.
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName1ChangedEvent()
        End If
    End Sub
    Protected Overrides Sub OnName2Changed()
        If Not ParentBO_.Manager.LoadingData Then
            RaiseName2ChangedEvent()
        End If
    End Sub

#End Region

#Region " Public Function "
    '**************************************************************************
    ' Purpose:    this function is used to save the main data (properties) 
    '               of the attoney to the stream .
    ' Inputs:     ElementName
    '**************************************************************************
    Public Overrides Sub Save()
        ' This overload always throws; callers must use Save(ElementName).
        Throw New Exception("This function is not implemented.")
    End Sub

    Public Overloads Sub Save(ByVal ElementName As String)
        With ParentBO_.Manager.TextWriter
            ' The attributes from SaveAtributes and the file data are all written inside this
            ' one element before it is closed.
            .WriteStartElement(ElementName)
            SaveAtributes(ParentBO_)
            .WriteAttributeString("FileNum", FileNum)
            .WriteAttributeString("Paralegal", Paralegal)
            .WriteAttributeString("Notes", Notes)
            .WriteEndElement()
        End With
    End Sub
#End Region

#Region " Friend Function "
    Friend Overrides Default ReadOnly Property GetFieldData(ByVal LineName As String, ByVal FieldName As String, ByVal LoadType As Constants.DataType) As String
        Get
            Dim FieldData As String = Nothing

            ' Only line "L0" is known; any other line name leaves FieldData as Nothing and
            ' ends in the exception below.
            Select Case LineName
                Case "L0"
                    Select Case FieldName
                        Case "FileNum"
                            FieldData = FileNum
                        Case "Paralegal"
                            FieldData = Paralegal
                        Case "Notes"
                            FieldData = Notes

                        Case Else
                            ' Names not handled here go to the base lookup; a Nothing from it
                            ' is reported as an invalid tag.
                            FieldData = GetFldData(FieldName)

                    End Select
            End Select

            If FieldData Is Nothing Then
                Throw New Exception(LineName & "." & FieldName & " Not an valid field tag.")
            End If

            Return FieldData
        End Get
    End Property
#End Region

#Region " Public Overridables Methods "
    '**********************************************************************
    ' Purpose :	set Attoney Information data by contact.
    ' Inputs  :	Data: DataRow.
    ' Calls   : CopyData, GetMaxValue
    '**********************************************************************
    Public Overrides Sub CopyContactData(ByVal Data As System.Data.DataRow)
        ' CopyData runs first, so the company name set next is the value left in Name2.
        CopyData(Data)
        ' Appending "" turns a DBNull company name into an empty string before the Name_Max_Len
        ' limit is applied.
        Me.Name2 = GetMaxValue(CType(Data("CompanyName") & "", String), Name_Max_Len)
    End Sub

#End Region

#Region " Overridables Properties "

    ''' <summary>
    ''' it is used just for valid NULL fields.
    ''' </summary>
    Protected Overrides ReadOnly Property GetLoadedFileType() As Constants.FileType
        Get
            Return ParentBO_.LoadedFileType
        End Get
    End Property

#End Region

End Class 'Attoney
