' Reads audit entries from the velvatix_AUDLOG table into a read-only CSLA list and reshapes them
' into DataTables for reports. Each shared query method builds SQL text and a parameter dictionary
' and passes them to GetLog. GetLog wraps them in FilterCriteria and calls DataPortal.Fetch, which
' reaches DataPortal_Fetch; that opens the connection, and ExecuteFetch adds one ALOGInfo per row.
' Every query except GetLogOfUser also filters DTB by Context.velvatixContext.CurrentBECode().
' GetReportDatasetOf builds a report table from one source's entries, adding a column for each XML
' attribute of the first entry's audit data.
Imports velvatix.Helper
Imports System.Collections.Generic
Imports System.Xml.Linq
Imports Csla
Imports Csla.Core
Imports Csla.Data

'StartCod0051
<Serializable()> _
Public Class ALOGInfoList
    Inherits ReadOnlyListBase(Of ALOGInfoList, ALOGInfo)

    Private Shared _DTB As String = String.Empty

    ''' <summary>
    ''' The audit report's data: one table for each class whose records the list holds, named
    ''' after the class.
    ''' </summary>
    Public Function GetMyReportDataset() As List(Of DataTable)
        ' Builds one table per distinct Source, in order of first appearance, each named after its
        ' source; sources A, B, A give two tables, A then B.
        Return (From source In (From entity As ALOGInfo In Me Select entity.Source).Distinct
                Select GetReportDatasetOf(source)).ToList
    End Function

    ''' <summary>
    ''' If no entry matches pClassName, temp.First throws. The outer Catch logs it, and the table
    ''' comes back with only the seven common columns and no rows.
    ''' </summary>
    Public Function GetReportDatasetOf(pClassName As String, Optional tableName As String = "") As DataTable
        Dim temp As List(Of ALOGInfo) =
            (From entity As ALOGInfo In Me
             Where entity.Source = pClassName).ToList

        Dim table As New DataTable(pClassName)

        ' An empty or Nothing tableName keeps pClassName as the table name.
        If Not String.IsNullOrEmpty(tableName) Then
            table.TableName = tableName
        End If

        table.BeginLoadData()
        'Common columns
        table.Columns.Add(New DataColumn("TimeStamp") With {
            .DataType = Now.GetType()
            })
        table.Columns.Add("Operator")
        table.Columns.Add("Workstation")
        table.Columns.Add("Activity")
        table.Columns.Add("PbfCode")
        table.Columns.Add("FormDataId")
        table.Columns.Add("FormAction")

        'Dynamic columns
        Try
            ' The first entry alone decides the dynamic columns, so attributes that appear only in
            ' later entries are not reported.
            Dim firstXml As String = temp.First.AuditData
            ' AuditData may be stored compressed, so it is expanded before it is parsed as XML.
            If Compressor.IsCompressedString(firstXml) Then
                firstXml = Compressor.Decompress(firstXml)
            End If
            Dim xitem As XElement = XElement.Parse(firstXml)
            Dim tempAttrib As List(Of XAttribute) =
             (From attr As XAttribute In xitem.Attributes
              Select attr).ToList

            For Each xattr As XAttribute In tempAttrib
                table.Columns.Add(xattr.Name.ToString)
            Next
            Dim newRow As DataRow
            For Each item As ALOGInfo In temp
                newRow = table.NewRow
                newRow("TimeStamp") = item.TimeStamp
                newRow("Operator") = item.Operator
                newRow("Workstation") = item.Workstation
                newRow("Activity") = item.Activity
                newRow("PbfCode") = item.PbfCode
                newRow("FormDataId") = item.FormDataId
                newRow("FormAction") = item.FormAction

                ' If an entry lacks one of the first entry's attributes, Attribute returns Nothing
                ' and reading Value throws. The empty Catch swallows this, so the row keeps any
                ' attributes set before that point. For example, with columns a and b and an entry
                ' holding only a, column a is filled and b stays DBNull.
                Try
                    Dim infoXml As String = item.AuditData
                    If Compressor.IsCompressedString(infoXml) Then
                        infoXml = Compressor.Decompress(infoXml)
                    End If
                    Dim info As XElement = XElement.Parse(infoXml)
                    For Each xattr As XAttribute In tempAttrib
                        newRow(xattr.Name.ToString) = info.Attribute(xattr.Name).Value
                    Next
                Catch ex As Exception

                End Try

                ' Rows are added even when their audit XML could not be read, so every matching
                ' entry shows up with at least its common fields.
                table.Rows.Add(newRow)
            Next
            table.EndLoadData()
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

        Return table
    End Function

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode()
    End Sub

    Public Shared Function GetLogForCategory(ByVal Source As String) As ALOGInfoList
        ' Newest entries come first.
        Dim pSQLText As String = <Script>SELECT * FROM velvatix_AUDLOG WHERE [SOURCE] = @SOURCE AND DTB=@DTB ORDER BY TIME_STAMP DESC</Script>.Value
        Dim pParameters As New Dictionary(Of String, String) From {
            {"@SOURCE", Source},
            {"@DTB", Context.velvatixContext.CurrentBECode()}
        }
        Return GetLog(pSQLText, pParameters)
    End Function
    Public Shared Function GetLogForCategoryAndKey(ByVal Source As String, ByVal key As String) As ALOGInfoList
        ' DATA_KEY is matched with LIKE, so a key such as "12%" returns every record whose key
        ' starts with 12.
        Dim pSQLText As String = <Script>SELECT * FROM velvatix_AUDLOG WHERE [SOURCE] = @SOURCE AND DTB=@DTB AND DATA_KEY like @KEY ORDER BY TIME_STAMP DESC</Script>.Value
        Dim pParameters As New Dictionary(Of String, String) From {
            {"@SOURCE", Source},
            {"@DTB", Context.velvatixContext.CurrentBECode()},
            {"@KEY", key}
        }
        Return GetLog(pSQLText, pParameters)
    End Function
    Public Shared Function GetLoggedCategories() As List(Of SimpleInfo)
        ' The context code is embedded as a SQL literal with each single quote doubled, so O'K is
        ' sent as 'O''K'.
        Dim strSQL As String = <Script>SELECT DISTINCT(SOURCE) FROM velvatix_AUDLOG WHERE DTB='<%= Replace(Context.velvatixContext.CurrentBECode(), "'", "''") %>'</Script>.Value.Trim

        Dim resultlist As New List(Of SimpleInfo)
        Dim table As DataTable = SQLCommander.Extract(strSQL, "", 0)
        Dim value As String
        Dim mInfo As SimpleInfo
        For Each row As DataRow In table.Rows
            value = DNz(row(0), String.Empty).Trim
            mInfo = New SimpleInfo With {
            ._Code = value,
            ._Description = value.Leaf().ResStr
            }
            resultlist.Add(mInfo)
        Next
        Return resultlist
    End Function

    Public Shared Function GetLogForRecord(ByVal Source As String, ByVal pKey As String) As ALOGInfoList
        ' Matches the key exactly and sets no ORDER BY, unlike GetLogForCategoryAndKey.
        Dim pSQLText As String =
            <Script>
                         SELECT * FROM velvatix_AUDLOG WHERE [SOURCE] = @SOURCE AND [DATA_KEY] = @KEY AND DTB=@DTB
                     </Script>.Value
        Dim pParameters As New Dictionary(Of String, String) From {
            {"@SOURCE", Source},
            {"@KEY", pKey},
            {"@DTB", Context.velvatixContext.CurrentBECode()}
        }
        Return GetLog(pSQLText, pParameters)
    End Function

    ''' <summary>
    ''' A Nothing object gives an empty list without touching the database. Otherwise the source is
    ''' the leaf of the type's class schema name, and the key is Obj.ToString, which must therefore
    ''' equal the stored DATA_KEY.
    ''' </summary>
    Public Shared Function GetLogForRecord(ByVal Obj As Object) As ALOGInfoList
        If Obj Is Nothing Then
            Return New ALOGInfoList()
        End If
        Return GetLogForRecord(Obj.GetType.ToClassSchemaName.Leaf, Obj.ToString)
    End Function


    Public Shared Function GetLogOfUser(ByVal pUser As String) As ALOGInfoList
        ' Not limited to the current DTB and not ordered.
        Dim pSQLText As String =
            <Script>
                         SELECT * FROM velvatix_AUDLOG WHERE [OPERATOR] = @OPERATOR
                     </Script>.Value
        Dim pParameters As New Dictionary(Of String, String) From {
            {"@OPERATOR", pUser}
        }
        Return GetLog(pSQLText, pParameters)
    End Function

    Private Shared Function GetLog(ByVal pSQLText As String, ByVal pParameters As Dictionary(Of String, String)) As ALOGInfoList
        Dim criteria As New FilterCriteria()
        criteria._sqlText = pSQLText
        criteria._parameters = pParameters
        Return DataPortal.Fetch(Of ALOGInfoList)(criteria)
    End Function


    Private Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        ' Change notifications are paused and the read-only flag is lifted so Add can fill the
        ' list. Both are restored after a normal load.
        Me.RaiseListChangedEvents = False
        IsReadOnly = False
        Using cn As New SqlClient.SqlConnection(Database.LanletecConnection)
            cn.Open()
            ExecuteFetch(cn, criteria)
        End Using
        IsReadOnly = True
        Me.RaiseListChangedEvents = True
    End Sub


    Private Sub ExecuteFetch(ByVal cn As SqlClient.SqlConnection, ByVal criteria As FilterCriteria)
        Using cm As SqlClient.SqlCommand = cn.CreateCommand()
            cm.CommandType = CommandType.Text
            cm.CommandText = criteria._sqlText
            If criteria._parameters IsNot Nothing Then
                For Each param As KeyValuePair(Of String, String) In criteria._parameters
                    ' A Nothing value is sent as an empty string, so it matches '' rather than
                    ' NULL.
                    cm.Parameters.AddWithValue(param.Key, If(param.Value, String.Empty))
                Next
            End If
            Using dr As New SafeDataReader(cm.ExecuteReader())
                Dim info As ALOGInfo
                While dr.Read()
                    info = ALOGInfo.GetALOGInfo(dr)
                    Me.Add(info)
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Serializable so the criteria can travel through the CSLA data portal.
    ''' </summary>
    <Serializable()> _
    Private Class FilterCriteria
        Public _sqlText As String = String.Empty
        Public _parameters As New Dictionary(Of String, String)
    End Class

End Class

'EndCod0051
