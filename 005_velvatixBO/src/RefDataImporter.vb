Imports velvatix.Helper

''' <summary>
''' Imports rows of a table (a workbook or file read by the TransferIn screen, a dashboard's data)
''' as business objects of one type: a row whose key is stored updates that object, any other
''' row makes a new one; the columns set the writable properties of the same name.
''' </summary>
Public Class RefDataImporter

    ''' <summary>Rows of keys not yet stored are taken (new objects).</summary>
    Public _insert As Boolean = True
    ''' <summary>Rows of stored keys are taken (changed objects).</summary>
    Public _update As Boolean = True
    Private ReadOnly _type As Type

    Public Sub New(ByVal dataName As String)
        _type = BOFactory.GetBOType(dataName)
        If _type Is Nothing Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Data type {0} is unknown"), dataName)
    End Sub

    ''' <summary>The objects the rows stand for, not yet saved; rows that _insert or _update leave out are skipped.</summary>
    Public Function ReadDataTable(ByVal table As DataTable) As List(Of Object)
        Dim result As New List(Of Object)
        For Each row As DataRow In table.Rows
            Dim values = BOFactory.Obj2Dictionary(row)
            Dim id As String = BOFactory.IdOf(_type, values)
            Dim obj = BOFactory.FetchBO(_type, id)
            If obj IsNot Nothing AndAlso Not _update Then Continue For
            If obj Is Nothing Then
                If Not _insert Then Continue For
                obj = BOFactory.NewBO(_type, id)
            End If
            BOFactory.ApplyPreset(obj, values)
            result.Add(obj)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Saves the objects. Each one saved leaves the list; one that fails stays in it (its error
    ''' is logged), so the screen shows what is left. Returns how many were saved.
    ''' </summary>
    Public Function TransferIn(ByVal list As List(Of Object)) As Integer
        Dim count As Integer = 0
        For Each obj In list.ToList()
            Try
                BOFactory.SaveBO(obj)
                list.Remove(obj)
                count += 1
            Catch ex As Exception
                TextLogger.Log("Transfer in {0} {1} failed", _type.ToString, obj.ToString)
                TextLogger.Log(ex)
            End Try
        Next
        Return count
    End Function

    ''' <summary>
    ''' Imports the table as objects of the type targetId names; options insert=N or update=N
    ''' leave out new or stored keys. Returns how many were saved.
    ''' </summary>
    Public Shared Function Import(ByVal targetId As String, ByVal table As DataTable, ByVal options As Dictionary(Of String, String)) As Integer
        Dim importer As New RefDataImporter(targetId)
        If options IsNot Nothing Then
            Dim byName As New Dictionary(Of String, String)(options, StringComparer.OrdinalIgnoreCase)
            If byName.ContainsKey("insert") Then importer._insert = Not byName("insert").MatchesRegExp("^N|^0|^False", True)
            If byName.ContainsKey("update") Then importer._update = Not byName("update").MatchesRegExp("^N|^0|^False", True)
        End If
        Dim count = importer.TransferIn(importer.ReadDataTable(table))
        InvalidateCache(targetId)
        Return count
    End Function

    ''' <summary>Drops the cached info list of the type (XInfoList.InvalidateCache), so screens read the imported rows.</summary>
    Public Shared Sub InvalidateCache(ByVal dataName As String)
        Dim t = BOFactory.GetBOType(dataName)
        If t Is Nothing Then Return
        Dim list = BOFactory.GetBOType(t.FullName & "InfoList")
        Dim invalidate = If(list Is Nothing, Nothing, list.GetMethod("InvalidateCache", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static, Nothing, Type.EmptyTypes, Nothing))
        If invalidate IsNot Nothing Then invalidate.Invoke(Nothing, Nothing)
    End Sub
End Class
