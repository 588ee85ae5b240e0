Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A ledger interface: how movements of another module become ledger journal lines, line by
''' line (LILine).
''' </summary>
<Serializable()> _
Public Class LI
    Inherits Csla.BusinessBase(Of LI)

#Region " Business Properties "

    Private _DTB As String
    Private _liCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _lookUp As String = String.Empty
    Private _updated As Helper.SmartDate

    <DataObjectField(True, False)> _
    Public ReadOnly Property LiCode() As String
        Get
            Return _liCode
        End Get
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property LookUp() As String
        Get
            Return _lookUp
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lookUp.Equals(value) Then
                _lookUp = value
                PropertyHasChanged("LookUp")
            End If
        End Set
    End Property

    Public Property Updated() As String
        Get
            Return _updated.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _updated.Text.Equals(value) Then
                _updated.Text = value
                PropertyHasChanged("Updated")
            End If
        End Set
    End Property

    ''' <summary>The lines of the interface, as they are stored.</summary>
    Public ReadOnly Property Lines() As LILineInfoList
        Get
            Return LILineInfoList.GetLILineInfoList(_liCode)
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _liCode
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "LiCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("LiCode", 10))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>
    ''' An empty object with its rules checked at once, as the transfer-in dialog takes it.
    ''' </summary>
    Public Shared Function BlankLI() As LI
        Dim item As New LI
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewLI(ByVal liCode As String) As LI
        If KeyDuplicated(liCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), liCode)
        End If
        Return DataPortal.Create(Of LI)(New Criteria(liCode))
    End Function

    Public Shared Function GetLI(ByVal liCode As String) As LI
        Return DataPortal.Fetch(Of LI)(New Criteria(liCode))
    End Function

    Public Shared Sub DeleteLI(ByVal liCode As String)
        DataPortal.Delete(New Criteria(liCode))
        LIInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As LI
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("LI")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        LIInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneLI(ByVal liCode As String) As LI
        If KeyDuplicated(liCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), liCode)
        End If
        Dim copy As LI = MyBase.Clone()
        copy.SetKey(New Criteria(liCode))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _liCode = If(criteria.LiCode, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteLI drop.
    ''' </summary>
    Public Shared Function Exists(ByVal liCode As String) As Boolean
        Return LIInfoList.ContainsCode(liCode)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal liCode As String) As Boolean
        Dim criteria As New Criteria(liCode)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_LI WHERE DTB=@DTB AND LI_CODE=@LI_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LI_CODE", If(criteria.LiCode, String.Empty))
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

#End Region

#Region " Data Access "

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        SetKey(criteria)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        SetKey(criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_LI WHERE DTB=@DTB AND LI_CODE=@LI_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LI_CODE", If(criteria.LiCode, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _liCode = dr.GetString("LI_CODE").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _lookUp = dr.GetString("LOOK_UP").Trim
                        _updated.Text = dr.GetString("UPDATED")
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' One procedure inserts a new key and updates an existing one, so Update calls this too.
    ''' </summary>
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_LI_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LI_CODE", _liCode.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@LOOK_UP", _lookUp.Trim)
                cm.Parameters.AddWithValue("@UPDATED", _updated.DBValue)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_liCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_LI WHERE DTB=@DTB AND LI_CODE=@LI_CODE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LI_CODE", If(criteria.LiCode, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public LiCode As String
        Public Sub New(ByVal liCode As String)
            Me.LiCode = liCode
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one LI row, an item of LIInfoList.
''' </summary>
<Serializable()> _
Public Class LIInfo
    Inherits ReadOnlyBase(Of LIInfo)
    Implements IInfo

    Private _liCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _lookUp As String = String.Empty
    Private _updated As Helper.SmartDate

    Public ReadOnly Property LiCode() As String
        Get
            Return _liCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Updated() As String
        Get
            Return _updated.Text
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookUp
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        LIInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _liCode
    End Function

    Friend Shared Function GetLIInfo(ByVal dr As SafeDataReader) As LIInfo
        Return New LIInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyLIInfo() As LIInfo
        Return New LIInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _liCode = dr.GetString("LI_CODE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _lookUp = dr.GetString("LOOK_UP").Trim
        _updated.Text = dr.GetString("UPDATED")
    End Sub
End Class

End Namespace
