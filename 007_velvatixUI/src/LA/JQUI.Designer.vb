Namespace LA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JQUI
    Inherits velvatix.UI.UISheetDGV

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
	Private components As System.ComponentModel.Container

    'NOTE: The following method is required by the Web Form Designer
    'It can be modified using the Web Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Part.SuspendLayout()
        Me.SuspendLayout()
        '
        'GridEX1
        '
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'Panel1
        '
        Me.Panel1.ResumeLayout(False)
        '
        'Part
        '
        Me.Part.ResumeLayout(False)
        '
        'JQUI
        '
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
