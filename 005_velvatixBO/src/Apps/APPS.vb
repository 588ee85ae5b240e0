' Editable CSLA business object for one row of velvatix_APPS, keyed by developer id plus app code
' and identified elsewhere by the string "developerId:appCode". Factory methods parse that string
' with a shared regex and then go through the data portal, which calls the matching DataPortal_
' method. Create only sets the key and runs rules, Fetch loads one row, Insert and Update both run
' one stored procedure, and Delete removes by key. Validation rules come from the ClassSchema
' field list. Save and the portal completion hook both clear the APPSInfoList cache, so read-only
' lists refetch after a change.
Imports System.DBNull
Imports System.Text.RegularExpressions
Imports VELVATIX.BO.BusinessRules
Imports Microsoft.VisualBasic
Imports Csla
Imports velvatix.Helper
Imports Csla.Data

Namespace Apps
<Serializable()> _
Public Class APPS
    Inherits BusinessBase(Of APPS)
    Implements IGenPartObject, IComparable, IDocLink
#Region " Business Comparison Methods "

    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo
        Dim targetId As String = IDObject.ToString
        Dim validationB As MatchCollection = Regex.Matches(targetId, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim targetDeveloperId, targetAppCode As String
        ' The regex returns the text before the first colon and the text after each colon:
        ' "ACME:X1" gives "ACME" then "X1". An ID with no colon gives only one match, so reading
        ' the second one fails.
        targetDeveloperId = validationB(0).Value.Trim
        targetAppCode = validationB(1).Value.Trim

        '-------------------------------------------------------
        If _developerId.Trim < targetDeveloperId Then Return -1
        ' Orders by developer id first and app code second. Comparing this "ACME:B" with "ACME:C"
        ' returns -1, since the developer ids are equal and "B" sorts before "C".
        If _developerId.Trim > targetDeveloperId Then Return 1
        '-------------------------------------------------------
        If _appCode.Trim < targetAppCode Then Return -1
        If _appCode.Trim > targetAppCode Then Return 1
        '-------------------------------------------------------

        Return 0
    End Function
#End Region

#Region " Business Properties and Methods "

    ''' <summary>
    ''' Marks the field as part of the primary key and not an identity column. It is set only by
    ''' DataPortal_Create, FetchObject or CloneAPPS, never by a public setter.
    ''' </summary>
    <ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property DeveloperId() As String
        Get
            Return _developerId
        End Get
    End Property
    Private _developerId As String = String.Empty

    <ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property AppCode() As String
        Get
            Return _appCode
        End Get
    End Property
    Private _appCode As String = String.Empty

    Public Property Title() As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            ' Each setter follows the same pattern. CanWriteProperty throws if writing is not
            ' allowed. Nothing is stored as an empty string, so Equals is never called on Nothing.
            ' PropertyHasChanged runs only on a real change, which marks the object dirty and
            ' rechecks rules for that property.
            CanWriteProperty("Title", True)
            If value Is Nothing Then value = String.Empty
            If Not _title.Equals(value) Then
                _title = value
                PropertyHasChanged("Title")
            End If
        End Set
    End Property
    Private _title As String = String.Empty

    Public Property Slogan() As String
        Get
            Return _slogan
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Slogan", True)
            If value Is Nothing Then value = String.Empty
            If Not _slogan.Equals(value) Then
                _slogan = value
                PropertyHasChanged("Slogan")
            End If
        End Set
    End Property
    Private _slogan As String = String.Empty

    Public Property Category() As String
        Get
            Return _category
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Category", True)
            If value Is Nothing Then value = String.Empty
            If Not _category.Equals(value) Then
                _category = value
                PropertyHasChanged("Category")
            End If
        End Set
    End Property
    Private _category As String = String.Empty

    Public Property CurrentVersion() As String
        Get
            Return _currentVersion
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CurrentVersion", True)
            If value Is Nothing Then value = String.Empty
            If Not _currentVersion.Equals(value) Then
                _currentVersion = value
                PropertyHasChanged("CurrentVersion")
            End If
        End Set
    End Property
    Private _currentVersion As String = String.Empty

    Public Property LastVersion() As String
        Get
            Return _lastVersion
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LastVersion", True)
            If value Is Nothing Then value = String.Empty
            If Not _lastVersion.Equals(value) Then
                _lastVersion = value
                PropertyHasChanged("LastVersion")
            End If
        End Set
    End Property
    Private _lastVersion As String = String.Empty

    
    ''' <summary>
    ''' Exposed only as the SmartDate's text. It is loaded from UPDATED and written back as DBValue,
    ''' and this class has no setter for it.
    ''' </summary>
    Public ReadOnly Property Updated() As String
        Get
            Return _updated.Text
        End Get
    End Property
    Private _updated As New velvatix.Helper.SmartDate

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
    Private _updatedBy As String = String.Empty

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
    Private _notes As String = String.Empty

    ''' <summary>
    ''' Builds the identity string the factories parse, e.g. developer " ACME " and code "X1" give
    ''' "ACME:X1".
    ''' </summary>
    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _developerId.Trim, _appCode.Trim)
    End Function

    Private Sub AddSharedCommonRules()
        '-- Add rules common to both Read/Write and Read-Only behavior
        '-- Or create and call private sub routines as needed
    End Sub

    ''' <summary>
    ''' For every schema field, a Required flag adds StringRequired at Error severity, which blocks
    ''' IsValid. A regex pattern adds RegExMatch only at Warning severity, which does not by itself
    ''' make the object invalid.
    ''' </summary>
    Protected Overrides Sub AddBusinessRules()
        '-- add business rules common to both Read/Write and Read-Only behavior
        AddSharedCommonRules()
        '-- Add rules common only to Read/Write behavior
        For Each f As ClassField In ClassSchema(Of APPS)._fieldList
            If f.Required Then
                ValidationRules.AddRule(AddressOf Validation.CommonRules.StringRequired, f.FieldName, RuleSeverity.Error)
            End If
            If Not String.IsNullOrEmpty(f.RegexPattern) Then
                ValidationRules.AddRule(AddressOf Validation.CommonRules.RegExMatch, _
                       New Validation.CommonRules.RegExRuleArgs(f.FieldName, f.RegexPattern), RuleSeverity.Warning)
            End If
        Next


        '-- Add any other business rules here
        '   -- also be sure to add supporting properties and methods

        MyBase.AddBusinessRules()

    End Sub

#End Region

#Region " Factory Methods "

#Region " New "

    Private Sub New()
        '-- prevent direct creation
        '-- use factory methods instead
    End Sub
    ''' <summary>
    ''' Returns an instance without the data portal, so no key is set and no rules have run.
    ''' </summary>
    Public Shared Function BlankAPPS() As APPS
        Return New APPS
    End Function

    Public Shared Function NewAPPS(ByVal pDeveloperId As String, ByVal pAppCode As String) As APPS
        ' The database is queried for the key before creation; an existing pair throws a
        ' SecurityException built from the NOACCESS resource text.
        If KeyDuplicated(pDeveloperId, pAppCode) Then
            Throw New System.Security.SecurityException( _
              String.Format(SatResourceProxy.ResStr("NOACCESS"), SatResourceProxy.ResStr("APPS")))
        End If
        Return DataPortal.Create(Of APPS)(New Criteria(pDeveloperId, pAppCode))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As APPS
        ' The ID must be "developer:app", e.g. "ACME:X1". Both parts are trimmed before use.
        Dim validationA As MatchCollection = Regex.Matches(ID, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim pDeveloperId, pAppCode As String
        pDeveloperId = validationA(0).Value.Trim
        pAppCode = validationA(1).Value.Trim

        Return NewAPPS(pDeveloperId, pAppCode)
    End Function
#End Region

#Region " Get "

    ''' <summary>
    ''' If no row matches, DataPortal_Fetch reads nothing and the object keeps its empty defaults.
    ''' </summary>
    Public Shared Function GetAPPS(ByVal pDeveloperId As String, ByVal pAppCode As String) As APPS
        Return DataPortal.Fetch(Of APPS)(New Criteria(pDeveloperId, pAppCode))
    End Function
    Public Shared Function GetBO(ByVal ID As String) As APPS
        Dim validationA As MatchCollection = Regex.Matches(ID, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim pDeveloperId, pAppCode As String
        pDeveloperId = validationA(0).Value.Trim
        pAppCode = validationA(1).Value.Trim

        Return GetAPPS(pDeveloperId, pAppCode)
    End Function
#End Region

#Region "Delete"
    Public Shared Sub DeleteAPPS(ByVal pDeveloperId As String, ByVal pAppCode As String)
        DataPortal.Delete(New Criteria(pDeveloperId, pAppCode))
    End Sub

#End Region

#Region " Save "

    Public Overloads Overrides Function Save() As APPS
        ' The dirty check comes first, so an unchanged object reports NOTDIRTY rather than
        ' INVALID.
        If Not IsDirty Then
            Throw New Validation.ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("APPS")))
        End If
        ' Any open edit level is committed before saving, and the info list cache is cleared
        ' before the base Save routes to Insert, Update or DeleteSelf.
        ApplyEdit()
        APPSInfoList.InvalidateCache()
        Return MyBase.Save
    End Function

    Public Function CloneAPPS(ByVal pDeveloperId As String, ByVal pAppCode As String) As APPS
        ' Clone gives an independent copy that then takes the new key. MarkNew makes the next Save
        ' insert it, and rules are rechecked for the new key. Unlike NewAPPS, no duplicate-key
        ' query is run.
        Dim newApp As APPS = Clone()
        newApp._developerId = pDeveloperId
        newApp._appCode = pAppCode
        newApp.MarkNew()
        newApp.ApplyEdit()
        newApp.ValidationRules.CheckRules()
        Return newApp
    End Function

#End Region

#End Region

#Region " Data Access "

    ''' <summary>
    ''' Carries the two key parts through the data portal, so it must stay serializable.
    ''' </summary>
    <Serializable()> _
    Private Class Criteria
        Public _developerId As String = String.Empty
        Public _appCode As String = String.Empty

        Public Sub New(ByVal pDeveloperId As String, ByVal pAppCode As String)
            _developerId = pDeveloperId
            _appCode = pAppCode
        End Sub

    End Class


#Region " Create "

    ''' <summary>
    ''' RunLocal keeps creation on the calling side without a server trip. CheckRules runs here so
    ''' required-field errors show on a fresh object.
    ''' </summary>
    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _developerId = criteria._developerId
        _appCode = criteria._appCode
        ValidationRules.CheckRules()
    End Sub

#End Region

#Region " Fetch "

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager()
            Using cm As SqlClient.SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = _
                  <SqlText>SELECT * FROM velvatix_APPS WHERE DEVELOPER_ID= @DEVELOPER_ID AND APP_CODE= @APP_CODE </SqlText>.Value.Trim
                ' A Nothing key part is sent as an empty string. Only the first returned row is
                ' read, and MarkOld runs only when a row was found.
                cm.Parameters.AddWithValue("@DEVELOPER_ID", If(criteria._developerId, String.Empty))
                cm.Parameters.AddWithValue("@APP_CODE", If(criteria._appCode, String.Empty))
                Using dr = New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then
                        FetchObject(dr)
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    Private Sub FetchObject(ByVal dr As SafeDataReader)
        ' Trailing spaces are removed from every column, matching the APPSInfo constructor so both
        ' types hold the same text.
        _developerId = dr.GetString("DEVELOPER_ID").TrimEnd
        _appCode = dr.GetString("APP_CODE").TrimEnd
        _title = dr.GetString("TITLE").TrimEnd
        _slogan = dr.GetString("SLOGAN").TrimEnd
        _category = dr.GetString("CATEGORY").TrimEnd
        _currentVersion = dr.GetString("CURRENT_VERSION").TrimEnd
        _lastVersion = dr.GetString("LAST_VERSION").TrimEnd
        _updated.Text = dr.GetString("UPDATED").TrimEnd
        _updatedBy = dr.GetString("UPDATED_BY").TrimEnd
        _notes = dr.GetString("NOTES").TrimEnd
    End Sub

#End Region

#Region " Insert / Update "
    ''' <summary>
    ''' Shared, so inserts and updates from all instances in this process run one at a time.
    ''' </summary>
    Private Shared _lockObj As New Object

    Protected Overrides Sub DataPortal_Insert()
        SyncLock _lockObj
            Using cn As ConnectionManager = ConnectionManager.GetManager()
                Using cm As SqlClient.SqlCommand = cn.Connection.CreateCommand
                    cm.CommandType = CommandType.StoredProcedure
                    ' One stored procedure handles both insert and update, which is why
                    ' DataPortal_Update simply calls this method.
                    cm.CommandText = "velvatix_APPS_InsertUpdate"
                    AddInsertParameters(cm)
                    cm.ExecuteNonQuery()
                End Using
            End Using
        End SyncLock
    End Sub

    ''' <summary>
    ''' String values are sent trimmed on both sides, while FetchObject trims only the end; UPDATED
    ''' goes through the SmartDate's DBValue.
    ''' </summary>
    Private Sub AddInsertParameters(ByVal cm As SqlClient.SqlCommand)
        '-- update and, if needed, add required parameters in the stored proc and here
        '-- do not include parameter for the auto-increment field if there is one
        cm.Parameters.AddWithValue("@DEVELOPER_ID", _developerId.Trim)
        cm.Parameters.AddWithValue("@APP_CODE", _appCode.Trim)
        cm.Parameters.AddWithValue("@TITLE", _title.Trim)
        cm.Parameters.AddWithValue("@SLOGAN", _slogan.Trim)
        cm.Parameters.AddWithValue("@CATEGORY", _category.Trim)
        cm.Parameters.AddWithValue("@CURRENT_VERSION", _currentVersion.Trim)
        cm.Parameters.AddWithValue("@LAST_VERSION", _lastVersion.Trim)
        cm.Parameters.AddWithValue("@UPDATED", _updated.DBValue)
        cm.Parameters.AddWithValue("@UPDATED_BY", _updatedBy.Trim)
        cm.Parameters.AddWithValue("@NOTES", _notes.Trim)


    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub
    ''' <summary>
    ''' Deletes by the object's current key, through the same code as the shared DeleteAPPS.
    ''' </summary>
    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_developerId, _appCode))
    End Sub


