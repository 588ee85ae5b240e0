' Models lookup-table entries and a shared, cached list of them for the current backend code. Each
' LOOKUPInfo is built either from a velvatix_LOOKUP row read by DataPortal_Fetch or from a row of
' a QD extract when its category carries a query ID, and is identified as "Category:Code".
' LOOKUPInfoList keeps three shared caches: the full fetched list, per-category dictionaries keyed
' by code, and per-query dictionaries. A backend code different from the one stored in _DTB leads
' to reload or reset. Lookups go through GetLUDicByCategory, which builds a category's dictionary
' from the full list on first use. The list getters keep only items whose DAG the user can access,
' and the TransferOut methods export entries in a code range to XML.
Imports velvatix.Helper
Imports System.Text.RegularExpressions
Imports velvatix.BO.SQLBuilder

Imports System.Linq

''' <summary>
''' 查找表一項資料.
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class LOOKUPInfo
Inherits Csla.ReadOnlyBase(Of LOOKUPInfo)
Implements IComparable
Implements IInfo
Implements IInfoStatus
Implements INavigatorItem
''' <summary>
''' 分類碼
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public ReadOnly Property Group() As String Implements IInfo.Group, INavigatorItem.Group
    Get
        Return _lookupCategory
    End Get
End Property
''' <summary>
''' Backs both Group and LookupCategory; it comes from the LOOKUP_CATEGORY column, from the
''' CATEGORYInfo's LookupCategory for query-built items, or from the argument for empty items.
''' </summary>
Private _lookupCategory As String = String.Empty

''' <summary>The category the entry belongs to (its Group).</summary>
Public ReadOnly Property LookupCategory() As String
    Get
        Return _lookupCategory
    End Get
End Property
' 碼.
' 格式 "XXXXXXXXXX"
''' <summary>
''' 碼(Code)
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public ReadOnly Property Code() As String Implements IInfo.Code, INavigatorItem.Code
    Get
        Return _code
    End Get
End Property
Private _code As String = String.Empty
' 碼2.
' 格式 "XXXXXXXXXX"
''' <summary>
''' 碼2(LookupAlt)
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public ReadOnly Property LookupAlt() As String
    Get
        Return _lookupAlt
    End Get
End Property
Private _lookupAlt As String = String.Empty
' 中文名稱.
' 格式 "XXXXXXXXXXXXXXXXXXXX"
''' <summary>
'''  說明(Descriptn)
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public ReadOnly Property Descriptn() As String
    Get
        Return _descriptn
    End Get
End Property
Private _descriptn As String = String.Empty
' 第二(英文)名稱
' 格式 "X....X"
''' <summary>
''' 說明(Descriptn1)
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public ReadOnly Property Descriptn1() As String
    Get
        Return _descriptn1
    End Get
End Property
Private _descriptn1 As String = String.Empty
' Status.
' 格式 "X"
''' <summary>
''' 狀態號碼
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public ReadOnly Property Status() As Byte Implements IInfoStatus.Status
    Get
        Dim ret As Byte
        ' The raw status is trimmed and upper-cased first, so " c" gives 1 and "S" gives 2;
        ' anything else, including an empty string, gives 0.
        Select Case _status.ToUpper.Trim
            Case "C"
                ret = 1
            Case "S"
                ret = 2
            Case Else
                ret = 0
        End Select
        Return ret
    End Get
End Property
''' <summary>
''' 狀態
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public ReadOnly Property Suspense() As String
    Get
        Return _status
    End Get
End Property
Private _status As String = String.Empty
''' <summary>
''' Set only by the data-reader constructor from part of STATUS; query-built and empty items keep an
''' empty DAG, and that empty value is what the list getters pass to DAG.CanAccess.
''' </summary>
Private _dag As String = String.Empty
Public ReadOnly Property DAG() As String Implements INavigatorItem.DAG
    Get
        Return _dag
    End Get
End Property
''' <summary>The item's key (its ToString).</summary>
Public Function Key() As String Implements IInfo.Key
    Return ToString()
End Function
Protected Overrides Function GetIdValue() As Object
    ' Trims both parts, so category "AB " with code "01" gives "AB:01"; CompareTo parses IDs in
    ' the same form.
    Return String.Format("{0}:{1}", _lookupCategory.Trim, _code.Trim)
