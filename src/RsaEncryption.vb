Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Keys travel as the XML strings made by ToXmlString, and a pair string includes the private
''' parameters.
''' </summary>
Public Class RsaEncryption
    Function CreateKeyPair() As String
        Dim RSACrypto As New RSACryptoServiceProvider

        Dim sKeyPair As String = RSACrypto.ToXmlString(True)

        RSACrypto.Clear()
        Return sKeyPair
    End Function
    Function GetPublicKey(ByVal sKeyPair As String) As String
        Dim RSACrypto As New RSACryptoServiceProvider

        RSACrypto.FromXmlString(sKeyPair)

        Return RSACrypto.ToXmlString(False)
    End Function
    ''' <summary>
    ''' Text is encoded as UTF-16 and padded with PKCS#1 v1.5. With the default 1024-bit key, input
    ''' is capped at 117 bytes (58 characters), and the Base64 output is 172 characters. A value
    ''' longer than 20 characters is already ciphertext, as cEpn.GetQcheckID tells them apart, and
    ''' comes back as it is, so rows read from qCheck.DB can be written back unchanged. An empty
    ''' value, a row with no card, also stays empty.
    ''' </summary>
    Function Encrypt(ByVal ValueToEncrypt As String, ByVal sPublicKey As String) As String
        If ValueToEncrypt = "" OrElse ValueToEncrypt.Length > 20 Then Return ValueToEncrypt
        Dim UniCode As New UnicodeEncoding
        Dim ByteData() As Byte = UniCode.GetBytes(ValueToEncrypt)
        Dim RSACrypto As New RSACryptoServiceProvider
        RSACrypto.FromXmlString(sPublicKey)

        Dim EncryptedByteData() As Byte = RSACrypto.Encrypt(ByteData, False)

        RSACrypto.Clear()

        Dim EncryptedValue As String = Convert.ToBase64String(EncryptedByteData)

        Return EncryptedValue
    End Function
    ''' <summary>
    ''' Needs the full key pair, plus the same UTF-16 encoding and padding used by Encrypt.
    ''' </summary>
    Function Decrypt(ByVal ValueToDecrypt As String, ByVal sKeyPair As String) As String
        Dim RSACrypto As New RSACryptoServiceProvider
        RSACrypto.FromXmlString(sKeyPair)

        Dim EncryptedByteData() As Byte = Convert.FromBase64String(ValueToDecrypt)
        Dim DecryptedByteData() As Byte = RSACrypto.Decrypt(EncryptedByteData, False)
        Dim UniCode As New UnicodeEncoding
        Dim DecryptedValue As String = UniCode.GetString(DecryptedByteData)

        RSACrypto.Clear()
        Return DecryptedValue
    End Function

End Class
