Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper

Namespace SQLBuilder
''' <summary>
''' An add-in schema of the query designer: the fields a query may take (FieldText, parsed by
''' QDAFields) and the sources they are read from (FromText, parsed by QDASources), on the
''' connection DefaultConn (a code of CONInfo; empty: the application's database). Only a
''' schema that is alive (SchemaStatus) is offered to queries (TableInfoList).
''' </summary>
<Serializable()> _
Public Class QDA
    Inherits BusinessBase(Of QDA)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String = String.Empty

    Private _schemaId As String = String.Empty
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property SchemaId() As String
        Get
            Return _schemaId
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

    Private _lookUp As String = String.Empty
    Public Property LookUp() As String
        Get
            Return _lookUp
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LookUp", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookUp.Equals(value) Then
                _lookUp = value
                PropertyHasChanged("LookUp")
            End If
        End Set
    End Property

    Private _defaultConn As String = String.Empty
    Public Property DefaultConn() As String
        Get
            Return _defaultConn
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DefaultConn", True)
            If value Is Nothing Then value = String.Empty
            If Not _defaultConn.Equals(value) Then
                _defaultConn = value
                PropertyHasChanged("DefaultConn")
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

    Private _fieldText As String = String.Empty
    Public Property FieldText() As String
        Get
            Return _fieldText
        End Get
        Set(ByVal value As String)
            CanWriteProperty("FieldText", True)
            If value Is Nothing Then value = String.Empty
            If Not _fieldText.Equals(value) Then
                _fieldText = value
                PropertyHasChanged("FieldText")
            End If
        End Set
    End Property

    Private _fromText As String = String.Empty
    Public Property FromText() As String
        Get
            Return _fromText
        End Get
        Set(ByVal value As String)
            CanWriteProperty("FromText", True)
            If value Is Nothing Then value = String.Empty
            If Not _fromText.Equals(value) Then
                _fromText = value
                PropertyHasChanged("FromText")
            End If
        End Set
    End Property

    Private _schemaStatus As String = "Y"
    Public Property SchemaStatus() As Boolean
        Get
            Return _schemaStatus = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("SchemaStatus", True)
            If (_schemaStatus = "Y") <> value Then
                _schemaStatus = If(value, "Y", "N")
                PropertyHasChanged("SchemaStatus")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _schemaId
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "SchemaId")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("SchemaId", 15))
        ValidationRules.AddRule(AddressOf WellFormed, "FieldText")
        ValidationRules.AddRule(AddressOf WellFormed, "FromText")
        ValidationRules.AddRule(AddressOf UsrMan.DAInfoList.ContainsDAG, "Dag")
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>FieldText and FromText are empty or XML that their lists read.</summary>
    Private Shared Function WellFormed(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim text As String = CStr(CallByName(target, e.PropertyName, CallType.Get))
        Try
            If e.PropertyName = "FieldText" Then QDAFields.Parse(text) Else QDASources.Parse(text)
            Return True
        Catch ex As Exception
            e.Description = String.Format("{0}: {1}", e.PropertyName, ex.Message)
            Return False
        End Try
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankQDA() As QDA
        Dim item As New QDA
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewQDA(ByVal pSchemaId As String) As QDA
        If KeyDuplicated(pSchemaId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("QDA"))
        End If
        Return DataPortal.Create(Of QDA)(New Criteria(pSchemaId))
    End Function

    ''' <summary>A schema that is not stored comes back new and empty.</summary>
    Public Shared Function GetQDA(ByVal pSchemaId As String) As QDA
        Return DataPortal.Fetch(Of QDA)(New Criteria(pSchemaId))
    End Function

    Public Shared Sub DeleteQDA(ByVal pSchemaId As String)
        DataPortal.Delete(New Criteria(pSchemaId))
        QDAInfoList.InvalidateCache()
    End Sub

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pSchemaId As String) As Boolean
        Return QDAInfoList.ContainsCode(pSchemaId)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pSchemaId As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_QDA WHERE DTB = @DTB AND SCHEMA_ID = @SCHEMA_ID"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pSchemaId)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>Refuses an unchanged or invalid object. The cached lists are dropped once the save is done.</summary>
    Public Overrides Function Save() As QDA
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("QDA")))
        ApplyEdit()
        Save = MyBase.Save()
        QDAInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this schema under another key, to be inserted when saved; its fields and sources keep their text.</summary>
    Public Function CloneQDA(ByVal pSchemaId As String) As QDA
        If KeyDuplicated(pSchemaId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("QDA"))
        End If
        Dim item As QDA = MyBase.Clone()
        item._schemaId = If(pSchemaId, String.Empty).Trim
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "QDA"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return QDAInfoList.GetQDAInfoList()
    End Function

    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetQDA(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneQDA(newId)
    End Function
#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public ReadOnly SchemaId As String
        Public Sub New(ByVal pSchemaId As String)
            SchemaId = If(pSchemaId, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pSchemaId As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@SCHEMA_ID", If(pSchemaId, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _schemaId = criteria.SchemaId
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _schemaId = criteria.SchemaId
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_QDA WHERE DTB = @DTB AND SCHEMA_ID = @SCHEMA_ID"
                AddKeyParameters(cm, _DTB, criteria.SchemaId)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _schemaId = dr.GetString("SCHEMA_ID").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _lookUp = dr.GetString("LOOKUP").TrimEnd()
                        _schemaStatus = dr.GetString("SCHEMA_STATUS").TrimEnd()
                        _defaultConn = dr.GetString("DEFAULT_CONN").TrimEnd()
                        _dag = dr.GetString("DAG").TrimEnd()
                        _fieldText = dr.GetString("FIELD_TEXT")
                        _fromText = dr.GetString("FROM_TEXT")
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
                cm.CommandText = "velvatix_QDA_InsertUpdate"
                AddKeyParameters(cm, _DTB, _schemaId)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@LOOKUP", _lookUp.Trim())
                cm.Parameters.AddWithValue("@SCHEMA_STATUS", _schemaStatus)
                cm.Parameters.AddWithValue("@DEFAULT_CONN", _defaultConn.Trim())
                cm.Parameters.AddWithValue("@DAG", _dag.Trim())
                cm.Parameters.AddWithValue("@FIELD_TEXT", _fieldText)
                cm.Parameters.AddWithValue("@FROM_TEXT", _fromText)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_schemaId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_QDA WHERE DTB = @DTB AND SCHEMA_ID = @SCHEMA_ID"
                AddKeyParameters(cm, _DTB, criteria.SchemaId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

#End Region

End Class
End Namespace
