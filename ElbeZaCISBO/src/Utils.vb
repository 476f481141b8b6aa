Imports ElbeZa.CIS.Common
Imports System.Text
Imports ElbeZa.StringCompression

''' <summary>
''' Wraps StringCompression with UTF-8 encoding and a passphrase for the business layer.
''' </summary>
Public Class Utils
    ''' <summary>
    ''' String Compressiom in BO layer
    ''' </summary>
    ''' <param name="KeyPhrase">CaseID in string</param>
    ''' <param name="StringToCompress">String to be compressed</param>
    ''' <returns>Compressed string</returns>
    ''' <remarks>compressed string returned</remarks>
    Public Shared Function GetCompressdString(ByVal KeyPhrase As String, ByVal StringToCompress As String) As String
        Dim BOCompression As StringCompression
        Dim _Compressedstring As String = ""

        ' A new instance is made on every call, so no passphrase or data carries over between
        ' calls.
        BOCompression = New StringCompression(System.Text.Encoding.UTF8)
        With BOCompression
            .Passphrase = KeyPhrase
            .UnCompressed = StringToCompress
            _Compressedstring = .Compressed
        End With

        Return _Compressedstring
    End Function

    ''' <summary>
    '''  String decompression in BO layer and returns an uncompressed string
    ''' </summary>
    ''' <param name="KeyPhrase">CaseID in string</param>
    ''' <param name="CompressedStr">Compression string</param>
    ''' <returns>Uncopressed string</returns>
    ''' <remarks>Uncompressed string returned</remarks>
    Public Shared Function GetDecompressdString(ByVal KeyPhrase As String, ByVal CompressedStr As String) As String
        Dim BOCompression As StringCompression
        Dim _decompressedstring As String = ""

        ' This mirrors GetCompressdString, with the same UTF-8 encoding and the passphrase set
        ' before the input. Pass the same KeyPhrase that was used there.
        BOCompression = New StringCompression(System.Text.Encoding.UTF8)
        With BOCompression
            .Passphrase = KeyPhrase
            .Compressed = CompressedStr
            _decompressedstring = .UnCompressed
        End With

        Return _decompressedstring
    End Function
End Class
