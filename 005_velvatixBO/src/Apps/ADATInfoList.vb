' Keeps a process-wide, read-only cache of every row in velvatix_APPS_DATA as ADATInfo items,
' loaded once through the CSLA data portal. A dictionary keyed by code is built lazily from that
' list. Lookups by line number, the validation rule handler, an XML export of ADAT business
' objects in a code range, and a report table all read through GetADATInfoList. After the
' underlying data changes, InvalidateCache must be called; the next access then refetches both the
' list and the dictionary.
Imports Csla
Imports System.ComponentModel
Imports Csla.Data
Imports velvatix.Helper

Namespace Apps
<Serializable()> _
Public Class ADATInfoList
    Inherits ReadOnlyListBase(Of ADATInfoList, ADATInfo)

#Region " Shared Methods "


    ''' <summary>
    ''' Shared cache filled on first call to GetADATInfoList and cleared only by InvalidateCache.
    ''' </summary>
    Private Shared _list As ADATInfoList
    ''' <summary>
    ''' Code-to-item index derived from _list; it is cleared together with _list so the two never
    ''' describe different fetches.
    ''' </summary>
    Private Shared _adatDic As Dictionary(Of String, ADATInfo)
    ''' <summary>
    ''' Serializes DataPortal_Fetch across threads in this process.
    ''' </summary>
    Private Shared _lockObj As New Object


    ''' <summary>
    ''' Code_From and Code_To are compared as strings, not numbers: with the range "1" to "3", code
    ''' "10" is included because "10" sorts between them. The result is the number of rows written
    ''' to FileName.
    ''' </summary>
    Public Shared Function TransferOut(ByVal Code_From As String, ByVal Code_To As String, ByVal FileName As String) As Integer
        Dim daTable As New DataTable(GetType(ADAT).ToString)
        Dim daAdapter As New ObjectAdapter
        For Each itm In GetADATInfoList()
            If itm.Code >= Code_From AndAlso itm.Code <= Code_To Then
                daAdapter.Fill(daTable, ADAT.GetBO(itm.ToString))
            End If
        Next
        Try
            ' These state columns come from the CSLA base class, not from stored data. If any
            ' Remove fails, the catch ends the sequence silently and the columns after it stay in
            ' the table.
            daTable.Columns.Remove("IsNew")
            daTable.Columns.Remove("IsValid")
            daTable.Columns.Remove("IsSavable")
            daTable.Columns.Remove("IsDeleted")
            daTable.Columns.Remove("IsDirty")
            daTable.Columns.Remove("BrokenRulesCollection")
        Catch ex As Exception
        End Try
        For Each col As DataColumn In daTable.Columns
            ' Attribute mapping makes WriteXml emit each row as one element with every column as
            ' an XML attribute.
            col.ColumnMapping = MappingType.Attribute
        Next

        daTable.WriteXml(FileName)
        Return daTable.Rows.Count
    End Function

    ''' <summary>
    ''' Export all SubClass MyType 
    ''' </summary>
    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        '-- Force an invalidate of the Cache
        ADATInfoList.InvalidateCache()
        '-- Create a new instance of ToList()
        Dim tbList As List(Of ADATInfo) = GetADATInfoList.ToList
        '-- Create the ObjectShredder instance
        Dim shredder As New ObjectShredder(Of ADATInfo)
        '-- Prepare and shred the data into the datatable
        Dim rptDSList As New List(Of DataTable)
        ' The list always holds exactly one table, shredded from a fresh fetch because the cache
        ' was invalidated first.
        rptDSList.Add(shredder.Shred(tbList, Nothing, LoadOption.OverwriteChanges))
        Return rptDSList
    End Function


    ''' <summary>
    ''' Never returns Nothing: a code that is not found yields the EmptyADATInfo placeholder for
    ''' pLineNo.
    ''' </summary>
    Public Shared Function GetADATInfo(ByVal pLineNo As Integer) As ADATInfo
        '-- usage: Private _product As ProductInfo = ProductInfo.GetProductInfo(value)
        '-- Do not make last parameter optional or empty object will be stored 
        '-- in collection if attemppting to find ProductID that does not exist
        Dim nullADATInfo As ADATInfo = velvatix.BO.Apps.ADATInfo.EmptyADATInfo(pLineNo)
        ' The Boolean result is ignored; only the ByRef item matters here.
        ContainsCode(pLineNo, nullADATInfo)
        Return nullADATInfo
    End Function

    Public Shared Function GetDescription(ByVal pLineNo As Integer) As String
        Return GetADATInfo(pLineNo).Description
    End Function

    Public Shared Function GetADATInfoList() As ADATInfoList
        If _list Is Nothing Then
            _list = DataPortal.Fetch(Of ADATInfoList)(New FilterCriteria)
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
        _adatDic = Nothing
    End Sub

    Public Shared Function ContainsCode(ByVal pLineNo As Integer, Optional ByRef RetInfo As ADATInfo = Nothing) As Boolean
        '-- Instance required: do not comment out the following line or set to nothing!
        RetInfo = velvatix.BO.Apps.ADATInfo.EmptyADATInfo(pLineNo)

        ' Keys are the string form of the number, so 12 is looked up as "12" and must match
        ' ADATInfo.Code exactly.
        If GetADATDic.ContainsKey(CStr(pLineNo)) Then
            RetInfo = GetADATDic(CStr(pLineNo))
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Function ContainsCode(ByVal Target As Object, ByVal e As Validation.RuleArgs) As Boolean
        ' the value may be in a numeric property or could be numeric string
        Dim value As String = CallByName(Target, e.PropertyName, CallType.Get)

        ' An empty value passes this rule, leaving any required-value check to other rules.
        If String.IsNullOrEmpty(value) Then
            Return True
        End If

        ' A value that is not numeric makes CInt throw instead of failing the rule.
        Dim pLineNo As Integer = CInt(value)
        Dim RetInfo As ADATInfo = Nothing
        If ContainsCode(pLineNo, RetInfo) Then
            Return True
        Else
            e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ADAT"), value)
            Return False
        End If

    End Function