End Function
''' <summary>
''' Compares this item with an ID in the form "Category:Code".
''' </summary>
''' <param name="IDObject"></param>
''' <returns></returns>
''' <remarks></remarks>
Public Function CompareTo(ByVal IDObject As Object) As Integer Implements IComparable.CompareTo
    Dim Result As Integer

    ' 重新切出 category/code.
    Dim text1 As String = IDObject.ToString
    ' The first alternative matches from the start up to the first colon and the second matches
    ' each run after a colon, so "AB:01" yields "AB" then "01", "AB:" yields "AB" then an empty
    ' string, and text without a colon yields one match.
    Dim mc As MatchCollection = System.Text.RegularExpressions.Regex.Matches(text1, "(?<=[\:])[^\:]*|^[^\:]*")
    Dim cat As String = mc(0).Value.Trim
    ' With no colon the code is Nothing, and String.CompareTo(Nothing) is positive, so an ID
    ' holding only a category never compares equal to an item.
    Dim cod As String = If(mc.Count > 1, mc(1).Value.Trim, Nothing)

    ' 依序判斷 category->code.
    Result = _lookupCategory.Trim.CompareTo(cat)
    If Result <> 0 Then
        Return Result
    End If
    Result = _code.Trim.CompareTo(cod)
    Return Result
End Function
''' <summary>
''' Short cut to LookupAlt
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
    Get
        Return Me.LookupAlt
    End Get
End Property
''' <summary>
''' Short cut to Descriptn
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public ReadOnly Property Description() As String Implements IInfo.Description, INavigatorItem.Description
    Get
        Return Me.Descriptn
    End Get
End Property
Public Sub InvalidateCache() Implements IInfo.InvalidateCache
    Dim catinfo As CATEGORYInfo = CATEGORYInfoList.GetCATEGORYInfo(_lookupCategory)
    ' Items of a query-backed category live in the per-query cache, so only that cache is dropped;
    ' for a table category every shared cache is cleared, including the full list.
    If Not String.IsNullOrEmpty(catinfo.InfoQdID) Then
        LOOKUPInfoList.InvalidateQDCache()
    Else
        LOOKUPInfoList.InvalidateCache()
    End If
End Sub
'Note: To avoid the confusion of namespace, we declare the access level as Friend.
Friend Shared Function GetLOOKUPInfo(ByVal dr As Csla.Data.SafeDataReader) As LOOKUPInfo
    Return New LOOKUPInfo(dr)
End Function

''' <summary>
''' Used by GetLUDicByQueryId after it has renamed the extract's columns; cols holds the renamed
''' headers.
''' </summary>
Friend Shared Function GetLOOKUPInfo(cat As CATEGORYInfo, dr As DataRow, cols As Dictionary(Of String, Integer)) As LOOKUPInfo
    Return New LOOKUPInfo(cat, dr, cols)
End Function

''' <summary>
''' Lookups that find nothing return this, so callers get the asked category and code with empty
''' texts, an empty DAG and Status 0 instead of Nothing.
''' </summary>
Public Shared Function EmptyLOOKUPInfo(Optional ByVal pCategory As String = "", Optional ByVal pCode As String = "") As LOOKUPInfo
    Dim info As New LOOKUPInfo
    With info
        ._lookupCategory = pCategory
        ._code = pCode
    End With
    Return info
End Function

#Region " Create "
Private Sub New()
    ' Require use of factory method
