Imports velvatix.BO.SQLBuilder

''' <summary>
''' Builds the list of tables that a selection screen hands to its report (FlexelReporter,
''' RtfReporter): the rows of its query under the table name the templates use ("data" unless
''' the screen names another), then the query's parameters (table Parameters). A document
''' (movement, journal, item inquiry) gives its header as one row under the header's name (M, J,
''' IR), then its lines under the table name the templates use.
''' </summary>
Public NotInheritable Class DataSetFactory

    Private Sub New()
    End Sub

    Private Shared Function QueryDataset(ByVal qd As QD, ByVal tableName As String) As List(Of DataTable)
        Dim rows As DataTable = FlexelReporter.QD2Datatable(qd)
        rows.TableName = If(String.IsNullOrEmpty(tableName), "data", tableName)
        Return New List(Of DataTable) From {rows, FlexelReporter.QD2Parameters(qd)}
    End Function

    Private Shared Function DocumentDataset(Of THeader, TLine)(ByVal headerName As String, ByVal header As IEnumerable(Of THeader), ByVal lines As IEnumerable(Of TLine), ByVal tableName As String) As List(Of DataTable)
        Dim head As DataTable = New ObjectShredder(Of THeader)().Shred(header, Nothing, LoadOption.OverwriteChanges)
        head.TableName = headerName
        Dim rows As DataTable = New ObjectShredder(Of TLine)().Shred(lines, Nothing, LoadOption.OverwriteChanges)
        rows.TableName = If(String.IsNullOrEmpty(tableName), "data", tableName)
        Return New List(Of DataTable) From {head, rows}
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

    ''' <summary>A movement on screen (held or being entered): the movement (M) and its lines.</summary>
    Public Shared Function GetMQDataset(ByVal movement As PI.M) As List(Of DataTable)
        Return DocumentDataset("M", {movement}, movement.Mlines, "data")
    End Function

    ''' <summary>
    ''' A posted movement by its reference: its first row as the movement (M), its rows
    ''' (velvatix_PI_ME) as the lines; a reference with no rows gives both tables empty.
    ''' </summary>
    Public Shared Function GetMQDataset(ByVal mvmntRef As String, Optional ByVal tableName As String = "data") As List(Of DataTable)
        Dim rows As PI.IAList = PI.IAList.GetIAListByMvmntRef(mvmntRef)
        Return DocumentDataset("M", rows.Take(1), rows, tableName)
    End Function

    ''' <summary>Item inquiry: the item (IR; none where the code is not on file) and its posted movements.</summary>
    Public Shared Function GetIQDataset(ByVal itemCode As String, Optional ByVal tableName As String = "data") As List(Of DataTable)
        itemCode = If(itemCode, String.Empty).Trim
        Dim item As PB.IRInfo = Nothing
        Dim items As New List(Of PB.IRInfo)
        If PB.IRInfoList.ContainsCode(itemCode, item) Then items.Add(item)
        Return DocumentDataset("IR", items, PI.IAList.GetByDic(New Dictionary(Of String, String) From {{"ItemCode", itemCode}}), tableName)
    End Function

    ''' <summary>Asset inquiry: the asset (AR; none where the code is not on file) and its ledger lines.</summary>
    Public Shared Function GetSQDataset(ByVal assetCode As String, Optional ByVal tableName As String = "data") As List(Of DataTable)
        assetCode = If(assetCode, String.Empty).Trim
        Dim asset As FA.ARInfo = Nothing
        Dim assets As New List(Of FA.ARInfo)
        If FA.ARInfoList.ContainsCode(assetCode, asset) Then assets.Add(asset)
        Return DocumentDataset("AR", assets, LA.LQList.GetByAsset(assetCode), tableName)
    End Function

    ''' <summary>A journal on screen (held, recalled or being entered): the journal (J) and its lines.</summary>
    Public Shared Function GetJQDataset(ByVal journal As LA.J) As List(Of DataTable)
        Return DocumentDataset("J", {journal}, journal.Lines, "data")
    End Function

    ''' <summary>
    ''' A posted journal of the current ledger (velvatix_LA_LEDGER) by its number, with at most
    ''' maxLines of its lines; a number not posted gives the journal without lines.
    ''' </summary>
    Public Shared Function GetJQDataset(ByVal jrnalNo As Integer, Optional ByVal maxLines As Integer = Integer.MaxValue) As List(Of DataTable)
        Dim journal As LA.J = LA.J.GetJ(jrnalNo, CChar(Helper.Context.velvatixContext.CurrentLDG))
        Return DocumentDataset("J", {journal}, journal.Lines.Take(maxLines), "data")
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
