Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace PS
''' <summary>
''' A business entity (database): a row of velvatix_DB with the formats and settings the
''' program takes on when the entity becomes the current one.
''' </summary>
<Serializable()> _
Public Class DB
    Inherits BusinessBase(Of DB)
    Implements IGenPartObject

    Private _dbId As String = String.Empty
    Private _description As String = String.Empty
    Private _dataAccessGroup As String = String.Empty
    Private _dateFormat As String = String.Empty
    Private _decimalPlaces As Integer = 2
    Private _sunbusinessDecimalPlaces As Integer = 5
    Private _decimalSeparator As String = "."
    Private _thousandSeparator As String = ","
    Private _primaryBudget As String = String.Empty
    Private _reportServer As String = String.Empty
    Private _reportTemplateDrive As String = String.Empty
    Private _homeDDB As String = String.Empty

#Region " Business Properties "
    <DataObjectField(True, False)> _
    Public ReadOnly Property DbId() As String
        Get
            Return _dbId
        End Get
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            SetText(_description, value, "Description")
        End Set
    End Property

    Public Property DataAccessGroup() As String
        Get
            Return _dataAccessGroup
        End Get
        Set(ByVal value As String)
            SetText(_dataAccessGroup, value, "DataAccessGroup")
        End Set
    End Property

    Public Property DateFormat() As String
        Get
            Return _dateFormat
        End Get
        Set(ByVal value As String)
            SetText(_dateFormat, value, "DateFormat")
        End Set
    End Property

    ''' <summary>
    ''' Decimal places of finance values.
    ''' </summary>
    Public Property DecimalPlaces() As Integer
        Get
            Return _decimalPlaces
        End Get
        Set(ByVal value As Integer)
            If _decimalPlaces <> value Then
                _decimalPlaces = value
                PropertyHasChanged("DecimalPlaces")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal places of business values.
    ''' </summary>
    Public Property SunbusinessDecimalPlaces() As Integer
        Get
            Return _sunbusinessDecimalPlaces
        End Get
        Set(ByVal value As Integer)
            If _sunbusinessDecimalPlaces <> value Then
                _sunbusinessDecimalPlaces = value
                PropertyHasChanged("SunbusinessDecimalPlaces")
            End If
        End Set
    End Property

    Public Property DecimalSeparator() As String
        Get
            Return _decimalSeparator
        End Get
        Set(ByVal value As String)
            SetText(_decimalSeparator, value, "DecimalSeparator")
        End Set
    End Property

    Public Property ThousandSeparator() As String
        Get
            Return _thousandSeparator
        End Get
        Set(ByVal value As String)
            SetText(_thousandSeparator, value, "ThousandSeparator")
        End Set
    End Property

    Public Property PrimaryBudget() As String
        Get
            Return _primaryBudget
        End Get
        Set(ByVal value As String)
            SetText(_primaryBudget, value, "PrimaryBudget")
        End Set
    End Property

    ''' <summary>
    ''' The address of the entity's report server; the main form goes there when the user exits.
    ''' </summary>
    Public Property ReportServer() As String
        Get
            Return _reportServer
        End Get
        Set(ByVal value As String)
            SetText(_reportServer, value, "ReportServer")
        End Set
    End Property

    Public Property ReportTemplateDrive() As String
        Get
            Return _reportTemplateDrive
        End Get
        Set(ByVal value As String)
            SetText(_reportTemplateDrive, value, "ReportTemplateDrive")
        End Set
    End Property

    ''' <summary>
    ''' The dashboard of the entity's home page.
    ''' </summary>
    Public Property HomeDDB() As String
        Get
            Return _homeDDB
        End Get
        Set(ByVal value As String)
            SetText(_homeDDB, value, "HomeDDB")
        End Set
    End Property

    Private Sub SetText(ByRef field As String, ByVal value As String, ByVal propertyName As String)
        If value Is Nothing Then value = String.Empty
        If Not field.Equals(value) Then
            field = value
            PropertyHasChanged(propertyName)
        End If
    End Sub
#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _dbId
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "DbId")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("DbId", 3))
        ValidationRules.AddRule(AddressOf DAInfoList.ContainsDAG, "DataAccessGroup")
    End Sub

