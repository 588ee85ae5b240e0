' Holds read-only field-mapping entries from the velvatix_RFMSC table and caches them in one
' shared list, keyed to the current business-entity code. CATMAPInfoList.GetCATMAPInfoList loads
' the rows through the data portal. Each row becomes a CATMAPInfo, whose flags and texts are
' unpacked from the packed PSM_DATA column. GetCATMAPInfo and ContainsCode scan that cached list
' by trimmed field id and fall back to an empty placeholder entry when nothing matches. The list
' reloads after InvalidateCache clears it or when the current BE code changes, and each load body
' runs under a shared lock.
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.BO.BusinessRules

''' <summary>
''' One mapping entry: a field id, an optional linked lookup category, two Y-flag settings, and
''' stored header and description texts that are resolved through a fallback chain.
''' </summary>
<Serializable()> _
Public Class CATMAPInfo
    Inherits ReadOnlyBase(Of CATMAPInfo)
    Implements IComparable
    Implements Helper.IInfo

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements Helper.IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements Helper.IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements Helper.IInfo.GroupName
    ''' <summary>
    ''' Nothing in this class sets URLCommand, so it keeps its default value of Nothing.
    ''' </summary>
    Private Property URLCommand As String Implements Helper.IInfo.URLCommand

#Region " Properties "

    Private _fieldId As String = String.Empty
    ''' <summary>
    ''' code
    ''' </summary>
    Public ReadOnly Property FieldId() As String
        Get
            Return _fieldId
        End Get
    End Property

    Private _lookupCategory As String = String.Empty
    ''' <summary>
    ''' LookupCategory
    ''' </summary>
    Public ReadOnly Property LookupCategory() As String
        Get
            Return _lookupCategory
        End Get
    End Property

    ''' <summary>
    ''' Resolves display text in three steps: the stored description if it is non-empty, else the
    ''' Descriptn of the linked lookup category, else the localized resource string keyed by the
    ''' field id. For example, an empty stored description with a non-empty _lookupCategory returns
    ''' that category's description.
    ''' </summary>
    Public Function FieldDescriptn() As String
        If Not String.IsNullOrEmpty(_fieldDescriptn) Then
            Return _fieldDescriptn
        ElseIf Not String.IsNullOrEmpty(_lookupCategory) Then
            Return Me.GetLinkedCategoryInfo().Descriptn
        Else
            Return Helper.SatResourceProxy.ResStr(_fieldId)
        End If
    End Function

    Private _fieldDescriptn As String = String.Empty

    Private _fieldHeader As String = String.Empty

    ''' <summary>
    ''' Uses the same fallback order as FieldDescriptn, but takes the linked category's Header in
    ''' the middle step.
    ''' </summary>
    Public Function FieldHeader() As String
        If Not String.IsNullOrEmpty(_fieldHeader) Then
            Return _fieldHeader
        ElseIf Not String.IsNullOrEmpty(_lookupCategory) Then
            Dim info As CATEGORYInfo = Me.GetLinkedCategoryInfo()
            Return info.Header
        Else
            Return Helper.SatResourceProxy.ResStr(_fieldId)
        End If
    End Function

    Private _nonValidated As String = String.Empty

    Public ReadOnly Property NonValidated() As Boolean
        Get
            ' Only "Y" counts as true, compared case-insensitively, so "y" is also true; empty,
            ' "N" or any other text gives False.
            Return _nonValidated.Equals("Y", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Private _isMultiValue As String = String.Empty

    Public ReadOnly Property IsMultiValue() As Boolean
        Get
            ' Follows the same rule as NonValidated: a case-insensitive "Y" is the only true
            ' value.
            Return _isMultiValue.Equals("Y", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' CSLA uses this value as the object's identity, so Key (via ToString) and the ids that
    ''' TransferOut passes to CATMAP.GetBO are the untrimmed field id.
    ''' </summary>
    Protected Overrides Function GetIdValue() As Object
        Return _fieldId
    End Function

    ''' <summary>
    ''' Compares the trimmed field id with the trimmed text form of the argument. For example, a
    ''' stored id "AB " against "AB" gives 0, so padding in stored keys does not stop ContainsCode
    ''' from matching.
    ''' </summary>
    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements IComparable.CompareTo
        Dim IDString As String = IDObject.ToString()
        Dim id As String = IDString.Trim()
        If Me._fieldId.Trim() < id Then
            Return -1
        ElseIf Me._fieldId.Trim() > id Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Public ReadOnly Property Code() As String Implements Helper.IInfo.Code
        Get
            Return _fieldId
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements Helper.IInfo.LookUp
        Get
            Return _lookupCategory
        End Get
    End Property

    ''' <summary>
    ''' Resolves the linked category again on every call; this class does not hold the result.
    ''' </summary>
    Public Function GetLinkedCategoryInfo() As CATEGORYInfo
        Return CATEGORYInfoList.GetCATEGORYInfo(_lookupCategory)
    End Function

    Public ReadOnly Property Description() As String Implements Helper.IInfo.Description
        Get
            Return _fieldDescriptn
        End Get
    End Property

    ''' <summary>
    ''' Clears the shared list that every entry belongs to, not only this entry.
    ''' </summary>
    Public Sub InvalidateCache() Implements Helper.IInfo.InvalidateCache
        CATMAPInfoList.InvalidateCache()
    End Sub