End Sub
''' <summary>
''' Stored columns are right-padded, so only trailing blanks are cut; the STATUS text holds both a
''' DAG part and a status part, split by the LOOKUP class schema through GetSubData for the _dag and
''' _status fields.
''' </summary>
Private Sub New(ByVal dr As Csla.Data.SafeDataReader)
    _lookupCategory = dr.GetString("LOOKUP_CATEGORY").TrimEnd
    _code = dr.GetString("CODE").TrimEnd
    _lookupAlt = dr.GetString("LOOKUP_ALT").TrimEnd
    _descriptn = dr.GetString("DESCRIPTN").TrimEnd
    _descriptn1 = dr.GetString("DESCRIPTN1").TrimEnd
    Dim s As String = dr.GetString("STATUS").TrimEnd
    _dag = BusinessRules.ClassSchema(Of velvatix.BO.LOOKUP).GetSubData("_dag", s).Trim
    _status = BusinessRules.ClassSchema(Of velvatix.BO.LOOKUP).GetSubData("_status", s).Trim
End Sub
Private Sub New(cat As CATEGORYInfo, row As DataRow, cols As Dictionary(Of String, Integer))
    _lookupCategory = cat.LookupCategory
    Dim cl As Integer = cat.Len
    ' A field is set only if its renamed column exists; DNz is given String.Empty as fallback for
    ' the cell, and the code also passes through StrUtilities.FitRight with the category's Len and
    ' a space before trimming.
    If cols.ContainsKey("Code") Then _code = StrUtilities.FitRight(StrUtilities.DNz(row("Code"), String.Empty), cl, " "c).Trim
    If cols.ContainsKey("LookupAlt") Then _lookupAlt = StrUtilities.DNz(row("LookupAlt"), String.Empty).Trim
    If cols.ContainsKey("Descriptn") Then _descriptn = StrUtilities.DNz(row("Descriptn"), String.Empty).Trim
    If cols.ContainsKey("Descriptn1") Then _descriptn1 = StrUtilities.DNz(row("Descriptn1"), String.Empty).Trim
    If cols.ContainsKey("Status") Then _status = StrUtilities.DNz(row("Status"), String.Empty).Trim
End Sub
#End Region

#Region " Implement IInfo "
''' <summary>
''' Group name
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
<System.Xml.Serialization.XmlIgnoreAttribute()> Public ReadOnly Property GroupName() As String Implements IInfo.GroupName, INavigatorItem.GroupName
    Get
        ' Resolved on each read through CATEGORYInfoList rather than stored, and left out of XML
        ' serialization.
        Return CATEGORYInfoList.GetDescription(_lookupCategory)
    End Get
End Property
<System.Xml.Serialization.XmlIgnoreAttribute()> _
Public Property URLCommand As String Implements IInfo.URLCommand, INavigatorItem.URLCommand
#End Region

End Class
''' <summary>Remarks
''' 請使用 LOOKUP.xml 格式
''' corresponding codes for backend table (LOOKUP):
''' Column_Name	Type	Table_DB_Name	Default
''' LOOKUP_CATEGORY	CHAR(1)	LOOKUP_CATEGORY	' '
''' CODE	CHAR(1)	LOOKUP_CATEGORY	' '
''' LOOKUP_ALT	CHAR(3)	LOOKUP_CATEGORY	'   '
''' DESCRIPTN	CHAR(20)	LOOKUP_CATEGORY	'                    '
''' DESCRIPTN1	CHAR(40)	LOOKUP_CATEGORY	'                '
''' STATUS	CHAR(1)	LOOKUP_CATEGORY	' '
''' </summary>
''' <remarks></remarks>
<Serializable()> _
Public Class LOOKUPInfoList
Inherits Csla.ReadOnlyListBase(Of LOOKUPInfoList, LOOKUPInfo)
''' <summary>
''' Full, unfiltered list for the backend in _DTB; rebuilt by GetLOOKUPInfoList_Full when Nothing or
''' when the backend code changes.
''' </summary>
Private Shared _list As LOOKUPInfoList
''' <summary>
''' Set only on lists built by GetLOOKUPInfoList_ByCategory; GetDescription returns an empty string
''' when it is empty.
''' </summary>
Private _listCategory As String = String.Empty
Private Shared _DTB As String = String.Empty

#Region " TransferOut "
''' <summary>
''' 匯出區間內(<paramref name="Code_From" />&lt;= X &lt;=<paramref name="Code_To" />)的所有查找值到指定的XML檔
''' </summary>
''' <param name="Code_From">起始碼</param>
''' <param name="Code_To">截止碼</param>
''' <param name="FileName">要生成的XML檔名</param>
''' <remarks>
''' 1. 包含整個數據庫中正好滿足Code_From &lt;= XXX &lt;= Code_To要求的所有LOOKUP的數據.
''' 2. 被導出的資料是以XML的方式序列化存放在FileName內.</remarks>
Public Shared Function TransferOut(ByVal Code_From As String, ByVal Code_To As String, ByVal FileName As String) As Integer
    ' Declare Table Structure.
    Dim tb As New DataTable(GetType(LOOKUP).ToString)
    Dim adp As New Csla.Data.ObjectAdapter
    For Each t As LOOKUPInfo In LOOKUPInfoList.GetLOOKUPInfoList
        ' Codes are compared as text with inclusive bounds and no category filter, so a range of
        ' "1" to "5" also keeps "10", which sorts between them.
        If t.Code < Code_From OrElse t.Code > Code_To Then
            Continue For
        End If
        ' Each kept item is reloaded as a LOOKUP business object by its ID, and the ObjectAdapter
        ' adds it as a row, building columns from its properties.
        adp.Fill(tb, LOOKUP.GetBO(t.ToString))
    Next
    ' Drops the object-state columns that came with the business object before writing; an
    ' exception here is caught and ignored.
    Try
        tb.Columns.Remove("IsNew")
        tb.Columns.Remove("IsValid")
        tb.Columns.Remove("IsSavable")
        tb.Columns.Remove("IsDeleted")
        tb.Columns.Remove("IsDirty")
        tb.Columns.Remove("BrokenRulesCollection")
    Catch ex As Exception
    End Try
    ' Mapping every column as an attribute writes each row as one element with its values as
    ' attributes.
    For Each c As DataColumn In tb.Columns
        c.ColumnMapping = MappingType.Attribute
    Next
    tb.WriteXml(FileName)
    ' The count returned is the number of rows written to the file.
    Return tb.Rows.Count
