Partial Class cmsListView
    Inherits System.ComponentModel.Component

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ListViewMenu = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.cmnListFormat = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnListFont = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnListForeColor = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnListBackColor = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem2 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnSaveLayout = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnResetLayout = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem5 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnListProperties = New Gizmox.WebGUI.Forms.MenuItem()
        Me.ColumnHeaderMenu = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.cmnSort = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem1 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnHide = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnShowHidden = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem3 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnGroupBy = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnRemoveGroup = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem8 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnFormatColumn = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnFont = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnForeColor = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnBackColor = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem11 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnProperties = New Gizmox.WebGUI.Forms.MenuItem()
        '
        'ListViewMenu
        '
        Me.ListViewMenu.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.cmnListFormat, Me.MenuItem2, Me.cmnSaveLayout, Me.cmnResetLayout, Me.MenuItem5, Me.cmnListProperties})
        '
        'cmnListFormat
        '
        Me.cmnListFormat.Index = 0
        Me.cmnListFormat.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.cmnListFont, Me.cmnListForeColor, Me.cmnListBackColor})
        Me.cmnListFormat.Text = "List Format"
        '
        'cmnListFont
        '
        Me.cmnListFont.Index = 0
        Me.cmnListFont.Text = "Font"
        '
        'cmnListForeColor
        '
        Me.cmnListForeColor.Index = 1
        Me.cmnListForeColor.Text = "Fore Color"
        '
        'cmnListBackColor
        '
        Me.cmnListBackColor.Index = 2
        Me.cmnListBackColor.Text = "Back Color"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'cmnSaveLayout
        '
        Me.cmnSaveLayout.Index = 2
        Me.cmnSaveLayout.Text = "Save LayOut"
        '
        'cmnResetLayout
        '
        Me.cmnResetLayout.Index = 3
        Me.cmnResetLayout.Text = "ResetLayout"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'cmnListProperties
        '
        Me.cmnListProperties.Index = 5
        Me.cmnListProperties.Text = "List Properties"
        '
        'ColumnHeaderMenu
        '
        Me.ColumnHeaderMenu.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.cmnSort, Me.MenuItem1, Me.cmnHide, Me.cmnShowHidden, Me.MenuItem3, Me.cmnGroupBy, Me.cmnRemoveGroup, Me.MenuItem8, Me.cmnFormatColumn, Me.MenuItem11, Me.cmnProperties})
        '
        'cmnSort
        '
        Me.cmnSort.Index = 0
        Me.cmnSort.Text = "Sort"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'cmnHide
        '
        Me.cmnHide.Index = 2
        Me.cmnHide.Text = "Hide"
        '
        'cmnShowHidden
        '
        Me.cmnShowHidden.Index = 3
        Me.cmnShowHidden.Text = "Show Hidden"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 4
        Me.MenuItem3.Text = "-"
        '
        'cmnGroupBy
        '
        Me.cmnGroupBy.Index = 5
        Me.cmnGroupBy.Text = "Group By"
        '
        'cmnRemoveGroup
        '
        Me.cmnRemoveGroup.Index = 6
        Me.cmnRemoveGroup.Text = "Remove Group"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 7
        Me.MenuItem8.Text = "-"
        '
        'cmnFormatColumn
        '
        Me.cmnFormatColumn.Index = 8
        Me.cmnFormatColumn.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.cmnFont, Me.cmnForeColor, Me.cmnBackColor})
        Me.cmnFormatColumn.Text = "Format Column"
        '
        'cmnFont
        '
        Me.cmnFont.Index = 0
        Me.cmnFont.Text = "Font"
        '
        'cmnForeColor
        '
        Me.cmnForeColor.Index = 1
        Me.cmnForeColor.Text = "Fore Color"
        '
        'cmnBackColor
        '
        Me.cmnBackColor.Index = 2
        Me.cmnBackColor.Text = "Back Color"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 9
        Me.MenuItem11.Text = "-"
        '
        'cmnProperties
        '
        Me.cmnProperties.Index = 10
        Me.cmnProperties.Text = "Properties"

    End Sub
    Friend WithEvents ListViewMenu As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents cmnListFormat As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnListFont As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnListForeColor As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnListBackColor As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem2 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnSaveLayout As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnResetLayout As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem5 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnListProperties As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents ColumnHeaderMenu As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents cmnSort As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem1 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnHide As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnShowHidden As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem3 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnGroupBy As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnRemoveGroup As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem8 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnFormatColumn As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnFont As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnForeColor As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnBackColor As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem11 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnProperties As Gizmox.WebGUI.Forms.MenuItem
End Class
