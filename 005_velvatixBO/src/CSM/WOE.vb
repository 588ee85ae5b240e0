Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' An event of a work order: what happened, when and by whom.
''' </summary>
<Serializable()> _
Public Class WOE
    Inherits BusinessBase(Of WOE)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _lineNo As Integer
    Private _woId As Integer
    Private _eventType As String = String.Empty
    Private _eventDate As SmartDate
    Private _eventTime As SmartTime
    Private _emplCode As String = String.Empty
    Private _descriptn1 As String = String.Empty
    Private _descriptn2 As String = String.Empty
    Private _descriptn3 As String = String.Empty
    Private _descriptn4 As String = String.Empty
    Private _descriptn5 As String = String.Empty
    Private _notes As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public Property WoId() As Integer
        Get
            Return _woId
        End Get
        Set(ByVal value As Integer)
            If _woId <> value Then
                _woId = value
                PropertyHasChanged("WoId")
            End If
        End Set
    End Property

    Public Property EventType() As String
        Get
            Return _eventType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eventType.Equals(value) Then
                _eventType = value
                PropertyHasChanged("EventType")
            End If
        End Set
    End Property

    Public Property EventDate() As String
        Get
            Return _eventDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eventDate.Text.Equals(value) Then
                _eventDate.Text = value
                PropertyHasChanged("EventDate")
            End If
        End Set
    End Property

    Public Property EventTime() As String
        Get
            Return _eventTime.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _eventTime.Text.Equals(value) Then
                _eventTime.Text = value
                PropertyHasChanged("EventTime")
            End If
        End Set
    End Property

    Public Property EmplCode() As String
        Get
            Return _emplCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _emplCode.Equals(value) Then
                _emplCode = value
                PropertyHasChanged("EmplCode")
            End If
        End Set
    End Property

    Public Property Descriptn1() As String
        Get
            Return _descriptn1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn1.Equals(value) Then
                _descriptn1 = value
                PropertyHasChanged("Descriptn1")
            End If
        End Set
    End Property

    Public Property Descriptn2() As String
        Get
            Return _descriptn2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn2.Equals(value) Then
                _descriptn2 = value
                PropertyHasChanged("Descriptn2")
            End If
        End Set
    End Property

    Public Property Descriptn3() As String
        Get
            Return _descriptn3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn3.Equals(value) Then
                _descriptn3 = value
                PropertyHasChanged("Descriptn3")
            End If
        End Set
    End Property

    Public Property Descriptn4() As String
        Get
            Return _descriptn4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn4.Equals(value) Then
                _descriptn4 = value
                PropertyHasChanged("Descriptn4")
            End If
        End Set
    End Property

    Public Property Descriptn5() As String
        Get
            Return _descriptn5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn5.Equals(value) Then
                _descriptn5 = value
                PropertyHasChanged("Descriptn5")
            End If
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return _notes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _notes.Equals(value) Then
                _notes = value
                PropertyHasChanged("Notes")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf WO.OpenOrder, "WoId")

    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty WOE, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankWOE() As WOE
        Dim item As New WOE
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>A new WOE; its number is given by the table when it is first saved.</summary>
    Public Shared Function NewWOE(ByVal lineNo As Integer) As WOE
        Return DataPortal.Create(Of WOE)(New Criteria(lineNo))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetWOE(ByVal lineNo As Integer) As WOE
        Return DataPortal.Fetch(Of WOE)(New Criteria(lineNo))
    End Function

    Public Shared Sub DeleteWOE(ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(lineNo))
        WOEInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As WOE
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WOE")))
        ApplyEdit()
        Save = MyBase.Save()
        WOEInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the number given (0: the next one on save), new so that its save inserts a row.</summary>
    Public Function CloneWOE(ByVal lineNo As Integer) As WOE
        Dim copy As WOE = Clone()
        copy._lineNo = lineNo
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Whether the text is the number of a line on file.</summary>
    Public Shared Function Exists(ByVal lineNo As String) As Boolean
        Dim id As Integer
        Return Integer.TryParse(lineNo, id) AndAlso KeyDuplicated(id)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal lineNo As Integer) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_CSM_WOE WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LINE_NO", lineNo)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "WOE"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return WOEInfoList.GetWOEInfoListByWO(_woId)
    End Function

    ''' <summary>
    ''' The id is the line's number; the list is of the lines of its work order.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetWOE(CInt(id))
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneWOE(CInt(newId))
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public LineNo As Integer
        Public Sub New(ByVal lineNo As Integer)
            Me.LineNo = lineNo
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _lineNo = criteria.LineNo
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_CSM_WOE WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria.LineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _lineNo = dr.GetInt32("LINE_NO")
                        _woId = dr.GetInt32("WO_ID")
                        _eventType = dr.GetString("EVENT_TYPE").Trim
                        _eventDate.Text = dr.GetString("EVENT_DATE")
                        _eventTime.Text = dr.GetString("EVENT_TIME")
                        _emplCode = dr.GetString("EMPL_CODE").Trim
                        _descriptn1 = dr.GetString("DESCRIPTN1").Trim
                        _descriptn2 = dr.GetString("DESCRIPTN2").Trim
                        _descriptn3 = dr.GetString("DESCRIPTN3").Trim
                        _descriptn4 = dr.GetString("DESCRIPTN4").Trim
                        _descriptn5 = dr.GetString("DESCRIPTN5").Trim
                        _notes = dr.GetString("NOTES").Trim
                        MarkOld()
                    Else
                        _lineNo = criteria.LineNo
                    End If
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    ''' <summary>A new row's LineNo comes back from the procedure (IDENTITY).</summary>
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_CSM_WOE_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                Dim id As SqlParameter = cm.Parameters.AddWithValue("@LINE_NO", If(IsNew, 0, _lineNo))
                id.Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@WO_ID", _woId)
                cm.Parameters.AddWithValue("@EVENT_TYPE", _eventType.Trim)
                cm.Parameters.AddWithValue("@EVENT_DATE", _eventDate.DBValue)
                cm.Parameters.AddWithValue("@EVENT_TIME", _eventTime.DBValue)
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN1", _descriptn1.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN2", _descriptn2.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN3", _descriptn3.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN4", _descriptn4.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN5", _descriptn5.Trim)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.ExecuteNonQuery()
                _lineNo = CInt(id.Value)
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_lineNo))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_CSM_WOE WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria.LineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
