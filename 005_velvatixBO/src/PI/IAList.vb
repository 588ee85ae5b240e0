Imports System.Data.SqlClient
Imports System.Runtime.Serialization
Imports Csla
Imports velvatix.Helper

Namespace PI
''' <summary>
''' Posted movement rows (IA) as the movement and item inquiries show them: by reference, by the
''' values of a dictionary, or by a query definition. The rows can be amended, split and saved
''' again (PostRevision); a total row may be added to the end, and is never saved.
''' </summary>
<Serializable()> _
Public Class IAList
    Inherits BusinessListBase(Of IAList, IA)
    Implements IQueryWorkSheet

    ''' <summary>The IA properties a dictionary of GetByDic may filter on, with their columns.</summary>
    Private Shared ReadOnly _filterColumns As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"BatchNo", "BATCH_NO"}, {"MvmntType", "MVMNT_TYPE"}, {"MvmntRef", "MVMNT_REF"}, {"Period", "PERIOD"},
        {"ItemCode", "ITEM_CODE"}, {"Location", "LOCATION"}, {"RecptRef", "RECPT_REF"}, {"AccntCode", "ACCNT_CODE"},
        {"AssetCode", "ASSET_CODE"}, {"AnalM0", "ANAL_M0"}, {"AnalM1", "ANAL_M1"}, {"AnalM2", "ANAL_M2"},
        {"AnalM3", "ANAL_M3"}, {"AnalM4", "ANAL_M4"}, {"AnalM5", "ANAL_M5"}, {"AnalM6", "ANAL_M6"},
        {"AnalM7", "ANAL_M7"}, {"AnalM8", "ANAL_M8"}, {"AnalM9", "ANAL_M9"}}

    Private Sub New()
        AllowNew = False
    End Sub

