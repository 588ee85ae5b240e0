' Extension methods here set up and restyle Gizmox WebGUI ListView controls: they look up columns
' by name, set captions, visibility and alignment, attach row-formatting handlers, group and
' filter rows, and save or restore column layouts as XML. Most methods find columns through
' MyColumnHeaders. That function maps each column name to its index and, for bound lists, caches
' the map in the shared lvDic under the key from GetLayoutName. GridExCol values carry per-column
' settings. They are passed to ArrangeMyColumnsWithLayout and DecorateMeWithLayout, kept in a
' column's Tag, read by ListView_ItemFormat, and written into and parsed back from the layout XML.
' LoadLayoutFromString first applies the saved columns, then either regroups the rows or turns on
' alternating row colours.
Imports System.Linq.Expressions
Imports System.Reflection

Imports DevExpress.Data
Imports System.Text.RegularExpressions

Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Interfaces

Imports velvatix.Helper


Public Module ListViewExtension
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Structure GridExCol
        ''' <summary>
        ''' Matched against the header's Name in ArrangeMyColumnsWithLayout, and against
        ''' MyColumnHeaders keys in DecorateMeWithLayout.
        ''' </summary>
        Public _Name As String
        Public _ComboCode As String
        ''' <summary>
        ''' Placed inside "{0:...}" by ListView_ItemFormat. For example, "N2" gives "{0:N2}", which
        ''' shows 1234.5 with two decimals and group separators. An empty value leaves numeric text
        ''' unchanged.
        ''' </summary>
        Public _FormatString As String
        ''' <summary>
        ''' Sum or Count makes DecorateMeWithLayout right-align the column. Stored in the layout XML
        ''' as its integer value.
        ''' </summary>
        Public _agregate As DevExpress.Data.AggregateFunction
        Public _editable As Boolean

        ''' <summary>
        ''' ArrangeMyColumnsWithLayout uses this text as the caption directly, while
        ''' DecorateMeWithLayout passes it through SatResourceProxy.ResStr first.
        ''' </summary>
        Public _CaptionKey As String
        ''' <summary>
        ''' Set as the sub-item background on every row by ListView_ItemFormat. Saved as Color.Name
        ''' and rebuilt with Color.FromName.
        ''' </summary>
        Public _ColorBG As Color
        Public _Caption As String
        ''' <summary>
        ''' When True, ArrangeMyColumnsWithLayout keeps the column hidden.
        ''' </summary>
        Public _hide As Boolean
        ''' <summary>
        ''' When True, ArrangeMyColumnsWithLayout right-aligns the column. False does not reset an
        ''' existing alignment.
        ''' </summary>
        Public _Far As Boolean
        ''' <summary>
        ''' Text tested for "ASC" and then "DES" to choose the sort order. Empty leaves the column's
        ''' current order alone.
        ''' </summary>
        Public _sort As String

        Public Sub New(ByVal name As String, _
                       ByVal comboCode As String, _
                       ByVal FormatStr As String, _
                       ByVal agregate As DevExpress.Data.AggregateFunction, _
                       Optional ByVal Editable As Boolean = False)

            _Name = name
            _ComboCode = comboCode
            _FormatString = FormatStr
            _agregate = agregate
            _editable = Editable
            _sort = String.Empty

        End Sub

        ''' <summary>
        ''' Same as the first overload, with the aggregate set to None.
        ''' </summary>
        Public Sub New(ByVal name As String, _
                       ByVal comboCode As String, _
                       ByVal FormatStr As String, _
                       Optional ByVal Editable As Boolean = False)

            _Name = name
            _ComboCode = comboCode
            _FormatString = FormatStr
            _agregate = DevExpress.Data.AggregateFunction.None
            _editable = Editable
            _sort = String.Empty

        End Sub

        ''' <summary>
        ''' Leaves the format string empty, so numeric cells in this column are not reformatted.
        ''' </summary>
        Public Sub New(ByVal name As String, _
                       ByVal comboCode As String, _
                       Optional ByVal Editable As Boolean = False)

            _Name = name
            _ComboCode = comboCode
            _FormatString = String.Empty
            _agregate = DevExpress.Data.AggregateFunction.None
            _editable = Editable
            _sort = String.Empty

        End Sub

        ''' <summary>
        ''' Only a name: no combo code, no format string, and no aggregate.
        ''' </summary>
        Public Sub New(ByVal name As String, _
                       Optional ByVal Editable As Boolean = False)

            _Name = name
            _ComboCode = String.Empty
            _FormatString = String.Empty
            _agregate = DevExpress.Data.AggregateFunction.None
            _editable = Editable
            _sort = String.Empty

        End Sub

    End Structure

    ''' <summary>
    ''' Back colour for odd-indexed rows (1, 3, 5, ...). Because the field is shared, changing it
    ''' affects every list that uses the alternating handler.
    ''' </summary>
    Friend clrAlternate As Color = Color.AliceBlue

    ''' <summary>
    ''' Column-name-to-index maps keyed by GetLayoutName. All list views in the process that share a
    ''' layout name share one entry. MyColumnHeaders reads and writes this dictionary only under a
    ''' lock on it.
    ''' </summary>
    Private lvDic As New Dictionary(Of String, Dictionary(Of String, Integer))

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub RetrieveStructure(ByVal lv As Gizmox.WebGUI.Forms.ListView)
        If (lv Is Nothing) Then Return

        Dim ColDic As New Dictionary(Of String, Integer)
        For Each ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
            Dim nam As String = Nz(ch.Name, ch.Label)
            ch.Name = nam
            ' When two headers share a name, the first index is kept.
            If Not ColDic.ContainsKey(nam) Then ColDic.Add(nam, ch.Index)
        Next
        Dim lvds = lv.DataSource
        If TypeOf (lvds) Is DataTable Then
            For Each col As DataColumn In CType(lvds, DataTable).Columns
                Dim idx As Integer
                ' Table columns with no matching header are skipped, so nothing is added to the
                ' list.
                If Not ColDic.ContainsKey(col.ColumnName) Then Continue For
                If col.DataType.ToString.MatchesRegExp("Decimal|Number|Integer", True) Then
                    If ColDic.ContainsKey(col.ColumnName) Then
                        idx = ColDic(col.ColumnName)
                    End If
                    lv.Columns(idx).Type = ListViewColumnType.Number
                    lv.Columns(idx).TextAlign = HorizontalAlignment.Right
                    ' Positive and negative values get group separators and two decimals. For
                    ' example, 1234.5 shows as 1,234.50 and -1234.5 as -1,234.50.
                    lv.Columns(idx).CustomTemplate = "{0:#,###.00;-#,###.00;}"
                ElseIf col.ColumnName.MatchesRegExp("Name|Desc|Notes", True) Then
                    If ColDic.ContainsKey(col.ColumnName) Then
                        idx = ColDic(col.ColumnName)
                    End If
                    lv.Columns(idx).Type = ListViewColumnType.Text
                    lv.Columns(idx).TextAlign = HorizontalAlignment.Left
                    lv.Columns(idx).Width = 200
                ElseIf col.ColumnName.MatchesRegExp("Status", True) Then
                    If ColDic.ContainsKey(col.ColumnName) Then
                        idx = ColDic(col.ColumnName)
                    End If
                    lv.Columns(idx).Type = ListViewColumnType.Bool
                    lv.Columns(idx).TextAlign = HorizontalAlignment.Left
                    lv.Columns(idx).Width = 50
                End If
            Next
        End If

    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub SetFirstCurrentCell(ByVal lv As Gizmox.WebGUI.Forms.ListView)
        ' Only selects the list control; no row or cell is chosen.
        lv.Select()
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub RemoveAllFilters(ByVal lv As Gizmox.WebGUI.Forms.ListView)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Function Cells(ByVal lvi As Gizmox.WebGUI.Forms.ListViewItem) As Gizmox.WebGUI.Forms.ListViewItem.ListViewSubItemCollection
        Return lvi.SubItems
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function Value(ByVal lvi As Gizmox.WebGUI.Forms.ListViewItem.ListViewSubItem) As String
        Return lvi.Text
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Friend Function MyColumnHeaders(ByVal lv As Gizmox.WebGUI.Forms.ListView) As Dictionary(Of String, Integer)

        If Not lv.DataSource Is Nothing Then
            Dim lvName = GetLayoutName(lv)
            ' The cached map is rebuilt when it is missing, holds at most one column, or does not
            ' match this list's columns. With a
            ' data source the map is cached; without one a fresh map is built on every call. On
            ' duplicate names the first column wins.
            SyncLock lvDic
            If Not lvDic.ContainsKey(lvName) OrElse lvDic(lvName).Count <= 1 OrElse Not ColumnMapMatches(lv, lvDic(lvName)) Then
                If (Not lv Is Nothing) AndAlso (Not lv.Columns Is Nothing) Then
                    Dim ColDic As New Dictionary(Of String, Integer)
                    For Each ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
                        Dim nam As String = Nz(ch.Name, ch.Label)
                        If Not ColDic.ContainsKey(nam) Then ColDic.Add(nam, ch.Index)
                    Next
                    If lvDic.ContainsKey(lvName) Then
                        lvDic(lvName) = ColDic
                    Else
                        lvDic.Add(lvName, ColDic)
                    End If
                End If
            End If
            ' Read inside the lock, so another thread cannot replace the entry between the rebuild
            ' and this return.
            Return lvDic(lvName)
            End SyncLock
        Else
            ' An unbound list has no layout name to cache under, so a new map is built on each
            ' call.
            Dim ColDic As New Dictionary(Of String, Integer)
            If (Not lv Is Nothing) AndAlso (Not lv.Columns Is Nothing) Then
                For Each ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
                    Dim nam As String = Nz(ch.Name, ch.Label)
                    If Not ColDic.ContainsKey(nam) Then ColDic.Add(nam, ch.Index)
                Next
            End If
            Return ColDic
        End If

    End Function

    ''' <summary>
    ''' Checks the map in both directions. Each entry must point to an in-range column that has that
    ''' name, and each column name must be a key. For example, the map {Code:0, Name:1} against
    ''' columns reordered to Name, Code fails on index 0, which forces a rebuild. Changes to
    ''' DisplayIndex alone do not affect ch.Index, so they do not invalidate the map.
    ''' </summary>
    Private Function ColumnMapMatches(ByVal lv As Gizmox.WebGUI.Forms.ListView, ByVal map As Dictionary(Of String, Integer)) As Boolean
        ' With no columns to compare, the cached map is kept.
        If lv Is Nothing OrElse lv.Columns Is Nothing Then Return True
        For Each kvp In map
            If kvp.Value < 0 OrElse kvp.Value >= lv.Columns.Count Then Return False
            Dim nm As String = Nz(lv.Columns(kvp.Value).Name, lv.Columns(kvp.Value).Label)
            If nm <> kvp.Key Then Return False
        Next
        For Each ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
            Dim nam As String = Nz(ch.Name, ch.Label)
            If Not map.ContainsKey(nam) Then Return False
        Next
        Return True
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function CurrentRow(ByVal ListView1 As Gizmox.WebGUI.Forms.ListView) As Gizmox.WebGUI.Forms.ListViewItem
        If ListView1 Is Nothing Then Return Nothing
        Return ListView1.SelectedItem
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function DataRow(ByVal ListViewItem1 As Gizmox.WebGUI.Forms.ListViewItem, ByVal Data As Object) As Object
        If ListViewItem1 Is Nothing OrElse ListViewItem1.DataItemIndex < 0 Then Return Nothing

        If TypeOf (Data) Is DataTable Then
            Return CType(Data, DataTable).Rows(ListViewItem1.DataItemIndex)
        Else
            Return Data(ListViewItem1.DataItemIndex)
        End If

    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetCheckedRows(ByVal ListView1 As Gizmox.WebGUI.Forms.ListView) As Generic.List(Of Gizmox.WebGUI.Forms.ListViewItem)
        Dim alv As New List(Of Gizmox.WebGUI.Forms.ListViewItem)
        Dim litm As Object
        For Each litm In ListView1.CheckedItems
            alv.Add(litm)
        Next
        Return alv
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Search(ByVal lv As Gizmox.WebGUI.Forms.ListView, ByVal searchingText As String)
        Dim idxs As New List(Of Integer)

        ' Column visibility is captured once, before any row is tested.
        For Each ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
            If ch.Visible Then
                idxs.Add(ch.Index)
            End If
        Next

        ' The search text is escaped, so characters such as "(" or "." match as literal text.
        Dim src = Regex.Escape(searchingText)

        ' Removal waits until the loop ends, because removing items from lv.Items while
        ' enumerating it would break the enumeration.
        Dim LVIDeleted As New List(Of Gizmox.WebGUI.Forms.ListViewItem)

        For Each LVI As Gizmox.WebGUI.Forms.ListViewItem In lv.Items
            Dim subI = From indx As Integer In idxs
                       Select LVI.SubItems(indx).Text
            ' Only visible columns are searched. The values are joined with single spaces, so the
            ' text can match across two adjacent columns.
            Dim LVItem As String = String.Join(" ", subI.ToArray)
            If Not LVItem.MatchesRegExp(src, True) Then
                LVIDeleted.Add(LVI)
            End If
        Next

        For Each delLVI In LVIDeleted
            lv.Items.Remove(delLVI)
        Next
        ' Refreshes the client after the removals.
        lv.Update()
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub ListView_AlternatingFormat(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.ListViewItemFormattingEventArgs)
        If (e.Index Mod 2 <> 0) Then
            e.BackColor = clrAlternate
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub HookAlternatingFormat(ByRef lv As Gizmox.WebGUI.Forms.ListView)
        ' Each call adds one more subscription, and UnHookAlternatingFormat removes one.
        AddHandler lv.ItemFormatting, AddressOf ListView_AlternatingFormat
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub UnHookAlternatingFormat(ByRef lv As Gizmox.WebGUI.Forms.ListView)
        RemoveHandler lv.ItemFormatting, AddressOf ListView_AlternatingFormat
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub ListView_ItemFormat(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.ListViewItemFormattingEventArgs)

        Dim lv = CType(sender, Gizmox.WebGUI.Forms.ListView)
        ' Called once per formatted row, so every row pays for the lock and for ColumnMapMatches.
        Dim ColumnsDic = MyColumnHeaders(lv)
        If ColumnsDic.ContainsKey("Status") AndAlso lv.Items(e.Index).SubItems(ColumnsDic("Status")).Text = "1" Then
            e.ForeColor = System.Drawing.Color.Brown
            ' Builds the bold font from the current one, keeping its family and size.
            e.Font = New Font(e.Font, FontStyle.Bold)
        End If
        If ColumnsDic.ContainsKey("Suspend") AndAlso lv.Items(e.Index).SubItems(ColumnsDic("Suspend")).Text = "S" Then
            e.ForeColor = System.Drawing.Color.LightGray
        End If

        For Each ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
            If Not ch.Tag Is Nothing AndAlso TypeOf (ch.Tag) Is GridExCol Then
                Dim gec = CType(ch.Tag, GridExCol)
                ' DecorateInfoList, which hooks this handler, also sets UseItemStyleForSubItems to
                ' False on each existing item.
                Dim lvsi = lv.Items(e.Index).SubItems(ch.Index)
                lvsi.BackColor = gec._ColorBG
                If IsNumeric(lvsi.Text) Then
                    If Not String.IsNullOrEmpty(gec._FormatString) Then
                        ' Replaces the cell text itself. For example, "1234.5" with format "N2"
                        ' becomes the N2 rendering of 1234.5, and that is then the text that
                        ' Search, GroupList and Value see.
                        lvsi.Text = String.Format("{0:" & gec._FormatString & "}", CDec(lvsi.Text))
                    End If
                End If
            End If
        Next
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Friend Sub HookClosedItemFormat(ByRef lv As Gizmox.WebGUI.Forms.ListView)
        RemoveHandler lv.ItemFormatting, AddressOf ListView_ItemFormat
        AddHandler lv.ItemFormatting, AddressOf ListView_ItemFormat
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub ArrangeMyColumnsWithLayout(ByRef lv As Gizmox.WebGUI.Forms.ListView, _
                                              ByVal ColSet As IEnumerable(Of GridExCol))
        If lv Is Nothing Then Return
        If Not lv.Columns Is Nothing Then
            If lv.Columns.Count = 0 Then Return
            Dim dic As New Dictionary(Of String, Integer)
            For Each ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
                ch.Visible = False
                ' Adding a duplicate Name throws here, before any column is arranged.
                dic.Add(ch.Name, ch.Index)
            Next
            For i = 0 To ColSet.Count - 1
                ' A failure on one entry is logged, and the remaining columns are still
                ' arranged.
                Try
                    If dic.ContainsKey(ColSet(i)._Name) Then
                        With lv.Columns(dic(ColSet(i)._Name))
                            .Visible = Not ColSet(i)._hide
                            ' Display positions start at 0 for the first ColSet entry.
                            .DisplayIndex = i
                            If Not String.IsNullOrEmpty(ColSet(i)._CaptionKey) Then
                                .Text = ColSet(i)._CaptionKey
                            End If
                            If ColSet(i)._Far Then
                                .TextAlign = HorizontalAlignment.Right
                            End If
                            Dim sort As String = ColSet(i)._sort
                            If Not String.IsNullOrEmpty(sort) Then
                                ' "ASC" is tested before "DES". So "ASC" gives Ascending, "DESC"
                                ' gives Descending, and any other non-empty text clears the sort.
                                If sort.MatchesRegExp("ASC", True) Then
                                    .SortOrder = SortOrder.Ascending
                                ElseIf sort.MatchesRegExp("DES", True) Then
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

        End If


    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub DecorateMeWithLayout(ByRef lv As Gizmox.WebGUI.Forms.ListView, _
                                            Optional ByVal ColSet As IEnumerable(Of GridExCol) = Nothing)
        If Not lv Is Nothing Then
            If lv.Columns Is Nothing Then Return
            If lv.Columns.Count = 0 Then Return
            If ColSet Is Nothing Then Return

            Dim ColDic As Dictionary(Of String, Integer) = MyColumnHeaders(lv)

            For i = 0 To ColSet.Count - 1
                Dim gec As GridExCol = ColSet(i)
                If ColDic.ContainsKey(gec._Name) Then
                    Try
                        With lv.Columns(ColDic(gec._Name))
                            ' Right-aligns columns that are summed or counted, and columns already
                            ' typed as Number.
                            If gec._agregate = DevExpress.Data.AggregateFunction.Sum _
                                OrElse gec._agregate = DevExpress.Data.AggregateFunction.Count _
                                OrElse .Type = ListViewColumnType.Number Then
                                .TextAlign = HorizontalAlignment.Right
                            End If
                            ' Caption order: the resource string for _CaptionKey, then _Caption,
                            ' then the CATMAP field header for the name, then a code taken from
                            ' the name. If no code is found, the caption is left unchanged.
                            If Not String.IsNullOrEmpty(gec._CaptionKey) Then
                                .Text = SatResourceProxy.ResStr(gec._CaptionKey)
                            ElseIf Not String.IsNullOrEmpty(gec._Caption) Then
                                .Text = gec._Caption
                            Else
                                Dim fh As BO.CATMAPInfo = Nothing
                                If BO.CATMAPInfoList.ContainsCode(gec._Name, fh) Then
                                    .Text = fh.FieldHeader
                                Else
                                    ' Takes a letter-plus-digit code from the end of the name
                                    ' after ANAL_, ANAL, Anal or AnalDesc, or from between slashes
                                    ' or backslashes. It also takes a whole name that starts with
                                    ' Nc or NC and ends with a digit. For example, "AnalB3" gives
                                    ' "B3", "ANAL_C1" gives "C1", and "NcX1" gives "NcX1".
                                    Dim Anal As String = _
                                        Regex.Match(gec._Name, _
                                        "(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$").ToString
                                    If Not String.IsNullOrEmpty(Anal) Then
                                        Dim code As BO.LA.NDInfo = BO.LA.NDInfoList.GetNDInfo(Anal)
                                        ' A code whose Category is empty hides the column instead
                                        ' of captioning it.
                                        If Not code.Category = "" Then
                                            .Text = code.Description
                                        Else
                                            .Visible = False
                                        End If
                                    End If
                                End If
                            End If
                        End With
                    Catch ex As Exception
                        TextLogger.Log(ex)
                        ' The second log call has its own Try, so a failure while logging cannot
                        ' escape the loop. The next ColSet entry is still processed.
                        Try
                            TextLogger.Log(String.Format("error on {0} column no : {1}", gec._Name, i))
                        Catch

                        End Try
                    End Try
                End If
            Next
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub DecorateInfoList(ByVal lv As Gizmox.WebGUI.Forms.ListView)
        If Not lv Is Nothing Then
            If lv.Columns Is Nothing Then Return
            If lv.Columns.Count <= 0 Then Return

            HookClosedItemFormat(lv)

            lv.FullRowSelect = True
            lv.AllowColumnReorder = True
            lv.GridLines = True

            For Each lvi As Gizmox.WebGUI.Forms.ListViewItem In lv.Items
                ' Only items present now are changed. Items added later keep their own setting.
                lvi.UseItemStyleForSubItems = False
            Next

            Dim ColDic As Dictionary(Of String, Integer) = MyColumnHeaders(lv)

            If ColDic.ContainsKey("Code") Then lv.Columns(ColDic("Code")).DisplayIndex = 0
            If ColDic.ContainsKey("LookUp") Then lv.Columns(ColDic("LookUp")).DisplayIndex = 1

            If ColDic.ContainsKey("Description") Then
                lv.Columns(ColDic("Description")).DisplayIndex = 2
            ElseIf ColDic.ContainsKey("Descriptn") Then
                lv.Columns(ColDic("Descriptn")).DisplayIndex = 2
            End If

            For Each ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
                ch.Text = SatResourceProxy.ResStr(ch.Name)
                ' The test uses DisplayIndex after the moves above, so any column then at position
                ' 0 to 2 stays visible, not only the three named ones.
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
            If BO.SettingsProvider.GridFont IsNot Nothing Then lv.Font = BO.SettingsProvider.GridFont
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub DecorateColumnCaption(ByVal lv As Gizmox.WebGUI.Forms.ListView, Optional ByVal show As Boolean = True)
        If Not lv.Columns Is Nothing Then
            If lv.Columns.Count <= 0 Then Return
            Dim AnalDesc = String.Empty

            For Each ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
                Dim colN As String = Nz(ch.Name, ch.Label)
                ch.Name = colN

                colN = PascalConv(Regex.Replace(colN, "^txt", String.Empty))
                Dim fh As BO.CATMAPInfo = Nothing
                If BO.CATMAPInfoList.ContainsCode(colN, fh) Then
                    ch.Text = fh.FieldHeader
                Else
                    ' Same code pattern as DecorateMeWithLayout, applied to the converted name.
                    AnalDesc = Regex.Match(colN, "(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$").ToString
                    If Not String.IsNullOrEmpty(AnalDesc) Then
                        If BO.LA.NDInfoList.ContainsCode(AnalDesc) Then
                            If show Then ch.Visible = True
                            ch.Text = BO.LA.NDInfoList.GetDescription(AnalDesc)
                        Else
                            ch.Visible = False
                        End If
                    Else
                        ch.Text = SatResourceProxy.ResStr(colN)
                    End If
                End If

            Next
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub DecorateCurrencyColumnFormat(ByVal lv As Gizmox.WebGUI.Forms.ListView)
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub GroupList(ByVal lv As Gizmox.WebGUI.Forms.ListView, ByVal colName As String)
        Dim ColumnsDic = MyColumnHeaders(lv)
        If Not ColumnsDic.ContainsKey(colName) Then Return
        Dim idx As Integer = ColumnsDic(colName)

        lv.GridLines = False
        ' Removes the handler added by HookAlternatingFormat, so rows are not tinted by index
        ' inside groups.
        UnHookAlternatingFormat(lv)

        Dim alvGrp As New Dictionary(Of String, ListViewGroup)
        For Each lvi As Gizmox.WebGUI.Forms.ListViewItem In lv.Items
            ' Rows are grouped on the sub-item's text. Groups keep the order in which each value
            ' first appears.
            Dim trager As String = lvi.SubItems(idx).Text
            If alvGrp.ContainsKey(trager) Then
                alvGrp(trager).Items.Add(lvi)
            Else

                Dim lvgrp As New Gizmox.WebGUI.Forms.ListViewGroup
                ' Every group gets the column name as its Name. SaveLayout relies on this to
                ' record one distinct group name that LoadLayoutFromString can regroup by.
                lvgrp.Name = colName
                lvgrp.Header = String.Format("{0} {1}: {2}", SatResourceProxy.ResStr("Group By"), colName, trager)
                lvgrp.Tag = trager
                lvgrp.Items.Add(lvi)
                alvGrp.Add(trager, lvgrp)
            End If
        Next
        ' Earlier groups are dropped, so calling this again regroups rather than adding more
        ' groups.
        lv.Groups.Clear()
        For Each kvp In alvGrp
            lv.Groups.Add(kvp.Value)
        Next
        lv.Update()
    End Sub

    ''' <summary>
    ''' Builds the key used for lvDic and for layout file names. A source that is not enumerable,
    ''' such as a DataTable, uses its ToString. An enumerable source uses the type name of its first
    ''' element, so any two lists of the same element type share one layout. An empty sequence falls
    ''' back through Nz to the source's ToString. An unbound list gives an empty string.
    ''' </summary>
    Private Function GetLayoutName(ByVal lv As Gizmox.WebGUI.Forms.ListView) As String
        If lv Is Nothing OrElse lv.DataSource Is Nothing Then Return String.Empty

        Dim LayoutName = String.Empty
        If Not lv.DataSource Is Nothing AndAlso Not TypeOf (lv.DataSource) Is IEnumerable Then
            LayoutName = lv.DataSource.ToString
        Else
            For Each X In CType(lv.DataSource, IEnumerable)
                LayoutName = X.GetType.ToString
                Exit For
            Next
            LayoutName = Nz(LayoutName, lv.DataSource.ToString)
        End If
        Return LayoutName
    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub ResetLayout( _
        ByVal lv As Gizmox.WebGUI.Forms.ListView, _
        Optional ByVal LayoutName As String = Nothing)

        If lv.DataSource Is Nothing Then Return

        DecorateInfoList(lv)
        If String.IsNullOrWhiteSpace(LayoutName) Then LayoutName = GetLayoutName(lv)
        Dim filename = FileRepository.FullLayoutFileName(LayoutName)
        If My.Computer.FileSystem.FileExists(filename) Then
            My.Computer.FileSystem.DeleteFile(filename)
        End If
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub SaveLayout(ByVal lv As Gizmox.WebGUI.Forms.ListView, _
                          Optional ByVal LayoutName As String = Nothing)

        If lv.DataSource Is Nothing Then Return
        If String.IsNullOrEmpty(LayoutName) Then
            If Not lv.DataSource Is Nothing AndAlso Not TypeOf (lv.DataSource) Is IEnumerable Then
                LayoutName = lv.DataSource.ToString
            Else
                For Each X In CType(lv.DataSource, IEnumerable)
                    LayoutName = X.GetType.ToString
                    Exit For
                Next
                LayoutName = Nz(LayoutName, lv.DataSource.ToString)
            End If
        End If

        ' The lvg element holds the distinct group names joined as text. For example, after
        ' GroupList on "Status" it holds "Status", and an ungrouped list leaves it empty.
        Dim xe As XElement = <lvlayout ItemsPerPage=<%= lv.ItemsPerPage %> GridLines=<%= lv.GridLines %>>
                                 <%= From ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
                                     Select toXML(ch) %>
                                 <lvg><%= From lvg As ListViewGroup In lv.Groups
                                          Select lvg.Name
                                          Distinct %></lvg>
                             </lvlayout>

        Dim slayout = xe.ToString

        Try
            Dim fullname = FileRepository.FullLayoutFileName(LayoutName)

            My.Computer.FileSystem.WriteAllText(fullname, slayout.ToString, False)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Function MyLayout(ByVal lv As Gizmox.WebGUI.Forms.ListView) As String

        Dim xe As XElement = <lvlayout ItemsPerPage=<%= lv.ItemsPerPage %> GridLines=<%= lv.GridLines %>>
                                 <%= From ch As Gizmox.WebGUI.Forms.ColumnHeader In lv.Columns
                                     Select toXML(ch) %>
                                 <lvg><%= From lvg As ListViewGroup In lv.Groups
                                          Select lvg.Name
                                          Distinct %></lvg>
                             </lvlayout>

        Dim slayout = xe.ToString

        Return slayout

    End Function


    ''' <summary>
    ''' Enum values are stored as integers, and a GridExCol Tag is nested under the column element.
    ''' LoadLayoutFromString reads each child element back by name.
    ''' </summary>
    Private Function toXML(ByVal ch As Gizmox.WebGUI.Forms.ColumnHeader) As XElement

        Dim r1 As XElement = <ch Name=<%= ch.Name %>>
                                 <Width><%= ch.Width %></Width>
                                 <DisplayIndex><%= ch.DisplayIndex %></DisplayIndex>
                                 <TextAlign><%= CInt(ch.TextAlign) %></TextAlign>
                                 <Visible><%= ch.Visible %></Visible>
                                 <SortOrder><%= CInt(ch.SortOrder) %></SortOrder>
                                 <SortPosition><%= ch.SortPosition %></SortPosition>
                                 <GroupByPosition><%= ch.GroupByPosition %></GroupByPosition>
                                 <GroupBy><%= CInt(ch.GroupBy) %></GroupBy>
                             </ch>

        If Not ch.Tag Is Nothing AndAlso TypeOf (ch.Tag) Is GridExCol Then
            Dim gec As GridExCol = CType(ch.Tag, GridExCol)
            r1.Add(toXML(gec))
        End If

        Return r1

    End Function

    ''' <summary>
    ''' Attributes whose values are Nothing, such as an unset _Caption, are omitted from the
    ''' element, so ParseGridExCol finds them missing.
    ''' </summary>
    Private Function toXML(ByVal gec As GridExCol) As XElement

        Dim r1 As XElement = <GridExCol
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

        Return r1

    End Function

    ''' <summary>
    ''' Reads the attributes in a fixed order inside one Try. A conversion that throws stops the
    ''' reading, fields after it keep their defaults, and the partly filled value is still returned.
    ''' </summary>
    Private Function ParseGridExCol(ByVal xele As XElement) As GridExCol

        Dim gec As New GridExCol
        Try

            gec._agregate = CInt(DNz(xele.@_agregate, String.Empty))
            gec._Caption = DNz(xele.@_Caption, String.Empty)
            gec._CaptionKey = DNz(xele.@_CaptionKey, String.Empty)
            gec._ComboCode = DNz(xele.@_ComboCode, String.Empty)
            gec._editable = CBool(DNz(xele.@_editable, String.Empty))
            gec._Far = CBool(DNz(xele.@_Far, String.Empty))
            gec._FormatString = DNz(xele.@_FormatString, String.Empty)
            gec._hide = CBool(DNz(xele.@_hide, String.Empty))
            gec._Name = DNz(xele.@_Name, String.Empty)
            gec._sort = DNz(xele.@_sort, String.Empty)
            gec._ColorBG = Color.FromName(DNz(xele.@_ColorBG, String.Empty))
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

        Return gec

    End Function

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub LoadLayout(ByVal lv As Gizmox.WebGUI.Forms.ListView, _
                          Optional ByVal LayoutName As String = Nothing)
        Try

            If lv Is Nothing OrElse lv.DataSource Is Nothing Then Return
            If String.IsNullOrEmpty(LayoutName) Then
                LayoutName = GetLayoutName(lv)
            End If

            Dim fullname = FileRepository.FullLayoutFileName(LayoutName)

            Dim lout = My.Computer.FileSystem.ReadAllText(fullname)

            LoadLayoutFromString(lv, lout)
        Catch ex As Exception

        End Try
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub LoadLayoutFromString( _
        ByVal lv As Gizmox.WebGUI.Forms.ListView, _
        ByVal xmlraw As String)

        Try

            Dim xele = XElement.Parse(xmlraw)
            ' The page size is never below 25. A saved value of 10 becomes 25, and 50 stays 50.
            lv.ItemsPerPage = Math.Max(CInt(xele.@ItemsPerPage), 25)
            lv.GridLines = CBool(DNz(xele.@GridLines, True))

            ' Saved columns with no matching name in the list are skipped, and list columns
            ' missing from the XML are left untouched.
            Dim l2kele = (From ele In xele...<ch> _
                          Select colName = ele.@Name, ele).ToList

            Dim ColDic = MyColumnHeaders(lv)

            For Each kele In l2kele
                Dim ch As Gizmox.WebGUI.Forms.ColumnHeader
                If ColDic.ContainsKey(kele.colName) Then
                    ch = lv.Columns(ColDic(kele.colName))

                    ch.Visible = CBool(kele.ele...<Visible>.Value)
                    ch.DisplayIndex = CInt(kele.ele...<DisplayIndex>.Value)
                    ch.Width = CInt(kele.ele...<Width>.Value)

                    ch.TextAlign = CByte(CInt(kele.ele...<TextAlign>.Value))
                    ch.SortOrder = CInt(kele.ele...<SortOrder>.Value)
                    ch.SortPosition = CInt(kele.ele...<SortPosition>.Value)
                    ch.GroupByPosition = CInt(kele.ele...<GroupByPosition>.Value)
                    ch.GroupBy = CBool(kele.ele...<GroupBy>.Value)

                    ' The Tag is replaced only when the saved column has a GridExCol element, so
                    ' an existing Tag survives otherwise.
                    If kele.ele...<GridExCol>.Count > 0 Then
                        ch.Tag = ParseGridExCol(kele.ele...<GridExCol>.First)
                    End If

                End If
            Next

            Dim strmnt = From ele In xele...<lvg> Select ele.Value
            Dim lst = strmnt.ToList
            ' A non-empty first lvg value regroups by that column. Otherwise grid lines and
            ' alternating tinting are turned back on.
            If lst.Count > 0 AndAlso lst(0) <> String.Empty Then
                GroupList(lv, lst(0))
            Else
                lv.GridLines = True
                HookAlternatingFormat(lv)
            End If
            lv.Sort()
            lv.Update(True)


        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub ShowSelectColumn(ByRef ListView1 As Gizmox.WebGUI.Forms.ListView)
        If ListView1 Is Nothing Then Return
        ' Shows item checkboxes, which GetCheckedRows reads.
        ListView1.CheckBoxes = True
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub HideSelectColumn(ByRef ListView1 As Gizmox.WebGUI.Forms.ListView)
        If ListView1 Is Nothing Then Return
        ListView1.CheckBoxes = False
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub SetListGlobalProperties(ByRef ListView1 As Gizmox.WebGUI.Forms.ListView)
        If ListView1 Is Nothing Then Return
        With ListView1
            .AllowColumnReorder = True
            .Scrollable = True
            .GridLines = True
            .HeaderStyle = ColumnHeaderStyle.Clickable
            .ItemsPerPage = 50
            .UseInternalPaging = True
        End With
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub Add_Highlight_Format(ByRef ListView1 As Gizmox.WebGUI.Forms.ListView)
        ' Sets only the list-wide text colour. Row colours set by ListView_ItemFormat still apply
        ' to their own rows.
        ListView1.ForeColor = Color.SlateBlue
    End Sub

    <System.Runtime.CompilerServices.Extension()> _
    Public Sub DecoratePreviewList(ByRef ListView1 As Gizmox.WebGUI.Forms.ListView)

        HookAlternatingFormat(ListView1)
        ListView1.ColumnResizeStyle = ColumnHeaderAutoResizeStyle.None
        ListView1.GridLines = True
        ListView1.Focus()
        DecorateColumnCaption(ListView1)

    End Sub

End Module
