' Implements IRepository over the current user's registry, storing every key as a named value
' under one subkey made of _regHive plus ProductCode, so changing ProductCode switches to a
' separate set of values. Encrypted values are stored as the byte array from Crypto.EncryptStr,
' and plain ones as strings.
Imports Microsoft.Win32

Public Class RegRepository
    Implements IRepository

    ' Declaration of variables
    Private _regHive As String = "Software\SPC-Technology\"
    Private _product As String = "Lanletec"

    Public Property ProductCode() As String Implements IRepository.ProductCode
        Get
            Return _product
        End Get
        Set(value As String)
            _product = value
        End Set
    End Property

#Region " Load current values "

    Public Function DataExists(ByVal key As String) As Boolean Implements IRepository.DataExists
        Dim myKey As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(_regHive & ProductCode, False)
        ' Nothing from OpenSubKey means the product subkey was never created, which counts as
        ' missing.
        Return myKey IsNot Nothing AndAlso myKey.GetValue(key) IsNot Nothing
    End Function

    Public Function LoadFromRepository(ByVal key As String, Optional ByVal decrypt As Boolean = False) As String Implements IRepository.LoadFromRepository
        Dim valueStr As String = String.Empty
        Try
            Using myKey As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(_regHive & ProductCode, False)
            If decrypt Then
                valueStr = Crypto.DecryptBytes(CType(myKey.GetValue(key), Byte()))
            Else
                valueStr = myKey.GetValue(key).ToString()
            End If
            End Using
        Catch ex As Exception
            ' A missing subkey or missing plain value fails inside the Try, and that failure is
            ' replaced by a generic exception naming the key, so the original cause is not passed
            ' on.
            Throw New Exception(String.Format("Can not load object by key {0}", key))
        End Try
        Return valueStr
    End Function

#End Region

    Public Sub SaveToRepository(ByVal Key As String, ByVal value As String, Optional ByVal encrypt As Boolean = False) Implements IRepository.SaveToRepository
        Try
            ' CreateSubKey opens the subkey, or creates it on the first save.
            Using myKey As RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(_regHive & ProductCode, RegistryKeyPermissionCheck.ReadWriteSubTree)
            If encrypt Then
                myKey.SetValue(Key, Crypto.EncryptStr(value))
            Else
                myKey.SetValue(Key, value.ToString())
            End If
            End Using
        Catch ex As Exception
            Throw New Exception("Can not save string to registry")
        End Try
    End Sub

End Class
