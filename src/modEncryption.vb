Imports System.Security.Cryptography
Imports System.Text

Module modEncryption
    '**************************************************************************
    '  Name: EncryptTripleDES
    '  Inputs:    sIn - the string to encrypt
    '       sKey - key to encrypt string with
    '  Returns: a Base-64 encoded encrypted string
    Function EncryptTripleDES(ByVal sIn As String, ByVal sKey As String) As String
        On Error Resume Next
        Dim DES As New TripleDESCryptoServiceProvider
        Dim hashMD5 As New MD5CryptoServiceProvider
        Dim DESEncrypter As ICryptoTransform
        Dim Buffer() As Byte
        sKey = ScrambleKey(sKey)
        DES.Key = hashMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(sKey))
        DES.Mode = CipherMode.ECB
        DESEncrypter = DES.CreateEncryptor
        Buffer = Encoding.UTF8.GetBytes(sIn)
        Return Convert.ToBase64String(DESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function
    '  Name: DecryptTripleDES
    '  Inputs:    sOut - the encrypted string to decode
    '       sKey - key to decrypt string with (same key used to encrypt)
    '  Returns: the decrypted string
    Function DecryptTripleDES(ByVal sOut As String, ByVal sKey As String) As String
        On Error Resume Next
        Dim DES As New TripleDESCryptoServiceProvider
        Dim hashMD5 As New MD5CryptoServiceProvider
        Dim DESDecrypter As ICryptoTransform
        Dim Buffer() As Byte
        sKey = ScrambleKey(sKey)
        DES.Key = hashMD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(sKey))
        DES.Mode = CipherMode.ECB
        DESDecrypter = DES.CreateDecryptor
        Buffer = Convert.FromBase64String(sOut)
        Return Encoding.UTF8.GetString(DESDecrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
    End Function
    '  need to "scramble" the key in a predictable way first
    '  so we can decode it again later
    Private Function ScrambleKey(ByVal v_strKey As String) As String
        On Error Resume Next
        Dim lngX As Integer
        Dim i As Integer
        Dim StrReturn As New StringBuilder()
        For i = 1 To v_strKey.Length
            lngX = v_strKey.Length - i + 1
            StrReturn.Append(Mid(v_strKey, lngX, 1))
        Next
        Return StrReturn.ToString
    End Function
   
End Module