#End Region

#Region " Factory Methods "

    Public Shared Function GetCATMAPInfo(ByVal dr As SafeDataReader) As CATMAPInfo
        Return New CATMAPInfo(dr)
    End Function

    ''' <summary>
    ''' Builds a placeholder that has only the field id set. It is used as the not-found result, so
    ''' its FieldDescriptn and FieldHeader fall through to the resource string for that id.
    ''' </summary>
    Public Shared Function EmptyCATMAPInfo(Optional ByVal pFieldId As String = "") As CATMAPInfo
        Return New CATMAPInfo With {._fieldId = pFieldId}
    End Function

    Private Sub New(ByVal dr As SafeDataReader)
        ' KEY_FIELDS and PSM_DATA are right-trimmed. Each setting is then pulled out of PSM_DATA
        ' by its field name through CATMAP's schema and trimmed on both sides.
        _fieldId = (dr.GetString("KEY_FIELDS")).TrimEnd()
        Dim PSM_DATA As String = (dr.GetString("PSM_DATA")).TrimEnd()
        _lookupCategory = ClassSchema(Of CATMAP).GetSubData("_lookupCategory", PSM_DATA).Trim()
        _fieldHeader = ClassSchema(Of CATMAP).GetSubData("_fieldHeader", PSM_DATA).Trim()
        _fieldDescriptn = ClassSchema(Of CATMAP).GetSubData("_fieldDescriptn", PSM_DATA).Trim()

        _nonValidated = ClassSchema(Of CATMAP).GetSubData("_nonValidated", PSM_DATA).Trim()
        _isMultiValue = ClassSchema(Of CATMAP).GetSubData("_isMultiValue", PSM_DATA).Trim()
    End Sub

    Private Sub New()
        ' require use of factory methods
    End Sub

#End Region

End Class

<Serializable()> _
Public Class CATMAPInfoList
    Inherits ReadOnlyListBase(Of CATMAPInfoList, CATMAPInfo)

#Region " Singleton Factory "

    ''' <summary>
    ''' Value matched against VELVATIX_TB so that only this list's rows are selected from the shared
    ''' table.
    ''' </summary>
    Private Const _VELVATIX_TB As String = "CAM"

    ''' <summary>
    ''' Process-wide cache shared by all callers; Nothing means the next GetCATMAPInfoList call
    ''' reloads it.
    ''' </summary>
    Private Shared _list As CATMAPInfoList

    ''' <summary>
    ''' BE code that the cached list was loaded for. It is compared on every access to detect a
    ''' change of context.
    ''' </summary>
    Private Shared _DTB As String = String.Empty

    ''' <summary>
    ''' Serialises the DataPortal_Fetch body. GetCATMAPInfoList reads and assigns _list without
    ''' taking this lock.
    ''' </summary>
    Private Shared _lockObj As New Object()

