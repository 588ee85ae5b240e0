Imports velvatix.Helper

''' <summary>Pick lists made of SimpleInfo items (code, description) for lookups and selectors.</summary>
Public NotInheritable Class SimpleInfoLists

    Private Sub New()
    End Sub

    ''' <summary>
    ''' A row an item: the columns Code, Description (or Descriptn) and LookUp where the table has
    ''' them, else the first, second and third column.
    ''' </summary>
    Public Shared Function ReadInfoListFromDataTable(ByVal table As DataTable) As List(Of SimpleInfo)
        Dim result As New List(Of SimpleInfo)
        If table Is Nothing OrElse table.Columns.Count = 0 Then Return result
        Dim code = ColumnOf(table, 0, "Code")
        Dim description = ColumnOf(table, 1, "Description", "Descriptn")
        Dim lookUp = ColumnOf(table, 2, "LookUp")
        For Each row As DataRow In table.Rows
            result.Add(New SimpleInfo With {
                ._Code = Convert.ToString(row(code)).TrimEnd(),
                ._Description = If(description Is Nothing, String.Empty, Convert.ToString(row(description)).TrimEnd()),
                ._LookUp = If(lookUp Is Nothing, String.Empty, Convert.ToString(row(lookUp)).TrimEnd())})
        Next
        Return result
    End Function

    Private Shared Function ColumnOf(ByVal table As DataTable, ByVal position As Integer, ParamArray names() As String) As DataColumn
        For Each name In names
            If table.Columns.Contains(name) Then Return table.Columns(name)
        Next
        Return If(position < table.Columns.Count, table.Columns(position), Nothing)
    End Function

    ''' <summary>The values of an enumeration: the number as the code, the name (translated) as the description.</summary>
    Public Shared Function Enum2InfoList(Of T As Structure)() As List(Of SimpleInfo)
        Return [Enum].GetValues(GetType(T)).Cast(Of Object)().Select(Function(v) New SimpleInfo With {
            ._Code = Convert.ToInt64(v).ToString(),
            ._LookUp = v.ToString(),
            ._Description = SatResourceProxy.ResStr(v.ToString())}).ToList()
    End Function

    ''' <summary>What a field may be mapped to for its lookup (CATMAP): the analysis categories and the lists of LinkSources.LinkCode.</summary>
    Public Shared Function LookupAbleCodes() As List(Of SimpleInfo)
        Dim result = CATEGORYInfoList.GetCATEGORYInfoList().Cast(Of CATEGORYInfo)().Select(Function(c) New SimpleInfo With {._Code = c.Code, ._Description = c.Description}).ToList()
        result.AddRange(LinkSources.LinkCode.GetMyConst().Select(Function(c) New SimpleInfo With {._Code = c, ._Description = SatResourceProxy.ResStr(c)}))
        Return result
    End Function

    ''' <summary>
    ''' The types of ledger accounts: balance sheet, profit and loss, memo, and the accounts of
    ''' trade partners (T, C, D) that carry an address.
    ''' </summary>
    Public Shared Function GetAccountTypes() As List(Of SimpleInfo)
        Dim types As New Dictionary(Of String, String) From {
            {"B", "Balance sheet"}, {"P", "Profit and loss"}, {"M", "Memo"},
            {"T", "Third party"}, {"C", "Creditor"}, {"D", "Debtor"}}
        Return types.Select(Function(p) New SimpleInfo With {._Code = p.Key, ._Description = SatResourceProxy.ResStr(p.Value)}).ToList()
    End Function
End Class
