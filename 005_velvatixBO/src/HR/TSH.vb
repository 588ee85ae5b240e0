Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' A timesheet entry: the quantity (hours) an employee spent on one day, classified by the timesheet
''' codes Ts0 to Ts9, and its approval.
''' </summary>
<Serializable()> _
Public Class TSH
    Inherits BusinessBase(Of TSH)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _lineNo As Integer
    Private _emplCode As String = String.Empty
    Private _timesheetNo As String = String.Empty
    Private _timesheetDate As SmartDate
    Private _period As Integer
    Private _descriptn As String = String.Empty
    Private _qty As Decimal
    Private _unit As String = String.Empty
    Private _ts0 As String = String.Empty
    Private _ts1 As String = String.Empty
    Private _ts2 As String = String.Empty
    Private _ts3 As String = String.Empty
    Private _ts4 As String = String.Empty
    Private _ts5 As String = String.Empty
    Private _ts6 As String = String.Empty
    Private _ts7 As String = String.Empty
    Private _ts8 As String = String.Empty
    Private _ts9 As String = String.Empty
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _value5 As Decimal
    Private _tsStatus As String = String.Empty
    Private _apprBy As String = String.Empty
    Private _apprDate As SmartDate
    Private _apprNotes As String = String.Empty
    Private _locked As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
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

    Public Property TimesheetNo() As String
        Get
            Return _timesheetNo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _timesheetNo.Equals(value) Then
                _timesheetNo = value
                PropertyHasChanged("TimesheetNo")
            End If
        End Set
    End Property

    Public Property TimesheetDate() As String
        Get
            Return _timesheetDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _timesheetDate.Text.Equals(value) Then
                _timesheetDate.Text = value
                PropertyHasChanged("TimesheetDate")
            End If
        End Set
    End Property

    Public Property Period() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_period).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _period <> period Then
                _period = period
                PropertyHasChanged("Period")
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

    Public Property Qty() As Decimal
        Get
            Return _qty
        End Get
        Set(ByVal value As Decimal)
            If _qty <> value Then
                _qty = value
                PropertyHasChanged("Qty")
            End If
        End Set
    End Property

    Public Property Unit() As String
        Get
            Return _unit
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _unit.Equals(value) Then
                _unit = value
                PropertyHasChanged("Unit")
            End If
        End Set
    End Property

    Public Property Ts0() As String
        Get
            Return _ts0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts0.Equals(value) Then
                _ts0 = value
                PropertyHasChanged("Ts0")
            End If
        End Set
    End Property

    Public Property Ts1() As String
        Get
            Return _ts1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts1.Equals(value) Then
                _ts1 = value
                PropertyHasChanged("Ts1")
            End If
        End Set
    End Property

    Public Property Ts2() As String
        Get
            Return _ts2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts2.Equals(value) Then
                _ts2 = value
                PropertyHasChanged("Ts2")
            End If
        End Set
    End Property

    Public Property Ts3() As String
        Get
            Return _ts3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts3.Equals(value) Then
                _ts3 = value
                PropertyHasChanged("Ts3")
            End If
        End Set
    End Property

    Public Property Ts4() As String
        Get
            Return _ts4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts4.Equals(value) Then
                _ts4 = value
                PropertyHasChanged("Ts4")
            End If
        End Set
    End Property

    Public Property Ts5() As String
        Get
            Return _ts5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts5.Equals(value) Then
                _ts5 = value
                PropertyHasChanged("Ts5")
            End If
        End Set
    End Property

    Public Property Ts6() As String
        Get
            Return _ts6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts6.Equals(value) Then
                _ts6 = value
                PropertyHasChanged("Ts6")
            End If
        End Set
    End Property

    Public Property Ts7() As String
        Get
            Return _ts7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts7.Equals(value) Then
                _ts7 = value
                PropertyHasChanged("Ts7")
            End If
        End Set
    End Property

    Public Property Ts8() As String
        Get
            Return _ts8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts8.Equals(value) Then
                _ts8 = value
                PropertyHasChanged("Ts8")
            End If
        End Set
    End Property

    Public Property Ts9() As String
        Get
            Return _ts9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ts9.Equals(value) Then
                _ts9 = value
                PropertyHasChanged("Ts9")
            End If
        End Set
    End Property

    Public Property Value1() As Decimal
        Get
            Return _value1
        End Get
        Set(ByVal value As Decimal)
            If _value1 <> value Then
                _value1 = value
                PropertyHasChanged("Value1")
            End If
        End Set
    End Property

    Public Property Value2() As Decimal
        Get
            Return _value2
        End Get
        Set(ByVal value As Decimal)
            If _value2 <> value Then
                _value2 = value
                PropertyHasChanged("Value2")
            End If
        End Set
    End Property

    Public Property Value3() As Decimal
        Get
            Return _value3
        End Get
        Set(ByVal value As Decimal)
            If _value3 <> value Then
                _value3 = value
                PropertyHasChanged("Value3")
            End If
        End Set
    End Property

    Public Property Value4() As Decimal
        Get
            Return _value4
        End Get
        Set(ByVal value As Decimal)
            If _value4 <> value Then
                _value4 = value
                PropertyHasChanged("Value4")
            End If
        End Set
    End Property

    Public Property Value5() As Decimal
        Get
            Return _value5
        End Get
        Set(ByVal value As Decimal)
            If _value5 <> value Then
                _value5 = value
                PropertyHasChanged("Value5")
            End If
        End Set
    End Property

    ''' <summary>Empty while open; Approved, Reject, Leaves Request or Approved.LR (an approved leaves request).</summary>
    Public ReadOnly Property TsStatus() As String
        Get
            Return _tsStatus
        End Get
    End Property

    Public ReadOnly Property ApprBy() As String
        Get
            Return _apprBy
        End Get
    End Property

    Public ReadOnly Property ApprDate() As String
        Get
            Return _apprDate.Text
        End Get
    End Property

    Public ReadOnly Property ApprNotes() As String
        Get
            Return _apprNotes
        End Get
    End Property

    ''' <summary>"Y" once the timesheet of its employee and period is locked for payroll.</summary>
    Public ReadOnly Property Locked() As String
        Get
            Return _locked
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf TimesheetNoUnique, "TimesheetNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("TimesheetNo", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Descriptn", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Unit", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts0", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts1", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts2", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts3", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts4", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts5", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts6", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts7", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts8", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ts9", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("TsStatus", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ApprBy", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Locked", 1))
    End Sub

    ''' <summary>
    ''' Unless the HR business definition allows it, a timesheet number is given to one entry only.
    ''' </summary>
    Private Shared Function TimesheetNoUnique(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim item As TSH = CType(target, TSH)
        If item._timesheetNo.Length = 0 OrElse HRBDInfo.GetHRBDInfo.AllowDuplicationOfTimeSheetNo Then Return True
        Dim other = TSHInfoList.GetTSHInfoList.FirstOrDefault(Function(info) info.LineNo <> item._lineNo AndAlso info.TimesheetNo.Equals(item._timesheetNo, StringComparison.OrdinalIgnoreCase))
        If other Is Nothing Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("Timesheet no {0} is used by entry {1} already"), item._timesheetNo, other.LineNo)
        Return False
    End Function

#End Region

#Region " Business Methods "

    ''' <summary>Refuses to go on with an approved entry or one of a locked timesheet.</summary>
    Public Sub CheckStatusBeforeEditing()
        If _locked = "Y" Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("The timesheet for {0} of month {1} is locked already. Please contact HR if you want to revise"), _emplCode, Period)
        End If
        If Timesheets.IsApproved(_tsStatus) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Timesheet entry {0} has been approved"), _lineNo)
        End If
    End Sub

    ''' <summary>An entry with neither quantity nor values is not worth saving.</summary>
    Public ReadOnly Property IsZero() As Boolean
        Get
            Return _qty = 0 AndAlso _value1 = 0 AndAlso _value2 = 0 AndAlso _value3 = 0 AndAlso _value4 = 0 AndAlso _value5 = 0
        End Get
    End Property

    ''' <summary>Approves the entry in the name of the signed-in user and saves it.</summary>
    Public Sub Approved(ByVal notes As String)
        SetStatus(Timesheets.Approved, notes)
    End Sub

    ''' <summary>Approves a leaves request and saves it.</summary>
    Public Sub ApproveLeavesRequest(ByVal notes As String)
        SetStatus(Timesheets.ApprovedLeaves, notes)
    End Sub

    ''' <summary>Rejects the entry and saves it.</summary>
    Public Sub Reject(ByVal notes As String)
        SetStatus(Timesheets.Rejected, notes)
    End Sub

    ''' <summary>Takes the approval back and saves the entry; a locked timesheet is not changed.</summary>
    Public Sub UnApprove()
        If _locked = "Y" Then CheckStatusBeforeEditing()
        _tsStatus = String.Empty
        _apprBy = String.Empty
        _apprDate = New SmartDate
        _apprNotes = String.Empty
        MarkDirty()
        Save()
    End Sub

    Private Sub SetStatus(ByVal status As String, ByVal notes As String)
        CheckStatusBeforeEditing()
        _tsStatus = status
        _apprBy = Context.velvatixContext.CurrentUserCode
        _apprDate = New SmartDate(Today)
        _apprNotes = If(notes, String.Empty)
        MarkDirty()
        Save()
    End Sub

    ''' <summary>The timesheet line (TsGroup) the entry belongs to.</summary>
    Public Function TsGroup() As String
        Return Timesheets.TsGroup({_ts0, _ts1, _ts2, _ts3, _ts4, _ts5, _ts6, _ts7, _ts8, _ts9})
    End Function

