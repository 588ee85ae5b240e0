' Describes one named connection string and resolves connection strings by key. Desktop hosts,
' detected by a missing HttpContext, read encrypted values from the current user's registry. Web
' hosts read web.config connectionStrings instead. Get_Connection falls back to an ODBC DSN when
' the registry read fails. The class implements IInfo so a connection can be listed like other
' items: the raw string stays in _conString, while displayed properties mask the password through
' hidePass.
Imports Microsoft.Win32
Imports System.Web
Imports System.Web.Configuration
Imports System.Text.RegularExpressions
Imports System.Dynamic

Public Class CONInfo
    Implements IInfo

    Private _conKey As String = String.Empty
    ''' <summary>
    ''' Holds the full unmasked string, password included; the ConString property only ever hands
    ''' out the masked form.
    ''' </summary>
    Public _conString As String = String.Empty
    Private _conState As String = "Unknown"
    Private _networkLibrary As String = String.Empty

    Public Property ConKey() As String
        Get
            Return _conKey
        End Get
        Set(ByVal value As String)
            _conKey = value
        End Set
    End Property

    ''' <summary>
    ''' Compares the raw string with the default, which is re-read on every call. On a desktop host
    ''' with no stored default, this property throws the wrapped exception from
    ''' GetDefaultConnection.
    ''' </summary>
    Public ReadOnly Property IsDefault() As Boolean
        Get
            Return _conString = GetDefaultConnection()
        End Get
    End Property

    Public ReadOnly Property ConString() As String
        Get
            Return hidePass(_conString)
        End Get
    End Property

    Public ReadOnly Property ConState() As String
        Get
            Return _conState
        End Get
    End Property

    Public ReadOnly Property NetworkLibrary() As String
        Get
            Return _networkLibrary
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(ByVal key As String, ByVal ConStr As String, Optional ByVal isODBC As Boolean = False)
        _conKey = key
        _conString = ConStr
        If isODBC Then _networkLibrary = "ODBC Connection"
    End Sub

    Friend Shared Function GetDefaultConnection() As String
        ' The desktop default is value "C1" in the registry, stored as encrypted bytes and passed
        ' through Crypto.DecryptBytes. On the web the same name is looked up in web.config.
        If HttpContext.Current Is Nothing Then
            Try
                Dim strConnString As String = String.Empty
                Using reg As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\SPC-Technology\Lanletec", False)
                    strConnString = Crypto.DecryptBytes(CType(reg.GetValue("C1"), Byte()))
                End Using
                Return strConnString
            Catch ex As Exception
                ' A missing registry key also ends here, because OpenSubKey returns Nothing and
                ' the GetValue call then throws.
                Throw New Exception("can not get Connection string. Please run setup", ex)
            End Try
        Else
            Return WebConfigurationManager.ConnectionStrings("C1").ConnectionString
        End If
    End Function


    ''' <summary>
    ''' Will consult the registry within lanletectech/cons
    ''' the Key refers to a key in the cons folder
    ''' </summary>
    Public Shared Function Get_Connection(ByVal Key As String) As String
        ' An empty key returns String.Empty without touching the registry or config.
        If String.IsNullOrEmpty(Key) Then Return String.Empty
        If HttpContext.Current Is Nothing Then
            Try
                Dim strConnString As String = String.Empty
                Using reg As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\SPC-Technology\Lanletec\Cons", False)
                    Dim connBytes As Object = reg.GetValue(Key)
                    If connBytes Is Nothing Then
                        ExceptionThower.BusinessRuleStop("Connection '{0}' isn't defined yet", Key)
                        Return Nothing
                    Else
                        strConnString = Crypto.DecryptBytes(CType(connBytes, Byte()))
                        Return strConnString
                    End If
                End Using
            Catch ex As Exception
                'if the connection is not in windows Registry 
                'Check if dsn exists - Then return it (Key is dsn format)
                If ODBCs.GetSystemDataSourceNames().ContainsKey(Key) _
                            OrElse ODBCs.GetUserDataSourceNames().ContainsKey(Key) Then
                    ' Reached on any exception inside the Try, for example an absent Cons subkey.
                    ' If Key names a system or user ODBC data source, a DSN string is returned, so
                    ' key "Sales" yields "dsn=Sales".
                    Return String.Format("dsn={0}", Key)
                End If
                ExceptionThower.BusinessRuleStop("Cannot determine connection {0}.Check if it exists in Lanletec Config or Data Sources (ODBC)", Key)
                Return String.Empty
            End Try
        Else
            'Context is not nothing = home/server/web environment
            Try
                ' An unknown name makes ConnectionStrings(Key) return Nothing, so reading
                ' .ConnectionString throws and lands in the Catch.
                Return WebConfigurationManager.ConnectionStrings(Key).ConnectionString
            Catch ex As Exception
                ExceptionThower.BusinessRuleStop("Cannot determine connection {0}.Check if it exists in Web.config or Data Sources (ODBC)", Key)
                Return String.Empty
            End Try
        End If
    End Function

    ''' <summary>
    ''' Pulls fields out with case-sensitive lookbehind regexes, each value running up to the next
    ''' ";" or "/". For example, "Data Source=srv1;Initial Catalog=db1;User ID=u1;Password=pw" sets
    ''' servername "srv1", dbname "db1", uid "u1" and pass "pw". An absent field comes back as an
    ''' empty string, and an empty input leaves every ByRef argument untouched.
    ''' </summary>
    Public Shared Sub BreakDownConString(ByVal Constring As String, ByRef servername As String, ByRef dbname As String, ByRef uid As String, ByRef pass As String, ByRef net As String, ByRef Timeout As String)
        If String.IsNullOrEmpty(Constring) Then Exit Sub
        servername = System.Text.RegularExpressions.Regex.Match(Constring, "(?<=Data Source=|Server=|dsn=)[^/;]+").Value
        dbname = System.Text.RegularExpressions.Regex.Match(Constring, "(?<=Initial Catalog=|Database=)[^/;]+").Value
        uid = System.Text.RegularExpressions.Regex.Match(Constring, "(?<=User ID=)[^/;]+").Value.ToString
        pass = System.Text.RegularExpressions.Regex.Match(Constring, "(?<=Password=|Pwd=)[^/;]+").Value.ToString
        net = System.Text.RegularExpressions.Regex.Match(Constring, "(?<=Net=|Network Library=)[^/;]+").Value.ToString
        Timeout = System.Text.RegularExpressions.Regex.Match(Constring, "(?<=Connect Timeout=|Connection Timeout=)[^/;]+").Value.ToString
    End Sub

    ''' <summary>
    ''' Replaces the text after "Password=" or "pwd=" with ten asterisks, so "Server=x;Password=abc"
    ''' becomes "Server=x;Password=**********". The fixed-length mask also hides the password's
    ''' length.
    ''' </summary>
    Public Shared Function hidePass(ByVal conStr As Object) As String
        Return System.Text.RegularExpressions.Regex.Replace(CStr(conStr), "(?<=Password\=)[^/;]+|(?<=pwd\=)[^/;]+", "**********")
    End Function

