' Defines the editable ICON record and its read-only ICONInfo view, both stored as one row of
' velvatix_RFMSC. The row is identified by the context's BE code, the table tag "ICO" and a
' fixed-width KEY_FIELDS string. Field values are packed into and cut out of KEY_FIELDS and
' PSM_DATA at positions given by ClassSchema(Of ICON), which also supplies the validation rules.
' Public factories go through the CSLA data portal with a Criteria holding the two key parts.
' String IDs take the form "colCode:iconNo" and are split by one regex, and saves and server-side
' portal calls invalidate the ICONInfoList cache.
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports System.Data.SqlClient
Imports velvatix.Helper
Imports velvatix.BO.BusinessRules
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.Security.Permissions
Imports System.Security
Imports System.ComponentModel
Imports System.Drawing
Imports System.Collections.Generic

' Generator version: 23.01.953, Date: 27/may/2015 04:21:37p.m. 
<Serializable()> _
Public Class ICON
    Inherits BusinessBase(Of ICON)
    Implements IComparable, IGenPartObject

    ''' <summary>
    ''' The BE code captured at construction, sent as VELVATIX_DB by fetch, insert and delete.
    ''' </summary>
    Private _DTB As String = String.Empty
    Private _SITE As String = String.Empty
    ''' <summary>
    ''' Written to VELVATIX_TB, which separates these rows from others in velvatix_RFMSC.
    ''' </summary>
    Public Const ICO As String = "ICO"
    ''' <summary>
    ''' Shared by every ICON instance, so inserts within one process run one at a time.
    ''' </summary>
    Private Shared _lockObj As New Object
    Private _colCode As String = String.Empty ' 1
    Private _iconNo As String = String.Empty ' 2
    Private _regexValue As String = String.Empty ' 3
    Private _iconKey As String = String.Empty ' 7
#Region " Business Properties and Methods "
    ' place field declaration for each Module-Level field here
    <DataObjectField(True, False)> _
    Public ReadOnly Property ColCode() As String
        Get
            Return _colCode
        End Get
    End Property
    ' place field declaration for each Module-Level field here
    <DataObjectField(True, False)> _
    Public ReadOnly Property IconNo() As String
        Get
            Return _iconNo
        End Get
    End Property

    Public Property RegexValue() As String
        Get
            Return _regexValue
        End Get
        Set(ByVal value As String)
            ' With True, CanWriteProperty throws when the current user may not write the property.
            ' Nothing is turned into an empty string, and PropertyHasChanged runs only on a real
            ' change, so assigning the same value leaves the object unchanged.
            CanWriteProperty("RegexValue", True)
            If value Is Nothing Then value = String.Empty
            If Not _regexValue.Equals(value) Then
                _regexValue = value
                PropertyHasChanged("RegexValue")
            End If
        End Set
    End Property

    Public Property IconKey() As String
        Get
            Return _iconKey
        End Get
        Set(value As String)
            CanWriteProperty("IconKey", True)
            If value Is Nothing Then value = String.Empty
            If Not _iconKey.Equals(value) Then
                _iconKey = value
                PropertyHasChanged("IconKey")
            End If
        End Set
    End Property

    Public ReadOnly Property Picture As Image
        Get
            ' Looked up from the resource proxy by IconKey on every read, with no caching, unlike
            ' ICONInfo.Picture.
            Return velvatix.Helper.SatResourceProxy.ResImg(_iconKey, Nothing)
        End Get

    End Property

    Protected Overrides Function GetIdValue() As Object
        ' Example: colCode "AB " and iconNo "01" give "AB:01". GetBO, NewBO, Exists and CompareTo
        ' split this same form apart.
        Return String.Format("{0}:{1}", _colCode.Trim, _iconNo.Trim)
    End Function

    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo
        Dim _id As String = IDObject.ToString  ' colcode:iconNo
        ' The regex matches the text before the first colon and each run after a colon. "AB:01"
        ' yields "AB" and "01", and "AB:" yields "AB" and an empty second part. A string without a
        ' colon yields one match, so reading the second one throws.
        Dim _matches As MatchCollection = Regex.Matches(_id, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim _par2 As String = _matches(0).Value.Trim
        Dim _par3 As String = _matches(1).Value.Trim
        ' Orders by colCode, then by iconNo, using VB string operators, so the order follows the
        ' project's Option Compare setting.
        If _colCode.Trim < _par2 Then
            Return -1
        ElseIf _colCode.Trim > _par2 Then
            Return 1
        Else
            If _iconNo.Trim < _par3 Then
                Return -1
            ElseIf _iconNo.Trim > _par3 Then
                Return 1
            Else
                Return 0
            End If
        End If
    End Function
#End Region
#Region " Validation Rules "

    Private Sub AddSharedCommonRules()

    End Sub

    ''' <summary>
    ''' Adds rules per schema field: Required adds StringRequired at priority 0, and a non-empty
    ''' RegexPattern adds RegExMatch at priority 1. Each rule uses FieldName as the property it
    ''' checks and reports under. An empty schema list adds no rules.
    ''' </summary>
    Protected Overrides Sub AddBusinessRules()
        AddSharedCommonRules()
        For Each _FF As velvatix.BO.BusinessRules.ClassField In velvatix.BO.BusinessRules.ClassSchema(Of ICON)._fieldList
            If _FF.Required Then
                ValidationRules.AddRule(AddressOf CommonRules.StringRequired, _FF.FieldName, 0)
            End If
            If Not String.IsNullOrEmpty(_FF.RegexPattern) Then
                ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs(_FF.FieldName, _FF.RegexPattern), 1)
            End If
        Next
        MyBase.AddBusinessRules()
    End Sub


