Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace Mail

''' <summary>
''' An outgoing mail: its kind (Manual, or the mailing definition that made it), the address it goes
''' to, its title, HTML body and attached file. MsgStatus is Pending until it is approved (Approved)
''' and Sent once it has left through the mail set-up's SMTP server.
''' </summary>
<Serializable()> _
Public Class MSGO
    Inherits BusinessBase(Of MSGO)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _msgId As Integer
    Private _msgType As String = String.Empty
    Private _receipient As String = String.Empty
    Private _title As String = String.Empty
    Private _body As String = String.Empty
    Private _attachment As String = String.Empty
    Private _notes As String = String.Empty
    Private _msgStatus As String = String.Empty
    Private _createDate As SmartDate

    Public ReadOnly Property MsgId() As Integer
        Get
            Return _msgId
        End Get
    End Property

    Public Property MsgType() As String
        Get
            Return _msgType
        End Get
        Set(ByVal value As String)
            CanWriteProperty("MsgType", True)
            If value Is Nothing Then value = String.Empty
            If Not _msgType.Equals(value) Then
                _msgType = value
                PropertyHasChanged("MsgType")
            End If
        End Set
    End Property

    Public Property Receipient() As String
        Get
            Return _receipient
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Receipient", True)
            If value Is Nothing Then value = String.Empty
            If Not _receipient.Equals(value) Then
                _receipient = value
                PropertyHasChanged("Receipient")
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Title", True)
            If value Is Nothing Then value = String.Empty
            If Not _title.Equals(value) Then
                _title = value
                PropertyHasChanged("Title")
            End If
        End Set
    End Property

    Public Property Body() As String
        Get
            Return _body
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Body", True)
            If value Is Nothing Then value = String.Empty
            If Not _body.Equals(value) Then
                _body = value
                PropertyHasChanged("Body")
            End If
        End Set
    End Property

    Public Property Attachment() As String
        Get
            Return _attachment
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Attachment", True)
            If value Is Nothing Then value = String.Empty
            If Not _attachment.Equals(value) Then
                _attachment = value
                PropertyHasChanged("Attachment")
            End If
        End Set
    End Property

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

    Public Property MsgStatus() As String
        Get
            Return _msgStatus
        End Get
        Set(ByVal value As String)
            CanWriteProperty("MsgStatus", True)
            If value Is Nothing Then value = String.Empty
            If Not _msgStatus.Equals(value) Then
                _msgStatus = value
                PropertyHasChanged("MsgStatus")
            End If
        End Set
    End Property

    Public Property CreateDate() As String
        Get
            Return _createDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("CreateDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _createDate.Text.Equals(value) Then
                _createDate.Text = value
                PropertyHasChanged("CreateDate")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _msgId
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf HasAddress, "Receipient")
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>A message needs the address it goes to.</summary>
    Private Shared Function HasAddress(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        If CType(target, MSGO)._receipient.Trim.Length > 0 Then Return True
        e.Description = SatResourceProxy.ResStr("Receipient is required")
        Return False
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankMSGO() As MSGO
        Dim item As New MSGO
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>A new object; its MsgId is given by the database when it is first saved.</summary>
    Public Shared Function NewMSGO(ByVal pMsgId As Integer) As MSGO
        Return DataPortal.Create(Of MSGO)(New Criteria(pMsgId))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetMSGO(ByVal pMsgId As Integer) As MSGO
        Return DataPortal.Fetch(Of MSGO)(New Criteria(pMsgId))
    End Function

    Public Shared Sub DeleteMSGO(ByVal pMsgId As Integer)
        DataPortal.Delete(New Criteria(pMsgId))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the key as text.</summary>
    Public Shared Function NewBO(ByVal ID As String) As MSGO
        Return NewMSGO(CInt(Val(ID)))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As MSGO
        Return GetMSGO(CInt(Val(ID)))
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pMsgId As Integer) As Boolean
        Return MSGOInfoList.ContainsCode(pMsgId)
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As MSGO
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("MSGO")))
        ApplyEdit()
        Save = MyBase.Save()
        MSGOInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy of this message, pending again, to be inserted when saved: under pMsgId when it is given
    ''' and not stored, else under the number the database gives it.
    ''' </summary>
    Public Function CloneMSGO(Optional ByVal pMsgId As Integer = 0) As MSGO
        If pMsgId <> 0 AndAlso Exists(pMsgId) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("MSGO"))
        End If
        Dim item As MSGO = MyBase.Clone()
        item._msgId = pMsgId
        item._msgStatus = Pending
        item._createDate = New SmartDate(Today)
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands().Concat({"|", "Send"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "MSGO"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return MSGOInfoList.GetMSGOInfoList()
    End Function

    ''' <summary>The id is the message number.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetMSGO(CInt(id))
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneMSGO(CInt(newId))
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pMsgId As Integer)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@MSG_ID", pMsgId)
    End Sub

    ''' <summary>Approves the message for sending, the approver's notes kept, and saves it.</summary>
    Public Sub Approve(ByVal pNotes As String)
        If _msgStatus = Sent Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Mail '{0}' has been sent"), _msgId)
        MsgStatus = Approved
        Notes = pNotes
        If IsDirty Then Save()
    End Sub

    ''' <summary>Sends the message now through the mail set-up's SMTP server and marks it Sent.</summary>
    Friend Sub Send()
        Dim setup As MailSetup = MailSetup.GetMailSetup()
        setup.SMTP.Send(setup.SenderAddress(), _receipient, setup.CcEmail, _title, _body, {_attachment})
        MsgStatus = Sent
        Save()
    End Sub

    Public Const Pending As String = "Pending"
    Public Const Approved As String = "Approved"
    Public Const Sent As String = "Sent"

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _msgId = criteria.MsgId
        _msgStatus = Pending
        _createDate = New SmartDate(Today)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_MSGO WHERE DTB = @DTB AND MSG_ID = @MSG_ID"
                AddKeyParameters(cm, _DTB, criteria.MsgId)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _msgId = dr.GetInt32("MSG_ID")
                        _msgType = dr.GetString("MSG_TYPE").TrimEnd()
                        _receipient = dr.GetString("RECEIPIENT").TrimEnd()
                        _title = dr.GetString("TITLE").TrimEnd()
                        _body = dr.GetString("BODY").TrimEnd()
                        _attachment = dr.GetString("ATTACHMENT").TrimEnd()
                        _notes = dr.GetString("NOTES").TrimEnd()
                        _msgStatus = dr.GetString("MSG_STATUS").TrimEnd()
                        _createDate = New SmartDate(dr.GetDateTime("CREATE_DATE"))
                        MarkOld()
                    Else
                        _msgId = criteria.MsgId
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_MSGO_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@MSG_ID", _msgId).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@MSG_TYPE", _msgType.Trim())
                cm.Parameters.AddWithValue("@RECEIPIENT", _receipient.Trim())
                cm.Parameters.AddWithValue("@TITLE", _title.Trim())
                cm.Parameters.AddWithValue("@BODY", _body.Trim())
                cm.Parameters.AddWithValue("@ATTACHMENT", _attachment.Trim())
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim())
                cm.Parameters.AddWithValue("@MSG_STATUS", _msgStatus.Trim())
                cm.Parameters.AddWithValue("@CREATE_DATE", If(_createDate.IsEmpty, CObj(DBNull.Value), _createDate.Date))
                cm.ExecuteNonQuery()
                _msgId = CInt(cm.Parameters("@MSG_ID").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_msgId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_MSGO WHERE DTB = @DTB AND MSG_ID = @MSG_ID"
                AddKeyParameters(cm, _DTB, criteria.MsgId)
                cm.ExecuteNonQuery()
            End Using
        End Using
        MSGOInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public MsgId As Integer
        Public Sub New(ByVal pMsgId As Integer)
            MsgId = pMsgId
        End Sub
    End Class

#End Region

End Class

End Namespace
