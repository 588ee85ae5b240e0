Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper

''' <summary>
''' An action of a business form (PbfCode): the command its button runs (ButtonCmd,
''' "Command?key=value&amp;...", the values able to name the document's cells; a command naming
''' "lock" locks the document), the question asked first (Confirmation), where the button shows
''' (VisibleIn: F the form, L the list of documents, S run after a new document is saved), the
''' action that follows it (FollowUpAction) and the flags it marks the document with when done
''' (Flag1..Flag5: each one not empty is written to the document's flag). Suspend is C or S (or Y)
''' when the action is not offered.
''' </summary>
<Serializable()> _
Public Class PFA
    Inherits BusinessBase(Of PFA)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _pbfCode As String = String.Empty
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property PbfCode() As String
        Get
            Return _pbfCode
        End Get
    End Property

    Private _actionCode As String = String.Empty
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property ActionCode() As String
        Get
            Return _actionCode
        End Get
    End Property

    Private _descriptn As String = String.Empty
    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Descriptn", True)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Private _buttonCmd As String = String.Empty
    Public Property ButtonCmd() As String
        Get
            Return _buttonCmd
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ButtonCmd", True)
            If value Is Nothing Then value = String.Empty
            If Not _buttonCmd.Equals(value) Then
                _buttonCmd = value
                PropertyHasChanged("ButtonCmd")
            End If
        End Set
    End Property

    Private _confirmation As String = String.Empty
    Public Property Confirmation() As String
        Get
            Return _confirmation
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Confirmation", True)
            If value Is Nothing Then value = String.Empty
            If Not _confirmation.Equals(value) Then
                _confirmation = value
                PropertyHasChanged("Confirmation")
            End If
        End Set
    End Property

    Private _followUpAction As String = String.Empty
    Public Property FollowUpAction() As String
        Get
            Return _followUpAction
        End Get
        Set(ByVal value As String)
            CanWriteProperty("FollowUpAction", True)
            If value Is Nothing Then value = String.Empty
            If Not _followUpAction.Equals(value) Then
                _followUpAction = value
                PropertyHasChanged("FollowUpAction")
            End If
        End Set
    End Property

    Private _permissionId As String = String.Empty
    Public Property PermissionId() As String
        Get
            Return _permissionId
        End Get
        Set(ByVal value As String)
            CanWriteProperty("PermissionId", True)
            If value Is Nothing Then value = String.Empty
            If Not _permissionId.Equals(value) Then
                _permissionId = value
                PropertyHasChanged("PermissionId")
            End If
        End Set
    End Property

    Private _visibleIn As String = String.Empty
    Public Property VisibleIn() As String
        Get
            Return _visibleIn
        End Get
        Set(ByVal value As String)
            CanWriteProperty("VisibleIn", True)
            If value Is Nothing Then value = String.Empty
            If Not _visibleIn.Equals(value) Then
                _visibleIn = value
                PropertyHasChanged("VisibleIn")
            End If
        End Set
    End Property

    Private _suspend As String = String.Empty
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

    Private _dag As String = String.Empty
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

    Private _flag1 As String = String.Empty
    Public Property Flag1() As String
        Get
            Return _flag1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag1", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag1.Equals(value) Then
                _flag1 = value
                PropertyHasChanged("Flag1")
            End If
        End Set
    End Property

    Private _flag2 As String = String.Empty
    Public Property Flag2() As String
        Get
            Return _flag2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag2", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag2.Equals(value) Then
                _flag2 = value
                PropertyHasChanged("Flag2")
            End If
        End Set
    End Property

    Private _flag3 As String = String.Empty
    Public Property Flag3() As String
        Get
            Return _flag3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag3", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag3.Equals(value) Then
                _flag3 = value
                PropertyHasChanged("Flag3")
            End If
        End Set
    End Property

    Private _flag4 As String = String.Empty
    Public Property Flag4() As String
        Get
            Return _flag4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag4", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag4.Equals(value) Then
                _flag4 = value
                PropertyHasChanged("Flag4")
            End If
        End Set
    End Property

    Private _flag5 As String = String.Empty
    Public Property Flag5() As String
        Get
            Return _flag5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag5", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag5.Equals(value) Then
                _flag5 = value
                PropertyHasChanged("Flag5")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _pbfCode, _actionCode)
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ActionCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ActionCode", 20))
        ValidationRules.AddRule(AddressOf FormIsStored, "PbfCode")
        ValidationRules.AddRule(AddressOf FollowUpIsAnotherAction, "FollowUpAction")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("VisibleIn", "^[FLS]?$"))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Suspend", "^[CSYN]?$"))
        ValidationRules.AddRule(AddressOf UsrMan.DAInfoList.ContainsDAG, "Dag")
        MyBase.AddBusinessRules()
    End Sub

    Private Shared Function FormIsStored(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim action As PFA = DirectCast(target, PFA)
        If PBFInfoList.ContainsCode(action._pbfCode) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("PBF"), action._pbfCode)
        Return False
    End Function

    ''' <summary>An action that followed itself would run for ever.</summary>
    Private Shared Function FollowUpIsAnotherAction(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim action As PFA = DirectCast(target, PFA)
        If Not action._followUpAction.Trim.Equals(action._actionCode.Trim, StringComparison.OrdinalIgnoreCase) Then Return True
        e.Description = SatResourceProxy.ResStr("An action can not follow itself")
        Return False
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankPFA() As PFA
        Dim item As New PFA
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewPFA(ByVal pPbfCode As String, ByVal pActionCode As String) As PFA
        If KeyDuplicated(pPbfCode, pActionCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("PFA"))
        End If
        Return DataPortal.Create(Of PFA)(New Criteria(pPbfCode, pActionCode))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetPFA(ByVal pPbfCode As String, ByVal pActionCode As String) As PFA
        Return DataPortal.Fetch(Of PFA)(New Criteria(pPbfCode, pActionCode))
    End Function

    Public Shared Sub DeletePFA(ByVal pPbfCode As String, ByVal pActionCode As String)
        DataPortal.Delete(New Criteria(pPbfCode, pActionCode))
    End Sub

    ''' <summary>
    ''' The key as one ID, its parts joined by colons: PbfCode:ActionCode. A missing part
    ''' reads as empty.
    ''' </summary>
    Private Shared Function SplitId(ByVal ID As String) As String()
        Dim parts As String() = If(ID, String.Empty).Split(":"c)
        Return Enumerable.Range(0, 2).Select(Function(i) If(i < parts.Length, parts(i).Trim, String.Empty)).ToArray
    End Function

    Public Shared Function NewBO(ByVal ID As String) As PFA
        Dim key As String() = SplitId(ID)
        Return NewPFA(key(0), key(1))
    End Function

    ''' <summary>An ID of the form code alone (the business forms' screen's FormActions) opens the form's first action.</summary>
    Public Shared Function GetBO(ByVal ID As String) As PFA
        Dim key As String() = SplitId(ID)
        If key(1).Length = 0 Then key(1) = If(PFAInfoList.GetPFAInfoListByFormId(key(0)).Select(Function(a) a.ActionCode).FirstOrDefault, String.Empty)
        Return GetPFA(key(0), key(1))
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pPbfCode As String, ByVal pActionCode As String) As Boolean
        Return PFAInfoList.ContainsCode(pPbfCode, pActionCode)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pPbfCode As String, ByVal pActionCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PFA WHERE DTB = @DTB AND PBF_CODE = @PBF_CODE AND ACTION_CODE = @ACTION_CODE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pPbfCode, pActionCode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As PFA
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("PFA")))
        ApplyEdit()
        Save = MyBase.Save()
        PFAInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function ClonePFA(ByVal pPbfCode As String, ByVal pActionCode As String) As PFA
        If KeyDuplicated(pPbfCode, pActionCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("PFA"))
        End If
        Dim item As PFA = MyBase.Clone()
        item._pbfCode = pPbfCode
        item._actionCode = pActionCode
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pPbfCode As String, ByVal pActionCode As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@PBF_CODE", If(pPbfCode, String.Empty).Trim())
        cm.Parameters.AddWithValue("@ACTION_CODE", If(pActionCode, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _pbfCode = criteria.PbfCode
        _actionCode = criteria.ActionCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_PFA WHERE DTB = @DTB AND PBF_CODE = @PBF_CODE AND ACTION_CODE = @ACTION_CODE"
                AddKeyParameters(cm, _DTB, criteria.PbfCode, criteria.ActionCode)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _pbfCode = dr.GetString("PBF_CODE").TrimEnd()
                        _actionCode = dr.GetString("ACTION_CODE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _buttonCmd = dr.GetString("BUTTON_CMD").TrimEnd()
                        _confirmation = dr.GetString("CONFIRMATION").TrimEnd()
                        _followUpAction = dr.GetString("FOLLOW_UP_ACTION").TrimEnd()
                        _permissionId = dr.GetString("PERMISSION_ID").TrimEnd()
                        _visibleIn = dr.GetString("VISIBLE_IN").TrimEnd()
                        _suspend = dr.GetString("SUSPEND").TrimEnd()
                        _dag = dr.GetString("DAG").TrimEnd()
                        _flag1 = dr.GetString("FLAG1").TrimEnd()
                        _flag2 = dr.GetString("FLAG2").TrimEnd()
                        _flag3 = dr.GetString("FLAG3").TrimEnd()
                        _flag4 = dr.GetString("FLAG4").TrimEnd()
                        _flag5 = dr.GetString("FLAG5").TrimEnd()
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_PFA_InsertUpdate"
                AddKeyParameters(cm, _DTB, _pbfCode, _actionCode)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@BUTTON_CMD", _buttonCmd.Trim())
                cm.Parameters.AddWithValue("@CONFIRMATION", _confirmation.Trim())
                cm.Parameters.AddWithValue("@FOLLOW_UP_ACTION", _followUpAction.Trim())
                cm.Parameters.AddWithValue("@PERMISSION_ID", _permissionId.Trim())
                cm.Parameters.AddWithValue("@VISIBLE_IN", _visibleIn.Trim())
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim())
                cm.Parameters.AddWithValue("@DAG", _dag.Trim())
                cm.Parameters.AddWithValue("@FLAG1", _flag1.Trim())
                cm.Parameters.AddWithValue("@FLAG2", _flag2.Trim())
                cm.Parameters.AddWithValue("@FLAG3", _flag3.Trim())
                cm.Parameters.AddWithValue("@FLAG4", _flag4.Trim())
                cm.Parameters.AddWithValue("@FLAG5", _flag5.Trim())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_pbfCode, _actionCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_PFA WHERE DTB = @DTB AND PBF_CODE = @PBF_CODE AND ACTION_CODE = @ACTION_CODE"
                AddKeyParameters(cm, _DTB, criteria.PbfCode, criteria.ActionCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        PFAInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public PbfCode As String
        Public ActionCode As String
        Public Sub New(ByVal pPbfCode As String, ByVal pActionCode As String)
            PbfCode = pPbfCode
            ActionCode = pActionCode
        End Sub
    End Class

#End Region

#Region " IGenPartObject "

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim key As String() = SplitId(newId)
        Return ClonePFA(key(0), key(1))
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(PFA).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "PFA"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return PFAInfoList.GetPFAInfoList()
    End Function

#End Region

End Class