#Region " Factory Methods "
    Public Shared Function NewIAList() As IAList
        Return New IAList()
    End Function

    ''' <summary>The rows posted under the reference, in line order.</summary>
    Public Shared Function GetIAListByMvmntRef(ByVal mvmntRef As String) As IAList
        Dim criteria As New Criteria("SELECT * FROM velvatix_PI_ME WHERE DTB=@DTB AND MVMNT_REF=@MVMNT_REF ORDER BY MVMNT_LINE, BATCH_NO, LINE_NO")
        criteria.Parameters.Add("@MVMNT_REF", If(mvmntRef, String.Empty).Trim)
        Return DataPortal.Fetch(Of IAList)(criteria)
    End Function

    ''' <summary>
    ''' The rows whose values match the dictionary: each key naming an IA property that rows can be
    ''' selected by (ItemCode, Location, MvmntRef, Period...) adds its condition; other keys, such as
    ''' command options, are passed over. Rows come in posting order.
    ''' </summary>
    Public Shared Function GetByDic(ByVal dic As Dictionary(Of String, String)) As IAList
        Dim criteria As New Criteria(String.Empty)
        Dim sql As New Text.StringBuilder("SELECT * FROM velvatix_PI_ME WHERE DTB=@DTB")
        For Each pair As KeyValuePair(Of String, String) In dic
            Dim column As String = Nothing
            If Not _filterColumns.TryGetValue(pair.Key.Trim, column) Then Continue For
            Dim value As Object = If(pair.Value, String.Empty).Trim
            If column = "PERIOD" Then value = New SmartPeriod(CStr(value)).DBValue
            If column = "BATCH_NO" Then value = CStr(value).ToInteger
            sql.AppendFormat(" AND {0}=@{0}", column)
            criteria.Parameters("@" & column) = value
        Next
        sql.Append(" ORDER BY BATCH_NO, LINE_NO")
        criteria.SqlText = sql.ToString
        Return DataPortal.Fetch(Of IAList)(criteria)
    End Function

    ''' <summary>
    ''' The rows a query definition selects: its SQL reads whole rows of velvatix_PI_ME. @DTB is the
    ''' current business entity, each @name the SQL holds takes the value the query gives it
    ''' (QD.GetSQLParameterValues: its filters' values...) or else the dictionary\'s key name.
    ''' </summary>
    Public Shared Function GetIAListByQD(ByVal qd As SQLBuilder.QD, ByVal dic As Dictionary(Of String, String)) As IAList
        Dim criteria As New Criteria(qd.SQLText)
        For Each p As KeyValuePair(Of String, Object) In qd.GetSQLParameterValues()
            If Not p.Key.Equals("DTB", StringComparison.OrdinalIgnoreCase) Then criteria.Parameters("@" & p.Key) = p.Value
        Next
        If dic IsNot Nothing Then
            For Each pair As KeyValuePair(Of String, String) In dic
                If pair.Key.Length > 0 AndAlso qd.SQLText.IndexOf("@" & pair.Key, StringComparison.OrdinalIgnoreCase) >= 0 Then
                    criteria.Parameters("@" & pair.Key) = pair.Value
                End If
            Next
        End If
        Return DataPortal.Fetch(Of IAList)(criteria)
    End Function
#End Region

#Region " Rows "
    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As IA)
        item.SetParent(Me)
        MyBase.InsertItem(index, item)
    End Sub

    ''' <summary>Adds a row adding up the quantities and values, in place of any total row before.</summary>
    Public Sub AddTotalLine()
        For Each total As IA In Me.Where(Function(row) row.IsTotalLine).ToList()
            Remove(total)
        Next
        Add(IA.NewTotalLine(Me.ToList()))
    End Sub

    ''' <summary>Writes the rows, the total row left out, to an XML file; returns their number.</summary>
    Public Function Export(ByVal fileName As String) As Integer
        Return M.ExportLines(Me.Where(Function(row) Not row.IsTotalLine).ToList(), GetType(IA), fileName)
    End Function

    <OnDeserialized()> _
    Private Sub RestoreParents(ByVal context As StreamingContext)
        For Each row As IA In Me
            row.SetParent(Me)
        Next
    End Sub
#End Region

#Region " IQueryWorkSheet "
    ''' <summary>Saves the amended, split and removed rows; returns how many were written.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Dim written As Integer = Enumerable.Count(DeletedList, Function(row) Not row.IsTotalLine) + Enumerable.Count(Me, Function(row) row.IsDirty AndAlso Not row.IsTotalLine)
        Save()
        Return written
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "IAList"
    End Function

    ''' <summary>Posted rows are amended without locks, so there is none to release.</summary>
    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "MQS"
    End Function

    ''' <summary>The name the inquiries\' permissions are keyed by (velvatix.BO.PI.IA...).</summary>
    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(IA).ToString
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Amend", "PostRevision", "|", "Split", "AmendReference", "|", "TransferOut", "Report", "Excel", "|", "Document"}
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public SqlText As String
        Public ReadOnly Parameters As New Dictionary(Of String, Object)
        Public Sub New(ByVal pSqlText As String)
            SqlText = pSqlText
        End Sub
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        RaiseListChangedEvents = False
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = criteria.SqlText
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                For Each parameter As KeyValuePair(Of String, Object) In criteria.Parameters
                    cm.Parameters.AddWithValue(parameter.Key, parameter.Value)
                Next
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        Add(IA.GetIA(dr))
                    End While
                End Using
            End Using
        End Using
        RaiseListChangedEvents = True
    End Sub

    ''' <summary>Removed rows are deleted, new rows (splits) inserted and amended rows updated.</summary>
    Protected Overrides Sub DataPortal_Update()
        For Each row As IA In DeletedList
            If Not row.IsTotalLine Then row.DeleteRow()
        Next
        For Each row As IA In Me
            If row.IsTotalLine OrElse Not row.IsDirty Then Continue For
            If row.IsNew Then row.Insert() Else row.Update()
        Next
    End Sub
#End Region

End Class
End Namespace
