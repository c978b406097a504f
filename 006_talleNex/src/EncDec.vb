Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The program's reversible cipher for what it stores: user passwords (Login_info.user_password),
''' start_up.ini and the licence text. AES with a fixed key and IV, so the same text always gives
''' the same cipher text: frmLogin compares EncryptData of the typed password with the stored one.
''' The result is Base64 text, so it fits text columns, the registry and text files.
''' </summary>
Module EncDec
    Private ReadOnly bytKey As Byte() = New SHA256Managed().ComputeHash(Encoding.UTF8.GetBytes("talleNex.EncDec"))
    Private ReadOnly bytIV As Byte() = New MD5CryptoServiceProvider().ComputeHash(Encoding.UTF8.GetBytes("talleNex.EncDec"))

    Public Function EncryptData(ByVal strText As String) As String
        Using objAes As New AesManaged, objEnc As ICryptoTransform = objAes.CreateEncryptor(bytKey, bytIV)
            Dim bytData As Byte() = Encoding.UTF8.GetBytes(strText)
            Return Convert.ToBase64String(objEnc.TransformFinalBlock(bytData, 0, bytData.Length))
        End Using
    End Function

    ''' <summary>
    ''' The inverse of EncryptData. Text that EncryptData did not make throws (FormatException or
    ''' CryptographicException), which the callers' Catch blocks report.
    ''' </summary>
    Public Function DecryptString(ByVal strText As String) As String
        Using objAes As New AesManaged, objDec As ICryptoTransform = objAes.CreateDecryptor(bytKey, bytIV)
            Dim bytData As Byte() = Convert.FromBase64String(strText)
            Return Encoding.UTF8.GetString(objDec.TransformFinalBlock(bytData, 0, bytData.Length))
        End Using
    End Function
End Module
