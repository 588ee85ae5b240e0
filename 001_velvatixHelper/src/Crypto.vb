Imports System.Security.Cryptography
Imports System.Text

<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("velvatix.BO")>

''' <summary>
''' Hash digests, and the symmetric encryption of the values the program keeps in the registry
''' and in the database (connection strings, serial entries). EncryptStr and DecryptBytes are a
''' matched pair; the key is fixed, so what one machine writes another can read.
''' </summary>
Friend Module Crypto
    Private ReadOnly _secret As Byte() = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes("velvatix.Helper.Crypto"))

    Private Function CreateCipher() As SymmetricAlgorithm
        Dim cipher = Aes.Create()
        cipher.Key = _secret
        cipher.IV = MD5.Create().ComputeHash(_secret)
        Return cipher
    End Function

    Public Function EncryptStr(ByVal text As String) As Byte()
        Using cipher = CreateCipher(), encryptor = cipher.CreateEncryptor()
            Dim plain = Encoding.UTF8.GetBytes(text)
            Return encryptor.TransformFinalBlock(plain, 0, plain.Length)
        End Using
    End Function

    Public Function DecryptBytes(ByVal data As Byte()) As String
        Using cipher = CreateCipher(), decryptor = cipher.CreateDecryptor()
            Return Encoding.UTF8.GetString(decryptor.TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    ''' <summary>
    ''' Lower-case hexadecimal digest of the text's UTF-8 bytes.
    ''' </summary>
    Public Function GenerateHashDigest(ByVal text As String, ByVal method As HashMethod) As String
        Dim algorithm As HashAlgorithm
        Select Case method
            Case HashMethod.SHA1 : algorithm = SHA1.Create()
            Case HashMethod.SHA384 : algorithm = SHA384.Create()
            Case Else : algorithm = MD5.Create()
        End Select
        Using algorithm
            Dim sb As New StringBuilder()
            For Each b In algorithm.ComputeHash(Encoding.UTF8.GetBytes(text))
                sb.Append(b.ToString("x2"))
            Next
            Return sb.ToString()
        End Using
    End Function

    Public Function Hash(ByVal text As String) As String
        Return GenerateHashDigest(text, HashMethod.MD5)
    End Function
End Module
