Option Explicit On 

Imports System.Xml

''************************************************************
''' <summary>
''' Represents a set of numeric value type variable fields.
''' </summary>
''' <remarks>
''' Class Created by Code Excelrator on 01/01/2005 01:58 
''' </remarks>
''************************************************************
Public Class MiscNumberFlds

#Region "Member Variables"

    ''Data Members
    Private Manager_ As CaseManager
    ''' <summary>
    ''' These Doubles are never initialised explicitly, so a new instance reports 0 for every
    ''' field until one is set.
    ''' </summary>
    Private Fld1_, Fld2_, Fld3_, Fld4_, Fld5_ As Double
    Private Fld6_, Fld7_, Fld8_, Fld9_, Fld10_ As Double
#End Region

#Region "Constructors / Disposers"

    ''************************************************************
    ''' <summary>
    ''' Initializes a new instance of a Case.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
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
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            ' Every change in this object reaches the case only through this line. The manager
            ' passed to the constructor must therefore not be Nothing before any field is
            ' changed or Save is called.
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Field1.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Public Property Field1() As Double
        Get
            Return Fld1_
        End Get
        Set(ByVal Value As Double)
            ' The change test uses Double equality. Setting the value already held does not
            ' mark the case. A NaN never equals itself, so assigning NaN marks the case every
            ' time, even when NaN is already stored.
            If Not Fld1_ = Value Then
                ' MarkDirty runs before the value is stored. If Manager_ is Nothing, the
                ' setter throws and the field keeps its old value.
                Me.MarkDirty = True
                Fld1_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Field2.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Public Property Field2() As Double
        Get
            Return Fld2_
        End Get
        Set(ByVal Value As Double)
            If Not Fld2_ = Value Then
                Me.MarkDirty = True
                Fld2_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Field3.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Public Property Field3() As Double
        Get
            Return Fld3_
        End Get
        Set(ByVal Value As Double)
            If Not Fld3_ = Value Then
                Me.MarkDirty = True
                Fld3_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Field4.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Public Property Field4() As Double
        Get
            Return Fld4_
        End Get
        Set(ByVal Value As Double)
            If Not Fld4_ = Value Then
                Me.MarkDirty = True
                Fld4_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Field5.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Public Property Field5() As Double
        Get
            Return Fld5_
        End Get
        Set(ByVal Value As Double)
            If Not Fld5_ = Value Then
                Me.MarkDirty = True
                Fld5_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Field6.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Public Property Field6() As Double
        Get
            Return Fld6_
        End Get
        Set(ByVal Value As Double)
            If Not Fld6_ = Value Then
                Me.MarkDirty = True
                Fld6_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Field7.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Public Property Field7() As Double
        Get
            Return Fld7_
        End Get
        Set(ByVal Value As Double)
            If Not Fld7_ = Value Then
                Me.MarkDirty = True
                Fld7_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Field8.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Public Property Field8() As Double
        Get
            Return Fld8_
        End Get
        Set(ByVal Value As Double)
            If Not Fld8_ = Value Then
                Me.MarkDirty = True
                Fld8_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Field9.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Public Property Field9() As Double
        Get
            Return Fld9_
        End Get
        Set(ByVal Value As Double)
            If Not Fld9_ = Value Then
                Me.MarkDirty = True
                Fld9_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Field10.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Public Property Field10() As Double
        Get
            Return Fld10_
        End Get
        Set(ByVal Value As Double)
            If Not Fld10_ = Value Then
                Me.MarkDirty = True
                Fld10_ = Value
            End If
        End Set
    End Property

