' Opens a case file in the valdalor XML layout, picks the version-specific BO.BaseCISFile reader
' from the docVersion on its cis node, and has that reader load the file. Each reader is built
' with the shared CaseManager. LoadFile also looks for an exported income, asset-liability or
' expenses section. When that section was exported by CDF with a known version, LoadFile imports
' it through ImportVer200 or ImportVer300 and then deletes the sections through the reader.
' GetFileVersion only reports the version, both calls run secureRead on the path before parsing
' and secureWrite afterwards, and CreateNew just prepares a ver2800 reader.
Imports ElbeZa.FileSecurity

Public Class CISReader

#Region " Variable Declaration "

    Private CaseManager_ As BO.CaseManager
    Private FileVerBO_ As BO.BaseCISFile
    Private Message_ As String = ""

#End Region

#Region " Property Procedures "

    ''' <summary>
    ''' Nothing until CreateNew or a non-blank LoadFile has chosen a reader, and each such call
    ''' replaces it with a new one.
    ''' </summary>
    Friend ReadOnly Property FileVer() As BO.BaseCISFile
        Get
            Return FileVerBO_
        End Get

    End Property

    ''' <summary>
    ''' Empty after a successful load, or a warning when an exported section carried an unknown
    ''' version; a blank file name leaves the previous text in place.
    ''' </summary>
    Public ReadOnly Property Message() As String
        Get

            Return Message_

        End Get

    End Property

#End Region

#Region " Constructor Procedure "

    Friend Sub New(ByVal CManager As BO.CaseManager)

        CaseManager_ = CManager

    End Sub


#End Region