#End Region

#Region " Factoy Methods "
    <Serializable()> _
    Private Class FilterCriteria
        '-- add criteria fields here
    End Class

    Private Sub New()
        '-- prevent direct creation
        '-- require use of factory method
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            ' List-changed events are suppressed and the read-only flag is lifted while rows are
            ' added, then both are restored after the reader is consumed.
            RaiseListChangedEvents = False

            IsReadOnly = False
            Using cn As New SqlClient.SqlConnection(Database.LanletecConnection)
                cn.Open()
                Using cm As SqlClient.SqlCommand = cn.CreateCommand
                    cm.CommandType = CommandType.Text
                    cm.CommandText = _
                      <SqlText>SELECT * FROM velvatix_APPS_DATA </SqlText>.Value.Trim

                    Using dr = New SafeDataReader(cm.ExecuteReader)
                        While dr.Read
                            Dim itm As ADATInfo = ADATInfo.GetADATInfo(dr)
                            Me.Add(itm)
                        End While
                    End Using

                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock
    End Sub

    ''' <summary>
    ''' The dictionary is built in a local variable and stored in _adatDic only when complete, so
    ''' other callers see either Nothing or a finished index.
    ''' </summary>
    Private Shared Function GetADATDic() As Dictionary(Of String, ADATInfo)
        Dim dic As Dictionary(Of String, ADATInfo) = _adatDic
        If dic Is Nothing Then
            dic = New Dictionary(Of String, ADATInfo)
            For Each AIfromList As ADATInfo In GetADATInfoList()
                ' Dictionary.Add throws on a repeated Code, so codes in the fetched list must be
                ' unique.
                dic.Add(AIfromList.Code, AIfromList)
            Next
            _adatDic = dic
        End If
        Return dic
    End Function

#End Region

End Class


End Namespace
