Imports Gizmox.WebGUI.Forms
Imports System.Runtime.CompilerServices
Imports PAF.WebForm

Namespace Gadget
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cell
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel = New Gizmox.WebGUI.Forms.Panel()
        Me.CellMenu = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.mnuAddGadget = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuExcelGadget = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuChartGadget = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuListGadget = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuGridGadget = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem15 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuTodoGadget = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuCalendar = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuHtmlGadget = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem13 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuAddHorizontal = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuAddVertical = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuRemove = New Gizmox.WebGUI.Forms.MenuItem()
        Me.MenuItem14 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuSaveLayout = New Gizmox.WebGUI.Forms.MenuItem()
        Me.mnuSpreadGadget = New Gizmox.WebGUI.Forms.MenuItem()
        Me.SuspendLayout()
        '
        'Panel
        '
        Me.Panel.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Panel.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Panel.ContextMenu = Me.CellMenu
        Me.Panel.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel.Location = New System.Drawing.Point(0, 0)
        Me.Panel.Name = "Panel"
        Me.Panel.Size = New System.Drawing.Size(720, 543)
        Me.Panel.TabIndex = 0
        '
        'CellMenu
        '
        Me.CellMenu.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.mnuAddGadget, Me.MenuItem13, Me.mnuAddHorizontal, Me.mnuAddVertical, Me.mnuRemove, Me.MenuItem14, Me.mnuSaveLayout})
        '
        'mnuAddGadget
        '
        Me.mnuAddGadget.Index = 0
        Me.mnuAddGadget.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.mnuExcelGadget, Me.mnuSpreadGadget, Me.mnuChartGadget, Me.mnuListGadget, Me.mnuGridGadget, Me.MenuItem15, Me.mnuTodoGadget, Me.mnuCalendar, Me.mnuHtmlGadget})
        Me.mnuAddGadget.Tag = "mnuAddGadget"
        Me.mnuAddGadget.Text = "Add Gadget"
        '
        'mnuExcelGadget
        '
        Me.mnuExcelGadget.Index = 0
        Me.mnuExcelGadget.Tag = "mnuExcelGadget"
        Me.mnuExcelGadget.Text = "Excel Gadget"
        '
        'mnuChartGadget
        '
        Me.mnuChartGadget.Index = 2
        Me.mnuChartGadget.Tag = "mnuChartGadget"
        Me.mnuChartGadget.Text = "Chart Gadget"
        '
        'mnuListGadget
        '
        Me.mnuListGadget.Index = 3
        Me.mnuListGadget.Tag = "mnuListGadget"
        Me.mnuListGadget.Text = "Grid Gadget"
        '
        'mnuGridGadget
        '
        Me.mnuGridGadget.Index = 4
        Me.mnuGridGadget.Tag = "mnuGridGadget"
        Me.mnuGridGadget.Text = "List Gadget"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 5
        Me.MenuItem15.Text = "-"
        '
        'mnuTodoGadget
        '
        Me.mnuTodoGadget.Index = 6
        Me.mnuTodoGadget.Tag = "mnuTodoGadget"
        Me.mnuTodoGadget.Text = "Todo Gadget"
        '
        'mnuCalendar
        '
        Me.mnuCalendar.Index = 7
        Me.mnuCalendar.Tag = "mnuCalendar"
        Me.mnuCalendar.Text = "Calendar"
        '
        'mnuHtmlGadget
        '
        Me.mnuHtmlGadget.Index = 8
        Me.mnuHtmlGadget.Tag = "mnuHtmlGadget"
        Me.mnuHtmlGadget.Text = "Html Gadget"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 1
        Me.MenuItem13.Text = "-"
        '
        'mnuAddHorizontal
        '
        Me.mnuAddHorizontal.Index = 2
        Me.mnuAddHorizontal.Tag = "mnuAddHorizontal"
        Me.mnuAddHorizontal.Text = "Add Horizontal"
        '
        'mnuAddVertical
        '
        Me.mnuAddVertical.Index = 3
        Me.mnuAddVertical.Tag = "mnuAddVertical"
        Me.mnuAddVertical.Text = "Add Vertial"
        '
        'mnuRemove
        '
        Me.mnuRemove.Index = 4
        Me.mnuRemove.Tag = "mnuRemove"
        Me.mnuRemove.Text = "Remove"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 5
        Me.MenuItem14.Text = "-"
        '
        'mnuSaveLayout
        '
        Me.mnuSaveLayout.Index = 6
        Me.mnuSaveLayout.Tag = "mnuSaveLayout"
        Me.mnuSaveLayout.Text = "Save Layout"
        '
        'mnuSpreadGadget
        '
        Me.mnuSpreadGadget.Index = 1
        Me.mnuSpreadGadget.Text = "Spread Gadget"
        '
        'Cell
        '
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Controls.Add(Me.Panel)
        Me.Size = New System.Drawing.Size(720, 543)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CellMenu As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents mnuAddGadget As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuAddHorizontal As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuExcelGadget As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuChartGadget As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuListGadget As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuGridGadget As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuTodoGadget As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuCalendar As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuHtmlGadget As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem13 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuAddVertical As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuRemove As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem14 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuSaveLayout As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents MenuItem15 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents mnuSpreadGadget As Gizmox.WebGUI.Forms.MenuItem
End Class
End Namespace