#Region " CreateNew Procedure "

    ''' <summary>
    ''' A new case uses the ver2800 reader and reads no file.
    ''' </summary>
    Friend Sub CreateNew()

        SetFileReaderVersion(Common.CISFileVersion.ver2800)

    End Sub

#End Region

#Region " Load File Procedure "

    ''' <summary>
    ''' A blank or whitespace-only name does nothing: no file is touched, no reader is chosen and
    ''' the withholding calculation is skipped.
    ''' </summary>
    Friend Sub LoadFile(ByVal FileName As String, ByVal KeyValue As String)
        ' A file with a dfs node but no cis node keeps this ver2800 default.
        Dim FileVer As Common.CISFileVersion = Common.CISFileVersion.ver2800
        Dim CISVerNode As Xml.XmlNode = Nothing
        Dim ValdaLorNode As Xml.XmlNode = Nothing
        Dim doc As Xml.XmlDocument = Nothing
        Dim objSecurity As Security = Nothing
        Dim IsClosed As Boolean = False

        Try
            If FileName.Trim.Length > 0 Then
                objSecurity = New Security()

                ' secureRead runs on the path before XmlDocument parses it, and IsClosed records
                ' that it returned, so Finally calls secureWrite with the same key even when a
                ' later step throws.
                objSecurity.secureRead(FileName.Trim(), KeyValue)
                IsClosed = True

                doc = New Xml.XmlDocument
                ' A null resolver keeps the loader from fetching external DTDs or entities that
                ' the file references.
                doc.XmlResolver = Nothing
                doc.Load(FileName.Trim)
                ValdaLorNode = doc.SelectSingleNode("/valdalor")

                If ValdaLorNode Is Nothing Then
                    Throw New Exception("This is not a XML Format CIS file")
                End If

                CISVerNode = ValdaLorNode.SelectSingleNode("cis")

                If CISVerNode Is Nothing Then
                    Dim DFSVerNode As Xml.XmlNode = ValdaLorNode.SelectSingleNode("dfs")
                    If DFSVerNode Is Nothing Then
                        Throw New Exception("This is not a XML Format CIS file")
                    End If
                Else
                    ' The docVersion text goes through CType to the enum, so a missing attribute
                    ' or text that does not convert throws; a converted value matching no case is
                    ' rejected by SetFileReaderVersion.
                    FileVer = CType(CISVerNode.Attributes.GetNamedItem("docVersion").Value, Common.CISFileVersion)
                End If
                ' The reader must be chosen before FileVerBO_.LoadFile, which reads the file again
                ' by its path.
                SetFileReaderVersion(FileVer)
                FileVerBO_.LoadFile(FileName.Trim)
                Message_ = ""
                ' The first of ExportIncome, ExportAL and ExportExpenses that is found supplies
                ' the docVersion and ExportedBy used for the import decision.
                Dim ExportChildSupportNodeIncome As Xml.XmlNode = ValdaLorNode.SelectSingleNode("ExportIncome")
                Dim ChildSupportVer As Common.ExportedByType
                Dim Version As ElbeZa.CDF.Enum.CDFEnum.ExportVersion
                If ExportChildSupportNodeIncome Is Nothing Then
                    ExportChildSupportNodeIncome = ValdaLorNode.SelectSingleNode("ExportAL")
                End If
                If ExportChildSupportNodeIncome Is Nothing Then
                    ExportChildSupportNodeIncome = ValdaLorNode.SelectSingleNode("ExportExpenses")
                End If

                If Not ExportChildSupportNodeIncome Is Nothing Then
                    Version = CType(ExportChildSupportNodeIncome.Attributes.GetNamedItem("docVersion").Value, ElbeZa.CDF.Enum.CDFEnum.ExportVersion)
                    ChildSupportVer = CType(ExportChildSupportNodeIncome.Attributes.GetNamedItem("ExportedBy").Value, Common.ExportedByType)

                    ' Exports marked with any other ExportedBy value are left in the file and not
                    ' imported.
                    If ChildSupportVer = Common.ExportedByType.CDF Then
                        Dim ImportVer As BaseImportFromDFS = Nothing
                        Select Case Version
                            Case ElbeZa.CDF.Enum.CDFEnum.ExportVersion.Ver200
                                ImportVer = New ImportVer200(CaseManager_)

                            Case ElbeZa.CDF.Enum.CDFEnum.ExportVersion.Ver300
                                ImportVer = New ImportVer300(CaseManager_)

                            ' An unknown version only sets the warning, so nothing is imported and
                            ' the export sections stay.
                            Case Else
                                Message_ = "Warning ! Invalid version number in DFS Import"
                        End Select
                        ' Deletion follows the import, and all three section names are removed
                        ' whichever one was found.
                        If Not ImportVer Is Nothing Then
                            ImportVer.Load()
                            FileVerBO_.DeleteNode("valdalor", "ExportIncome")
                            FileVerBO_.DeleteNode("valdalor", "ExportAL")
                            FileVerBO_.DeleteNode("valdalor", "ExportExpenses")
                        End If
                    End If

                End If
                ' Withholding is recalculated after every non-blank load, whether or not anything
                ' was imported.
                CaseManager_.ChildSupportWorksheets.WorksheetsList.CalculateFedStateLocalTaxWH()

            End If
        Catch ex As System.IO.IOException
            ' Any IOException, including one from secureRead, is reported with its own message.
            Throw New Exception(FileName & " could not be opened: " & ex.Message, ex)

        Catch ex As Exception
            ' Other exceptions propagate with their original stack.
            Throw

        Finally
            If IsClosed Then
                objSecurity.secureWrite(FileName.Trim(), KeyValue)
            End If

        End Try

    End Sub

#End Region

#Region " Private Procedures "

    ''' <summary>
    ''' Versions 2400 to 2600 share the Ver2400 reader, and any unlisted value, ver100 included,
    ''' throws before FileVerBO_ is assigned, so the previous reader stays.
    ''' </summary>
    Private Sub SetFileReaderVersion(ByVal FileVersion As Common.CISFileVersion)

        Select Case FileVersion
            Case Common.CISFileVersion.ver2800
                FileVerBO_ = New BO.Ver2800(CaseManager_)

            Case Common.CISFileVersion.ver2700
                FileVerBO_ = New BO.Ver2700(CaseManager_)

            Case Common.CISFileVersion.ver2400, Common.CISFileVersion.ver2500, Common.CISFileVersion.ver2600
                FileVerBO_ = New BO.Ver2400(CaseManager_)

            Case Common.CISFileVersion.ver2300
                FileVerBO_ = New BO.Ver2300(CaseManager_)

            Case Common.CISFileVersion.ver2200
                FileVerBO_ = New BO.Ver200(CaseManager_)

            Case Else
                Throw New Exception("Invalid File Version Number")
        End Select

    End Sub
#End Region

#Region " GetFileVersion Procedure "

    ''' <summary>
    ''' Unlike LoadFile, a valdalor file without a cis node reports ver100 with no dfs check, and a
    ''' blank name returns ver2800 without opening anything.
    ''' </summary>
    Friend Function GetFileVersion(ByVal FileName As String, ByVal KeyValue As String) As Common.CISFileVersion
        Dim FileVer As Common.CISFileVersion = Common.CISFileVersion.ver2800
        Dim CISVerNode As Xml.XmlNode = Nothing
        Dim ValdaLorNode As Xml.XmlNode = Nothing
        Dim doc As Xml.XmlDocument = Nothing
        Dim objSecurity As Security = Nothing
        Dim IsClosed As Boolean = False

        Try
            If FileName.Trim.Length > 0 Then

                objSecurity = New Security()

                objSecurity.secureRead(FileName.Trim(), KeyValue)
                IsClosed = True

                doc = New Xml.XmlDocument
                doc.XmlResolver = Nothing
                doc.Load(FileName.Trim)
                ValdaLorNode = doc.SelectSingleNode("/valdalor")

                If ValdaLorNode Is Nothing Then
                    Throw New Exception("This is not a XML Format CIS file")
                End If

                CISVerNode = ValdaLorNode.SelectSingleNode("cis")

                If CISVerNode Is Nothing Then
                    FileVer = Common.CISFileVersion.ver100
                Else
                    FileVer = CType(CISVerNode.Attributes.GetNamedItem("docVersion").Value, Common.CISFileVersion)
                End If
            End If

        Catch ex As System.IO.IOException
            Throw New Exception(FileName & " could not be opened: " & ex.Message, ex)

        Catch ex As Exception
            ' Any non-IO failure, including a bad docVersion, is reported with this single message
            ' and without the inner exception.
            Throw New Exception("This is not a XML Format CIS file")

        Finally
            If IsClosed Then
                objSecurity.secureWrite(FileName.Trim(), KeyValue)
            End If

        End Try

        Return FileVer

    End Function

#End Region

End Class