End Function
''' <summary>
''' 匯出指定類型內區間內(<paramref name="Cat"/> , <paramref name="Code_From" />&lt;= X &lt;=<paramref name="Code_To" />)的所有查找值到指定的XML檔
''' </summary>
''' <param name="Cat">類型碼(Category)</param>
''' <param name="Code_From">起始碼</param>
''' <param name="Code_To">截止碼</param>
''' <param name="FileName">要生成的XML檔名</param>
''' <remarks></remarks>
Public Shared Function TransferOutByCat(ByVal Cat As String, ByVal Code_From As String, ByVal Code_To As String, ByVal FileName As String) As Integer
    ' Declare Table Structure.
    Dim tb As New DataTable(GetType(LOOKUP).ToString)
    Dim adp As New Csla.Data.ObjectAdapter
    For Each t As LOOKUPInfo In LOOKUPInfoList.GetLOOKUPInfoList
        ' Category matches without regard to case, while the code range uses the same text
        ' ordering as TransferOut.
        If Not t.Group.Equals(Cat, StringComparison.OrdinalIgnoreCase) OrElse t.Code < Code_From OrElse t.Code > Code_To Then
            Continue For
        End If
        adp.Fill(tb, LOOKUP.GetBO(t.ToString))
    Next
    Try
        tb.Columns.Remove("IsNew")
        tb.Columns.Remove("IsValid")
        tb.Columns.Remove("IsSavable")
        tb.Columns.Remove("IsDeleted")
        tb.Columns.Remove("IsDirty")
        tb.Columns.Remove("BrokenRulesCollection")
    Catch ex As Exception
    End Try
    For Each c As DataColumn In tb.Columns
        c.ColumnMapping = MappingType.Attribute
    Next
    tb.WriteXml(FileName)
    Return tb.Rows.Count
End Function
#End Region

#Region " InfoList "
Public Sub New()
    MyBase.New()
    ' Constructing any list stores the current backend code in the shared _DTB, which the fetch
    ' query and the cache checks then use.
    _DTB = Context.velvatixContext.CurrentBECode()
End Sub
Public Shared Function GetLOOKUPInfo(ByVal pCategory As String, ByVal pCode As String) As LOOKUPInfo
    Dim ret As LOOKUPInfo = LOOKUPInfo.EmptyLOOKUPInfo(pCategory, pCode)
    ' A miss returns an empty item with the asked category and code; pCode is used as given, while
    ' ContainsCode trims it first.
    If GetLUDicByCategory(pCategory).ContainsKey(pCode) Then
        ret = GetLUDicByCategory(pCategory).Item(pCode)
    End If
    Return ret
