''' <summary>
''' Helpers of the print preview: the file a preview is saved to, and the Application's default
''' settings dialog (for incomplete e-mail settings).
''' </summary>
Public Module Main

    Public Enum ExternalFileType
        PDF
        RTF
    End Enum

    ''' <summary>Asks where to save the file; "" when the user cancels.</summary>
    Public Function GetFileName(ByVal FileType As ExternalFileType) As String
        Using Dialog As New SaveFileDialog
            With Dialog
                If FileType = ExternalFileType.PDF Then
                    .Filter = "PDF files (*.pdf)|*.pdf"
                    .DefaultExt = "pdf"
                Else
                    .Filter = "Word documents (*.rtf)|*.rtf"
                    .DefaultExt = "rtf"
                End If
                .InitialDirectory = (New BO.DefaultSettings).DefaultDocumentFolder
                .OverwritePrompt = True
                If .ShowDialog() = DialogResult.OK Then Return .FileName
            End With
        End Using
        Return ""
    End Function

    ''' <summary>Asks the Application to open its default settings on the e-mail (Local) tab.</summary>
    Public Sub ShowDefaultSettings()
        Registrar.Instance().GetPlugin("ElbeZa.SupportAZ.Application").SendMessage("ShowDefaultSettings", Nothing)
    End Sub

End Module
