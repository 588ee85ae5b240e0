' Stand-in for Visual WebGUI (Gizmox.WebGUI): ListView, TreeView and TabControl of
' Gizmox.WebGUI.Forms, over the Windows Forms ones. Each Gizmox item (list item, column, tree
' node, tab page) owns its native twin, and the native twin points back at it through its Tag.
' A list view also fills itself from a data source (Visual WebGUI), one item a row.
Imports SWF = System.Windows.Forms

Namespace Gizmox.WebGUI.Forms

#Region " ListView "

    Public Class ColumnHeader
        Inherits Component
        Private ReadOnly mobjNative As New SWF.ColumnHeader()

        Public Sub New()
            mobjNative.Tag = Me
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        Friend ReadOnly Property Native As SWF.ColumnHeader
            Get
                Return mobjNative
            End Get
        End Property

        Public Property Text As String
            Get
                Return mobjNative.Text
            End Get
            Set(value As String)
                mobjNative.Text = value
            End Set
        End Property

        Public Property Name As String
            Get
                Return mobjNative.Name
            End Get
            Set(value As String)
                mobjNative.Name = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mobjNative.Width
            End Get
            Set(value As Integer)
                mobjNative.Width = value
            End Set
        End Property

        Public Property TextAlign As HorizontalAlignment
            Get
                Return CType(mobjNative.TextAlign, HorizontalAlignment)
            End Get
            Set(value As HorizontalAlignment)
                mobjNative.TextAlign = CType(value, SWF.HorizontalAlignment)
            End Set
        End Property

        Public Property DisplayIndex As Integer
            Get
                Return mobjNative.DisplayIndex
            End Get
            Set(value As Integer)
                mobjNative.DisplayIndex = value
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return mobjNative.Index
            End Get
        End Property

        ''' <summary>Whether the column is shown (Visual WebGUI); a hidden column has no width.</summary>
        Public Property Visible As Boolean
            Get
                Return mblnVisible
            End Get
            Set(value As Boolean)
                If value = mblnVisible Then Return
                mblnVisible = value
                If value Then
                    mobjNative.Width = mintShownWidth
                Else
                    mintShownWidth = mobjNative.Width
                    mobjNative.Width = 0
                End If
            End Set
        End Property
        Private mblnVisible As Boolean = True
        Private mintShownWidth As Integer

        ''' <summary>The caption of the column (Visual WebGUI's name for its text).</summary>
        Public Property Label As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        ''' <summary>The kind of value the column shows (Visual WebGUI).</summary>
        Public Property Type As ListViewColumnType
        Public Property CustomTemplate As Object
        Public Property SortPosition As Integer
        Public Property SortOrder As SortOrder
        Public Property GroupByPosition As Integer
        Public Property GroupBy As Boolean
        Public Property ContextMenu As ContextMenu
    End Class

    Public Class ListViewGroup
        Private ReadOnly mobjNative As SWF.ListViewGroup

        Public Sub New(key As String, headerText As String)
            mobjNative = New SWF.ListViewGroup(key, headerText) With {.Tag = Me}
        End Sub

        Public Sub New(header As String)
            Me.New(header, header)
        End Sub

        Public Sub New()
            Me.New(String.Empty, String.Empty)
        End Sub

        Friend ReadOnly Property Native As SWF.ListViewGroup
            Get
                Return mobjNative
            End Get
        End Property

        Public Property Name As String
            Get
                Return mobjNative.Name
            End Get
            Set(value As String)
                mobjNative.Name = value
            End Set
        End Property

        Public Property Header As String
            Get
                Return mobjNative.Header
            End Get
            Set(value As String)
                mobjNative.Header = value
            End Set
        End Property

        Public Property Tag As Object

        Public ReadOnly Property Items As List(Of ListViewItem)
            Get
                Return mobjNative.Items.Cast(Of SWF.ListViewItem)().Select(Function(i) ListViewItem.FromNative(i)).ToList()
            End Get
        End Property
    End Class

    Public Class ListViewItem
        Private ReadOnly mobjNative As SWF.ListViewItem

        Public Sub New()
            Me.New(New SWF.ListViewItem())
        End Sub

        Public Sub New(text As String)
            Me.New(New SWF.ListViewItem(text))
        End Sub

        Public Sub New(items As String())
            Me.New(New SWF.ListViewItem(items))
        End Sub

        Public Sub New(text As String, imageIndex As Integer)
            Me.New(New SWF.ListViewItem(text, imageIndex))
        End Sub

        Private Sub New(objNative As SWF.ListViewItem)
            mobjNative = objNative
            mobjNative.Tag = Me
        End Sub

        Friend ReadOnly Property Native As SWF.ListViewItem
            Get
                Return mobjNative
            End Get
        End Property

        Friend Shared Function FromNative(objNative As SWF.ListViewItem) As ListViewItem
            Return If(objNative Is Nothing, Nothing, DirectCast(objNative.Tag, ListViewItem))
        End Function

        Public ReadOnly Property SubItems As ListViewSubItemCollection
            Get
                Return New ListViewSubItemCollection(mobjNative.SubItems)
            End Get
        End Property

        Public Property Text As String
            Get
                Return mobjNative.Text
            End Get
            Set(value As String)
                mobjNative.Text = value
            End Set
        End Property

        Public Property Name As String
            Get
                Return mobjNative.Name
            End Get
            Set(value As String)
                mobjNative.Name = value
            End Set
        End Property

        Public Property Tag As Object

        ''' <summary>The row of the list view's data source the item shows (Visual WebGUI).</summary>
        Public Property DataItemIndex As Integer = -1

        Public Property UseItemStyleForSubItems As Boolean
            Get
                Return mobjNative.UseItemStyleForSubItems
            End Get
            Set(value As Boolean)
                mobjNative.UseItemStyleForSubItems = value
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return mobjNative.Checked
            End Get
            Set(value As Boolean)
                mobjNative.Checked = value
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return mobjNative.Selected
            End Get
            Set(value As Boolean)
                mobjNative.Selected = value
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return mobjNative.Index
            End Get
        End Property

        Public ReadOnly Property ListView As ListView
            Get
                Return If(mobjNative.ListView Is Nothing, Nothing, DirectCast(Control.FromNative(mobjNative.ListView), ListView))
            End Get
        End Property

        Public Property ForeColor As Color
            Get
                Return mobjNative.ForeColor
            End Get
            Set(value As Color)
                mobjNative.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return mobjNative.BackColor
            End Get
            Set(value As Color)
                mobjNative.BackColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return mobjNative.Font
            End Get
            Set(value As Font)
                mobjNative.Font = value
            End Set
        End Property

        Public Property ImageIndex As Integer
            Get
                Return mobjNative.ImageIndex
            End Get
            Set(value As Integer)
                mobjNative.ImageIndex = value
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return mobjNative.ToolTipText
            End Get
            Set(value As String)
                mobjNative.ToolTipText = value
            End Set
        End Property

        Public Property Group As ListViewGroup
            Get
                Return If(mobjNative.Group Is Nothing, Nothing, DirectCast(mobjNative.Group.Tag, ListViewGroup))
            End Get
            Set(value As ListViewGroup)
                mobjNative.Group = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return "ListViewItem: {" & Text & "}"
        End Function

        Public Class ListViewSubItem
            Private ReadOnly mobjNative As SWF.ListViewItem.ListViewSubItem

            Public Sub New()
                Me.New(New SWF.ListViewItem.ListViewSubItem())
            End Sub

            Friend Sub New(objNative As SWF.ListViewItem.ListViewSubItem)
                mobjNative = objNative
            End Sub

            Friend ReadOnly Property Native As SWF.ListViewItem.ListViewSubItem
                Get
                    Return mobjNative
                End Get
            End Property

            Public Property Text As String
                Get
                    Return mobjNative.Text
                End Get
                Set(value As String)
                    mobjNative.Text = value
                End Set
            End Property

            Public Property Name As String
                Get
                    Return mobjNative.Name
                End Get
                Set(value As String)
                    mobjNative.Name = value
                End Set
            End Property

            Public Property Tag As Object
                Get
                    Return mobjNative.Tag
                End Get
                Set(value As Object)
                    mobjNative.Tag = value
                End Set
            End Property

            Public Property BackColor As Color
                Get
                    Return mobjNative.BackColor
                End Get
                Set(value As Color)
                    mobjNative.BackColor = value
                End Set
            End Property

            Public Property ForeColor As Color
                Get
                    Return mobjNative.ForeColor
                End Get
                Set(value As Color)
                    mobjNative.ForeColor = value
                End Set
            End Property

            Public Property Font As Font
                Get
                    Return mobjNative.Font
                End Get
                Set(value As Font)
                    mobjNative.Font = value
                End Set
            End Property

            Public Overrides Function ToString() As String
                Return "ListViewSubItem: {" & Text & "}"
            End Function
        End Class

        Public Class ListViewSubItemCollection
            Inherits BaseCollection
            Private ReadOnly mobjNative As SWF.ListViewItem.ListViewSubItemCollection

            Friend Sub New(objNative As SWF.ListViewItem.ListViewSubItemCollection)
                mobjNative = objNative
            End Sub

            Protected Overrides Function GetItems() As IList
                Return mobjNative.Cast(Of SWF.ListViewItem.ListViewSubItem)().Select(Function(s) New ListViewSubItem(s)).ToList()
            End Function

            Public Function Add(text As String) As ListViewSubItem
                Return New ListViewSubItem(mobjNative.Add(text))
            End Function

            Public Function Add(item As ListViewSubItem) As ListViewSubItem
                mobjNative.Add(item.Native)
                Return item
            End Function

            Public Sub AddRange(items As String())
                mobjNative.AddRange(items)
            End Sub

            Public Sub Clear()
                mobjNative.Clear()
            End Sub

            Public Function ContainsKey(key As String) As Boolean
                Return mobjNative.ContainsKey(key)
            End Function

            Default Public ReadOnly Property Item(index As Integer) As ListViewSubItem
                Get
                    Return New ListViewSubItem(mobjNative(index))
                End Get
            End Property

            Default Public ReadOnly Property Item(key As String) As ListViewSubItem
                Get
                    Dim objNative = mobjNative(key)
                    Return If(objNative Is Nothing, Nothing, New ListViewSubItem(objNative))
                End Get
            End Property
        End Class
    End Class

    Public Class ListView
        Inherits LeafControl
        Private ReadOnly mobjColumns As ColumnHeaderCollection
        Private ReadOnly mobjItems As ListViewItemCollection
        Private ReadOnly mobjGroups As ListViewGroupCollection
        Private mobjSorter As IComparer
        Private mobjDataSource As Object
        Private mstrDataMember As String = ""

        Public Event ColumnClick As ColumnClickEventHandler
        Public Event ColumnReordered As ColumnReorderedEventHandler
        Public Event ColumnWidthChanged As ColumnWidthChangedEventHandler
        Public Event ItemActivate As EventHandler
        Public Event SelectedIndexChanged As EventHandler
        Public Event ItemCheck As ItemCheckEventHandler
        ''' <summary>Lets a handler style each item as it is shown (Visual WebGUI).</summary>
        Public Event ItemFormatting As ListViewItemFormattingEventHandler

        Public Sub New()
            MyBase.New(New SWF.ListView() With {.View = SWF.View.Details})
            mobjColumns = New ColumnHeaderCollection(Me)
            mobjItems = New ListViewItemCollection(Me)
            mobjGroups = New ListViewGroupCollection(Me)
            AddHandler NativeList.ColumnClick, Sub(s, e) RaiseEvent ColumnClick(Me, New ColumnClickEventArgs(e.Column))
            AddHandler NativeList.ColumnReordered, AddressOf NativeList_ColumnReordered
            AddHandler NativeList.ColumnWidthChanged, Sub(s, e) RaiseEvent ColumnWidthChanged(Me, New ColumnWidthChangedEventArgs(e.ColumnIndex))
            AddHandler NativeList.ItemActivate, Sub(s, e) RaiseEvent ItemActivate(Me, e)
            AddHandler NativeList.SelectedIndexChanged, Sub(s, e) RaiseEvent SelectedIndexChanged(Me, e)
            AddHandler NativeList.ItemCheck, AddressOf NativeList_ItemCheck
        End Sub

        Friend ReadOnly Property NativeList As SWF.ListView
            Get
                Return DirectCast(Native, SWF.ListView)
            End Get
        End Property

        Private Sub NativeList_ColumnReordered(sender As Object, e As SWF.ColumnReorderedEventArgs)
            Dim objArgs As New ColumnReorderedEventArgs(e.OldDisplayIndex, e.NewDisplayIndex, DirectCast(e.Header.Tag, ColumnHeader))
            RaiseEvent ColumnReordered(Me, objArgs)
            e.Cancel = objArgs.Cancel
        End Sub

        Private Sub NativeList_ItemCheck(sender As Object, e As SWF.ItemCheckEventArgs)
            Dim objArgs As New ItemCheckEventArgs(e.Index, CType(e.NewValue, CheckState), CType(e.CurrentValue, CheckState))
            RaiseEvent ItemCheck(Me, objArgs)
            e.NewValue = CType(objArgs.NewValue, SWF.CheckState)
        End Sub

        ''' <summary>Raises ItemFormatting for an item and gives it the colours and font the handlers chose.</summary>
        Friend Sub FormatItem(objItem As ListViewItem)
            Dim objArgs As New ListViewItemFormattingEventArgs(objItem, objItem.Index, 0) With {
                .ForeColor = objItem.ForeColor, .BackColor = objItem.BackColor, .Font = If(objItem.Font, Font), .Value = objItem.Text}
            RaiseEvent ItemFormatting(Me, objArgs)
            If Not Equals(objArgs.Value, objItem.Text) Then objItem.Text = CStr(objArgs.Value)
            objItem.ForeColor = objArgs.ForeColor
            objItem.BackColor = objArgs.BackColor
            objItem.Font = objArgs.Font
        End Sub

        Public ReadOnly Property Columns As ColumnHeaderCollection
            Get
                Return mobjColumns
            End Get
        End Property

        Public ReadOnly Property Items As ListViewItemCollection
            Get
                Return mobjItems
            End Get
        End Property

        Public ReadOnly Property Groups As ListViewGroupCollection
            Get
                Return mobjGroups
            End Get
        End Property

        Public ReadOnly Property SelectedItems As SelectedListViewItemCollection
            Get
                Return New SelectedListViewItemCollection(NativeList.SelectedItems.Cast(Of SWF.ListViewItem)())
            End Get
        End Property

        Public ReadOnly Property CheckedItems As SelectedListViewItemCollection
            Get
                Return New SelectedListViewItemCollection(NativeList.CheckedItems.Cast(Of SWF.ListViewItem)())
            End Get
        End Property

        ''' <summary>The first selected item (Visual WebGUI).</summary>
        Public ReadOnly Property SelectedItem As ListViewItem
            Get
                Return If(NativeList.SelectedItems.Count = 0, Nothing, ListViewItem.FromNative(NativeList.SelectedItems(0)))
            End Get
        End Property

        ''' <summary>The index of the first selected item, or -1 (Visual WebGUI).</summary>
        Public Property SelectedIndex As Integer
            Get
                Return If(NativeList.SelectedIndices.Count = 0, -1, NativeList.SelectedIndices(0))
            End Get
            Set(value As Integer)
                NativeList.SelectedIndices.Clear()
                If value >= 0 Then NativeList.SelectedIndices.Add(value)
            End Set
        End Property

        ''' <summary>Orders the items with a comparer of Gizmox list items.</summary>
        Public Property ListViewItemSorter As IComparer
            Get
                Return mobjSorter
            End Get
            Set(value As IComparer)
                mobjSorter = value
                Sort()
            End Set
        End Property

        ''' <summary>Puts the items in the sorter's order (whether or not the list is on screen yet).</summary>
        Public Sub Sort()
            If mobjSorter Is Nothing Then Return
            Dim colItems = mobjItems.Cast(Of ListViewItem)().ToList()
            Dim arrSorted = colItems.OrderBy(Function(i) i, Comparer(Of ListViewItem).Create(Function(x, y) mobjSorter.Compare(x, y))).ToArray()
            NativeList.BeginUpdate()
            NativeList.Items.Clear()
            NativeList.Items.AddRange(arrSorted.Select(Function(i) i.Native).ToArray())
            NativeList.EndUpdate()
        End Sub

        Public Property View As View
            Get
                Return CType(NativeList.View, View)
            End Get
            Set(value As View)
                NativeList.View = CType(value, SWF.View)
            End Set
        End Property

        Public Property GridLines As Boolean
            Get
                Return NativeList.GridLines
            End Get
            Set(value As Boolean)
                NativeList.GridLines = value
            End Set
        End Property

        Public Property AllowColumnReorder As Boolean
            Get
                Return NativeList.AllowColumnReorder
            End Get
            Set(value As Boolean)
                NativeList.AllowColumnReorder = value
            End Set
        End Property

        Public Property ShowItemToolTips As Boolean
            Get
                Return NativeList.ShowItemToolTips
            End Get
            Set(value As Boolean)
                NativeList.ShowItemToolTips = value
            End Set
        End Property

        Public Property MultiSelect As Boolean
            Get
                Return NativeList.MultiSelect
            End Get
            Set(value As Boolean)
                NativeList.MultiSelect = value
            End Set
        End Property

        Public Property CheckBoxes As Boolean
            Get
                Return NativeList.CheckBoxes
            End Get
            Set(value As Boolean)
                NativeList.CheckBoxes = value
            End Set
        End Property

        Public Property HideSelection As Boolean
            Get
                Return NativeList.HideSelection
            End Get
            Set(value As Boolean)
                NativeList.HideSelection = value
            End Set
        End Property

        Public Property FullRowSelect As Boolean
            Get
                Return NativeList.FullRowSelect
            End Get
            Set(value As Boolean)
                NativeList.FullRowSelect = value
            End Set
        End Property

        Public Property Scrollable As Boolean
            Get
                Return NativeList.Scrollable
            End Get
            Set(value As Boolean)
                NativeList.Scrollable = value
            End Set
        End Property

        Public Property HeaderStyle As ColumnHeaderStyle
            Get
                Return CType(NativeList.HeaderStyle, ColumnHeaderStyle)
            End Get
            Set(value As ColumnHeaderStyle)
                NativeList.HeaderStyle = CType(value, SWF.ColumnHeaderStyle)
            End Set
        End Property

        ''' <summary>How the columns size themselves to their content (Visual WebGUI).</summary>
        Public Property ColumnResizeStyle As ColumnHeaderAutoResizeStyle
            Get
                Return menmResizeStyle
            End Get
            Set(value As ColumnHeaderAutoResizeStyle)
                menmResizeStyle = value
                If value <> ColumnHeaderAutoResizeStyle.None Then NativeList.AutoResizeColumns(CType(value, SWF.ColumnHeaderAutoResizeStyle))
            End Set
        End Property
        Private menmResizeStyle As ColumnHeaderAutoResizeStyle

        ''' <summary>The rows a browser page shows, and whether the list pages them itself (Visual WebGUI).</summary>
        Public Property ItemsPerPage As Integer
        Public Property UseInternalPaging As Boolean
        ''' <summary>Whether the columns come from the data source's fields (Visual WebGUI).</summary>
        Public Property AutoGenerateColumns As Boolean = True

        ''' <summary>A list, table or binding source the items are filled from, one a row (Visual WebGUI).</summary>
        Public Property DataSource As Object
            Get
                Return mobjDataSource
            End Get
            Set(value As Object)
                Dim objOld = TryCast(mobjDataSource, IBindingList)
                If objOld IsNot Nothing Then RemoveHandler objOld.ListChanged, AddressOf DataSource_ListChanged
                mobjDataSource = value
                Dim objNew = TryCast(SWF.ListBindingHelper.GetList(value, mstrDataMember), IBindingList)
                If objNew IsNot Nothing Then AddHandler objNew.ListChanged, AddressOf DataSource_ListChanged
                FillFromDataSource()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mstrDataMember
            End Get
            Set(value As String)
                mstrDataMember = If(value, "")
                If mobjDataSource IsNot Nothing Then FillFromDataSource()
            End Set
        End Property

        Private Sub DataSource_ListChanged(sender As Object, e As ListChangedEventArgs)
            FillFromDataSource()
        End Sub

        Private Sub FillFromDataSource()
            NativeList.BeginUpdate()
            Try
                NativeList.Items.Clear()
                If mobjDataSource Is Nothing Then Return
                Dim colRows = TryCast(SWF.ListBindingHelper.GetList(mobjDataSource, mstrDataMember), IEnumerable)
                Dim colFields = SWF.ListBindingHelper.GetListItemProperties(SWF.ListBindingHelper.GetList(mobjDataSource, mstrDataMember))
                ' A list of plain objects (List(Of Object)) shows the fields of the rows it holds.
                If colFields.Count = 0 AndAlso colRows IsNot Nothing Then
                    Dim objFirst = colRows.Cast(Of Object)().FirstOrDefault()
                    If objFirst IsNot Nothing Then colFields = TypeDescriptor.GetProperties(objFirst)
                End If
                If AutoGenerateColumns Then
                    mobjColumns.Clear()
                    For Each objField As PropertyDescriptor In colFields
                        mobjColumns.Add(New ColumnHeader(objField.DisplayName) With {.Name = objField.Name, .Width = 100})
                    Next
                End If
                If colRows Is Nothing Then Return
                Dim intRow = 0
                For Each objRow In colRows
                    Dim arrTexts = mobjColumns.Cast(Of ColumnHeader)().Select(Function(c)
                                                                                   Dim objField = colFields.Find(c.Name, True)
                                                                                   Dim objValue = If(objField Is Nothing, Nothing, objField.GetValue(objRow))
                                                                                   Return If(objValue Is Nothing OrElse objValue Is DBNull.Value, "", objValue.ToString())
                                                                               End Function).ToArray()
                    Dim objItem As New ListViewItem(If(arrTexts.Length = 0, New String() {""}, arrTexts)) With {.DataItemIndex = intRow, .Tag = objRow}
                    mobjItems.Add(objItem)
                    intRow += 1
                Next
            Finally
                NativeList.EndUpdate()
            End Try
        End Sub

        Public Class ColumnHeaderCollection
            Inherits BaseCollection
            Private ReadOnly mobjOwner As ListView

            Friend Sub New(owner As ListView)
                mobjOwner = owner
            End Sub

            Protected Overrides Function GetItems() As IList
                Return mobjOwner.NativeList.Columns.Cast(Of SWF.ColumnHeader)().Select(Function(c) DirectCast(c.Tag, ColumnHeader)).ToList()
            End Function

            Public Function Add(value As ColumnHeader) As Integer
                Return mobjOwner.NativeList.Columns.Add(value.Native)
            End Function

            Public Function Add(text As String, width As Integer) As ColumnHeader
                Dim objColumn As New ColumnHeader(text) With {.Width = width}
                Add(objColumn)
                Return objColumn
            End Function

            Public Function Add(key As String, text As String, width As Integer) As ColumnHeader
                Dim objColumn As New ColumnHeader(text) With {.Name = key, .Width = width}
                Add(objColumn)
                Return objColumn
            End Function

            Public Sub AddRange(values As ColumnHeader())
                For Each objColumn In values
                    Add(objColumn)
                Next
            End Sub

            Public Sub Remove(column As ColumnHeader)
                mobjOwner.NativeList.Columns.Remove(column.Native)
            End Sub

            Public Sub Clear()
                mobjOwner.NativeList.Columns.Clear()
            End Sub

            Public Function IndexOf(value As ColumnHeader) As Integer
                Return mobjOwner.NativeList.Columns.IndexOf(value.Native)
            End Function

            Public Function ContainsKey(key As String) As Boolean
                Return mobjOwner.NativeList.Columns.ContainsKey(key)
            End Function

            Default Public ReadOnly Property Item(index As Integer) As ColumnHeader
                Get
                    Return DirectCast(mobjOwner.NativeList.Columns(index).Tag, ColumnHeader)
                End Get
            End Property

            Default Public ReadOnly Property Item(key As String) As ColumnHeader
                Get
                    Dim objNative = mobjOwner.NativeList.Columns(key)
                    Return If(objNative Is Nothing, Nothing, DirectCast(objNative.Tag, ColumnHeader))
                End Get
            End Property
        End Class

        Public Class ListViewItemCollection
            Inherits BaseCollection
            Private ReadOnly mobjOwner As ListView

            Friend Sub New(owner As ListView)
                mobjOwner = owner
            End Sub

            Protected Overrides Function GetItems() As IList
                Return mobjOwner.NativeList.Items.Cast(Of SWF.ListViewItem)().Select(Function(i) ListViewItem.FromNative(i)).ToList()
            End Function

            Public Function Add(text As String) As ListViewItem
                Return Add(New ListViewItem(text))
            End Function

            Public Function Add(value As ListViewItem) As ListViewItem
                mobjOwner.NativeList.Items.Add(value.Native)
                mobjOwner.FormatItem(value)
                Return value
            End Function

            Public Sub AddRange(items As ListViewItem())
                For Each objItem In items
                    Add(objItem)
                Next
            End Sub

            Public Function Insert(index As Integer, item As ListViewItem) As ListViewItem
                mobjOwner.NativeList.Items.Insert(index, item.Native)
                mobjOwner.FormatItem(item)
                Return item
            End Function

            Public Sub Remove(item As ListViewItem)
                mobjOwner.NativeList.Items.Remove(item.Native)
            End Sub

            Public Sub RemoveAt(index As Integer)
                mobjOwner.NativeList.Items.RemoveAt(index)
            End Sub

            Public Sub Clear()
                mobjOwner.NativeList.Items.Clear()
            End Sub

            Public Function Contains(item As ListViewItem) As Boolean
                Return mobjOwner.NativeList.Items.Contains(item.Native)
            End Function

            Public Function IndexOf(item As ListViewItem) As Integer
                Return mobjOwner.NativeList.Items.IndexOf(item.Native)
            End Function

            Default Public ReadOnly Property Item(index As Integer) As ListViewItem
                Get
                    Return ListViewItem.FromNative(mobjOwner.NativeList.Items(index))
                End Get
            End Property
        End Class

        Public Class SelectedListViewItemCollection
            Inherits BaseCollection
            Private ReadOnly mcolItems As List(Of ListViewItem)

            Friend Sub New(colNative As IEnumerable(Of SWF.ListViewItem))
                mcolItems = colNative.Select(Function(i) ListViewItem.FromNative(i)).ToList()
            End Sub

            Protected Overrides Function GetItems() As IList
                Return mcolItems
            End Function

            ''' <summary>The items as a list of their own (Visual WebGUI hands them so).</summary>
            Public Shared Widening Operator CType(items As SelectedListViewItemCollection) As ArrayList
                Return New ArrayList(items.mcolItems)
            End Operator

            Public Function Contains(item As ListViewItem) As Boolean
                Return mcolItems.Contains(item)
            End Function

            Default Public ReadOnly Property Item(index As Integer) As ListViewItem
                Get
                    Return mcolItems(index)
                End Get
            End Property
        End Class
    End Class

    Public Class ListViewGroupCollection
        Inherits BaseCollection
        Private ReadOnly mobjOwner As ListView

        Friend Sub New(owner As ListView)
            mobjOwner = owner
        End Sub

        Protected Overrides Function GetItems() As IList
            Return mobjOwner.NativeList.Groups.Cast(Of SWF.ListViewGroup)().Select(Function(g) DirectCast(g.Tag, ListViewGroup)).ToList()
        End Function

        Public Function Add(group As ListViewGroup) As Integer
            Return mobjOwner.NativeList.Groups.Add(group.Native)
        End Function

        Public Function Add(key As String, headerText As String) As ListViewGroup
            Dim objGroup As New ListViewGroup(key, headerText)
            Add(objGroup)
            Return objGroup
        End Function

        Public Sub Clear()
            mobjOwner.NativeList.Groups.Clear()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As ListViewGroup
            Get
                Return DirectCast(mobjOwner.NativeList.Groups(index).Tag, ListViewGroup)
            End Get
        End Property
    End Class

#End Region

#Region " TreeView "

    Public Class TreeNode
        Private ReadOnly mobjNative As SWF.TreeNode

        Public Sub New()
            Me.New(New SWF.TreeNode())
        End Sub

        Public Sub New(text As String)
            Me.New(New SWF.TreeNode(text))
        End Sub

        Private Sub New(objNative As SWF.TreeNode)
            mobjNative = objNative
            mobjNative.Tag = Me
        End Sub

        Friend ReadOnly Property Native As SWF.TreeNode
            Get
                Return mobjNative
            End Get
        End Property

        Friend Shared Function FromNative(objNative As SWF.TreeNode) As TreeNode
            Return If(objNative Is Nothing, Nothing, DirectCast(objNative.Tag, TreeNode))
        End Function

        Public ReadOnly Property Nodes As TreeNodeCollection
            Get
                Return New TreeNodeCollection(mobjNative.Nodes)
            End Get
        End Property

        Public Property Text As String
            Get
                Return mobjNative.Text
            End Get
            Set(value As String)
                mobjNative.Text = value
            End Set
        End Property

        Public Property Name As String
            Get
                Return mobjNative.Name
            End Get
            Set(value As String)
                mobjNative.Name = value
            End Set
        End Property

        Public Property Tag As Object

        Public ReadOnly Property Parent As TreeNode
            Get
                Return FromNative(mobjNative.Parent)
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return mobjNative.Index
            End Get
        End Property

        Public ReadOnly Property TreeView As TreeView
            Get
                Return If(mobjNative.TreeView Is Nothing, Nothing, DirectCast(Control.FromNative(mobjNative.TreeView), TreeView))
            End Get
        End Property

        Public Property Checked As Boolean
            Get
                Return mobjNative.Checked
            End Get
            Set(value As Boolean)
                mobjNative.Checked = value
            End Set
        End Property

        Public ReadOnly Property IsExpanded As Boolean
            Get
                Return mobjNative.IsExpanded
            End Get
        End Property

        Public ReadOnly Property IsSelected As Boolean
            Get
                Return mobjNative.TreeView IsNot Nothing AndAlso mobjNative.TreeView.SelectedNode Is mobjNative
            End Get
        End Property

        Public Sub Expand()
            mobjNative.Expand()
        End Sub

        Public Sub Collapse()
            mobjNative.Collapse()
        End Sub

        Public Property ImageIndex As Integer
            Get
                Return mobjNative.ImageIndex
            End Get
            Set(value As Integer)
                mobjNative.ImageIndex = value
            End Set
        End Property

        Public Property SelectedImageIndex As Integer
            Get
                Return mobjNative.SelectedImageIndex
            End Get
            Set(value As Integer)
                mobjNative.SelectedImageIndex = value
            End Set
        End Property

        Public Property ImageKey As String
            Get
                Return mobjNative.ImageKey
            End Get
            Set(value As String)
                mobjNative.ImageKey = value
            End Set
        End Property

        Public Property SelectedImageKey As String
            Get
                Return mobjNative.SelectedImageKey
            End Get
            Set(value As String)
                mobjNative.SelectedImageKey = value
            End Set
        End Property

        Public Property ToolTipText As String
            Get
                Return mobjNative.ToolTipText
            End Get
            Set(value As String)
                mobjNative.ToolTipText = value
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return mobjNative.ForeColor
            End Get
            Set(value As Color)
                mobjNative.ForeColor = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return mobjNative.BackColor
            End Get
            Set(value As Color)
                mobjNative.BackColor = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return "TreeNode: " & Text
        End Function
    End Class

    Public Class TreeNodeCollection
        Inherits BaseCollection
        Private ReadOnly mobjNative As SWF.TreeNodeCollection

        Friend Sub New(objNative As SWF.TreeNodeCollection)
            mobjNative = objNative
        End Sub

        Protected Overrides Function GetItems() As IList
            Return mobjNative.Cast(Of SWF.TreeNode)().Select(Function(n) TreeNode.FromNative(n)).ToList()
        End Function

        Public Function Add(text As String) As TreeNode
            Return Add(New TreeNode(text))
        End Function

        Public Function Add(key As String, text As String) As TreeNode
            Dim objNode As New TreeNode(text) With {.Name = key}
            Return Add(objNode)
        End Function

        Public Function Add(node As TreeNode) As TreeNode
            mobjNative.Add(node.Native)
            Return node
        End Function

        Public Sub AddRange(nodes As TreeNode())
            For Each objNode In nodes
                Add(objNode)
            Next
        End Sub

        Public Sub Insert(index As Integer, node As TreeNode)
            mobjNative.Insert(index, node.Native)
        End Sub

        Public Sub Remove(node As TreeNode)
            mobjNative.Remove(node.Native)
        End Sub

        Public Sub Clear()
            mobjNative.Clear()
        End Sub

        Public Function ContainsKey(key As String) As Boolean
            Return mobjNative.ContainsKey(key)
        End Function

        Public Function IndexOf(node As TreeNode) As Integer
            Return mobjNative.IndexOf(node.Native)
        End Function

        Default Public ReadOnly Property Item(index As Integer) As TreeNode
            Get
                Return TreeNode.FromNative(mobjNative(index))
            End Get
        End Property

        Default Public ReadOnly Property Item(key As String) As TreeNode
            Get
                Return TreeNode.FromNative(mobjNative(key))
            End Get
        End Property
    End Class

    Public Class TreeView
        Inherits LeafControl
        Private mobjImageList As ImageList

        Public Event AfterSelect As TreeViewEventHandler
        Public Event AfterCheck As TreeViewEventHandler
        Public Event AfterExpand As TreeViewEventHandler
        Public Event NodeMouseClick As TreeNodeMouseClickEventHandler
        Public Event NodeMouseDoubleClick As TreeNodeMouseClickEventHandler

        Public Sub New()
            MyBase.New(New SWF.TreeView())
            AddHandler NativeTree.AfterSelect, Sub(s, e) RaiseEvent AfterSelect(Me, New TreeViewEventArgs(TreeNode.FromNative(e.Node)))
            AddHandler NativeTree.AfterCheck, Sub(s, e) RaiseEvent AfterCheck(Me, New TreeViewEventArgs(TreeNode.FromNative(e.Node)))
            AddHandler NativeTree.AfterExpand, Sub(s, e) RaiseEvent AfterExpand(Me, New TreeViewEventArgs(TreeNode.FromNative(e.Node)))
            AddHandler NativeTree.NodeMouseClick, Sub(s, e) RaiseEvent NodeMouseClick(Me, New TreeNodeMouseClickEventArgs(TreeNode.FromNative(e.Node), CType(e.Button, MouseButtons), e.Clicks, e.X, e.Y))
            AddHandler NativeTree.NodeMouseDoubleClick, Sub(s, e) RaiseEvent NodeMouseDoubleClick(Me, New TreeNodeMouseClickEventArgs(TreeNode.FromNative(e.Node), CType(e.Button, MouseButtons), e.Clicks, e.X, e.Y))
        End Sub

        Private ReadOnly Property NativeTree As SWF.TreeView
            Get
                Return DirectCast(Native, SWF.TreeView)
            End Get
        End Property

        Public ReadOnly Property Nodes As TreeNodeCollection
            Get
                Return New TreeNodeCollection(NativeTree.Nodes)
            End Get
        End Property

        Public Property SelectedNode As TreeNode
            Get
                Return TreeNode.FromNative(NativeTree.SelectedNode)
            End Get
            Set(value As TreeNode)
                NativeTree.SelectedNode = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public Property ImageList As ImageList
            Get
                Return mobjImageList
            End Get
            Set(value As ImageList)
                mobjImageList = value
                NativeTree.ImageList = If(value Is Nothing, Nothing, value.Native)
            End Set
        End Property

        Public Property ShowLines As Boolean
            Get
                Return NativeTree.ShowLines
            End Get
            Set(value As Boolean)
                NativeTree.ShowLines = value
            End Set
        End Property

        Public Property ShowPlusMinus As Boolean
            Get
                Return NativeTree.ShowPlusMinus
            End Get
            Set(value As Boolean)
                NativeTree.ShowPlusMinus = value
            End Set
        End Property

        Public Property CheckBoxes As Boolean
            Get
                Return NativeTree.CheckBoxes
            End Get
            Set(value As Boolean)
                NativeTree.CheckBoxes = value
            End Set
        End Property

        Public Sub ExpandAll()
            NativeTree.ExpandAll()
        End Sub

        Public Sub CollapseAll()
            NativeTree.CollapseAll()
        End Sub
    End Class

#End Region

#Region " TabControl "

    Public Class TabPage
        Inherits Panel
        Private ReadOnly mobjPage As New SWF.TabPage()

        Public Sub New()
            MyBase.Dock = SWF.DockStyle.Fill
            mobjPage.Tag = Me
            mobjPage.Controls.Add(Me)
        End Sub

        Public Sub New(text As String)
            Me.New()
            Me.Text = text
        End Sub

        ''' <summary>The native page of the native tab control that shows this page.</summary>
        Friend ReadOnly Property NativePage As SWF.TabPage
            Get
                Return mobjPage
            End Get
        End Property

        Public Overrides Property Text As String
            Get
                Return mobjPage.Text
            End Get
            Set(value As String)
                mobjPage.Text = value
                MyBase.Text = value
            End Set
        End Property

        ''' <summary>The picture on the page's tab (Visual WebGUI); native tabs show none without an image list.</summary>
        Public Property Image As Common.Resources.ResourceHandle
    End Class

    Public Class TabControl
        Inherits LeafControl
        Private ReadOnly mobjTabPages As TabPageCollection

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            MyBase.New(New SWF.TabControl())
            mobjTabPages = New TabPageCollection(Me)
            AddHandler NativeTabs.SelectedIndexChanged, Sub(s, e) OnSelectedIndexChanged(e)
        End Sub

        Friend ReadOnly Property NativeTabs As SWF.TabControl
            Get
                Return DirectCast(Native, SWF.TabControl)
            End Get
        End Property

        Protected Overridable Sub OnSelectedIndexChanged(e As EventArgs)
            RaiseEvent SelectedIndexChanged(Me, e)
        End Sub

        Friend Overrides Function GetChildren() As List(Of Control)
            Return NativeTabs.TabPages.Cast(Of SWF.TabPage)().Select(Function(p) DirectCast(p.Tag, Control)).ToList()
        End Function

        Friend Overrides Sub AddChild(objChild As Control)
            Dim objPage = TryCast(objChild, TabPage)
            If objPage Is Nothing Then Throw New ArgumentException("A tab control holds tab pages only.")
            NativeTabs.TabPages.Add(objPage.NativePage)
        End Sub

        Friend Overrides Sub RemoveChild(objChild As Control)
            NativeTabs.TabPages.Remove(DirectCast(objChild, TabPage).NativePage)
        End Sub

        Friend Overrides Sub SetChildIndex(objChild As Control, intIndex As Integer)
            Dim objPage = DirectCast(objChild, TabPage).NativePage
            NativeTabs.TabPages.Remove(objPage)
            NativeTabs.TabPages.Insert(Math.Min(intIndex, NativeTabs.TabPages.Count), objPage)
        End Sub

        Public ReadOnly Property TabPages As TabPageCollection
            Get
                Return mobjTabPages
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return NativeTabs.SelectedIndex
            End Get
            Set(value As Integer)
                NativeTabs.SelectedIndex = value
            End Set
        End Property

        Public Property SelectedTab As TabPage
            Get
                Return If(NativeTabs.SelectedTab Is Nothing, Nothing, DirectCast(NativeTabs.SelectedTab.Tag, TabPage))
            End Get
            Set(value As TabPage)
                NativeTabs.SelectedTab = If(value Is Nothing, Nothing, value.NativePage)
            End Set
        End Property

        ''' <summary>The selected page (Visual WebGUI's name for SelectedTab).</summary>
        Public Property SelectedItem As TabPage
            Get
                Return SelectedTab
            End Get
            Set(value As TabPage)
                SelectedTab = value
            End Set
        End Property

        Public Property Alignment As TabAlignment
            Get
                Return CType(NativeTabs.Alignment, TabAlignment)
            End Get
            Set(value As TabAlignment)
                NativeTabs.Alignment = CType(value, SWF.TabAlignment)
            End Set
        End Property

        Public Class TabPageCollection
            Inherits BaseCollection
            Private ReadOnly mobjOwner As TabControl

            Friend Sub New(owner As TabControl)
                mobjOwner = owner
            End Sub

            Protected Overrides Function GetItems() As IList
                Return mobjOwner.GetChildren()
            End Function

            Public Sub Add(value As TabPage)
                mobjOwner.Controls.Add(value)
            End Sub

            Public Sub Add(text As String)
                Add(New TabPage(text))
            End Sub

            Public Sub AddRange(pages As TabPage())
                For Each objPage In pages
                    Add(objPage)
                Next
            End Sub

            Public Sub Insert(index As Integer, page As TabPage)
                mobjOwner.Controls.Insert(index, page)
            End Sub

            Public Sub Remove(value As TabPage)
                mobjOwner.Controls.Remove(value)
            End Sub

            Public Sub RemoveAt(index As Integer)
                mobjOwner.Controls.RemoveAt(index)
            End Sub

            Public Sub Clear()
                mobjOwner.Controls.Clear()
            End Sub

            Public Function Contains(page As TabPage) As Boolean
                Return mobjOwner.Controls.Contains(page)
            End Function

            Public Function IndexOf(page As TabPage) As Integer
                Return mobjOwner.Controls.IndexOf(page)
            End Function

            Default Public ReadOnly Property Item(index As Integer) As TabPage
                Get
                    Return DirectCast(mobjOwner.Controls(index), TabPage)
                End Get
            End Property

            Default Public ReadOnly Property Item(key As String) As TabPage
                Get
                    Return DirectCast(mobjOwner.Controls(key), TabPage)
                End Get
            End Property
        End Class
    End Class

    ''' <summary>Tabs shown as a navigation bar (Visual WebGUI); a tab control on the desktop.</summary>
    Public Class NavigationTabs
        Inherits TabControl
    End Class

    Public Class NavigationTab
        Inherits TabPage
    End Class

#End Region

End Namespace
