Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PCM

''' <summary>
''' An item of the work breakdown of a project: WbsId places it in the tree ("1.2" is the second
''' item under item 1), WbsCode is the code budgets and commitments name it by, IsBdgItem marks an
''' item that takes budget values. WbsStatus Locked keeps it from changes (see Save); Suspend Y
''' suspends it.
''' </summary>
<Serializable()> _
Public Class WBI
    Inherits BusinessBase(Of WBI)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty
    Private _storedStatus As String = String.Empty

    Private _wbsId As String = String.Empty
    Private _wbsCode As String = String.Empty
    Private _wbsName As String = String.Empty
    Private _wbsStatus As String = String.Empty
    Private _isBdgItem As Boolean
    Private _startDate As SmartDate
    Private _finishDate As SmartDate
    Private _respManager As String = String.Empty
    Private _analW0 As String = String.Empty
    Private _analW1 As String = String.Empty
    Private _analW2 As String = String.Empty
    Private _analW3 As String = String.Empty
    Private _analW4 As String = String.Empty
    Private _analW5 As String = String.Empty
    Private _analW6 As String = String.Empty
    Private _analW7 As String = String.Empty
    Private _analW8 As String = String.Empty
    Private _analW9 As String = String.Empty
    Private _suspend As String = String.Empty
    Private _dag As String = String.Empty
    Private _updated As SmartDate

    Public ReadOnly Property WbsId() As String
        Get
            Return _wbsId
        End Get
    End Property

    Public Property WbsCode() As String
        Get
            Return _wbsCode
        End Get
        Set(ByVal value As String)
            CanWriteProperty("WbsCode", True)
            If value Is Nothing Then value = String.Empty
            If Not _wbsCode.Equals(value) Then
                _wbsCode = value
                PropertyHasChanged("WbsCode")
            End If
        End Set
    End Property

    Public Property WbsName() As String
        Get
            Return _wbsName
        End Get
        Set(ByVal value As String)
            CanWriteProperty("WbsName", True)
            If value Is Nothing Then value = String.Empty
            If Not _wbsName.Equals(value) Then
                _wbsName = value
                PropertyHasChanged("WbsName")
            End If
        End Set
    End Property

    Public Property WbsStatus() As String
        Get
            Return _wbsStatus
        End Get
        Set(ByVal value As String)
            CanWriteProperty("WbsStatus", True)
            If value Is Nothing Then value = String.Empty
            If Not _wbsStatus.Equals(value) Then
                _wbsStatus = value
                PropertyHasChanged("WbsStatus")
            End If
        End Set
    End Property

    Public Property IsBdgItem() As Boolean
        Get
            Return _isBdgItem
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("IsBdgItem", True)
            If _isBdgItem <> value Then
                _isBdgItem = value
                PropertyHasChanged("IsBdgItem")
            End If
        End Set
    End Property

    Public Property StartDate() As String
        Get
            Return _startDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("StartDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _startDate.Text.Equals(value) Then
                _startDate.Text = value
                PropertyHasChanged("StartDate")
            End If
        End Set
    End Property

    Public Property FinishDate() As String
        Get
            Return _finishDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("FinishDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _finishDate.Text.Equals(value) Then
                _finishDate.Text = value
                PropertyHasChanged("FinishDate")
            End If
        End Set
    End Property

    Public Property RespManager() As String
        Get
            Return _respManager
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RespManager", True)
            If value Is Nothing Then value = String.Empty
            If Not _respManager.Equals(value) Then
                _respManager = value
                PropertyHasChanged("RespManager")
            End If
        End Set
    End Property

    Public Property AnalW0() As String
        Get
            Return _analW0
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalW0", True)
            If value Is Nothing Then value = String.Empty
            If Not _analW0.Equals(value) Then
                _analW0 = value
                PropertyHasChanged("AnalW0")
            End If
        End Set
    End Property

    Public Property AnalW1() As String
        Get
            Return _analW1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalW1", True)
            If value Is Nothing Then value = String.Empty
            If Not _analW1.Equals(value) Then
                _analW1 = value
                PropertyHasChanged("AnalW1")
            End If
        End Set
    End Property

    Public Property AnalW2() As String
        Get
            Return _analW2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalW2", True)
            If value Is Nothing Then value = String.Empty
            If Not _analW2.Equals(value) Then
                _analW2 = value
                PropertyHasChanged("AnalW2")
            End If
        End Set
    End Property

    Public Property AnalW3() As String
        Get
            Return _analW3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalW3", True)
            If value Is Nothing Then value = String.Empty
            If Not _analW3.Equals(value) Then
                _analW3 = value
                PropertyHasChanged("AnalW3")
            End If
        End Set
    End Property

    Public Property AnalW4() As String
        Get
            Return _analW4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalW4", True)
            If value Is Nothing Then value = String.Empty
            If Not _analW4.Equals(value) Then
                _analW4 = value
                PropertyHasChanged("AnalW4")
            End If
        End Set
    End Property

    Public Property AnalW5() As String
        Get
            Return _analW5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalW5", True)
            If value Is Nothing Then value = String.Empty
            If Not _analW5.Equals(value) Then
                _analW5 = value
                PropertyHasChanged("AnalW5")
            End If
        End Set
    End Property

    Public Property AnalW6() As String
        Get
            Return _analW6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalW6", True)
            If value Is Nothing Then value = String.Empty
            If Not _analW6.Equals(value) Then
                _analW6 = value
                PropertyHasChanged("AnalW6")
            End If
        End Set
    End Property

    Public Property AnalW7() As String
        Get
            Return _analW7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalW7", True)
            If value Is Nothing Then value = String.Empty
            If Not _analW7.Equals(value) Then
                _analW7 = value
                PropertyHasChanged("AnalW7")
            End If
        End Set
    End Property

    Public Property AnalW8() As String
        Get
            Return _analW8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalW8", True)
            If value Is Nothing Then value = String.Empty
            If Not _analW8.Equals(value) Then
                _analW8 = value
                PropertyHasChanged("AnalW8")
            End If
        End Set
    End Property

    Public Property AnalW9() As String
        Get
            Return _analW9
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalW9", True)
            If value Is Nothing Then value = String.Empty
            If Not _analW9.Equals(value) Then
                _analW9 = value
                PropertyHasChanged("AnalW9")
            End If
        End Set
    End Property

    Public Property Suspend() As String
        Get
            Return _suspend
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Suspend", True)
            If value Is Nothing Then value = String.Empty
            If Not _suspend.Equals(value) Then
                _suspend = value
                PropertyHasChanged("Suspend")
            End If
        End Set
    End Property

    Public Property Dag() As String
        Get
            Return _dag
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Dag", True)
            If value Is Nothing Then value = String.Empty
            If Not _dag.Equals(value) Then
                _dag = value
                PropertyHasChanged("Dag")
            End If
        End Set
    End Property

    Public Property Updated() As String
        Get
            Return _updated.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Updated", True)
            If value Is Nothing Then value = String.Empty
            If Not _updated.Text.Equals(value) Then
                _updated.Text = value
                PropertyHasChanged("Updated")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _wbsId
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "WbsId")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WbsId", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "WbsCode")
        ValidationRules.AddRule(AddressOf CodeIsFree, "WbsCode")
        ValidationRules.AddRule(AddressOf ParentIsStored, "WbsId")
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>No other item has the code.</summary>
    Private Shared Function CodeIsFree(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As WBI = CType(target, WBI)
        Dim other As WBIInfo = Nothing
        If Not WBIInfoList.GetWBICodeDic.TryGetValue(item._wbsCode, other) OrElse other.WbsId = item._wbsId Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("WBS code {0} is used by item {1}"), item._wbsCode, other.WbsId)
        Return False
    End Function

    ''' <summary>An item below another needs that item to be stored.</summary>
    Private Shared Function ParentIsStored(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim id As String = CType(target, WBI)._wbsId
        If Not id.Contains(".") OrElse WBIInfoList.GetWBIDic.ContainsKey(id.Substring(0, id.LastIndexOf("."c))) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("WBS item {0} has no parent"), id)
        Return False
    End Function

    ''' <summary>
    ''' Gives a budget item a forecast value (FCV) for each month from its start date to its finish
    ''' date, due at the month's end, whose reference ("MS yyyy-MM") it has not yet.
    ''' </summary>
    Public Sub CreateMyMilestones()
        If Not _isBdgItem OrElse _startDate.IsEmpty OrElse _finishDate.IsEmpty Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Milestones used for budget item only"))
        End If
        Dim existing As New HashSet(Of String)(From f In FCVInfoList.GetFCVInfoList() Where f.WbsId = _wbsId Select f.ReferenceNo)
        Dim month As New Date(_startDate.Date.Year, _startDate.Date.Month, 1)
        While month <= _finishDate.Date
            Dim reference As String = String.Format("MS {0:yyyy-MM}", month)
            If Not existing.Contains(reference) Then
                Dim milestone As FCV = FCV.NewForecastValue(_wbsId)
                milestone.ReferenceNo = reference
                milestone.Descriptn = _wbsName
                milestone.EffectiveDate = New SmartDate(month.AddMonths(1).AddDays(-1)).Text
                milestone.Save()
            End If
            month = month.AddMonths(1)
        End While
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankWBI() As WBI
        Dim item As New WBI
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewWBI(ByVal pWbsId As String) As WBI
        If KeyDuplicated(pWbsId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("WBI"))
        End If
        Return DataPortal.Create(Of WBI)(New Criteria(pWbsId))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetWBI(ByVal pWbsId As String) As WBI
        Return DataPortal.Fetch(Of WBI)(New Criteria(pWbsId))
    End Function

    ''' <summary>A new item under pParentId (at the top when empty), numbered after its last child.</summary>
    Public Shared Function NewChildWBI(ByVal pParentId As String) As WBI
        Return NewWBI(WBIInfoList.NextChildId(pParentId))
    End Function

    ''' <summary>Refuses an item that has items below it.</summary>
    Public Shared Sub DeleteWBI(ByVal pWbsId As String)
        If WBIInfoList.GetWBIInfoList().Any(Function(i) i.WbsId.StartsWith(pWbsId & ".")) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("WBS item {0} has items below it"), pWbsId)
        End If
        DataPortal.Delete(New Criteria(pWbsId))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the key as text.</summary>
    Public Shared Function NewBO(ByVal ID As String) As WBI
        Return NewWBI(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As WBI
        Return GetWBI(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pWbsId As String) As Boolean
        Return WBIInfoList.ContainsCode(pWbsId)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pWbsId As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_WBI WHERE DTB = @DTB AND WBS_ID = @WBS_ID"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pWbsId)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As WBI
        Return Save(False)
    End Function

    Public Const Locked As String = "Locked"

    ''' <summary>As Save; a locked item (as stored) is refused unless pUnlock.</summary>
    Public Overloads Function Save(ByVal pUnlock As Boolean) As WBI
        If _storedStatus = Locked AndAlso Not pUnlock Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("WBS item {0} is locked"), _wbsCode)
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WBI")))
        ApplyEdit()
        Save = MyBase.Save()
        WBIInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy of this item under another place, to be inserted when saved, without its code (codes are
    ''' unique) or lock. A place ending "._#Next#_" is the next free one under what precedes it.
    ''' </summary>
    Public Function CloneWBI(ByVal pWbsId As String) As WBI
        Const NextToken As String = "._#Next#_"
        If pWbsId.EndsWith(NextToken) Then pWbsId = WBIInfoList.NextChildId(pWbsId.Substring(0, pWbsId.Length - NextToken.Length))
        If KeyDuplicated(pWbsId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("WBI"))
        End If
        Dim item As WBI = MyBase.Clone()
        item._wbsId = pWbsId
        item._wbsCode = String.Empty
        item._wbsStatus = String.Empty
        item._storedStatus = String.Empty
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands().Concat({"|", "UnLock"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "WBI"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return WBIInfoList.GetWBIInfoList()
    End Function

    ''' <summary>The id is the WBS item's id.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetWBI(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneWBI(newId)
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pWbsId As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@WBS_ID", If(pWbsId, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _wbsId = criteria.WbsId
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_WBI WHERE DTB = @DTB AND WBS_ID = @WBS_ID"
                AddKeyParameters(cm, _DTB, criteria.WbsId)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _wbsId = dr.GetString("WBS_ID").TrimEnd()
                        _wbsCode = dr.GetString("WBS_CODE").TrimEnd()
                        _wbsName = dr.GetString("WBS_NAME").TrimEnd()
                        _wbsStatus = dr.GetString("WBS_STATUS").TrimEnd()
                        _isBdgItem = dr.GetString("IS_BDG_ITEM").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
                        _startDate = New SmartDate(dr.GetDateTime("START_DATE"))
                        _finishDate = New SmartDate(dr.GetDateTime("FINISH_DATE"))
                        _respManager = dr.GetString("RESP_MANAGER").TrimEnd()
                        _analW0 = dr.GetString("ANAL_W0").TrimEnd()
                        _analW1 = dr.GetString("ANAL_W1").TrimEnd()
                        _analW2 = dr.GetString("ANAL_W2").TrimEnd()
                        _analW3 = dr.GetString("ANAL_W3").TrimEnd()
                        _analW4 = dr.GetString("ANAL_W4").TrimEnd()
                        _analW5 = dr.GetString("ANAL_W5").TrimEnd()
                        _analW6 = dr.GetString("ANAL_W6").TrimEnd()
                        _analW7 = dr.GetString("ANAL_W7").TrimEnd()
                        _analW8 = dr.GetString("ANAL_W8").TrimEnd()
                        _analW9 = dr.GetString("ANAL_W9").TrimEnd()
                        _suspend = dr.GetString("SUSPEND").TrimEnd()
                        _dag = dr.GetString("DAG").TrimEnd()
                        _updated = New SmartDate(dr.GetDateTime("UPDATED"))
                        _storedStatus = _wbsStatus
                        MarkOld()
                    Else
                        _wbsId = criteria.WbsId
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_WBI_InsertUpdate"
                AddKeyParameters(cm, _DTB, _wbsId)
                cm.Parameters.AddWithValue("@WBS_CODE", _wbsCode.Trim())
                cm.Parameters.AddWithValue("@WBS_NAME", _wbsName.Trim())
                cm.Parameters.AddWithValue("@WBS_STATUS", _wbsStatus.Trim())
                cm.Parameters.AddWithValue("@IS_BDG_ITEM", If(_isBdgItem, "Y", String.Empty))
                cm.Parameters.AddWithValue("@START_DATE", If(_startDate.IsEmpty, CObj(DBNull.Value), _startDate.Date))
                cm.Parameters.AddWithValue("@FINISH_DATE", If(_finishDate.IsEmpty, CObj(DBNull.Value), _finishDate.Date))
                cm.Parameters.AddWithValue("@RESP_MANAGER", _respManager.Trim())
                cm.Parameters.AddWithValue("@ANAL_W0", _analW0.Trim())
                cm.Parameters.AddWithValue("@ANAL_W1", _analW1.Trim())
                cm.Parameters.AddWithValue("@ANAL_W2", _analW2.Trim())
                cm.Parameters.AddWithValue("@ANAL_W3", _analW3.Trim())
                cm.Parameters.AddWithValue("@ANAL_W4", _analW4.Trim())
                cm.Parameters.AddWithValue("@ANAL_W5", _analW5.Trim())
                cm.Parameters.AddWithValue("@ANAL_W6", _analW6.Trim())
                cm.Parameters.AddWithValue("@ANAL_W7", _analW7.Trim())
                cm.Parameters.AddWithValue("@ANAL_W8", _analW8.Trim())
                cm.Parameters.AddWithValue("@ANAL_W9", _analW9.Trim())
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim())
                cm.Parameters.AddWithValue("@DAG", _dag.Trim())
                cm.Parameters.AddWithValue("@UPDATED", If(_updated.IsEmpty, CObj(DBNull.Value), _updated.Date))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_wbsId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_WBI WHERE DTB = @DTB AND WBS_ID = @WBS_ID"
                AddKeyParameters(cm, _DTB, criteria.WbsId)
                cm.ExecuteNonQuery()
            End Using
        End Using
        WBIInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public WbsId As String
        Public Sub New(ByVal pWbsId As String)
            WbsId = pWbsId
        End Sub
    End Class

#End Region

End Class

End Namespace