End Function
''' <summary>
''' 返回個別的描述
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Function GetDescription(ByVal pCode As String) As String
    If String.IsNullOrEmpty(_listCategory) Then
        Return String.Empty
    Else
        ' Looks the code up in the category this list was built for.
        Return GetLOOKUPInfo(_listCategory, pCode).Description
    End If
End Function
Public Shared Function GetLOOKUPInfoList() As LOOKUPInfoList
    ' A backend change empties every shared cache before the full list is read again.
    If _DTB <> Context.velvatixContext.CurrentBECode Then
        InvalidateCache()
    End If
    Dim list As New LOOKUPInfoList
    ' Events are off and the list is writable only while filling; afterwards it is locked
    ' read-only again.
    list.RaiseListChangedEvents = False
    list.IsReadOnly = False
    For Each info As LOOKUPInfo In GetLOOKUPInfoList_Full()
        ' Only items whose DAG the current user can access are copied, so each call returns a new
        ' filtered list while the shared full list stays unfiltered.
        If velvatix.UsrMan.DAG.CanAccess(info.DAG) Then
            list.Add(info)
        End If
    Next
    list.RaiseListChangedEvents = True
    list.IsReadOnly = True
    Return list
End Function
#Region " Cache "
Private Shared _lockObj As New Object
Private Shared Function GetLOOKUPInfoList_Full() As LOOKUPInfoList
    ' The full table is fetched once per backend code and then reused by every caller.
    If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
        _DTB = Context.velvatixContext.CurrentBECode
        _list = Csla.DataPortal.Fetch(Of LOOKUPInfoList)(New FilterCriteria)
    End If
    Return _list
End Function
''' <summary>
''' Only Get all the items have the same category, e.g. Category="XYZ"
''' </summary>
''' <value></value>
''' <returns></returns>
''' <remarks></remarks>
Public Shared Function GetLOOKUPInfoList_ByCategory(ByVal pCategory As String, Optional ByVal Return_Nothing_If_Not_Found As Boolean = False) As LOOKUPInfoList
    If _DTB <> Context.velvatixContext.CurrentBECode Then
        InvalidateCache()
    End If
    Dim list As New LOOKUPInfoList
    list.RaiseListChangedEvents = False
    list.IsReadOnly = False
    list._listCategory = pCategory
    Dim CatInfo As CATEGORYInfo = Nothing
    ' ContainsCode and ContainsSysCode fill CatInfo through their ByRef argument; the category
    ' code is tried before the system code.
    If CATEGORYInfoList.ContainsCode(pCategory, CatInfo) OrElse _
        CATEGORYInfoList.ContainsSysCode(pCategory, CatInfo) Then
        If Not String.IsNullOrEmpty(CatInfo.InfoQdID) Then
            ' Query-backed categories read the per-query dictionary directly, with the same DAG
            ' filter.
            For Each kvp As KeyValuePair(Of String, LOOKUPInfo) In GetLUDicByQueryId(CatInfo)
                If velvatix.UsrMan.DAG.CanAccess(kvp.Value.DAG) Then list.Add(kvp.Value)
            Next
        Else
            For Each kvp As KeyValuePair(Of String, LOOKUPInfo) In GetLUDicByCategory(pCategory)
                If velvatix.UsrMan.DAG.CanAccess(kvp.Value.DAG) Then list.Add(kvp.Value)
            Next
        End If
    Else
        ' An unknown category gives an empty list unless the caller asks for Nothing instead.
        If Return_Nothing_If_Not_Found Then
            Return Nothing
        End If
    End If
    list.RaiseListChangedEvents = True
    list.IsReadOnly = True
    Return list
End Function
Public Shared Sub InvalidateCache()
    ' Clears all three shared caches; each is rebuilt on its next use.
    _list = Nothing
    _luDic = Nothing
    _luQdDic = Nothing
End Sub
Public Shared Sub InvalidateQDCache()
    ' Leaves the full list and the table-based category dictionaries intact.
    _luQdDic = Nothing
