Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper

''' <summary>
''' A business form: the definition of a kind of document the users fill in a workbook. The form
''' is the range FormRange of the report template ReportTemplate (FormFormat X an Excel form, W a
''' worksheet form; RenderMethod S shows it with the spreadsheet renderer), checked by the rules in
''' ValidationRange, on the sheets VisibleSheets. Its documents (PFD) keep five values, five flags
''' and five references whose captions are DocValue1Name.., Flag1Name.. and Ref1..; the cells named
''' Reference, Descriptn, DocValue1.., Flag1.. and Ref1.. of a document fill them. Its actions are
''' the PFA of its code; PermissionId names the permission its action bar asks for; the ten
''' parameters are asked before a new document. ParentPbfCode is the form it belongs under.
''' </summary>
<Serializable()> _
Public Class PBF
    Inherits CommandParametersBase(Of PBF)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _pbfCode As String = String.Empty
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property PbfCode() As String
        Get
            Return _pbfCode
        End Get
    End Property

    Private _descriptn As String = String.Empty
    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Descriptn", True)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Private _parentPbfCode As String = String.Empty
    Public Property ParentPbfCode() As String
        Get
            Return _parentPbfCode
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ParentPbfCode", True)
            If value Is Nothing Then value = String.Empty
            If Not _parentPbfCode.Equals(value) Then
                _parentPbfCode = value
                PropertyHasChanged("ParentPbfCode")
            End If
        End Set
    End Property

    Private _reportTemplate As String = String.Empty
    Public Property ReportTemplate() As String
        Get
            Return _reportTemplate
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReportTemplate", True)
            If value Is Nothing Then value = String.Empty
            If Not _reportTemplate.Equals(value) Then
                _reportTemplate = value
                PropertyHasChanged("ReportTemplate")
            End If
        End Set
    End Property

    Private _formFormat As String = String.Empty
    Public Property FormFormat() As String
        Get
            Return _formFormat
        End Get
        Set(ByVal value As String)
            CanWriteProperty("FormFormat", True)
            If value Is Nothing Then value = String.Empty
            If Not _formFormat.Equals(value) Then
                _formFormat = value
                PropertyHasChanged("FormFormat")
            End If
        End Set
    End Property

    Private _formRange As String = String.Empty
    Public Property FormRange() As String
        Get
            Return _formRange
        End Get
        Set(ByVal value As String)
            CanWriteProperty("FormRange", True)
            If value Is Nothing Then value = String.Empty
            If Not _formRange.Equals(value) Then
                _formRange = value
                PropertyHasChanged("FormRange")
            End If
        End Set
    End Property

    Private _validationRange As String = String.Empty
    Public Property ValidationRange() As String
        Get
            Return _validationRange
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ValidationRange", True)
            If value Is Nothing Then value = String.Empty
            If Not _validationRange.Equals(value) Then
                _validationRange = value
                PropertyHasChanged("ValidationRange")
            End If
        End Set
    End Property

    Private _visibleSheets As String = String.Empty
    Public Property VisibleSheets() As String
        Get
            Return _visibleSheets
        End Get
        Set(ByVal value As String)
            CanWriteProperty("VisibleSheets", True)
            If value Is Nothing Then value = String.Empty
            If Not _visibleSheets.Equals(value) Then
                _visibleSheets = value
                PropertyHasChanged("VisibleSheets")
            End If
        End Set
    End Property

    Private _renderMethod As String = String.Empty
    Public Property RenderMethod() As String
        Get
            Return _renderMethod
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RenderMethod", True)
            If value Is Nothing Then value = String.Empty
            If Not _renderMethod.Equals(value) Then
                _renderMethod = value
                PropertyHasChanged("RenderMethod")
            End If
        End Set
    End Property

    Private _permissionId As String = String.Empty
    Public Property PermissionId() As String
        Get
            Return _permissionId
        End Get
        Set(ByVal value As String)
            CanWriteProperty("PermissionId", True)
            If value Is Nothing Then value = String.Empty
            If Not _permissionId.Equals(value) Then
                _permissionId = value
                PropertyHasChanged("PermissionId")
            End If
        End Set
    End Property

    Private _functionTree As String = String.Empty
    Public Property FunctionTree() As Boolean
        Get
            Return _functionTree = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("FunctionTree", True)
            If (_functionTree = "Y") <> value Then
                _functionTree = If(value, "Y", String.Empty)
                PropertyHasChanged("FunctionTree")
            End If
        End Set
    End Property

    Private _hideComments As String = String.Empty
    Public Property HideComments() As Boolean
        Get
            Return _hideComments = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("HideComments", True)
            If (_hideComments = "Y") <> value Then
                _hideComments = If(value, "Y", String.Empty)
                PropertyHasChanged("HideComments")
            End If
        End Set
    End Property

    Private _showTableHeader As String = String.Empty
    Public Property ShowTableHeader() As Boolean
        Get
            Return _showTableHeader = "Y"
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("ShowTableHeader", True)
            If (_showTableHeader = "Y") <> value Then
                _showTableHeader = If(value, "Y", String.Empty)
                PropertyHasChanged("ShowTableHeader")
            End If
        End Set
    End Property

    Private _docValue1Name As String = String.Empty
    Public Property DocValue1Name() As String
        Get
            Return _docValue1Name
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DocValue1Name", True)
            If value Is Nothing Then value = String.Empty
            If Not _docValue1Name.Equals(value) Then
                _docValue1Name = value
                PropertyHasChanged("DocValue1Name")
            End If
        End Set
    End Property

    Private _docValue2Name As String = String.Empty
    Public Property DocValue2Name() As String
        Get
            Return _docValue2Name
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DocValue2Name", True)
            If value Is Nothing Then value = String.Empty
            If Not _docValue2Name.Equals(value) Then
                _docValue2Name = value
                PropertyHasChanged("DocValue2Name")
            End If
        End Set
    End Property

    Private _docValue3Name As String = String.Empty
    Public Property DocValue3Name() As String
        Get
            Return _docValue3Name
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DocValue3Name", True)
            If value Is Nothing Then value = String.Empty
            If Not _docValue3Name.Equals(value) Then
                _docValue3Name = value
                PropertyHasChanged("DocValue3Name")
            End If
        End Set
    End Property

    Private _docValue4Name As String = String.Empty
    Public Property DocValue4Name() As String
        Get
            Return _docValue4Name
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DocValue4Name", True)
            If value Is Nothing Then value = String.Empty
            If Not _docValue4Name.Equals(value) Then
                _docValue4Name = value
                PropertyHasChanged("DocValue4Name")
            End If
        End Set
    End Property

    Private _docValue5Name As String = String.Empty
    Public Property DocValue5Name() As String
        Get
            Return _docValue5Name
        End Get
        Set(ByVal value As String)
            CanWriteProperty("DocValue5Name", True)
            If value Is Nothing Then value = String.Empty
            If Not _docValue5Name.Equals(value) Then
                _docValue5Name = value
                PropertyHasChanged("DocValue5Name")
            End If
        End Set
    End Property

    Private _flag1Name As String = String.Empty
    Public Property Flag1Name() As String
        Get
            Return _flag1Name
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag1Name", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag1Name.Equals(value) Then
                _flag1Name = value
                PropertyHasChanged("Flag1Name")
            End If
        End Set
    End Property

    Private _flag2Name As String = String.Empty
    Public Property Flag2Name() As String
        Get
            Return _flag2Name
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag2Name", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag2Name.Equals(value) Then
                _flag2Name = value
                PropertyHasChanged("Flag2Name")
            End If
        End Set
    End Property

    Private _flag3Name As String = String.Empty
    Public Property Flag3Name() As String
        Get
            Return _flag3Name
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag3Name", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag3Name.Equals(value) Then
                _flag3Name = value
                PropertyHasChanged("Flag3Name")
            End If
        End Set
    End Property

    Private _flag4Name As String = String.Empty
    Public Property Flag4Name() As String
        Get
            Return _flag4Name
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag4Name", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag4Name.Equals(value) Then
                _flag4Name = value
                PropertyHasChanged("Flag4Name")
            End If
        End Set
    End Property

    Private _flag5Name As String = String.Empty
    Public Property Flag5Name() As String
        Get
            Return _flag5Name
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag5Name", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag5Name.Equals(value) Then
                _flag5Name = value
                PropertyHasChanged("Flag5Name")
            End If
        End Set
    End Property

    Private _ref1 As String = String.Empty
    Public Property Ref1() As String
        Get
            Return _ref1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ref1", True)
            If value Is Nothing Then value = String.Empty
            If Not _ref1.Equals(value) Then
                _ref1 = value
                PropertyHasChanged("Ref1")
            End If
        End Set
    End Property

    Private _ref2 As String = String.Empty
    Public Property Ref2() As String
        Get
            Return _ref2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ref2", True)
            If value Is Nothing Then value = String.Empty
            If Not _ref2.Equals(value) Then
                _ref2 = value
                PropertyHasChanged("Ref2")
            End If
        End Set
    End Property

    Private _ref3 As String = String.Empty
    Public Property Ref3() As String
        Get
            Return _ref3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ref3", True)
            If value Is Nothing Then value = String.Empty
            If Not _ref3.Equals(value) Then
                _ref3 = value
                PropertyHasChanged("Ref3")
            End If
        End Set
    End Property

    Private _ref4 As String = String.Empty
    Public Property Ref4() As String
        Get
            Return _ref4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ref4", True)
            If value Is Nothing Then value = String.Empty
            If Not _ref4.Equals(value) Then
                _ref4 = value
                PropertyHasChanged("Ref4")
            End If
        End Set
    End Property

    Private _ref5 As String = String.Empty
    Public Property Ref5() As String
        Get
            Return _ref5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ref5", True)
            If value Is Nothing Then value = String.Empty
            If Not _ref5.Equals(value) Then
                _ref5 = value
                PropertyHasChanged("Ref5")
            End If
        End Set
    End Property

    Private _notes As String = String.Empty
    Public Property Notes() As String
        Get
            Return _notes
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Notes", True)
            If value Is Nothing Then value = String.Empty
            If Not _notes.Equals(value) Then
                _notes = value
                PropertyHasChanged("Notes")
            End If
        End Set
    End Property

    Private _dag As String = String.Empty
    Public Property Dag() As String
        Get
            Return _dag
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Dag", True)
            If value Is Nothing Then value = String.Empty
            If Not _dag.Equals(value) Then
                _dag = value
                PropertyHasChanged("Dag")
            End If
        End Set
    End Property

    ''' <summary>Whether the form is shown by the spreadsheet renderer (RenderMethod S...).</summary>
    Public ReadOnly Property UseSpreadRender() As Boolean
        Get
            Return _renderMethod.Trim.StartsWith("S", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Private _updated As DateTime
    Private _updatedBy As String = String.Empty

    ''' <summary>The day of the last save.</summary>
    Public ReadOnly Property Updated() As String
        Get
            Return If(_updated = DateTime.MinValue, String.Empty, _updated.ToString("yyyy-MM-dd"))
        End Get
    End Property

    ''' <summary>The time of day of the last save.</summary>
    Public ReadOnly Property UpdateTime() As String
        Get
            Return If(_updated = DateTime.MinValue, String.Empty, _updated.ToString("HH:mm:ss"))
        End Get
    End Property

    ''' <summary>The user who saved last.</summary>
    Public ReadOnly Property UpdatedBy() As String
        Get
            Return _updatedBy
        End Get
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _pbfCode
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "PbfCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PbfCode", 20))
        ValidationRules.AddRule(AddressOf ParentIsAnotherForm, "ParentPbfCode")
        ValidationRules.AddRule(AddressOf UsrMan.DAInfoList.ContainsDAG, "Dag")
        AddParameterRules()
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>The parent form is empty or another form that is stored.</summary>
    Private Shared Function ParentIsAnotherForm(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim form As PBF = DirectCast(target, PBF)
        If String.IsNullOrEmpty(form._parentPbfCode) Then Return True
        If Not form._parentPbfCode.Equals(form._pbfCode, StringComparison.OrdinalIgnoreCase) AndAlso PBFInfoList.ContainsCode(form._parentPbfCode) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("PBF"), form._parentPbfCode)
        Return False
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankPBF() As PBF
        Dim item As New PBF
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewPBF(ByVal pPbfCode As String) As PBF
        If KeyDuplicated(pPbfCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("PBF"))
        End If
        Return DataPortal.Create(Of PBF)(New Criteria(pPbfCode))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetPBF(ByVal pPbfCode As String) As PBF
        Return DataPortal.Fetch(Of PBF)(New Criteria(pPbfCode))
    End Function

    Public Shared Sub DeletePBF(ByVal pPbfCode As String)
        DataPortal.Delete(New Criteria(pPbfCode))
    End Sub

    Public Shared Function GetBO(ByVal ID As String) As PBF
        Return GetPBF(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pPbfCode As String) As Boolean
        Return PBFInfoList.ContainsCode(pPbfCode)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pPbfCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PBF WHERE DTB = @DTB AND PBF_CODE = @PBF_CODE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pPbfCode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As PBF
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("PBF")))
        ApplyEdit()
        Save = MyBase.Save()
        PBFInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function ClonePBF(ByVal pPbfCode As String) As PBF
        If KeyDuplicated(pPbfCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("PBF"))
        End If
        Dim item As PBF = MyBase.Clone()
        item._pbfCode = pPbfCode
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pPbfCode As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@PBF_CODE", If(pPbfCode, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _pbfCode = criteria.PbfCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_PBF WHERE DTB = @DTB AND PBF_CODE = @PBF_CODE"
                AddKeyParameters(cm, _DTB, criteria.PbfCode)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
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
                        _updated = dr.GetDateTime("UPDATED")
                        _updatedBy = dr.GetString("UPDATED_BY").TrimEnd()
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_PBF_InsertUpdate"
                AddKeyParameters(cm, _DTB, _pbfCode)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@PARENT_PBF_CODE", _parentPbfCode.Trim())
                cm.Parameters.AddWithValue("@REPORT_TEMPLATE", _reportTemplate.Trim())
                cm.Parameters.AddWithValue("@FORM_FORMAT", _formFormat.Trim())
                cm.Parameters.AddWithValue("@FORM_RANGE", _formRange.Trim())
                cm.Parameters.AddWithValue("@VALIDATION_RANGE", _validationRange.Trim())
                cm.Parameters.AddWithValue("@VISIBLE_SHEETS", _visibleSheets.Trim())
                cm.Parameters.AddWithValue("@RENDER_METHOD", _renderMethod.Trim())
                cm.Parameters.AddWithValue("@PERMISSION_ID", _permissionId.Trim())
                cm.Parameters.AddWithValue("@FUNCTION_TREE", _functionTree)
                cm.Parameters.AddWithValue("@HIDE_COMMENTS", _hideComments)
                cm.Parameters.AddWithValue("@SHOW_TABLE_HEADER", _showTableHeader)
                cm.Parameters.AddWithValue("@DOC_VALUE1_NAME", _docValue1Name.Trim())
                cm.Parameters.AddWithValue("@DOC_VALUE2_NAME", _docValue2Name.Trim())
                cm.Parameters.AddWithValue("@DOC_VALUE3_NAME", _docValue3Name.Trim())
                cm.Parameters.AddWithValue("@DOC_VALUE4_NAME", _docValue4Name.Trim())
                cm.Parameters.AddWithValue("@DOC_VALUE5_NAME", _docValue5Name.Trim())
                cm.Parameters.AddWithValue("@FLAG1_NAME", _flag1Name.Trim())
                cm.Parameters.AddWithValue("@FLAG2_NAME", _flag2Name.Trim())
                cm.Parameters.AddWithValue("@FLAG3_NAME", _flag3Name.Trim())
                cm.Parameters.AddWithValue("@FLAG4_NAME", _flag4Name.Trim())
                cm.Parameters.AddWithValue("@FLAG5_NAME", _flag5Name.Trim())
                cm.Parameters.AddWithValue("@REF1", _ref1.Trim())
                cm.Parameters.AddWithValue("@REF2", _ref2.Trim())
                cm.Parameters.AddWithValue("@REF3", _ref3.Trim())
                cm.Parameters.AddWithValue("@REF4", _ref4.Trim())
                cm.Parameters.AddWithValue("@REF5", _ref5.Trim())
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim())
                cm.Parameters.AddWithValue("@DAG", _dag.Trim())
                AddParameterParameters(cm)
                _updated = Now
                _updatedBy = Context.velvatixContext.CurrentUserCode
                cm.Parameters.AddWithValue("@UPDATED", _updated)
                cm.Parameters.AddWithValue("@UPDATED_BY", _updatedBy)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_pbfCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_PBF WHERE DTB = @DTB AND PBF_CODE = @PBF_CODE"
                AddKeyParameters(cm, _DTB, criteria.PbfCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        PBFInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public PbfCode As String
        Public Sub New(ByVal pPbfCode As String)
            PbfCode = pPbfCode
        End Sub
    End Class

#End Region

#Region " IGenPartObject "

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return ClonePBF(newId)
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(PBF).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "PBF"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return PBFInfoList.GetPBFInfoList()
    End Function

#End Region

End Class
