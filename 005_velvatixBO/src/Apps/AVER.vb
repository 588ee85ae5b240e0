' Edits one application version row and writes it back to the database through the CSLA data
' portal. Factory methods call Create, Fetch or Delete with a Criteria that holds only the line
' number, and setters mark the object dirty and re-run the rules built in AddBusinessRules. Save
' checks dirtiness and validity, clears the AVERInfoList cache, then lets the portal run insert,
' update or delete. Insert and update both call the stored procedure velvatix_AVER_InsertUpdate.
' After each portal call on the server the list cache is cleared again. The class also exposes
' itself to generic tooling through IGenPartObject and IDocLink.
Imports Csla

Imports velvatix.Helper
Imports System.ComponentModel

#If Not Silverlight Then
Imports Csla.Data
Imports velvatix.Helper.Context
#End If

Namespace Apps
''' <summary>
''' Editable record of one application version, keyed by LINE_NO in velvatix_APPS_VERSION.
''' </summary>
<Serializable()>
Public Class AVER
  Inherits BusinessBase(Of AVER)
  Implements IGenPartObject
  Implements IComparable
  Implements IDocLink

  ''' <summary>
  ''' Shared by all instances, so inserts from any AVER in this process run one at a time.
  ''' </summary>
  Shared _lockObj As New Object

#Region " Business Methods "


  ''' <summary>
  ''' The key; it is set only by Create, Fetch or CloneAVER and has no setter.
  ''' </summary>
  Private _lineNo As Integer
  Private _developerId As String = String.Empty
  Private _appCode As String = String.Empty
  Private _versionNo As String = String.Empty
  Private _description As String = String.Empty
  Private _devUrl As String = String.Empty
  Private _updated As velvatix.Helper.SmartDate = New velvatix.Helper.SmartDate
  Private _updatedBy As String = String.Empty
  Private _approved As velvatix.Helper.SmartDate = New velvatix.Helper.SmartDate
  Private _notes As String = String.Empty


  <System.ComponentModel.DataObjectField(True, True)> _
  Public ReadOnly Property LineNo() As Integer
    Get
      Return _lineNo
    End Get
  End Property

  Public Property DeveloperId() As String
    Get
      Return _developerId
    End Get
    Set(ByVal value As String)
      ' Every setter follows the same pattern: CanWriteProperty checks write permission, null
      ' becomes an empty string, and PropertyHasChanged runs only on a real change, marking the
      ' object dirty and re-checking rules.
      CanWriteProperty("DeveloperId", True)
      If value Is Nothing Then value = String.Empty
      If Not _developerId.Equals(value) Then
        _developerId = value
        PropertyHasChanged("DeveloperId")
      End If
    End Set
  End Property

  Public Property AppCode() As String
    Get
      Return _appCode
    End Get
    Set(ByVal value As String)
      CanWriteProperty("AppCode", True)
      If value Is Nothing Then value = String.Empty
      If Not _appCode.Equals(value) Then
        _appCode = value
        PropertyHasChanged("AppCode")
      End If
    End Set
  End Property

  Public Property VersionNo() As String
    Get
      Return _versionNo
    End Get
    Set(ByVal value As String)
      CanWriteProperty("VersionNo", True)
      If value Is Nothing Then value = String.Empty
      If Not _versionNo.Equals(value) Then
        _versionNo = value
        PropertyHasChanged("VersionNo")
      End If
    End Set
  End Property

  Public Property Description() As String
    Get
      Return _description
    End Get
    Set(ByVal value As String)
      CanWriteProperty("Description", True)
      If value Is Nothing Then value = String.Empty
      If Not _description.Equals(value) Then
        _description = value
        PropertyHasChanged("Description")
      End If
    End Set
  End Property

  Public Property DevUrl() As String
    Get
      Return _devUrl
    End Get
    Set(ByVal value As String)
      CanWriteProperty("DevUrl", True)
      If value Is Nothing Then value = String.Empty
      If Not _devUrl.Equals(value) Then
        _devUrl = value
        PropertyHasChanged("DevUrl")
      End If
    End Set
  End Property

  ''' <summary>
  ''' The value is kept as SmartDate text; on save the database gets the current time instead, so
  ''' edits here are not persisted.
  ''' </summary>
  Public Property Updated() As String
    Get
      Return _updated.Text
    End Get
    Set(ByVal value As String)
      CanWriteProperty("Updated", True)
      If value Is Nothing Then value = String.Empty
      If Not _updated.Equals(value) Then
        _updated.Text = value
        PropertyHasChanged("Updated")
      End If
    End Set
  End Property

  ''' <summary>
  ''' On save this is replaced by the current user code from the context.
  ''' </summary>
  Public Property UpdatedBy() As String
    Get
      Return _updatedBy
    End Get
    Set(ByVal value As String)
      CanWriteProperty("UpdatedBy", True)
      If value Is Nothing Then value = String.Empty
      If Not _updatedBy.Equals(value) Then
        _updatedBy = value
        PropertyHasChanged("UpdatedBy")
      End If
    End Set
  End Property

  Public Property Approved() As String
    Get
      Return _approved.Text
    End Get
    Set(ByVal value As String)
      CanWriteProperty("Approved", True)
      If value Is Nothing Then value = String.Empty
      If Not _approved.Equals(value) Then
        _approved.Text = value
        PropertyHasChanged("Approved")
      End If
    End Set
  End Property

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


  ''' <summary>
  ''' Override this method to return a unique identifier for this BO.
  ''' </summary>
  ''' <returns>A unique identifier.</returns>
  ''' <remarks>
  ''' This method is used as a default way to identify a BO
  ''' by its unique ID value. By default this method uses the class type
  ''' name and the return value from BO.ToString() to provide a 
  ''' unique identifier.
  ''' </remarks>
  Protected Overrides Function GetIdValue() As Object
    Return _lineNo
  End Function

  Public Function CompareTo(IDObject As Object) As Integer Implements IComparable.CompareTo
    'Compare by ID
    Dim strKey As String = IDObject.ToString
    Dim CompyInt As Integer = strKey.Trim.ToInteger
    If _lineNo < CompyInt Then Return -1
    If _lineNo > CompyInt Then Return 1
    ' The three tests cover every case between two integers.
    If _lineNo = CompyInt Then Return 0
  End Function


