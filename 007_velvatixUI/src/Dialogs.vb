Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper

''' <summary>
''' The column dialogs of the grids' and lists' context menus: which columns show (ColumnDlg,
''' Dialogs.ListViewColumnOptions) and by which column a list is sorted
''' (Dialogs.ListViewSortingOptions). Each lists the columns by their captions and applies the
''' choice when closed with OK.
''' </summary>
Public Class ColumnDlg
    Inherits Form

    Protected ReadOnly ColumnList As New ListView With {.Dock = DockStyle.Fill, .CheckBoxes = True, .View = View.Details}
    Protected ReadOnly ButtonPanel As New Panel With {.Dock = DockStyle.Bottom, .Height = 34}
    Private ReadOnly _grid As DataGridView

    Public Sub New(grid As DataGridView)
        Me.New()
        _grid = grid
        For Each col As DataGridViewColumn In grid.Columns
            ColumnList.Items.Add(New ListViewItem(col.HeaderText) With {.Checked = col.Visible, .Tag = col})
        Next
    End Sub

    Protected Sub New()
        Text = SatResourceProxy.ResStr("Columns")
        Size = New Size(320, 420)
        StartPosition = FormStartPosition.CenterParent
        ColumnList.Columns.Add(SatResourceProxy.ResStr("Column"), 260)
        Dim btnOK As New Button With {.Text = SatResourceProxy.ResStr("OK"), .Dock = DockStyle.Right, .DialogResult = DialogResult.OK}
        Dim btnCancel As New Button With {.Text = SatResourceProxy.ResStr("Cancel"), .Dock = DockStyle.Right, .DialogResult = DialogResult.Cancel}
        ButtonPanel.Controls.Add(btnOK)
        ButtonPanel.Controls.Add(btnCancel)
        AcceptButton = btnOK
        CancelButton = btnCancel
        Controls.Add(ColumnList)
        Controls.Add(ButtonPanel)
        AddHandler FormClosing, Sub(s, e) If DialogResult = DialogResult.OK Then Apply()
    End Sub

    ''' <summary>Shows the ticked columns and hides the others.</summary>
    Protected Overridable Sub Apply()
        For Each item As ListViewItem In ColumnList.Items
            DirectCast(item.Tag, DataGridViewColumn).Visible = item.Checked
        Next
    End Sub
End Class

Namespace Dialogs

    Public Class ListViewColumnOptions
        Inherits ColumnDlg

        Public Sub New(list As ListView)
            For Each col As ColumnHeader In list.Columns
                ColumnList.Items.Add(New ListViewItem(col.Text) With {.Checked = col.Visible, .Tag = col})
            Next
        End Sub

        Protected Overrides Sub Apply()
            For Each item As ListViewItem In ColumnList.Items
                DirectCast(item.Tag, ColumnHeader).Visible = item.Checked
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Sorts the list by the column picked (ticked: descending); the list keeps the order.
    ''' </summary>
    Public Class ListViewSortingOptions
        Inherits ColumnDlg

        Private ReadOnly _list As ListView

        Public Sub New(list As ListView)
            _list = list
            Text = SatResourceProxy.ResStr("Sort")
            For Each col As ColumnHeader In list.Columns
                If col.Visible Then ColumnList.Items.Add(New ListViewItem(col.Text) With {.Checked = col.SortOrder = SortOrder.Descending, .Tag = col})
            Next
            ColumnList.CheckBoxes = True
            ColumnList.MultiSelect = False
        End Sub

        Protected Overrides Sub Apply()
            Dim picked As ListViewItem = ColumnList.SelectedItem
            If picked Is Nothing Then Return
            Dim col = DirectCast(picked.Tag, ColumnHeader)
            Dim descending As Boolean = picked.Checked
            col.SortOrder = If(descending, SortOrder.Descending, SortOrder.Ascending)
            _list.ListViewItemSorter = New Comparer(col.Index, descending)
        End Sub

        Private Class Comparer
            Implements IComparer
            Private ReadOnly _column As Integer, _descending As Boolean

            Public Sub New(column As Integer, descending As Boolean)
                _column = column
                _descending = descending
            End Sub

            Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
                Dim result = String.Compare(DirectCast(x, ListViewItem).SubItems(_column).Text, DirectCast(y, ListViewItem).SubItems(_column).Text, StringComparison.CurrentCultureIgnoreCase)
                Return If(_descending, -result, result)
            End Function
        End Class
    End Class

End Namespace