#Region "Misc Property"

    ''************************************************************
    ''' <summary>
    ''' Represents the Data stored in respective property.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            '' Return Text For the Fld1 to Fld10.
            'Returing text Represention 
            'of apropriate Property By Case Instruction.
            Select Case FieldName

                Case "Fld" & 1                  ' "Fld1"
                    ' Field1 is a Double returned from a String property, so Visual Basic
                    ' converts it implicitly with no number format. For example, 1234.5 comes
                    ' back as "1234.5", with no grouping and no fixed number of decimals.
                    Return Field1

                Case "Fld" & 2                  ' "Fld2"
                    Return Field2

                Case "Fld" & 3                  ' "Fld3"
                    Return Field3

                Case "Fld" & 4                  ' "Fld4"
                    Return Field4

                Case "Fld" & 5                  ' "Fld5"
                    Return Field5

                Case "Fld" & 6                  ' "Fld6"
                    Return Field6

                Case "Fld" & 7                  ' "Fld7"
                    Return Field7

                Case "Fld" & 8                  ' "Fld8"
                    Return Field8

                Case "Fld" & 9                  ' "Fld9"
                    Return Field9

                Case "Fld" & 10                 ' "Fld10"
                    Return Field10

                Case Else
                    ' An unknown tag throws, so a document template can only use "Fld1" to
                    ' "Fld10" against this object.
                    Throw New Exception(FieldName & " Not an valid field tag.")
            End Select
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
    ''' Comments Created by Code Excelrator on 01/01/2005 01:58 
    ''' </remarks>
    ''************************************************************
    Friend Sub Save()
        With Manager_.TextWriter
            ' Attribute names here are lowercase "fld1" to "fld10", while GetFieldData answers
            ' to "Fld1" to "Fld10". The file names and the document tags are two separate
            ' sets.
            .WriteStartElement("MiscNumbers")
            ' The Double is converted to text with the same implicit conversion as
            ' GetFieldData. The attribute therefore holds the plain number, for example "0"
            ' for a field never set.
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
            .WriteEndElement()
        End With
    End Sub

#End Region

End Class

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
            .WriteAttributeString("notes", Notes)
            .WriteEndElement()
        End With
    End Sub
#End Region
End Class

''************************************************************
''' <summary>
''' OtherParty is an Object which represent the Other Party 
''' present in Case.
''' </summary>
''' <remarks>
''' Class Created by Code Excelrator on 01/01/2005 02:10 
''' </remarks>
''************************************************************
Public Class OtherParty : Inherits PartyBase

#Region " Member Variables "

    ''Data Members
    Private Manager_ As CaseManager
    Private MI_ As String = ""
    Private Role_ As String = ""
#End Region

#Region "Constructors / Disposers"

    ''************************************************************
    ''' <summary>
    ''' Initializes a new instance of a Case.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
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
    ''' Middle Initial.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Public Property MiddleInitial() As String
        Get
            Return MI_
        End Get
        Set(ByVal Value As String)
            If Not MI_ = Value Then
                Me.MarkDirty = True
                MI_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Role.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Public Property Role() As String
        Get
            Return Role_
        End Get
        Set(ByVal Value As String)
            If Not Role_ = Value Then
                Me.MarkDirty = True
                Role_ = Value
            End If
        End Set
    End Property

#Region "PartyBase Implementation"

    ''************************************************************
    ''' <summary>
    ''' Mark Current Case as Modified.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Protected Overrides WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

#End Region

#End Region

#Region "Methods"

#Region "PartyBase Implementation"

    ''************************************************************
    ''' <summary>
    ''' Raises the Name1 changed event unless data is being loaded.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Protected Overrides Sub OnName1Changed()
        ' Only the event is held back while the manager is loading. The Name1 setter has
        ' already called MarkDirty by this point, so a name set during loading still marks the
        ' case as modified.
        If Not Manager_.LoadingData Then
            Me.RaiseName1ChangedEvent()
        End If
    End Sub

    ''************************************************************
    ''' <summary>
    ''' Raises the Name2 changed event unless data is being loaded.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Protected Overrides Sub OnName2Changed()
        ' Same rule as for Name1: the Name2Changed event is skipped while LoadingData is true,
        ' but the case has already been marked as modified.
        If Not Manager_.LoadingData Then
            Me.RaiseName2ChangedEvent()
        End If
    End Sub