#End Region

#Region " Delete "

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager()
            '-- Begin an outer block allowing deletion of Child objects if defined 
            Using cm As SqlClient.SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = _
                  <SqlText>DELETE velvatix_APPS WHERE DEVELOPER_ID= @DEVELOPER_ID AND APP_CODE= @APP_CODE </SqlText>.Value.Trim
                cm.Parameters.AddWithValue("@DEVELOPER_ID", If(criteria._developerId, String.Empty))
                cm.Parameters.AddWithValue("@APP_CODE", If(criteria._appCode, String.Empty))
                cm.ExecuteNonQuery()
                '-- This could be extended to include supporting tables
                '-- Or multiple operations as part of a Transaction
            End Using
            '-- End a block allowing deletion of Child objects if defined
        End Using
    End Sub

    Protected Overrides Sub DataPortal_OnDataPortalInvokeComplete(ByVal e As DataPortalEventArgs)
        ' Clears the info list cache only when the data portal reports execution on the server.
        If ApplicationContext.ExecutionLocation = ApplicationContext.ExecutionLocations.Server Then
            APPSInfoList.InvalidateCache()
        End If
    End Sub
#End Region

#End Region

#Region " Shared Methods "

    Public Shared Function Exists(ByVal ID As String) As Boolean
        Dim retInfo As APPSInfo = Nothing
        ' The lookup goes through APPSInfoList.ContainsID with the raw ID string; the found item
        ' is discarded.
        Return APPSInfoList.ContainsID(ID, retInfo)
    End Function

    Public Shared Function KeyDuplicated(ByVal pDeveloperId As String, ByVal pAppCode As String) As Boolean
        ' Values are embedded as SQL literals, with Nothing turned into an empty string and each
        ' single quote doubled, e.g. O'Neil becomes 'O''Neil'. Any count above zero means the key
        ' exists.
        Dim testCommand As String = _
                 <SqlText>SELECT COUNT(*) FROM velvatix_APPS WHERE DEVELOPER_ID= '<%= If(pDeveloperId, String.Empty).Replace("'", "''") %>' AND APP_CODE= '<%= If(pAppCode, String.Empty).Replace("'", "''") %>'</SqlText>.Value.Trim

        Return SQLCommander.GetScalarInteger(testCommand, "") > 0
    End Function

