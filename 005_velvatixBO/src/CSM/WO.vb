Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' A service work order: the client, the equipment, the problem and its remedy, and its status.
''' </summary>
<Serializable()> _
Public Class WO
    Inherits BusinessBase(Of WO)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _woId As Integer
    Private _woType As String = String.Empty
    Private _worStatus As String = String.Empty
    Private _referenceNo As String = String.Empty
    Private _clientId As String = String.Empty
    Private _clientName As String = String.Empty
    Private _address As String = String.Empty
    Private _contactId As String = String.Empty
    Private _contactName As String = String.Empty
    Private _phone As String = String.Empty
    Private _mobile As String = String.Empty
    Private _email As String = String.Empty
    Private _equCode As String = String.Empty
    Private _equDesc As String = String.Empty
    Private _partNo As String = String.Empty
    Private _serialNo As String = String.Empty
    Private _problem As String = String.Empty
    Private _remedy As String = String.Empty
    Private _receivedBy As String = String.Empty
    Private _woDate As SmartDate
    Private _woTime As SmartTime
    Private _woDueDate As SmartDate
    Private _woDueTime As SmartTime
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

    <DataObjectField(True, True)> _
    Public ReadOnly Property WoId() As Integer
        Get
            Return _woId
        End Get
    End Property

    Public Property WoType() As String
        Get
            Return _woType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _woType.Equals(value) Then
                _woType = value
                PropertyHasChanged("WoType")
            End If
        End Set
    End Property

    Public Property WorStatus() As String
        Get
            Return _worStatus
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _worStatus.Equals(value) Then
                _worStatus = value
                PropertyHasChanged("WorStatus")
            End If
        End Set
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

    Public Property Address() As String
        Get
            Return _address
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _address.Equals(value) Then
                _address = value
                PropertyHasChanged("Address")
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

    Public Property ContactName() As String
        Get
            Return _contactName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _contactName.Equals(value) Then
                _contactName = value
                PropertyHasChanged("ContactName")
            End If
        End Set
    End Property

    Public Property Phone() As String
        Get
            Return _phone
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _phone.Equals(value) Then
                _phone = value
                PropertyHasChanged("Phone")
            End If
        End Set
    End Property

    Public Property Mobile() As String
        Get
            Return _mobile
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mobile.Equals(value) Then
                _mobile = value
                PropertyHasChanged("Mobile")
            End If
        End Set
    End Property

    Public Property Email() As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _email.Equals(value) Then
                _email = value
                PropertyHasChanged("Email")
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
            Return _woDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _woDate.Text.Equals(value) Then
                _woDate.Text = value
                PropertyHasChanged("WoDate")
            End If
        End Set
    End Property

    Public Property WoTime() As String
        Get
            Return _woTime.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _woTime.Text.Equals(value) Then
                _woTime.Text = value
                PropertyHasChanged("WoTime")
            End If
        End Set
    End Property

    Public Property WoDueDate() As String
        Get
            Return _woDueDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _woDueDate.Text.Equals(value) Then
                _woDueDate.Text = value
                PropertyHasChanged("WoDueDate")
            End If
        End Set
    End Property

    Public Property WoDueTime() As String
        Get
            Return _woDueTime.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _woDueTime.Text.Equals(value) Then
                _woDueTime.Text = value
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
        Return _woId
    End Function

    ''' <summary>The type of the order, as the inquiry and the lines read it (an empty one when the type is not on file).</summary>
    Public Function GetWoType() As WOTInfo
        Return WOTInfoList.GetWOTInfo(_woType)
    End Function
#End Region

