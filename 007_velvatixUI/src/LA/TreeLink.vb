Namespace LA
''' <summary>
''' The lookup link of the ledger interface line's analysis fields: a QueryLink whose source code is
''' a table code, picked from the table's field tree (TreeSelector) into the linked text box.
''' </summary>
Public Class TreeLink
    Inherits QueryLink

    ''' <summary>
    ''' The table is the line's interface source, which the line screen sets once it binds its
    ''' line (after this loads): a link without it yet keeps its text box shown.
    ''' </summary>
    Private Sub TreeLink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If DesignMode OrElse LinkTextBox Is Nothing OrElse Not String.IsNullOrEmpty(LinkSourceCode) Then Return
        LinkTextBox.Visible = True
        Visible = True
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        If cmd <> "Query" OrElse String.IsNullOrEmpty(LinkSourceCode) Then
            MyBase.RouteCommand(cmd)
        ElseIf LinkTextBox IsNot Nothing AndAlso Not LinkTextBox.ReadOnly Then
            TreeSelector.SelectField(Name, LinkTextBox, LinkSourceCode, Prompt)
        End If
    End Sub
End Class
End Namespace
