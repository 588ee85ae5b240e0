Imports Csla
Imports Csla.Data
Imports velvatix.Helper

''' <summary>
''' A report definition as the report screens pick it: its template code (Code), layout type
''' and output format.
''' </summary>
<Serializable()> _
Public Class RDInfo
    Inherits ReadOnlyBase(Of RDInfo)
    Implements IInfo

    Private _reportDefinition As String = String.Empty
    Public ReadOnly Property ReportDefinition() As String
        Get
            Return _reportDefinition
        End Get
    End Property

    Private _descriptn As String = String.Empty
    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Private _layoutType As String = String.Empty
    Public ReadOnly Property LayoutType() As String
        Get
            Return _layoutType
        End Get
    End Property

    Private _outputFormat As String = String.Empty
    Public ReadOnly Property OutputFormat() As String
        Get
            Return _outputFormat
        End Get
    End Property

    Private _dag As String = String.Empty
    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    ''' <summary>Whether the definition belongs to no layout type, so that any screen may offer it.</summary>
    Public ReadOnly Property IsGlobal() As Boolean
        Get
            Return _layoutType.Trim.Length = 0
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _reportDefinition
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _layoutType
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function

    Private ReadOnly Property Group As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        RDInfoList.InvalidateCache()
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _reportDefinition
    End Function

    Friend Shared Function GetRDInfo(ByVal dr As SafeDataReader) As RDInfo
        Return New RDInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyRDInfo(ByVal pReportDefinition As String) As RDInfo
        Dim item As New RDInfo
        item._reportDefinition = pReportDefinition
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _reportDefinition = dr.GetString("REPORT_DEFINITION").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _layoutType = dr.GetString("LAYOUT_TYPE").TrimEnd()
        _outputFormat = dr.GetString("OUTPUT_FORMAT").TrimEnd()
        _dag = dr.GetString("DAG").TrimEnd()
    End Sub

End Class
