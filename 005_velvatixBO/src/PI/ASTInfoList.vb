Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' The assembly structure of an item (velvatix_PI_AST): the components that go into it, each with
''' its own components in turn.
''' </summary>
<Serializable()> _
Public Class ASTInfoList
    Inherits ReadOnlyListBase(Of ASTInfoList, ASTComponent)

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The components of the item, the whole structure below it. An item that comes back among
    ''' its own components is listed there without going round again.
    ''' </summary>
    Public Shared Function GetASTChildOfMasterIR(ByVal masterIR As String) As ASTInfoList
        Return Load(If(masterIR, String.Empty).Trim, New List(Of String))
    End Function

    Private Shared Function Load(ByVal masterIR As String, ByVal above As List(Of String)) As ASTInfoList
        Dim rows As New List(Of Object())
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COMPONENT_IR, LOCATION, QUANTITY FROM velvatix_PI_AST WHERE DTB=@DTB AND MASTER_IR=@MASTER_IR ORDER BY COMPONENT_IR"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@MASTER_IR", masterIR)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        rows.Add(New Object() {dr.GetString("COMPONENT_IR").Trim, dr.GetString("LOCATION").Trim, dr.GetDecimal("QUANTITY")})
                    End While
                End Using
            End Using
        End Using
        Dim list As New ASTInfoList
        list.IsReadOnly = False
        Dim path As New List(Of String)(above) From {masterIR}
        For Each row As Object() In rows
            Dim component As String = CStr(row(0))
            Dim children As ASTInfoList = If(path.Contains(component), New ASTInfoList, Load(component, path))
            list.Add(New ASTComponent(component, CStr(row(1)), CDec(row(2)), children))
        Next
        list.IsReadOnly = True
        Return list
    End Function
End Class
End Namespace
