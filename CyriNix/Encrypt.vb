' Encrypts and decrypts strings with AES-256 in CBC mode with PKCS7 padding, using a key derived
' from a password by PBKDF2 with SHA-256. EncryptString returns Base64 of a 16-byte salt, a
' 16-byte IV and then the ciphertext, and DecryptString reads that same layout back. A null or
' empty input gives an empty string in both directions.
Imports System.IO
Imports System.Security.Cryptography

Public Class Encrypt
    Private Const KeySize As Integer = 256
    Private Const BlockSize As Integer = 128
    Private Const SaltSize As Integer = 16
    ''' <summary>
    ''' Decryption derives the key again from these constants, so changing any of them makes earlier
    ''' output undecryptable.
    ''' </summary>
    Private Const Iterations As Integer = 600000

    Public Function EncryptString(ByVal plainText As String, ByVal password As String) As String
        If String.IsNullOrEmpty(plainText) Then
            Return String.Empty
        End If

        Using aesAlg As Aes = Aes.Create()
            aesAlg.KeySize = KeySize
            aesAlg.BlockSize = BlockSize
            aesAlg.Mode = CipherMode.CBC
            aesAlg.Padding = PaddingMode.PKCS7

            ' Derive key using PBKDF2, generate a random IV
            Using rfc2898 As New Rfc2898DeriveBytes(password, SaltSize, Iterations, HashAlgorithmName.SHA256)
                ' The constructor creates a random 16-byte salt, which is stored in the output so
                ' decryption can derive the same key.
                Dim salt As Byte() = rfc2898.Salt
                ' KeySize \ 8 is 32 bytes, the key length for AES-256.
                aesAlg.Key = rfc2898.GetBytes(KeySize \ 8)
                aesAlg.GenerateIV()

                Using msEncrypt As New MemoryStream()
                    ' Write salt and IV to the output stream
                    msEncrypt.Write(salt, 0, salt.Length)
                    msEncrypt.Write(aesAlg.IV, 0, aesAlg.IV.Length)

                    ' The writer and CryptoStream must be disposed before ToArray so the final
                    ' padded block is flushed. For example, a 5-byte UTF-8 text pads to 16 bytes,
                    ' giving 16+16+16 = 48 bytes and 64 Base64 characters.
                    Using csEncrypt As New CryptoStream(msEncrypt, aesAlg.CreateEncryptor(), CryptoStreamMode.Write)
                        Using swEncrypt As New StreamWriter(csEncrypt)
                            swEncrypt.Write(plainText)
                        End Using
                    End Using
                    Return Convert.ToBase64String(msEncrypt.ToArray())
                End Using
            End Using
        End Using
    End Function

    Public Function DecryptString(ByVal cipherText As String, ByVal password As String) As String
        If String.IsNullOrEmpty(cipherText) Then
            Return String.Empty
        End If

        Dim cipherData As Byte() = Convert.FromBase64String(cipherText)

        Using aesAlg As Aes = Aes.Create()
            aesAlg.KeySize = KeySize
            aesAlg.BlockSize = BlockSize
            aesAlg.Mode = CipherMode.CBC
            aesAlg.Padding = PaddingMode.PKCS7

            ' Extract salt and IV from cipherData
            Dim salt(SaltSize - 1) As Byte
            Dim iv((aesAlg.BlockSize \ 8) - 1) As Byte
            ' The ciphertext is what remains after the salt and IV, so a 48-byte input leaves
            ' 48-16-16 = 16 bytes.
            Dim encryptedData(cipherData.Length - salt.Length - iv.Length - 1) As Byte

            Array.Copy(cipherData, 0, salt, 0, salt.Length)
            Array.Copy(cipherData, salt.Length, iv, 0, iv.Length)
            Array.Copy(cipherData, salt.Length + iv.Length, encryptedData, 0, encryptedData.Length)

            ' Derive key using PBKDF2
            Using rfc2898 As New Rfc2898DeriveBytes(password, salt, Iterations, HashAlgorithmName.SHA256)
                aesAlg.Key = rfc2898.GetBytes(KeySize \ 8)
                ' The IV comes from bytes 16 to 31 and must match the one used to encrypt, or the
                ' first block decrypts incorrectly.
                aesAlg.IV = iv

                Using msDecrypt As New MemoryStream(encryptedData)
                    Using csDecrypt As New CryptoStream(msDecrypt, aesAlg.CreateDecryptor(), CryptoStreamMode.Read)
                        Using srDecrypt As New StreamReader(csDecrypt)
                            ' A wrong password or altered data usually fails here with a padding
                            ' CryptographicException rather than returning a wrong string.
                            Return srDecrypt.ReadToEnd()
                        End Using
                    End Using
                End Using
            End Using
        End Using
    End Function

End Class
