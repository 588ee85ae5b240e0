Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' The timesheet of one employee in a period, as the approval sheet (TSAInfoList) shows it: the
''' quantity of each day (D01 is the first day of the period), the status of the entries and whether
''' the timesheet is locked. Approving, rejecting and locking act on all its entries.
''' </summary>
<Serializable()> _
Public Class TSAInfo
    Inherits ReadOnlyBase(Of TSAInfo)

    Private _employee As EMPInfo
    Private _period As Integer
    Private _days As Decimal() = New Decimal(30) {}
    Private _tsStatus As String = String.Empty
    Private _isLocked As Boolean

    Public ReadOnly Property EmplCode() As String
        Get
            Return _employee.EmplCode
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return _employee.Name
        End Get
    End Property

    Public ReadOnly Property AnalE0() As String
        Get
            Return _employee.AnalE0
        End Get
    End Property

    Public ReadOnly Property AnalE1() As String
        Get
            Return _employee.AnalE1
        End Get
    End Property

    Public ReadOnly Property AnalE2() As String
        Get
            Return _employee.AnalE2
        End Get
    End Property

    Public ReadOnly Property AnalE3() As String
        Get
            Return _employee.AnalE3
        End Get
    End Property

    Public ReadOnly Property AnalE4() As String
        Get
            Return _employee.AnalE4
        End Get
    End Property

    Public ReadOnly Property AnalE5() As String
        Get
            Return _employee.AnalE5
        End Get
    End Property

    Public ReadOnly Property AnalE6() As String
        Get
            Return _employee.AnalE6
        End Get
    End Property

    Public ReadOnly Property AnalE7() As String
        Get
            Return _employee.AnalE7
        End Get
    End Property

    Public ReadOnly Property AnalE8() As String
        Get
            Return _employee.AnalE8
        End Get
    End Property

    Public ReadOnly Property AnalE9() As String
        Get
            Return _employee.AnalE9
        End Get
    End Property

    ''' <summary>Empty while entries are open; Approved, Reject or Leaves Request (see Timesheets.CommonStatus).</summary>
    Public ReadOnly Property TsStatus() As String
        Get
            Return _tsStatus
        End Get
    End Property

    Public ReadOnly Property IsLocked() As Boolean
        Get
            Return _isLocked
        End Get
    End Property

    Public ReadOnly Property D01() As Decimal
        Get
            Return _days(0)
        End Get
    End Property

    Public ReadOnly Property D02() As Decimal
        Get
            Return _days(1)
        End Get
    End Property

    Public ReadOnly Property D03() As Decimal
        Get
            Return _days(2)
        End Get
    End Property

    Public ReadOnly Property D04() As Decimal
        Get
            Return _days(3)
        End Get
    End Property

    Public ReadOnly Property D05() As Decimal
        Get
            Return _days(4)
        End Get
    End Property

    Public ReadOnly Property D06() As Decimal
        Get
            Return _days(5)
        End Get
    End Property

    Public ReadOnly Property D07() As Decimal
        Get
            Return _days(6)
        End Get
    End Property

    Public ReadOnly Property D08() As Decimal
        Get
            Return _days(7)
        End Get
    End Property

    Public ReadOnly Property D09() As Decimal
        Get
            Return _days(8)
        End Get
    End Property

    Public ReadOnly Property D10() As Decimal
        Get
            Return _days(9)
        End Get
    End Property

    Public ReadOnly Property D11() As Decimal
        Get
            Return _days(10)
        End Get
    End Property

    Public ReadOnly Property D12() As Decimal
        Get
            Return _days(11)
        End Get
    End Property

    Public ReadOnly Property D13() As Decimal
        Get
            Return _days(12)
        End Get
    End Property

    Public ReadOnly Property D14() As Decimal
        Get
            Return _days(13)
        End Get
    End Property

    Public ReadOnly Property D15() As Decimal
        Get
            Return _days(14)
        End Get
    End Property

    Public ReadOnly Property D16() As Decimal
        Get
            Return _days(15)
        End Get
    End Property

    Public ReadOnly Property D17() As Decimal
        Get
            Return _days(16)
        End Get
    End Property

    Public ReadOnly Property D18() As Decimal
        Get
            Return _days(17)
        End Get
    End Property

    Public ReadOnly Property D19() As Decimal
        Get
            Return _days(18)
        End Get
    End Property

    Public ReadOnly Property D20() As Decimal
        Get
            Return _days(19)
        End Get
    End Property

    Public ReadOnly Property D21() As Decimal
        Get
            Return _days(20)
        End Get
    End Property

    Public ReadOnly Property D22() As Decimal
        Get
            Return _days(21)
        End Get
    End Property

    Public ReadOnly Property D23() As Decimal
        Get
            Return _days(22)
        End Get
    End Property

    Public ReadOnly Property D24() As Decimal
        Get
            Return _days(23)
        End Get
    End Property

    Public ReadOnly Property D25() As Decimal
        Get
            Return _days(24)
        End Get
    End Property

    Public ReadOnly Property D26() As Decimal
        Get
            Return _days(25)
        End Get
    End Property

    Public ReadOnly Property D27() As Decimal
        Get
            Return _days(26)
        End Get
    End Property

    Public ReadOnly Property D28() As Decimal
        Get
            Return _days(27)
        End Get
    End Property

    Public ReadOnly Property D29() As Decimal
        Get
            Return _days(28)
        End Get
    End Property

    Public ReadOnly Property D30() As Decimal
        Get
            Return _days(29)
        End Get
    End Property

    Public ReadOnly Property D31() As Decimal
        Get
            Return _days(30)
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _employee.EmplCode, _period)
    End Function

    Private Sub New()
    End Sub

    ''' <summary>The timesheet of an employee from its entries in the period.</summary>
    Friend Shared Function GetTSAInfo(ByVal employee As EMPInfo, ByVal period As Integer, ByVal entries As IEnumerable(Of TSHInfo)) As TSAInfo
        Dim info As New TSAInfo
        info._employee = employee
        info._period = period
        Dim start As Date = Timesheets.StartDate(period)
        For Each entry As TSHInfo In entries
            Dim day As Integer = (entry.GetTimesheetDate.Date - start).Days
            If day >= 0 AndAlso day <= 30 Then info._days(day) += entry.Qty
        Next
        info._tsStatus = Timesheets.CommonStatus(entries.Select(Function(e) e.TsStatus))
        info._isLocked = entries.Any(Function(e) e.Locked = "Y")
        Return info
    End Function

    Private Function Timesheet() As TSMs
        Return TSMs.NewTSMs(EmplCode, CStr(_period))
    End Function

    Public Sub Approve(ByVal notes As String)
        Timesheet.Approve(notes)
    End Sub

    Public Sub Reject(ByVal notes As String)
        Timesheet.Reject(notes)
    End Sub

    ''' <summary>Takes back the approval of the approved entries.</summary>
    Public Sub UnApprove()
        For Each entry As TSHInfo In TSHInfoList.GetTSHInfosByEmplInPeriod_For_TSM(EmplCode, CStr(_period))
            If Timesheets.IsApproved(entry.TsStatus) Then entry.UnApprove()
        Next
    End Sub

    ''' <summary>Locks the timesheet for payroll.</summary>
    Public Sub LockMe()
        TSMs.Lock(EmplCode, CStr(_period))
        _isLocked = True
    End Sub

    Public Sub UnLockMe()
        TSMs.UnLock(EmplCode, CStr(_period))
        _isLocked = False
    End Sub

End Class
End Namespace