#Region "Common"

  Private Sub AddSharedCommonRules()

  End Sub

  Protected Overrides Sub AddBusinessRules()
    AddSharedCommonRules()

    'Add LanletecClassField-specific rules here
    '(typically validation rules, but also "philosophy rules")

    For Each F As BusinessRules.ClassField In BusinessRules.ClassSchema(Of AVER)._fieldList
      If F.Required Then
        ValidationRules.AddRule(AddressOf Csla.Validation.CommonRules.StringRequired, F.FieldName, 0)
      End If
      If Not String.IsNullOrEmpty(F.RegexPattern) Then
        ValidationRules.AddRule(AddressOf Csla.Validation.CommonRules.RegExMatch _
                                , New Csla.Validation.CommonRules.RegExRuleArgs(F.FieldName, F.RegexPattern), 1)
      End If
    Next

    'Add other business rules
    MyBase.AddBusinessRules()

  End Sub

#End Region

#End Region

#Region " Factory Methods "

  Private Sub New()
    ' require use of factory methods
  End Sub

  ''' <summary>
  ''' Skips the data portal, so no rules are checked and the object has not been through Create.
  ''' </summary>
  Public Shared Function BlankAVER() As AVER
    Return New AVER
  End Function

  Public Shared Function NewAVER(ByVal pLineNo As Integer) As AVER

    ' Create always receives Criteria(0), so a new object starts with LineNo 0 whatever is passed.
    Return DataPortal.Create(Of AVER)(New Criteria(0))

  End Function

  Public Shared Function NewBO(ByVal ID As String) As AVER
    Return NewAVER(0)
  End Function

  Public Shared Function GetAVER(ByVal pLineNo As Integer) As AVER

    Return DataPortal.Fetch(Of AVER)(New Criteria(pLineNo))

  End Function

  Public Shared Function GetBO(ByVal ID As String) As AVER
    ' The ID must be numeric text after trimming.
    Dim Key As Integer = ID.Trim.ToInteger
    Return GetAVER(Key)
  End Function

  Public Shared Sub DeleteAVER(ByVal pLineNo As Integer)

    DataPortal.Delete(New Criteria(pLineNo))

  End Sub

  Public Overrides Function Save() As AVER

    ' Refuses to save an unchanged or invalid object, taking the message texts from resources.
    If Not IsDirty Then Throw New Csla.Validation.ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
    If Not IsSavable Then Throw New Csla.Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("AVER")))
    ' Commits any open n-level edit before the portal serializes the object.
    ApplyEdit()

    ' Clears the caller's cached list before saving; callers must go on with the object this
    ' returns, not the original.
    AVERInfoList.InvalidateCache()
    Return MyBase.Save()

  End Function

  Public Function CloneAVER(ByVal pLineNo As Integer) As AVER

    ' The clone gets the new line number and is marked new, so its Save runs an insert; rules are
    ' re-checked for the copy.
    Dim _AVER As AVER = Clone()
    _AVER._lineNo = pLineNo
    _AVER.MarkNew()
    _AVER.ValidationRules.CheckRules()
    _AVER.ApplyEdit()
    Return _AVER

  End Function

#End Region

#Region " Data Access "

  <Serializable()> _
  Private Class Criteria
    ''' <summary>
    ''' Serializable so it can cross the data portal; it carries only the key.
    ''' </summary>
    Public _lineNo As Integer
    Public Sub New(ByVal pLineNo As Integer)
      _lineNo = pLineNo
    End Sub
  End Class

  ''' <summary>
  ''' Runs on the client with no database call; checking rules at once makes the empty required
  ''' fields show as broken on the new object.
  ''' </summary>
  <RunLocal()> _
  Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
    _lineNo = criteria._lineNo
    ValidationRules.CheckRules()
  End Sub

