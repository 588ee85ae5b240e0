Imports System.ComponentModel
Imports Gizmox.WebGUI.VisualBasic.Compatibility.Data.VB6

Namespace Compat
    ''' <summary>
    ''' RSWrapper (004): a recordset copied into a bindable list whose items' properties are the
    ''' recordset's fields; the recordset is left on the record it was on.
    ''' </summary>
    Public Class RSWrapperTests
        <Fact>
        Public Sub CopiesTheRecordsAndKeepsThePosition()
            Dim rs As New ADODB.Recordset()
            rs.Fields.Append("Code", GetType(Integer))
            rs.Fields.Append("Name", GetType(String))
            rs.AddNew(New Object() {"Code", "Name"}, New Object() {10, "Anh"})
            rs.AddNew(New Object() {"Code", "Name"}, New Object() {20, "Binh"})
            rs.AddNew(New Object() {"Code", "Name"}, New Object() {30, "Cuong"})
            rs.MoveFirst()
            rs.MoveNext()

            Dim wrapper = RSWrapper.GetWrapper(rs)

            Assert.Equal(3, wrapper.Count)
            Assert.Equal("Cuong", RSWrapper.GetValue(wrapper(2), "Name"))
            Assert.Equal(10, wrapper(0).GetValue("Code"))
            Assert.Null(RSWrapper.GetValue("not a record", "Name"))
            Dim fields = DirectCast(wrapper, ITypedList).GetItemProperties(Nothing)
            Assert.Equal({"Code", "Name"}, fields.Cast(Of PropertyDescriptor)().Select(Function(p) p.Name))
            Assert.Equal("Binh", fields("Name").GetValue(wrapper(1)))
            Assert.Equal("Binh", rs.Fields("Name").Value)
            Assert.Null(RSWrapper.GetWrapper(Nothing))
        End Sub

        <Fact>
        Public Sub CopiesARecordsetLeftAtItsEnd()
            Dim rs As New ADODB.Recordset()
            rs.Fields.Append("Name", GetType(String))
            rs.AddNew(New Object() {"Name"}, New Object() {"Anh"})
            rs.AddNew(New Object() {"Name"}, New Object() {"Binh"})
            rs.MoveFirst()
            Do While Not rs.EOF
                rs.MoveNext()
            Loop

            Dim wrapper = RSWrapper.GetWrapper(rs)

            Assert.Equal(2, wrapper.Count)
            Assert.Equal("Binh", RSWrapper.GetValue(wrapper(1), "Name"))
            Assert.True(rs.EOF)
        End Sub
    End Class
End Namespace
