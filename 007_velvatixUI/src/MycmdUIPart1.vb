' A UI part that returns a constant identifier; clicking Button1 opens a save-file dialog with a
' report template file name already filled in.
Partial Public Class MycmdUIPart1
    Inherits UIPart

    Public Sub New()

        ' This call is required by the Component Designer.
        InitializeComponent()
    End Sub
    Public Overrides Function GetIdValue() As Object
        Return "test"
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' The Using block disposes the dialog once ShowDialog returns, and the dialog's result is
        ' not read.
        Using sfd As New Gizmox.WebGUI.Forms.SaveFileDialog()
            sfd.FileName = "~\Lanletec\ReportTemplates\General.template.xls"
            sfd.ShowDialog()
        End Using

    End Sub
End Class
