' Keeps ten free-text fields for a case and writes them out as one XML element. Each setter that
' changes a value flags the owning CaseManager as dirty. The default indexer resolves the form
' tags Fld1 to Fld10 to those values, and Save appends a MiscTexts element to the manager's shared
' XML writer. The manager given to the constructor must exist before any setter runs, because
' dirty-marking goes through it, and Save must run while that writer is open.
Option Strict On
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Xml
Imports ElbeZa.EncryptDecrypt
Imports ElbeZa.Data.DataServer
Imports ElbeZa.StringCompression
Imports ElbeZa.SupportNY.Utils.Common
Imports ElbeZa.FileSecurity

Public Class MiscTextFlds
    ''' <summary>
    ''' Owning case, which receives dirty flags and supplies the XML writer used by Save.
    ''' </summary>
    Dim Manager_ As CaseManager

    ''' <summary>
    ''' All ten backing fields start as empty strings and the setters turn Nothing into "", so none
    ''' of them is ever Nothing; GetFieldData relies on this to tell a valid tag from an unknown
    ''' one.
    ''' </summary>
    Dim Fld1_ As String = ""
    Dim Fld2_ As String = ""
    Dim Fld3_ As String = ""
    Dim Fld4_ As String = ""
    Dim Fld5_ As String = ""
    Dim Fld6_ As String = ""
    Dim Fld7_ As String = ""
    Dim Fld8_ As String = ""
    Dim Fld9_ As String = ""
    Dim Fld10_ As String = ""

    Friend Sub New(ByVal Manager As CaseManager)
        Manager_ = Manager
    End Sub

    ''' <summary>
    ''' Forwards to the manager's flag, so any change here marks the whole case dirty rather than
    ''' this object alone.
    ''' </summary>
    Private WriteOnly Property MarkDirty() As Boolean
        Set(ByVal Value As Boolean)
            Manager_.MarkDirty = Value
        End Set
    End Property
    Public Property Field1() As String
        Get
            Return Fld1_
        End Get
        Set(ByVal Value As String)
            ' VB string comparison treats Nothing as equal to "", so assigning Nothing to an empty
            ' field does nothing, while assigning Nothing over "abc" marks dirty and stores "".
            If Fld1_ <> Value Then
                MarkDirty = True
                Fld1_ = If(Value, "")
            End If
        End Set
    End Property
    Public Property Field2() As String
        Get
            Return Fld2_
        End Get
        Set(ByVal Value As String)
            If Fld2_ <> Value Then
                MarkDirty = True
                Fld2_ = If(Value, "")
            End If
        End Set
    End Property
    Public Property Field3() As String
        Get
            Return Fld3_
        End Get
        Set(ByVal Value As String)
            If Fld3_ <> Value Then
                MarkDirty = True
                Fld3_ = If(Value, "")
            End If
        End Set
    End Property
    Public Property Field4() As String
        Get
            Return Fld4_
        End Get
        Set(ByVal Value As String)
            If Fld4_ <> Value Then
                MarkDirty = True
                Fld4_ = If(Value, "")
            End If
        End Set
    End Property
    Public Property Field5() As String
        Get
            Return Fld5_
        End Get
        Set(ByVal Value As String)
            If Fld5_ <> Value Then
                MarkDirty = True
                Fld5_ = If(Value, "")
            End If
        End Set
    End Property
    Public Property Field6() As String
        Get
            Return Fld6_
        End Get
        Set(ByVal Value As String)
            If Fld6_ <> Value Then
                MarkDirty = True
                Fld6_ = If(Value, "")
            End If
        End Set
    End Property
    Public Property Field7() As String
        Get
            Return Fld7_
        End Get
        Set(ByVal Value As String)
            If Fld7_ <> Value Then
                MarkDirty = True
                Fld7_ = If(Value, "")
            End If
        End Set
    End Property
    Public Property Field8() As String
        Get
            Return Fld8_
        End Get
        Set(ByVal Value As String)
            If Fld8_ <> Value Then
                MarkDirty = True
                Fld8_ = If(Value, "")
            End If
        End Set
    End Property
    Public Property Field9() As String
        Get
            Return Fld9_
        End Get
        Set(ByVal Value As String)
            If Fld9_ <> Value Then
                MarkDirty = True
                Fld9_ = If(Value, "")
            End If
        End Set
    End Property
    Public Property Field10() As String
        Get
            Return Fld10_
        End Get
        Set(ByVal Value As String)
            If Fld10_ <> Value Then
                MarkDirty = True
                Fld10_ = If(Value, "")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps a form tag to a field value. "Fld" &amp; 1 concatenates to "Fld1", so the accepted tags
    ''' are Fld1 through Fld10. Because the fields are never Nothing, Value stays Nothing only when
    ''' no case matched, which triggers the exception below.
    ''' </summary>
    Default Friend ReadOnly Property GetFieldData(ByVal FieldName As String) As String
        Get
            'Get the form field using the field tag name... 
            Dim Value As String = Nothing
            Select Case FieldName
                Case "Fld" & 1
                    Value = Field1
                Case "Fld" & 2
                    Value = Field2
                Case "Fld" & 3
                    Value = Field3
                Case "Fld" & 4
                    Value = Field4
                Case "Fld" & 5
                    Value = Field5
                Case "Fld" & 6
                    Value = Field6
                Case "Fld" & 7
                    Value = Field7
                Case "Fld" & 8
                    Value = Field8
                Case "Fld" & 9
                    Value = Field9
                Case "Fld" & 10
                    Value = Field10
            End Select
            If Value Is Nothing Then
                Throw New Exception(FieldName & " Not an valid field tag.")
            Else
                Return Value
            End If
        End Get
    End Property

    Friend Sub Save()
        Dim wrXml As XmlTextWriter
        wrXml = Manager_.TextWriter
        ' Writes into whatever element the manager's writer has open, so the caller controls
        ' placement; the attribute names are lowercase fld1 to fld10, unlike the Fld tags read by
        ' GetFieldData.
        wrXml.WriteStartElement("MiscTexts")

        wrXml.WriteAttributeString("fld" & 1, Field1)
        wrXml.WriteAttributeString("fld" & 2, Field2)
        wrXml.WriteAttributeString("fld" & 3, Field3)
        wrXml.WriteAttributeString("fld" & 4, Field4)
        wrXml.WriteAttributeString("fld" & 5, Field5)
        wrXml.WriteAttributeString("fld" & 6, Field6)
        wrXml.WriteAttributeString("fld" & 7, Field7)
        wrXml.WriteAttributeString("fld" & 8, Field8)
        wrXml.WriteAttributeString("fld" & 9, Field9)
        wrXml.WriteAttributeString("fld" & 10, Field10)
        wrXml.WriteEndElement()
        ' Only the local reference is dropped; the writer stays open and owned by the manager for
        ' the elements that follow.
        wrXml = Nothing
    End Sub
End Class
