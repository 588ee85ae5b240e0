Namespace LA
''' <summary>
''' The lookup link of the ledger interface line's analysis fields: a QueryLink whose source code is
''' a table code, picked from the table's field tree (TreeSelector) into the linked text box.
''' </summary>
Public Class TreeLink
    Inherits QueryLink

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        If cmd <> "Query" OrElse String.IsNullOrEmpty(LinkSourceCode) Then
            MyBase.RouteCommand(cmd)
        ElseIf LinkTextBox IsNot Nothing AndAlso Not LinkTextBox.ReadOnly Then
            TreeSelector.SelectField(Name, LinkTextBox, LinkSourceCode, Prompt)
        End If
    End Sub
End Class
End Namespace
