Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Read-only entry of TSHInfoList: one of the timesheet entries.
''' </summary>
<Serializable()> _
Public Class TSHInfo
    Inherits ReadOnlyBase(Of TSHInfo)
    Implements IComparable

    Friend _lineNo As Integer
    Friend _emplCode As String = String.Empty
    Friend _timesheetNo As String = String.Empty
    Friend _timesheetDate As SmartDate
    Friend _period As Integer
    Friend _descriptn As String = String.Empty
    Friend _qty As Decimal
    Friend _unit As String = String.Empty
    Friend _ts0 As String = String.Empty
    Friend _ts1 As String = String.Empty
    Friend _ts2 As String = String.Empty
    Friend _ts3 As String = String.Empty
    Friend _ts4 As String = String.Empty
    Friend _ts5 As String = String.Empty
    Friend _ts6 As String = String.Empty
    Friend _ts7 As String = String.Empty
    Friend _ts8 As String = String.Empty
    Friend _ts9 As String = String.Empty
    Friend _value1 As Decimal
    Friend _value2 As Decimal
    Friend _value3 As Decimal
    Friend _value4 As Decimal
    Friend _value5 As Decimal
    Friend _tsStatus As String = String.Empty
    Friend _apprBy As String = String.Empty
    Friend _apprDate As SmartDate
    Friend _apprNotes As String = String.Empty
    Friend _locked As String = String.Empty

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property EmplCode() As String
        Get
            Return _emplCode
        End Get
    End Property

    Public ReadOnly Property TimesheetNo() As String
        Get
            Return _timesheetNo
        End Get
    End Property

    Public ReadOnly Property TimesheetDate() As String
        Get
            Return _timesheetDate.Text
        End Get
    End Property

    Public ReadOnly Property Period() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_period).Text
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property Qty() As Decimal
        Get
            Return _qty
        End Get
    End Property

    Public ReadOnly Property Unit() As String
        Get
            Return _unit
        End Get
    End Property

    Public ReadOnly Property Ts0() As String
        Get
            Return _ts0
        End Get
    End Property

    Public ReadOnly Property Ts1() As String
        Get
            Return _ts1
        End Get
    End Property

    Public ReadOnly Property Ts2() As String
        Get
            Return _ts2
        End Get
    End Property

    Public ReadOnly Property Ts3() As String
        Get
            Return _ts3
        End Get
    End Property

    Public ReadOnly Property Ts4() As String
        Get
            Return _ts4
        End Get
    End Property

    Public ReadOnly Property Ts5() As String
        Get
            Return _ts5
        End Get
    End Property

    Public ReadOnly Property Ts6() As String
        Get
            Return _ts6
        End Get
    End Property

    Public ReadOnly Property Ts7() As String
        Get
            Return _ts7
        End Get
    End Property

    Public ReadOnly Property Ts8() As String
        Get
            Return _ts8
        End Get
    End Property

    Public ReadOnly Property Ts9() As String
        Get
            Return _ts9
        End Get
    End Property

    Public ReadOnly Property Value1() As Decimal
        Get
            Return _value1
        End Get
    End Property

    Public ReadOnly Property Value2() As Decimal
        Get
            Return _value2
        End Get
    End Property

    Public ReadOnly Property Value3() As Decimal
        Get
            Return _value3
        End Get
    End Property

    Public ReadOnly Property Value4() As Decimal
        Get
            Return _value4
        End Get
    End Property

    Public ReadOnly Property Value5() As Decimal
        Get
            Return _value5
        End Get
    End Property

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

    Public ReadOnly Property Locked() As String
        Get
            Return _locked
        End Get
    End Property

    Public ReadOnly Property EmplName() As String
        Get
            Return EMPInfoList.GetEMPInfo(_emplCode).Name
        End Get
    End Property

    Public Function GetTimesheetDate() As SmartDate
        Return _timesheetDate
    End Function

    ''' <summary>The timesheet line (TsGroup) the entry belongs to.</summary>
    Public ReadOnly Property TsGroup() As String
        Get
            Return Timesheets.TsGroup({_ts0, _ts1, _ts2, _ts3, _ts4, _ts5, _ts6, _ts7, _ts8, _ts9})
        End Get
    End Property

    ''' <summary>The columns Reclassify may change.</summary>
    Private Shared ReadOnly ReclassifiedColumns As String() = {"TS0", "TS1", "TS2", "TS3", "TS4", "TS5", "TS6", "TS7", "TS8", "TS9", "TIMESHEET_NO", "DESCRIPTN"}

    ''' <summary>
    ''' Gives the entry another timesheet code, timesheet number or description: column is one of
    ''' TS0 to TS9, TIMESHEET_NO or DESCRIPTN. An approved entry or one of a locked timesheet is not
    ''' changed.
    ''' </summary>
    Public Sub Reclassify(ByVal column As String, ByVal value As String)
        column = If(column, String.Empty).Trim.ToUpperInvariant
        If Not ReclassifiedColumns.Contains(column) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("TSH"), column)
        End If
        Dim entry As TSH = TSH.GetTSH(_lineNo)
        entry.CheckStatusBeforeEditing()
        CallByName(entry, If(column = "TIMESHEET_NO", "TimesheetNo", If(column = "DESCRIPTN", "Descriptn", "Ts" & column.Substring(2))), CallType.Let, If(value, String.Empty))
        entry.Save()
    End Sub

    ''' <summary>Takes the approval of the entry back.</summary>
    Public Sub UnApprove()
        TSH.GetTSH(_lineNo).UnApprove()
    End Sub

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' An entry that stands for a missing TSH: only its key is set.
    ''' </summary>
    Public Shared Function EmptyTSHInfo(ByVal lineNo As Integer) As TSHInfo
        Dim item As New TSHInfo
        item._lineNo = lineNo
        Return item
    End Function

    Friend Shared Function GetTSHInfo(ByVal dr As Csla.Data.SafeDataReader) As TSHInfo
        Dim item As New TSHInfo
        With item
            ._lineNo = dr.GetInt32("LINE_NO")
            ._emplCode = dr.GetString("EMPL_CODE").Trim
            ._timesheetNo = dr.GetString("TIMESHEET_NO").Trim
            ._timesheetDate = New SmartDate(dr.GetSmartDate("TIMESHEET_DATE"))
            ._period = dr.GetInt32("PERIOD")
            ._descriptn = dr.GetString("DESCRIPTN").Trim
            ._qty = CDec(If(IsDBNull(dr("QTY")), 0D, dr("QTY")))
            ._unit = dr.GetString("UNIT").Trim
            ._ts0 = dr.GetString("TS0").Trim
            ._ts1 = dr.GetString("TS1").Trim
            ._ts2 = dr.GetString("TS2").Trim
            ._ts3 = dr.GetString("TS3").Trim
            ._ts4 = dr.GetString("TS4").Trim
            ._ts5 = dr.GetString("TS5").Trim
            ._ts6 = dr.GetString("TS6").Trim
            ._ts7 = dr.GetString("TS7").Trim
            ._ts8 = dr.GetString("TS8").Trim
            ._ts9 = dr.GetString("TS9").Trim
            ._value1 = CDec(If(IsDBNull(dr("VALUE1")), 0D, dr("VALUE1")))
            ._value2 = CDec(If(IsDBNull(dr("VALUE2")), 0D, dr("VALUE2")))
            ._value3 = CDec(If(IsDBNull(dr("VALUE3")), 0D, dr("VALUE3")))
            ._value4 = CDec(If(IsDBNull(dr("VALUE4")), 0D, dr("VALUE4")))
            ._value5 = CDec(If(IsDBNull(dr("VALUE5")), 0D, dr("VALUE5")))
            ._tsStatus = dr.GetString("TS_STATUS").Trim
            ._apprBy = dr.GetString("APPR_BY").Trim
            ._apprDate = New SmartDate(dr.GetSmartDate("APPR_DATE"))
            ._apprNotes = dr.GetString("APPR_NOTES").Trim
            ._locked = dr.GetString("LOCKED").Trim
        End With
        Return item
    End Function

    ''' <summary>
    ''' Orders the entries by key as text (ToString), as a screen's Next and Previous walk its list:
    ''' 1 where this entry comes after the key given.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Return Math.Sign(String.Compare(ToString, Convert.ToString(obj)))
    End Function

End Class
End Namespace
