' Opens a Word form document read-only through late-bound automation, reads its version form field
' and passes the document to the loader class for that version. LoadFile starts Word, opens the
' file, chooses the loader via GetVersionNumber, and then closes the document and quits Word in
' its Finally block, even when loading fails. The blnQuitWord_ flag links CreateWordObject to that
' cleanup. Only version "100" is accepted; any other value, or a missing field, raises the
' version-mismatch error.
#Region " Imports "

Imports System.IO
Imports System.Windows.Forms
Imports ElbeZa.SupportBO
Imports ElbeZa.FileSecurity
Imports ElbeZa.EncryptDecrypt
Imports System.Security.Cryptography.X509Certificates

#End Region

Public Class SupportNYLiteReader
    Private CaseManager_ As CaseManager
    Private FileVerBO_ As BaseSupportNYLite
    ''' <summary>
    ''' Held only while LoadFile runs, and set back to Nothing once Word is quit.
    ''' </summary>
    Private appWord_ As Object
    Const InvalidVersionMsg As String = "SupportNYlite form version does not match with your SupportNY software. Call Fabrikam Tech Support department."
    Const ver100 = "100"
    Private blnQuitWord_ As Boolean

    Friend Sub New(ByVal CManager As CaseManager)
        CaseManager_ = CManager
    End Sub
    Friend Sub LoadFile(ByVal FileName As String)
        Dim docWord As Object = Nothing
        Dim ver As String = ver100

        Try

            ' A name made only of blanks skips all work, so Word is never started.
            If FileName.Trim.Length > 0 Then

                appWord_ = CreateWordObject()

                If FileName.Length > 0 Then
                    ' The third argument opens the file read-only, and the last one (Visible)
                    ' keeps it hidden.
                    docWord = appWord_.Documents.Open(FileName, , True, , , , , , , , , False)
                End If


                ver = GetVersionNumber(docWord, "SupportNYliteverno")
                Select Case ver
                    Case ver100
                        FileVerBO_ = New SupportNYLiteVer100(CaseManager_)
                    Case Else
                        Throw New System.Exception(InvalidVersionMsg)
                End Select

                FileVerBO_.Load(docWord)

            End If

        Catch fex As IO.IOException
            ' An IOException (a lock, a missing file or folder, a read error) is reported with
            ' its own message and kept as the inner exception.
            Throw New System.Exception(FileName & " could not be opened: " & fex.Message, fex)
        Catch ex As Exception
            ' Other errors, including the version mismatch, pass through unchanged.
            Throw
        Finally
            If Not docWord Is Nothing Then
                ' The document is closed without saving.
                docWord.Close(False)
                docWord = Nothing
            End If

            If blnQuitWord_ = True Then
                appWord_.Quit(False)
                appWord_ = Nothing
                blnQuitWord_ = False
            End If
        End Try
    End Sub

    Private Function CreateWordObject() As Object

        Dim appWord As Object
        appWord = CreateObject("Word.Application")
        blnQuitWord_ = True
        Return appWord
    End Function
    ''' <summary>
    ''' Any error while reading the field, such as a missing field, becomes the version-mismatch
    ''' exception.
    ''' </summary>
    Private Function GetVersionNumber(ByVal docWord As Object, ByVal FieldName As String) As Object
        Try
            GetVersionNumber = docWord.FormFields(FieldName).Result
        Catch ex As Exception
            Throw New System.Exception(InvalidVersionMsg)
        End Try
    End Function
End Class

Public Class SupportNYLiteVer100
    Inherits BaseSupportNYLite
    Friend Sub New(ByVal CManager As CaseManager)
        MyBase.New(CManager)
    End Sub
    ''' <summary>
    ''' Version 100 adds no steps of its own and uses the base class's LoadMain.
    ''' </summary>
    Friend Overrides Sub Load(ByVal docWord As Object)
        LoadMain(docWord)
    End Sub
End Class