End Sub
#End Region
''' <summary>
''' 以<paramref name="pCode" />於列表中尋找項目，此function 只是快速找尋存在的物件
''' </summary>
''' <param name="pCategory"></param>
''' <param name="pCode"></param>
''' <param name="RetInfo"></param>
''' <returns>如果有找到則返回該項目於listInfo，及functio返回true，否則返回Emptyinfo及function返回false</returns>
''' <remarks></remarks>
Public Shared Function ContainsCode(ByVal pCategory As String, ByVal pCode As String, Optional ByRef RetInfo As LOOKUPInfo = Nothing) As Boolean
    ' A null or empty category returns False without touching RetInfo.
    If String.IsNullOrEmpty(pCategory) Then
        Return False
    End If
    ' The fallback keeps the caller's code with only trailing blanks cut, while the lookup key
    ' below is fully trimmed.
    Dim EmptyInfo As LOOKUPInfo = LOOKUPInfo.EmptyLOOKUPInfo(pCategory.TrimEnd, pCode.TrimEnd)
    pCode = pCode.Trim
    If GetLUDicByCategory(pCategory).ContainsKey(pCode) Then
        RetInfo = CType(GetLUDicByCategory(pCategory).Item(pCode), LOOKUPInfo)
        Return True
    Else
        RetInfo = EmptyInfo
        Return False
    End If
