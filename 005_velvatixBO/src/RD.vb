Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports velvatix.Helper

''' <summary>
''' A report definition: the report template of that code (ReportDefinition), the kind of
''' screen whose layouts it belongs to (LayoutType: ML movements, JL journals, SL sales...) and what
''' a report made with it becomes (OutputFormat: P a PDF file, X a workbook, W a Word document;
''' empty shows it on screen). Dag is the data access group that may use it.
''' </summary>
<Serializable()> _
Public Class RD
    Inherits BusinessBase(Of RD)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _reportDefinition As String = String.Empty
    <System.ComponentModel.DataObjectField(True, False)> _
    Public ReadOnly Property ReportDefinition() As String
        Get
            Return _reportDefinition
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

    Private _layoutType As String = String.Empty
    Public Property LayoutType() As String
        Get
            Return _layoutType
        End Get
        Set(ByVal value As String)
            CanWriteProperty("LayoutType", True)
            If value Is Nothing Then value = String.Empty
            If Not _layoutType.Equals(value) Then
                _layoutType = value
                PropertyHasChanged("LayoutType")
            End If
        End Set
    End Property

    Private _outputFormat As String = String.Empty
    Public Property OutputFormat() As String
        Get
            Return _outputFormat
        End Get
        Set(ByVal value As String)
            CanWriteProperty("OutputFormat", True)
            If value Is Nothing Then value = String.Empty
            If Not _outputFormat.Equals(value) Then
                _outputFormat = value
                PropertyHasChanged("OutputFormat")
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

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _reportDefinition
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ReportDefinition")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ReportDefinition", 50))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("OutputFormat", "^[PXW]?$"))
        ValidationRules.AddRule(AddressOf UsrMan.DAInfoList.ContainsDAG, "Dag")
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankRD() As RD
        Dim item As New RD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewRD(ByVal pReportDefinition As String) As RD
        If KeyDuplicated(pReportDefinition) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("RD"))
        End If
        Return DataPortal.Create(Of RD)(New Criteria(pReportDefinition))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetRD(ByVal pReportDefinition As String) As RD
        Return DataPortal.Fetch(Of RD)(New Criteria(pReportDefinition))
    End Function

    Public Shared Sub DeleteRD(ByVal pReportDefinition As String)
        DataPortal.Delete(New Criteria(pReportDefinition))
    End Sub

    Public Shared Function GetBO(ByVal ID As String) As RD
        Return GetRD(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pReportDefinition As String) As Boolean
        Return RDInfoList.ContainsCode(pReportDefinition)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pReportDefinition As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_RD WHERE DTB = @DTB AND REPORT_DEFINITION = @REPORT_DEFINITION"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pReportDefinition)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As RD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("RD")))
        ApplyEdit()
        Save = MyBase.Save()
        RDInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneRD(ByVal pReportDefinition As String) As RD
        If KeyDuplicated(pReportDefinition) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("RD"))
        End If
        Dim item As RD = MyBase.Clone()
        item._reportDefinition = pReportDefinition
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pReportDefinition As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@REPORT_DEFINITION", If(pReportDefinition, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _reportDefinition = criteria.ReportDefinition
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_RD WHERE DTB = @DTB AND REPORT_DEFINITION = @REPORT_DEFINITION"
                AddKeyParameters(cm, _DTB, criteria.ReportDefinition)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _reportDefinition = dr.GetString("REPORT_DEFINITION").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _layoutType = dr.GetString("LAYOUT_TYPE").TrimEnd()
                        _outputFormat = dr.GetString("OUTPUT_FORMAT").TrimEnd()
                        _dag = dr.GetString("DAG").TrimEnd()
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
                cm.CommandText = "velvatix_RD_InsertUpdate"
                AddKeyParameters(cm, _DTB, _reportDefinition)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@LAYOUT_TYPE", _layoutType.Trim())
                cm.Parameters.AddWithValue("@OUTPUT_FORMAT", _outputFormat.Trim())
                cm.Parameters.AddWithValue("@DAG", _dag.Trim())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_reportDefinition))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_RD WHERE DTB = @DTB AND REPORT_DEFINITION = @REPORT_DEFINITION"
                AddKeyParameters(cm, _DTB, criteria.ReportDefinition)
                cm.ExecuteNonQuery()
            End Using
        End Using
        RDInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public ReportDefinition As String
        Public Sub New(ByVal pReportDefinition As String)
            ReportDefinition = pReportDefinition
        End Sub
    End Class

#End Region

#Region " IGenPartObject "

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneRD(newId)
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands().Concat({"|", Action._Upload, Action._Download}).ToArray
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(RD).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "RD"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return RDInfoList.GetRDInfoList()
    End Function

#End Region

End Class
