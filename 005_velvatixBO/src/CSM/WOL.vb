Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' A labour line of a work order: the service, its rate and hours, and what is charged.
''' </summary>
<Serializable()> _
Public Class WOL
    Inherits BusinessBase(Of WOL)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _lineNo As Integer
    Private _woId As Integer
    Private _serviceCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _rate As Decimal
    Private _workingHours As Decimal
    Private _transAmt As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _amount As Decimal
    Private _charge As String = String.Empty
    Private _value1 As String = String.Empty
    Private _value2 As String = String.Empty
    Private _value3 As String = String.Empty
    Private _value4 As String = String.Empty
    Private _value5 As String = String.Empty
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

    Public Property ServiceCode() As String
        Get
            Return _serviceCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _serviceCode.Equals(value) Then
                _serviceCode = value
                PropertyHasChanged("ServiceCode")
                ApplyService()
            End If
        End Set
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property Rate() As Decimal
        Get
            Return _rate
        End Get
        Set(ByVal value As Decimal)
            If _rate <> value Then
                _rate = value
                PropertyHasChanged("Rate")
                TransAmt = Math.Round(_rate * _workingHours, 2, MidpointRounding.AwayFromZero)
            End If
        End Set
    End Property

    Public Property WorkingHours() As Decimal
        Get
            Return _workingHours
        End Get
        Set(ByVal value As Decimal)
            If _workingHours <> value Then
                _workingHours = value
                PropertyHasChanged("WorkingHours")
                TransAmt = Math.Round(_rate * _workingHours, 2, MidpointRounding.AwayFromZero)
            End If
        End Set
    End Property

    ''' <summary>The line's amount: Rate times WorkingHours, set again when either changes.</summary>
    Public Property TransAmt() As Decimal
        Get
            Return _transAmt
        End Get
        Set(ByVal value As Decimal)
            If _transAmt <> value Then
                _transAmt = value
                PropertyHasChanged("TransAmt")
                Amount = Math.Round(_transAmt * If(_convRate = 0, 1D, _convRate), 2, MidpointRounding.AwayFromZero)
            End If
        End Set
    End Property

    Public Property ConvCode() As String
        Get
            Return _convCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convCode.Equals(value) Then
                _convCode = value
                PropertyHasChanged("ConvCode")
            End If
        End Set
    End Property

    Public Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
        Set(ByVal value As Decimal)
            If _convRate <> value Then
                _convRate = value
                PropertyHasChanged("ConvRate")
                Amount = Math.Round(_transAmt * If(_convRate = 0, 1D, _convRate), 2, MidpointRounding.AwayFromZero)
            End If
        End Set
    End Property

    ''' <summary>The line's amount at the conversion rate (ConvRate, 1 when none): set again when either changes.</summary>
    Public Property Amount() As Decimal
        Get
            Return _amount
        End Get
        Set(ByVal value As Decimal)
            If _amount <> value Then
                _amount = value
                PropertyHasChanged("Amount")
            End If
        End Set
    End Property

    Public Property Charge() As Boolean
        Get
            Return _charge = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_charge = "Y") <> value Then
                _charge = If(value, "Y", String.Empty)
                PropertyHasChanged("Charge")
            End If
        End Set
    End Property

    Public Property Value1() As String
        Get
            Return _value1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _value1.Equals(value) Then
                _value1 = value
                PropertyHasChanged("Value1")
            End If
        End Set
    End Property

    Public Property Value2() As String
        Get
            Return _value2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _value2.Equals(value) Then
                _value2 = value
                PropertyHasChanged("Value2")
            End If
        End Set
    End Property

    Public Property Value3() As String
        Get
            Return _value3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _value3.Equals(value) Then
                _value3 = value
                PropertyHasChanged("Value3")
            End If
        End Set
    End Property

    Public Property Value4() As String
        Get
            Return _value4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _value4.Equals(value) Then
                _value4 = value
                PropertyHasChanged("Value4")
            End If
        End Set
    End Property

    Public Property Value5() As String
        Get
            Return _value5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _value5.Equals(value) Then
                _value5 = value
                PropertyHasChanged("Value5")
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

    ''' <summary>The service items a labour line may name: the items on file that are not suspended.</summary>
    Public Shared Function GetServiceItemList() As List(Of PB.IRInfo)
        Return PB.IRInfoList.GetIRInfoList().Where(Function(info) info.Suspend <> "Y").ToList
    End Function

    ''' <summary>A service on file gives the line its description.</summary>
    Private Sub ApplyService()
        Dim service As PB.IRInfo = Nothing
        If PB.IRInfoList.ContainsCode(_serviceCode, service) Then Descriptn = service.Descriptn
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf WO.OpenOrder, "WoId")
        ValidationRules.AddRule(AddressOf PB.IRInfoList.ContainsLiveItem, "ServiceCode")

    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty WOL, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankWOL() As WOL
        Dim item As New WOL
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>A new WOL; its number is given by the table when it is first saved.</summary>
    Public Shared Function NewWOL(ByVal lineNo As Integer) As WOL
        Return DataPortal.Create(Of WOL)(New Criteria(lineNo))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetWOL(ByVal lineNo As Integer) As WOL
        Return DataPortal.Fetch(Of WOL)(New Criteria(lineNo))
    End Function

    Public Shared Sub DeleteWOL(ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(lineNo))
        WOLInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As WOL
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WOL")))
        ApplyEdit()
        Save = MyBase.Save()
        WOLInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the number given (0: the next one on save), new so that its save inserts a row.</summary>
    Public Function CloneWOL(ByVal lineNo As Integer) As WOL
        Dim copy As WOL = Clone()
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
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_CSM_WOL WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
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
        Return "WOL"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return WOLInfoList.GetWOLInfoListByWO(_woId)
    End Function

    ''' <summary>
    ''' The id is the line's number; the list is of the lines of its work order.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetWOL(CInt(id))
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneWOL(CInt(newId))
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
                cm.CommandText = "SELECT * FROM velvatix_CSM_WOL WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria.LineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _lineNo = dr.GetInt32("LINE_NO")
                        _woId = dr.GetInt32("WO_ID")
                        _serviceCode = dr.GetString("SERVICE_CODE").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _rate = dr.GetDecimal("RATE")
                        _workingHours = dr.GetDecimal("WORKING_HOURS")
                        _transAmt = dr.GetDecimal("TRANS_AMT")
                        _convCode = dr.GetString("CONV_CODE").Trim
                        _convRate = dr.GetDecimal("CONV_RATE")
                        _amount = dr.GetDecimal("AMOUNT")
                        _charge = dr.GetString("CHARGE").Trim
                        _value1 = dr.GetString("VALUE1").Trim
                        _value2 = dr.GetString("VALUE2").Trim
                        _value3 = dr.GetString("VALUE3").Trim
                        _value4 = dr.GetString("VALUE4").Trim
                        _value5 = dr.GetString("VALUE5").Trim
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
                cm.CommandText = "velvatix_CSM_WOL_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                Dim id As SqlParameter = cm.Parameters.AddWithValue("@LINE_NO", If(IsNew, 0, _lineNo))
                id.Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@WO_ID", _woId)
                cm.Parameters.AddWithValue("@SERVICE_CODE", _serviceCode.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@RATE", _rate)
                cm.Parameters.AddWithValue("@WORKING_HOURS", _workingHours)
                cm.Parameters.AddWithValue("@TRANS_AMT", _transAmt)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@CONV_RATE", _convRate)
                cm.Parameters.AddWithValue("@AMOUNT", _amount)
                cm.Parameters.AddWithValue("@CHARGE", _charge)
                cm.Parameters.AddWithValue("@VALUE1", _value1.Trim)
                cm.Parameters.AddWithValue("@VALUE2", _value2.Trim)
                cm.Parameters.AddWithValue("@VALUE3", _value3.Trim)
                cm.Parameters.AddWithValue("@VALUE4", _value4.Trim)
                cm.Parameters.AddWithValue("@VALUE5", _value5.Trim)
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
                cm.CommandText = "DELETE FROM velvatix_CSM_WOL WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria.LineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
