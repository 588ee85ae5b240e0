Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.VisualBasic.Compatibility.VB6
Imports Gizmox.WebGUI.VisualBasic.Compatibility.VB6.Extensions

''' <summary>
''' The example of the VB6-compatibility library: three buttons in one control array share one
''' Click handler that tells them apart by their Index, and a list is filled by walking a
''' DataTable as a recordset (Sort, MoveFirst, EOF, CurrentRow, MoveNext) with each code kept
''' as the item's ItemData. The title shows the start's "cmd" argument (its arguments are
''' key=value pairs, as a query string's).
''' </summary>
Public Class DemoForm
    Inherits Form

    Private ReadOnly components As New Container()
    Private WithEvents cmdPick As New ButtonArray(components)
    Private WithEvents lstStaff As New ListBox() With {.Location = New Point(10, 70), .Size = New Size(300, 120)}
    Private ReadOnly lblPicked As New Label() With {.Location = New Point(10, 42), .Size = New Size(300, 20), .Text = "Click a button."}

    <STAThread()>
    Public Shared Sub Main(arrArgs As String())
        For Each strArg In arrArgs
            Dim arrPair = strArg.Split(New Char() {"="c}, 2)
            VWGContext.Current.Arguments(arrPair(0)) = arrPair(arrPair.Length - 1)
        Next
        Application.Run(New DemoForm())
    End Sub

    Public Sub New()
        CType(cmdPick, ISupportInitialize).BeginInit()
        For intIndex = 0 To 2
            Dim btnPick As New Button() With {.Text = "Button " & intIndex, .Location = New Point(10 + intIndex * 100, 10), .Size = New Size(90, 26)}
            Controls.Add(btnPick)
            cmdPick.SetIndex(btnPick, intIndex)
        Next
        CType(cmdPick, ISupportInitialize).EndInit()
        Controls.Add(lblPicked)
        Controls.Add(lstStaff)
        Text = "VB6 compatibility - cmd=" & VWGContext.Current.Arguments("cmd")
        Size = New Size(330, 210)
        FillStaff()
    End Sub

    Private Sub FillStaff()
        Dim rsStaff As New DataTable()
        rsStaff.Columns.Add("Code", GetType(Integer))
        rsStaff.Columns.Add("Name", GetType(String))
        rsStaff.Rows.Add(30, "Tran Van Cuong")
        rsStaff.Rows.Add(10, "Nguyen Thi Anh")
        rsStaff.Rows.Add(20, "Le Van Binh")
        rsStaff.Sort("Name")
        rsStaff.MoveFirst()
        Do While Not rsStaff.EOF
            lstStaff.Items.Add(rsStaff.CurrentRow()("Name"))
            lstStaff.ItemData(lstStaff.GetNewIndex(), CInt(rsStaff.CurrentRow()("Code")))
            rsStaff.MoveNext()
        Loop
    End Sub

    Private Sub cmdPick_Click(sender As Object, e As EventArgs) Handles cmdPick.Click
        lblPicked.Text = "Clicked button " & cmdPick.GetIndex(DirectCast(sender, Button))
    End Sub

    Private Sub lstStaff_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstStaff.SelectedIndexChanged
        lblPicked.Text = "Code " & lstStaff.ItemData(lstStaff.SelectedIndex)
    End Sub

End Class