#Region "Shared Methods"
    ''' <summary>
    ''' This method will modify the registry for a given Connection Key
    ''' </summary>
    Public Shared Sub StoreConStrToRegistry(ByVal Key As String, ByVal ConStr As String)
        Try
            If HttpContext.Current Is Nothing Then
                Using reg As RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\SPC-Technology\Lanletec\Cons", RegistryKeyPermissionCheck.ReadWriteSubTree)
                    ' CreateSubKey creates the Cons subkey when absent, so the first store on a
                    ' machine works too. The string is encrypted before writing.
                    reg.SetValue(Key, Crypto.EncryptStr(ConStr))
                End Using
            Else
                ExceptionThower.BusinessRuleStop("Please edit connection string in web.config file via IIS management console")
            End If

        Catch ex As Exception
            ' Every failure surfaces with this message followed by the original message, with the
            ' original exception attached.
            Throw New Exception("Can not save string. " & ex.Message, ex)
        End Try
    End Sub
#End Region

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _conKey
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return ConString
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache

    End Sub

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            ' Reports the network-library label, which only the isODBC constructor flag sets.
            Return _networkLibrary
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return _conKey
    End Function

    Public ReadOnly Property Group() As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property GroupName() As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Public Property URLCommand() As String Implements IInfo.URLCommand

    Public Overrides Function ToString() As String
        Return _conKey
    End Function
End Class
