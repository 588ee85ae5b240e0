Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' Base of the HR read-only lists that the inquiry sheets show (UISheetDGV binds them as
''' IQueryWorkSheet): the sheet takes its title, icon and security key from the business object the
''' entries stand for, and its action bar from the commands the list offers.
''' </summary>
<Serializable()> _
Public MustInherit Class HRInfoListBase(Of T As HRInfoListBase(Of T, C), C)
    Inherits ReadOnlyListBase(Of T, C)
    Implements IQueryWorkSheet

    ''' <summary>The business object whose entries the list holds (EMP for EMPInfoList).</summary>
    Protected MustOverride ReadOnly Property BOType() As Type

    ''' <summary>The commands of the sheet's action bar.</summary>
    Protected Overridable Function Commands() As String()
        Return {"Create", "Amend", "Delete", "Seperator", "Report", "Excel"}
    End Function

    ''' <summary>A new list, not read-only, holding the given entries.</summary>
    Protected Shared Function Build(ByVal items As IEnumerable(Of C)) As T
        Dim result As T = CType(Activator.CreateInstance(GetType(T), True), T)
        result.RaiseListChangedEvents = False
        result.IsReadOnly = False
        For Each item As C In items
            result.Add(item)
        Next
        result.IsReadOnly = True
        result.RaiseListChangedEvents = True
        Return result
    End Function

    ''' <summary>
    ''' The values of column keyColumn in the rows a saved query returns; the query runs as it is
    ''' written, and the lists take their cached entries of those keys, in the query's order.
    ''' </summary>
    Protected Shared Function QueryKeys(ByVal qd As SQLBuilder.QD, ByVal keyColumn As String) As List(Of String)
        Return (From row As DataRow In qd.Extract(String.Empty, qd.QdId).Rows Select Convert.ToString(row(keyColumn)).Trim).ToList
    End Function

    ''' <summary>The entries as one table for the reports, a column a property.</summary>
    Public Function GetDataset() As List(Of DataTable)
        Dim shredder As New ObjectShredder(Of C)
        Return New List(Of DataTable) From {shredder.Shred(Me, Nothing, LoadOption.OverwriteChanges)}
    End Function

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return BOType.Name
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return BOType.Name & "_Grid"
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return Commands()
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return BOType.ToString
    End Function

    ''' <summary>The entries are read-only: there is nothing to post.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

#End Region

End Class
End Namespace
