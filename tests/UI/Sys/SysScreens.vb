Imports Gizmox.WebGUI.Forms
Imports velvatix.UI
Imports SWF = System.Windows.Forms
Imports velvatix.UsrMan

Namespace UI.Sys
    ''' <summary>
    ''' What the system screens' tests share: their entity; boxes ticked, grid cells edited and
    ''' confirmations answered as the user does; password rules, the entity and users made ready.
    ''' </summary>
    Friend NotInheritable Class SysScreens
        Public Const Entity As String = "USY"

        Private Sub New()
        End Sub

        Public Shared Sub Tick(part As Control, box As String, value As Boolean)
            Dim check = DialogAnswer.Find(Of CheckBox)(part, box)
            Assert.NotNull(check)
            check.Checked = value
            For Each b As Binding In check.DataBindings
                b.WriteValue()
            Next
        End Sub

        ''' <summary>The grid's row whose bound item the test picks, made the current row as the user's click does.</summary>
        Public Shared Function PickRow(part As Control, grid As String, which As Func(Of Object, Boolean)) As DataGridViewRow
            Dim view = DialogAnswer.Find(Of DataGridView)(part, grid)
            Dim row = view.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.DataBoundItem IsNot Nothing AndAlso which(r.DataBoundItem))
            view.CurrentCell = row.Cells(0)
            Return row
        End Function

        ''' <summary>Types a value into a cell of the row the test picks and leaves the row, which commits its edit.</summary>
        Public Shared Sub EditCell(part As Control, grid As String, which As Func(Of Object, Boolean), column As String, value As Object)
            Dim row = PickRow(part, grid, which)
            row.Cells(column).Value = value
            Dim view = DialogAnswer.Find(Of DataGridView)(part, grid)
            view.EndEdit()
            Dim source = TryCast(view.DataSource, BindingSource)
            If source IsNot Nothing Then source.EndEdit()
        End Sub

        ''' <summary>
        ''' Answers with OK the confirmation the part left open (ConfirmDialog.Confirm1 shows it
        ''' without waiting), as the user's click does; its closing hands the answer to the part.
        ''' </summary>
        Public Shared Sub ConfirmOpen()
            Dim dialog = SWF.Application.OpenForms.Cast(Of SWF.Form)().SelectMany(Function(w) w.Controls.OfType(Of ConfirmDialog)()).Last()
            DialogAnswer.Find(Of Button)(dialog, "btnOK").PerformClick()
            SWF.Application.DoEvents()
        End Sub

        ''' <summary>The native controls of that type in a native window (the file dialogs of the stand-in are native).</summary>
        Public Shared Function NativeAll(Of T As SWF.Control)(c As SWF.Control) As List(Of T)
            Dim l As New List(Of T)
            For Each child As SWF.Control In c.Controls
                If TypeOf child Is T Then l.Add(DirectCast(child, T))
                l.AddRange(NativeAll(Of T)(child))
            Next
            Return l
        End Function

        ''' <summary>
        ''' Answers with OK the next confirmation the part waits for (ConfirmDialog.Confirm, shown
        ''' modally), leaving alone any other one still open or closing; thenAnother answers with OK
        ''' the one its closing asks next as well.
        ''' </summary>
        Public Shared Sub ConfirmNextModal(Optional thenAnother As Boolean = False)
            Dim handler As EventHandler = Nothing
            handler = Sub(s, e)
                          For Each window In SWF.Application.OpenForms.Cast(Of SWF.Form)().ToList()
                              Dim dialog = window.Controls.OfType(Of ConfirmDialog)().FirstOrDefault()
                              If dialog Is Nothing OrElse Not window.Visible OrElse Not window.Modal Then Continue For
                              RemoveHandler SWF.Application.Idle, handler
                              If thenAnother Then DialogAnswer.Next(Of ConfirmDialog)(Sub(d) DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick(), onlyNew:=True)
                              DialogAnswer.Find(Of Button)(dialog, "btnOK").PerformClick()
                              Return
                          Next
                      End Sub
            AddHandler SWF.Application.Idle, handler
        End Sub

        ''' <summary>Password rules that any password keeps.</summary>
        Public Shared Sub LooseRules()
            Dim rules = PasswordRules.GetPasswordRules
            rules.MinimumPasswordLength = 0
            rules.MustHaveNumber = False
            rules.MustHaveUpperCaseLetter = False
            rules.MustHaveLowerCaseLetter = False
            rules.MustHaveSpecialSymbol = False
            rules.DonotUseOldPassword = False
            rules.Save()
        End Sub

        ''' <summary>The tests' entity as a defined business entity (DB).</summary>
        Public Shared Sub DefineEntity()
            If Not velvatix.BO.PS.DB.KeyDuplicated(Entity) Then velvatix.BO.PS.DB.NewDB(Entity).Save()
            velvatix.BO.PS.DBInfoList.InvalidateCache()
        End Sub

        Public Shared Sub MakeUser(user As String, group As String, password As String)
            If Not OG.KeyDuplicated(group) Then
                Dim g = OG.NewOG(group)
                g.RoleName = "Group " & group
                g.Save()
            End If
            Dim item = If(OD.KeyDuplicated(user), OD.GetOD(user), OD.NewOD(user))
            item.RoleId = group
            item = item.Save()
            item.ResetPassword(password)
            Permission.InvalidateCache()
        End Sub
    End Class
End Namespace
