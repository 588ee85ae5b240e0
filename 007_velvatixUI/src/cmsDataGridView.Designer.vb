<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cmsDataGridView
    Inherits System.ComponentModel.Component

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
    Private _
    components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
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
        Me.MenuItem11 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnHide = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnColumns = New Gizmox.WebGUI.Forms.MenuItem()
        Me.cmnProperties = New Gizmox.WebGUI.Forms.MenuItem()
        '
        'ListViewMenu
        '
        Me.ListViewMenu.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.cmnListFormat, Me.MenuItem2, Me.cmnSaveLayout, Me.cmnResetLayout, Me.MenuItem5, Me.cmnHide, Me.cmnColumns, Me.cmnListProperties})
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
        'cmnHide
        '
        Me.cmnHide.Index = 5
        Me.cmnHide.Text = "Hide Column"
        '
        'cmnColumns
        '
        Me.cmnColumns.Index = 6
        Me.cmnColumns.Text = "Column Properties"
        '
        'cmnListProperties
        '
        Me.cmnListProperties.Index = 7
        Me.cmnListProperties.Text = "List Properties"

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
    Friend WithEvents MenuItem11 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnColumns As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnHide As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents cmnProperties As Gizmox.WebGUI.Forms.MenuItem

End Class
