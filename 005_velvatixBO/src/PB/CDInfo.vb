Imports Csla
Imports velvatix.Helper

Namespace PB
''' <summary>
''' A calculation definition (velvatix_PB_CD): the code that the Cal01 to Cal20 slots of the sales
''' and purchase definitions name, with the short description their screens show as caption.
''' </summary>
<Serializable()> _
Public Class CDInfo
    Inherits ReadOnlyBase(Of CDInfo)
    Implements IInfo

    Private _code As String = String.Empty
    Private _shortDescriptn As String = String.Empty
    Private _descriptn As String = String.Empty

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property ShortDescriptn() As String
        Get
            Return _shortDescriptn
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _shortDescriptn
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        CDInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

    Friend Shared Function GetCDInfo(ByVal dr As SafeDataReader) As CDInfo
        Return New CDInfo(dr)
    End Function

    ''' <summary>
    ''' An empty definition, the ByRef slot that CDInfoList.ContainsCode fills.
    ''' </summary>
    Public Shared Function EmptyCDInfo() As CDInfo
        Return New CDInfo()
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _code = dr.GetString("CODE").Trim
        _shortDescriptn = dr.GetString("SHORT_DESCRIPTN").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
    End Sub
End Class
End Namespace
