Namespace PO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PQUI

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
        'PQUI
        '
        Me._specButtons.btnFirst.Visible = False
        Me._specButtons.btnPrevious.Visible = False
        Me._specButtons.btnNext.Visible = False
        Me._specButtons.btnLast.Visible = False
        Me._specButtons.btnQuery.Visible = False
        Me.Name = "PQUI"
        Me.PerformLayout()

    End Sub

End Class
End Namespace
