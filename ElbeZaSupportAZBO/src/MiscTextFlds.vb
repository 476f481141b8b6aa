Imports System.Xml

''************************************************************
''' <summary>
''' Represents a set of String value type variable fields.
''' </summary>
''' <remarks>
''' Class Created by Code Excelrator on 01/01/2005 02:01 
''' </remarks>
''************************************************************
Public Class MiscTextFlds

#Region "Member Variables"

    ''Constants.
    Private Const MVNotesLblValue As String = "Misc Values"

    ''Data Members
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Text fields start as "" rather than Nothing, so GetFieldData and Save get empty text for
    ''' fields that were never set.
    ''' </summary>
    Private Fld1_ As String = ""
    Private Fld2_ As String = ""
    Private Fld3_ As String = ""
    Private Fld4_ As String = ""
    Private Fld5_ As String = ""
    Private Fld6_ As String = ""
    Private Fld7_ As String = ""
    Private Fld8_ As String = ""
    Private Fld9_ As String = ""
    Private Fld10_ As String = ""
    Private Notes_ As String = ""
#End Region

#Region "Constructors / Disposers"

    ''************************************************************
    ''' <summary>
    ''' Initializes a new instance of a Case.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Friend Sub New(ByVal Manager As CaseManager)
        ''Save Reference to the Parent.
        Manager_ = Manager

        ''Initialize Member Variables.
        ''Implemented as fields.
    End Sub

#End Region

#Region "Properties"

    ''************************************************************
    ''' <summary>
    ''' Mark Current Case as Modified.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fld1.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Field1() As String
        Get
            Return Fld1_
        End Get
        Set(ByVal Value As String)
            ' In Visual Basic, Nothing and "" compare as equal. Assigning Nothing to a field
            ' that holds "" is therefore not a change: the field keeps "" and the case is not
            ' marked.
            If Not Fld1_ = Value Then
                Me.MarkDirty = True
                Fld1_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fld2.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Field2() As String
        Get
            Return Fld2_
        End Get
        Set(ByVal Value As String)
            If Not Fld2_ = Value Then
                Me.MarkDirty = True
                Fld2_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fld3.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Field3() As String
        Get
            Return Fld3_
        End Get
        Set(ByVal Value As String)
            If Not Fld3_ = Value Then
                Me.MarkDirty = True
                Fld3_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fld4.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Field4() As String
        Get
            Return Fld4_
        End Get
        Set(ByVal Value As String)
            If Not Fld4_ = Value Then
                Me.MarkDirty = True
                Fld4_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fld5.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Field5() As String
        Get
            Return Fld5_
        End Get
        Set(ByVal Value As String)
            If Not Fld5_ = Value Then
                Me.MarkDirty = True
                Fld5_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fld6.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Field6() As String
        Get
            Return Fld6_
        End Get
        Set(ByVal Value As String)
            If Not Fld6_ = Value Then
                Me.MarkDirty = True
                Fld6_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fld7.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Field7() As String
        Get
            Return Fld7_
        End Get
        Set(ByVal Value As String)
            If Not Fld7_ = Value Then
                Me.MarkDirty = True
                Fld7_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fld8.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Field8() As String
        Get
            Return Fld8_
        End Get
        Set(ByVal Value As String)
            If Not Fld8_ = Value Then
                Me.MarkDirty = True
                Fld8_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fld9.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Field9() As String
        Get
            Return Fld9_
        End Get
        Set(ByVal Value As String)
            If Not Fld9_ = Value Then
                Me.MarkDirty = True
                Fld9_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fld10.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Field10() As String
        Get
            Return Fld10_
        End Get
        Set(ByVal Value As String)
            If Not Fld10_ = Value Then
                Me.MarkDirty = True
                Fld10_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Notes.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Public Property Notes() As String
        Get
            Return Notes_
        End Get
        Set(ByVal Value As String)
            If Not Notes_ = Value Then
                Me.MarkDirty = True
                Notes_ = Value
            End If
        End Set
    End Property

#Region "Misc Property"

    ''************************************************************
    ''' <summary>
    ''' Represents the Data stored in respective property.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            ''Return Text by case instruction for Fld1 to Fld10 Notes_Label.
            Select Case FieldName
                Case "Fld" & 1                  ' "Fld1"
                    GetFieldData = Field1
                Case "Fld" & 2                  ' "Fld2"
                    GetFieldData = Field2
                Case "Fld" & 3                  ' "Fld3"
                    GetFieldData = Field3
                Case "Fld" & 4                  ' "Fld4"
                    GetFieldData = Field4
                Case "Fld" & 5                  ' "Fld5"
                    GetFieldData = Field5
                Case "Fld" & 6                  ' "Fld6"
                    GetFieldData = Field6
                Case "Fld" & 7                  ' "Fld7"
                    GetFieldData = Field7
                Case "Fld" & 8                  ' "Fld8"
                    GetFieldData = Field8
                Case "Fld" & 9                  ' "Fld9"
                    GetFieldData = Field9
                Case "Fld" & 10                 ' "Fld10"
                    GetFieldData = Field10
                Case "Notes_Label"
                    ' The result is set to an empty string first, so a blank or all-space
                    ' Notes gives "" rather than Nothing. Without this line, the check below
                    ' would treat Notes_Label as an invalid tag.
                    GetFieldData = ""
                    ' The label is added only when the notes hold more than spaces, and the
                    ' notes are trimmed. For example, Notes "  call back " gives "Misc
                    ' Values", a CR LF line break, then "call back".
                    If Notes.Trim.Length > 0 Then _
                        GetFieldData = MVNotesLblValue & vbCrLf & Notes.Trim
            End Select

            ' Every Case branch assigns a value, so the result stays Nothing only when the tag
            ' matched no Case. That is what makes an unknown tag throw here.
            If GetFieldData Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
        End Get
    End Property

#End Region

#End Region

#Region "Methods"

    ''************************************************************
    ''' <summary>
    ''' Stores records into Case Xml file.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:01 
    ''' </remarks>
    ''************************************************************
    Friend Sub Save()
        With Manager_.TextWriter
            ' The writer must be at a point where a new element may start. The element is
            ' closed again before returning, so nothing else may be written into it.
            .WriteStartElement("MiscTexts")
            .WriteAttributeString("fld" & 1, Field1)
            .WriteAttributeString("fld" & 2, Field2)
            .WriteAttributeString("fld" & 3, Field3)
            .WriteAttributeString("fld" & 4, Field4)
            .WriteAttributeString("fld" & 5, Field5)
            .WriteAttributeString("fld" & 6, Field6)
            .WriteAttributeString("fld" & 7, Field7)
            .WriteAttributeString("fld" & 8, Field8)
            .WriteAttributeString("fld" & 9, Field9)
            .WriteAttributeString("fld" & 10, Field10)
            ' Notes are written untrimmed. Only the Notes_Label tag trims them.
            .WriteAttributeString("Notes", Notes)
            .WriteEndElement()
        End With
    End Sub
#End Region
End Class
