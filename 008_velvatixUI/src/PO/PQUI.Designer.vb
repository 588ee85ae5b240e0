Namespace PO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PQUI
    Inherits velvatix.UI.UISheetDGV

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        '_specButtons.btnFirst
        '
        Me._specButtons.btnFirst.Visible = False
        '
        '_specButtons.btnPrevious
        '
        Me._specButtons.btnPrevious.Visible = False
        '
        '_specButtons.btnNext
        '
        Me._specButtons.btnNext.Visible = False
        '
        '_specButtons.btnLast
        '
        Me._specButtons.btnLast.Visible = False
        '
        '_specButtons.btnQuery
        '
        Me._specButtons.btnQuery.Visible = False
        '
        'PQUI
        '
        Me.Name = "PQUI"
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
