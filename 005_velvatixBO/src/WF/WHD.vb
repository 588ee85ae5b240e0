Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace WF

''' <summary>
''' A workflow definition: the business form whose documents it carries (PbfCode), the working
''' location it is entered from, and the form actions run when a document is submitted, when its
''' workflow completes and when it is cancelled (five of each, PFA codes of the form).
''' </summary>
<Serializable()> _
Public Class WHD
    Inherits BusinessBase(Of WHD)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _code As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _pbfCode As String = String.Empty
    Private _entryLocation As String = String.Empty
    Private _submitAction1 As String = String.Empty
    Private _submitAction2 As String = String.Empty
    Private _submitAction3 As String = String.Empty
    Private _submitAction4 As String = String.Empty
    Private _submitAction5 As String = String.Empty
    Private _completeAction1 As String = String.Empty
    Private _completeAction2 As String = String.Empty
    Private _completeAction3 As String = String.Empty
    Private _completeAction4 As String = String.Empty
    Private _completeAction5 As String = String.Empty
    Private _cancelAction1 As String = String.Empty
    Private _cancelAction2 As String = String.Empty
    Private _cancelAction3 As String = String.Empty
    Private _cancelAction4 As String = String.Empty
    Private _cancelAction5 As String = String.Empty
    Private _suspend As String = String.Empty
    Private _dag As String = String.Empty

    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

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

    Public Property PbfCode() As String
        Get
            Return _pbfCode
        End Get
        Set(ByVal value As String)
            CanWriteProperty("PbfCode", True)
            If value Is Nothing Then value = String.Empty
            If Not _pbfCode.Equals(value) Then
                _pbfCode = value
                PropertyHasChanged("PbfCode")
            End If
        End Set
    End Property

    Public Property EntryLocation() As String
        Get
            Return _entryLocation
        End Get
        Set(ByVal value As String)
            CanWriteProperty("EntryLocation", True)
            If value Is Nothing Then value = String.Empty
            If Not _entryLocation.Equals(value) Then
                _entryLocation = value
                PropertyHasChanged("EntryLocation")
            End If
        End Set
    End Property

    Public Property SubmitAction1() As String
        Get
            Return _submitAction1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("SubmitAction1", True)
            If value Is Nothing Then value = String.Empty
            If Not _submitAction1.Equals(value) Then
                _submitAction1 = value
                PropertyHasChanged("SubmitAction1")
            End If
        End Set
    End Property

    Public Property SubmitAction2() As String
        Get
            Return _submitAction2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("SubmitAction2", True)
            If value Is Nothing Then value = String.Empty
            If Not _submitAction2.Equals(value) Then
                _submitAction2 = value
                PropertyHasChanged("SubmitAction2")
            End If
        End Set
    End Property

    Public Property SubmitAction3() As String
        Get
            Return _submitAction3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("SubmitAction3", True)
            If value Is Nothing Then value = String.Empty
            If Not _submitAction3.Equals(value) Then
                _submitAction3 = value
                PropertyHasChanged("SubmitAction3")
            End If
        End Set
    End Property

    Public Property SubmitAction4() As String
        Get
            Return _submitAction4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("SubmitAction4", True)
            If value Is Nothing Then value = String.Empty
            If Not _submitAction4.Equals(value) Then
                _submitAction4 = value
                PropertyHasChanged("SubmitAction4")
            End If
        End Set
    End Property

    Public Property SubmitAction5() As String
        Get
            Return _submitAction5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("SubmitAction5", True)
            If value Is Nothing Then value = String.Empty
            If Not _submitAction5.Equals(value) Then
                _submitAction5 = value
                PropertyHasChanged("SubmitAction5")
            End If
        End Set
    End Property

    Public Property CompleteAction1() As String
        Get
            Return _completeAction1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CompleteAction1", True)
            If value Is Nothing Then value = String.Empty
            If Not _completeAction1.Equals(value) Then
                _completeAction1 = value
                PropertyHasChanged("CompleteAction1")
            End If
        End Set
    End Property

    Public Property CompleteAction2() As String
        Get
            Return _completeAction2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CompleteAction2", True)
            If value Is Nothing Then value = String.Empty
            If Not _completeAction2.Equals(value) Then
                _completeAction2 = value
                PropertyHasChanged("CompleteAction2")
            End If
        End Set
    End Property

    Public Property CompleteAction3() As String
        Get
            Return _completeAction3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CompleteAction3", True)
            If value Is Nothing Then value = String.Empty
            If Not _completeAction3.Equals(value) Then
                _completeAction3 = value
                PropertyHasChanged("CompleteAction3")
            End If
        End Set
    End Property

    Public Property CompleteAction4() As String
        Get
            Return _completeAction4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CompleteAction4", True)
            If value Is Nothing Then value = String.Empty
            If Not _completeAction4.Equals(value) Then
                _completeAction4 = value
                PropertyHasChanged("CompleteAction4")
            End If
        End Set
    End Property

    Public Property CompleteAction5() As String
        Get
            Return _completeAction5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CompleteAction5", True)
            If value Is Nothing Then value = String.Empty
            If Not _completeAction5.Equals(value) Then
                _completeAction5 = value
                PropertyHasChanged("CompleteAction5")
            End If
        End Set
    End Property

    Public Property CancelAction1() As String
        Get
            Return _cancelAction1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CancelAction1", True)
            If value Is Nothing Then value = String.Empty
            If Not _cancelAction1.Equals(value) Then
                _cancelAction1 = value
                PropertyHasChanged("CancelAction1")
            End If
        End Set
    End Property

    Public Property CancelAction2() As String
        Get
            Return _cancelAction2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CancelAction2", True)
            If value Is Nothing Then value = String.Empty
            If Not _cancelAction2.Equals(value) Then
                _cancelAction2 = value
                PropertyHasChanged("CancelAction2")
            End If
        End Set
    End Property

    Public Property CancelAction3() As String
        Get
            Return _cancelAction3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CancelAction3", True)
            If value Is Nothing Then value = String.Empty
            If Not _cancelAction3.Equals(value) Then
                _cancelAction3 = value
                PropertyHasChanged("CancelAction3")
            End If
        End Set
    End Property

    Public Property CancelAction4() As String
        Get
            Return _cancelAction4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CancelAction4", True)
            If value Is Nothing Then value = String.Empty
            If Not _cancelAction4.Equals(value) Then
                _cancelAction4 = value
                PropertyHasChanged("CancelAction4")
            End If
        End Set
    End Property

    Public Property CancelAction5() As String
        Get
            Return _cancelAction5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CancelAction5", True)
            If value Is Nothing Then value = String.Empty
            If Not _cancelAction5.Equals(value) Then
                _cancelAction5 = value
                PropertyHasChanged("CancelAction5")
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

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Code")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Code", 20))
        ValidationRules.AddRule(AddressOf FormIsStored, "PbfCode")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Suspend", "^[YN]?$"))
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>The business form whose documents the workflow carries must be stored.</summary>
    Private Shared Function FormIsStored(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        If PBFInfoList.ContainsCode(CType(target, WHD)._pbfCode) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("Form {0} is not defined"), CType(target, WHD)._pbfCode)
        Return False
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankWHD() As WHD
        Dim item As New WHD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewWHD(ByVal pCode As String) As WHD
        If KeyDuplicated(pCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("WHD"))
        End If
        Return DataPortal.Create(Of WHD)(New Criteria(pCode))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetWHD(ByVal pCode As String) As WHD
        Return DataPortal.Fetch(Of WHD)(New Criteria(pCode))
    End Function

    Public Shared Sub DeleteWHD(ByVal pCode As String)
        DataPortal.Delete(New Criteria(pCode))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the key as text.</summary>
    Public Shared Function NewBO(ByVal ID As String) As WHD
        Return NewWHD(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As WHD
        Return GetWHD(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pCode As String) As Boolean
        Return WHDInfoList.ContainsCode(pCode)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_WHD WHERE DTB = @DTB AND CODE = @CODE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pCode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As WHD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WHD")))
        ApplyEdit()
        Save = MyBase.Save()
        WHDInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneWHD(ByVal pCode As String) As WHD
        If KeyDuplicated(pCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("WHD"))
        End If
        Dim item As WHD = MyBase.Clone()
        item._code = pCode
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands().Concat({"|", "Detail"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "WHD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return WHDInfoList.GetWHDInfoList()
    End Function

    ''' <summary>The id is the workflow code.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetWHD(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneWHD(newId)
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pCode As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@CODE", If(pCode, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _code = criteria.Code
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_WHD WHERE DTB = @DTB AND CODE = @CODE"
                AddKeyParameters(cm, _DTB, criteria.Code)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _code = dr.GetString("CODE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _pbfCode = dr.GetString("PBF_CODE").TrimEnd()
                        _entryLocation = dr.GetString("ENTRY_LOCATION").TrimEnd()
                        _submitAction1 = dr.GetString("SUBMIT_ACTION1").TrimEnd()
                        _submitAction2 = dr.GetString("SUBMIT_ACTION2").TrimEnd()
                        _submitAction3 = dr.GetString("SUBMIT_ACTION3").TrimEnd()
                        _submitAction4 = dr.GetString("SUBMIT_ACTION4").TrimEnd()
                        _submitAction5 = dr.GetString("SUBMIT_ACTION5").TrimEnd()
                        _completeAction1 = dr.GetString("COMPLETE_ACTION1").TrimEnd()
                        _completeAction2 = dr.GetString("COMPLETE_ACTION2").TrimEnd()
                        _completeAction3 = dr.GetString("COMPLETE_ACTION3").TrimEnd()
                        _completeAction4 = dr.GetString("COMPLETE_ACTION4").TrimEnd()
                        _completeAction5 = dr.GetString("COMPLETE_ACTION5").TrimEnd()
                        _cancelAction1 = dr.GetString("CANCEL_ACTION1").TrimEnd()
                        _cancelAction2 = dr.GetString("CANCEL_ACTION2").TrimEnd()
                        _cancelAction3 = dr.GetString("CANCEL_ACTION3").TrimEnd()
                        _cancelAction4 = dr.GetString("CANCEL_ACTION4").TrimEnd()
                        _cancelAction5 = dr.GetString("CANCEL_ACTION5").TrimEnd()
                        _suspend = dr.GetString("SUSPEND").TrimEnd()
                        _dag = dr.GetString("DAG").TrimEnd()
                        MarkOld()
                    Else
                        _code = criteria.Code
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_WHD_InsertUpdate"
                AddKeyParameters(cm, _DTB, _code)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@PBF_CODE", _pbfCode.Trim())
                cm.Parameters.AddWithValue("@ENTRY_LOCATION", _entryLocation.Trim())
                cm.Parameters.AddWithValue("@SUBMIT_ACTION1", _submitAction1.Trim())
                cm.Parameters.AddWithValue("@SUBMIT_ACTION2", _submitAction2.Trim())
                cm.Parameters.AddWithValue("@SUBMIT_ACTION3", _submitAction3.Trim())
                cm.Parameters.AddWithValue("@SUBMIT_ACTION4", _submitAction4.Trim())
                cm.Parameters.AddWithValue("@SUBMIT_ACTION5", _submitAction5.Trim())
                cm.Parameters.AddWithValue("@COMPLETE_ACTION1", _completeAction1.Trim())
                cm.Parameters.AddWithValue("@COMPLETE_ACTION2", _completeAction2.Trim())
                cm.Parameters.AddWithValue("@COMPLETE_ACTION3", _completeAction3.Trim())
                cm.Parameters.AddWithValue("@COMPLETE_ACTION4", _completeAction4.Trim())
                cm.Parameters.AddWithValue("@COMPLETE_ACTION5", _completeAction5.Trim())
                cm.Parameters.AddWithValue("@CANCEL_ACTION1", _cancelAction1.Trim())
                cm.Parameters.AddWithValue("@CANCEL_ACTION2", _cancelAction2.Trim())
                cm.Parameters.AddWithValue("@CANCEL_ACTION3", _cancelAction3.Trim())
                cm.Parameters.AddWithValue("@CANCEL_ACTION4", _cancelAction4.Trim())
                cm.Parameters.AddWithValue("@CANCEL_ACTION5", _cancelAction5.Trim())
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim())
                cm.Parameters.AddWithValue("@DAG", _dag.Trim())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_code))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_WHD WHERE DTB = @DTB AND CODE = @CODE"
                AddKeyParameters(cm, _DTB, criteria.Code)
                cm.ExecuteNonQuery()
            End Using
        End Using
        WHDInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public Code As String
        Public Sub New(ByVal pCode As String)
            Code = pCode
        End Sub
    End Class

#End Region

End Class

End Namespace