#End Region


    ''' <summary>
    ''' Non-public, so instances come from the factories and the data portal. The current BE code is
    ''' read here, at construction.
    ''' </summary>
    Private Sub New()
        _DTB = velvatix.Helper.Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>
    ''' Bypasses the data portal, so no key is set and no rules have been checked.
    ''' </summary>
    Public Shared Function BlankICON() As ICON
        Return New ICON()
    End Function

    Public Shared Function NewICON(ByVal pColCode As String, ByVal pIconNo As String) As ICON
        ' Refuses a key already stored for the current BE code by throwing a SecurityException
        ' whose message is built from the NOACCESS and ICON resource strings.
        If KeyDuplicated(pColCode, pIconNo) Then
            Throw New SecurityException(String.Format(SatResourceProxy.ResStr("NOACCESS"), velvatix.Helper.SatResourceProxy.ResStr("ICON")))
        End If
        ' Ends in DataPortal_Create, which sets the key fields and runs the rules.
        Return DataPortal.Create(Of ICON)(New Criteria(pColCode, pIconNo))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As ICON
        Dim _matches As MatchCollection = Regex.Matches(ID, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim _par2 As String = _matches(0).Value.Trim
        Dim _par3 As String = _matches(1).Value.Trim
        Return NewICON(_par2, _par3)
    End Function

    Public Shared Function GetICON(ByVal pColCode As String, ByVal pIconNo As String) As ICON
        Return DataPortal.Fetch(Of ICON)(New Criteria(pColCode, pIconNo))
    End Function

    ''' <summary>
    ''' Splits ID the same way as CompareTo and fetches that key.
    ''' </summary>
    Public Shared Function GetBO(ByVal ID As String) As ICON
        Dim _matches As MatchCollection = Regex.Matches(ID, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim _par2 As String = _matches(0).Value.Trim
        Dim _par3 As String = _matches(1).Value.Trim
        Return GetICON(_par2, _par3)
    End Function

    Public Shared Sub DeleteICON(ByVal pColCode As String, ByVal pIconNo As String)
        DataPortal.Delete(New Criteria(pColCode, pIconNo))
    End Sub

    ''' <summary>
    ''' Refuses unchanged or invalid objects, commits open edit levels with ApplyEdit and clears the
    ''' list cache before saving. Callers must keep the object that is returned.
    ''' </summary>
    Public Overloads Overrides Function Save() As ICON
        If Not IsDirty Then Throw New ValidationException(velvatix.Helper.SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(velvatix.Helper.SatResourceProxy.ResStr("INVALID"), velvatix.Helper.SatResourceProxy.ResStr("ICON")))
        ApplyEdit()
        ICONInfoList.InvalidateCache()
        Return MyBase.Save
    End Function

    Public Function CloneICON(ByVal ID As String) As ICON
        Dim _matches As MatchCollection = Regex.Matches(ID, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim _par2 As String = _matches(0).Value.Trim
        Dim _par3 As String = _matches(1).Value.Trim
        Return CloneICON(_par2, _par3)
    End Function
    Public Function CloneICON(ByVal pColCode As String, ByVal pIconNo As String) As ICON
        ' Clone gives a copy whose key is written straight to the fields, bypassing the setters.
        ' MarkNew then makes the copy save as a new record.
        Dim _ret As ICON = MyBase.Clone()
        _ret._colCode = pColCode
        _ret._iconNo = pIconNo
        _ret.MarkNew()
        _ret.ApplyEdit()
        Return _ret
    End Function

    ''' <summary>
    ''' RunLocal keeps creation on the calling side, with no database access.
    ''' </summary>
    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _colCode = criteria._colCode
        _iconNo = criteria._iconNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using _mgr As ConnectionManager = ConnectionManager.GetManager
            Using _cmd As SqlCommand = _mgr.Connection.CreateCommand
                _cmd.CommandType = System.Data.CommandType.Text
                _cmd.CommandText = _
                  <SqlText>SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS</SqlText>.Value.Trim
                _cmd.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                _cmd.Parameters.AddWithValue("@VELVATIX_TB", ICO)
                ' criteria.Key is the key packed by schema positions, and it is compared as is
                ' with KEY_FIELDS.
                _cmd.Parameters.AddWithValue("@KEY_FIELDS", criteria.Key)

                Using _dr As SafeDataReader = New SafeDataReader(_cmd.ExecuteReader())
                    ' When no row matches, MarkOld is skipped, so the returned object keeps its
                    ' blank fields and its new state.
                    If _dr.Read() Then
                        FetchObject(_dr)
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    Private Overloads Sub FetchObject(ByVal dr As Csla.Data.SafeDataReader)
        ' Trailing spaces are trimmed first. GetSubData tolerates the shorter strings and returns
        ' a partial or empty value for fields past the end.
        Dim _data As String = dr.GetString("PSM_DATA").TrimEnd()
        Dim _keyfields As String = dr.GetString("KEY_FIELDS").TrimEnd()
        _colCode = ClassSchema(Of ICON).GetSubData("_colCode", _keyfields).TrimEnd()
        _iconNo = ClassSchema(Of ICON).GetSubData("_iconNo", _keyfields).TrimEnd()
        _regexValue = ClassSchema(Of ICON).GetSubData("_regexValue", _data).TrimEnd()
        _iconKey = ClassSchema(Of ICON).GetSubData("_iconKey", _data).TrimEnd()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        ' DataPortal_Update delegates here, so inserts and updates both run this stored procedure
        ' under the shared lock.
        SyncLock _lockObj
            Using _mgr As ConnectionManager = ConnectionManager.GetManager()
                Using _Cmd As SqlCommand = _mgr.Connection.CreateCommand
                    _Cmd.CommandType = System.Data.CommandType.StoredProcedure
                    _Cmd.CommandText = "velvatix_RFMSC_InsertUpdate"
                    AddInsertParameters(_Cmd)
                    _Cmd.ExecuteNonQuery()
                End Using
            End Using
        End SyncLock
    End Sub

    Private Sub AddInsertParameters(ByVal cm As SqlCommand)
        ' Both records start empty and are filled field by field through SetSubData at their
        ' schema positions.
        Dim _data As String = String.Empty
        ClassSchema(Of ICON).SetSubData("_regexValue", _regexValue, _data)
        ClassSchema(Of ICON).SetSubData("_iconKey", _iconKey, _data)
        Dim _keyfields As String = String.Empty
        ClassSchema(Of ICON).SetSubData("_colCode", _colCode, _keyfields)
        ClassSchema(Of ICON).SetSubData("_iconNo", _iconNo, _keyfields)
        cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
        cm.Parameters.AddWithValue("@VELVATIX_TB", ICO)
        ' KEY_FIELDS is sent trimmed. LOOKUP carries the same Root value that ICONInfo.LookUp
        ' returns.
        cm.Parameters.AddWithValue("@KEY_FIELDS", _keyfields.Trim)
        cm.Parameters.AddWithValue("@LOOKUP", _colCode.Root)
        cm.Parameters.AddWithValue("@UPDATED", Today.ToSunDate)
        cm.Parameters.AddWithValue("@PSM_DATA", _data)
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' Takes the same path as insert, so the stored procedure receives identical parameters
        ' either way.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        ' Deletes by the object's current key fields, using the same command as DeleteICON.
        DataPortal_Delete(New Criteria(_colCode, _iconNo))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using _mgr As ConnectionManager = ConnectionManager.GetManager
            Using _cmd As SqlCommand = _mgr.Connection.CreateCommand
                _cmd.CommandType = System.Data.CommandType.Text
                _cmd.CommandText = _
                     <SqlText>DELETE velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB AND KEY_FIELDS=@KEY_FIELDS</SqlText>.Value.Trim
                _cmd.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                _cmd.Parameters.AddWithValue("@VELVATIX_TB", ICO)
                _cmd.Parameters.AddWithValue("@KEY_FIELDS", criteria.Key)

                _cmd.ExecuteNonQuery()

            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_OnDataPortalInvokeComplete(ByVal e As DataPortalEventArgs)
        ' Only the server side clears the cache here, after each data portal call on this object.
        If ApplicationContext.ExecutionLocation = ApplicationContext.ExecutionLocations.Server Then
            ICONInfoList.InvalidateCache()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same split as GetBO, so Exists("AB:01") asks whether colCode "AB" with iconNo "01"
    ''' is stored.
    ''' </summary>
    Public Shared Function Exists(ByVal ID As String) As Boolean
        Dim _matches As MatchCollection = Regex.Matches(ID, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim _par2 As String = _matches(0).Value.Trim
        Dim _par3 As String = _matches(1).Value.Trim
        Return KeyDuplicated(_par2, _par3)
    End Function
    ''' <summary>
    ''' Counts rows for the current BE code, "ICO" and the packed key, doubling single quotes in the
    ''' key inside the SQL text. Any count above zero means the key is taken. Because the method is
    ''' shared, it reads the BE code from the context instead of _DTB.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal pColCode As String, ByVal pIconNo As String) As Boolean
        Dim _keysData As String = String.Empty
        ClassSchema(Of ICON).SetSubData("_colCode", pColCode, _keysData)
        ClassSchema(Of ICON).SetSubData("_iconNo", pIconNo, _keysData)
        Dim _SQL As String
        _SQL = (<SqlText>SELECT COUNT(*) FROM velvatix_RFMSC WHERE VELVATIX_DB='<%= Context.velvatixContext.CurrentBECode %>' AND VELVATIX_TB='<%= ICO %>' AND KEY_FIELDS='<%= _keysData.Replace("'", "''") %>'</SqlText>.Value.Trim)
        Return SQLCommander.GetScalarInteger(_SQL, "") > 0
    End Function


    ''' <summary>
    ''' Interface entry point: splits newId the same way as GetBO and returns a new copy under that
    ''' key.
    ''' </summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim _matches As MatchCollection = Regex.Matches(newId, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim _par2 As String = _matches(0).Value.Trim
        Dim _par3 As String = _matches(1).Value.Trim
        Return CloneICON(_par2, _par3)
    End Function

    ''' <summary>
    ''' Instance wrapper over the shared GetBO. The current object's state plays no part.
    ''' </summary>
    Public Function getBO1(ByVal id As String) As Object
        Return GetBO(id)
    End Function

    Private Function IGenPartObject_GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return Me.getBO1(id)
    End Function

    ' Nella classe che implementa l'interfaccia    

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(ICON).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        ' The full type name returned by myFullName, passed through Leaf.
        Return GetType(ICON).ToString.Leaf
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        ' Supplies the ICONInfoList list for queries.
        Return ICONInfoList.GetICONInfoList()
    End Function

#Region "Criteria"

    ''' <summary>
    ''' Serializable because it crosses the data portal carrying the two key parts.
    ''' </summary>
    <Serializable()> _
    Private Class Criteria
        Public _colCode As String = String.Empty
        Public _iconNo As String = String.Empty

        Public Sub New(ByVal pColCode As String, ByVal pIconNo As String)
            _colCode = pColCode
            _iconNo = pIconNo
        End Sub

        ''' <summary>
        ''' Packs both parts at their schema positions into the same layout that AddInsertParameters
        ''' builds for KEY_FIELDS before trimming it.
        ''' </summary>
        Public Function Key() As String
            Dim _out As String = String.Empty
            ClassSchema(Of ICON).SetSubData("_colCode", _colCode, _out)
            ClassSchema(Of ICON).SetSubData("_iconNo", _iconNo, _out)
            Return _out
        End Function

    End Class

#End Region

End Class
' Generator version: 23.01.953, Date: 27/may/2015 04:21:36p.m. 
<Serializable()> _
Public Class ICONInfo
    Inherits ReadOnlyBase(Of ICONInfo)
    Implements IComparable
    Implements IInfo

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    ''' <summary>
    ''' Interface members kept private and fixed: both groups are empty, and nothing in this class
    ''' sets URLCommand.
    ''' </summary>
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

#Region " Business Properties and Methods "

    Private _colCode As String = String.Empty ' 1
    Private _iconNo As String = String.Empty ' 2
    Private _regexValue As String = String.Empty ' 3
    Private _iconKey As String = String.Empty ' 7
    ''' <summary>
    ''' Holds the image loaded on the first read of Picture.
    ''' </summary>
    Private _picture As Image


    Public ReadOnly Property ColCode() As String
        Get
            Return _colCode
        End Get
    End Property

    Public ReadOnly Property IconNo() As String
        Get
            Return _iconNo
        End Get
    End Property


    Public ReadOnly Property RegexValue() As String
        Get
            Return _regexValue
        End Get
    End Property


    Public ReadOnly Property IconKey() As String
        Get
            Return _iconKey
        End Get
    End Property

    Public ReadOnly Property Picture As Drawing.Image
        Get
            ' The image is loaded once and kept. If the proxy returns Nothing, the lookup repeats
            ' on the next read.
            If _picture Is Nothing Then
                _picture = velvatix.Helper.SatResourceProxy.ResImg(_iconKey, Nothing)
            End If
            Return _picture
        End Get

    End Property

    Protected Overrides Function GetIdValue() As Object
        ' Same "colCode:iconNo" form as ICON, so both types parse and compare IDs alike.
        Return String.Format("{0}:{1}", _colCode.Trim, _iconNo.Trim)
    End Function

    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo
        Dim _id As String = IDObject.ToString  ' colcode:iconNo
        Dim _matches As MatchCollection = Regex.Matches(_id, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim _par2 As String = _matches(0).Value.Trim
        Dim _par3 As String = _matches(1).Value.Trim
        If _colCode.Trim < _par2 Then
            Return -1
        ElseIf _colCode.Trim > _par2 Then
            Return 1
        Else
            If _iconNo.Trim < _par3 Then
                Return -1
            ElseIf _iconNo.Trim > _par3 Then
                Return 1
            Else
                Return 0
            End If
        End If
    End Function

    '' Interface velvatix.Helper.IInfo

    Public ReadOnly Property Code As String Implements velvatix.Helper.IInfo.Code
        Get
            Return _colCode
        End Get
    End Property

    Public ReadOnly Property LookUp As String Implements velvatix.Helper.IInfo.LookUp
        Get
            ' The same value that ICON sends as @LOOKUP when saving.
            Return _colCode.Root
        End Get
    End Property

    Public ReadOnly Property Description As String Implements velvatix.Helper.IInfo.Description
        Get
            ' The icon key also serves as the resource key for the description text.
            Return velvatix.Helper.SatResourceProxy.ResStr(_iconKey)
        End Get
    End Property

    Public Sub InvalidateCache() Implements velvatix.Helper.IInfo.InvalidateCache
        ' Clears the shared list cache, not just this item.
        ICONInfoList.InvalidateCache()
    End Sub

#End Region

    ''' <summary>
    ''' Placeholder with only the key parts set. Every other field stays empty, so Picture resolves
    ''' against an empty icon key.
    ''' </summary>
    Friend Shared Function EmptyICONInfo(Optional ByVal pColCode As String = "", Optional ByVal pIconNo As String = "") As ICONInfo
        Return New ICONInfo With {._colCode = pColCode, ._iconNo = pIconNo}
    End Function

    Friend Shared Function GetICONInfo(ByVal dr As SafeDataReader) As ICONInfo
        Return New ICONInfo(dr)
    End Function

    ''' <summary>
    ''' Reads the row exactly as ICON.FetchObject does, with ICON's schema positions, so both types
    ''' follow one layout.
    ''' </summary>
    Private Sub New(ByVal dr As SafeDataReader)
        Dim _data As String = dr.GetString("PSM_DATA").TrimEnd()
        Dim _keyfields As String = dr.GetString("KEY_FIELDS").TrimEnd()
        _colCode = ClassSchema(Of ICON).GetSubData("_colCode", _keyfields).TrimEnd()
        _iconNo = ClassSchema(Of ICON).GetSubData("_iconNo", _keyfields).TrimEnd()
        _regexValue = ClassSchema(Of ICON).GetSubData("_regexValue", _data).TrimEnd()
        _iconKey = ClassSchema(Of ICON).GetSubData("_iconKey", _data).TrimEnd()
    End Sub
    Private Sub New()
        ' empty constructor for cloning
    End Sub

End Class
