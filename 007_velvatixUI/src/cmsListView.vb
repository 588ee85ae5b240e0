' Attaches a shared context menu to every column header of a target ListView and another to the
' list body, then acts on the menu item the user clicks. Header items act on the clicked column:
' hide it, open the column or sorting dialogs, group by it, clear groups, or show its properties.
' List items save or reset the layout. These go to a parent UIGadget when there is one; otherwise
' the work is done here and MenuItemSelected is raised. TargetList must be set before clicks do
' anything.
Imports Gizmox.WebGUI.Forms
Imports velvatix.UI.Gadget
Imports velvatix.Helper
Imports velvatix.UI.Gadget.Part
Imports System.ComponentModel

Partial Public Class cmsListView

#Region " Component Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

#End Region


#Region " context menu for ColumnHeader "

    ''' <summary>
    ''' Raised only for layout save or reset when no parent UIGadget exists, with the list as sender
    ''' and the command key as cmd.
    ''' </summary>
    Public Event MenuItemSelected(sender As Object, cmd As String)

    Private WithEvents _lv As ListView

    Public Property TargetList() As ListView
        Get
            Return _lv
        End Get
        Set(ByVal value As ListView)
            ' Only columns present at this moment get the header menu, so columns added later have
            ' none; assigning Nothing leaves the previous list's menus attached.
            _lv = value
            If _lv IsNot Nothing Then
                For Each ch As ColumnHeader In _lv.Columns
                    ch.ContextMenu = ColumnHeaderMenu
                Next
                _lv.ContextMenu = ListViewMenu
            End If
        End Set
    End Property

    Private Sub ColumnHeaderMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColumnHeaderMenu.Popup
        For Each mi As MenuItem In ColumnHeaderMenu.MenuItems
            ' Texts are refreshed from the resource key held in Tag on every popup, so items
            ' without a Tag keep their designer text.
            If mi.Tag IsNot Nothing Then mi.Text = SatResourceProxy.ResStr(mi.Tag.ToString)
        Next
    End Sub

    ''' <summary>
    ''' A click is treated as a header command when objArgs.Source is a ColumnHeader; any other
    ''' source is treated as a list-body command.
    ''' </summary>
    Private Sub _lv_MenuClick(ByVal objSource As Object, ByVal objArgs As Gizmox.WebGUI.Forms.MenuItemEventArgs) Handles _lv.MenuClick
        If _lv Is Nothing Then Return
        Dim colHead As ColumnHeader = TryCast(objArgs.Source, ColumnHeader)
        If colHead IsNot Nothing Then
            Dim clickedItem As MenuItem = objArgs.MenuItem
            Dim menuText As String = clickedItem.Text
            ' Items are matched by their current displayed text, so if two items share a text the
            ' first Case listed wins.
            Select Case menuText
                Case cmnHide.Text
                    colHead.Visible = False
                    ' Update is called so the list redraws without the hidden column.
                    _lv.Update()
                Case cmnShowHidden.Text
                    Dim dlg = New Dialogs.ListViewColumnOptions(_lv)
                    dlg.ShowDialog()
                Case cmnSort.Text
                    Dim dlg = New Dialogs.ListViewSortingOptions(_lv)
                    dlg.ShowDialog()
                Case cmnGroupBy.Text
                    ListViewExtension.GroupList(_lv, colHead.Name)
                Case cmnRemoveGroup.Text
                    _lv.Groups.Clear()
                    _lv.Update()
                Case cmnProperties.Text
                    PropertiesDialog.ShowPropertiesOf(colHead, String.Format("Property of {0}", colHead.Text))
            End Select
        Else
            Dim clickedItem As MenuItem = objArgs.MenuItem
            Dim menuText As String = clickedItem.Text
            Select Case menuText
                Case cmnSaveLayout.Text
                    ' When the list sits inside a UIGadget, only the command key is passed on and
                    ' no event is raised; otherwise the layout is saved under an empty name.
                    Dim parentGadget = _lv.GetParent(Of UIGadget)()
                    If parentGadget IsNot Nothing Then
                        parentGadget.RouteCommand("cmnSaveLayout")
                        Exit Sub
                    Else
                        ListViewExtension.SaveLayout(_lv, String.Empty)
                        RaiseEvent MenuItemSelected(_lv, "cmnSaveLayout")
                    End If
                Case cmnResetLayout.Text
                    ' Same routing as save, but a local reset passes Nothing rather than a layout
                    ' name.
                    Dim parentGadget = _lv.GetParent(Of UIGadget)()
                    If parentGadget IsNot Nothing Then
                        parentGadget.RouteCommand("cmnResetLayout")
                        Exit Sub
                    Else
                        ListViewExtension.ResetLayout(_lv, Nothing)
                        RaiseEvent MenuItemSelected(_lv, "cmnResetLayout")
                    End If
                Case cmnListBackColor.Text
                Case cmnListForeColor.Text
                Case cmnListProperties.Text
                    PropertiesDialog.ShowPropertiesOf(_lv, String.Format("List Property"))
            End Select
        End If
    End Sub
#End Region


#Region " Load layout "
    ''' <summary>
    ''' Does nothing until TargetList has been assigned.
    ''' </summary>
    Public Sub LoadLayout(LayoutName As String)
        If _lv IsNot Nothing Then
            ListViewExtension.LoadLayout(_lv, LayoutName)
        End If

    End Sub

#End Region

End Class
