Imports velvatix.BO.SQLBuilder

Partial Public Class QDRUI

    ''' <summary>Lists the saved queries of the current entity, to run one.</summary>
    Public Sub New()
        InitializeComponent()
        Dim queries As New QDInfos
        queries.AddRange(QDInfoList.GetQDInfoList())
        ListView1.DataSource = queries
    End Sub
End Class
