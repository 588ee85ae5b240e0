' Keeps one process-wide, read-only list of category rows from velvatix_RFMSC for the current
' business entity code, and builds lookups, a validation rule, an XML export and a report table on
' it. GetCATEGORYInfoList is the single way into the cache. It reloads through DataPortal.Fetch
' when the list was cleared or the entity code in velvatixContext has changed, and the fetch
' queries with the shared _DTB set just before it. InvalidateCache only drops the list, so the
' next read reloads it.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Csla
Imports System.ComponentModel
Imports Csla.Data
Imports System.Xml.Linq
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO.LA
Imports spc = System.String
Imports dte = System.DateTime
Imports bln = System.Boolean

<Serializable()> _
Public Class CATEGORYInfoList
    Inherits ReadOnlyListBase(Of CATEGORYInfoList, CATEGORYInfo)

#Region " Synchronous Retrieval Routines "
    ''' <summary>
    ''' Cached list and the entity code it was loaded for; both are shared, so all callers in the
    ''' process see one list.
    ''' </summary>
    Private Shared _list As CATEGORYInfoList
    Private Shared _DTB As String = String.Empty
    ''' <summary>
    ''' Makes DataPortal_Fetch loads run one at a time.
    ''' </summary>
    Private Shared _lockObj As New Object

    ''' <summary>
    ''' Exports categories whose Code lies between Code_From and Code_To inclusive, by string
    ''' comparison, to an XML file; e.g. "A" to "C" takes "B1" but not "D1". Each match reloads its
    ''' full CATEGORY object, which ObjectAdapter adds as a row. Returns the number of rows written.
    ''' </summary>
    Public Shared Function TransferOut(ByVal Code_From As String, ByVal Code_To As String, ByVal FileName As String) As Integer
        Dim dt As New DataTable(GetType(CATEGORY).ToString)

        Dim adp As New ObjectAdapter
        For Each iz As CATEGORYInfo In GetCATEGORYInfoList()
            If iz.Code >= Code_From AndAlso iz.Code <= Code_To Then
                adp.Fill(dt, CATEGORY.GetBO(iz.ToString))
            End If
        Next
        ' Drops business-object state columns that are not category data; if one is absent, Remove
        ' throws, the catch ignores it, and the removals after it are skipped.
        Try
            dt.Columns.Remove("IsNew")
            dt.Columns.Remove("IsValid")
            dt.Columns.Remove("IsSavable")
            dt.Columns.Remove("IsDeleted")
            dt.Columns.Remove("IsDirty")
            dt.Columns.Remove("BrokenRulesCollection")
        Catch ex As Exception

        End Try
        ' Attribute mapping writes each row as one element whose field values are attributes.
        For Each col As DataColumn In dt.Columns
            col.ColumnMapping = MappingType.Attribute
        Next
        dt.WriteXml(FileName)
        Return dt.Rows.Count
    End Function

    ''' <summary>
    ''' Clears the cache first so the report reflects the current table, then flattens the list into
    ''' one DataTable returned as a one-item list.
    ''' </summary>
    Public Shared Function GetMyReportDataset() As List(Of System.Data.DataTable)
        InvalidateCache()
        Dim items As List(Of CATEGORYInfo) = GetCATEGORYInfoList().ToList
        Dim MyShredder As New ObjectShredder(Of CATEGORYInfo)
        Dim DataSet As New List(Of System.Data.DataTable)
        DataSet.Add(MyShredder.Shred(items, Nothing, LoadOption.OverwriteChanges))
        Return DataSet
    End Function

    Private Sub New()
        ' prevent direct creation
        _DTB = velvatixContext.CurrentBECode
    End Sub


    ''' <summary>
    ''' Returns the cached entry, or an empty entry whose description and header come from
    ''' NDInfoList for a letter-plus-digit code such as "A1", and otherwise from the resource string
    ''' named by the code.
    ''' </summary>
    Public Shared Function GetCATEGORYInfo(ByVal pCategory As String) As CATEGORYInfo
        Dim RetVal As CATEGORYInfo = CATEGORYInfo.EmptyCATEGORYInfo(pCategory)
        If Not ContainsCode(pCategory, RetVal) Then
            If pCategory.MatchesRegExp("^[A-Z][0-9]$", True) Then
                RetVal._descriptn = NDInfoList.GetDescription(pCategory)
                RetVal._header = NDInfoList.GetDescription(pCategory)
            Else
                RetVal._descriptn = ResStr(pCategory)
                RetVal._header = ResStr(pCategory)
            End If
        End If
        Return RetVal
    End Function
    Public Shared Function GetDescription(ByVal pCategory As String) As String
        Return GetCATEGORYInfo(pCategory).Description
    End Function


    Public Shared Function GetCATEGORYInfoList() As CATEGORYInfoList
        ' _DTB must be updated before Fetch because DataPortal_Fetch reads it for its query.
        If _list Is Nothing OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of CATEGORYInfoList)(New FilterCriteria())
        End If
        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' Tests membership in SysCats values; RetInfo gets an empty entry for the code whether or not
    ''' it matches.
    ''' </summary>
    Public Shared Function ContainsSysCode(ByVal pCategory As String, Optional ByRef RetInfo As CATEGORYInfo = Nothing) As bln
        Dim RetVal As CATEGORYInfo = CATEGORYInfo.EmptyCATEGORYInfo(pCategory)
        If SysCats.GetMyValues().Contains(pCategory) Then
            RetInfo = RetVal
            Return True
        Else
            RetInfo = RetVal
            Return False
        End If
    End Function

    ''' <summary>
    ''' Searches the cached list in order with CATEGORYInfo.CompareTo; the first match goes to
    ''' RetInfo, and otherwise RetInfo gets an empty entry and the result is False.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pCategory As String, Optional ByRef RetInfo As CATEGORYInfo = Nothing) As bln

        Dim RetVal As CATEGORYInfo = CATEGORYInfo.EmptyCATEGORYInfo(pCategory)
        Dim r As IEnumerable(Of CATEGORYInfo) = _
        From info In CATEGORYInfoList.GetCATEGORYInfoList _
        Where info.CompareTo(pCategory) = 0

        For Each found As CATEGORYInfo In r
            RetInfo = found
            Return True
        Next
        RetInfo = RetVal
        Return False
    End Function

    ''' <summary>
    ''' Validation rule form: reads the property named in e.PropertyName from Target by late binding
    ''' and passes empty values, fixed system names such as "LO", any letter-plus-digit code, and
    ''' cached codes; anything else gets the broken-rule message and fails.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal Target As Object, ByVal e As Validation.RuleArgs) As Boolean

        Dim Key As String = CStr(CallByName(Target, e.PropertyName, CallType.Get))
        'Quick test for empty Category - means don't test any further

        If String.IsNullOrEmpty(Key) Then Return True
        'Quick test for "System Names" - catches most cases
        If Key.MatchesRegExp("^CA$|^AR$|^[A-Z][0-9]$|^LO$|^NA$|^BK$|^CN$|^IR$|^Period$|^LOC$|^ND$|^NC$|^DC$|^CV$|^JP$|^RD$|^EMP$|^EQU$|^QD$", True) Then Return True

        If CATEGORYInfoList.ContainsCode(Key) Then Return True
        e.Description = String.Format(ResStr("NOSUCHITEM"), ResStr("LookupCategory"), Key)
        Return False


    End Function
    Public Shared Function GetValidatedCategories() As CATEGORYInfoList
        If _DTB <> velvatixContext.CurrentBECode Then
            InvalidateCache()
        End If

        ' Builds a separate list holding only entries not flagged NonValidated; read-only and
        ' change events are switched off while adding and restored before it is returned.
        Dim RetVal As New CATEGORYInfoList
        RetVal.RaiseListChangedEvents = False
        RetVal.IsReadOnly = False
        For Each di As CATEGORYInfo In (From c As CATEGORYInfo In GetCATEGORYInfoList _
        Where Not c.NonValidated).ToList
            RetVal.Add(di)
        Next
        RetVal.RaiseListChangedEvents = True
        RetVal.IsReadOnly = True
        Return RetVal
    End Function

    <Serializable()> _
    Private Class FilterCriteria
    End Class
    ''' <summary>
    ''' Loads every CAT row for the entity code in _DTB under the shared lock, with events and
    ''' read-only switched off while rows are added.
    ''' </summary>
    Private Overloads Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            Me.RaiseListChangedEvents = False
            Me.IsReadOnly = False

            Using cn As New SqlConnection(Database.LanletecConnection)
                cn.Open()
                Using cm As SqlCommand = cn.CreateCommand
                    cm.CommandType = CommandType.Text
                    cm.CommandText = "SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB"
                    cm.Parameters.AddWithValue("@VELVATIX_DB", _DTB)
                    cm.Parameters.AddWithValue("@VELVATIX_TB", "CAT")

                    Using dr As New SafeDataReader(cm.ExecuteReader)
                        Dim z As CATEGORYInfo
                        While dr.Read()
                            z = CATEGORYInfo.GetCATEGORYInfo(dr)
                            Me.Add(z)
                        End While
                    End Using
                End Using
            End Using
            Me.IsReadOnly = True
            Me.RaiseListChangedEvents = True
        End SyncLock
    End Sub

#End Region

End Class
