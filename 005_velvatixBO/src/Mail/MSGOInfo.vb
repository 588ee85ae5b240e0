Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace Mail

''' <summary>
''' An outgoing mail as the outbox lists it.
''' </summary>
<Serializable()> _
Public Class MSGOInfo
    Inherits ReadOnlyBase(Of MSGOInfo)
    Implements IInfo

    Private _msgId As Integer
    Private _msgType As String = String.Empty
    Private _receipient As String = String.Empty
    Private _title As String = String.Empty
    Private _attachment As String = String.Empty
    Private _notes As String = String.Empty
    Private _msgStatus As String = String.Empty
    Private _createDate As SmartDate

    Public ReadOnly Property MsgId() As Integer
        Get
            Return _msgId
        End Get
    End Property

    Public ReadOnly Property MsgType() As String
        Get
            Return _msgType
        End Get
    End Property

    Public ReadOnly Property Receipient() As String
        Get
            Return _receipient
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Return _title
        End Get
    End Property

    Public ReadOnly Property Attachment() As String
        Get
            Return _attachment
        End Get
    End Property

    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Public ReadOnly Property MsgStatus() As String
        Get
            Return _msgStatus
        End Get
    End Property

    Public ReadOnly Property CreateDate() As String
        Get
            Return _createDate.Text
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _msgId.ToString
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _title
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
        MSGOInfoList.InvalidateCache()
    End Sub

#End Region

    ''' <summary>
    ''' Sends the message now; with pApprovedOnly a message that is not approved is refused.
    ''' </summary>
    Public Sub Send(ByVal pApprovedOnly As Boolean)
        If pApprovedOnly AndAlso _msgStatus <> MSGO.Approved Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Mail '{0}' is not approved"), _msgId)
        End If
        MSGO.GetMSGO(_msgId).Send()
    End Sub

    Public Sub Approve(ByVal pNotes As String)
        MSGO.GetMSGO(_msgId).Approve(pNotes)
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _msgId
    End Function

    Friend Shared Function GetMSGOInfo(ByVal dr As SafeDataReader) As MSGOInfo
        Return New MSGOInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyMSGOInfo(ByVal pMsgId As Integer) As MSGOInfo
        Dim item As New MSGOInfo
        item._msgId = pMsgId
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _msgId = dr.GetInt32("MSG_ID")
        _msgType = dr.GetString("MSG_TYPE").TrimEnd()
        _receipient = dr.GetString("RECEIPIENT").TrimEnd()
        _title = dr.GetString("TITLE").TrimEnd()
        _attachment = dr.GetString("ATTACHMENT").TrimEnd()
        _notes = dr.GetString("NOTES").TrimEnd()
        _msgStatus = dr.GetString("MSG_STATUS").TrimEnd()
        _createDate = New SmartDate(dr.GetDateTime("CREATE_DATE"))
    End Sub

End Class

End Namespace
