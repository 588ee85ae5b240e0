' Caches the templates of the current entity code in shared state: a list fetched through the CSLA
' DataPortal and a dictionary by template code built from that list. Each cache remembers the
' entity code it was built for and is rebuilt when velvatixContext.CurrentBECode changes or after
' InvalidateCache. Lookups such as GetTMPLInfo, GetDescription and both ContainsCode overloads go
' through the dictionary, which in turn goes through the list. TransferOut and GetMyReportDataset
' export the cached items, and the worksheet interface members return fixed values.
Imports System.Data.SqlClient
Imports Csla
Imports System.Data
Imports Csla.Data
Imports Csla.Validation
Imports System.ComponentModel
Imports System.Collections.Generic
Imports Array = System.Array
Imports System.Xml.Linq
Imports velvatix.Helper
Imports velvatix.Helper.Context

#Region "TMPLInfoList"
<Serializable()> _
Public Class TMPLInfoList
    Inherits ReadOnlyListBase(Of TMPLInfoList, TMPLInfo)
    Implements IQueryWorkSheet

    ''' <summary>
    ''' Codes are compared as strings and the range is inclusive, so "A" to "C" takes "B1" and "C"
    ''' but not "C1". The return value is the number of rows written to the XML file.
    ''' </summary>
    Public Shared Function TransferOut(ByVal Code_From As String, ByVal Code_To As String, ByVal FileName As String) As Integer
        Dim TheTable As New DataTable(GetType(TMPLInfo).ToString)
        Dim adapter As New ObjectAdapter()

        For Each TMPLInfo As TMPLInfo In GetTMPLInfoList
            If (TMPLInfo.Code < Code_From OrElse TMPLInfo.Code > Code_To) = False Then
                adapter.Fill(TheTable, TMPLInfo)
            End If
        Next

        'try to remove those columns inherited from the TMPLInfo object (Business Object)
        Try
            ' Remove throws on the first missing column, so any columns after it in this sequence
            ' stay in the table.
            TheTable.Columns.Remove("IsNew")
            TheTable.Columns.Remove("IsValid")
            TheTable.Columns.Remove("IsSavable")
            TheTable.Columns.Remove("IsDeleted")
            TheTable.Columns.Remove("IsDirty")
            TheTable.Columns.Remove("BrokenRulesCollection")
        Catch ex As Exception
            'do nothing
        End Try

        For Each column As DataColumn In TheTable.Columns
            ' Attribute mapping writes each value as an attribute of its row element instead of a
            ' child element.
            column.ColumnMapping = MappingType.Attribute
        Next

        TheTable.WriteXml(FileName)
        Return TheTable.Rows.Count
    End Function

    Public Shared Function GetMyReportDataset() As List(Of DataTable)
        ' Drops both caches first so the report reflects the database at call time.
        InvalidateCache()
        Dim list_of_TMPLInfo As List(Of TMPLInfo) = GetTMPLInfoList.ToList()
        Dim shredder As New ObjectShredder(Of TMPLInfo)
        Dim dt As New List(Of DataTable)

        dt.Add(shredder.Shred(list_of_TMPLInfo, Nothing, LoadOption.OverwriteChanges))
        Return dt
    End Function

#Region " Factory Methods "
    Private Const _FLX As String = "FLX"
    Private Const _RTF As String = "RTF"

    ''' <summary>
    ''' _DTB is the entity code the fetch query filters on; _listDTB and _dicDTB record the code
    ''' each cache was built for.
    ''' </summary>
    Private Shared _DTB As String = String.Empty
    Private Shared _listDTB As String = String.Empty
    Private Shared _dicDTB As String = String.Empty
    ''' <summary>
    ''' _DTB is shared, so creating any instance, including through EmptyTMPLInfoList, resets
    ''' the entity code the fetch query uses.
    ''' </summary>
    Private Sub New()
        _DTB = velvatixContext.CurrentBECode
    End Sub
