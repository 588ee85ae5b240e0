Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace LA
''' <summary>
''' Lines of the current ledger, as an inquiry selects them: by query (QD), by the values of some of
''' their properties, by transaction reference or by asset. Revised and split lines are written back
''' by PostRevision.
''' </summary>
<Serializable()> _
Public Class LQList
    Inherits BusinessListBase(Of LQList, LQ)
    Implements IQueryWorkSheet

    Private Sub New()
    End Sub

#Region " Factory Methods "

    Public Shared Function EmptyLQList() As LQList
        Return New LQList
    End Function

    ''' <summary>
    ''' The lines a saved query selects; the query reads velvatix_LA_LEDGER and gives its columns,
    ''' its values bound as the query gives them (QD.GetSQLParameterValues).
    ''' </summary>
    Public Shared Function GetByQD(ByVal qd As SQLBuilder.QD, ByVal parameters As Object) As LQList
        Dim list As New LQList
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = qd.SQLText
                For Each p As KeyValuePair(Of String, Object) In qd.GetSQLParameterValues()
                    cm.Parameters.AddWithValue("@" & p.Key, p.Value)
                Next
                list.Load(cm)
            End Using
        End Using
        Return list
    End Function

    ''' <summary>
    ''' The lines whose properties hold the values of the dictionary, each named by a property of a
    ''' line (e.g. "AccntCode", "JrnalNo", "Period"); names that are not line properties are left out.
    ''' </summary>
    Public Shared Function GetByDic(ByVal dic As Dictionary(Of String, String)) As LQList
        Dim filters As New Dictionary(Of String, String)
        If dic IsNot Nothing Then
            Dim columns As New List(Of String)(LedgerLine(Of LQ).LineColumns.Split(","c).Select(Function(c) c.Trim))
            columns.AddRange({"JRNAL_NO", "JRNAL_LINE"})
            For Each pair In dic
                Dim column As String = DBColumnName(pair.Key.Replace("_", String.Empty))
                If pair.Key.Equals("D_C", StringComparison.OrdinalIgnoreCase) Then column = "D_C"
                If columns.Contains(column) Then filters(column) = pair.Value
            Next
        End If
        Return Filtered(filters)
    End Function

    Public Shared Function GetByTreference(ByVal treference As String) As LQList
        Return Filtered(New Dictionary(Of String, String) From {{"TREFERENCE", treference}})
    End Function

    Public Shared Function GetByAsset(ByVal assetCode As String) As LQList
        Return Filtered(New Dictionary(Of String, String) From {{"ASSET_CODE", assetCode}})
    End Function

    Private Shared Function Filtered(ByVal filters As Dictionary(Of String, String)) As LQList
        Dim list As New LQList
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                Dim where As New List(Of String) From {"DTB=@DTB", "LDG=@LDG"}
                For Each condition In filters
                    where.Add(String.Format("{0}=@{0}", condition.Key))
                    Dim value As Object = If(condition.Value, String.Empty).Trim
                    Select Case condition.Key
                        Case "PERIOD" : value = New SmartPeriod(CStr(value)).DBValue
                        Case "TRANS_DATE", "DUE_DATE" : value = New Helper.SmartDate(CStr(value)).DBValue
                        Case "JRNAL_NO", "JRNAL_LINE" : value = CStr(value).ToInteger
                    End Select
                    cm.Parameters.AddWithValue("@" & condition.Key, value)
                Next
                cm.CommandText = "SELECT * FROM velvatix_LA_LEDGER WHERE " & String.Join(" AND ", where) & " ORDER BY JRNAL_NO, JRNAL_LINE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LDG", Context.velvatixContext.CurrentLDG)
                list.Load(cm)
            End Using
        End Using
        Return list
    End Function

    Private Sub Load(ByVal cm As SqlCommand)
        RaiseListChangedEvents = False
        Using dr As New SafeDataReader(cm.ExecuteReader())
            While dr.Read()
                Dim line As LQ = LQ.GetLQ(dr)
                If line._DTB <> Context.velvatixContext.CurrentBECode OrElse line._ledger <> Context.velvatixContext.CurrentLDG Then Continue While
                line._list = Me
                Add(line)
            End While
        End Using
        RaiseListChangedEvents = True
    End Sub

#End Region

#Region " Presentation "

    ''' <summary>
    ''' Leaves out the lines of accounts whose data access group the user may not access; they are
    ''' only hidden, not deleted.
    ''' </summary>
    Public Sub EnableDAG()
        For i As Integer = Count - 1 To 0 Step -1
            If Not DAG.CanAccess(Me(i).AccntInfo.DataAccessGroup) Then Items.RemoveAt(i)
        Next
        ResetBindings()
    End Sub

    ''' <summary>Adds the line of totals at the end (once).</summary>
    Public Sub AddTotalLine()
        If Me.Any(Function(l) l.IsTotalLine) OrElse Count = 0 Then Return
        Add(LQ.TotalOf(Me.ToList))
        ResetBindings()
    End Sub

    ''' <summary>The number a new line of a journal takes: after its highest, stored or split off.</summary>
    Friend Function NextLineNo(ByVal line As LQ) As Integer
        Dim stored As Integer
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = <Script>SELECT COALESCE(MAX(JRNAL_LINE), 0) FROM velvatix_LA_LEDGER WHERE DTB=@DTB AND LDG=@LDG AND JRNAL_NO=@JRNAL_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", line._DTB)
                cm.Parameters.AddWithValue("@LDG", line._ledger)
                cm.Parameters.AddWithValue("@JRNAL_NO", line.JrnalNo)
                stored = CInt(cm.ExecuteScalar())
            End Using
        End Using
        Dim listed As Integer = Me.Where(Function(l) l.JrnalNo = line.JrnalNo AndAlso Not l.IsTotalLine).Max(Function(l) l.JrnalLine)
        Return Math.Max(stored, listed) + 1
    End Function

    ''' <summary>Writes the lines to an XML file, a line an element; gives the number of lines.</summary>
    Public Function Export(ByVal fileName As String) As Integer
        Dim table As New DataTable(GetType(LQ).ToString)
        Dim adapter As New Data.ObjectAdapter
        adapter.Fill(table, Me.Where(Function(l) Not l.IsTotalLine).ToList)
        For Each name In {"IsNew", "IsValid", "IsSavable", "IsDeleted", "IsDirty", "BrokenRulesCollection", "BrokenRulesMsg", "IsTotalLine"}
            If table.Columns.Contains(name) Then table.Columns.Remove(name)
        Next
        For Each column As DataColumn In table.Columns
            column.ColumnMapping = MappingType.Attribute
        Next
        table.WriteXml(fileName)
        Return table.Rows.Count
    End Function

