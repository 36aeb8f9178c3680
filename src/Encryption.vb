Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Reversible encryption of the account password kept in the settings. An empty text stays empty,
''' so a slot without a password reads back as "".
''' </summary>
Public Class Encryption
    ''' <summary>
    ''' The salt, passphrase and iteration count together fix the key and IV, so changing any of
    ''' them leaves previously stored values undecryptable.
    ''' </summary>
    Private Shared ReadOnly m_bytSalt As Byte() = Encoding.ASCII.GetBytes("SyreVik.OutlookAccount")

    Private Shared Function CreateAlgorithm() As SymmetricAlgorithm
        Dim oKey As New Rfc2898DeriveBytes("JaldaVex Outlook Add-in", m_bytSalt, 1000)
        Dim oAes As Aes = Aes.Create()
        oAes.Key = oKey.GetBytes(32)
        ' The IV is the next 16 bytes of the same derivation stream, after the 32 key bytes, so
        ' the key and IV must keep being read in this order.
        oAes.IV = oKey.GetBytes(16)
        Return oAes
    End Function

    Public Shared Function EncryptText(ByVal strText As String) As String
        If strText = "" Then Return ""
        Dim bytPlain As Byte() = Encoding.UTF8.GetBytes(strText)
        Using oAlgorithm As SymmetricAlgorithm = CreateAlgorithm()
            ' Padding rounds the cipher up to whole 16-byte blocks, so a 5-byte password becomes
            ' 16 bytes and then 24 Base64 characters.
            Return Convert.ToBase64String(oAlgorithm.CreateEncryptor().TransformFinalBlock(bytPlain, 0, bytPlain.Length))
        End Using
    End Function

    Public Shared Function DecryptText(ByVal strText As String) As String
        If strText = "" Then Return ""
        ' Text that is not Base64 throws FormatException here, before any decryption.
        Dim bytCipher As Byte() = Convert.FromBase64String(strText)
        Using oAlgorithm As SymmetricAlgorithm = CreateAlgorithm()
            Return Encoding.UTF8.GetString(oAlgorithm.CreateDecryptor().TransformFinalBlock(bytCipher, 0, bytCipher.Length))
        End Using
    End Function
End Class