#Region " Factory Methods "
    Private Sub New()
        ' require use of factory methods
    End Sub

    Public Shared Function BlankDB() As DB
        Dim item As New DB
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewDB(ByVal pDbId As String) As DB
        If KeyDuplicated(pDbId) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), pDbId)
        Return DataPortal.Create(Of DB)(New Criteria(pDbId))
    End Function

    Public Shared Function GetDB(ByVal pDbId As String) As DB
        Return DataPortal.Fetch(Of DB)(New Criteria(pDbId))
    End Function

    Public Shared Sub DeleteDB(ByVal pDbId As String)
        DataPortal.Delete(New Criteria(pDbId))
        DBInfoList.InvalidateCache()
    End Sub

    Public Shared Function Exists(ByVal pDbId As String) As Boolean
        Return DBInfoList.ContainsCode(pDbId)
    End Function

    Public Shared Function KeyDuplicated(ByVal pDbId As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_DB WHERE DB_ID=@DB_ID"
                cm.Parameters.AddWithValue("@DB_ID", If(pDbId, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As DB
        Save = MyBase.Save()
        DBInfoList.InvalidateCache()
    End Function

    Public Function CloneDB(ByVal pDbId As String) As DB
        If KeyDuplicated(pDbId) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), pDbId)
        CloneDB = Clone()
        CloneDB._dbId = pDbId
        CloneDB.MarkNew()
        CloneDB.ValidationRules.CheckRules()
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "DB"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return DBInfoList.GetDBInfoList
    End Function

    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetDB(id)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneDB(newId)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public DbId As String
        Public Sub New(ByVal pDbId As String)
            DbId = If(pDbId, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _dbId = criteria.DbId
        ValidationRules.CheckRules()
    End Sub

    ' An entity that is not stored comes back new, with only its code.
    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        _dbId = criteria.DbId
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_DB WHERE DB_ID=@DB_ID"
                cm.Parameters.AddWithValue("@DB_ID", criteria.DbId)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If dr.Read Then
                        _description = dr.GetString("DESCRIPTN").Trim
                        _dataAccessGroup = dr.GetString("DAG").Trim
                        _dateFormat = dr.GetString("DATE_FORMAT").Trim
                        _decimalPlaces = dr.GetInt32("DECIMAL_PLACES")
                        _sunbusinessDecimalPlaces = dr.GetInt32("BUS_DECIMAL_PLACES")
                        _decimalSeparator = dr.GetString("DECIMAL_SEPARATOR")
                        _thousandSeparator = dr.GetString("THOUSAND_SEPARATOR")
                        _primaryBudget = dr.GetString("PRIMARY_BUDGET").Trim
                        _reportServer = dr.GetString("REPORT_SERVER").Trim
                        _reportTemplateDrive = dr.GetString("REPORT_TEMPLATE_DRIVE").Trim
                        _homeDDB = dr.GetString("HOME_DDB").Trim
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_DB_InsertUpdate"
                cm.Parameters.AddWithValue("@DB_ID", _dbId.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _description.Trim)
                cm.Parameters.AddWithValue("@DAG", _dataAccessGroup.Trim)
                cm.Parameters.AddWithValue("@DATE_FORMAT", _dateFormat.Trim)
                cm.Parameters.AddWithValue("@DECIMAL_PLACES", _decimalPlaces)
                cm.Parameters.AddWithValue("@BUS_DECIMAL_PLACES", _sunbusinessDecimalPlaces)
                cm.Parameters.AddWithValue("@DECIMAL_SEPARATOR", _decimalSeparator)
                cm.Parameters.AddWithValue("@THOUSAND_SEPARATOR", _thousandSeparator)
                cm.Parameters.AddWithValue("@PRIMARY_BUDGET", _primaryBudget.Trim)
                cm.Parameters.AddWithValue("@REPORT_SERVER", _reportServer.Trim)
                cm.Parameters.AddWithValue("@REPORT_TEMPLATE_DRIVE", _reportTemplateDrive.Trim)
                cm.Parameters.AddWithValue("@HOME_DDB", _homeDDB.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_dbId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_DB WHERE DB_ID=@DB_ID"
                cm.Parameters.AddWithValue("@DB_ID", criteria.DbId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region
End Class
End Namespace
