Imports velvatix.BO.SQLBuilder

''' <summary>
''' Builds the list of tables that a selection screen hands to its report (FlexelReporter,
''' RtfReporter): the rows of its query under the table name the templates use ("data" unless
''' the screen names another), then the query's parameters (table Parameters).
''' </summary>
Public NotInheritable Class DataSetFactory

    Private Sub New()
    End Sub

    Private Shared Function QueryDataset(ByVal qd As QD, ByVal tableName As String) As List(Of DataTable)
        Dim rows As DataTable = FlexelReporter.QD2Datatable(qd)
        rows.TableName = If(String.IsNullOrEmpty(tableName), "data", tableName)
        Return New List(Of DataTable) From {rows, FlexelReporter.QD2Parameters(qd)}
    End Function

    ''' <summary>One empty table, for a template that takes variables only.</summary>
    Public Shared Function GetFakeDataset() As List(Of DataTable)
        Return New List(Of DataTable) From {New DataTable("dummy")}
    End Function

    ''' <summary>Ledger inquiry.</summary>
    Public Shared Function GetLQDataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function

    ''' <summary>Account listing.</summary>
    Public Shared Function GetALDataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function

    ''' <summary>Account listing in the ALVAS layout.</summary>
    Public Shared Function GetALVASDataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function

    ''' <summary>Asset (fixed asset) listing.</summary>
    Public Shared Function GetSLDataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function

    ''' <summary>Item listing.</summary>
    Public Shared Function GetILDataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function

    ''' <summary>Movement listing.</summary>
    Public Shared Function GetMLDataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function

    Public Shared Function GetTimeSheetDataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function

    Public Shared Function GetPayRollDataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function

    ''' <summary>Employee event inquiry.</summary>
    Public Shared Function GetEventDataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function

    ''' <summary>Sales order listing.</summary>
    Public Shared Function GetSOHDataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function

    ''' <summary>Work order listing.</summary>
    Public Shared Function GetWODataset(ByVal qd As QD, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Return QueryDataset(qd, tableName)
    End Function
End Class
