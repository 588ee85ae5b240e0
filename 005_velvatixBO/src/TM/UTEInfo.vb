Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace TM

''' <summary>
''' An entry of a user table as its grid and export read it.
''' </summary>
<Serializable()> _
Public Class UTEInfo
    Inherits ReadOnlyBase(Of UTEInfo)
    Implements IInfo

    Private _utdCode As String = String.Empty
    Private _keys As String = String.Empty
    Private _data As String = String.Empty

    Public ReadOnly Property UtdCode() As String
        Get
            Return _utdCode
        End Get
    End Property

    Public ReadOnly Property Keys() As String
        Get
            Return _keys
        End Get
    End Property

    Public ReadOnly Property Data() As String
        Get
            Return _data
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _keys
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return String.Empty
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
        UTEInfoList.InvalidateCache()
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _utdCode, _keys)
    End Function

    Friend Shared Function GetUTEInfo(ByVal dr As SafeDataReader) As UTEInfo
        Return New UTEInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyUTEInfo(ByVal pUtdCode As String, ByVal pKeys As String) As UTEInfo
        Dim item As New UTEInfo
        item._utdCode = pUtdCode
        item._keys = pKeys
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _utdCode = dr.GetString("UTD_CODE").TrimEnd()
        _keys = dr.GetString("ENTRY_KEYS").TrimEnd()
        _data = dr.GetString("DATA").TrimEnd()
    End Sub

End Class

End Namespace
