Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper

''' <summary>
''' A user-defined command: what a screen runs for the objects of one class (CmdContext, the
''' class's full name) from a button (ButtonName), from the Command list or by itself at a calling
''' point (CallingPoint: Creating, Created, Edit, Complete, Deleting, Deleted, BeforePosting,
''' AfterPosting). CmdText is the command and its arguments, "Command?key=value&amp;...", a value
''' "[Field]" taking the object's field; Template and NameRange name a report template and its
''' range; SaveReport says whether and how the report is kept (Y or X a workbook, P a PDF file, W a
''' Word document); RefreshAfterRunning (Y) reloads the screen; DbConnection names the connection a
''' script runs on; MailProfile the mail profile that sends the result. Suspend is C when the
''' command is closed and S (or Y) when it is suspended. The sub commands of one CmdId run in turn,
''' one per CmdSequence.
''' </summary>
<Serializable()> _
Public Class CMD
    Inherits CommandParametersBase(Of CMD)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _cmdId As String = String.Empty
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property CmdId() As String
        Get
            Return _cmdId
        End Get
    End Property

    Private _cmdSequence As String = String.Empty
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property CmdSequence() As String
        Get
            Return _cmdSequence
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

    Private _cmdGroup As String = String.Empty
    Public Property CmdGroup() As String
        Get
            Return _cmdGroup
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CmdGroup", True)
            If value Is Nothing Then value = String.Empty
            If Not _cmdGroup.Equals(value) Then
                _cmdGroup = value
                PropertyHasChanged("CmdGroup")
            End If
        End Set
    End Property

    Private _cmdContext As String = String.Empty
    Public Property CmdContext() As String
        Get
            Return _cmdContext
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CmdContext", True)
            If value Is Nothing Then value = String.Empty
            If Not _cmdContext.Equals(value) Then
                _cmdContext = value
                PropertyHasChanged("CmdContext")
            End If
        End Set
    End Property

    Private _callingPoint As String = String.Empty
    Public Property CallingPoint() As String
        Get
            Return _callingPoint
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CallingPoint", True)
            If value Is Nothing Then value = String.Empty
            If Not _callingPoint.Equals(value) Then
                _callingPoint = value
                PropertyHasChanged("CallingPoint")
            End If
        End Set
    End Property

    Private _buttonName As String = String.Empty
    Public Property ButtonName() As String
        Get
            Return _buttonName
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ButtonName", True)
            If value Is Nothing Then value = String.Empty
            If Not _buttonName.Equals(value) Then
                _buttonName = value
                PropertyHasChanged("ButtonName")
            End If
        End Set
    End Property

    Private _cmdText As String = String.Empty
    Public Property CmdText() As String
        Get
            Return _cmdText
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CmdText", True)
            If value Is Nothing Then value = String.Empty
            If Not _cmdText.Equals(value) Then
                _cmdText = value
                PropertyHasChanged("CmdText")
            End If
        End Set
    End Property

    Private _template As String = String.Empty
    Public Property Template() As String
        Get
            Return _template
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Template", True)
            If value Is Nothing Then value = String.Empty
            If Not _template.Equals(value) Then
                _template = value
                PropertyHasChanged("Template")
            End If
        End Set
    End Property

    Private _nameRange As String = String.Empty
    Public Property NameRange() As String
        Get
            Return _nameRange
        End Get
        Set(ByVal value As String)
            CanWriteProperty("NameRange", True)
            If value Is Nothing Then value = String.Empty
            If Not _nameRange.Equals(value) Then
                _nameRange = value
                PropertyHasChanged("NameRange")
            End If
        End Set
    End Property

    Private _saveReport As String = String.Empty
    Public Property SaveReport() As String
        Get
            Return _saveReport
        End Get
        Set(ByVal value As String)
            CanWriteProperty("SaveReport", True)
            If value Is Nothing Then value = String.Empty
            If Not _saveReport.Equals(value) Then
                _saveReport = value
                PropertyHasChanged("SaveReport")
            End If
        End Set
    End Property

    Private _refreshAfterRunning As String = String.Empty
    Public Property RefreshAfterRunning() As String
        Get
            Return _refreshAfterRunning
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RefreshAfterRunning", True)
            If value Is Nothing Then value = String.Empty
            If Not _refreshAfterRunning.Equals(value) Then
                _refreshAfterRunning = value
                PropertyHasChanged("RefreshAfterRunning")
            End If
        End Set
    End Property

    Private _dbConnection As String = String.Empty
    Public Property DbConnection() As String
        Get
            Return _dbConnection
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DbConnection", True)
            If value Is Nothing Then value = String.Empty
            If Not _dbConnection.Equals(value) Then
                _dbConnection = value
                PropertyHasChanged("DbConnection")
            End If
        End Set
    End Property

    Private _mailProfile As String = String.Empty
    Public Property MailProfile() As String
        Get
            Return _mailProfile
        End Get
        Set(ByVal value As String)
            CanWriteProperty("MailProfile", True)
            If value Is Nothing Then value = String.Empty
            If Not _mailProfile.Equals(value) Then
                _mailProfile = value
                PropertyHasChanged("MailProfile")
            End If
        End Set
    End Property

    Private _notes As String = String.Empty
    Public Property Notes() As String
        Get
            Return _notes
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Notes", True)
            If value Is Nothing Then value = String.Empty
            If Not _notes.Equals(value) Then
                _notes = value
                PropertyHasChanged("Notes")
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

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _cmdId, _cmdSequence)
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "CmdId")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CmdId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CmdSequence", 10))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("RefreshAfterRunning", "^[YN]?$"))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Suspend", "^[CSYN]?$"))
        ValidationRules.AddRule(AddressOf UsrMan.DAInfoList.ContainsDAG, "Dag")
        AddParameterRules()
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankCMD() As CMD
        Dim item As New CMD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewCMD(ByVal pCmdId As String, ByVal pCmdSequence As String) As CMD
        If KeyDuplicated(pCmdId, pCmdSequence) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("CMD"))
        End If
        Return DataPortal.Create(Of CMD)(New Criteria(pCmdId, pCmdSequence))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetCMD(ByVal pCmdId As String, ByVal pCmdSequence As String) As CMD
        Return DataPortal.Fetch(Of CMD)(New Criteria(pCmdId, pCmdSequence))
    End Function

    Public Shared Sub DeleteCMD(ByVal pCmdId As String, ByVal pCmdSequence As String)
        DataPortal.Delete(New Criteria(pCmdId, pCmdSequence))
    End Sub

    ''' <summary>
    ''' The key as one ID, its parts joined by colons: CmdId:CmdSequence. A missing part
    ''' reads as empty.
    ''' </summary>
    Private Shared Function SplitId(ByVal ID As String) As String()
        Dim parts As String() = If(ID, String.Empty).Split(":"c)
        Return Enumerable.Range(0, 2).Select(Function(i) If(i < parts.Length, parts(i).Trim, String.Empty)).ToArray
    End Function

    Public Shared Function NewBO(ByVal ID As String) As CMD
        Dim key As String() = SplitId(ID)
        Return NewCMD(key(0), key(1))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As CMD
        Dim key As String() = SplitId(ID)
        Return GetCMD(key(0), key(1))
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pCmdId As String, ByVal pCmdSequence As String) As Boolean
        Return CMDInfoList.ContainsCode(pCmdId, pCmdSequence)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pCmdId As String, ByVal pCmdSequence As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_CMD WHERE DTB = @DTB AND CMD_ID = @CMD_ID AND CMD_SEQUENCE = @CMD_SEQUENCE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pCmdId, pCmdSequence)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As CMD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("CMD")))
        ApplyEdit()
        Save = MyBase.Save()
        CMDInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneCMD(ByVal pCmdId As String, ByVal pCmdSequence As String) As CMD
        If KeyDuplicated(pCmdId, pCmdSequence) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("CMD"))
        End If
        Dim item As CMD = MyBase.Clone()
        item._cmdId = pCmdId
        item._cmdSequence = pCmdSequence
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pCmdId As String, ByVal pCmdSequence As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@CMD_ID", If(pCmdId, String.Empty).Trim())
        cm.Parameters.AddWithValue("@CMD_SEQUENCE", If(pCmdSequence, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _cmdId = criteria.CmdId
        _cmdSequence = criteria.CmdSequence
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_CMD WHERE DTB = @DTB AND CMD_ID = @CMD_ID AND CMD_SEQUENCE = @CMD_SEQUENCE"
                AddKeyParameters(cm, _DTB, criteria.CmdId, criteria.CmdSequence)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _cmdId = dr.GetString("CMD_ID").TrimEnd()
                        _cmdSequence = dr.GetString("CMD_SEQUENCE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _cmdGroup = dr.GetString("CMD_GROUP").TrimEnd()
                        _cmdContext = dr.GetString("CMD_CONTEXT").TrimEnd()
                        _callingPoint = dr.GetString("CALLING_POINT").TrimEnd()
                        _buttonName = dr.GetString("BUTTON_NAME").TrimEnd()
                        _cmdText = dr.GetString("CMD_TEXT").TrimEnd()
                        _template = dr.GetString("TEMPLATE").TrimEnd()
                        _nameRange = dr.GetString("NAME_RANGE").TrimEnd()
                        _saveReport = dr.GetString("SAVE_REPORT").TrimEnd()
                        _refreshAfterRunning = dr.GetString("REFRESH_AFTER_RUNNING").TrimEnd()
                        _dbConnection = dr.GetString("DB_CONNECTION").TrimEnd()
                        _mailProfile = dr.GetString("MAIL_PROFILE").TrimEnd()
                        _notes = dr.GetString("NOTES").TrimEnd()
                        _suspend = dr.GetString("SUSPEND").TrimEnd()
                        _dag = dr.GetString("DAG").TrimEnd()
                        FetchParameters(dr)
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
                cm.CommandText = "velvatix_CMD_InsertUpdate"
                AddKeyParameters(cm, _DTB, _cmdId, _cmdSequence)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@CMD_GROUP", _cmdGroup.Trim())
                cm.Parameters.AddWithValue("@CMD_CONTEXT", _cmdContext.Trim())
                cm.Parameters.AddWithValue("@CALLING_POINT", _callingPoint.Trim())
                cm.Parameters.AddWithValue("@BUTTON_NAME", _buttonName.Trim())
                cm.Parameters.AddWithValue("@CMD_TEXT", _cmdText.Trim())
                cm.Parameters.AddWithValue("@TEMPLATE", _template.Trim())
                cm.Parameters.AddWithValue("@NAME_RANGE", _nameRange.Trim())
                cm.Parameters.AddWithValue("@SAVE_REPORT", _saveReport.Trim())
                cm.Parameters.AddWithValue("@REFRESH_AFTER_RUNNING", _refreshAfterRunning.Trim())
                cm.Parameters.AddWithValue("@DB_CONNECTION", _dbConnection.Trim())
                cm.Parameters.AddWithValue("@MAIL_PROFILE", _mailProfile.Trim())
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim())
                cm.Parameters.AddWithValue("@SUSPEND", _suspend.Trim())
                cm.Parameters.AddWithValue("@DAG", _dag.Trim())
                AddParameterParameters(cm)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_cmdId, _cmdSequence))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_CMD WHERE DTB = @DTB AND CMD_ID = @CMD_ID AND CMD_SEQUENCE = @CMD_SEQUENCE"
                AddKeyParameters(cm, _DTB, criteria.CmdId, criteria.CmdSequence)
                cm.ExecuteNonQuery()
            End Using
        End Using
        CMDInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public CmdId As String
        Public CmdSequence As String
        Public Sub New(ByVal pCmdId As String, ByVal pCmdSequence As String)
            CmdId = pCmdId
            CmdSequence = pCmdSequence
        End Sub
    End Class

#End Region

#Region " IGenPartObject "

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim key As String() = SplitId(newId)
        Return CloneCMD(key(0), key(1))
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(CMD).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "CMD"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return CMDInfoList.GetCMDInfoList()
    End Function

#End Region

    ''' <summary>The report template the command fills.</summary>
    Public Function GetTemplateName() As String
        Return _template.Trim
    End Function

End Class