End Function
''' <summary>
''' 以<paramref name="ID" />於列表中尋找項目
''' </summary>
''' <param name="ID"></param>
''' <param name="RetInfo"></param>
''' <returns></returns>
''' <remarks></remarks>
Public Shared Function ContainsID(ByVal ID As String, Optional ByRef RetInfo As LOOKUPInfo = Nothing) As Boolean
    Dim EmptyInfo As LOOKUPInfo = LOOKUPInfo.EmptyLOOKUPInfo()

    ' Scans the DAG-filtered full list, so an item the user cannot access is not found; the first
    ' item whose CompareTo with ID is 0 is returned, e.g. "AB:01" finds category "AB", code "01".
    For Each found As LOOKUPInfo In LOOKUPInfoList.GetLOOKUPInfoList.Where(Function(info As LOOKUPInfo) info.CompareTo(ID) = 0)
        RetInfo = found
        Return True
    Next
    RetInfo = EmptyInfo
    Return False
End Function
#End Region

#Region " Data Access Portal "
<Serializable()> _
Private Class FilterCriteria
End Class

Private Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
    ' Fetches run one at a time under the shared lock object.
    SyncLock _lockObj
        Me.RaiseListChangedEvents = False
        IsReadOnly = False

        Dim ConnBSPMis As New SqlClient.SqlConnection(Database.LanletecConnection)

        Using ConnBSPMis
            ConnBSPMis.Open()
            Using cmd As SqlClient.SqlCommand = ConnBSPMis.CreateCommand
                cmd.CommandType = CommandType.Text
                ' Reads every row for the backend code held in _DTB; the XML literal only carries
                ' the SQL text.
                cmd.CommandText = <SqlText>SELECT * FROM velvatix_LOOKUP WHERE DTB=@DTB</SqlText>.Value.Trim
                cmd.Parameters.AddWithValue("@DTB", _DTB)
                Using dr As New Csla.Data.SafeDataReader(cmd.ExecuteReader)
                    While dr.Read
                        Me.Add(LOOKUPInfo.GetLOOKUPInfo(dr))
                    End While
                End Using

            End Using
        End Using

        IsReadOnly = True
        Me.RaiseListChangedEvents = True
    End SyncLock
End Sub
#End Region
''' <summary>
''' Outer key is the category exactly as passed in; inner key is the item's Code.
''' </summary>
Private Shared _luDic As Dictionary(Of String, Dictionary(Of String, LOOKUPInfo))
''' <summary>
''' Outer key is the query ID; only queries whose filters have no context variables are stored here.
''' </summary>
Private Shared _luQdDic As Dictionary(Of String, Dictionary(Of String, LOOKUPInfo))
Protected Shared Function GetLUDicByCategory(ByVal pCategory As String) As Dictionary(Of String, LOOKUPInfo)
    Dim CatInfo As CATEGORYInfo = CATEGORYInfoList.GetCATEGORYInfo(pCategory)
    Dim sQdId As String = CatInfo.InfoQdID

    ' A category with a query ID is served from the per-query cache instead of the table rows.
    If String.IsNullOrEmpty(sQdId) Then
        If _luDic Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
            _luDic = New Dictionary(Of String, Dictionary(Of String, LOOKUPInfo))
        End If

        If Not _luDic.ContainsKey(pCategory) Then
            Dim tInfoList As LOOKUPInfoList = GetLOOKUPInfoList_Full()
            Dim dic As New Dictionary(Of String, LOOKUPInfo)
            ' Items are picked by case-sensitive Group equality and added in Code order; two items
            ' with the same code in one category would make dic.Add throw.
            For Each info As LOOKUPInfo In From tinfo As LOOKUPInfo In tInfoList Where tinfo.Group.Equals(pCategory) Order By tinfo.Code
                dic.Add(info.Code, info)
            Next
            _luDic(pCategory) = dic
            Return dic
        Else
            Return _luDic.Item(pCategory)
        End If
    Else
        Return GetLUDicByQueryId(CatInfo)
    End If

End Function
Private Shared Function GetLUDicByQueryId(ByVal CatInfo As CATEGORYInfo) As Dictionary(Of String, LOOKUPInfo)
    Dim sQdId As String = CatInfo.InfoQdID
    If _luQdDic Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode Then
        _luQdDic = New Dictionary(Of String, Dictionary(Of String, LOOKUPInfo))
    End If
    ' With no query ID the caller gets a new empty dictionary that is not cached.
    If String.IsNullOrEmpty(sQdId) Then
        Return New Dictionary(Of String, LOOKUPInfo)
    End If
    If Not _luQdDic.ContainsKey(sQdId) Then
        Dim dic As New Dictionary(Of String, LOOKUPInfo)
        ' An unknown query ID yields an empty dictionary that is not cached, so a later call tries
        ' again.
        If QD.Exists(sQdId) Then
            Dim tQD As QD = QD.GetQD(sQdId)
            Dim dt As DataTable = tQD.Extract("", "")
            Dim cols As Dictionary(Of String, Integer) = dt.MyColumnHeaders()
            Dim leafName As String = String.Empty
            ' Any extracted column whose header equals the leaf of one of the category's Info
            ' fields is renamed to the fixed name the row constructor looks for; other columns
            ' keep their names.
            For Each kvp As KeyValuePair(Of String, Integer) In cols
                leafName = CatInfo.InfoCode.Leaf()
                If Not String.IsNullOrEmpty(leafName) AndAlso kvp.Key = leafName Then
                    dt.Columns.Item(kvp.Value).ColumnName = "Code"
                End If
                leafName = CatInfo.InfoDescriptn.Leaf()
                If Not String.IsNullOrEmpty(leafName) AndAlso kvp.Key = leafName Then
                    dt.Columns.Item(kvp.Value).ColumnName = "Descriptn"
                End If
                leafName = CatInfo.InfoDescriptn1.Leaf()
                If Not String.IsNullOrEmpty(leafName) AndAlso kvp.Key = leafName Then
                    dt.Columns.Item(kvp.Value).ColumnName = "Descriptn1"
                End If
                leafName = CatInfo.InfoLookupAlt.Leaf()
                If Not String.IsNullOrEmpty(leafName) AndAlso kvp.Key = leafName Then
                    dt.Columns.Item(kvp.Value).ColumnName = "LookupAlt"
                End If
                leafName = CatInfo.InfoStatus.Leaf()
                If Not String.IsNullOrEmpty(leafName) AndAlso kvp.Key = leafName Then
                    dt.Columns.Item(kvp.Value).ColumnName = "Status"
                End If

            Next
            ' Headers are read again so cols carries the new names the row constructor checks.
            cols = dt.MyColumnHeaders
            For Each row As DataRow In dt.Rows
                Dim info As LOOKUPInfo = LOOKUPInfo.GetLOOKUPInfo(CatInfo, row, cols)
                ' When rows share a code, the first one is kept and later ones are skipped.
                If Not dic.ContainsKey(info.Code) Then dic.Add(info.Code, info)
            Next
            ' Results that depend on context variables are rebuilt on every call instead of being
            ' stored.
            If Not tQD.HavingContextVariableInFilters Then
                ' 只有不含 Context Variable 的 QD 才緩存
                _luQdDic(sQdId) = dic
            End If
        End If
        Return dic
    Else
        Return _luQdDic.Item(sQdId)
    End If
End Function
End Class