#If Not Silverlight Then
  ' called to load data from the database
  Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)

    Using _cn As ConnectionManager = ConnectionManager.GetManager()
      Using cm As SqlClient.SqlCommand = _cn.Connection.CreateCommand
        cm.CommandType = CommandType.Text
        cm.CommandText = <SqlText>SELECT * FROM velvatix_APPS_VERSION WHERE LINE_NO= @LINE_NO</SqlText>.Value.Trim
        cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
        Using dr As New SafeDataReader(cm.ExecuteReader)
          ' With no matching row the object keeps its defaults and stays new.
          If dr.Read Then
            FetchObject(dr)
            MarkOld()
          End If
        End Using
      End Using
    End Using

  End Sub

  ' used by subclasses to load data from the database
  Private Overloads Sub FetchObject(ByVal dr As SafeDataReader)
    ' Stored text is trimmed at the end so that values loaded here compare equal to the same
    ' values set later through the setters.
    _lineNo = dr.GetInt32("LINE_NO")
    _developerId = dr.GetString("DEVELOPER_ID").TrimEnd
    _appCode = dr.GetString("APP_CODE").TrimEnd
    _versionNo = dr.GetString("VERSION_NO").TrimEnd
    _description = dr.GetString("DESCRIPTION").TrimEnd
    _devUrl = dr.GetString("DEV_URL").TrimEnd
    _updated.Text = dr.GetString("UPDATED").TrimEnd
    _updatedBy = dr.GetString("UPDATED_BY").TrimEnd
    _approved.Text = dr.GetString("APPROVED").TrimEnd
    _notes = dr.GetString("NOTES").TrimEnd
  End Sub

  Protected Overrides Sub DataPortal_Insert()
    SyncLock _lockObj
      Using _cn As ConnectionManager = ConnectionManager.GetManager()
        Using cm As SqlClient.SqlCommand = _cn.Connection.CreateCommand
          cm.CommandType = CommandType.StoredProcedure
          ' One procedure serves both insert and update, which is why DataPortal_Update only calls
          ' this method.
          cm.CommandText = "velvatix_AVER_InsertUpdate"
          AddInsertParameters(cm)
          cm.ExecuteNonQuery()
        End Using
      End Using
    End SyncLock
  End Sub

  Private Sub AddInsertParameters(ByVal cm As SqlClient.SqlCommand)

    cm.Parameters.AddWithValue("@LINE_NO", _lineNo)
    cm.Parameters.AddWithValue("@DEVELOPER_ID", _developerId.Trim)
    cm.Parameters.AddWithValue("@APP_CODE", _appCode.Trim)
    cm.Parameters.AddWithValue("@VERSION_NO", _versionNo.Trim)
    cm.Parameters.AddWithValue("@DESCRIPTION", _description.Trim)
    cm.Parameters.AddWithValue("@DEV_URL", _devUrl.Trim)
    ' Stamps the time and user at save time rather than sending the edited values.
    cm.Parameters.AddWithValue("@UPDATED", Now)
    cm.Parameters.AddWithValue("@UPDATED_BY", velvatixContext.CurrentUserCode())
    cm.Parameters.AddWithValue("@APPROVED", _approved.DBValue)
    cm.Parameters.AddWithValue("@NOTES", _notes.Trim)

  End Sub

  Protected Overrides Sub DataPortal_Update()
    DataPortal_Insert()
  End Sub

  Protected Overrides Sub DataPortal_DeleteSelf()
    ' Used when a deleted object is saved; it deletes by its own line number.
    DataPortal_Delete(New Criteria(_lineNo))
  End Sub

  Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)

    Using _cn As ConnectionManager = ConnectionManager.GetManager()
      Using cm As SqlClient.SqlCommand = _cn.Connection.CreateCommand
        cm.CommandType = CommandType.Text
        cm.CommandText = <SqlText>DELETE velvatix_APPS_VERSION WHERE LINE_NO= @LINE_NO</SqlText>.Value.Trim
        cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
        cm.ExecuteNonQuery()
      End Using
    End Using

  End Sub

  Protected Overrides Sub DataPortal_OnDataPortalInvokeComplete(ByVal e As DataPortalEventArgs)
    ' this event runs SERVER-SIDE
    If ApplicationContext.ExecutionLocation = ApplicationContext.ExecutionLocations.Server Then
      AVERInfoList.InvalidateCache()
    End If
  End Sub

