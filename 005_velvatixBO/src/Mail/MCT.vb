Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace Mail

''' <summary>
''' A mail template: the HTML of a message (see GetBody), Updated the day it was last saved.
''' </summary>
<Serializable()> _
Public Class MCT
    Inherits BusinessBase(Of MCT)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _templateCode As String = String.Empty
    Private _dag As String = String.Empty
    Private _updated As SmartDate
    Private _body As String = String.Empty

    Public ReadOnly Property TemplateCode() As String
        Get
            Return _templateCode
        End Get
    End Property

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

    Public Property Updated() As String
        Get
            Return _updated.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Updated", True)
            If value Is Nothing Then value = String.Empty
            If Not _updated.Text.Equals(value) Then
                _updated.Text = value
                PropertyHasChanged("Updated")
            End If
        End Set
    End Property

    ''' <summary>The HTML of the template, whose [name] marks take a recipient's values.</summary>
    Public Function GetBody() As String
        Return _body
    End Function

    Public Sub SetBody(ByVal pHtml As String)
        If pHtml Is Nothing Then pHtml = String.Empty
        If Not _body.Equals(pHtml) Then
            _body = pHtml
            PropertyHasChanged("Body")
        End If
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _templateCode
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TemplateCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("TemplateCode", 50))
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankMCT() As MCT
        Dim item As New MCT
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewMCT(ByVal pTemplateCode As String) As MCT
        If KeyDuplicated(pTemplateCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("MCT"))
        End If
        Return DataPortal.Create(Of MCT)(New Criteria(pTemplateCode))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetMCT(ByVal pTemplateCode As String) As MCT
        Return DataPortal.Fetch(Of MCT)(New Criteria(pTemplateCode))
    End Function

    Public Shared Sub DeleteMCT(ByVal pTemplateCode As String)
        DataPortal.Delete(New Criteria(pTemplateCode))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the key as text.</summary>
    Public Shared Function NewBO(ByVal ID As String) As MCT
        Return NewMCT(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As MCT
        Return GetMCT(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pTemplateCode As String) As Boolean
        Return MCTInfoList.ContainsCode(pTemplateCode)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pTemplateCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_MCT WHERE DTB = @DTB AND TEMPLATE_CODE = @TEMPLATE_CODE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pTemplateCode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As MCT
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("MCT")))
        ApplyEdit()
        Save = MyBase.Save()
        MCTInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneMCT(ByVal pTemplateCode As String) As MCT
        If KeyDuplicated(pTemplateCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("MCT"))
        End If
        Dim item As MCT = MyBase.Clone()
        item._templateCode = pTemplateCode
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
        Return "MCT"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return MCTInfoList.GetMCTInfoList()
    End Function

    ''' <summary>The id is the template code.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetMCT(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneMCT(newId)
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pTemplateCode As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@TEMPLATE_CODE", If(pTemplateCode, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _templateCode = criteria.TemplateCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_MCT WHERE DTB = @DTB AND TEMPLATE_CODE = @TEMPLATE_CODE"
                AddKeyParameters(cm, _DTB, criteria.TemplateCode)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _templateCode = dr.GetString("TEMPLATE_CODE").TrimEnd()
                        _dag = dr.GetString("DAG").TrimEnd()
                        _updated = New SmartDate(dr.GetDateTime("UPDATED"))
                        _body = dr.GetString("BODY").TrimEnd()
                        MarkOld()
                    Else
                        _templateCode = criteria.TemplateCode
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_MCT_InsertUpdate"
                AddKeyParameters(cm, _DTB, _templateCode)
                cm.Parameters.AddWithValue("@DAG", _dag.Trim())
                _updated = New SmartDate(Today)
                cm.Parameters.AddWithValue("@UPDATED", _updated.Date)
                cm.Parameters.AddWithValue("@BODY", _body.Trim())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_templateCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_MCT WHERE DTB = @DTB AND TEMPLATE_CODE = @TEMPLATE_CODE"
                AddKeyParameters(cm, _DTB, criteria.TemplateCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        MCTInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public TemplateCode As String
        Public Sub New(ByVal pTemplateCode As String)
            TemplateCode = pTemplateCode
        End Sub
    End Class

#End Region

End Class

End Namespace
