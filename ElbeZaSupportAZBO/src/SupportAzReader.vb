' Chooses the version-specific reader for a case file and passes the parsing on to it. LoadFile
' runs secureRead on the file with the key, parses it as XML to work out the format version,
' creates the matching reader through SetFileReaderVersion and lets that reader load the file.
' secureWrite is then run on the file in the Finally block. CreateNew picks the Version2100 reader
' without reading any file, and FileVer returns whichever reader was chosen last.
Imports System.Xml

Imports ElbeZa.SupportAZ.Common

Public Class SupportAzReader

    Private CaseManager_ As CaseManager
    Private FileVerBO_ As BaseEzSuppAZFile
    Private Message_ As String = ""

    Friend ReadOnly Property FileVer() As BaseEzSuppAZFile
        Get
            Return FileVerBO_
        End Get
    End Property


    Public ReadOnly Property Message() As String
        Get
            Return Message_
        End Get
    End Property

    Friend Sub New(ByVal CManager As CaseManager)
        CaseManager_ = CManager

    End Sub

    Friend Sub CreateNew()
        SetFileReaderVersion(EzSuppFileVersion.Version2100)
    End Sub
    Friend Sub LoadFile(ByVal FileName As String, ByVal KeyValue As String)
        ' Stays Version2100 when the root has a dfs child but no cis child.
        Dim Version As EzSuppFileVersion = EzSuppFileVersion.Version2100
        Dim sNode As XmlNode = Nothing
        Dim Node As XmlNode = Nothing
        Dim XMLDoc As XmlDocument = Nothing
        Dim Security As FileSecurity.Security = Nothing
        Dim Encrypted As Boolean = False

        Try
            ' A blank file name does nothing and leaves the current reader as it was.
            If FileName.Trim.Length > 0 Then
                Security = New FileSecurity.Security
                Security.secureRead(FileName.Trim, KeyValue)
                ' Set only after secureRead returns, so if secureRead throws, the Finally block
                ' skips secureWrite.
                Encrypted = True

                XMLDoc = New XmlDocument
                XMLDoc.Load(FileName.Trim)
                sNode = XMLDoc.SelectSingleNode("/valdalor")
                If sNode Is Nothing Then Throw New Exception("This is not a EzSupport-AZ file.")
                ' The root must be valdalor. A cis child supplies the docVersion attribute;
                ' without cis, a dfs child must be present and the default version is used.
                Node = sNode.SelectSingleNode("cis")
                If Node Is Nothing Then
                    Dim checkNode As XmlNode
                    checkNode = sNode.SelectSingleNode("dfs")
                    If checkNode Is Nothing Then Throw New _
                                            Exception("This is not a EzSupport-AZ file.")

                Else
                    ' The attribute text is converted to the enum's number; a number other than
                    ' the two known versions is rejected by SetFileReaderVersion.
                    Version = CType(Node.Attributes.GetNamedItem("docVersion").Value, EzSuppFileVersion)
                End If

                SetFileReaderVersion(Version)
                FileVerBO_.LoadFile(FileName.Trim)
            End If
        Catch ioEx As IO.IOException
            ' Any IO error, including a missing file, is reported with its own message.
            Throw New Exception(FileName & " could not be opened: " & ioEx.Message, ioEx)
        Catch ex As Exception
            ' Any other exception is rethrown as it is, keeping its stack trace.
            Throw
        Finally
            ' Runs even when parsing fails, so secureWrite is applied to every file that
            ' secureRead succeeded on.
            If Encrypted Then
                Security.secureWrite(FileName.Trim, KeyValue)
            End If
        End Try

    End Sub

    Private Sub SetFileReaderVersion(ByVal FileVersion As EzSuppFileVersion)

        ' Only the 2000 and 2100 formats have readers; any other value throws, and FileVerBO_ then
        ' keeps its previous reader.
        Select Case FileVersion
            Case EzSuppFileVersion.Version2000
                FileVerBO_ = New Ver2000(CaseManager_)
            Case EzSuppFileVersion.Version2100
                FileVerBO_ = New Ver2100(CaseManager_)
            Case Else
                Throw New Exception("Invalid File Version Number")
        End Select
    End Sub

End Class
