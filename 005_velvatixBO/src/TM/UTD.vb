Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace TM

''' <summary>
''' A user table definition: its fields, as the XML UtdSchema (&lt;field fieldId caption fieldType
''' lookup validationRegex readonly start len IsPK/&gt; elements); the query its entries are imported
''' from (ImportQdId); whether the entry grid may add and delete entries.
''' </summary>
<Serializable()> _
Public Class UTD
    Inherits BusinessBase(Of UTD)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _utdCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _utdSchema As String = String.Empty
    Private _importQdId As String = String.Empty
    Private _allowInsert As Boolean
    Private _allowDelete As Boolean
    Private _dAG As String = String.Empty

    Public ReadOnly Property UtdCode() As String
        Get
            Return _utdCode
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

    Public Property UtdSchema() As String
        Get
            Return _utdSchema
        End Get
        Set(ByVal value As String)
            CanWriteProperty("UtdSchema", True)
            If value Is Nothing Then value = String.Empty
            If Not _utdSchema.Equals(value) Then
                _utdSchema = value
                PropertyHasChanged("UtdSchema")
            End If
        End Set
    End Property

    Public Property ImportQdId() As String
        Get
            Return _importQdId
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ImportQdId", True)
            If value Is Nothing Then value = String.Empty
            If Not _importQdId.Equals(value) Then
                _importQdId = value
                PropertyHasChanged("ImportQdId")
            End If
        End Set
    End Property

    Public Property AllowInsert() As Boolean
        Get
            Return _allowInsert
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("AllowInsert", True)
            If _allowInsert <> value Then
                _allowInsert = value
                PropertyHasChanged("AllowInsert")
            End If
        End Set
    End Property

    Public Property AllowDelete() As Boolean
        Get
            Return _allowDelete
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("AllowDelete", True)
            If _allowDelete <> value Then
                _allowDelete = value
                PropertyHasChanged("AllowDelete")
            End If
        End Set
    End Property

    Public Property DAG() As String
        Get
            Return _dAG
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DAG", True)
            If value Is Nothing Then value = String.Empty
            If Not _dAG.Equals(value) Then
                _dAG = value
                PropertyHasChanged("DAG")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _utdCode
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "UtdCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("UtdCode", 20))
        ValidationRules.AddRule(AddressOf SQLBuilder.QDInfoList.ContainsCodeOrEmpty, "ImportQdId")
        ValidationRules.AddRule(AddressOf SchemaHasKey, "UtdSchema")
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>The schema must be XML with at least one key field.</summary>
    Private Shared Function SchemaHasKey(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Try
            If XElement.Parse(CType(target, UTD)._utdSchema).Elements("field").Any(Function(f) f.@IsPK = "Y") Then Return True
        Catch ex As Xml.XmlException
        End Try
        e.Description = SatResourceProxy.ResStr("The schema of a user table needs a key field")
        Return False
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankUTD() As UTD
        Dim item As New UTD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewUTD(ByVal pUtdCode As String) As UTD
        If KeyDuplicated(pUtdCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("UTD"))
        End If
        Return DataPortal.Create(Of UTD)(New Criteria(pUtdCode))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetUTD(ByVal pUtdCode As String) As UTD
        Return DataPortal.Fetch(Of UTD)(New Criteria(pUtdCode))
    End Function

    Public Shared Sub DeleteUTD(ByVal pUtdCode As String)
        DataPortal.Delete(New Criteria(pUtdCode))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the key as text.</summary>
    Public Shared Function NewBO(ByVal ID As String) As UTD
        Return NewUTD(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As UTD
        Return GetUTD(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pUtdCode As String) As Boolean
        Return UTDInfoList.ContainsCode(pUtdCode)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pUtdCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_UTD WHERE DTB = @DTB AND UTD_CODE = @UTD_CODE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pUtdCode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As UTD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("UTD")))
        ApplyEdit()
        Save = MyBase.Save()
        UTDInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneUTD(ByVal pUtdCode As String) As UTD
        If KeyDuplicated(pUtdCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("UTD"))
        End If
        Dim item As UTD = MyBase.Clone()
        item._utdCode = pUtdCode
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "UTD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return UTDInfoList.GetUTDInfoList()
    End Function

    ''' <summary>The id is the user table code.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetUTD(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneUTD(newId)
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pUtdCode As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@UTD_CODE", If(pUtdCode, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _utdCode = criteria.UtdCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_UTD WHERE DTB = @DTB AND UTD_CODE = @UTD_CODE"
                AddKeyParameters(cm, _DTB, criteria.UtdCode)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _utdCode = dr.GetString("UTD_CODE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _utdSchema = dr.GetString("UTD_SCHEMA").TrimEnd()
                        _importQdId = dr.GetString("IMPORT_QD_ID").TrimEnd()
                        _allowInsert = dr.GetString("ALLOW_INSERT").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
                        _allowDelete = dr.GetString("ALLOW_DELETE").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
                        _dAG = dr.GetString("DAG").TrimEnd()
                        MarkOld()
                    Else
                        _utdCode = criteria.UtdCode
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_UTD_InsertUpdate"
                AddKeyParameters(cm, _DTB, _utdCode)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@UTD_SCHEMA", _utdSchema.Trim())
                cm.Parameters.AddWithValue("@IMPORT_QD_ID", _importQdId.Trim())
                cm.Parameters.AddWithValue("@ALLOW_INSERT", If(_allowInsert, "Y", String.Empty))
                cm.Parameters.AddWithValue("@ALLOW_DELETE", If(_allowDelete, "Y", String.Empty))
                cm.Parameters.AddWithValue("@DAG", _dAG.Trim())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_utdCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_UTD WHERE DTB = @DTB AND UTD_CODE = @UTD_CODE"
                AddKeyParameters(cm, _DTB, criteria.UtdCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        UTDInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public UtdCode As String
        Public Sub New(ByVal pUtdCode As String)
            UtdCode = pUtdCode
        End Sub
    End Class

#End Region

End Class

End Namespace
