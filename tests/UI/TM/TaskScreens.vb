Imports System.Data.SqlClient
Imports velvatix.UI
Imports SWF = System.Windows.Forms

Namespace UI.TM
    ''' <summary>
    ''' The task, project, workflow and mail screens on entity UTM (PartScreens), with what their
    ''' tests share: the tables of a test cleared, a screen another one opened (through its host, in
    ''' a window of its own) found, the rows of a sheet read.
    ''' </summary>
    Public MustInherit Class TaskScreens
        Inherits PartScreens

        Friend Const Entity As String = "UTM"

        Protected Sub New()
            MyBase.New(Entity)
        End Sub

        Public Overrides Sub Dispose()
            MyBase.Dispose()
            For Each window As SWF.Form In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
                window.Close()
            Next
        End Sub

        ''' <summary>Empties the tables of the entity.</summary>
        Protected Shared Sub Clear(ParamArray tables As String())
            Using cn As New SqlConnection(velvatix.Helper.Database.LanletecConnection)
                cn.Open()
                For Each table In tables
                    Using cm As New SqlCommand(String.Format("DELETE FROM {0} WHERE DTB = @DTB", table), cn)
                        cm.Parameters.AddWithValue("@DTB", Entity)
                        cm.ExecuteNonQuery()
                    End Using
                Next
            End Using
        End Sub

        ''' <summary>The objects behind the rows of the sheet's grid (GridEX1).</summary>
        Protected Shared Function Rows(Of T)(part As Gizmox.WebGUI.Forms.Control) As List(Of T)
            Return DialogAnswer.Find(Of Gizmox.WebGUI.Forms.DataGridView)(part, "GridEX1").Rows.Cast(Of Gizmox.WebGUI.Forms.DataGridViewRow)() _
                .Select(Function(row) row.DataBoundItem).OfType(Of T)().ToList()
        End Function

        ''' <summary>Makes the row of the sheet's grid that shows the object current.</summary>
        Protected Shared Sub Current(part As Gizmox.WebGUI.Forms.Control, row As Integer)
            Dim grid = DialogAnswer.Find(Of Gizmox.WebGUI.Forms.DataGridView)(part, "GridEX1")
            grid.CurrentCell = grid.Rows(row).Cells(0)
        End Sub

        ''' <summary>Lets the windows the last command showed (a confirmation, an error) take their answers.</summary>
        Protected Shared Sub Settle()
            For i = 1 To 3
                SWF.Application.DoEvents()
            Next
        End Sub

        ''' <summary>
        ''' Answers the window of the type that the last command showed without waiting for it (a
        ''' confirmation or an error shown beside the screen), as the user does.
        ''' </summary>
        Protected Shared Sub AnswerShown(Of T As Gizmox.WebGUI.Forms.Form)(answer As Action(Of T))
            SWF.Application.DoEvents()
            Dim shown = SWF.Application.OpenForms.Cast(Of SWF.Form)().Reverse().Where(Function(w) w.Visible).
                SelectMany(Function(w) w.Controls.OfType(Of T)()).FirstOrDefault()
            Assert.NotNull(shown)
            answer(shown)
            SWF.Application.DoEvents()
        End Sub

        ''' <summary>The texts a window shows, its own and those of every control in it.</summary>
        Protected Shared Function TextOf(window As SWF.Control) As String
            Return window.Text & " " & String.Join(" ", window.Controls.Cast(Of SWF.Control)().Select(Function(c) TextOf(c)))
        End Function

        ''' <summary>Ticks the box and leaves it, so that its binding writes the value on.</summary>
        Protected Shared Sub Tick(part As Gizmox.WebGUI.Forms.Control, box As String)
            Dim field = DialogAnswer.Find(Of Gizmox.WebGUI.Forms.CheckBox)(part, box)
            field.Checked = True
            For Each b As Gizmox.WebGUI.Forms.Binding In field.DataBindings
                b.WriteValue()
            Next
        End Sub

        ''' <summary>Answers the next approval the screen asks with OK and these notes.</summary>
        Protected Shared Sub ApproveNext(notes As String)
            DialogAnswer.Next(Of ApprovalDlg)(
                Sub(d)
                    DialogAnswer.Find(Of Gizmox.WebGUI.Forms.TextBox)(d, "ReasonKryptonTextBox").Text = notes
                    DialogAnswer.Find(Of Gizmox.WebGUI.Forms.Button)(d, "btnOK").PerformClick()
                End Sub)
        End Sub
    End Class
End Namespace
