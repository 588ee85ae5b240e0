Imports System.Text
Imports System.Security
Imports System.Web
Imports System.Xml.XPath
Imports System.Xml.Linq

''' <summary>
''' Provide Serial Info of the current form.
''' </summary>
''' <remarks>Serial must bot be changed. It Information will be stored in Registry</remarks>
<Serializable()>
Public Class LanletecSerialInfo
    ''' <summary>
    ''' CompanyID.
    ''' </summary>
    ''' <remarks></remarks>
    Private _companyID As String = String.Empty
    ''' <summary>
    ''' company Using Lanletec
    ''' </summary>
    ''' <remarks></remarks>
    Private _companyName As String = String.Empty
    ''' <summary>
    ''' Free parameter to store useful information related to Lanletec's module.
    ''' Lanletec's module is stores in curly bracket. Eg {LA}
    ''' </summary>
    ''' <remarks></remarks>
    Private _modules As String = String.Empty
    ''' <summary>
    ''' Last working day of Lanletec
    ''' </summary>
    ''' <remarks></remarks>
    Private _expiryDate As SmartDate
    ''' <summary>
    ''' Number of Lanletec users
    ''' </summary>
    ''' <remarks></remarks>
    Private _users As Byte = 0

    Public ReadOnly Property CompanyID() As String
        Get
            Return _companyID
        End Get
    End Property
    Public ReadOnly Property CompanyName() As String
        Get
            Return _companyName
        End Get
    End Property
    Public Property Users() As Byte
        Get
            Return _users
        End Get
        Set(ByVal value As Byte)
            _users = value
        End Set
    End Property
    ''' <summary>
    ''' Filled only by the fetch paths; it stays 0 when the optional registry value S6 is absent.
    ''' </summary>
    Private _webUsers As Int32
    Public ReadOnly Property WebUsers() As Int32
        Get
            Return _webUsers
        End Get
    End Property
    ''' <summary>
    ''' Picks each brace-wrapped token that holds no brace or comma, trimmed; "{LA}{ FA }" gives LA
    ''' and FA, while "{LA,FA}" gives nothing because the comma breaks the match.
    ''' </summary>
    Public Function SerializedModules() As List(Of String)
        Dim modules As New List(Of String)()
        For Each ma As Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(Me._modules, "(?<=\{)[^\{,\}]+(?=\})")
            modules.Add(ma.Value.Trim())
        Next
        Return modules
    End Function
    ''' <summary>
    ''' Starts True and is cleared only once a loading path has finished, after the hash check on
    ''' the database and file paths.
    ''' </summary>
    Private _demo As Boolean = True
    Public Function DemoMode() As Boolean
        Return Me._demo
    End Function
    Public ReadOnly Property ExpiryDate() As Date
        Get
            Return _expiryDate.Date
        End Get
    End Property
    ''' <summary>
    ''' Builds four lines from localised templates in ResStr; the second formats the expiry as day,
    ''' short month and year, while the last uses the SmartDate's own text.
    ''' </summary>
    Public Function GetSerializationContent() As String
        Dim sb As New StringBuilder()
        sb.AppendFormat(SatResourceProxy.ResStr("Registered for the sole use of {0}."), CompanyName)
        sb.AppendLine()
        'Serial Number: 01-10. Expired on 25-Oct-2015
        'Serial Number: {0}. Expired on {1:dd-MMM-yyyy}
        sb.AppendFormat(SatResourceProxy.ResStr("Serial Number: {0}. Expired on {1:dd-MMM-yyyy}"), CompanyID, ExpiryDate)
        sb.AppendLine()
        sb.AppendFormat(SatResourceProxy.ResStr("Number of users: {0}. Web Users: {1}."), Users, WebUsers)
        sb.AppendLine()
        sb.AppendFormat(SatResourceProxy.ResStr("Expired by: {0}."), Me._expiryDate.ToString())

        Return sb.ToString()
    End Function
    ''' <summary>
    ''' Private, so instances come only from FetchSerialInfo and its helpers, which fill the fields
    ''' directly.
    ''' </summary>
    Private Sub New()

    End Sub
