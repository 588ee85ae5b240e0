Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.VisualBasic.Compatibility.VB6.Extensions

Namespace Compat
    ''' <summary>
    ''' VB6 list habits on the Gizmox lists (003): AddItem, ItemData and NewIndex on combo and
    ''' list boxes, and sorting a list view by a column through ListViewColumnSorter.
    ''' </summary>
    Public Class ListControlTests
        <Fact>
        Public Sub ComboBoxKeepsItemDataByPosition()
            Dim cboStaff As New ComboBox()
            cboStaff.AddItem("Anh")
            Assert.Equal(0, cboStaff.ItemData(0))
            cboStaff.ItemData(cboStaff.GetNewIndex(), 10)
            cboStaff.AddItem("Binh")
            cboStaff.ItemData(cboStaff.GetNewIndex(), 20)
            Assert.Equal(1, cboStaff.GetNewIndex())
            Assert.Equal(20, cboStaff.ItemData(1))

            Dim cboSorted As New ComboBox() With {.Sorted = True}
            cboSorted.AddItem("Cuong")
            cboSorted.AddItem("Anh")
            Assert.Equal(0, cboSorted.GetNewIndex())
            cboSorted.ItemData(0, 10)
            Assert.Equal("Anh", cboSorted.Items(0))
            Assert.Equal(10, cboSorted.ItemData(0))
            cboSorted.ItemData(New Integer() {5, 6})
            Assert.Equal(6, cboSorted.ItemData(1))
        End Sub

        <Fact>
        Public Sub ComboBoxInsertKeepsItemDataWithItsItem()
            Dim cboStaff As New ComboBox()
            cboStaff.AddItem("Anh")
            cboStaff.ItemData(cboStaff.GetNewIndex(), 10)
            cboStaff.AddItem("Binh", 0)
            Assert.Equal(0, cboStaff.GetNewIndex())
            cboStaff.ItemData(cboStaff.GetNewIndex(), 20)
            Assert.Equal("Binh", cboStaff.Items(0))
            Assert.Equal(20, cboStaff.ItemData(0))
            Assert.Equal(10, cboStaff.ItemData(1))
        End Sub

        <Fact>
        Public Sub ListBoxKeepsItemDataAndSelection()
            Dim lstStaff As New ListBox() With {.SelectionMode = SelectionMode.MultiExtended, .Width = 250}
            lstStaff.Items.AddRange(New Object() {"Anh", "Binh", "Cuong"})
            lstStaff.ItemData(New Integer() {10, 20, 30})
            lstStaff.ItemData(lstStaff.GetNewIndex(), 35)
            Assert.Equal(35, lstStaff.ItemData(2))

            lstStaff.SetSelected(1, True)
            Assert.True(lstStaff.GetSelected(1))
            Assert.False(lstStaff.GetSelected(0))

            lstStaff.Columns(3)
            Assert.Equal(83, lstStaff.ColumnWidth)
            Assert.Equal(3, lstStaff.Columns())

            Assert.Throws(Of KeyNotFoundException)(Function() New ListBox().ItemData(0))
        End Sub

        <Fact>
        Public Sub ListViewSortsByTheChosenColumn()
            Dim lvwStaff As New ListView()
            lvwStaff.Columns.Add("Code", 50)
            lvwStaff.Columns.Add("Name", 100)
            lvwStaff.Items.Add(New ListViewItem({"1", "Cuong"}))
            lvwStaff.Items.Add(New ListViewItem({"2", "anh"}))
            lvwStaff.Items.Add(New ListViewItem({"3", "Binh"}))

            lvwStaff.SortKey(1)
            lvwStaff.SortOrder(SortOrder.Ascending)
            lvwStaff.Sorted(True)
            Assert.Equal({"2", "3", "1"}, lvwStaff.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))

            lvwStaff.SortOrder(SortOrder.Descending)
            Assert.Equal({"1", "3", "2"}, lvwStaff.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            Assert.IsType(Of ListViewColumnSorter)(lvwStaff.ListViewItemSorter)
        End Sub
    End Class
End Namespace
