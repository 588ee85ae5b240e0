Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.Helper

Namespace Gadget
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class DDBUI
        Inherits velvatix.UI.cmdUIPart

        'Component overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.SuspendLayout()
            '
            'Part
            '
            Part.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0, 1, 0, 0)
            Part.DockPadding.Bottom = 2
            Part.DockPadding.Left = 1
            Part.DockPadding.Right = 1
            Part.DockPadding.Top = 2
            Part.Padding = New Gizmox.WebGUI.Forms.Padding(1, 2, 1, 2)
            '
            'DDBUI
            '
            Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
            Me.ResumeLayout(False)

        End Sub

        Private WithEvents miniNew As New Gizmox.WebGUI.Forms.Button
        Private WithEvents miniSettings As New Gizmox.WebGUI.Forms.Button
        Private WithEvents miniDelete As New Gizmox.WebGUI.Forms.Button
        Private WithEvents miniSave As New Gizmox.WebGUI.Forms.Button
        Private WithEvents miniExport As New Gizmox.WebGUI.Forms.Button
        Private WithEvents miniImport As New Gizmox.WebGUI.Forms.Button

    End Class
End Namespace
