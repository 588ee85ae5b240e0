' Keeps a shared, lazily loaded cache of every NCInfo row for the current business entity and
' serves filtered views of it. GetNCInfoList_Full fetches the whole table through the data portal.
' GetNCDicByCategory builds per-category dictionaries from that list on first use. The public
' lookups and the ContainsLiveCode validation rule read those dictionaries. Both caches are
' rebuilt when Context.velvatixContext.CurrentBECode differs from the code stored in the shared
' _DTB, or when InvalidateCache clears them. TransferOut exports a range of codes to an XML file.
Option Strict On

Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Linq
Imports Csla
Imports Csla.Validation
Imports velvatix.Helper
Imports velvatix.BO.BusinessRules
Imports System.Runtime.CompilerServices
Imports velvatix.UsrMan
Imports System.Data

Namespace LA
<Serializable()> _
Public Class NCInfoList
    Inherits ReadOnlyListBase(Of NCInfoList, NCInfo)
#Region " Exporting "
    ''' <summary>
    ''' Codes are compared as strings, so "10" falls inside the range "1" to "2". Each matching code
    ''' is reloaded as a full NC object and added as a row through ObjectAdapter. The return value
    ''' is the number of rows written.
    ''' </summary>
    Public Shared Function TransferOut(Code_From As String, Code_To As String, FileName As String) As Integer
        Dim dt As New DataTable(GetType(NC).ToString())
        Dim adp As New Data.ObjectAdapter
        For Each ncItem As NCInfo In NCInfoList.GetNCInfoList
            If ncItem.Code >= Code_From And ncItem.Code <= Code_To Then
                adp.Fill(dt, NC.GetNC(ncItem.Category, ncItem.Code))
            End If
        Next
        ' The columns are removed in order. If any Remove fails, the later columns stay in the
        ' table and the export still goes on.
        Try
            dt.Columns.Remove("IsNew")
            dt.Columns.Remove("IsValid")
            dt.Columns.Remove("IsSavable")
            dt.Columns.Remove("IsDeleted")
            dt.Columns.Remove("IsDirty")
            dt.Columns.Remove("BrokenRulesCollection")
        Catch ex As Exception

        End Try
        For Each col As DataColumn In dt.Columns
            ' Attribute mapping writes every field as an attribute of its row element rather than
            ' as a child element.
            col.ColumnMapping = MappingType.Attribute
        Next
        dt.WriteXml(FileName)
        Return dt.Rows.Count
    End Function
#End Region

#Region " Business Methods "
    Private Shared _list As NCInfoList
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub
    Private Shared _DTB As String = String.Empty
    Private Shared _lockObj As New Object()

    ''' <summary>
    ''' Copies only the items the caller's data access group may see into a fresh list. The cached
    ''' full list itself is never handed out.
    ''' </summary>
    Public Shared Function GetNCInfoList() As NCInfoList
        Dim fullList As NCInfoList = GetNCInfoList_Full()
        Dim ncList As NCInfoList = New NCInfoList()

        ' Change events are switched off while adding, and the read-only flag is lifted. Both are
        ' restored before the list is returned.
        ncList.RaiseListChangedEvents = False
        ncList.IsReadOnly = False
        For Each item As NCInfo In fullList
            If DAG.CanAccess(item.DataAccessGroup) Then
                ncList.Add(item)
            End If
        Next
        ncList.RaiseListChangedEvents = True
        ncList.IsReadOnly = True
        Return ncList
    End Function
    Private Shared Function GetNCInfoList_Full() As NCInfoList

        ' A missing list or a change of business entity forces a reload. The category dictionaries
        ' are reset at the same time so they are rebuilt from the new list.
        If _list Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode() Then
            ' load the list from the database
            SyncLock _lockObj
                _DTB = Context.velvatixContext.CurrentBECode()
                _list = DataPortal.Fetch(Of NCInfoList)(New FilterCriteria())
                _ncDic = New Dictionary(Of String, Dictionary(Of String, NCInfo))
            End SyncLock
        End If

        Return _list

    End Function
    Public Shared Function GetNCInfoListByCategory(Category As String) As NCInfoList

        ' The cache is dropped when the business entity has changed since the last load, so the
        ' dictionary lookup below reloads it.
        If _DTB <> Context.velvatixContext.CurrentBECode Then
            InvalidateCache()
        End If
        Dim ncList As NCInfoList = New NCInfoList()

        ncList.RaiseListChangedEvents = False
        ncList.IsReadOnly = False
        For Each ncInfoPar As KeyValuePair(Of String, NCInfo) In GetNCDicByCategory(Category)
            If DAG.CanAccess(ncInfoPar.Value.DataAccessGroup) Then
                ncList.Add(ncInfoPar.Value)
            End If
        Next
        ncList.RaiseListChangedEvents = True
        ncList.IsReadOnly = True
        Return ncList

    End Function
    ''' <summary>
    ''' Returns NCInfo.EmptyNCInfo() when the code is unknown. Unlike ContainsCode, it applies no
    ''' data access group check.
    ''' </summary>
    Public Shared Function GetNCInfo(Category As String, Code As String) As NCInfo
        'for wapui should return an object
        Dim result As NCInfo = NCInfo.EmptyNCInfo()

        If GetNCDicByCategory(Category).ContainsKey(Code) Then
            result = GetNCDicByCategory(Category)(Code)
        End If
        Return result

    End Function
    Public Shared Sub InvalidateCache()
        _list = Nothing

        _ncDic = Nothing
    End Sub

    ''' <summary>
    ''' RetInfo is filled whenever the code exists, even when access is denied and False is
    ''' returned. An empty category returns False without touching the cache.
    ''' </summary>
    Public Shared Function ContainsCode(Category As String, code As String, Optional ByRef RetInfo As NCInfo = Nothing) As Boolean
        If String.IsNullOrEmpty(Category) Then Return False
        If GetNCDicByCategory(Category).ContainsKey(code) Then
            RetInfo = GetNCDicByCategory(Category)(code)
            If DAG.CanAccess(RetInfo.DataAccessGroup) Then Return True
        End If
        Return False
    End Function
    Public Shared Function GetDescription(Cat As String, Code As String) As String
        Return GetDescriptn(Cat, Code).ToUnicode
    End Function
    ''' <summary>
    ''' Falls back to the localised "No Description" text when the category has no such code.
    ''' </summary>
    Public Shared Function GetDescriptn(Cat As String, Code As String) As String
        If GetNCDicByCategory(Cat).ContainsKey(Code) Then
            Return GetNCDicByCategory(Cat)(Code).Descriptn
        Else : Return SatResourceProxy.ResStr("No Description")
        End If
    End Function
    ''' <summary>
    ''' A validation rule whose e must be an AnalRuleArg. A blank analysis category passes. The
    ''' value checked is the property named by e.PropertyName, read by name from Target. It also
    ''' passes when the category has no ND description or is marked NonValidated. Otherwise the code
    ''' must exist, be visible to the caller and be neither Closed nor Suspended.
    ''' </summary>
    Public Shared Function ContainsLiveCode(Target As Object, e As RuleArgs) As Boolean
        Dim analCat As String
        analCat = CType(e, AnalRuleArg).AnalysisCategory.Trim
        If String.IsNullOrEmpty(analCat) Then
            Return True
        End If
        Dim SUPIEq As String = CStr(CallByName(Target, e.PropertyName, CallType.Get)).Trim
        Dim ndDef As NDInfo = NDInfoList.GetNDInfo(analCat)
        If String.IsNullOrEmpty(ndDef.Description) OrElse ndDef.NonValidated Then Return True
        If GetNCDicByCategory(analCat).ContainsKey(SUPIEq) Then
            Dim found As NCInfo = GetNCDicByCategory(analCat)(SUPIEq)
            If DAG.CanAccess(found.DataAccessGroup) Then
                Select Case found.Status
                    Case NCInfo.LiveStatus.Closed
                        e.Description = String.Format(SatResourceProxy.ResStr("CLOSED"), SatResourceProxy.ResStr("NC"), SUPIEq)
                        Return False
                    Case NCInfo.LiveStatus.Suspended
                        e.Description = String.Format(SatResourceProxy.ResStr("SUSPENDED"), SatResourceProxy.ResStr("NC"), SUPIEq)
                        Return False
                    Case Else
                        Return True
                End Select
            Else
                e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), StrUtilities.Nz(ndDef.Description, analCat), SUPIEq)
                Return False
            End If
        Else
            e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), StrUtilities.Nz(ndDef.Description, analCat), SUPIEq)
            Return False
        End If
    End Function

    ''' <summary>
    ''' An empty _Category makes DataPortal_Fetch load all categories.
    ''' </summary>
    <Serializable()> _
    Private Class FilterCriteria
        Public _Category As String = String.Empty
        Public Sub New()

        End Sub
        Public Sub New(Category As String)
            _Category = Category
        End Sub
    End Class

    ''' <summary>
    ''' Fills this list with every SSRFANV row for _DTB, ordered by category and code.
    ''' NCInfo.GetNCInfo reads each row.
    ''' </summary>
    Private Overloads Sub DataPortal_Fetch(criteria As FilterCriteria)

        RaiseListChangedEvents = False
        IsReadOnly = False

        Using cn As New SqlClient.SqlConnection(Database.LanletecConnection)
            cn.Open()
            Using cm As SqlClient.SqlCommand = cn.CreateCommand
                cm.CommandType = CommandType.Text
                If String.IsNullOrEmpty(criteria._Category) Then
                    cm.CommandText = (<Script>SELECT * FROM SSRFANV WHERE SUN_DB=@SUN_DB ORDER BY CATEGORY,CODE</Script>).Value.Trim
                    cm.Parameters.AddWithValue("@SUN_DB", If(_DTB, String.Empty))
                Else
                    cm.CommandText = (<Script>SELECT * FROM SSRFANV WHERE SUN_DB=@SUN_DB AND CATEGORY=@CATEGORY ORDER BY CATEGORY,CODE</Script>).Value.Trim
                    cm.Parameters.AddWithValue("@SUN_DB", If(_DTB, String.Empty))
                    cm.Parameters.AddWithValue("@CATEGORY", criteria._Category)
                End If
                Using dr As New Data.SafeDataReader(cm.ExecuteReader)
                    While dr.Read()
                        Dim item As NCInfo = NCInfo.GetNCInfo(dr)
                        Me.Add(item)
                    End While
                End Using
            End Using
        End Using

        IsReadOnly = True
        RaiseListChangedEvents = True
    End Sub
    ''' <summary>
    ''' Outer key is the category text as passed by callers; inner key is the item code.
    ''' </summary>
    Private Shared _ncDic As Dictionary(Of String, Dictionary(Of String, NCInfo))
    ''' <summary>
    ''' The whole body runs under _lockObj. GetNCInfoList_Full takes the same lock, and SyncLock is
    ''' re-entrant on one thread, so that nested call does not block.
    ''' </summary>
    Private Shared Function GetNCDicByCategory(ByVal pCategory As String) As Dictionary(Of String, NCInfo)
        SyncLock _lockObj
        If _ncDic Is Nothing OrElse _DTB <> Context.velvatixContext.CurrentBECode() Then
            ' create the dictionary collection
            _ncDic = New Dictionary(Of String, Dictionary(Of String, NCInfo))
        End If
        ' A category is built once, on first request. It takes items whose Category matches the
        ' trimmed argument, ignoring case. For example, "a1" collects items of category "A1",
        ' stored under the key "a1".
        If Not _ncDic.ContainsKey(pCategory) Then
            Dim nCList = GetNCInfoList_Full
            Dim categoryNCDic As Dictionary(Of String, NCInfo) = New Dictionary(Of String, NCInfo)
            _ncDic.Add(pCategory, categoryNCDic)
            For Each cn As NCInfo In (From info As NCInfo In nCList _
                Where info.Category.Equals(pCategory.Trim, StringComparison.OrdinalIgnoreCase) _
                Order By info.Code)

                ' Dictionary.Add throws if the same code appears twice within one category.
                categoryNCDic.Add(cn.Code, cn)
            Next
            Return categoryNCDic
        Else
            Return _ncDic(pCategory)
        End If
        End SyncLock
    End Function
#End Region

End Class
End Namespace