#End Region 'Factory methods

    ''' <summary>
    ''' Never returns Nothing: ContainsCode always assigns either the cached item or a new empty
    ''' one.
    ''' </summary>
    Public Shared Function GetTMPLInfo(ByVal pTemplateCode As String) As TMPLInfo

        Dim ret As TMPLInfo = TMPLInfo.EmptyTMPLInfo(pTemplateCode)
        TMPLInfoList.ContainsCode(pTemplateCode, ret)
        Return ret
    End Function

    Public Shared Function GetDescription(ByVal pTemplateCode As String) As String

        ' An unknown code yields the Excel label, since the placeholder's lookup is empty.
        Return TMPLInfoList.GetTMPLInfo(pTemplateCode).Description
    End Function

    Public Shared Function GetTMPLInfoList() As TMPLInfoList
        ' Sets _DTB before fetching because DataPortal_Fetch builds its query from this shared
        ' field.
        If _list Is Nothing Or _listDTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _list = DataPortal.Fetch(Of TMPLInfoList)(New FilterCriteria())
            _listDTB = velvatixContext.CurrentBECode
        End If
        Return _list
    End Function

    Public Shared Function EmptyTMPLInfoList() As TMPLInfoList
        Return New TMPLInfoList()
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
        _tmplDic = Nothing
    End Sub

    ''' <summary>
    ''' The dictionary key must match exactly: the default comparer is case-sensitive and the input
    ''' is not trimmed, while stored codes only lose trailing spaces.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pTemplateCode As String, Optional ByRef RetInfo As TMPLInfo = Nothing) As Boolean
        RetInfo = TMPLInfo.EmptyTMPLInfo(pTemplateCode)
        If GetTMPLDic.ContainsKey(pTemplateCode) Then
            RetInfo = GetTMPLDic()(pTemplateCode)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Matches the CSLA rule handler shape: it reads the named property from the target and passes
    ''' when the value is null or empty, leaving presence checks to other rules. Otherwise a missing
    ''' code fails with a NOSUCHITEM message.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal Target As Object, ByVal e As RuleArgs) As Boolean
        Dim code As String = CStr(CallByName(Target, e.PropertyName, CallType.Get))
        If String.IsNullOrEmpty(code) Then Return True

        If ContainsCode(code) Then Return True

        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("TMPL"), code)
        Return False
    End Function

#Region " Data Access "

    ''' <summary>
    ''' Empty marker type that lets the DataPortal route the fetch to DataPortal_Fetch.
    ''' </summary>
    <Serializable()> _
    Private Class FilterCriteria

    End Class

    Private Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)

        ' The lock keeps fetches from running at the same time; the list is opened for Add with
        ' change events off, then made read-only again.
        SyncLock _lockObj
            RaiseListChangedEvents = False
            IsReadOnly = False

            Using cn As New SqlConnection(Database.LanletecConnection)
                cn.Open()
                Using cmd As SqlCommand = cn.CreateCommand
                    cmd.CommandType = CommandType.Text
                    'velvatix_RFMSC.VELVATIX_DB
                    'velvatix_RFMSC.VELVATIX_TB
                    'velvatix_RFMSC.KEY_FIELDS

                    Dim qy_ As XElement = <SqlText>SELECT UPDATED + LOOKUP as TIME_STAMPT,* FROM velvatix_RFMSC WHERE VELVATIX_DB='<%= Replace(_DTB, "'", "''") %>' AND (VELVATIX_TB='<%= _FLX %>' OR VELVATIX_TB='<%= _RTF %>' )</SqlText>
                    cmd.CommandText = qy_.Value.Trim
                    Using dr As New SafeDataReader(cmd.ExecuteReader)
                        While dr.Read
                            Dim TMPLInfo As TMPLInfo = TMPLInfo.GetTMPLInfo(dr)
                            Add(TMPLInfo)
                        End While
                    End Using
                End Using
            End Using
            IsReadOnly = True
            RaiseListChangedEvents = True
        End SyncLock

    End Sub

#End Region 'Data access

#Region " Client side default code generation filters "

    Private Shared _list As TMPLInfoList
    Private Shared _tmplDic As System.Collections.Generic.Dictionary(Of String, TMPLInfo)
    Private Shared _lockObj As New Object

    Private Shared Function GetTMPLDic() As System.Collections.Generic.Dictionary(Of String, TMPLInfo)
        ' Rebuilt when missing or built for another entity code; going through GetTMPLInfoList
        ' also refreshes a stale list first.
        If _tmplDic Is Nothing OrElse _dicDTB <> velvatixContext.CurrentBECode Then
            _tmplDic = New Generic.Dictionary(Of String, TMPLInfo)
            For Each itm As TMPLInfo In TMPLInfoList.GetTMPLInfoList
                ' Add throws if two rows share a code, for example an FLX and an RTF template with
                ' the same key.
                _tmplDic.Add(itm.Code, itm)
            Next
            _dicDTB = velvatixContext.CurrentBECode
        End If
        Return _tmplDic
    End Function

#End Region '

#Region " IQueryWorkSheet "

    Public Function CommandOf(shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return ""
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "Design"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "Tmpl_Browser"
    End Function

    ''' <summary>
    ''' Fixed command names offered by the template browser worksheet.
    ''' </summary>
    Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return {"Download", "Upload", "Seperator", "Delete"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return "velvatix.BO.SQLBuilder.QD.Design"
    End Function

    ''' <summary>
    ''' Posting is not supported here; the result is 0 whatever option is passed.
    ''' </summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
        'do nothing
    End Sub

#End Region 'IQueryWorkSheet

End Class

#End Region 'TMPLInfoList