#Region "Read from DB"
    ''' <summary>
    ''' Reads one stored value by key: the column holds Base64 text of encrypted bytes, so it is
    ''' decoded and then decrypted with Crypto. No matching row gives Nothing from ExecuteScalar and
    ''' reaches BusinessRuleStop with the key in the message.
    ''' </summary>
    Private Shared Function ReadSerialKey(key As String, con As SqlClient.SqlConnection) As String
        Dim sql = (<script>
SELECT TOP 1 SUN_DATA FROM dbo.SSINSTAL WHERE INS_TB='VELVATIX' AND INS_KEY=@INS_KEY 
</script>).Value.Trim()
        Using cmd As SqlClient.SqlCommand = con.CreateCommand()
            cmd.CommandType = CommandType.Text
            cmd.CommandText = sql
            cmd.Parameters.AddWithValue("@INS_KEY", key)

            Dim obj = cmd.ExecuteScalar()
            If obj Is Nothing Then
                ExceptionThower.BusinessRuleStop("Serialization is empty ({0})", key)
            End If
            Dim b64 = System.Convert.FromBase64String(obj.ToString().Trim())

            Dim content As String = Crypto.DecryptBytes(b64)

            Return content
        End Using
    End Function
    ''' <summary>
    ''' Loads every field over one open connection, then checks them by recomputing the hash through
    ''' myKey and comparing it with the stored signature S9; all fields must be set before that
    ''' comparison, since each one feeds the hash.
    ''' </summary>
    Private Shared Function FetchSerialInfo_DB() As LanletecSerialInfo
        Dim ser As New LanletecSerialInfo()
        Dim sigature As String = String.Empty



        Try
            Using con As New SqlClient.SqlConnection(Database.LanletecConnection)
                con.Open()

                ser._companyName = ReadSerialKey("S1", con)
                ser._companyID = ReadSerialKey("S2", con)
                ser._modules = ReadSerialKey("S3", con)
                ser._expiryDate.Text = ReadSerialKey("S4", con)
                ' ToInteger gives an Integer that narrows into the Byte field, so a stored count
                ' above 255 overflows and ends in the catch below.
                ser._users = ReadSerialKey("S5", con).ToInteger()
                ser._webUsers = ReadSerialKey("S6", con).ToInteger()
                sigature = ReadSerialKey("S9", con)
            End Using
        Catch ex As Exception
            ' Reached on any read, decode or decrypt failure, including a missing key, so all of
            ' them are reported as an unserialised system.
            ExceptionThower.BusinessRuleStop("System has not been serialized. Please contact SPC-Technology at contact@spc-technology.example")
        End Try

        ' Only the computed side is trimmed; the decrypted signature is compared exactly as read.
        If ser.myKey().Trim().Equals(sigature) Then
            ser._demo = False
        Else
            ExceptionThower.BusinessRuleStop("Serial Number is not valid. Please contact SPC-Technology at contact@spc-technology.example")
        End If
        Return ser
    End Function
