Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PS
''' <summary>
''' Read-only copy of one business entity, an item of DBInfoList.
''' </summary>
<Serializable()> _
Public Class DBInfo
    Inherits ReadOnlyBase(Of DBInfo)
    Implements IInfo

    Private _dbId As String = String.Empty
    Private _description As String = String.Empty
    Private _dataAccessGroup As String = String.Empty
    Private _dateFormat As String = String.Empty
    Private _decimalPlaces As Integer
    Private _sunbusinessDecimalPlaces As Integer
    Private _decimalSeparator As String = String.Empty
    Private _thousandSeparator As String = String.Empty
    Private _primaryBudget As String = String.Empty
    Private _reportServer As String = String.Empty
    Private _reportTemplateDrive As String = String.Empty
    Private _homeDB As String = String.Empty

    Public ReadOnly Property DbId() As String
        Get
            Return _dbId
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _description
        End Get
    End Property

    Public ReadOnly Property DataAccessGroup() As String
        Get
            Return _dataAccessGroup
        End Get
    End Property

    Public ReadOnly Property DateFormat() As String
        Get
            Return _dateFormat
        End Get
    End Property

    Public ReadOnly Property DecimalPlaces() As Integer
        Get
            Return _decimalPlaces
        End Get
    End Property

    Public ReadOnly Property SunbusinessDecimalPlaces() As Integer
        Get
            Return _sunbusinessDecimalPlaces
        End Get
    End Property

    Public ReadOnly Property DecimalSeparator() As String
        Get
            Return _decimalSeparator
        End Get
    End Property

    Public ReadOnly Property ThousandSeparator() As String
        Get
            Return _thousandSeparator
        End Get
    End Property

    Public ReadOnly Property PrimaryBudget() As String
        Get
            Return _primaryBudget
        End Get
    End Property

    Public ReadOnly Property ReportServer() As String
        Get
            Return _reportServer
        End Get
    End Property

    Public ReadOnly Property ReportTemplateDrive() As String
        Get
            Return _reportTemplateDrive
        End Get
    End Property

    ''' <summary>
    ''' The dashboard of the entity's home page (DB.HomeDDB).
    ''' </summary>
    Public ReadOnly Property HomeDB() As String
        Get
            Return _homeDB
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _dbId
    End Function

#Region " IInfo "
    Private ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _dbId
        End Get
    End Property

    Private ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _dbId
        End Get
    End Property

    Private Sub InvalidateCache() Implements IInfo.InvalidateCache
        DBInfoList.InvalidateCache()
    End Sub

    Private Function Key() As String Implements IInfo.Key
        Return _dbId
    End Function

    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand
#End Region

    Friend Shared Function GetDBInfo(ByVal dr As SafeDataReader) As DBInfo
        Return New DBInfo() With {._dbId = dr.GetString("DB_ID").Trim, ._description = dr.GetString("DESCRIPTN").Trim,
            ._dataAccessGroup = dr.GetString("DAG").Trim, ._dateFormat = dr.GetString("DATE_FORMAT").Trim,
            ._decimalPlaces = dr.GetInt32("DECIMAL_PLACES"), ._sunbusinessDecimalPlaces = dr.GetInt32("BUS_DECIMAL_PLACES"),
            ._decimalSeparator = dr.GetString("DECIMAL_SEPARATOR"), ._thousandSeparator = dr.GetString("THOUSAND_SEPARATOR"),
            ._primaryBudget = dr.GetString("PRIMARY_BUDGET").Trim, ._reportServer = dr.GetString("REPORT_SERVER").Trim,
            ._reportTemplateDrive = dr.GetString("REPORT_TEMPLATE_DRIVE").Trim, ._homeDB = dr.GetString("HOME_DDB").Trim}
    End Function

    ''' <summary>
    ''' An entity that is not defined: only its code.
    ''' </summary>
    Friend Shared Function EmptyDBInfo(ByVal pDbId As String) As DBInfo
        Return New DBInfo() With {._dbId = If(pDbId, String.Empty)}
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class
End Namespace
