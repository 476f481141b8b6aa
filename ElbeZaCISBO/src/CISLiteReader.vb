' Opens a form document read-only through a late-bound Word automation object and reads its
' version from a form field. It then hands the document to the matching version loader, which
' fills the case manager. The Finally block closes the document without saving. It quits Word only
' when CreateWordObject started it, which blnQuitWord_ records.
Option Explicit On

Public Class CISLiteReader
    Private CaseManager_ As CaseManager
    Private FileVerBO_ As BaseCISLite
    Private appWord_ As Object
    ''' <summary>
    ''' Used both for unrecognised version values and when the version field cannot be read at all.
    ''' </summary>
    Private Const InvalidVersionMsg As String = "CISlite form version does not match with your CIS software. Call Contoso Tech Support department."
    Private blnQuitWord_ As Boolean
    Friend Sub New(ByVal CManager As CaseManager)
        CaseManager_ = CManager
    End Sub

    Friend Sub LoadFile(ByVal FileName As String)
        Dim docWord_ As Object = Nothing
        Dim ver As Common.CISLiteFilVersion = Common.CISLiteFilVersion.Ver4
        Try

            ' A blank file name skips everything: no Word instance is started and nothing is
            ' loaded.
            If FileName.Trim.Length > 0 Then
                appWord_ = CreateWordObject()
                If FileName.Length > 0 Then

                    ' Positional arguments of Documents.Open: the third (ReadOnly) is True and the
                    ' twelfth (Visible) is False, so the document opens read-only and hidden.
                    docWord_ = appWord_.Documents.Open(FileName, , True, , , , , , , , , False)

                End If
                ' Any field result that does not convert to Ver3 or Ver4 ends in the
                ' version-mismatch exception.
                ver = CType(GetVersionNumber(docWord_, "CISliteverno"), Common.CISLiteFilVersion)
                Select Case ver
                    Case Common.CISLiteFilVersion.Ver3 'Vesion 3.0 of CIS form
                        FileVerBO_ = New CISLiteVer300(CaseManager_)

                    Case Common.CISLiteFilVersion.Ver4
                        FileVerBO_ = New CISLiteVer400(CaseManager_)
                    Case Else
                        Throw New Exception(InvalidVersionMsg)
                End Select
                FileVerBO_.Load(docWord_)
            End If
        Catch ioo As System.IO.IOException
            ' An IOException while opening is reported with its own message.
            Throw New Exception(FileName & " could not be opened: " & ioo.Message, ioo)
        Catch ex As Exception
            ' Other exceptions, including the version message, are rethrown with their original
            ' stack trace.
            Throw
        Finally
            If docWord_ IsNot Nothing Then
                docWord_.Close(False)
                docWord_ = Nothing
            End If

            If blnQuitWord_ Then
                appWord_.Quit(False)
                appWord_ = Nothing
                blnQuitWord_ = False
            End If
        End Try
    End Sub
    Private Function CreateWordObject() As Object
        createWordObject = CreateObject("Word.Application")
        blnQuitWord_ = True
    End Function
    ''' <summary>
    ''' Any failure, such as the field being absent from the document, is reported as a version
    ''' mismatch.
    ''' </summary>
    Private Function GetVersionNumber(ByVal docWord As Object, ByVal FieldName As String) As Object
        Try
            Return docWord.FormFields(FieldName).Result
        Catch ex As Exception
            Throw New Exception(InvalidVersionMsg)
        End Try

    End Function
End Class
