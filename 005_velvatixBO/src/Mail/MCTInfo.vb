Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace Mail

''' <summary>
''' A mail template as the mailing definitions find it.
''' </summary>
<Serializable()> _
Public Class MCTInfo
    Inherits ReadOnlyBase(Of MCTInfo)
    Implements IInfo

    Private _templateCode As String = String.Empty
    Private _dag As String = String.Empty
    Private _updated As SmartDate

    Public ReadOnly Property TemplateCode() As String
        Get
            Return _templateCode
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property Updated() As String
        Get
            Return _updated.Text
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _templateCode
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
        MCTInfoList.InvalidateCache()
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _templateCode
    End Function

    Friend Shared Function GetMCTInfo(ByVal dr As SafeDataReader) As MCTInfo
        Return New MCTInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyMCTInfo(ByVal pTemplateCode As String) As MCTInfo
        Dim item As New MCTInfo
        item._templateCode = pTemplateCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _templateCode = dr.GetString("TEMPLATE_CODE").TrimEnd()
        _dag = dr.GetString("DAG").TrimEnd()
        _updated = New SmartDate(dr.GetDateTime("UPDATED"))
    End Sub

End Class

End Namespace
