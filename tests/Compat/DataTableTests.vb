Imports Gizmox.WebGUI.VisualBasic.Compatibility.VB6.Extensions

Namespace Compat
    ''' <summary>
    ''' A DataTable used as a VB6 recordset (003 DataTableExtension): a cursor that moves through
    ''' the rows, or through the sorted and filtered view, and the errors VB6 code expects.
    ''' </summary>
    Public Class DataTableTests
        Private Shared Function Staff() As DataTable
            Dim table As New DataTable()
            table.Columns.Add("Code", GetType(Integer))
            table.Columns.Add("Name", GetType(String))
            table.Rows.Add(30, "Cuong")
            table.Rows.Add(10, "Anh")
            table.Rows.Add(20, "Binh")
            Return table
        End Function

        <Fact>
        Public Sub WalksTheRowsAsARecordset()
            Dim rs = Staff()
            Dim names As New List(Of String)
            rs.MoveFirst()
            Do While Not rs.EOF
                names.Add(CStr(rs.CurrentRow()("Name")))
                rs.MoveNext()
            Loop
            Assert.Equal({"Cuong", "Anh", "Binh"}, names)

            rs.Sort("Name")
            Assert.Equal("Anh", rs.CurrentRow()("Name"))
            rs.MoveLast()
            Assert.Equal("Cuong", rs.CurrentRow()("Name"))
            rs.MovePrevious()
            Assert.Equal(2, rs.Bookmark())
        End Sub

        <Fact>
        Public Sub FindAndFilterMoveTheCursor()
            Dim rs = Staff()
            rs.MoveFirst()
            rs.Find("Code = 20")
            Assert.Equal("Binh", rs.CurrentRow()("Name"))
            rs.Find("Code = 10")
            Assert.True(rs.EOF, "Find searches forward from the current row only")

            rs.Filter("Code >= 20")
            Assert.Equal(2, rs.RecordCount())
            Assert.Equal("Cuong", rs.CurrentRow()("Name"))
            Assert.IsType(Of DataView)(rs.DataSource())
        End Sub

        <Fact>
        Public Sub AddNewAndDeleteChangeTheRows()
            Dim rs = Staff()
            rs.AddNew()
            rs.CurrentRow()("Code") = 40
            Assert.Equal(4, rs.RecordCount())
            Assert.Equal(4, rs.AbsolutePosition())

            rs.Delete()
            Assert.Equal(3, rs.RecordCount())
            Assert.Throws(Of Exception)(Function() rs.Bookmark())
            Assert.Equal(0, rs.Update())
        End Sub

        <Fact>
        Public Sub SortedAndFilteredViewsMoveAndDeleteTheirOwnRows()
            Dim rs = Staff()
            rs.Filter("Code <= 20")
            rs.MoveLast()
            Assert.False(rs.EOF)
            Assert.Equal("Binh", rs.CurrentRow()("Name"))

            rs.Filter("")
            rs.Sort("Name")
            rs.MoveFirst()
            rs.Delete()
            Assert.Equal({"Cuong", "Binh"}, rs.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Name"))))
        End Sub

        <Fact>
        Public Sub MovesPastTheEndsAndBadBookmarksFail()
            Dim rs = Staff()
            rs.MoveLast()
            rs.MoveNext()
            Assert.True(rs.EOF)
            Assert.Throws(Of Exception)(Sub() rs.MoveNext())
            Assert.Throws(Of Exception)(Function() rs.CurrentRow())
            Assert.Throws(Of Exception)(Sub() rs.Bookmark(4))
            rs.MoveFirst()
            Assert.Throws(Of Exception)(Sub() rs.Find("Code = = 1"))
            Dim empty As New DataTable()
            Assert.Throws(Of Exception)(Sub() empty.MoveFirst())
        End Sub
    End Class
End Namespace
