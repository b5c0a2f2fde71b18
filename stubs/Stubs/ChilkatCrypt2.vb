' Stand-in for Chilkat's Crypt2 component (CHILKATCRYPT2Lib), which is not to be had here.
' It holds only the members that the program calls, and encrypts for real with AES through
' System.Security.Cryptography, keyed by SecretKey.
Imports System
Imports System.Security.Cryptography
Imports System.Text

Namespace CHILKATCRYPT2Lib

    Public Class ChilkatCrypt2Class

        Public SecretKey As String = ""

        ''' <summary>
        ''' The component's unlock code is the vendor's to check; any code unlocks this stand-in.
        ''' </summary>
        Public Function UnlockComponent(ByVal code As String) As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Encrypts the UTF-8 text and gives the random IV followed by the ciphertext, in Base64.
        ''' </summary>
        Public Function EncryptStringENC(ByVal text As String) As String
            Using aes As Aes = CreateAes()
                aes.GenerateIV()
                Dim plain() As Byte = Encoding.UTF8.GetBytes(text)
                Dim cipher() As Byte = aes.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length)
                Dim result(aes.IV.Length + cipher.Length - 1) As Byte
                aes.IV.CopyTo(result, 0)
                cipher.CopyTo(result, aes.IV.Length)
                Return Convert.ToBase64String(result)
            End Using
        End Function

        ''' <summary>
        ''' Gives the text back, or an empty string when the input does not decrypt with this key.
        ''' </summary>
        Public Function DecryptStringENC(ByVal encoded As String) As String
            Try
                Dim data() As Byte = Convert.FromBase64String(encoded)
                Using aes As Aes = CreateAes()
                    Dim iv(aes.BlockSize \ 8 - 1) As Byte
                    Array.Copy(data, iv, iv.Length)
                    aes.IV = iv
                    Dim plain() As Byte = aes.CreateDecryptor().TransformFinalBlock(data, iv.Length, data.Length - iv.Length)
                    Return Encoding.UTF8.GetString(plain)
                End Using
            Catch ex As Exception
                Return ""
            End Try
        End Function

        Private Function CreateAes() As Aes
            Dim aes As Aes = Aes.Create()
            Using sha As SHA256 = SHA256.Create()
                aes.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(SecretKey))
            End Using
            Return aes
        End Function

    End Class

End Namespace