#End If
#End Region

  Public Shared Function Exists(pLineNo As String) As Boolean
    ' CInt throws on text that is not a number; the lookup runs against the cached list, not the
    ' database.
    Dim SentKey As Integer = CInt(pLineNo)
    Dim ResultInfo As AVERInfo = Nothing                  'RetInfo is the Info we are searching for
    Dim Result As Boolean = AVERInfoList.ContainsCode(SentKey _
                                                      , ResultInfo)      'Calls the List.Contains
    Return Result
  End Function

  Public Shared Function KeyDuplicated(ByVal pLineNo As Integer) As Boolean
    Dim _command As String
    ' The integer key is placed inside quotes in the SQL text, and any count above zero means the
    ' key already exists.
    _command = <SqlText>SELECT COUNT(*) FROM velvatix_APPS_VERSION WHERE  LINE_NO= '<%= pLineNo %>'</SqlText>.Value.Trim
    Return SQLCommander.GetScalarInteger(_command, "") > 0
  End Function

#Region " IGenPartObject Support "

  Public Function CloneBO(newId As String) As Object Implements IGenPartObject.CloneBO
    ' newId is converted to Integer implicitly, so it must be numeric text.
    Return CloneAVER(newId)
  End Function

  Public Function getBO1(id As String) As Object
    Return GetBO(id)
  End Function

  Private Function IGenPartObject_GetBO(id As String) As Object Implements IGenPartObject.GetBO
    Return getBO1(id)
  End Function

  Public Function myCommands() As String() Implements IGenPartObject.myCommands
    Return Action.StandardReferenceCommands()
  End Function

  Public Function myFullName() As String Implements IGenPartObject.myFullName
    Return GetType(AVER).ToString
  End Function

  Public Function myName() As String Implements IGenPartObject.myName
    Return GetType(AVER).ToString.Leaf
  End Function

  Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
    ' Returns the shared cached list, not a fresh query.
    Return AVERInfoList.GetAVERInfoList
  End Function


#End Region

#Region "DOL Support"

  Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
    ' Joins the three ids without separators after "#": for developer "D1", app "APP" and version
    ' "2" the result ends "#D1APP2".
    Return String.Format("{0}#{1}{2}{3}", Get_TransType, _developerId, _appCode, _versionNo)
  End Function

  Public Function Get_TransType() As String Implements IDocLink.Get_TransType
    ' With no placeholders in the text, String.Format returns the type name text unchanged.
    Return String.Format(Me.GetType.ToString.Leaf)
  End Function

#End Region
End Class
End Namespace