#End Region

    ''************************************************************
    ''' <summary>
    ''' Stores the Other Party into Case Xml file.
    ''' </summary>
    ''' <param name="CompName">
    ''' </param>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Friend Sub Save(ByVal CompName As String)
        With Manager_.TextWriter
            ' The element name comes from the caller, so the same class can be saved under
            ' different element names within one case file.
            .WriteStartElement(CompName)
            ' The shared attributes must come straight after WriteStartElement, before
            ' anything else is written. The "mi" and "role" names must stay distinct from the
            ' names SaveAtributes writes, or the element would carry the same attribute twice.
            Me.SaveAtributes(Manager_)
            .WriteAttributeString("mi", MiddleInitial)
            .WriteAttributeString("role", Role)
            .WriteEndElement()
        End With
    End Sub

#End Region

#Region "PartyBase Implementation"

    ''************************************************************
    ''' <summary>
    ''' Returns the text of the given field for the
    ''' <see cref="OtherParty">Other Party</see>.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:10 
    ''' </remarks>
    ''************************************************************
    Default Friend Overrides ReadOnly Property GetFieldData(ByVal SubObjName1 As String, _
                ByVal FieldName As String) As String
        Get
            ''Return Text For the Name, VNameAddress, 
            ''HNameAddress, FileNum and role.
            'Returing text Represention 
            'of apropriate Property By Case Instruction.
            Select Case FieldName
                Case "Name"
                    ' This Case comes before the base lookup. For OtherParty, "Name" therefore
                    ' gives the name built by Common.GetFullName, not the bare Name1 that
                    ' GetBaseFieldData would return for that tag.
                    GetFieldData = Common.GetFullName(Name1, MiddleInitial, Name2)

                Case "VNameAddress"
                    ' The firm name is empty, so the result is Name1 followed by the address
                    ' text. The address goes on a new line, per the separator rule in
                    ' GetFirmAttNameAddress.
                    GetFieldData = GetFirmAttNameAddress(Name1, "", _
                            Common.AddressCombinedType.NamePlusVAddress)

                Case "HNameAddress"
                    ' Same as VNameAddress, but the parts are joined with ", " so the result
                    ' stays on one line.
                    GetFieldData = GetFirmAttNameAddress(Name1, "", _
                            Common.AddressCombinedType.NamePlusHAddress)

                Case "FileNum"
                    ' The "FileNum" tag returns the MiddleInitial value, which is the same
                    ' value Save writes as the "mi" attribute.
                    GetFieldData = MiddleInitial

                Case "role"
                    GetFieldData = Role

                Case Else
                    ' Every tag not handled above falls through to the tags shared by all
                    ' parties.
                    GetFieldData = GetBaseFieldData(FieldName)

            End Select

            ' GetBaseFieldData returns Nothing for any tag it does not list. An unknown tag
            ' therefore reaches this check and throws instead of returning an empty string.
            If GetFieldData Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            End If
        End Get
    End Property

#End Region

End Class

''************************************************************
''' <summary>
''' Base class of a party present in Case.
''' </summary>
''' <remarks>
''' Class Created by Code Excelrator on 01/01/2005 02:12 
''' </remarks>
''************************************************************
Public MustInherit Class PartyBase

#Region "Member Variables"

    ''Events.
    Friend Event Name1Changed(ByVal NewName As String)
    ''' <summary>
    ''' The events are Friend, so handlers can only be attached from within this assembly.
    ''' </summary>
    Friend Event Name2Changed(ByVal NewName As String)

    ''Data Members
    Private Name1_ As String = ""
    Private Name2_ As String = ""
    Private Ph_No_ As String = ""
    Private Fax_No_ As String = ""
    Private Cell_No_ As String = ""
    Private Email_ As String = ""
    ''' <summary>
    ''' The Address is created in the field initialiser, which runs during the base constructor,
    ''' before the derived constructor stores its Manager_. The DataChanged handler calls the
    ''' derived MarkDirty, which needs that Manager_.
    ''' </summary>
    Private WithEvents AddressBO_ As New Address()
#End Region

#Region "Getter Setter"

    ''************************************************************
    ''' <summary>
    ''' Marks the Case as modified when the address changes.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        ' Address edits do not pass through the party's own setters. This handler is what
        ' marks the case as modified when they change.
        Me.MarkDirty = True
    End Sub

    ''************************************************************
    ''' <summary>
    ''' Name1.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Name1() As String
        Get
            Return Name1_
        End Get
        Set(ByVal Value As String)
            If Not Name1_ = Value Then
                Me.MarkDirty = True
                Name1_ = Value
                ' Name1_ is stored before OnName1Changed runs, because RaiseName1ChangedEvent
                ' passes the current Name1 property. With the lines swapped, handlers would
                ' see the previous name.
                Me.OnName1Changed()
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Name2.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Name2() As String
        Get
            Return Name2_
        End Get
        Set(ByVal Value As String)
            If Not Name2_ = Value Then
                Me.MarkDirty = True
                Name2_ = Value
                ' Name2_ is stored before OnName2Changed runs, and RaiseName2ChangedEvent
                ' reads the Name2 property. Handlers therefore receive the new name. If the
                ' store moved below the call, they would receive the old one.
                Me.OnName2Changed()
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Phone.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Phone() As String
        Get
            Return Ph_No_
        End Get
        Set(ByVal Value As String)
            If Not Ph_No_ = Value Then
                Me.MarkDirty = True
                Ph_No_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Fax.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Fax() As String
        Get
            Return Fax_No_
        End Get
        Set(ByVal Value As String)
            If Not Fax_No_ = Value Then
                Me.MarkDirty = True
                Fax_No_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Cell.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Cell() As String
        Get
            Return Cell_No_
        End Get
        Set(ByVal Value As String)
            If Not Cell_No_ = Value Then
                Me.MarkDirty = True
                Cell_No_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Email.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Property Email() As String
        Get
            Return Email_
        End Get
        Set(ByVal Value As String)
            If Not Email_ = Value Then
                Me.MarkDirty = True
                Email_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Address.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public ReadOnly Property Address() As Address
        Get
            ' The property is read-only, so the Address instance cannot be replaced. That
            ' keeps the WithEvents handler attached to the one Address whose changes mark the
            ' case. Edits go through the Address members.
            Return AddressBO_
        End Get
    End Property

#End Region

#Region "Methods"

    ''************************************************************
    ''' <summary>
    ''' Initializes a new instance of a party.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Derived classes supply the tag lookup, the route to their manager for marking changes,
    ''' and whether name events fire. PartyBase itself holds no manager reference.
    ''' </summary>
    Default Friend MustOverride ReadOnly Property GetFieldData(ByVal SubObjName1 As String, _
                ByVal FieldName As String) As String
    ''' <summary>
    ''' Every property setter here calls this, so a derived class must forward it to a manager
    ''' that is not Nothing.
    ''' </summary>
    Protected MustOverride WriteOnly Property MarkDirty() As Boolean
    Protected MustOverride Sub OnName1Changed()
    Protected MustOverride Sub OnName2Changed()

    ''************************************************************
    ''' <summary>
    ''' Raises the Name1 changed event.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Protected Sub RaiseName1ChangedEvent()
        ' This is called from the Name1 setter only after Name1_ holds the new value, so the
        ' argument is the new name.
        RaiseEvent Name1Changed(Name1)
    End Sub

    ''************************************************************
    ''' <summary>
    ''' Raises the Name2 changed event.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Protected Sub RaiseName2ChangedEvent()
        RaiseEvent Name2Changed(Name2)
    End Sub

    ''************************************************************
    ''' <summary>
    ''' Writes the common party attributes into Case Xml file.
    ''' </summary>
    ''' <param name="Manager">
    ''' </param>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Protected Sub SaveAtributes(ByVal Manager As CaseManager)
        ' The manager is passed in because PartyBase keeps no reference to it. This method
        ' writes only attributes, so the caller must have just opened the element and must not
        ' have written any content into it yet.
        With Manager.TextWriter
            .WriteAttributeString("name1", Name1)
            .WriteAttributeString("name2", Name2)
            .WriteAttributeString("address1", Address.Address1)
            .WriteAttributeString("address2", Address.Address2)
            .WriteAttributeString("city", Address.City)
            .WriteAttributeString("state", Address.State)
            ' The raw Zip is written here. The "zip" tag in GetBaseFieldData returns it
            ' through Address.GetFormattedZip instead.
            .WriteAttributeString("zip", Address.Zip)
            .WriteAttributeString("phone", Phone)
            .WriteAttributeString("fax", Fax)
            ' The attribute is "cellnum" but the document tag for the same value is
            ' "cellphone". File names and tag names are kept separately.
            .WriteAttributeString("cellnum", Cell)
            .WriteAttributeString("email", Email)
        End With
    End Sub

