''' <summary>
''' A header table and its lines, read together from a workbook and handed to an import screen
''' or an ImportFromDataTable (purchase and sales orders, requisitions, HR documents).
''' </summary>
Public Class MasterDetailSet
    Public _master As DataTable
    Public _detail As DataTable
End Class
