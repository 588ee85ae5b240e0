' Caches, for the whole process, one read-only list of entries for the current business-entity
' code (velvatixContext.CurrentBECode), loads it through the CSLA data portal and reloads it when
' that code changes. A second shared cache, a dictionary keyed by Category and built from the
' list, serves the ContainsCode lookups, and the description, flag and validation helpers all go
' through those lookups. _lockObj serialises loading and clearing of the list. InvalidateCache
' empties both caches so the next call refetches. TransferOut reads the cached list to choose
' codes in a range and writes the matching records to an XML file.
Imports Csla
Imports System.Text.RegularExpressions

Namespace LA

    <Serializable()> _
    Public Class NDInfoList
        Inherits ReadOnlyListBase(Of NDInfoList, NDInfo)

#Region " Factory Methods "

        ''' <summary>
        ''' Codes are compared as strings, inclusive at both ends, so "10" falls before "9". Each
        ''' match is loaded with ND.GetND and appended to one DataTable by the ObjectAdapter, and
        ''' the return value is the number of rows written.
        ''' </summary>
        Public Shared Function TransferOut(Code_From As String, Code_To As String, FileName As String) As Integer

            Dim dt = New DataTable(GetType(ND).ToString)
            Dim oa As New Csla.Data.ObjectAdapter
            For Each info In GetNDInfoList()
                If info.Code >= Code_From And info.Code <= Code_To Then
                    oa.Fill(dt, ND.GetND(info.Category, info.SubCategory))
                End If
            Next
            ' The removals share one Try, so a missing column stops the removals there and the
            ' exception is discarded. With no matches the table has no columns and the first
            ' removal fails the same way.
            Try
                dt.Columns.Remove("IsNew")
                dt.Columns.Remove("IsValid")
                dt.Columns.Remove("IsSavable")
                dt.Columns.Remove("IsDeleted")
                dt.Columns.Remove("IsDirty")
                dt.Columns.Remove("BrokenRulesCollection")
            Catch ex As Exception

            End Try
            ' Attribute mapping makes WriteXml write each row as one element with its column
            ' values as attributes.
            For Each dc As DataColumn In dt.Columns
                dc.ColumnMapping = MappingType.Attribute
            Next
            dt.WriteXml(FileName)

            Return dt.Rows.Count
        End Function

        ''' <summary>
        ''' Private FilterCriteria ---  assemply private.
        ''' </summary>
        ''' <remarks></remarks>
        <Serializable()> _
         Private Class FilterCriteria
            Public _DTB As String = String.Empty

            ''' <summary>
            ''' Captures the business-entity code that is current when the criteria is built.
            ''' </summary>
            Public Sub New()
                _DTB = velvatix.Helper.Context.velvatixContext.CurrentBECode
            End Sub

        End Class

        ''' <summary>
        ''' These are shared for the whole process. The list is keyed by _DTB and the dictionary
        ''' by _ndDicDTB, and _lockObj serialises the fetch.
        ''' </summary>
        Shared _list As NDInfoList
        Shared _ndDic As Dictionary(Of String, NDInfo)
        Shared _ndDicDTB As String = String.Empty
        Shared _DTB As String = String.Empty
        Shared _lockObj As New Object

        ''' <summary>
        ''' Besides the data portal, GetNDInfoListByCategory uses this constructor, and it also
        ''' overwrites the shared _DTB.
        ''' </summary>
        Private Sub New()
            'no-one can create one outside
            _DTB = velvatix.Helper.Context.velvatixContext.CurrentBECode
        End Sub


        Public Shared Function GetNDInfo(cat As String) As NDInfo
            Dim info As NDInfo = NDInfo.EmptyNDInfo("")
            ContainsCode(cat, info)
            Return info
        End Function

        Public Shared Function GetNDInfoList() As NDInfoList
            SyncLock _lockObj
                ' Only one list is held, so going from entity A to B and back to A fetches twice.
                If _list Is Nothing OrElse _DTB <> velvatix.Helper.Context.velvatixContext.CurrentBECode Then
                    _DTB = velvatix.Helper.Context.velvatixContext.CurrentBECode
                    _list = DataPortal.Fetch(Of NDInfoList)(New FilterCriteria)
                End If
                Return _list
            End SyncLock
        End Function

        Public Shared Function GetNDInfoListByCategory(Category As String) As NDInfoList
            ' A changed entity code clears both caches before the list is read.
            If _DTB <> velvatix.Helper.Context.velvatixContext.CurrentBECode Then
                InvalidateCache()
            End If
            Dim namespacelist As New NDInfoList

            ' The list is opened briefly to add entries with change events off. The entries added
            ' are the same instances held in the cached list.
            namespacelist.RaiseListChangedEvents = False
            namespacelist.IsReadOnly = False
            ' Matching is by substring against the trimmed, upper-cased argument: " ab" becomes
            ' "AB", which matches a Category of "XABY" but not "xaby".
            For Each info In (From el As [NDInfo] In GetNDInfoList() Where el.Category.Contains(Category.Trim.ToUpper))
                namespacelist.Add(info)
            Next
            namespacelist.RaiseListChangedEvents = True
            namespacelist.IsReadOnly = True

            Return namespacelist
        End Function

        Public Shared Sub InvalidateCache()
            'Stop the list from caching, should only be called from processes that require amended lists
            SyncLock _lockObj
                _list = Nothing
                _ndDic = Nothing
            End SyncLock
        End Sub

        Public Shared Function ContainsCode(Code As String) As Boolean
            Return ContainsCode(Code, Nothing)
        End Function

        Public Shared Function ContainsID(ID As String) As Boolean
            ' The first match is the text before the first colon and NextMatch gives the next
            ' segment: "AB:X1" gives "AB" and "X1", and "AB" alone gives "AB" and an empty
            ' Sub_Code, which matches only an empty SubCategory.
            Dim Code As String = Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").ToString.Trim
            Dim Sub_Code As String = Regex.Match(ID, "(?<=[\:])[^\:]*|^[^\:]*").NextMatch.ToString.TrimEnd
            ' A linear scan of the list, not the dictionary. Category is trimmed and SubCategory
            ' is not, and both compare case-insensitively.
            Dim zz = From info In GetNDInfoList() _
                     Where info.Category.Trim.Equals(Code, System.StringComparison.OrdinalIgnoreCase) _
                     AndAlso info.SubCategory.Equals(Sub_Code.TrimEnd, System.StringComparison.OrdinalIgnoreCase)
            Return zz.Count > 0
        End Function

        ''' <summary>
        ''' Only the input is trimmed, and the lookup is case-sensitive under the default Dictionary
        ''' comparer. Code must not be Nothing, since Trim is called on it.
        ''' </summary>
        Public Shared Function ContainsCode(Code As String, ByRef RetInfo As NDInfo) As Boolean
            Code = Code.Trim
            If GetNDDic.ContainsKey(Code) Then
                RetInfo = GetNDDic.Item(Code)
                Return True
            Else
                RetInfo = NDInfo.EmptyNDInfo("")
            End If
            Return False
        End Function

        ''' <summary>
        ''' Fits the CSLA rule-handler signature. The property named in e is read by late binding,
        ''' and an unknown value puts a localised message into e.Description.
        ''' </summary>
        Public Shared Function ContainsCode(Target As Object, e As Validation.RuleArgs) As Boolean
            Dim Value As String = CStr(CallByName(Target, e.PropertyName, CallType.Get))

            If String.IsNullOrEmpty(Value) Then
                'cant break a rule with nothing in it, if it shouldnt be blank if should have another property rule on anyway
                Return True
            End If

            If ContainsCode(Value) Then
                Return True
            Else
                e.Description = String.Format(velvatix.Helper.SatResourceProxy.ResStr("NOSUCHITEM"), velvatix.Helper.SatResourceProxy.ResStr("ND"), Value)
            End If

            Return False
        End Function

        ''' <summary>
        ''' An unknown category gives False.
        ''' </summary>
        Public Shared Function NonValidated(Category As String) As Boolean

            Dim info As NDInfo = Nothing

            If ContainsCode(Category, info) Then
                Return info.NonValidated
            End If

            Return False
        End Function

        ''' <summary>
        ''' An unknown code gives the localised "Analysis" text with the code appended.
        ''' </summary>
        Public Shared Function GetDescription(CategoryCode As String) As String

            Dim info As NDInfo = Nothing

            If ContainsCode(CategoryCode, info) Then
                Return info.Description
            Else
                Return velvatix.Helper.SatResourceProxy.ResStr("Analysis") & CategoryCode
            End If
        End Function

        ''' <summary>
        ''' An unknown category counts as amendable.
        ''' </summary>
        Public Shared Function Amendable(TCategory As String) As Boolean

            Dim info As NDInfo = Nothing

            If ContainsCode(TCategory, info) Then
                Return info.Amendable
            Else
                Return True ' pass back safety
            End If
        End Function
#End Region

#Region " Server Code "

        ''' <summary>
        ''' Rows are filtered by the shared _DTB. SyncLock is re-entrant on the same thread, so a
        ''' local fetch started inside GetNDInfoList's lock carries on.
        ''' </summary>
        Private Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
            SyncLock _lockObj
                RaiseListChangedEvents = False
                IsReadOnly = False

                Using SQLconn = New SqlClient.SqlConnection(Helper.Database.LanletecConnection)

                    SQLconn.Open()

                    Using command As SqlClient.SqlCommand = SQLconn.CreateCommand
                        command.CommandType = CommandType.Text
                        command.CommandText = <SqlText>SELECT * FROM SSRFMSC WHERE SUN_DB=@DATABASE AND SUN_TB='AND'</SqlText>.Value.Trim
                        command.Parameters.AddWithValue("@DATABASE", _DTB)

                        ' CSLA's SafeDataReader returns default values in place of database nulls.
                        Using dr As New Csla.Data.SafeDataReader(command.ExecuteReader)
                            While dr.Read
                                Add(NDInfo.GetNDInfo(dr))
                            End While
                        End Using 'reader

                    End Using 'command

                End Using 'connection

                IsReadOnly = True
                RaiseListChangedEvents = True
            End SyncLock
        End Sub

        ''' <summary>
        ''' Build the ND dictionary to allow quick retrival and existence testing
        ''' </summary>
        ''' <remarks></remarks>
        Private Shared Function GetNDDic() As Dictionary(Of String, NDInfo)
            ' Rebuilt when missing or when the entity code differs from the one it was built for.
            ' The first entry per Category wins, so two rows with Category "AB" leave the earlier
            ' one in fetch order.
            If _ndDic Is Nothing OrElse _ndDicDTB <> velvatix.Helper.Context.velvatixContext.CurrentBECode Then
                Dim list = GetNDInfoList()
                _ndDicDTB = velvatix.Helper.Context.velvatixContext.CurrentBECode
                _ndDic = New Dictionary(Of String, NDInfo)
                For Each info As NDInfo In list
                    If Not _ndDic.ContainsKey(info.Category) Then
                        _ndDic.Add(info.Category, info)
                    End If
                Next
            End If

            Return _ndDic
        End Function

#End Region

    End Class

End Namespace
