Imports Csla
Imports Csla.Data
Imports velvatix.Helper

''' <summary>
''' A template of business objects: a sample object of one class (AliasId, the string hash of
''' the class's full name) kept serialized in Data, from which the screens make new objects. The
''' key of each new object is IdFormat formatted with the number after CurrentNo, which counts the
''' objects made.
''' </summary>
<Serializable()> _
Public Class TPLInfo
    Inherits ReadOnlyBase(Of TPLInfo)
    Implements IInfo

    Private _aliasId As String = String.Empty
    Public ReadOnly Property AliasId() As String
        Get
            Return _aliasId
        End Get
    End Property

    Private _code As String = String.Empty

    Private _descriptn As String = String.Empty
    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Private _idFormat As String = String.Empty
    Public ReadOnly Property IdFormat() As String
        Get
            Return _idFormat
        End Get
    End Property

    Private _currentNo As Integer
    Public ReadOnly Property CurrentNo() As Integer
        Get
            Return _currentNo
        End Get
    End Property

    Private _data As String = String.Empty
    Public ReadOnly Property Data() As String
        Get
            Return _data
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _aliasId
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function

    Private ReadOnly Property Group As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        TPLInfoList.InvalidateCache()
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _aliasId, _code)
    End Function

    Friend Shared Function GetTPLInfo(ByVal dr As SafeDataReader) As TPLInfo
        Return New TPLInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyTPLInfo(ByVal pAliasId As String, ByVal pCode As String) As TPLInfo
        Dim item As New TPLInfo
        item._aliasId = pAliasId
        item._code = pCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _aliasId = dr.GetString("ALIAS_ID").TrimEnd()
        _code = dr.GetString("CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _idFormat = dr.GetString("ID_FORMAT").TrimEnd()
        _currentNo = dr.GetInt32("CURRENT_NO")
        _data = dr.GetString("DATA").TrimEnd()
    End Sub

    ''' <summary>
    ''' A new object copied from the sample under the next key (IdFormat "TC:L{0:000}" gives
    ''' TC:L008 when CurrentNo is 7; no IdFormat keeps the sample's key); a sample that is not an
    ''' IGenPartObject comes back as it is, and Nothing when the template holds none.
    ''' </summary>
    Public Function CreateBO() As Object
        Dim sample As Object = velvatix.Helper.Base64Serializer.DeserializeObject(Of Object)(_data)
        Dim genPart As IGenPartObject = TryCast(sample, IGenPartObject)
        If genPart Is Nothing Then Return sample
        Dim newId As String = If(String.IsNullOrEmpty(_idFormat), sample.ToString, String.Format(_idFormat, _currentNo + 1))
        Return genPart.CloneBO(newId)
    End Function

    ''' <summary>Counts one more object made from the template.</summary>
    Public Sub UpdateCurrentNo()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlClient.SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "UPDATE velvatix_TPL SET CURRENT_NO = COALESCE(CURRENT_NO, 0) + 1 WHERE DTB = @DTB AND ALIAS_ID = @ALIAS_ID AND CODE = @CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ALIAS_ID", _aliasId)
                cm.Parameters.AddWithValue("@CODE", _code)
                cm.ExecuteNonQuery()
            End Using
        End Using
        _currentNo += 1
        TPLInfoList.InvalidateCache()
    End Sub

End Class