#End Region

#Region " IGenPartObject Implementation "

    Public Function CloneBO(ByVal newId As String) As Object Implements velvatix.Helper.IGenPartObject.CloneBO
        ' Parses "developer:app" the same way as NewBO and GetBO, then clones this object under
        ' that key.
        Dim validationA As MatchCollection = Regex.Matches(newId, "(?<=[\:])[^\:]*|^[^\:]*")
        Dim pDeveloperId, pAppCode As String
        pDeveloperId = validationA(0).Value.Trim
        pAppCode = validationA(1).Value.Trim

        Return CloneAPPS(pDeveloperId, pAppCode)
    End Function

    Public Function getBO1(ByVal id As String) As Object
        Return GetBO(id)
    End Function

    ''' <summary>
    ''' The interface's GetBO routes through getBO1 to the shared GetBO, which fetches from the
    ''' database rather than copying this instance.
    ''' </summary>
    Private Function IGenPartObject_GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return getBO1(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Dim myClassName = GetType(APPS).ToString
        Return myClassName
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Dim myClassName = GetType(APPS).ToString
        Return myClassName.Leaf
    End Function

    ''' <summary>
    ''' Returns the shared cached info list, not a fresh query.
    ''' </summary>
    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return APPSInfoList.GetAPPSInfoList
    End Function

#End Region

    Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
        ' Built from the transaction type and the developer id only; the app code is not part of
        ' the reference.
        Return String.Format("{0}#{1}", Get_TransType, _developerId)
    End Function

    Public Function Get_TransType() As String Implements IDocLink.Get_TransType
        Return String.Format(Me.GetType.ToString.Leaf)
    End Function

End Class
End Namespace