#End Region

#Region "PartyBase Implementation"

    ''************************************************************
    ''' <summary>
    ''' Returns the text of the given common party field.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Protected ReadOnly Property GetBaseFieldData(ByVal FieldName As String) As String
        Get
            ''Returing text Represention of apropriate Property By Case Instruction.
            Select Case FieldName
                ' This Select has no Case Else, so a tag not listed here returns Nothing.
                ' Derived GetFieldData implementations rely on that Nothing to detect unknown
                ' tags. Several tags are aliases for the same value, such as "Name1" and
                ' "Name", or "address1" and "Address".
                Case "Name1", "Name"
                    Return Name1

                Case "Name2"
                    Return Name2

                Case "FullAddress", _
                    "VAddress"
                    Return Address(Common.AddressCombinedType.NamePlusVAddress)

                Case "HAddress"
                    Return Address(Common.AddressCombinedType.NamePlusHAddress)

                Case "address1", "Address"
                    Return Address.Address1

                Case "address2"
                    Return Address.Address2

                Case "city", "City"
                    Return Address.City

                Case "state", "State"
                    Return Address.State

                Case "zip", "Zip"
                    ' Documents get the formatted zip, while the saved file keeps the raw
                    ' value.
                    Return Address.GetFormattedZip(Address.Zip)

                Case "phone"
                    Return Phone

                Case "fax"
                    Return Fax

                Case "cellphone"
                    Return Cell

                Case "email"
                    Return Email

                Case "PhoneFax"
                    ' Phone and fax are combined into one text by Common.GetCombinedPhoneFax.
                    Return Common.GetCombinedPhoneFax(Phone, Fax)
            End Select
        End Get
    End Property

    ''************************************************************
    ''' <summary>
    ''' Returns the name, firm and address combined in the given way.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:12 
    ''' </remarks>
    ''************************************************************
    Protected ReadOnly Property GetFirmAttNameAddress(ByVal AttName As String, ByVal FirmName As String, _
                ByVal CombinedType As Common.AddressCombinedType) As String
        Get
            ''Representation of apropriate String.
            Dim tag As String = AttName

            ''If Firm Name Tag is available then add it with apropriate Decorators.
            If FirmName.Trim.Length > 0 Then
                ' The separator is added only when there is already some text before it.
                ' NamePlusHAddress joins parts with ", " and any other type joins them with a
                ' CR LF line break.
                If tag.Trim.Length > 0 Then
                    If (CombinedType = Common.AddressCombinedType.NamePlusHAddress) Then
                        tag += ", "
                    Else
                        tag += vbCrLf
                    End If
                End If
                ' A firm name is placed between the name and the address. Callers in
                ' OtherParty always pass an empty firm name, so for them this branch never
                ' runs.
                tag += FirmName
            End If

            ''Appends the address.
            Dim adrss As String = Address(CombinedType)
            ' The Trim calls only decide whether a part counts as present and where separators
            ' go. The parts themselves are appended untrimmed. With name "N" and address text
            ' "A", the H type gives "N, A" and the V type gives "N", CR LF, "A". With a blank
            ' name the result is just "A".
            If adrss.Trim.Length > 0 Then
                ''Apply Decorators for the address.
                If tag.Trim.Length > 0 Then
                    If (CombinedType = Common.AddressCombinedType.NamePlusHAddress) Then
                        tag += ", "
                    Else
                        tag += vbCrLf
                    End If
                End If

                ''Append address.
                tag += adrss
            End If

            ''Returns the Representation of apropriate String.
            Return tag
        End Get
    End Property

#End Region

End Class

''************************************************************
''' <summary>
''' Represents a named party with an address.
''' </summary>
''' <remarks>
''' Class Created by Code Excelrator on 01/01/2005 02:16 
''' </remarks>
''************************************************************
Public Class PartyInfo

#Region "Member Variables"

    ''Data Members
    Private Manager_ As CaseManager
    ''' <summary>
    ''' Declared without New. The constructor assigns it after Manager_ is saved, and that
    ''' assignment is what attaches the DataChanged handler.
    ''' </summary>
    Private WithEvents AddressBO_ As Address
    Private Name_ As String = ""
#End Region

#Region "Constructors / Disposers"

    ''************************************************************
    ''' <summary>
    ''' Initializes a new instance of a party.
    ''' </summary>
    ''' <param name="Parent">
    ''' </param>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:16 
    ''' </remarks>
    ''************************************************************
    Friend Sub New(ByVal Parent As CaseManager)
        ''Save Reference to the Parent.
        Manager_ = Parent

        ''Initialize Child Objects.
        AddressBO_ = New Address
    End Sub

#End Region

#Region "Getter Setter"

    ''************************************************************
    ''' <summary>
    ''' Marks the Case as modified when the address changes.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:16 
    ''' </remarks>
    ''************************************************************
    Private Sub AddressBO__DataChanged() Handles AddressBO_.DataChanged
        ' Address edits bypass the Name setter. This handler is what makes them mark the case
        ' as modified.
        Me.MarkDirty = True
    End Sub

    ''************************************************************
    ''' <summary>
    ''' Mark Current Case as Modified.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:16 
    ''' </remarks>
    ''************************************************************
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Name.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:16 
    ''' </remarks>
    ''************************************************************
    Public Property Name() As String
        Get
            Return Name_
        End Get
        Set(ByVal Value As String)
            If Not Name_ = Value Then
                Me.MarkDirty = True
                Name_ = Value
            End If
        End Set
    End Property

    ''************************************************************
    ''' <summary>
    ''' Address.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:16 
    ''' </remarks>
    ''************************************************************
    Public ReadOnly Property Address() As Address
        Get
            Return AddressBO_
        End Get
    End Property

#End Region

#Region "Methods"

    ''************************************************************
    ''' <summary>
    ''' Stores the party into Case Xml file.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:16 
    ''' </remarks>
    ''************************************************************
    Public Sub Save(ByVal compName As String)
        ' Only the name, street, city, state and raw zip are written, under the element name
        ' the caller supplies.
        With Manager_.TextWriter
            .WriteStartElement(compName)
            .WriteAttributeString("name", Name)
            ' The "street" attribute holds Address1. The document tag for the same value is
            ' "Address".
            .WriteAttributeString("street", Address.Address1)
            .WriteAttributeString("city", Address.City)
            .WriteAttributeString("state", Address.State)
            .WriteAttributeString("zip", Address.Zip)
            .WriteEndElement()
        End With
    End Sub

    ''************************************************************
    ''' <summary>
    ''' Returns Field Data of given type.
    ''' </summary>
    ''' <remarks>
    ''' Comments Created by Code Excelrator on 01/01/2005 02:16 
    ''' </remarks>
    ''************************************************************
    Default Friend ReadOnly Property GetFieldData(ByVal SubObjName As String, _
                ByVal FieldName As String) As String
        Get
            ''Returns Text presentation.
            'Returing text Represention of apropriate Property By Case Instruction.
            Select Case FieldName
                Case "Name"                 ' "Name"
                    GetFieldData = Name

                Case "Address"              ' "Address"
                    GetFieldData = Address.Address1

                Case "City"                 ' "City"
                    GetFieldData = Address.City

                Case "State"                ' "State"
                    GetFieldData = Address.State

                Case "Zip"                  ' "Zip"
                    GetFieldData = Address.GetFormattedZip(Address.Zip)

                Case "FullAddress"          ' "FullAddress"
                    ' The same "FullAddress" tag means different layouts in different classes.
                    ' Here it uses the H combination, while PartyBase maps "FullAddress" to
                    ' the V combination.
                    GetFieldData = Address(Common.AddressCombinedType.NamePlusHAddress)
            End Select

            ' Name_ starts as "", so a known tag normally returns text. Only a tag matching no
            ' Case leaves the result Nothing and throws.
            If GetFieldData Is Nothing Then
                Throw New Exception(FieldName & " Not a valid field tag.")
            End If
        End Get
    End Property

#End Region


End Class
