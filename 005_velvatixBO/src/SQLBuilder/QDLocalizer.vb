Imports System.Text.RegularExpressions
Imports velvatix.Helper

Namespace SQLBuilder
''' <summary>
''' Reads the query sources (TableInfoList) for the designer and for the SQL of a query: the
''' fields of a source with those of the schemas its links lead to, and the FROM clause that
''' joins the sources a query's paths name. A joined schema's alias is its own code.
''' </summary>
Public Module QDLocalizer

    ''' <summary>Links are followed this deep, and never back to a schema already on the way.</summary>
    Private Const MaxLinkDepth As Integer = 3

    ''' <summary>
    ''' The fields of a source as chains: each starts at the source (its whole path, description
    ''' and type), goes through a level of type S for each link, and ends at the column. Empty for
    ''' a code that is no source.
    ''' </summary>
    Public Function GetDecorateTableByCode(ByVal code As String) As List(Of Field)
        Dim list As New List(Of Field)
        Dim info As TableInfo = Nothing
        If Not TableInfoList.ContainsCode(code, info) Then Return list
        AddChains(list, info, info.Code, New List(Of QDAField))
        Return list
    End Function

    Private Sub AddChains(ByVal list As List(Of Field), ByVal info As TableInfo, ByVal path As String, ByVal links As List(Of QDAField))
        For Each f As QDAField In info.Fields
            If Not f.IsLink Then
                list.Add(Chain(path, links, f))
                Continue For
            End If
            Dim child As TableInfo = Nothing
            If links.Count >= MaxLinkDepth OrElse path.Split("\"c).Contains(f.Node, StringComparer.OrdinalIgnoreCase) Then Continue For
            If TableInfoList.ContainsCode(f.Node, child) Then
                AddChains(list, child, path & "\" & child.Code, New List(Of QDAField)(links) From {f})
            End If
        Next
    End Sub

    Private Function Chain(ByVal path As String, ByVal links As List(Of QDAField), ByVal column As QDAField) As Field
        Dim fullPath As String = path & "\" & column.Node
        Dim family As String = fullPath.Substring(fullPath.IndexOf("\"c) + 1)
        Dim level As Field = Field.NewLevel(fullPath, column.Node, family, column.Name, column.Type, Nothing)
        Dim parts As String() = path.Split("\"c)
        For i As Integer = links.Count - 1 To 0 Step -1
            Dim treeCode As String = String.Join("\", parts.Skip(i + 1)) & "\" & column.Node
            level = Field.NewLevel(String.Join("\", parts.Take(i + 2)), treeCode, family, links(i).Name, "S", level)
        Next
        Return Field.NewLevel(fullPath, fullPath, family, column.Name, column.Type, level)
    End Function

    ''' <summary>The connection code of a source; empty for the application's database.</summary>
    Friend Function ConnectionOf(ByVal code As String) As String
        Dim info As TableInfo = Nothing
        If TableInfoList.ContainsCode(code, info) Then Return info.Connection
        Return String.Empty
    End Function

    ''' <summary>
    ''' The FROM clause of a query of the source code: its rows as [code], then each schema a
    ''' path passes through joined by its link (parent\child) as [child].
    ''' </summary>
    Friend Function FromSQL(ByVal code As String, ByVal paths As IEnumerable(Of String)) As String
        Dim root As TableInfo = Nothing
        If Not TableInfoList.ContainsCode(code, root) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("TableInfo"), code)
        Dim sql As New System.Text.StringBuilder()
        sql.AppendFormat("{0} AS [{1}]", QDASource.SourceSQL(root.MainSource()), root.Code)
        Dim joined As New List(Of String) From {root.Code.ToUpper}
        For Each path As String In paths
            Dim aliases As String() = Regex.Split(path.Family(), "[\\/\.]")
            If aliases.Length = 0 OrElse Not aliases(0).Equals(root.Code, StringComparison.OrdinalIgnoreCase) Then Continue For
            For i As Integer = 1 To aliases.Length - 1
                If joined.Contains(aliases(i).ToUpper) Then Continue For
                Dim parent As TableInfo = Nothing
                Dim child As TableInfo = Nothing
                TableInfoList.ContainsCode(aliases(i - 1), parent)
                Dim link As QDASource = If(parent Is Nothing, Nothing, parent.Sources.Find(parent.Code & "\" & aliases(i)))
                If link Is Nothing OrElse Not TableInfoList.ContainsCode(aliases(i), child) Then
                    ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("No link from {0} to {1}"), aliases(i - 1), aliases(i))
                End If
                sql.AppendFormat(" LEFT JOIN {0} AS [{1}] ON {2}", QDASource.SourceSQL(child.MainSource()), child.Code, link.Lookup)
                joined.Add(aliases(i).ToUpper)
            Next
        Next
        Return sql.ToString
    End Function
End Module
End Namespace
