' Implements IRepository over per-user, per-assembly isolated storage, keeping each value in its
' own file named by the key. Saving replaces that file and can store the value encrypted and
' Base64-encoded. Loading reads the whole file and reverses that encoding when asked, so a value
' must be loaded with the same flag it was saved with.
Imports System.IO
Imports System.IO.IsolatedStorage

''' <summary>
''' Isolated storage repository
''' </summary>
Public Class IsolatedRepository
    Implements IRepository

    Private _product As String = "Lanletec"
    Public Property ProductCode() As String Implements IRepository.ProductCode
        Get
            Return _product
        End Get
        Set(ByVal value As String)
            _product = value
        End Set
    End Property

    Public Function LoadFromRepository(ByVal key As String, Optional ByVal Decrypt As Boolean = False) As String Implements IRepository.LoadFromRepository
        Dim val_str As String

        Try
            ' Opening a missing key throws, and the catch logs that and returns an empty string,
            ' as it also does for a failed decrypt.
            Using fileStore As IsolatedStorageFile = IsolatedStorageFile.GetStore(IsolatedStorageScope.Assembly Or IsolatedStorageScope.User, Nothing, Nothing)
            Dim portfioStream As IsolatedStorageFileStream = New IsolatedStorageFileStream(key, FileMode.Open, fileStore)
            Using reader As StreamReader = New StreamReader(portfioStream)
                val_str = reader.ReadToEnd()
                If Decrypt Then val_str = Crypto.DecryptBytes(Convert.FromBase64String(val_str))
            End Using
            End Using
        Catch ex As Exception
            TextLogger.Log(ex)
            val_str = String.Empty
        End Try
        Return val_str
    End Function

    Public Function DataExists(ByVal key As String) As Boolean Implements IRepository.DataExists
        ' Checks the same store scope that load and save use.
        Return IsolatedStorageFile.GetStore(IsolatedStorageScope.Assembly Or IsolatedStorageScope.User, Nothing, Nothing).FileExists(key)
    End Function

    Public Sub SaveToRepository(ByVal Key As String, ByVal value As String, Optional ByVal Encrypt As Boolean = False) Implements IRepository.SaveToRepository
        Try
            Using fileStore As IsolatedStorageFile = IsolatedStorageFile.GetStore(IsolatedStorageScope.Assembly Or IsolatedStorageScope.User, Nothing, Nothing)
            ' FileMode.Create truncates an existing file, so each save fully replaces the previous
            ' value.
            Dim portfioStream As IsolatedStorageFileStream = New IsolatedStorageFileStream(Key, FileMode.Create, FileAccess.Write, fileStore)

            Using writer As StreamWriter = New StreamWriter(portfioStream)
                ' Write adds no line terminator, so a later load returns the value exactly as
                ' saved.
                writer.Write(If(Encrypt, Convert.ToBase64String(Crypto.EncryptStr(value)), value))
            End Using
            End Using
        Catch ex As Exception
            ' Save failures are only logged, so the caller is not told that the value was not
            ' written.
            TextLogger.Log(ex)
        End Try
    End Sub
End Class
