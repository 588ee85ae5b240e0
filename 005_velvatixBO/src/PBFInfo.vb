Imports Csla
Imports Csla.Data
Imports velvatix.Helper

''' <summary>
''' A business form as its documents' screens use it (see PBF): its template and ranges, the
''' captions of its documents' values, flags and references, and its actions.
''' </summary>
<Serializable()> _
Public Class PBFInfo
    Inherits CommandParametersInfoBase(Of PBFInfo)
    Implements IInfo

    Private _pbfCode As String = String.Empty
    Public ReadOnly Property PbfCode() As String
        Get
            Return _pbfCode
        End Get
    End Property

    Private _descriptn As String = String.Empty
    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Private _parentPbfCode As String = String.Empty
    Public ReadOnly Property ParentPbfCode() As String
        Get
            Return _parentPbfCode
        End Get
    End Property

    Private _reportTemplate As String = String.Empty
    Public ReadOnly Property ReportTemplate() As String
        Get
            Return _reportTemplate
        End Get
    End Property

    ''' <summary>The form's format, as its documents keep it (PFD._dataFormat).</summary>
    Public _formFormat As String = String.Empty
    Public ReadOnly Property FormFormat() As String
        Get
            Return _formFormat
        End Get
    End Property

    Private _formRange As String = String.Empty
    Public ReadOnly Property FormRange() As String
        Get
            Return _formRange
        End Get
    End Property

    Private _validationRange As String = String.Empty
    Public ReadOnly Property ValidationRange() As String
        Get
            Return _validationRange
        End Get
    End Property

    Private _visibleSheets As String = String.Empty
    Public ReadOnly Property VisibleSheets() As String
        Get
            Return _visibleSheets
        End Get
    End Property

    Private _renderMethod As String = String.Empty
    Public ReadOnly Property RenderMethod() As String
        Get
            Return _renderMethod
        End Get
    End Property

    Private _permissionId As String = String.Empty
    Public ReadOnly Property PermissionId() As String
        Get
            Return _permissionId
        End Get
    End Property

    Private _functionTree As String = String.Empty
    Public ReadOnly Property FunctionTree() As Boolean
        Get
            Return _functionTree = "Y"
        End Get
    End Property

    Private _hideComments As String = String.Empty
    Public ReadOnly Property HideComments() As Boolean
        Get
            Return _hideComments = "Y"
        End Get
    End Property

    Private _showTableHeader As String = String.Empty
    Public ReadOnly Property ShowTableHeader() As Boolean
        Get
            Return _showTableHeader = "Y"
        End Get
    End Property

    Private _docValue1Name As String = String.Empty
    Public ReadOnly Property DocValue1Name() As String
        Get
            Return _docValue1Name
        End Get
    End Property

    Private _docValue2Name As String = String.Empty
    Public ReadOnly Property DocValue2Name() As String
        Get
            Return _docValue2Name
        End Get
    End Property

    Private _docValue3Name As String = String.Empty
    Public ReadOnly Property DocValue3Name() As String
        Get
            Return _docValue3Name
        End Get
    End Property

    Private _docValue4Name As String = String.Empty
    Public ReadOnly Property DocValue4Name() As String
        Get
            Return _docValue4Name
        End Get
    End Property

    Private _docValue5Name As String = String.Empty
    Public ReadOnly Property DocValue5Name() As String
        Get
            Return _docValue5Name
        End Get
    End Property

    Private _flag1Name As String = String.Empty
    Public ReadOnly Property Flag1Name() As String
        Get
            Return _flag1Name
        End Get
    End Property

    Private _flag2Name As String = String.Empty
    Public ReadOnly Property Flag2Name() As String
        Get
            Return _flag2Name
        End Get
    End Property

    Private _flag3Name As String = String.Empty
    Public ReadOnly Property Flag3Name() As String
        Get
            Return _flag3Name
        End Get
    End Property

    Private _flag4Name As String = String.Empty
    Public ReadOnly Property Flag4Name() As String
        Get
            Return _flag4Name
        End Get
    End Property

    Private _flag5Name As String = String.Empty
    Public ReadOnly Property Flag5Name() As String
        Get
            Return _flag5Name
        End Get
    End Property

    Private _ref1 As String = String.Empty
    Public ReadOnly Property Ref1() As String
        Get
            Return _ref1
        End Get
    End Property

    Private _ref2 As String = String.Empty
    Public ReadOnly Property Ref2() As String
        Get
            Return _ref2
        End Get
    End Property

    Private _ref3 As String = String.Empty
    Public ReadOnly Property Ref3() As String
        Get
            Return _ref3
        End Get
    End Property

    Private _ref4 As String = String.Empty
    Public ReadOnly Property Ref4() As String
        Get
            Return _ref4
        End Get
    End Property

    Private _ref5 As String = String.Empty
    Public ReadOnly Property Ref5() As String
        Get
            Return _ref5
        End Get
    End Property

    Private _notes As String = String.Empty
    Public ReadOnly Property Notes() As String
        Get
            Return _notes
        End Get
    End Property

    Private _dag As String = String.Empty
    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    ''' <summary>Whether the form is shown by the spreadsheet renderer (RenderMethod S...).</summary>
    Public ReadOnly Property UseSpreadRender() As Boolean
        Get
            Return _renderMethod.Trim.StartsWith("S", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Public ReadOnly Property IsTemplateBased() As Boolean
        Get
            Return _reportTemplate.Trim.Length > 0
        End Get
    End Property

    Public ReadOnly Property IsExcelFormat() As Boolean
        Get
            Return _formFormat.Trim.StartsWith("X", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Public ReadOnly Property IsWorkSheetForm() As Boolean
        Get
            Return _formFormat.Trim.StartsWith("W", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    ''' <summary>A form with no form range has no cells to fill, so nothing to save.</summary>
    Public ReadOnly Property HideSaveButton() As Boolean
        Get
            Return _formRange.Trim.Length = 0
        End Get
    End Property

#Region " IInfo "

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _pbfCode
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _parentPbfCode
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function

    Private ReadOnly Property Group As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        PBFInfoList.InvalidateCache()
    End Sub

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _pbfCode
    End Function

    Friend Shared Function GetPBFInfo(ByVal dr As SafeDataReader) As PBFInfo
        Return New PBFInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyPBFInfo(ByVal pPbfCode As String) As PBFInfo
        Dim item As New PBFInfo
        item._pbfCode = pPbfCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _pbfCode = dr.GetString("PBF_CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _parentPbfCode = dr.GetString("PARENT_PBF_CODE").TrimEnd()
        _reportTemplate = dr.GetString("REPORT_TEMPLATE").TrimEnd()
        _formFormat = dr.GetString("FORM_FORMAT").TrimEnd()
        _formRange = dr.GetString("FORM_RANGE").TrimEnd()
        _validationRange = dr.GetString("VALIDATION_RANGE").TrimEnd()
        _visibleSheets = dr.GetString("VISIBLE_SHEETS").TrimEnd()
        _renderMethod = dr.GetString("RENDER_METHOD").TrimEnd()
        _permissionId = dr.GetString("PERMISSION_ID").TrimEnd()
        _functionTree = dr.GetString("FUNCTION_TREE").TrimEnd()
        _hideComments = dr.GetString("HIDE_COMMENTS").TrimEnd()
        _showTableHeader = dr.GetString("SHOW_TABLE_HEADER").TrimEnd()
        _docValue1Name = dr.GetString("DOC_VALUE1_NAME").TrimEnd()
        _docValue2Name = dr.GetString("DOC_VALUE2_NAME").TrimEnd()
        _docValue3Name = dr.GetString("DOC_VALUE3_NAME").TrimEnd()
        _docValue4Name = dr.GetString("DOC_VALUE4_NAME").TrimEnd()
        _docValue5Name = dr.GetString("DOC_VALUE5_NAME").TrimEnd()
        _flag1Name = dr.GetString("FLAG1_NAME").TrimEnd()
        _flag2Name = dr.GetString("FLAG2_NAME").TrimEnd()
        _flag3Name = dr.GetString("FLAG3_NAME").TrimEnd()
        _flag4Name = dr.GetString("FLAG4_NAME").TrimEnd()
        _flag5Name = dr.GetString("FLAG5_NAME").TrimEnd()
        _ref1 = dr.GetString("REF1").TrimEnd()
        _ref2 = dr.GetString("REF2").TrimEnd()
        _ref3 = dr.GetString("REF3").TrimEnd()
        _ref4 = dr.GetString("REF4").TrimEnd()
        _ref5 = dr.GetString("REF5").TrimEnd()
        _notes = dr.GetString("NOTES").TrimEnd()
        _dag = dr.GetString("DAG").TrimEnd()
        FetchParameters(dr)
    End Sub

    ''' <summary>The key of the form's screen layout in the layout repository.</summary>
    Public Function GetLayoutCode() As String
        Return "PBF:" & _pbfCode
    End Function

    ''' <summary>
    ''' V45 where a layout of the form is stored (made with the layout control, shown by FORMUC),
    ''' else Classic (shown by FORMUI).
    ''' </summary>
    Public ReadOnly Property FormLayoutVersion() As Forms.FormVersion
        Get
            If String.IsNullOrEmpty(New LayoutRepository().GetLayout(GetLayoutCode())) Then Return Forms.FormVersion.Classic
            Return Forms.FormVersion.V45
        End Get
    End Property

    ''' <summary>The form's actions that are not suspended, in the order of their codes.</summary>
    Private Function LiveActions() As IEnumerable(Of PFAInfo)
        Return From a In PFAInfoList.GetPFAInfoListByFormId(_pbfCode) Where Not a.IsSuspended
    End Function

    ''' <summary>
    ''' The commands of the form's action bar where pVisibleIn (F the form, L the list of
    ''' documents) shows them: "act_" and the code of each action visible there, then the
    ''' workflow commands Seperator, Submit and Workflow. An empty pVisibleIn gives every action.
    ''' </summary>
    Public Function GetMyActions(ByVal pVisibleIn As String) As String()
        Dim actions As New List(Of String)
        For Each action As PFAInfo In LiveActions()
            If String.IsNullOrEmpty(pVisibleIn) OrElse action.VisibleIn.Equals(pVisibleIn, StringComparison.OrdinalIgnoreCase) Then
                actions.Add("act_" & action.ActionCode)
            End If
        Next
        actions.AddRange({"Seperator", "Submit", "Workflow"})
        Return actions.ToArray
    End Function

    ''' <summary>The actions that run after a new document is saved (VisibleIn S).</summary>
    Public Function AfterSaveActions() As List(Of PFAInfo)
        Return (From a In LiveActions() Where a.VisibleIn.Equals("S", StringComparison.OrdinalIgnoreCase)).ToList
    End Function

End Class
