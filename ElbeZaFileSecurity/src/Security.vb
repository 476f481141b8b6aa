Imports System.Text
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Xml
Imports System.IO
Public Class Security


    Public Function secureWrite(ByVal strFileName As String, ByVal KeyValue As String) As Boolean
        Dim result As Boolean = False

        If File.Exists(strFileName) = True Then

            If isFileSecure(strFileName) = False Then
                If KeyValue.Length > 0 Then
                    Dim xmlDoc As New System.Xml.XmlDocument()
                    Dim triple As New System.Security.Cryptography.TripleDESCryptoServiceProvider()

                    xmlDoc.Load(strFileName)

                    triple.Key = KeyBytesOf(KeyValue)

                    Dim eXml As New EncryptedXml(xmlDoc)

                    Dim element As System.Xml.XmlElement = xmlDoc.DocumentElement
                    Dim encryptedElement() As Byte = eXml.EncryptData(element, triple, False)

                    Dim edElement As New EncryptedData()
                    edElement.Type = EncryptedXml.XmlEncElementUrl
                    edElement.EncryptionMethod = New EncryptionMethod(EncryptedXml.XmlEncTripleDESUrl)
                    edElement.CipherData = New CipherData()
                    edElement.CipherData.CipherValue = encryptedElement

                    EncryptedXml.ReplaceElement(element, edElement, False)

                    xmlDoc.Save(strFileName)
                    result = True
                End If
            End If

        End If

        Return result
    End Function

    ''' <summary>
    ''' The Base64 TripleDES key, or else the MD5 hash of the key text, the same for writing and reading.
    ''' </summary>
    Private Function KeyBytesOf(ByVal KeyValue As String) As Byte()
        Try
            Dim keyBytes As Byte() = Convert.FromBase64String(KeyValue)
            If New TripleDESCryptoServiceProvider().ValidKeySize(keyBytes.Length * 8) Then Return keyBytes
        Catch ex As FormatException
        End Try
        Return New MD5CryptoServiceProvider().ComputeHash(Encoding.UTF8.GetBytes(KeyValue))
    End Function

    Public Function isFileSecure(ByVal strFileName As String) As Boolean
        If Not File.Exists(strFileName) = True Then Return False

        Dim xmlDoc As System.Xml.XmlDocument = Nothing
        Dim XmlList As XmlNodeList

        xmlDoc = New System.Xml.XmlDocument()
        xmlDoc.Load(strFileName)
        XmlList = xmlDoc.GetElementsByTagName("EncryptedData")

        If XmlList Is Nothing Then
            Return False
        End If

        If XmlList.Count = 0 Then
            Return False
        End If

        Return True
    End Function

    Public Function secureRead(ByVal strFileName As String, ByVal KeyValue As String) As Boolean
        If Not File.Exists(strFileName) Then Throw New Exception(strFileName & " file not found.")

        Return isFileSecure(strFileName) AndAlso DoRead(strFileName, KeyValue)
    End Function

    Private Function DoRead(ByVal strFileName As String, ByVal KeyValue As String) As Boolean
        Dim result As Boolean = False

        Dim triple As New System.Security.Cryptography.TripleDESCryptoServiceProvider()
        If KeyValue.Length > 0 Then

            triple.Key = KeyBytesOf(KeyValue)

            Dim xmlDoc As New System.Xml.XmlDocument()
            Dim XmlList As XmlNodeList
            Dim encryptedElement As XmlElement
            Dim edElement As EncryptedData
            Dim eXml As EncryptedXml
            Dim plainOutput As Byte()

            xmlDoc.Load(strFileName)
            XmlList = xmlDoc.GetElementsByTagName("EncryptedData")
            encryptedElement = CType(XmlList.Item(0), XmlElement)
            edElement = New EncryptedData
            edElement.LoadXml(encryptedElement)
            eXml = New EncryptedXml()
            plainOutput = eXml.DecryptData(edElement, triple)
            eXml.ReplaceData(encryptedElement, plainOutput)
            xmlDoc.Save(strFileName)
            result = True
        End If

        Return result
    End Function

    Public Function GenerateKey() As String
        Dim DESalg As DESCryptoServiceProvider = CType(DES.Create(), System.Security.Cryptography.DESCryptoServiceProvider)

        Return Encoding.ASCII.GetString(DESalg.Key)
    End Function

    ' DES file encryption
    Public Sub EncryptFile(ByVal InputFilename As String, ByVal OutputFilename As String, ByVal KeyValue As String)
        Dim DESalg As DESCryptoServiceProvider
        Dim fin As New FileStream(InputFilename, FileMode.Open, FileAccess.Read)
        Dim Output As Byte()
        Dim fout As FileStream = Nothing
        Try
            fout = New FileStream(OutputFilename, FileMode.Create, FileAccess.Write)

            ' Create the objects used to perform encryption
            DESalg = New DESCryptoServiceProvider()
            DESalg.Key = Encoding.ASCII.GetBytes(KeyValue)
            DESalg.IV = Encoding.ASCII.GetBytes(KeyValue)
            Dim desencrypt As ICryptoTransform = DESalg.CreateEncryptor()
            ' CryptoStream to process the encryption
            Dim cryptostream As New CryptoStream(fout, desencrypt, CryptoStreamMode.Write)

            ReDim Output(CInt(fin.Length) - 1)
            fin.Read(Output, 0, Output.Length)
            cryptostream.Write(Output, 0, Output.Length)
            ' Flush the buffer and close the streams
            cryptostream.Close()
        Finally
            fin.Close()
            If fout IsNot Nothing Then fout.Close()
        End Try
    End Sub

    ' DES file decryption
    Public Sub DecryptFile(ByVal InputFilename As String, ByVal OutputFilename As String, ByVal KeyValue As String)
        ' Create the objects used to perform decryption
        Dim DESalg As New DESCryptoServiceProvider()
        DESalg.Key = Encoding.ASCII.GetBytes(KeyValue)
        DESalg.IV = Encoding.ASCII.GetBytes(KeyValue)

        ' Create the crypto stream
        Dim fin As New FileStream(InputFilename, FileMode.Open, FileAccess.Read)
        Try
            Dim desdencrypt As ICryptoTransform = DESalg.CreateDecryptor()
            Dim cryptostreamDecr As New CryptoStream(fin, desdencrypt, CryptoStreamMode.Read)
            ' Read the decrypted bytes, then write the file content
            Dim plain As New MemoryStream()
            cryptostreamDecr.CopyTo(plain)
            File.WriteAllBytes(OutputFilename, plain.ToArray())
            ' close the stream
            cryptostreamDecr.Close()
        Finally
            fin.Close()
        End Try
    End Sub

    ' TRIPLE DES
    Public Function Encrypt(ByVal toEncrypt As String, ByVal KeyValue As String, ByVal useHashing As Boolean) As String
        Try
            Dim key As String = KeyValue

            ' Get the byte array of the string
            Dim keyArray As Byte()
            Dim toEncryptArray As Byte() = UTF8Encoding.UTF8.GetBytes(toEncrypt)

            If useHashing OrElse Not New TripleDESCryptoServiceProvider().ValidKeySize(UTF8Encoding.UTF8.GetBytes(KeyValue).Length * 8) Then

                ' If hashing use get hashcode regards to your key
                Dim hashmd5 As New MD5CryptoServiceProvider()

                ' Always release the resources and flush data
                ' of the Cryptographic service provide. Best Practice
                keyArray = hashmd5.ComputeHash(UTF8Encoding.UTF8.GetBytes(KeyValue))

                hashmd5.Clear()
            Else
                ' If not hashing then turn the key into a byte array
                keyArray = UTF8Encoding.UTF8.GetBytes(KeyValue)
            End If

            Dim tdes As New TripleDESCryptoServiceProvider()

            ' set the secret key for the tripleDES algorithm
            tdes.Key = keyArray
            ' mode of operation. there are other 4 modes.
            ' We choose ECB(Electronic code Book)
            tdes.Mode = CipherMode.ECB
            ' padding mode(if any extra byte added)
            tdes.Padding = PaddingMode.PKCS7
            Dim cTransform As ICryptoTransform = tdes.CreateEncryptor()

            ' transform the specified region of bytes array to resultArray
            Dim resultArray As Byte() = cTransform.TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length)

            ' Release resources held by TripleDes Encryptor
            tdes.Clear()

            ' Convert into base 64 string and send the encrypted string back
            Return Convert.ToBase64String(resultArray, 0, resultArray.Length)
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function Decrypt(ByVal cipherString As String, ByVal KeyValue As String, ByVal useHashing As Boolean) As String
        Try
            Dim key As String
            Dim keyArray As Byte()
            key = KeyValue
            'Put the encrypted string into Byte array
            Dim toEncryptArray As Byte() = Convert.FromBase64String(cipherString)
            If useHashing OrElse Not New TripleDESCryptoServiceProvider().ValidKeySize(UTF8Encoding.UTF8.GetBytes(KeyValue).Length * 8) Then
                'If hashing was used get the hash code with regards to your key
                Dim hashmd5 As New MD5CryptoServiceProvider()
                'release any resources held by the MD5CryptoServiceProvider()
                keyArray = hashmd5.ComputeHash(UTF8Encoding.UTF8.GetBytes(key))
                'Clear the sensitive recource usage...
                hashmd5.Clear()
            Else
                'if hashing was not implemented get the byte code of the key
                keyArray = UTF8Encoding.UTF8.GetBytes(key)
            End If

            ' instance of tripleDes algorithm
            Dim tdes As New TripleDESCryptoServiceProvider()


            tdes.Key = keyArray
            tdes.Mode = CipherMode.ECB
            tdes.Padding = PaddingMode.PKCS7
            Dim cTransform As ICryptoTransform = tdes.CreateDecryptor()
            ' Transform specified region of bytes (input parameter) of bytes array to resultArray
            Dim resultArray As Byte() = cTransform.TransformFinalBlock(toEncryptArray, 0, toEncryptArray.Length)
            tdes.Clear()
            ' returm the value.
            Return UTF8Encoding.UTF8.GetString(resultArray)
        Catch ex As Exception
            Throw
        End Try
    End Function
End Class
