Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Xml.Linq
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An appraisal of an employee: its type (the form its topics come from), dates, superior and
''' status; its topics are the appraisal lines (EAD).
''' </summary>
<Serializable()> _
Public Class EAH
    Inherits BusinessBase(Of EAH)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _appraisalNo As Integer
    Private _emplCode As String = String.Empty
    Private _appraisalType As String = String.Empty
    Private _appraisalDate As SmartDate
    Private _dueDate As SmartDate
    Private _performanceReviewCycle As String = String.Empty
    Private _wloId As String = String.Empty
    Private _yearInPosition As String = String.Empty
    Private _superior As String = String.Empty
    Private _superiorWloId As String = String.Empty
    Private _superiorPosition As String = String.Empty
    Private _apprStatus As String = String.Empty
    Private _userData As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property AppraisalNo() As Integer
        Get
            Return _appraisalNo
        End Get
    End Property

    Public Property EmplCode() As String
        Get
            Return _emplCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _emplCode.Equals(value) Then
                _emplCode = value
                PropertyHasChanged("EmplCode")
            End If
        End Set
    End Property

    Public Property AppraisalType() As String
        Get
            Return _appraisalType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _appraisalType.Equals(value) Then
                _appraisalType = value
                PropertyHasChanged("AppraisalType")
            End If
        End Set
    End Property

    Public Property AppraisalDate() As String
        Get
            Return _appraisalDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _appraisalDate.Text.Equals(value) Then
                _appraisalDate.Text = value
                PropertyHasChanged("AppraisalDate")
            End If
        End Set
    End Property

    Public Property DueDate() As String
        Get
            Return _dueDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dueDate.Text.Equals(value) Then
                _dueDate.Text = value
                PropertyHasChanged("DueDate")
            End If
        End Set
    End Property

    Public Property PerformanceReviewCycle() As String
        Get
            Return _performanceReviewCycle
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _performanceReviewCycle.Equals(value) Then
                _performanceReviewCycle = value
                PropertyHasChanged("PerformanceReviewCycle")
            End If
        End Set
    End Property

    Public Property WloId() As String
        Get
            Return _wloId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _wloId.Equals(value) Then
                _wloId = value
                PropertyHasChanged("WloId")
            End If
        End Set
    End Property

    Public Property YearInPosition() As String
        Get
            Return _yearInPosition
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _yearInPosition.Equals(value) Then
                _yearInPosition = value
                PropertyHasChanged("YearInPosition")
            End If
        End Set
    End Property

    Public Property Superior() As String
        Get
            Return _superior
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _superior.Equals(value) Then
                _superior = value
                PropertyHasChanged("Superior")
            End If
        End Set
    End Property

    Public Property SuperiorWloId() As String
        Get
            Return _superiorWloId
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _superiorWloId.Equals(value) Then
                _superiorWloId = value
                PropertyHasChanged("SuperiorWloId")
            End If
        End Set
    End Property

    Public Property SuperiorPosition() As String
        Get
            Return _superiorPosition
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _superiorPosition.Equals(value) Then
                _superiorPosition = value
                PropertyHasChanged("SuperiorPosition")
            End If
        End Set
    End Property

    Public Property ApprStatus() As String
        Get
            Return _apprStatus
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _apprStatus.Equals(value) Then
                _apprStatus = value
                PropertyHasChanged("ApprStatus")
            End If
        End Set
    End Property

    Public Property UserData() As String
        Get
            Return _userData
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _userData.Equals(value) Then
                _userData = value
                PropertyHasChanged("UserData")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _appraisalNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AppraisalType", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("PerformanceReviewCycle", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WloId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("YearInPosition", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Superior", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("SuperiorWloId", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("SuperiorPosition", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ApprStatus", 10))
    End Sub

#End Region

#Region " Business Methods "

    Friend Const Done As String = "DONE"

    ''' <summary>The topics an import brought for this appraisal; they are saved with it when posted.</summary>
    Private _importedTopics As New List(Of EAD)

    ''' <summary>Refuses to go on with a closed appraisal.</summary>
    Public Sub CheckStatusBeforeEditing()
        If _apprStatus = Done Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Appraisal# {0} has been closed"), _appraisalNo)
        End If
    End Sub

    ''' <summary>Closes the appraisal and saves it.</summary>
    Public Sub MarkedAsDone()
        CheckStatusBeforeEditing()
        _apprStatus = Done
        MarkDirty()
        Save()
    End Sub

    ''' <summary>Opens a closed appraisal again and saves it.</summary>
    Public Sub MarkedAsUnDone()
        _apprStatus = String.Empty
        MarkDirty()
        Save()
    End Sub

    ''' <summary>
    ''' New topics for this appraisal from a sample form: one for each element of the form that has a
    ''' "code" attribute, its description from the "description" attribute (else the element's own
    ''' text) and its second description from "description1". They are not saved.
    ''' </summary>
    Public Function BuildTopicsFromSample(ByVal sample As XElement) As List(Of EAD)
        Dim topics As New List(Of EAD)
        For Each element As XElement In sample.DescendantsAndSelf().Where(Function(e) e.Attribute("code") IsNot Nothing)
            Dim topic As EAD = EAD.NewEAD(0)
            topic.AppraisalNo = _appraisalNo
            topic.Code = element.Attribute("code").Value
            topic.Descriptn = If(element.Attribute("description") IsNot Nothing, element.Attribute("description").Value, element.Value.Trim)
            If element.Attribute("description1") IsNot Nothing Then topic.Descriptn1 = element.Attribute("description1").Value
            topics.Add(topic)
        Next
        Return topics
    End Function

    ''' <summary>The report data of this appraisal: the appraisal, its topics and its employee, a table each.</summary>
    Public Function GetMyReportDataset() As List(Of DataTable)
        Dim headers As New ObjectShredder(Of EAH)
        Dim topics As New ObjectShredder(Of EADInfo)
        Dim employees As New ObjectShredder(Of EMPInfo)
        Return New List(Of DataTable) From {headers.ShredSingle(Me, Nothing, LoadOption.OverwriteChanges), _
                                            topics.Shred(EADInfoList.GetEADInfoListByAppraisalNo(_appraisalNo), Nothing, LoadOption.OverwriteChanges), _
                                            employees.ShredSingle(EMPInfoList.GetEMPInfo(_emplCode), Nothing, LoadOption.OverwriteChanges)}
    End Function

    ''' <summary>
    ''' Appraisals from imported tables: a master row per appraisal and detail rows for its topics, a
    ''' detail row belonging to the master row with the same AppraisalNo (a number of the import's own;
    ''' the database numbers the appraisals when they are posted).
    ''' </summary>
    Public Shared Function ImportFromDataTable(ByVal master As DataTable, ByVal detail As DataTable) As EAHList
        Dim result As New EAHList
        For Each row As DataRow In master.Rows
            Dim item As EAH = NewEAH(0)
            HRImport.Fill(item, row)
            Dim number As String = HRImport.CellText(row, "AppraisalNo")
            If detail IsNot Nothing Then
                For Each line As DataRow In detail.Rows
                    If HRImport.CellText(line, "AppraisalNo") = number Then
                        Dim topic As EAD = EAD.NewEAD(0)
                        HRImport.Fill(topic, line)
                        item._importedTopics.Add(topic)
                    End If
                Next
            End If
            result.Add(item)
        Next
        Return result
    End Function

    ''' <summary>Appraisals from a workbook whose mapping names give the topics, each with its appraisal's fields.</summary>
    Public Shared Function ImportFromExcelFile(ByVal fileName As String) As EAHList
        Dim topics As DataTable = HRImport.ReadWorkbook(fileName)
        Return ImportFromDataTable(HRImport.FirstRowPer(topics, "AppraisalNo"), topics)
    End Function

    ''' <summary>Saves the appraisal, then the topics an import brought for it, under its new number.</summary>
    Friend Function PostWithTopics() As EAH
        Dim saved As EAH = Save()
        For Each topic As EAD In _importedTopics
            topic.AppraisalNo = saved.AppraisalNo
            topic.Save()
        Next
        saved._importedTopics = New List(Of EAD)
        Return saved
    End Function

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankEAH() As EAH
        Dim item As New EAH
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewEAH(ByVal appraisalNo As String) As EAH
        Return DataPortal.Create(Of EAH)(New Criteria(0))
    End Function

    Public Shared Function GetEAH(ByVal appraisalNo As Integer) As EAH
        Return DataPortal.Fetch(Of EAH)(New Criteria(appraisalNo))
    End Function

    Public Shared Sub DeleteEAH(ByVal appraisalNo As Integer)
        DataPortal.Delete(New Criteria(appraisalNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return EAHInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As EAH
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("EAH")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        EAHInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneEAH(ByVal appraisalNo As String) As EAH
        Dim copy As EAH = MyBase.Clone
        copy._appraisalNo = 0
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _appraisalNo As Integer
        Public Sub New(ByVal appraisalNo As Integer)
            _appraisalNo = appraisalNo
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _appraisalNo = criteria._appraisalNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_EAH WHERE DTB=@DTB AND APPRAISAL_NO=@APPRAISAL_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@APPRAISAL_NO", criteria._appraisalNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("EAH"), criteria._appraisalNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _appraisalNo = dr.GetInt32("APPRAISAL_NO")
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _appraisalType = dr.GetString("APPRAISAL_TYPE").Trim
        _appraisalDate = New SmartDate(dr.GetSmartDate("APPRAISAL_DATE"))
        _dueDate = New SmartDate(dr.GetSmartDate("DUE_DATE"))
        _performanceReviewCycle = dr.GetString("PERFORMANCE_REVIEW_CYCLE").Trim
        _wloId = dr.GetString("WLO_ID").Trim
        _yearInPosition = dr.GetString("YEAR_IN_POSITION").Trim
        _superior = dr.GetString("SUPERIOR").Trim
        _superiorWloId = dr.GetString("SUPERIOR_WLO_ID").Trim
        _superiorPosition = dr.GetString("SUPERIOR_POSITION").Trim
        _apprStatus = dr.GetString("APPR_STATUS").Trim
        _userData = dr.GetString("USER_DATA").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_EAH_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@APPRAISAL_NO", _appraisalNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@APPRAISAL_TYPE", _appraisalType.Trim)
                cm.Parameters.AddWithValue("@APPRAISAL_DATE", _appraisalDate.DBValueTime)
                cm.Parameters.AddWithValue("@DUE_DATE", _dueDate.DBValueTime)
                cm.Parameters.AddWithValue("@PERFORMANCE_REVIEW_CYCLE", _performanceReviewCycle.Trim)
                cm.Parameters.AddWithValue("@WLO_ID", _wloId.Trim)
                cm.Parameters.AddWithValue("@YEAR_IN_POSITION", _yearInPosition.Trim)
                cm.Parameters.AddWithValue("@SUPERIOR", _superior.Trim)
                cm.Parameters.AddWithValue("@SUPERIOR_WLO_ID", _superiorWloId.Trim)
                cm.Parameters.AddWithValue("@SUPERIOR_POSITION", _superiorPosition.Trim)
                cm.Parameters.AddWithValue("@APPR_STATUS", _apprStatus.Trim)
                cm.Parameters.AddWithValue("@USER_DATA", _userData.Trim)
                cm.ExecuteNonQuery()
                _appraisalNo = CInt(cm.Parameters("@APPRAISAL_NO").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_appraisalNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_EAH WHERE DTB=@DTB AND APPRAISAL_NO=@APPRAISAL_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@APPRAISAL_NO", criteria._appraisalNo)
                cm.ExecuteNonQuery()
            End Using
            ' The topics go with it.
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_EAD WHERE DTB=@DTB AND APPRAISAL_NO=@APPRAISAL_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@APPRAISAL_NO", criteria._appraisalNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        EAHInfoList.InvalidateCache()
        EADInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneEAH(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetEAH(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Create, Action._Amend, Action._Examine, Action._Delete, Action._Copy, "|", "AmendDetails", "Detail", "Print", "ExcelF", "Word", "|", Action._TransferIn, "|", Action._Document}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "EAH"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return EAHInfoList.GetEAHInfoList
    End Function

#End Region

End Class
End Namespace
