Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' The preset of a work-order type: the values a new order of that type starts with.
''' </summary>
<Serializable()> _
Public Class WOTP
    Inherits BusinessBase(Of WOTP)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _woType As String = String.Empty
    Private _referenceNo As String = String.Empty
    Private _clientId As String = String.Empty
    Private _clientName As String = String.Empty
    Private _contactId As String = String.Empty
    Private _equCode As String = String.Empty
    Private _equDesc As String = String.Empty
    Private _partNo As String = String.Empty
    Private _serialNo As String = String.Empty
    Private _problem As String = String.Empty
    Private _remedy As String = String.Empty
    Private _receivedBy As String = String.Empty
    Private _woDate As String = String.Empty
    Private _woTime As String = String.Empty
    Private _woDueDate As String = String.Empty
    Private _woDueTime As String = String.Empty
    Private _worNotes As String = String.Empty
    Private _ncWo0 As String = String.Empty
    Private _ncWo1 As String = String.Empty
    Private _ncWo2 As String = String.Empty
    Private _ncWo3 As String = String.Empty
    Private _ncWo4 As String = String.Empty
    Private _ncWo5 As String = String.Empty
    Private _ncWo6 As String = String.Empty
    Private _ncWo7 As String = String.Empty
    Private _ncWo8 As String = String.Empty
    Private _ncWo9 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property WoType() As String
        Get
            Return _woType
        End Get
    End Property

    Public Property ReferenceNo() As String
        Get
            Return _referenceNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _referenceNo.Equals(value) Then
                _referenceNo = value
                PropertyHasChanged("ReferenceNo")
            End If
        End Set
    End Property

    Public Property ClientId() As String
        Get
            Return _clientId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _clientId.Equals(value) Then
                _clientId = value
                PropertyHasChanged("ClientId")
            End If
        End Set
    End Property

    Public Property ClientName() As String
        Get
            Return _clientName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _clientName.Equals(value) Then
                _clientName = value
                PropertyHasChanged("ClientName")
            End If
        End Set
    End Property

    Public Property ContactId() As String
        Get
            Return _contactId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _contactId.Equals(value) Then
                _contactId = value
                PropertyHasChanged("ContactId")
            End If
        End Set
    End Property

    Public Property EquCode() As String
        Get
            Return _equCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _equCode.Equals(value) Then
                _equCode = value
                PropertyHasChanged("EquCode")
            End If
        End Set
    End Property

    Public Property EquDesc() As String
        Get
            Return _equDesc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _equDesc.Equals(value) Then
                _equDesc = value
                PropertyHasChanged("EquDesc")
            End If
        End Set
    End Property

    Public Property PartNo() As String
        Get
            Return _partNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _partNo.Equals(value) Then
                _partNo = value
                PropertyHasChanged("PartNo")
            End If
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return _serialNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _serialNo.Equals(value) Then
                _serialNo = value
                PropertyHasChanged("SerialNo")
            End If
        End Set
    End Property

    Public Property Problem() As String
        Get
            Return _problem
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _problem.Equals(value) Then
                _problem = value
                PropertyHasChanged("Problem")
            End If
        End Set
    End Property

    Public Property Remedy() As String
        Get
            Return _remedy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _remedy.Equals(value) Then
                _remedy = value
                PropertyHasChanged("Remedy")
            End If
        End Set
    End Property

    Public Property ReceivedBy() As String
        Get
            Return _receivedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _receivedBy.Equals(value) Then
                _receivedBy = value
                PropertyHasChanged("ReceivedBy")
            End If
        End Set
    End Property

    Public Property WoDate() As String
        Get
            Return _woDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _woDate.Equals(value) Then
                _woDate = value
                PropertyHasChanged("WoDate")
            End If
        End Set
    End Property

    Public Property WoTime() As String
        Get
            Return _woTime
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _woTime.Equals(value) Then
                _woTime = value
                PropertyHasChanged("WoTime")
            End If
        End Set
    End Property

    Public Property WoDueDate() As String
        Get
            Return _woDueDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _woDueDate.Equals(value) Then
                _woDueDate = value
                PropertyHasChanged("WoDueDate")
            End If
        End Set
    End Property

    Public Property WoDueTime() As String
        Get
            Return _woDueTime
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _woDueTime.Equals(value) Then
                _woDueTime = value
                PropertyHasChanged("WoDueTime")
            End If
        End Set
    End Property

    Public Property WorNotes() As String
        Get
            Return _worNotes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _worNotes.Equals(value) Then
                _worNotes = value
                PropertyHasChanged("WorNotes")
            End If
        End Set
    End Property

    Public Property NcWo0() As String
        Get
            Return _ncWo0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncWo0.Equals(value) Then
                _ncWo0 = value
                PropertyHasChanged("NcWo0")
            End If
        End Set
    End Property

    Public Property NcWo1() As String
        Get
            Return _ncWo1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncWo1.Equals(value) Then
                _ncWo1 = value
                PropertyHasChanged("NcWo1")
            End If
        End Set
    End Property

    Public Property NcWo2() As String
        Get
            Return _ncWo2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncWo2.Equals(value) Then
                _ncWo2 = value
                PropertyHasChanged("NcWo2")
            End If
        End Set
    End Property

    Public Property NcWo3() As String
        Get
            Return _ncWo3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncWo3.Equals(value) Then
                _ncWo3 = value
                PropertyHasChanged("NcWo3")
            End If
        End Set
    End Property

    Public Property NcWo4() As String
        Get
            Return _ncWo4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncWo4.Equals(value) Then
                _ncWo4 = value
                PropertyHasChanged("NcWo4")
            End If
        End Set
    End Property

    Public Property NcWo5() As String
        Get
            Return _ncWo5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncWo5.Equals(value) Then
                _ncWo5 = value
                PropertyHasChanged("NcWo5")
            End If
        End Set
    End Property

    Public Property NcWo6() As String
        Get
            Return _ncWo6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncWo6.Equals(value) Then
                _ncWo6 = value
                PropertyHasChanged("NcWo6")
            End If
        End Set
    End Property

    Public Property NcWo7() As String
        Get
            Return _ncWo7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncWo7.Equals(value) Then
                _ncWo7 = value
                PropertyHasChanged("NcWo7")
            End If
        End Set
    End Property

    Public Property NcWo8() As String
        Get
            Return _ncWo8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncWo8.Equals(value) Then
                _ncWo8 = value
                PropertyHasChanged("NcWo8")
            End If
        End Set
    End Property

    Public Property NcWo9() As String
        Get
            Return _ncWo9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ncWo9.Equals(value) Then
                _ncWo9 = value
                PropertyHasChanged("NcWo9")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _woType
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf TypeOnFile, "WoType")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "WoType")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WoType", 10))
    End Sub

    ''' <summary>A preset is the preset of a work-order type on file.</summary>
    Private Shared Function TypeOnFile(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As WOTP = CType(target, WOTP)
        If item._woType.Length = 0 OrElse WOTInfoList.ContainsCode(item._woType) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("WOT"), item._woType)
        Return False
    End Function
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty WOTP, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankWOTP() As WOTP
        Dim item As New WOTP
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewWOTP(ByVal woType As String) As WOTP
        If KeyDuplicated(woType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("WOTP"), String.Format("{0}", woType))
        End If
        Return DataPortal.Create(Of WOTP)(New Criteria(woType))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetWOTP(ByVal woType As String) As WOTP
        Return DataPortal.Fetch(Of WOTP)(New Criteria(woType))
    End Function

    Public Shared Sub DeleteWOTP(ByVal woType As String)
        DataPortal.Delete(New Criteria(woType))
        WOTPInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As WOTP
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WOTP")))
        ApplyEdit()
        Save = MyBase.Save()
        WOTPInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneWOTP(ByVal woType As String) As WOTP
        If KeyDuplicated(woType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("WOTP"), String.Format("{0}", woType))
        End If
        Dim copy As WOTP = Clone()
        copy._woType = If(woType, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached WOTPInfoList.</summary>
    Public Shared Function Exists(ByVal woType As String) As Boolean
        Return WOTPInfoList.ContainsCode(woType)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal woType As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_CSM_WOTP WHERE DTB=@DTB AND WO_TYPE=@WO_TYPE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@WO_TYPE", If(woType, String.Empty).Trim)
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
        Return "WOTP"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return WOTPInfoList.GetWOTPInfoList
    End Function

    ''' <summary>
    ''' The id is the work order type the preset is of.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetWOTP(If(id, String.Empty).Trim)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneWOTP(If(newId, String.Empty).Trim)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public WoType As String
        Public Sub New(ByVal woType As String)
            Me.WoType = woType
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _woType = If(criteria.WoType, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_CSM_WOTP WHERE DTB=@DTB AND WO_TYPE=@WO_TYPE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WO_TYPE", If(criteria.WoType, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _woType = dr.GetString("WO_TYPE").Trim
                        _referenceNo = dr.GetString("REFERENCE_NO").Trim
                        _clientId = dr.GetString("CLIENT_ID").Trim
                        _clientName = dr.GetString("CLIENT_NAME").Trim
                        _contactId = dr.GetString("CONTACT_ID").Trim
                        _equCode = dr.GetString("EQU_CODE").Trim
                        _equDesc = dr.GetString("EQU_DESC").Trim
                        _partNo = dr.GetString("PART_NO").Trim
                        _serialNo = dr.GetString("SERIAL_NO").Trim
                        _problem = dr.GetString("PROBLEM").Trim
                        _remedy = dr.GetString("REMEDY").Trim
                        _receivedBy = dr.GetString("RECEIVED_BY").Trim
                        _woDate = dr.GetString("WO_DATE").Trim
                        _woTime = dr.GetString("WO_TIME").Trim
                        _woDueDate = dr.GetString("WO_DUE_DATE").Trim
                        _woDueTime = dr.GetString("WO_DUE_TIME").Trim
                        _worNotes = dr.GetString("WOR_NOTES").Trim
                        _ncWo0 = dr.GetString("NC_WO0").Trim
                        _ncWo1 = dr.GetString("NC_WO1").Trim
                        _ncWo2 = dr.GetString("NC_WO2").Trim
                        _ncWo3 = dr.GetString("NC_WO3").Trim
                        _ncWo4 = dr.GetString("NC_WO4").Trim
                        _ncWo5 = dr.GetString("NC_WO5").Trim
                        _ncWo6 = dr.GetString("NC_WO6").Trim
                        _ncWo7 = dr.GetString("NC_WO7").Trim
                        _ncWo8 = dr.GetString("NC_WO8").Trim
                        _ncWo9 = dr.GetString("NC_WO9").Trim
                        MarkOld()
                    Else
                        _woType = If(criteria.WoType, String.Empty).Trim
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
                cm.CommandText = "velvatix_CSM_WOTP_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WO_TYPE", _woType.Trim)
                cm.Parameters.AddWithValue("@REFERENCE_NO", _referenceNo.Trim)
                cm.Parameters.AddWithValue("@CLIENT_ID", _clientId.Trim)
                cm.Parameters.AddWithValue("@CLIENT_NAME", _clientName.Trim)
                cm.Parameters.AddWithValue("@CONTACT_ID", _contactId.Trim)
                cm.Parameters.AddWithValue("@EQU_CODE", _equCode.Trim)
                cm.Parameters.AddWithValue("@EQU_DESC", _equDesc.Trim)
                cm.Parameters.AddWithValue("@PART_NO", _partNo.Trim)
                cm.Parameters.AddWithValue("@SERIAL_NO", _serialNo.Trim)
                cm.Parameters.AddWithValue("@PROBLEM", _problem.Trim)
                cm.Parameters.AddWithValue("@REMEDY", _remedy.Trim)
                cm.Parameters.AddWithValue("@RECEIVED_BY", _receivedBy.Trim)
                cm.Parameters.AddWithValue("@WO_DATE", _woDate.Trim)
                cm.Parameters.AddWithValue("@WO_TIME", _woTime.Trim)
                cm.Parameters.AddWithValue("@WO_DUE_DATE", _woDueDate.Trim)
                cm.Parameters.AddWithValue("@WO_DUE_TIME", _woDueTime.Trim)
                cm.Parameters.AddWithValue("@WOR_NOTES", _worNotes.Trim)
                cm.Parameters.AddWithValue("@NC_WO0", _ncWo0.Trim)
                cm.Parameters.AddWithValue("@NC_WO1", _ncWo1.Trim)
                cm.Parameters.AddWithValue("@NC_WO2", _ncWo2.Trim)
                cm.Parameters.AddWithValue("@NC_WO3", _ncWo3.Trim)
                cm.Parameters.AddWithValue("@NC_WO4", _ncWo4.Trim)
                cm.Parameters.AddWithValue("@NC_WO5", _ncWo5.Trim)
                cm.Parameters.AddWithValue("@NC_WO6", _ncWo6.Trim)
                cm.Parameters.AddWithValue("@NC_WO7", _ncWo7.Trim)
                cm.Parameters.AddWithValue("@NC_WO8", _ncWo8.Trim)
                cm.Parameters.AddWithValue("@NC_WO9", _ncWo9.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_woType))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_CSM_WOTP WHERE DTB=@DTB AND WO_TYPE=@WO_TYPE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WO_TYPE", If(criteria.WoType, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
