' Extension methods that style WinForms-style Gizmox list views and save, load and reset their
' column layouts. Column lookups go through name-to-index maps, cached per layout name in lvDic
' and built by MyColumnHeaders. SaveLayout and MyLayout write the columns and group name as an
' lvlayout XML document through toXML. LoadLayout reads that document back by the same layout name
' that GetLayoutName derives, then hands it to LoadLayoutFromString. That method matches columns
' by name, restores each GridExCol tag through ParseGridExCol and regroups through GroupList.
Imports System.Runtime.CompilerServices
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports System.Xml.Linq
Imports System.Text.RegularExpressions
Imports Gizmox.WebGUI.Common.Resources

Public Module ListViewExtension

    ''' <summary>
    ''' Back colour that ListView_AlternatingFormat gives odd-indexed rows; it is shared by every
    ''' list view hooked to that handler.
    ''' </summary>
    Friend clrAlternate As Color = Color.AliceBlue

    ''' <summary>
    ''' Column name-to-index maps are cached per layout name for the whole module. A list view whose
    ''' columns do not match the cached map of its layout name gets the map rebuilt.
    ''' </summary>
    Dim lvDic As New Dictionary(Of String, System.Collections.Generic.Dictionary(Of String, Integer))

    <Extension()>
    Sub RetrieveStructure(lv As ListView)
        If lv Is Nothing Then Exit Sub
        ' do some magic for reading the original listview columns
        ' and set column widths & captions
        Dim dic As New Dictionary(Of String, Integer)
        ' Each column is keyed by the result of Nz on its Name and Label, and that key is written
        ' back into Name. When two columns give the same key, the map keeps the first column's
        ' index.
        For Each ch As ColumnHeader In lv.Columns
            Dim selector As String = Nz(ch.Name, ch.Label)
            ch.Name = selector
            If Not dic.ContainsKey(selector) Then
                dic.Add(selector, ch.Index)
            End If
        Next
        Dim ds = lv.DataSource
        Dim ColIdx As Integer
        Dim matchColName As String
        ' Only DataTable sources are styled; for any other source the column map is built and left
        ' unused.
        If TypeOf ds Is DataTable Then
            Dim dt As DataTable = CType(ds, DataTable)
            Dim dc As DataColumnCollection = dt.Columns
            For Each dcx As DataColumn In dc
                ' Table columns that have no list column of the same key are skipped.
                If Not dic.ContainsKey(dcx.ColumnName) Then Continue For
                ' see if currencies
                If dcx.DataType.ToString.MatchesRegExp("Decimal|Number|Integer", True) Then
                    matchColName = dcx.ColumnName
                    If dic.ContainsKey(matchColName) Then ColIdx = dic(matchColName)
                    lv.Columns(ColIdx).Type = ListViewColumnType.Number
                    lv.Columns(ColIdx).TextAlign = HorizontalAlignment.Right
                    ' Three format sections: 1234.5 shows as 1,234.50, -1234.5 as -1,234.50, and
                    ' zero falls to the empty third section and shows as an empty string.
                    lv.Columns(ColIdx).CustomTemplate = "{0:#,###.00;-#,###.00;}"

                ElseIf dcx.ColumnName.MatchesRegExp("Name|Desc|Notes", True) Then
                    matchColName = dcx.ColumnName
                    If dic.ContainsKey(matchColName) Then ColIdx = dic(matchColName)
                    lv.Columns(ColIdx).Type = ListViewColumnType.Text
                    lv.Columns(ColIdx).TextAlign = HorizontalAlignment.Left
                    lv.Columns(ColIdx).Width = 200
                ElseIf dcx.ColumnName.MatchesRegExp("Status", True) Then
                    matchColName = dcx.ColumnName
                    If dic.ContainsKey(matchColName) Then ColIdx = dic(matchColName)
                    lv.Columns(ColIdx).Type = ListViewColumnType.Image
                    lv.Columns(ColIdx).TextAlign = HorizontalAlignment.Left
                    lv.Columns(ColIdx).Width = 50
                End If
            Next
        End If

    End Sub

    <Extension()>
    Sub SetFirstCurrentCell(lv As ListView)
        lv.Select()
    End Sub

    <Extension()>
    Sub RemoveAllFilters(lv As ListView)

    End Sub

    <Extension()>
    Function Cells(lvi As ListViewItem) As ListViewItem.ListViewSubItemCollection
        Return lvi.SubItems
    End Function

    <Extension()>
    Function Value(lvi As ListViewItem.ListViewSubItem) As String
        Return lvi.Text
    End Function

    ''' <summary>
    ''' Returns the column key-to-index map for a list. Lists with a data source share one map per
    ''' layout name in lvDic. Lists without a data source get a fresh, uncached map on every call.
    ''' </summary>
    Friend Function MyColumnHeaders(lv As ListView) As Dictionary(Of String, Integer)
        If lv.DataSource IsNot Nothing Then
            Dim LayoutName As String = GetLayoutName(lv)
            ' A cached map with one entry or none, or one that does not match this list's columns,
            ' is rebuilt.
            SyncLock lvDic
            If Not lvDic.ContainsKey(LayoutName) OrElse lvDic(LayoutName).Count <= 1 OrElse Not ColumnMapMatches(lv, lvDic(LayoutName)) Then
                If lv IsNot Nothing AndAlso lv.Columns IsNot Nothing Then
                    Dim dic As New Dictionary(Of String, Integer)
                    For Each ch As ColumnHeader In lv.Columns
                        Dim selector As String = Nz(ch.Name, ch.Label)
                        If Not dic.ContainsKey(selector) Then
                            dic.Add(selector, ch.Index)
                        End If
                    Next
                    If lvDic.ContainsKey(LayoutName) Then
                        lvDic(LayoutName) = dic
                    Else
                        lvDic.Add(LayoutName, dic)
                    End If
                End If
            End If
            ' The map returned here is the shared cached instance, so callers that change it
            ' change it for every list with this layout name.
            Return lvDic(LayoutName)
            End SyncLock
        End If
        Dim dicx As New Dictionary(Of String, Integer)
        If lv IsNot Nothing AndAlso lv.Columns IsNot Nothing Then
            For Each ch As ColumnHeader In lv.Columns
                Dim selector As String = Nz(ch.Name, ch.Label)
                If Not dicx.ContainsKey(selector) Then
                    dicx.Add(selector, ch.Index)
                End If
            Next
        End If
        Return dicx
    End Function

    ''' <summary>
    ''' The map must match the columns in both directions. Every entry must point to an existing
    ''' column with the same key, and every column's key must be in the map. A list without a
    ''' Columns collection is treated as matching.
    ''' </summary>
    Private Function ColumnMapMatches(lv As ListView, map As Dictionary(Of String, Integer)) As Boolean
        If lv Is Nothing OrElse lv.Columns Is Nothing Then Return True
        For Each kvp In map
            If kvp.Value < 0 OrElse kvp.Value >= lv.Columns.Count Then Return False
            If Nz(lv.Columns(kvp.Value).Name, lv.Columns(kvp.Value).Label) <> kvp.Key Then Return False
        Next
        For Each ch As ColumnHeader In lv.Columns
            If Not map.ContainsKey(Nz(ch.Name, ch.Label)) Then Return False
        Next
        Return True
    End Function

    <Extension()>
    Function CurrentRow(ListView1 As ListView) As ListViewItem
        If ListView1 Is Nothing Then Return Nothing
        Return ListView1.SelectedItem
    End Function
    <Extension()>
    Function DataRow(ListViewItem1 As ListViewItem, Data As Object) As Object
        If ListViewItem1 Is Nothing OrElse ListViewItem1.DataItemIndex < 0 Then Return Nothing
        If TypeOf Data Is DataTable Then
            Dim dt = DirectCast(Data, DataTable)
            Return dt.Rows(ListViewItem1.DataItemIndex)
        Else
            ' For sources other than DataTable this is a late-bound default-index call, so the
            ' source must expose an integer indexer.
            Return Data(ListViewItem1.DataItemIndex)
        End If
    End Function
    <Extension()>
    Function GetCheckedRows(ListView1 As ListView) As List(Of ListViewItem)
        Dim rlv As New List(Of ListViewItem)
        ' The checked items are copied into a new list, so the caller can change the list view
        ' without affecting the returned list.
        For Each chk In ListView1.CheckedItems
            rlv.Add(chk)
        Next
        Return rlv
    End Function


    <Extension()>
    Sub Search(lv As ListView, searchingText As String)
        ' Only visible columns take part. Their texts are joined with spaces, so the text can
        ' match across two adjacent cells.
        Dim cols As New List(Of Integer)
        For Each col As ColumnHeader In lv.Columns
            If col.Visible Then cols.Add(col.Index)
        Next
        ' The search text is escaped, so characters such as . or ( match themselves.
        Dim searchString = Regex.Escape(searchingText)
        ' Items are collected first and removed afterwards, because removing them while
        ' enumerating lv.Items would change the collection being enumerated.
        Dim l_undsc_itms As New List(Of ListViewItem)
        For Each itm As ListViewItem In lv.Items
            ' Example: visible cells Ab and Cd join to "Ab Cd", so a search for "b C" keeps the
            ' row.
            Dim row As String() = (From i As Integer In cols Select itm.SubItems(i).Text).ToArray
            Dim rowString As String = String.Join(" ", row)
            ' Non-matching rows are removed from Items, not hidden; getting them back means
            ' rebinding or reloading the list.
            If Not rowString.MatchesRegExp(searchString, True) Then l_undsc_itms.Add(itm)
        Next
        For Each itm As ListViewItem In l_undsc_itms
            lv.Items.Remove(itm)
        Next
        lv.Update()
    End Sub


    Friend Sub ListView_AlternatingFormat(sender As Object, e As ListViewItemFormattingEventArgs)
        ' The Integer result of Mod is converted to Boolean: index 3 gives 1 and is coloured,
        ' indices 0 and 2 give 0 and keep the default back colour.
        If (e.Index Mod 2) Then
            e.BackColor = clrAlternate
        End If
    End Sub
    Friend Sub HookAlternatingFormat(ByRef lv As ListView)
        AddHandler lv.ItemFormatting, AddressOf ListView_AlternatingFormat
    End Sub
    Friend Sub UnHookAlternatingFormat(ByRef lv As ListView)
        RemoveHandler lv.ItemFormatting, AddressOf ListView_AlternatingFormat
    End Sub

    ''' <summary>
    ''' Runs once for each formatted item, so it looks up the cached column map through
    ''' MyColumnHeaders instead of scanning the headers.
    ''' </summary>
    Friend Sub ListView_ItemFormat(sender As Object, e As ListViewItemFormattingEventArgs)
        Dim lv As ListView = CType(sender, ListView)
        Dim dic = MyColumnHeaders(lv)
        If dic.ContainsKey("Status") AndAlso lv.Items(e.Index).SubItems(dic("Status")).Text = "1" Then
            e.ForeColor = Drawing.Color.Brown
            e.Font = New Drawing.Font(e.Font, Drawing.FontStyle.Bold)
        End If
        ' This check comes after the Status check, so a row with Status 1 and Suspend S is light
        ' gray but stays bold.
        If dic.ContainsKey("Suspend") AndAlso lv.Items(e.Index).SubItems(dic("Suspend")).Text = "S" Then
            e.ForeColor = Drawing.Color.LightGray
        End If

        ' set color background
        For Each ch As ColumnHeader In lv.Columns
            ' Only columns whose Tag holds a GridExCol get a cell back colour and number format;
            ' other cells keep the item's style.
            If ch.Tag IsNot Nothing AndAlso TypeOf ch.Tag Is GridExCol Then
                Dim col As GridExCol = CType(ch.Tag, GridExCol)
                Dim lvs As ListViewItem.ListViewSubItem = lv.Items(e.Index).SubItems(ch.Index)
                lvs.BackColor = col._ColorBG

                ' format 
                If IsNumeric(lvs.Text) AndAlso Not String.IsNullOrEmpty(col._FormatString) Then
                    ' Example: cell text 1234.5 with _FormatString N2 becomes 1,234.50 under a
                    ' culture that uses comma thousands. The formatted text replaces the cell's
                    ' stored text.
                    lvs.Text = String.Format("{0:" & col._FormatString & "}", CDec(lvs.Text))
                End If
            End If
        Next

    End Sub
    Friend Sub HookClosedItemFormat(ByRef lv As ListView)
        ' Removing the handler before adding it keeps repeated calls from attaching
        ' ListView_ItemFormat more than once.
        RemoveHandler lv.ItemFormatting, AddressOf ListView_ItemFormat
        AddHandler lv.ItemFormatting, AddressOf ListView_ItemFormat
    End Sub

    ''' <summary>
    ''' Arranges the user selected grid columns
    ''' </summary>
    ''' <param name="lv"></param>
    <Extension()>
    Sub ArrangeMyColumnsWithLayout(ByRef lv As ListView, ColSet As IEnumerable(Of GridExCol))
        If lv Is Nothing Then Exit Sub
        If lv.Columns Is Nothing OrElse lv.Columns.Count = 0 Then Exit Sub

        ' first hide all
        Dim dic As New Dictionary(Of String, Integer)
        ' All columns start hidden, so any column that has no entry in ColSet stays hidden
        ' afterwards.
        For Each c As ColumnHeader In lv.Columns
            c.Visible = False
            Dim selector As String = c.Name
            ' The key is the column Name alone, with no Label fallback, and Add throws when two
            ' columns share a Name.
            dic.Add(selector, c.Index)
        Next
        ' there is variable set first

        For i As Integer = 0 To ColSet.Count - 1
            ' A failing entry is logged and skipped, and the loop goes on with the next one.
            Try
                ' arrange controls the right Order
                If dic.ContainsKey(ColSet.ElementAtOrDefault(i)._Name) Then
                    With lv.Columns.Item(dic(ColSet.ElementAtOrDefault(i)._Name))
                        ' set properties
                        .Visible = Not ColSet.ElementAtOrDefault(i)._hide
                        ' Display positions start at 0, so three entries take positions 0, 1 and
                        ' 2.
                        .DisplayIndex = i
                        ' set caption
                        If Not String.IsNullOrEmpty(ColSet.ElementAtOrDefault(i)._CaptionKey) Then
                            ' The caption key is shown as written here, while DecorateMeWithLayout
                            ' passes it through SatResourceProxy.ResStr first.
                            .Text = ColSet.ElementAtOrDefault(i)._CaptionKey
                        End If
                        If ColSet.ElementAtOrDefault(i)._Far Then .TextAlign = HorizontalAlignment.Right

                        ' sort order
                        Dim sor = ColSet.ElementAtOrDefault(i)._sort
                        If Not String.IsNullOrEmpty(sor) Then
                            ' Matching is by substring, so ASC, Ascending, DES and DESC all pick
                            ' an order, and any other non-empty text clears the sort order.
                            If sor.MatchesRegExp("ASC", True) Then
                                .SortOrder = SortOrder.Ascending
                            ElseIf sor.MatchesRegExp("DES", True) Then
                                .SortOrder = SortOrder.Descending
                            Else
                                .SortOrder = SortOrder.None

                            End If
                        End If
                    End With
                End If
            Catch ex As Exception
                TextLogger.Log(ex)
            End Try

        Next

    End Sub
    <Extension()>
    Sub DecorateMeWithLayout(ByRef lv As ListView, Optional ColSet As IEnumerable(Of GridExCol) = Nothing)
        If lv IsNot Nothing Then
            If lv.Columns Is Nothing Then Exit Sub
            If lv.Columns.Count = 0 Then Exit Sub
            Dim dic = MyColumnHeaders(lv)
            ' Entries are matched to columns by _Name through the cached map, and entries with no
            ' matching column are skipped.
            For i As Integer = 0 To ColSet.Count - 1
                Dim lvx = ColSet(i)
                If dic.ContainsKey(lvx._Name) Then
                    Try
                        Dim col = lv.Columns.Item(dic(lvx._Name))
                        ' set the caption
                        If lvx._agregate = AggregateFunction.Sum OrElse lvx._agregate = AggregateFunction.Count OrElse col.Type = ListViewColumnType.Number Then col.TextAlign = HorizontalAlignment.Right
                        ' Caption precedence: resource text for _CaptionKey, then the literal
                        ' _Caption, then the CATMAP field header, then the code-based description.
                        If Not String.IsNullOrEmpty(lvx._CaptionKey) Then
                            col.Text = SatResourceProxy.ResStr(lvx._CaptionKey)
                        ElseIf Not String.IsNullOrEmpty(lvx._Caption) Then
                            col.Text = lvx._Caption
                        Else
                            Dim info As CATMAPInfo = Nothing
                            If CATMAPInfoList.ContainsCode(lvx._Name, info) Then
                                col.Text = info.FieldHeader()
                            Else
                                ' check if anal
                                Dim s = Regex.Match(lvx._Name, "(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$").ToString
                                If Not String.IsNullOrEmpty(s) Then
                                    Dim ndInfo = BO.LA.NDInfoList.GetNDInfo(s)
                                    If ndInfo.Category <> "" Then
                                        col.Text = ndInfo.Description
                                    Else
                                        ' A name that yields a code with no category in NDInfoList
                                        ' hides its column.
                                        col.Visible = False
                                    End If
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        TextLogger.Log(ex)

                        ' The inner Try keeps a failure while writing the second log line from
                        ' ending the loop.
                        Try
                            TextLogger.Log(String.Format("error on {0} column no : {1}", lvx._Name, i))
                        Catch ex2 As Exception
                        End Try
                    End Try
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Decorates the info list.
    ''' </summary>
    <Extension()>
    Sub DecorateInfoList(lv As ListView)
        If lv Is Nothing Then Exit Sub
        If lv.Columns Is Nothing Then Exit Sub
        If lv.Columns.Count <= 0 Then Exit Sub

        ' The formatting handler is hooked before the items are styled, so Status, Suspend and
        ' GridExCol formatting apply to this list.
        HookClosedItemFormat(lv)
        lv.FullRowSelect = True
        lv.AllowColumnReorder = True
        lv.GridLines = True
        For Each lvi As ListViewItem In lv.Items
            ' Sub-items must carry their own style so that the per-cell back colours set in
            ' ListView_ItemFormat are shown.
            lvi.UseItemStyleForSubItems = False
        Next
        Dim dic = MyColumnHeaders(lv)

        ' Code, LookUp and Description (or the Descriptn spelling) take display positions 0, 1 and
        ' 2.
        If dic.ContainsKey("Code") Then lv.Columns(dic("Code")).DisplayIndex = 0
        If dic.ContainsKey("LookUp") Then lv.Columns(dic("LookUp")).DisplayIndex = 1
        If dic.ContainsKey("Description") Then
            Dim lc = lv.Columns(dic("Description"))
            lc.DisplayIndex = 2
            lc.Width = 300
        ElseIf dic.ContainsKey("Descriptn") Then ' the sad inconsistency
            Dim lc = lv.Columns(dic("Descriptn"))
            lc.DisplayIndex = 2
            lc.Width = 300
        End If

        ' resource all columns

        For Each ch As ColumnHeader In lv.Columns
            ch.Text = SatResourceProxy.ResStr(ch.Name)
            ' hide ?
            If Not (ch.DisplayIndex <= 2 Or _
                ch.Name = "Status" Or _
                ch.Name = "Suspend" Or _
                ch.Name = "Category" Or _
                ch.Name = "DataAccessGroup" Or _
                ch.Name = "Telephone" Or _
                ch.Name = "Contact" Or _
                ch.Name = "Mode" Or _
                ch.Name = "NextNumber" Or _
                ch.Name = "UseDaily" Or _
                ch.Name = "DayLimit" Or _
                ch.Name = "FromAcct" Or _
                ch.Name = "ToAcct" Or _
                ch.Name = "AccntType") Then

                ch.Visible = False
            End If
        Next
        lv.HideSelection = False

        ''
        ' font setting
        ''
        If Not BO.SettingsProvider.GridFont Is Nothing Then lv.Font = CType(Global.velvatix.BO.SettingsProvider.GridFont, Drawing.Font)
    End Sub


    <Extension()>
    Sub DecorateColumnCaption(lv As ListView, Optional show As Boolean = True)
        If lv.Columns IsNot Nothing Then
            If lv.Columns.Count <= 0 Then Exit Sub
            ' syncronize the columns in the list with the captions

            Dim anal As String = String.Empty
            For Each c As ColumnHeader In lv.Columns
                Dim selector As String = Nz(c.Name, c.Label)
                ' The key is stored back into Name, so later lookups by name, such as
                ' MyColumnHeaders, find the column.
                c.Name = selector
                ' A leading txt prefix is removed before the CATMAP and resource lookups, so a
                ' column named txtCode is looked up with the prefix stripped.
                selector = PascalConv(Regex.Replace(selector, "^txt", String.Empty))
                Dim catinfo As CATMAPInfo = Nothing

                If CATMAPInfoList.ContainsCode(selector, catinfo) Then
                    c.Text = catinfo.FieldHeader()
                Else
                    anal = Regex.Match(selector, "(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$").ToString
                    If Not String.IsNullOrEmpty(anal) Then
                        If BO.LA.NDInfoList.ContainsCode(anal) Then
                            ' show only decides whether known code columns are made visible.
                            ' Columns whose code is not in NDInfoList are hidden either way.
                            If show Then c.Visible = True
                            c.Text = BO.LA.NDInfoList.GetDescription(anal)
                        Else
                            c.Visible = False
                        End If
                    Else
                        c.Text = SatResourceProxy.ResStr(selector)
                    End If
                End If

            Next

        End If
    End Sub


    <Extension()>
    Sub DecorateCurrencyColumnFormat(lv As ListView)

    End Sub

    '/// this is a a bit tricky, at least for me...
    '/// i went through this forum to find a way to group a 
    '/// listview's details, like you group a data-grid
    Public Sub GroupList(lv As ListView, colName As String)
        ' colName must be a key of the column map; otherwise the list is left unchanged.
        If Not MyColumnHeaders(lv).ContainsKey(colName) Then Exit Sub
        Dim idx As Integer = MyColumnHeaders(lv)(colName)
        lv.GridLines = False
        Dim dic As New Dictionary(Of String, ListViewGroup)
        ' Each distinct cell text in the column gets one group, and later items with the same text
        ' join the group created for the first one.
        For Each lvi As ListViewItem In lv.Items
            Dim valStr = lvi.SubItems(idx).Text
            If dic.ContainsKey(valStr) Then
                dic(valStr).Items.Add(lvi)
            Else
                Dim lvg As New ListViewGroup
                ' Every group gets the column name as its Name, so SaveLayout's distinct group
                ' names reduce to that single column name, which LoadLayoutFromString hands back
                ' to this method.
                lvg.Name = colName
                lvg.Header = String.Format("{0} {1}: {2}", SatResourceProxy.ResStr("Group By"), colName, valStr)
                lvg.Tag = valStr
                lvg.Items.Add(lvi)
                dic.Add(valStr, lvg)
            End If
        Next
        ' Old groups are cleared only after the new ones are built, and then all new groups are
        ' added at once.
        lv.Groups.Clear()
        For Each kvp As KeyValuePair(Of String, ListViewGroup) In dic
            lv.Groups.Add(kvp.Value)
        Next
        lv.Update()
    End Sub

    ''' <summary>
    ''' it should return the type name either from the collection or by the data source
    ''' </summary>
    ''' <param name="lv"></param>
    ''' <returns></returns>
    Private Function GetLayoutName(lv As ListView) As String
        ' The name is the full type name of the source's first element when the source is
        ' enumerable. Otherwise, or when Nz is applied to an empty result, it comes from the
        ' source's ToString.
        If lv Is Nothing OrElse lv.DataSource Is Nothing Then Return String.Empty

        Dim s As String = String.Empty
        If lv.DataSource IsNot Nothing AndAlso TypeOf lv.DataSource Is IEnumerable Then
            For Each rx In CType(lv.DataSource, IEnumerable)
                s = rx.GetType.ToString
                Exit For
            Next
            s = Nz(s, lv.DataSource.ToString)
        Else
            s = lv.DataSource.ToString
        End If
        Return s
    End Function

    '/// new: with layouts! 
    '/// a layout is checkable via layoutname and consists of columns & the group by
    <Extension()>
    Sub ResetLayout(lv As ListView, Optional LayoutName As String = Nothing)
        If lv.DataSource Is Nothing Then Exit Sub
        ' The default info-list styling is applied again before the saved file is deleted, so the
        ' list looks like it had no layout.
        DecorateInfoList(lv)
        If String.IsNullOrWhiteSpace(LayoutName) Then LayoutName = GetLayoutName(lv)

        Dim FullFileName = FileRepository.FullLayoutFileName(LayoutName)
        ' With the file gone, a later LoadLayout under the same name finds nothing to apply.
        If My.Computer.FileSystem.FileExists(FullFileName) Then My.Computer.FileSystem.DeleteFile(FullFileName)
    End Sub
    ''' <summary>
    ''' saves the layout
    ''' </summary>
    ''' <param name="lv">
    ''' The ListView
    ''' </param>
    ''' <param name="LayoutName">
    ''' the Name under which the layout shall be known
    ''' </param>
    <Extension()>
    Sub SaveLayout(lv As ListView, LayoutName As String)
        ' 
        '/// 20140728: es gibt ein Problem, im Listview gibts selten den Namen der Basisklasse, 
        '             neue Idee: 
        If lv.DataSource Is Nothing Then Exit Sub
        ' When no name is given, the name is derived by the same steps as in GetLayoutName, so
        ' LoadLayout and ResetLayout find this file without a name too.
        If String.IsNullOrEmpty(LayoutName) Then
            '/# try to get the name from the collection
            '/#  hmm...: i herewith try to obey the old rule to save under datasource.tostring
            If lv.DataSource IsNot Nothing AndAlso TypeOf lv.DataSource Is IEnumerable Then
                For Each rx In CType(lv.DataSource, IEnumerable)
                    LayoutName = rx.GetType.ToString
                    Exit For
                Next
                LayoutName = Nz(LayoutName, lv.DataSource.ToString)
            Else
                LayoutName = lv.DataSource.ToString
            End If
        End If

        ' wich columns should be displayed, order of columns
        Dim xroot As XElement = <lvlayout ItemsPerPage=<%= lv.ItemsPerPage %> GridLines=<%= lv.GridLines %>>
                                    <%= From ch As ColumnHeader In lv.Columns.Cast(Of Object) Select toXML(ch) %>
                                    <lvg><%= From lvg As ListViewGroup In lv.Groups.Cast(Of Object) Select lvg.Name Distinct %></lvg>
                                </lvlayout>
        '/# try to save it
        Dim xml As String = xroot.ToString
        Try
            Dim fullFileName = FileRepository.FullLayoutFileName(LayoutName)
            ' The file is overwritten, not appended to; a write failure is only logged.
            My.Computer.FileSystem.WriteAllText(fullFileName, xml.ToString, False)

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same XML as SaveLayout but returns it instead of writing a file, and
    ''' LoadLayoutFromString accepts that string.
    ''' </summary>
    <Extension()>
    Function MyLayout(lv As ListView) As String

        ' wich columns should be displayed, order of columns
        Dim xroot As XElement = <lvlayout ItemsPerPage=<%= lv.ItemsPerPage %> GridLines=<%= lv.GridLines %>>
                                    <%= From ch As ColumnHeader In lv.Columns.Cast(Of Object) Select toXML(ch) %>
                                    <lvg><%= From lvg As ListViewGroup In lv.Groups.Cast(Of Object) Select lvg.Name Distinct %></lvg>
                                </lvlayout>
        Dim xml As String = xroot.ToString

        Return xml
    End Function

    Private Function toXML(ch As ColumnHeader) As XElement
        Dim xeCH As XElement
        ' this gets the tag - info
        Dim xeGECT As XElement
        ' Enum values are stored as integers, and LoadLayoutFromString converts them back with
        ' CType.
        xeCH = <ch Name=<%= Nz(ch.Name, ch.Label) %>>
                   <Width><%= ch.Width %></Width>
                   <DisplayIndex><%= ch.DisplayIndex %></DisplayIndex>
                   <TextAlign><%= CInt(ch.TextAlign) %></TextAlign>
                   <Visible><%= ch.Visible %></Visible>
                   <SortOrder><%= CInt(ch.SortOrder) %></SortOrder>
                   <SortPosition><%= ch.SortPosition %></SortPosition>
                   <GroupByPosition><%= ch.GroupByPosition %></GroupByPosition>
                   <GroupBy><%= CInt(ch.GroupBy) %></GroupBy>
               </ch>
        ' The GridExCol in the column's Tag is nested as a child element, and it is the first
        ' GridExCol that LoadLayoutFromString parses back.
        If ch.Tag IsNot Nothing AndAlso TypeOf ch.Tag Is GridExCol Then
            xeGECT = toXML(CType(ch.Tag, GridExCol))
            xeCH.Add(xeGECT)
        End If
        Return xeCH
    End Function

    Private Function toXML(gec As GridExCol) As XElement
        Dim xeGEC As XElement

        ' this gets the tag - info
        xeGEC = <GridExCol
                    _agregate=<%= CInt(gec._agregate) %>
                    _Caption=<%= gec._Caption %>
                    _CaptionKey=<%= gec._CaptionKey %>
                    _ColorBG=<%= gec._ColorBG.Name %>
                    _ComboCode=<%= gec._ComboCode %>
                    _editable=<%= gec._editable %>
                    _Far=<%= gec._Far %>
                    _FormatString=<%= gec._FormatString %>
                    _hide=<%= gec._hide %>
                    _Name=<%= gec._Name %>
                    _sort=<%= gec._sort %>/>

        Return xeGEC
    End Function

    Private Function ParseGridExCol(xele As XElement) As GridExCol
        Dim gec As GridExCol
        gec = New GridExCol
        ' A conversion failure is logged and the partly filled GridExCol is still returned. Fields
        ' after the failing one keep their defaults, and _ColorBG is read last.
        Try
            gec._agregate = CType(CInt(DNz(xele.@<_agregate>, String.Empty)), AggregateFunction)
            gec._Caption = DNz(xele.@<_Caption>, String.Empty)
            gec._CaptionKey = DNz(xele.@<_CaptionKey>, String.Empty)

            gec._ComboCode = DNz(xele.@<_ComboCode>, String.Empty)
            gec._editable = CBool(DNz(xele.@<_editable>, String.Empty))
            gec._Far = CBool(DNz(xele.@<_Far>, String.Empty))
            gec._FormatString = DNz(xele.@<_FormatString>, String.Empty)
            gec._hide = CBool(DNz(xele.@<_hide>, String.Empty))
            gec._Name = DNz(xele.@<_Name>, String.Empty)
            gec._sort = DNz(xele.@<_sort>, String.Empty)
            gec._ColorBG = Color.FromName(DNz(xele.@<_ColorBG>, String.Empty))
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

        Return gec
    End Function

    <Extension()>
    Sub LoadLayout(lv As ListView, Optional LayoutName As String = Nothing)
        ' Any failure here is caught and ignored, including a missing layout file, so a list
        ' without a saved layout keeps its current columns.
        Try

            If lv Is Nothing OrElse lv.DataSource Is Nothing Then Exit Sub
            If String.IsNullOrEmpty(LayoutName) Then LayoutName = GetLayoutName(lv)
            Dim fullFileName = FileRepository.FullLayoutFileName(LayoutName)
            Dim xml As String = My.Computer.FileSystem.ReadAllText(fullFileName)
            LoadLayoutFromString(lv, xml)
        Catch ex As Exception

        End Try
    End Sub
    <Extension()>
    Sub LoadLayoutFromString(lv As ListView, xmlraw As String)

        Try
            Dim xele As XElement = XElement.Parse(xmlraw)
            ' Stored page sizes under 25 are raised to 25: 10 becomes 25, while 50 stays 50.
            lv.ItemsPerPage = Math.Max(CInt(xele.@ItemsPerPage), 25)
            lv.GridLines = CBool(DNz(xele.@GridLines, CStr(True)))
            Dim chlist = (From ele In xele...<ch> Select colName = ele.@Name, ele).ToList
            Dim lvcolDic = MyColumnHeaders(lv)
            For Each chx In chlist
                ' XML columns with no matching list column are skipped, and list columns missing
                ' from the XML keep their current settings.
                If lvcolDic.ContainsKey(chx.colName) Then
                    With lv.Columns.Item(lvcolDic(chx.colName))
                        ' Each child element must be present and convertible; otherwise the
                        ' exception ends the whole load, and the settings already applied stay in
                        ' place.
                        .Visible = CBool(chx.ele...<Visible>.Value)
                        .DisplayIndex = CInt(chx.ele...<DisplayIndex>.Value)
                        .Width = CInt(chx.ele...<Width>.Value)
                        .TextAlign = CType(CInt(chx.ele...<TextAlign>.Value), HorizontalAlignment)
                        .SortOrder = CType(CInt(chx.ele...<SortOrder>.Value), SortOrder)
                        .SortPosition = CInt(chx.ele...<SortPosition>.Value)
                        .GroupByPosition = CInt(chx.ele...<GroupByPosition>.Value)
                        .GroupBy = CBool(chx.ele...<GroupBy>.Value)
                        If chx.ele...<GridExCol>.Count > 0 Then
                            .Tag = ParseGridExCol(chx.ele...<GridExCol>.First)
                        End If
                    End With

                End If
            Next
            Dim groups As List(Of String) = (From ele As XElement In xele...<lvg> Select ele.Value).ToList
            ' An empty lvg element means the list was saved ungrouped, so grid lines are turned
            ' back on. GroupList turns them off for grouped lists.
            If groups.Count > 0 AndAlso groups(0) <> String.Empty Then
                GroupList(lv, groups(0))
            Else
                lv.GridLines = True
            End If
            ' Sorting runs after all columns have their restored SortOrder and SortPosition
            ' values.
            lv.Sort()
            lv.Update(True)
        Catch ex As Exception
            TextLogger.Log(ex)

        End Try
    End Sub

    <Extension()>
    Sub ShowSelectColumn(ByRef ListView1 As ListView)
        If ListView1 Is Nothing Then Exit Sub
        ListView1.CheckBoxes = True
    End Sub
    <Extension()>
    Sub HideSelectColumn(ByRef ListView1 As ListView)
        If ListView1 Is Nothing Then Exit Sub
        ListView1.CheckBoxes = False
    End Sub

    <Extension()>
    Sub SetListGlobalProperties(ByRef ListView1 As ListView)
        If ListView1 Is Nothing Then Exit Sub
        With ListView1
            .AllowColumnReorder = True

            .Scrollable = True
            .GridLines = True
            .HeaderStyle = ColumnHeaderStyle.Clickable
            ' Fifty items per page is the default; LoadLayoutFromString later overrides it with a
            ' stored value of at least 25.
            .ItemsPerPage = 50 ' split page has its own logic
            .UseInternalPaging = True
        End With
    End Sub
    <Extension()>
    Sub Add_Highlight_Format(ByRef ListView1 As ListView)
        ListView1.ForeColor = Color.SlateBlue
    End Sub

    <Extension()>
    Sub DecoratePreviewList(ByRef ListView1 As ListView)
        ListView1.ColumnResizeStyle = ColumnHeaderAutoResizeStyle.None
        ListView1.GridLines = True
        ListView1.Focus()
        ' Column captions are refreshed with show set to True, so known code columns become
        ' visible.
        DecorateColumnCaption(ListView1, True)
    End Sub

End Module