#End Region


    ''' <summary>
    ''' Return serialization info. Return nothing if serialization is empty
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function FetchSerialInfo() As LanletecSerialInfo
        ' The database copy is tried first; any exception raised while loading it is logged and
        ' the code falls back to local storage.
        Try
            Return FetchSerialInfo_DB()
        Catch ex As Exception
            TextLogger.Log("Serial on server is empty. User local serial")
        End Try

        Dim ser As New LanletecSerialInfo()



        ' Without an HTTP context the caller is taken to be a desktop process and reads the
        ' registry; under a web request it reads a file under FileRepository.RootFolder instead.
        If System.Web.HttpContext.Current Is Nothing Then

            'Will use the serialization information stored in registry
            'Note: this should not use this method this web application. Should use the FileSystem version below.

            Try
                ' OpenSubKey gives Nothing when the key is absent, so the first GetValue then
                ' throws and the catch below reports the system as unserialised. Registry values
                ' carry no signature, so this branch clears _demo without a hash check.
                Dim regKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\SPC-Technology\Lanletec", False)
                ser._companyName = Crypto.DecryptBytes(regKey.GetValue("S1"))
                ser._companyID = Crypto.DecryptBytes(regKey.GetValue("S2"))
                ser._modules = Crypto.DecryptBytes(regKey.GetValue("S3"))
                ser._expiryDate.Text = Crypto.DecryptBytes(regKey.GetValue("S4"))
                ' Nz substitutes "0" for a missing value before the string narrows into the Byte.
                ser._users = StrUtilities.Nz(Crypto.DecryptBytes(regKey.GetValue("S5")), "0")
                ' S6 is optional here; any failure leaves web users at 0 without aborting the
                ' load.
                Try
                    ser._webUsers = StrUtilities.Nz(Crypto.DecryptBytes(regKey.GetValue("S6")), "0")
                Catch ex1 As Exception
                End Try
                ser._demo = False
            Catch ex As Exception
                ExceptionThower.BusinessRuleStop("System has not been serialized. Please contact SPC-Technology at contact@spc-technology.example")
            End Try


        Else

            'Web apps use the serialization info stored in a file.

            Dim serContent As String = String.Empty
            Try
                ' Reads PSYSTEM.dat as XML; element names match the private field names and CDKey
                ' carries the hash. The Value axis property returns the first matching element's
                ' text, or Nothing when none exists.
                Dim sertext = My.Computer.FileSystem.ReadAllText(FileRepository.RootFolder & "\" & "PSYSTEM.dat")
                Dim xel = XElement.Parse(sertext)
                ser._companyName = xel.Descendants("_companyName").Value
                ser._companyID = xel.Descendants("_companyID").Value
                ser._modules = xel.Descendants("_modules").Value
                ser._expiryDate.Text = xel.Descendants("_expiryDate").Value
                ser._users = xel.Descendants("_users").Value
                ser._webUsers = xel.Descendants("_webUsers").Value
                serContent = xel.Descendants("CDKey").Value.Trim()
            Catch ex As Exception
                ExceptionThower.BusinessRuleStop("System has not been serialized. Please contact SPC-Technology at contact@spc-technology.example")
            End Try
            ' Unlike the registry branch, the file's values are accepted only when CDKey equals
            ' the recomputed hash.
            If ser.myKey().Trim().Equals(serContent) Then
                ser._demo = False
            Else
                ExceptionThower.BusinessRuleStop("Serial Number is not valid. Please contact SPC-Technology at contact@spc-technology.example")
            End If

        End If


        Return ser
    End Function

    ''' <summary>
    ''' The hash covers every licensed field, so changing any of them after loading, such as through
    ''' the Users setter, makes myKey differ from the stored signature.
    ''' </summary>
    Private Function myKey() As String
        Return GetKey(_companyName, _companyID, _users.ToString(), WebUsers, _modules.Trim(), _expiryDate.DBValue)
    End Function


    ''' <summary>
    ''' Concatenates the parts with no separators in a fixed order and hashes them with SHA1 through
    ''' Crypto; for name "AB", ID "01", 5 users, 2 web users and modules "{LA}" the input begins
    ''' "AB0152{LA}" and ends with the expiry's DBValue. Serialisation.GetKey must keep the same
    ''' order.
    ''' </summary>
    Private Shared Function GetKey(ByVal CompanyName As String, ByVal CompanyID As String, ByVal Users As String, ByVal WebUsers As Integer, ByVal modules As String, ByVal ExpiryDate As String) As String
        Dim k As String = CompanyName & CompanyID & CStr(Users) & WebUsers & modules & ExpiryDate
        Dim hash As String = Crypto.GenerateHashDigest(k, HashMethod.SHA1)
        Return hash
    End Function

    ''' <summary>
    ''' Ties the installation to the machine: DigitalSignature.dat in RootFolder must hold the
    ''' SHA384 digest of the computer name, taken as is or upper-cased. A missing file is created
    ''' holding only its own file name, so a digest has to be written into it before the check can
    ''' pass.
    ''' </summary>
    Public Shared Sub CheckSecurityPermission()
        Dim txt = My.Computer.Name
        Dim hash As String = Crypto.GenerateHashDigest(txt, HashMethod.SHA384)
        Dim hashUpper As String = Crypto.GenerateHashDigest(txt.ToUpper(), HashMethod.SHA384)
        Try
            Dim file = FileRepository.RootFolder & "\DigitalSignature.dat"
            If Not My.Computer.FileSystem.FileExists(file) Then
                My.Computer.FileSystem.WriteAllText(file, "DigitalSignature.dat", False)
            End If
            Dim content = My.Computer.FileSystem.ReadAllText(file)
            ' passcode is 0 on a match and 1 otherwise; the If below treats any nonzero Integer as
            ' True.
            Dim passcode As Integer = If(content.Trim() = hash.Trim() OrElse content.Trim() = hashUpper.Trim(), 0, 1)
            If passcode Then
                Throw New SecurityException("Request for the permission of type 'System.Web.AspNetHostingPermission, System, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089' failed")
            End If
        Catch ex As Exception
            ' Every failure, including the mismatch thrown just above, is logged, flushed and
            ' replaced by a SecurityException with a different message, so callers see one
            ' exception type.
            TextLogger.Log(ex)
            TextLogger.Flush()
            Throw New SecurityException("Request for the permission of type 'System.Security.Permissions.FileIOPermission, mscorlib, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089")
        End Try

    End Sub

End Class

''' <summary>
''' Editable counterpart of LanletecSerialInfo: module flags are brace-wrapped tokens kept in one
''' string, and once myKey agrees with a supplied serial code the fields are written encrypted to
''' the registry and to the database, where LanletecSerialInfo reads them back.
''' </summary>
<Serializable()>
Public Class Serialisation


    Private Const STR_LA As String = "{LA}"
    Private Const STR_FA As String = "{FA}"
    Private Const STR_IC As String = "{IC}"
    Private Const STR_SO As String = "{SO}"
    Private Const STR_PO As String = "{PO}"
    Private Const STR_RE As String = "{RE}"
    Private Const STR_CM As String = "{CM}"
    Private Const STR_CSM As String = "{CS}"
    Private Const STR_XL As String = "{XL}"
    Private Const STR_HR As String = "{HR}"
    Private Const STR_EAM As String = "{EA}"

    Private _companyID As String = String.Empty
    Private _companyName As String = String.Empty
    Private _modules As String = String.Empty
    Private _expiryDate As SmartDate
    Private _users As Byte = 0

    Public Property CompanyID() As String
        Get
            Return _companyID
        End Get
        Set(ByVal Value As String)
            _companyID = Value
        End Set
    End Property

    Public Property CompanyName() As String
        Get
            Return _companyName
        End Get
        Set(ByVal Value As String)
            _companyName = Value
        End Set
    End Property
    Public Property Users() As Byte
        Get
            Return _users
        End Get
        Set(ByVal Value As Byte)
            _users = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting True appends the token without checking, so setting it twice leaves "{LA}{LA}";
    ''' setting False removes every copy. FA, IC, SO, PO, RE, CM and HR behave the same way.
    ''' </summary>
    Public Property LA() As Boolean
        Get
            Return _modules.Contains(STR_LA)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                _modules &= STR_LA
            Else
                _modules = _modules.Replace(STR_LA, String.Empty)
            End If
        End Set
    End Property
    Public Property FA() As Boolean
        Get
            Return _modules.Contains(STR_FA)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                _modules &= STR_FA
            Else
                _modules = _modules.Replace(STR_FA, String.Empty)
            End If
        End Set
    End Property
    Public Property IC() As Boolean
        Get
            Return _modules.Contains(STR_IC)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                _modules &= STR_IC
            Else
                _modules = _modules.Replace(STR_IC, String.Empty)
            End If
        End Set
    End Property
    Public Property SO() As Boolean
        Get
            Return _modules.Contains(STR_SO)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                _modules &= STR_SO
            Else
                _modules = _modules.Replace(STR_SO, String.Empty)
            End If
        End Set
    End Property
    Public Property PO() As Boolean
        Get
            Return _modules.Contains(STR_PO)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                _modules &= STR_PO
            Else
                _modules = _modules.Replace(STR_PO, String.Empty)
            End If
        End Set
    End Property
    Public Property RE() As Boolean
        Get
            Return _modules.Contains(STR_RE)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                _modules &= STR_RE
            Else
                _modules = _modules.Replace(STR_RE, String.Empty)
            End If
        End Set
    End Property
    Public Property CM() As Boolean
        Get
            Return _modules.Contains(STR_CM)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                _modules &= STR_CM
            Else
                _modules = _modules.Replace(STR_CM, String.Empty)
            End If
        End Set
    End Property
    Public Property LanletecXL() As Boolean
        Get
            Return _modules.Contains(STR_XL)
        End Get
        Set(ByVal Value As Boolean)
            ' Changes _modules only when the flag really changes, so repeated True adds the token
            ' once; CSM and EAM follow the same pattern.
            If Not LanletecXL = Value Then
                If Value Then
                    _modules &= STR_XL
                Else
                    _modules = _modules.Replace(STR_XL, String.Empty)
                End If
            End If
        End Set
    End Property

    Public Property HR() As Boolean
        Get
            Return _modules.Contains(STR_HR)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                _modules &= STR_HR
            Else
                _modules = _modules.Replace(STR_HR, String.Empty)
            End If
        End Set
    End Property

    Public Property CSM() As Boolean
        Get
            Return _modules.Contains(STR_CSM)
        End Get
        Set(ByVal Value As Boolean)
            If Not CSM = Value Then
                If Value Then
                    _modules &= STR_CSM
                Else
                    _modules = _modules.Replace(STR_CSM, String.Empty)
                End If
            End If
        End Set
    End Property

    Public Property EAM() As Boolean
        Get
            Return _modules.Contains(STR_EAM)
        End Get
        Set(ByVal Value As Boolean)
            If Not EAM = Value Then
                If Value Then
                    _modules &= STR_EAM
                Else
                    _modules = _modules.Replace(STR_EAM, String.Empty)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads back as dd/MM/yyyy text; setting passes the string to SmartDate's Text for parsing.
    ''' </summary>
    Public Property ExpiryDate() As String
        Get
            Return _expiryDate.ToString("dd/MM/yyyy")
        End Get
        Set(ByVal Value As String)
            _expiryDate.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the token string from the flags in one fixed order, so duplicates and unknown
    ''' tokens drop out; "{FA}{LA}{LA}" becomes "{LA}{FA}".
    ''' </summary>
    Private Function sortModules() As String

        Dim str As String = String.Empty
        If LA Then : str &= STR_LA : End If
        If FA Then : str &= STR_FA : End If
        If LanletecXL Then : str &= STR_XL : End If
        If SO Then : str &= STR_SO : End If
        If IC Then : str &= STR_IC : End If
        If PO Then : str &= STR_PO : End If

        If RE Then : str &= STR_RE : End If

        If CM Then : str &= STR_CM : End If

        If CSM Then : str &= STR_CSM : End If

        If HR Then : str &= STR_HR : End If

        If EAM Then : str &= STR_EAM : End If

        Return str
    End Function

    Private _webUsers As Integer = 0
    Public Property WebUsers() As Integer
        Get
            Return _webUsers
        End Get
        Set(value As Integer)
            If _webUsers = value Then
                Exit Property
            Else
                _webUsers = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Users and web users stay 0 here and have to be set through their properties before the key
    ''' is checked.
    ''' </summary>
    Public Sub New(ByVal CompanyId As String, ByVal companyName As String, ByVal modules As String, ByVal expiry As String)
        Me._companyID = CompanyId
        Me._companyName = companyName
        Me._modules = modules
        Me._expiryDate.Text = expiry
    End Sub

    Public Sub New()

    End Sub


    ''' <summary>
    ''' Must stay identical to LanletecSerialInfo.myKey, since a serial accepted here is later
    ''' verified there against the same fields.
    ''' </summary>
    Private Function myKey() As String
        Return GetKey(_companyName, _companyID, _users.ToString(), WebUsers, _modules.Trim(), _expiryDate.DBValue)
    End Function


    Private Shared Function GetKey(ByVal CompanyName As String, ByVal CompanyID As String, ByVal Users As String, ByVal WebUsers As Integer, ByVal modules As String, ByVal ExpiryDate As String) As String
        Dim k As String = CompanyName & CompanyID & CStr(Users) & WebUsers & modules & ExpiryDate
        Dim hash As String = Crypto.GenerateHashDigest(k, HashMethod.SHA1)
        Return hash
    End Function

    ''' <summary>
    ''' Writes only when SerialCode equals the hash of the current fields; otherwise it throws with
    ''' the localised InvalidSerialNumber message. Values are encrypted with Crypto and stored as S1
    ''' to S6 under the same current-user subkey that FetchSerialInfo opens, with the expiry stored
    ''' as DBValue and read back through Text.
    ''' </summary>
    Public Sub StoreSerialToRegistry(ByVal SerialCode As String)
        If Me.myKey() = SerialCode Then
            'Save to My.Computer.Registry
            Dim k As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\SPC-Technology\Lanletec", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
            k.SetValue("S1", Crypto.EncryptStr(_companyName))

            Dim k2 As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\SPC-Technology\Lanletec", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
            k2.SetValue("S2", Crypto.EncryptStr(_companyID))

            Dim k3 As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\SPC-Technology\Lanletec", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
            k3.SetValue("S3", Crypto.EncryptStr(_modules))

            Dim k4 As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\SPC-Technology\Lanletec", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
            k4.SetValue("S4", Crypto.EncryptStr(_expiryDate.DBValue))

            Dim k5 As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\SPC-Technology\Lanletec", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
            k5.SetValue("S5", Crypto.EncryptStr(_users.ToString()))

            Dim k6 As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\SPC-Technology\Lanletec", Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)
            k5.SetValue("S6", Crypto.EncryptStr(_webUsers.ToString()))
        Else
            Throw New Exception(SatResourceProxy.ResStr("InvalidSerialNumber"))
        End If
    End Sub

    ''' <summary>
    ''' Imports a serial file outside a web request: it reads the same XML layout as PSYSTEM.dat,
    ''' then stores to the registry before the database, so a database failure leaves the registry
    ''' already written. Under an HTTP context nothing happens.
    ''' </summary>
    Public Shared Sub UploadSerial(ByVal theFile As String)
        Dim sec As New Serialisation()
        Dim serial As String = String.Empty
        If HttpContext.Current Is Nothing Then
            Try
                Dim sertext = My.Computer.FileSystem.ReadAllText(theFile)
                Dim xel = XElement.Parse(sertext)
                sec._companyName = xel.Descendants("_companyName").Value
                sec._companyID = xel.Descendants("_companyID").Value
                sec._modules = xel.Descendants("_modules").Value
                sec._expiryDate.Text = xel.Descendants("_expiryDate").Value
                ' Element text narrows into the Byte and Integer fields, so a non-numeric or
                ' out-of-range value throws and is reported as an invalid file.
                sec._users = xel.Descendants("_users").Value
                sec._webUsers = xel.Descendants("_webUsers").Value
                serial = xel.Descendants("CDKey").Value
            Catch ex As Exception
                ExceptionThower.BusinessRuleStop("Serialization file is not valid. Please contact SPC-Technology at contact@spc-technology.example")
            End Try
            ' Both stores recheck CDKey against myKey, so a file whose hash does not match throws
            ' at the registry step and reaches neither store.
            sec.StoreSerialToRegistry(serial)
            sec.StoreSerialTo_DB(serial)
        Else

        End If
    End Sub

#Region "Write To DB"
    ''' <summary>
    ''' Mirror of ReadSerialKey: the value is encrypted, Base64-encoded and passed with the table
    ''' tag and key to the stored procedure; the returned count is whatever ExecuteNonQuery reports.
    ''' </summary>
    Private Shared Function WriteSerialKey(key As String, val As String, con As SqlClient.SqlConnection) As Integer
        val = System.Convert.ToBase64String(Crypto.EncryptStr(val))
        Using cmd As SqlClient.SqlCommand = con.CreateCommand()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "velvatix_SSINSTAL_InsertUpdate"
            cmd.Parameters.AddWithValue("@INS_TB", "VELVATIX")
            cmd.Parameters.AddWithValue("@INS_KEY", key)
            cmd.Parameters.AddWithValue("@SUN_DATA", val)
            Dim rst As Integer = cmd.ExecuteNonQuery()

            Return rst
        End Using
    End Function
    ''' <summary>
    ''' Writes all six fields plus the serial code as S9, which FetchSerialInfo_DB compares with its
    ''' recomputed hash; the Byte and Integer counts are converted to text for the String parameter.
    ''' </summary>
    Private Sub StoreSerialTo_DB(ByVal SerialCode As String)

        If Me.myKey() = SerialCode Then
            'Save to Database;
            Using con = New SqlClient.SqlConnection(Database.LanletecConnection)
                con.Open()
                WriteSerialKey("S1", _companyName, con)
                WriteSerialKey("S2", _companyID, con)
                WriteSerialKey("S3", _modules, con)
                WriteSerialKey("S4", _expiryDate.DBValue, con)
                WriteSerialKey("S5", _users, con)
                WriteSerialKey("S6", _webUsers, con)
                WriteSerialKey("S9", SerialCode, con)
            End Using
        Else
            Throw New Exception(SatResourceProxy.ResStr("InvalidSerialNumber"))
        End If

    End Sub
#End Region

End Class