#Region " Status "
    ''' <summary>A new order's status: the item has been received from the client.</summary>
    Friend Const Received As String = "Received"
    ''' <summary>The status of an order done: the item is back with the client, and the order is closed.</summary>
    Friend Const Returned As String = "Returned"

    ''' <summary>A returned order is closed: it is no longer changed, deleted or given lines.</summary>
    Public Sub CheckStatusBeforeEditing()
        If _worStatus = Returned Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Work Order '{0}' has been returned and can not be changed"), _referenceNo)
        End If
    End Sub

    ''' <summary>Marks the order as returned to the client and saves it; an order returned already stops.</summary>
    Public Sub MarkedAsDone()
        CheckStatusBeforeEditing()
        WorStatus = Returned
        Save()
    End Sub

    ''' <summary>
    ''' Fills the order from the preset of its type (WOTP): each value the preset gives replaces the
    ''' order's, so dates such as "T" (today) or "+3" are read as of now. A type without a preset
    ''' changes nothing.
    ''' </summary>
    Public Sub ApplyPreset()
        Dim preset As WOTPInfo = Nothing
        If Not WOTPInfoList.ContainsCode(_woType, preset) Then Return
        For Each source As Reflection.PropertyInfo In GetType(WOTPInfo).GetProperties()
            Dim target As Reflection.PropertyInfo = GetType(WO).GetProperty(source.Name)
            If target Is Nothing OrElse Not target.CanWrite OrElse source.PropertyType IsNot GetType(String) OrElse target.PropertyType IsNot GetType(String) Then Continue For
            Dim value As String = CStr(source.GetValue(preset, Nothing))
            If Not String.IsNullOrEmpty(value) Then target.SetValue(Me, value, Nothing)
        Next
    End Sub
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf TypeOnFile, "WoType")
        ValidationRules.AddRule(AddressOf DueAfterStart, "WoDueDate")
        ValidationRules.AddDependantProperty("WoDate", "WoDueDate")
    End Sub

    ''' <summary>An order is of a work-order type on file.</summary>
    Private Shared Function TypeOnFile(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As WO = CType(target, WO)
        If WOTInfoList.ContainsCode(item._woType) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("WOT"), item._woType)
        Return False
    End Function

    ''' <summary>An order is not due before its date.</summary>
    Private Shared Function DueAfterStart(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As WO = CType(target, WO)
        If item._woDate.IsEmpty OrElse item._woDueDate.IsEmpty OrElse item._woDueDate.Date >= item._woDate.Date Then Return True
        e.Description = SatResourceProxy.ResStr("The work order is due before its date")
        Return False
    End Function

    ''' <summary>
    ''' Validation rule of the order's lines and events: the property holds the number of an order
    ''' on file that has not been returned.
    ''' </summary>
    Friend Shared Function OpenOrder(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim order As WOInfo = WOInfoList.GetWOInfo(CInt(CallByName(target, e.PropertyName, CallType.Get)))
        If order.WoId = 0 Then
            e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("WO"), CallByName(target, e.PropertyName, CallType.Get))
            Return False
        End If
        If order.WorStatus = Returned Then
            e.Description = String.Format(SatResourceProxy.ResStr("Work Order '{0}' has been returned and can not be changed"), order.ReferenceNo)
            Return False
        End If
        Return True
    End Function
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty WO, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankWO() As WO
        Dim item As New WO
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>A new WO; its number is given by the table when it is first saved.</summary>
    Public Shared Function NewWO(ByVal woId As Integer) As WO
        Return DataPortal.Create(Of WO)(New Criteria(woId))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetWO(ByVal woId As Integer) As WO
        Return DataPortal.Fetch(Of WO)(New Criteria(woId))
    End Function

    ''' <summary>Deletes the order with its events, labour and parts lines.</summary>
    Public Shared Sub DeleteWO(ByVal woId As Integer)
        DataPortal.Delete(New Criteria(woId))
        WOInfoList.InvalidateCache()
        WOEInfoList.InvalidateCache()
        WOLInfoList.InvalidateCache()
        WOPInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. A new order without a reference takes
    ''' the next one of its type's numbering (see NextReference). The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As WO
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WO")))
        ApplyEdit()
        If IsNew AndAlso _referenceNo.Length = 0 Then _referenceNo = NextReference(GetWoType().SeqNumbering)
        Save = MyBase.Save()
        WOInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under the number given (0: the next one on save), new so that its save inserts a row:
    ''' a new order, just received, whose reference is given again.
    ''' </summary>
    Public Function CloneWO(ByVal woId As Integer) As WO
        Dim copy As WO = Clone()
        copy._woId = woId
        copy._worStatus = Received
        copy._referenceNo = String.Empty
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Whether the text is the number of an order on file.</summary>
    Public Shared Function Exists(ByVal woId As String) As Boolean
        Dim id As Integer
        Return Integer.TryParse(woId, id) AndAlso KeyDuplicated(id)
    End Function

    ''' <summary>
    ''' The next reference of a numbering such as "SV-####", whose "#" characters stand for a running
    ''' number: with SV-0001 to SV-0012 on file it is SV-0013. A numbering without "#" gives none.
    ''' </summary>
    Private Function NextReference(ByVal numbering As String) As String
        Dim match As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(If(numbering, String.Empty).Trim, "^([^#]*)(#+)$")
        If Not match.Success Then Return String.Empty
        Dim prefix As String = match.Groups(1).Value
        Dim digits As Integer = match.Groups(2).Value.Length
        Dim last As Integer = 0
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT REFERENCE_NO FROM velvatix_CSM_WO WHERE DTB=@DTB AND REFERENCE_NO LIKE @PREFIX"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PREFIX", prefix & "%")
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Dim found As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(dr.GetString("REFERENCE_NO").Trim, "^" & Text.RegularExpressions.Regex.Escape(prefix) & "(\d{" & digits & "})$")
                        If found.Success Then last = Math.Max(last, CInt(found.Groups(1).Value))
                    End While
                End Using
            End Using
        End Using
        Return prefix & (last + 1).ToString(New String("0"c, digits))
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal woId As Integer) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_CSM_WO WHERE DTB=@DTB AND WO_ID=@WO_ID"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@WO_ID", woId)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {"Create", "Amend", "Delete", "Copy", "|", "Print", "ExcelF", "Word", "|", "TransferIn", "|", "Document"}
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "WO"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return Nothing
    End Function

    ''' <summary>
    ''' The id is the work order's number (the inquiry lists the orders).
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetWO(CInt(id))
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneWO(CInt(newId))
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public WoId As Integer
        Public Sub New(ByVal woId As Integer)
            Me.WoId = woId
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _woId = criteria.WoId
        _worStatus = Received
        _woDate.Date = Today
        _woTime.Date = Now
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_CSM_WO WHERE DTB=@DTB AND WO_ID=@WO_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WO_ID", criteria.WoId)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _woId = dr.GetInt32("WO_ID")
                        _woType = dr.GetString("WO_TYPE").Trim
                        _worStatus = dr.GetString("WOR_STATUS").Trim
                        _referenceNo = dr.GetString("REFERENCE_NO").Trim
                        _clientId = dr.GetString("CLIENT_ID").Trim
                        _clientName = dr.GetString("CLIENT_NAME").Trim
                        _address = dr.GetString("ADDRESS").Trim
                        _contactId = dr.GetString("CONTACT_ID").Trim
                        _contactName = dr.GetString("CONTACT_NAME").Trim
                        _phone = dr.GetString("PHONE").Trim
                        _mobile = dr.GetString("MOBILE").Trim
                        _email = dr.GetString("EMAIL").Trim
                        _equCode = dr.GetString("EQU_CODE").Trim
                        _equDesc = dr.GetString("EQU_DESC").Trim
                        _partNo = dr.GetString("PART_NO").Trim
                        _serialNo = dr.GetString("SERIAL_NO").Trim
                        _problem = dr.GetString("PROBLEM").Trim
                        _remedy = dr.GetString("REMEDY").Trim
                        _receivedBy = dr.GetString("RECEIVED_BY").Trim
                        _woDate.Text = dr.GetString("WO_DATE")
                        _woTime.Text = dr.GetString("WO_TIME")
                        _woDueDate.Text = dr.GetString("WO_DUE_DATE")
                        _woDueTime.Text = dr.GetString("WO_DUE_TIME")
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
                        _woId = criteria.WoId
                    End If
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    ''' <summary>A new row's WoId comes back from the procedure (IDENTITY).</summary>
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_CSM_WO_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                Dim id As SqlParameter = cm.Parameters.AddWithValue("@WO_ID", If(IsNew, 0, _woId))
                id.Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@WO_TYPE", _woType.Trim)
                cm.Parameters.AddWithValue("@WOR_STATUS", _worStatus.Trim)
                cm.Parameters.AddWithValue("@REFERENCE_NO", _referenceNo.Trim)
                cm.Parameters.AddWithValue("@CLIENT_ID", _clientId.Trim)
                cm.Parameters.AddWithValue("@CLIENT_NAME", _clientName.Trim)
                cm.Parameters.AddWithValue("@ADDRESS", _address.Trim)
                cm.Parameters.AddWithValue("@CONTACT_ID", _contactId.Trim)
                cm.Parameters.AddWithValue("@CONTACT_NAME", _contactName.Trim)
                cm.Parameters.AddWithValue("@PHONE", _phone.Trim)
                cm.Parameters.AddWithValue("@MOBILE", _mobile.Trim)
                cm.Parameters.AddWithValue("@EMAIL", _email.Trim)
                cm.Parameters.AddWithValue("@EQU_CODE", _equCode.Trim)
                cm.Parameters.AddWithValue("@EQU_DESC", _equDesc.Trim)
                cm.Parameters.AddWithValue("@PART_NO", _partNo.Trim)
                cm.Parameters.AddWithValue("@SERIAL_NO", _serialNo.Trim)
                cm.Parameters.AddWithValue("@PROBLEM", _problem.Trim)
                cm.Parameters.AddWithValue("@REMEDY", _remedy.Trim)
                cm.Parameters.AddWithValue("@RECEIVED_BY", _receivedBy.Trim)
                cm.Parameters.AddWithValue("@WO_DATE", _woDate.DBValue)
                cm.Parameters.AddWithValue("@WO_TIME", _woTime.DBValue)
                cm.Parameters.AddWithValue("@WO_DUE_DATE", _woDueDate.DBValue)
                cm.Parameters.AddWithValue("@WO_DUE_TIME", _woDueTime.DBValue)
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
                _woId = CInt(id.Value)
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_woId))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_CSM_WOE WHERE DTB=@DTB AND WO_ID=@WO_ID; DELETE FROM velvatix_CSM_WOL WHERE DTB=@DTB AND WO_ID=@WO_ID; DELETE FROM velvatix_CSM_WOP WHERE DTB=@DTB AND WO_ID=@WO_ID; DELETE FROM velvatix_CSM_WO WHERE DTB=@DTB AND WO_ID=@WO_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WO_ID", criteria.WoId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
