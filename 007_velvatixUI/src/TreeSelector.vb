' Shows a modal, checkbox tree of fields for a table code and writes the chosen field's code into
' the target control. SelectField rejects a missing or disabled target, fills the tree, attaches
' the target's dialog-closing handler and shows the form. Enter, double-click, checking a node and
' OK each select only when the node's Field type is not "S". RouteCmd then stores the node's Tag,
' which GetSelectedField returns, and closes with OK. Escape and Cancel close with Cancel.
Imports velvatix.Helper
Imports velvatix.BO.SQLBuilder

Public Class TreeSelector
    Inherits Gizmox.WebGUI.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Function GetSelectedField() As Field
        ' Returns Nothing until RouteCmd stores a selection. DirectCast throws if a non-Field tag
        ' was stored.
        Return DirectCast(Me.Tag, Field)
    End Function

    Private _tableCode As String = String.Empty
    Private _prompt As String = String.Empty
    Public oldValue As String = String.Empty
    Public Shared Sub SelectField(ByVal DlgId As String, ByVal TargetControl As Gizmox.WebGUI.Forms.Control, ByVal tableCode As String, Optional ByVal prompt As String = "")
        If TargetControl Is Nothing Then Exit Sub
        If Not TargetControl.Enabled Then Exit Sub

        ' The form is disposed once ShowDialog returns, so the closing handler attached below is
        ' where the dialog can still be read through its sender.
        Using dlg As New TreeSelector
            ' FillTree runs before _tableCode and _prompt are set. Load fires later, inside
            ' ShowDialog, so the title logic still sees both values.
            dlg.FillTree(tableCode)
            dlg.Name = DlgId 'control TargetContainer passed in Dlgid parameter
            dlg._tableCode = tableCode
            dlg._prompt = prompt
            dlg.Text = StrUtilities.Nz(prompt, SatResourceProxy.ResStr("Select Node from the tree"))


            Dim Fld As Field = Nothing
            Dim dch As IDialogClosing = ControlExtensions.MyDialogHandler(TargetControl)
            If dch IsNot Nothing Then
                AddHandler dlg.FormClosing, AddressOf dch.DialogClosed
            End If
            dlg._targetControl = TargetControl
            dlg.ShowDialog()

        End Using
    End Sub
    Public _targetControl As Gizmox.WebGUI.Forms.Control
    Private Sub TreeSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Localization.Localize(Me)
        ' Checkboxes are switched on here, after FillTree has already loaded the nodes.
        TreeView1.CheckBoxes = True
        ' When no prompt was given to SelectField, the title becomes the resource text for
        ' the table code.
        If String.IsNullOrEmpty(_prompt) Then Me.Text = SatResourceProxy.ResStr(_tableCode)
    End Sub
    Private Sub FillTree(ByVal TreeCode As String)
        Dim DlgType As String = TreeCode
        Dim ti As TableInfo = Nothing
        ' The tree stays empty for a table code not in TableInfoList, and load errors are
        ' shown to the user.
        If TableInfoList.ContainsCode(DlgType, ti) Then
            Try
                TreeViewLoader.doLoad(TreeView1, TreeCode)
            Catch ex As Exception
                ConfirmDialog.ShowError(ex)
            End Try


        End If
    End Sub

#Region " old dialog"

    ''' <summary>
    ''' Enter selects the highlighted node unless its type is "S", in which case nothing happens.
    ''' Escape (character 27) cancels.
    ''' </summary>
    Private Sub TreeSelector_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If Me.TreeView1.SelectedNode IsNot Nothing Then
                Dim fi As Field = DirectCast(TreeView1.SelectedNode.Tag, Field)
                If fi.FType <> "S" Then RouteCmd("Select")
            End If
        ElseIf e.KeyChar = ChrW(27) Then
            RouteCmd("Close")
        End If
    End Sub

    Private Sub TreeView1_AfterCheck(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        ' Making the checked node the selected one lets RouteCmd read it instead of whichever node
        ' was highlighted before. The Checked state is not tested, so unchecking a node acts the
        ' same way.
        TreeView1.SelectedNode = e.Node
        Dim fi As Field = DirectCast(TreeView1.SelectedNode.Tag, Field)

        ' A node of type "S" is never returned. Checking one expands it instead.
        If fi.FType <> "S" Then
            RouteCmd("Select")
        Else
            e.Node.Expand()
        End If

    End Sub

    Private Sub TreeView1_MouseDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        If Me.TreeView1.SelectedNode IsNot Nothing Then
            Dim fi As Field = DirectCast(TreeView1.SelectedNode.Tag, Field)
            If fi.FType <> "S" Then RouteCmd("Select")
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.TreeView1.SelectedNode IsNot Nothing Then
            Dim fi As Field = DirectCast(TreeView1.SelectedNode.Tag, Field)

            If fi.FType <> "S" Then
                RouteCmd("Select")
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RouteCmd("Close")
    End Sub
    Private Sub RouteCmd(ByVal cmd As String)
        Select Case cmd
            Case "Select"
                ' Every caller reaches this point only with a selected node. A Field tag sends its
                ' Code to the target, and any other tag sends its ToString text.
                Me.Tag = TreeView1.SelectedNode.Tag
                Dim fiSel As Field
                If TypeOf Me.Tag Is Field Then
                    fiSel = CType(Me.Tag, Field)
                    Me.FillReturnValue(fiSel.Code)
                Else
                    Me.FillReturnValue(Me.Tag.ToString)
                End If
                ' DialogResult is set before Close so the attached closing handler sees OK.
                Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                Me.Close()
                Exit Sub
            Case "Close"
                Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
        End Select
    End Sub
    Private Sub FillReturnValue(ByVal RetValue As String)
        If Me._targetControl Is Nothing Then Exit Sub
        ' Only TextBox and Label targets receive the text. For other controls, only the form's Tag
        ' holds the selection.
        If TypeOf Me._targetControl Is Gizmox.WebGUI.Forms.TextBox OrElse (TypeOf Me._targetControl Is Gizmox.WebGUI.Forms.Label) Then
            Me._targetControl.Text = RetValue
        End If

    End Sub
#End Region

End Class
