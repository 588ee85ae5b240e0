Imports System.Data.SqlClient
Imports velvatix.Helper

Namespace PO
''' <summary>
''' The data a purchase order report prints: the table POH of the order headers and the table POI
''' of their lines, in line order.
''' </summary>
Public NotInheritable Class DatasetFactory
    Private Sub New()
    End Sub

    Public Shared Function GetPODataset(ByVal orderRef As String) As List(Of DataTable)
        Return GetPODataset({If(orderRef, String.Empty).Trim})
    End Function

    ''' <summary>The orders whose OrderRef is in the result of the saved query.</summary>
    Public Shared Function GetPODataset(ByVal qd As SQLBuilder.QD) As List(Of DataTable)
        Dim refs As New List(Of String)
        For Each row As DataRow In qd.Extract(String.Empty, String.Empty).Rows
            refs.Add(RowImport.Text(row, "OrderRef"))
        Next
        Return GetPODataset(refs)
    End Function

    Private Shared Function GetPODataset(ByVal orderRefs As IEnumerable(Of String)) As List(Of DataTable)
        Dim headers As New DataTable("POH")
        Dim lines As New DataTable("POI")
        Using cn As ConnectionManager = ConnectionManager.GetManager
            For Each orderRef As String In orderRefs.Distinct
                Fill(cn, headers, "SELECT * FROM velvatix_POH WHERE DTB=@DTB AND ORDER_REF=@ORDER_REF", orderRef)
                Fill(cn, lines, "SELECT * FROM velvatix_POI WHERE DTB=@DTB AND ORDER_REF=@ORDER_REF ORDER BY TRANS_LINE", orderRef)
            Next
        End Using
        Return New List(Of DataTable) From {headers, lines}
    End Function

    Private Shared Sub Fill(ByVal cn As ConnectionManager, ByVal table As DataTable, ByVal sql As String, ByVal orderRef As String)
        Using cm As SqlCommand = cn.Connection.CreateCommand
            cm.CommandText = sql
            cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
            cm.Parameters.AddWithValue("@ORDER_REF", orderRef)
            Using dr As SqlDataReader = cm.ExecuteReader
                table.Load(dr)
            End Using
        End Using
    End Sub
End Class
End Namespace