#End Region

#Region " Factory Methods "
#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankTSH() As TSH
        Dim item As New TSH
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewTSH(ByVal lineNo As String) As TSH
        Return DataPortal.Create(Of TSH)(New Criteria(0))
    End Function

    ''' <summary>A new leaves request of the signed-in user's employee, dated today.</summary>
    Public Shared Function NewTSM() As TSH
        Dim item As TSH = NewTSH(0)
        item._emplCode = Context.velvatixContext.EmplCode
        item._timesheetDate = New SmartDate(Today)
        item._tsStatus = Timesheets.LeavesRequest
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function GetTSH(ByVal lineNo As Integer) As TSH
        Return DataPortal.Fetch(Of TSH)(New Criteria(lineNo))
    End Function

    Public Shared Sub DeleteTSH(ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(lineNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return TSHInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As TSH
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("TSH")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        ' An entry without a period takes the period of its date.
        If _period = 0 AndAlso Not _timesheetDate.IsEmpty Then _period = Timesheets.PeriodOf(_timesheetDate.Date)
        Save = MyBase.Save()
        TSHInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneTSH(ByVal lineNo As String) As TSH
        Dim copy As TSH = MyBase.Clone
        copy._lineNo = 0
        copy._tsStatus = String.Empty
        copy._apprBy = String.Empty
        copy._apprDate = New SmartDate
        copy._apprNotes = String.Empty
        copy._locked = String.Empty
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _lineNo As Integer
        Public Sub New(ByVal lineNo As Integer)
            _lineNo = lineNo
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _lineNo = criteria._lineNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_TSH WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("TSH"), criteria._lineNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _lineNo = dr.GetInt32("LINE_NO")
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _timesheetNo = dr.GetString("TIMESHEET_NO").Trim
        _timesheetDate = New SmartDate(dr.GetSmartDate("TIMESHEET_DATE"))
        _period = dr.GetInt32("PERIOD")
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _qty = CDec(If(IsDBNull(dr("QTY")), 0D, dr("QTY")))
        _unit = dr.GetString("UNIT").Trim
        _ts0 = dr.GetString("TS0").Trim
        _ts1 = dr.GetString("TS1").Trim
        _ts2 = dr.GetString("TS2").Trim
        _ts3 = dr.GetString("TS3").Trim
        _ts4 = dr.GetString("TS4").Trim
        _ts5 = dr.GetString("TS5").Trim
        _ts6 = dr.GetString("TS6").Trim
        _ts7 = dr.GetString("TS7").Trim
        _ts8 = dr.GetString("TS8").Trim
        _ts9 = dr.GetString("TS9").Trim
        _value1 = CDec(If(IsDBNull(dr("VALUE1")), 0D, dr("VALUE1")))
        _value2 = CDec(If(IsDBNull(dr("VALUE2")), 0D, dr("VALUE2")))
        _value3 = CDec(If(IsDBNull(dr("VALUE3")), 0D, dr("VALUE3")))
        _value4 = CDec(If(IsDBNull(dr("VALUE4")), 0D, dr("VALUE4")))
        _value5 = CDec(If(IsDBNull(dr("VALUE5")), 0D, dr("VALUE5")))
        _tsStatus = dr.GetString("TS_STATUS").Trim
        _apprBy = dr.GetString("APPR_BY").Trim
        _apprDate = New SmartDate(dr.GetSmartDate("APPR_DATE"))
        _apprNotes = dr.GetString("APPR_NOTES").Trim
        _locked = dr.GetString("LOCKED").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_TSH_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@TIMESHEET_NO", _timesheetNo.Trim)
                cm.Parameters.AddWithValue("@TIMESHEET_DATE", _timesheetDate.DBValueTime)
                cm.Parameters.AddWithValue("@PERIOD", _period)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@QTY", _qty)
                cm.Parameters.AddWithValue("@UNIT", _unit.Trim)
                cm.Parameters.AddWithValue("@TS0", _ts0.Trim)
                cm.Parameters.AddWithValue("@TS1", _ts1.Trim)
                cm.Parameters.AddWithValue("@TS2", _ts2.Trim)
                cm.Parameters.AddWithValue("@TS3", _ts3.Trim)
                cm.Parameters.AddWithValue("@TS4", _ts4.Trim)
                cm.Parameters.AddWithValue("@TS5", _ts5.Trim)
                cm.Parameters.AddWithValue("@TS6", _ts6.Trim)
                cm.Parameters.AddWithValue("@TS7", _ts7.Trim)
                cm.Parameters.AddWithValue("@TS8", _ts8.Trim)
                cm.Parameters.AddWithValue("@TS9", _ts9.Trim)
                cm.Parameters.AddWithValue("@VALUE1", _value1)
                cm.Parameters.AddWithValue("@VALUE2", _value2)
                cm.Parameters.AddWithValue("@VALUE3", _value3)
                cm.Parameters.AddWithValue("@VALUE4", _value4)
                cm.Parameters.AddWithValue("@VALUE5", _value5)
                cm.Parameters.AddWithValue("@TS_STATUS", _tsStatus.Trim)
                cm.Parameters.AddWithValue("@APPR_BY", _apprBy.Trim)
                cm.Parameters.AddWithValue("@APPR_DATE", _apprDate.DBValueTime)
                cm.Parameters.AddWithValue("@APPR_NOTES", _apprNotes.Trim)
                cm.Parameters.AddWithValue("@LOCKED", _locked.Trim)
                cm.ExecuteNonQuery()
                _lineNo = CInt(cm.Parameters("@LINE_NO").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_lineNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_TSH WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        TSHInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneTSH(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetTSH(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Create, Action._Amend, Action._Examine, Action._Delete, "|", "Approve", "|", Action._TransferIn, "|", Action._Document}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "TSH"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return TSHInfoList.GetTSHInfoList
    End Function

#End Region

End Class
End Namespace
