Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A journal held in the hold ledger for the current ledger, as the hold journals screen lists
''' it; an item of JInfoList. Its text (ToString) is its hold number.
''' </summary>
<Serializable()> _
Public Class JInfo
    Inherits ReadOnlyBase(Of JInfo)

    Private _jrnalNo As Integer
    Private _jrnalType As String = String.Empty
    Private _treference As String = String.Empty
    Private _period As New SmartPeriod
    Private _lines As Integer
    Private _amount As Decimal
    Private _entryBy As String = String.Empty
    Private _entryDate As Helper.SmartDate
    Private _lockedBy As String = String.Empty

    Public ReadOnly Property JrnalNo() As Integer
        Get
            Return _jrnalNo
        End Get
    End Property

    Public ReadOnly Property JrnalType() As String
        Get
            Return _jrnalType
        End Get
    End Property

    Public ReadOnly Property Treference() As String
        Get
            Return _treference
        End Get
    End Property

    Public ReadOnly Property Period() As String
        Get
            Return _period.Text
        End Get
    End Property

    Public ReadOnly Property Lines() As Integer
        Get
            Return _lines
        End Get
    End Property

    ''' <summary>The total of the debits of the journal.</summary>
    Public ReadOnly Property Amount() As Decimal
        Get
            Return _amount
        End Get
    End Property

    Public ReadOnly Property EntryBy() As String
        Get
            Return _entryBy
        End Get
    End Property

    Public ReadOnly Property EntryDate() As String
        Get
            Return _entryDate.Text
        End Get
    End Property

    ''' <summary>
    ''' Locks the held journal for the current user; False when another user holds the lock, who
    ''' isLockedBy then names.
    ''' </summary>
    Public Function LockMe() As Boolean
        Return LOCK.LockObjectById(LedgerPosting.JournalLockId(Context.velvatixContext.CurrentBECode, CStr(Database.HOLD), _jrnalNo), LedgerPosting.JournalLockClass, _lockedBy)
    End Function

    ''' <summary>The user holding the lock on the journal; empty when it is not locked.</summary>
    Public Function isLockedBy() As String
        Dim holder As String = String.Empty
        LOCK.IsLockedByID(LedgerPosting.JournalLockId(Context.velvatixContext.CurrentBECode, CStr(Database.HOLD), _jrnalNo), LedgerPosting.JournalLockClass, holder)
        Return holder
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _jrnalNo
    End Function

    Private Sub New()
    End Sub

    Friend Sub New(ByVal dr As SafeDataReader)
        _jrnalNo = dr.GetInt32("JRNAL_NO")
        _jrnalType = dr.GetString("JRNAL_TYPE").Trim
        _treference = dr.GetString("TREFERENCE").Trim
        _period = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("PERIOD"))
        _lines = dr.GetInt32("LINE_COUNT")
        _amount = dr.GetDecimal("AMOUNT")
        _entryBy = dr.GetString("ENTRY_BY").Trim
        _entryDate.Text = dr.GetString("ENTRY_DATE")
    End Sub
End Class

''' <summary>
''' The journals held for the current ledger of the current entity, kept until a journal is held,
''' posted or deleted.
''' </summary>
<Serializable()> _
Public Class JInfoList
    Inherits ReadOnlyListBase(Of JInfoList, JInfo)
    Implements IQueryWorkSheet

    Private Shared _list As JInfoList
    Private Shared _key As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    Public Shared Function GetJInfoList() As JInfoList
        Dim key As String = Context.velvatixContext.CurrentBECode & ":" & Context.velvatixContext.CurrentLDG
        SyncLock _lockObj
            If _list Is Nothing OrElse _key <> key Then
                _list = DataPortal.Fetch(Of JInfoList)(New FilterCriteria(Context.velvatixContext.CurrentBECode, Context.velvatixContext.CurrentLDG))
                _key = key
            End If
            Return _list
        End SyncLock
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>The users holding locks on journals, to choose whose to release.</summary>
    Public Shared Function GetUsersWhoLockingLedger() As List(Of SimpleInfo)
        Return LedgerPosting.UsersLockingJournals()
    End Function

    ''' <summary>Releases every journal lock a user holds.</summary>
    Public Shared Sub UnlockTransForUser(ByVal userId As String)
        LOCK.UnLockUser(userId, LedgerPosting.JournalLockClass)
    End Sub

    <Serializable()> _
    Private Class FilterCriteria
        Public DTB As String
        Public Ledger As String
        Public Sub New(ByVal dtb As String, ByVal ledger As String)
            Me.DTB = dtb
            Me.Ledger = ledger
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>
                    SELECT JRNAL_NO, MIN(JRNAL_TYPE) AS JRNAL_TYPE, MIN(TREFERENCE) AS TREFERENCE, MIN(PERIOD) AS PERIOD,
                        COUNT(*) AS LINE_COUNT, SUM(CASE WHEN D_C = 'D' THEN AMOUNT ELSE 0 END) AS AMOUNT,
                        MIN(ENTRY_BY) AS ENTRY_BY, MIN(ENTRY_DATE) AS ENTRY_DATE
                    FROM velvatix_LA_LEDGER WHERE DTB=@DTB AND LDG='H' AND HOLD_FOR=@HOLD_FOR
                    GROUP BY JRNAL_NO ORDER BY JRNAL_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", criteria.DTB)
                cm.Parameters.AddWithValue("@HOLD_FOR", criteria.Ledger)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(New JInfo(dr))
                    End While
                End Using
            End Using
        End Using
        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "JH"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "JH"
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Select", "Delete", "Seperator", "Report", "Excel", "Refresh", "|", "ClearDown"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(J).ToString
    End Function

    ''' <summary>The list is read-only: nothing to post.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    ''' <summary>Releases the journal locks of the current user.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
        UnlockTransForUser(Context.velvatixContext.CurrentUserCode)
    End Sub

#End Region

End Class
End Namespace
