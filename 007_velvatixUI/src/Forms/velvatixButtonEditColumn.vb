' A text-box grid column whose SetColInfo names it, binds it and stores the ColumnInfo in Tag,
' where velvatixButtonEditCell reads it.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.Forms

Namespace Forms
Public Class velvatixButtonEditColumn
    Inherits DataGridViewTextBoxColumn


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub SetColInfo(colInfo As ColumnInfo)
        MyBase.HeaderText = colInfo.ColumnName
        MyBase.DataPropertyName = colInfo.ColumnName
        MyBase.Name = colInfo.ColumnName
        MyBase.Tag = colInfo
    End Sub

End Class
End Namespace