#End Region

    ''' <summary>
    ''' Exports each cached entry whose code lies in the inclusive range Code_From to Code_To. It
    ''' loads the full CATMAP object for each one, copies it into a DataTable, and writes XML to
    ''' FileName. Returns the number of rows written.
    ''' </summary>
    Public Shared Function TransferOut(ByVal Code_From As String, ByVal Code_To As String, ByVal FileName As String) As Integer
        Dim tbl As New DataTable(GetType(CATMAP).ToString())
        Dim DA As New Csla.Data.ObjectAdapter

        For Each info As CATMAPInfo In GetCATMAPInfoList()
            If info.Code >= Code_From AndAlso info.Code <= Code_To Then
                DA.Fill(tbl, CATMAP.GetBO((info.ToString)))
            End If
        Next

        ' Drops the CSLA state columns that ObjectAdapter copies from the objects. If one is
        ' missing, for example when no rows were filled and the table has no columns, the
        ' exception skips the remaining removals.
        Try
            tbl.Columns.Remove("IsNew")
            tbl.Columns.Remove("IsValid")
            tbl.Columns.Remove("IsSavable")
            tbl.Columns.Remove("IsDeleted")
            tbl.Columns.Remove("IsDirty")
            tbl.Columns.Remove("BrokenRulesCollection")
        Catch ex As Exception
        End Try
        ' Attribute mapping writes each row as one XML element with its fields as attributes.
        For Each cm As DataColumn In tbl.Columns
            cm.ColumnMapping = MappingType.Attribute
        Next
        tbl.WriteXml(FileName)
        Return tbl.Rows.Count
    End Function

    Public Sub New()
        ' Overwrites the shared _DTB with the current BE code whenever an instance is constructed.
        _DTB = Helper.Context.velvatixContext.CurrentBECode()
    End Sub

    ''' <summary>
    ''' Always returns an object: the cached match, or a placeholder that carries pFieldId.
    ''' </summary>
    Public Shared Function GetCATMAPInfo(ByVal pFieldId As String) As CATMAPInfo
        Dim RetInfo As CATMAPInfo = CATMAPInfo.EmptyCATMAPInfo(pFieldId)
        CATMAPInfoList.ContainsCode(pFieldId, RetInfo)
        Return RetInfo
    End Function

    Public Shared Function GetDescription(ByVal pFieldId As String) As String
        ' Returns an empty string when the id is not found, because the placeholder's stored
        ' description is empty.
        Return GetCATMAPInfo(pFieldId).Description
    End Function

    Public Shared Function GetCATMAPInfoList() As CATMAPInfoList

        ' Reloads when nothing is cached or the BE code has changed since the last load; for
        ' example, switching from entity A to entity B replaces A's list with B's.
        If _list Is Nothing OrElse _DTB <> Helper.Context.velvatixContext.CurrentBECode() Then
            _DTB = Helper.Context.velvatixContext.CurrentBECode()
            _list = DataPortal.Fetch(Of CATMAPInfoList)(New FilterCriteria())
        End If

        Return _list
    End Function

    Public Shared Sub InvalidateCache()
        _list = Nothing
    End Sub

    ''' <summary>
    ''' Scans the cached list linearly, and the first entry whose trimmed id equals the trimmed
    ''' pFieldId wins. On no match RetInfo receives a placeholder, so a caller that passes RetInfo
    ''' always gets an object back.
    ''' </summary>
    Public Shared Function ContainsCode(ByVal pFieldId As String, Optional ByRef RetInfo As CATMAPInfo = Nothing) As Boolean

        Dim searchName As String = pFieldId
        Dim tmpInfo As CATMAPInfo = CATMAPInfo.EmptyCATMAPInfo(searchName)

        Dim retList As IEnumerable(Of CATMAPInfo) = _
            (From info In GetCATMAPInfoList() _
            Where info.CompareTo(searchName) = 0)

        For Each Info As CATMAPInfo In retList
            RetInfo = Info
            Return True
        Next
        RetInfo = tmpInfo
        Return False

    End Function

    Public Shared Function ContainsCode(ByVal Target As Object, ByVal e As Validation.RuleArgs) As Boolean
        ' Validation-rule form: reads the property named by e.PropertyName from Target through
        ' late binding, then checks that the value exists. On failure it sets a localized
        ' not-found message that includes the searched code.
        Dim SearchCode As String = CType(CallByName(Target, e.PropertyName, CallType.Get), String)
        If ContainsCode(SearchCode) Then
            Return True
        Else
            e.Description = String.Format(Helper.SatResourceProxy.ResStr("NOSUCHITEM"), Helper.SatResourceProxy.ResStr("CATMAP"), SearchCode)
            Return False
        End If
    End Function

#Region " Data Access (Read Only Lists can't have Create/Update all other Db action methods) "

    ''' <summary>
    ''' Empty marker type whose only job is to select this class's DataPortal_Fetch.
    ''' </summary>
    <Serializable()> _
    Private Class FilterCriteria


    End Class

    ''' <summary>
    ''' Load a CATMAPInfoList collection from the database.
    ''' </summary>
    Private Sub DataPortal_Fetch(ByVal criteria As FilterCriteria)
        SyncLock _lockObj
            ' List-changed events are switched off and IsReadOnly is cleared so that Add is
            ' allowed during the load; both are restored after all rows are read.
            Me.RaiseListChangedEvents = False
            Me.IsReadOnly = False

            Using cn As New SqlClient.SqlConnection(Helper.Database.LanletecConnection)
                cn.Open()
                Using cm As SqlClient.SqlCommand = cn.CreateCommand()
                    cm.CommandType = CommandType.Text

                    cm.CommandText = <SqlText>SELECT * FROM velvatix_RFMSC WHERE VELVATIX_DB=@VELVATIX_DB AND VELVATIX_TB=@VELVATIX_TB</SqlText>.Value.Trim()
                    ' Filters by the shared _DTB, which GetCATMAPInfoList sets before it calls
                    ' Fetch.
                    cm.Parameters.AddWithValue("@VELVATIX_DB", If(_DTB, String.Empty))
                    cm.Parameters.AddWithValue("@VELVATIX_TB", _VELVATIX_TB)

                    Using Dr As New SafeDataReader(cm.ExecuteReader())
                        ' Rows are added in reader order; the query has no ORDER BY.
                        While Dr.Read()
                            Dim mInfo As CATMAPInfo = CATMAPInfo.GetCATMAPInfo(Dr)
                            Me.Add(mInfo)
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
