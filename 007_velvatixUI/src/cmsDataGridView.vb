' Provides a context-menu component that is attached to a Gizmox WebGUI DataGridView through
' TargetDGV and acts on that grid when its menu items are clicked. The grid's MenuClick handler
' matches the clicked item's text against the menu items and then recolors the current column,
' hides it, saves or resets the layout, or opens a column or property dialog. Color choices are
' applied later, in the color dialog's Closed handlers, which look up the grid's current column
' again at that moment. Every action needs a grid assigned through TargetDGV first.
Imports Gizmox.WebGUI.Forms

Partial Public Class cmsDataGridView
    Inherits System.ComponentModel.Component
    Private WithEvents _lv As Gizmox.WebGUI.Forms.DataGridView
    ''' <summary>
    ''' Assigning a grid hooks its MenuClick through WithEvents and gives it ListViewMenu as its
    ''' context menu; assigning Nothing unhooks the events but leaves the previous grid's menu in
    ''' place.
    ''' </summary>
    Public Property TargetDGV() As Gizmox.WebGUI.Forms.DataGridView
        Set(value As Gizmox.WebGUI.Forms.DataGridView)
            _lv = value
            If _lv IsNot Nothing Then _lv.ContextMenu = ListViewMenu
        End Set
        Get
            Return _lv
        End Get
    End Property

    Private Sub _lv_MenuClick(ByVal objSource As Object, ByVal objArgs As Gizmox.WebGUI.Forms.MenuItemEventArgs) Handles _lv.MenuClick
        If _lv Is Nothing Then Exit Sub
        Dim HDB As ColumnHeader = TryCast(objArgs.Source, ColumnHeader)
        Dim objMenuItem As Gizmox.WebGUI.Forms.MenuItem = objArgs.MenuItem
        Dim strItemText As String = objMenuItem.Text
        Dim Colu As Gizmox.WebGUI.Forms.DataGridViewColumn

        ' Items are matched by their Text, so two menu items with the same text would both run the
        ' first matching case.
        Select Case strItemText
            Case cmnListBackColor.Text
                If DGVExtension.CurrentColumn(_lv) Is Nothing Then Exit Sub
                ' The color is not read after ShowDialog returns; it is applied in the Closed
                ' handler, and only when the user confirms with OK.
                Using colorDlg As New ColorDialog

                    AddHandler colorDlg.Closed, AddressOf BackColorDialog_Closed
                    colorDlg.ShowDialog()
                End Using

            Case cmnListForeColor.Text
                If DGVExtension.CurrentColumn(_lv) Is Nothing Then Exit Sub
                Using colorDlg As New ColorDialog
                    AddHandler colorDlg.Closed, AddressOf ForeColorDialog_Closed
                    colorDlg.ShowDialog()
                End Using
            Case cmnHide.Text
                If _lv.CurrentCell Is Nothing Then Exit Sub
                ' The index is checked against the column count before it is used to index
                ' Columns.
                Dim ColumnIndex As Integer = _lv.CurrentCell.ColumnIndex
                If _lv Is Nothing OrElse _
                   ColumnIndex < 0 OrElse _
                   ColumnIndex > _lv.Columns.Count - 1 Then
                    ' Nothing can be selected or the index is invalid
                    Exit Sub
                End If

                Colu = _lv.Columns(_lv.CurrentCell.ColumnIndex)
                Colu.Visible = False
                _lv.Update()
            Case cmnSaveLayout.Text
                ' An empty layout name is passed to DGVExtension, and the event raised next
                ' reports a fixed command string.
                DGVExtension.SaveLayout(_lv, "")
                RaiseEvent MenuItemSelected(_lv, "cmnSaveLayout")
            Case cmnResetLayout.Text
                DGVExtension.ResetLayout(_lv, "")
                RaiseEvent MenuItemSelected(_lv, "cmnResetLayout")
            Case cmnColumns.Text
                If TargetDGV Is Nothing Then Exit Sub
                Dim ColDlg As New ColumnDlg(TargetDGV)
                ColDlg.Show()
            Case cmnListProperties.Text
                PropertiesDialog.ShowPropertiesOf(_lv, String.Format("List Property"))

        End Select

    End Sub
    Private Sub BackColorDialog_Closed(ByVal sender As Object, ByVal e As EventArgs)
        Dim colorDlg As ColorDialog = DirectCast(sender, ColorDialog)
        If colorDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
            If _lv Is Nothing Then Exit Sub

            ' The current column is looked up again when the dialog closes, so the color goes to
            ' the column of the current cell at that time, not at click time.
            Dim column As Gizmox.WebGUI.Forms.DataGridViewColumn = DGVExtension.CurrentColumn(_lv)
            column.DefaultCellStyle.BackColor = colorDlg.Color

        End If
    End Sub

    Private Sub ForeColorDialog_Closed(ByVal sender As Object, ByVal e As EventArgs)
        Dim colorDlg As ColorDialog = DirectCast(sender, ColorDialog)
        If colorDlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
            If _lv Is Nothing Then Exit Sub
            Dim column As Gizmox.WebGUI.Forms.DataGridViewColumn = DGVExtension.CurrentColumn(_lv)
            column.DefaultCellStyle.ForeColor = colorDlg.Color
            ' Unlike the back color, the fore color is also applied to the header cell.
            column.HeaderCell.Style.ForeColor = colorDlg.Color
        End If
    End Sub

    ''' <summary>
    ''' Raised only after saving or resetting the layout, with the grid as sender and
    ''' "cmnSaveLayout" or "cmnResetLayout" as cmd.
    ''' </summary>
    Public Event MenuItemSelected(ByVal sender As Object, ByVal cmd As String)

    ''' <summary>
    ''' Does nothing when no grid is assigned; otherwise passes the name to DGVExtension.LoadLayout.
    ''' </summary>
    Public Sub LoadLayout(ByVal LayoutName As String)
        If _lv IsNot Nothing Then
            DGVExtension.LoadLayout(_lv, LayoutName)
        End If
    End Sub
End Class
