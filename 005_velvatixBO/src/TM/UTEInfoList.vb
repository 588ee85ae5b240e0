Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace TM

''' <summary>
''' The entries of the user tables of the current entity, cached until one is saved or deleted.
''' </summary>
<Serializable()> _
Public Class UTEInfoList
    Inherits ReadOnlyListBase(Of UTEInfoList, UTEInfo)

    Private Shared _list As UTEInfoList
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object

    Private Sub New()
    End Sub

    ''' <summary>The entries of the current entity, read again after a change of entity.</summary>
    Public Shared Function GetUTEInfoList() As UTEInfoList
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of UTEInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>A list of the given entries, locked as the cached one is.</summary>
    Private Shared Function ListOf(ByVal items As IEnumerable(Of UTEInfo)) As UTEInfoList
        Dim result As New UTEInfoList
        result.IsReadOnly = False
        For Each item As UTEInfo In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        Return result
    End Function

    ''' <summary>The entries as a table, read afresh from the database.</summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        InvalidateCache()
        Dim shredder As New ObjectShredder(Of UTEInfo)
        Return New List(Of DataTable) From {shredder.Shred(GetUTEInfoList().ToList, Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Keys match without regard to case. RetInfo gets the entry found, else the empty entry of the
    ''' key.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pUtdCode As String, ByVal pKeys As String, Optional ByRef RetInfo As UTEInfo = Nothing) As Boolean
        For Each info As UTEInfo In GetUTEInfoList()
            If String.Equals(info.UtdCode, pUtdCode, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(info.Keys, pKeys, StringComparison.OrdinalIgnoreCase) Then
                RetInfo = info
                Return True
            End If
        Next
        RetInfo = UTEInfo.EmptyUTEInfo(pUtdCode, pKeys)
        Return False
    End Function

    ''' <summary>The entry of the key, or its empty entry when there is none.</summary>
    Public Shared Function GetUTEInfo(ByVal pUtdCode As String, ByVal pKeys As String) As UTEInfo
        Dim info As UTEInfo = Nothing
        ContainsCode(pUtdCode, pKeys, info)
        Return info
    End Function

    ''' <summary>The entries of one user table.</summary>
    Public Shared Function GetUTEInfoList(ByVal pUtdCode As String) As UTEInfoList
        Return ListOf(From info In GetUTEInfoList() Where String.Equals(info.UtdCode, pUtdCode, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The entries of one user table as its grid shows them: a column a field, a row an entry.</summary>
    Public Shared Function GetDataTable(ByVal pUtdCode As String) As DataTable
        Dim definition As UTDInfo = UTDInfoList.GetUTDInfo(pUtdCode)
        Dim table As New DataTable(pUtdCode)
        For Each field In definition.GetMyFields()
            table.Columns.Add(field._fieldId, GetType(String))
        Next
        For Each entry As UTEInfo In GetUTEInfoList(pUtdCode)
            Dim row As DataRow = table.NewRow()
            definition.FillRow(row, entry.Keys, entry.Data)
            table.Rows.Add(row)
        Next
        table.AcceptChanges()
        Return table
    End Function

    ''' <summary>
    ''' Writes the entries of this list whose Keys lie between pFrom and pTo (both included) to an
    ''' XML file, each as one element; the number written.
    ''' </summary>
    Public Function TransferOut(ByVal pFrom As String, ByVal pTo As String, ByVal pFileName As String) As Integer
        Dim table As New DataTable(GetType(UTE).ToString)
        For Each column In {"UtdCode", "Keys", "Data"}
            table.Columns.Add(column).ColumnMapping = MappingType.Attribute
        Next
        For Each entry As UTEInfo In Me
            If String.CompareOrdinal(entry.Keys, pFrom) >= 0 AndAlso String.CompareOrdinal(entry.Keys, pTo) <= 0 Then table.Rows.Add(entry.UtdCode, entry.Keys, entry.Data)
        Next
        table.WriteXml(pFileName)
        Return table.Rows.Count
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False
            Using cn As ConnectionManager = ConnectionManager.GetManager
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "SELECT * FROM velvatix_UTE WHERE DTB = @DTB ORDER BY UTD_CODE, ENTRY_KEYS"
                    cm.Parameters.AddWithValue("@DTB", _DTB)
                    Using dr As New SafeDataReader(cm.ExecuteReader())
                        While dr.Read()
                            Add(UTEInfo.GetUTEInfo(dr))
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

End Class

End Namespace