#End Region

#Region " Revision "

    ''' <summary>
    ''' Writes the revised and split lines to the ledger in one transaction and gives their number.
    ''' Every written line must be valid, and its journal must not be locked by another user. Each
    ''' journal revised gets an entry in the audit log, unless zPostOption is set.
    ''' </summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Dim revised As List(Of LQ) = Me.Where(Function(l) l.IsDirty AndAlso Not l.IsTotalLine).ToList
        For Each line As LQ In revised
            If Not line.IsValid Then
                ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("JELineInvalid") & " {0}: {1}", line.ToString, line.BrokenRulesMsg)
            End If
            If line.isLockedsomeWhereInFamily Then
                ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Some lines of the Journal No {0} has been locked by {1}.Please wait until {1} finish editing"), line.JrnalNo, line.isLockedBy)
            End If
        Next
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using tr As SqlTransaction = cn.Connection.BeginTransaction
                For Each line As LQ In revised
                    line.Write(cn.Connection, tr)
                Next
                tr.Commit()
            End Using
        End Using
        If Not zPostOption Then
            For Each journal In revised.GroupBy(Function(l) l.JrnalNo)
                ALOG.Log("Journal", journal.Key.ToString, journal.First.Treference, "Revision")
            Next
        End If
        JInfoTable.InvalidateCache()
        Return revised.Count
    End Function

    ''' <summary>The users holding journal locks, each once.</summary>
    Public Shared Function GetUsersWhoLockingLedger() As List(Of SimpleInfo)
        Return LedgerPosting.UsersLockingJournals()
    End Function

    ''' <summary>Releases every journal lock a user holds.</summary>
    Public Shared Sub UnlockTransForUser(ByVal userId As String)
        LOCK.UnLockUser(userId, LedgerPosting.JournalLockClass)
    End Sub

#End Region

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "LQ"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "LQ"
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Amend", "AmendAllocation", "Split", "PostRevision", "zPost", "Seperator", "Report", "Excel", "TransferOut", "|", "ExtendedDescriptn", "ClearDown", "ZView"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(LQ).ToString
    End Function

    ''' <summary>Releases the journal locks of the current user.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
        UnlockTransForUser(Context.velvatixContext.CurrentUserCode)
    End Sub

#End Region

End Class
End Namespace
