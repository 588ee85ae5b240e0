Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An advance to an employee, by its number: who received, submitted, verified and approved it; its
''' expenses are the advance lines (ADE).
''' </summary>
<Serializable()> _
Public Class ADH
    Inherits BusinessBase(Of ADH)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _advNo As String = String.Empty
    Private _advDate As SmartDate
    Private _emplCode As String = String.Empty
    Private _period As Integer
    Private _purpose As String = String.Empty
    Private _receivedBy As String = String.Empty
    Private _submitBy As String = String.Empty
    Private _submitDate As SmartDate
    Private _verifiedBy As String = String.Empty
    Private _verifiedDate As SmartDate
    Private _approvedBy As String = String.Empty
    Private _approvedDate As SmartDate
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _value5 As Decimal
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property AdvNo() As String
        Get
            Return _advNo
        End Get
    End Property

    Public Property AdvDate() As String
        Get
            Return _advDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _advDate.Text.Equals(value) Then
                _advDate.Text = value
                PropertyHasChanged("AdvDate")
            End If
        End Set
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

    Public Property Period() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_period).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _period <> period Then
                _period = period
                PropertyHasChanged("Period")
            End If
        End Set
    End Property

    Public Property Purpose() As String
        Get
            Return _purpose
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _purpose.Equals(value) Then
                _purpose = value
                PropertyHasChanged("Purpose")
            End If
        End Set
    End Property

    Public Property ReceivedBy() As String
        Get
            Return _receivedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _receivedBy.Equals(value) Then
                _receivedBy = value
                PropertyHasChanged("ReceivedBy")
            End If
        End Set
    End Property

    Public Property SubmitBy() As String
        Get
            Return _submitBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _submitBy.Equals(value) Then
                _submitBy = value
                PropertyHasChanged("SubmitBy")
            End If
        End Set
    End Property

    Public Property SubmitDate() As String
        Get
            Return _submitDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _submitDate.Text.Equals(value) Then
                _submitDate.Text = value
                PropertyHasChanged("SubmitDate")
            End If
        End Set
    End Property

    Public Property VerifiedBy() As String
        Get
            Return _verifiedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _verifiedBy.Equals(value) Then
                _verifiedBy = value
                PropertyHasChanged("VerifiedBy")
            End If
        End Set
    End Property

    Public Property VerifiedDate() As String
        Get
            Return _verifiedDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _verifiedDate.Text.Equals(value) Then
                _verifiedDate.Text = value
                PropertyHasChanged("VerifiedDate")
            End If
        End Set
    End Property

    Public Property ApprovedBy() As String
        Get
            Return _approvedBy
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _approvedBy.Equals(value) Then
                _approvedBy = value
                PropertyHasChanged("ApprovedBy")
            End If
        End Set
    End Property

    Public Property ApprovedDate() As String
        Get
            Return _approvedDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _approvedDate.Text.Equals(value) Then
                _approvedDate.Text = value
                PropertyHasChanged("ApprovedDate")
            End If
        End Set
    End Property

    Public Property Value1() As Decimal
        Get
            Return _value1
        End Get
        Set(ByVal value As Decimal)
            If _value1 <> value Then
                _value1 = value
                PropertyHasChanged("Value1")
            End If
        End Set
    End Property

    Public Property Value2() As Decimal
        Get
            Return _value2
        End Get
        Set(ByVal value As Decimal)
            If _value2 <> value Then
                _value2 = value
                PropertyHasChanged("Value2")
            End If
        End Set
    End Property

    Public Property Value3() As Decimal
        Get
            Return _value3
        End Get
        Set(ByVal value As Decimal)
            If _value3 <> value Then
                _value3 = value
                PropertyHasChanged("Value3")
            End If
        End Set
    End Property

    Public Property Value4() As Decimal
        Get
            Return _value4
        End Get
        Set(ByVal value As Decimal)
            If _value4 <> value Then
                _value4 = value
                PropertyHasChanged("Value4")
            End If
        End Set
    End Property

    Public Property Value5() As Decimal
        Get
            Return _value5
        End Get
        Set(ByVal value As Decimal)
            If _value5 <> value Then
                _value5 = value
                PropertyHasChanged("Value5")
            End If
        End Set
    End Property

    Public Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc1.Equals(value) Then
                _extDesc1 = value
                PropertyHasChanged("ExtDesc1")
            End If
        End Set
    End Property

    Public Property ExtDesc2() As String
        Get
            Return _extDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc2.Equals(value) Then
                _extDesc2 = value
                PropertyHasChanged("ExtDesc2")
            End If
        End Set
    End Property

    Public Property ExtDesc3() As String
        Get
            Return _extDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc3.Equals(value) Then
                _extDesc3 = value
                PropertyHasChanged("ExtDesc3")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _advNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AdvNo")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "EmplCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AdvNo", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("EmplCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Purpose", 250))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ReceivedBy", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("SubmitBy", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("VerifiedBy", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ApprovedBy", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc1", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc2", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc3", 100))
    End Sub

#End Region

#Region " Business Methods "

    ''' <summary>The expense lines an import brought for this advance; they are saved with it when posted.</summary>
    Private _importedLines As New List(Of ADE)

    Friend Shared Function StatusOf(ByVal submitBy As String, ByVal verifiedBy As String, ByVal approvedBy As String) As String
        If approvedBy.Length > 0 Then Return "Approved"
        If verifiedBy.Length > 0 Then Return "Verified"
        If submitBy.Length > 0 Then Return "Submitted"
        Return String.Empty
    End Function

    Friend Shared Sub CheckStatus(ByVal advNo As String, ByVal approvedBy As String)
        If approvedBy.Length > 0 Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Advance {0} has been approved by {1}"), advNo, approvedBy)
        End If
    End Sub

    ''' <summary>Approved, Verified or Submitted as far as the advance went; empty before it is submitted.</summary>
    Public ReadOnly Property AdvStatus() As String
        Get
            Return StatusOf(_submitBy, _verifiedBy, _approvedBy)
        End Get
    End Property

    ''' <summary>
    ''' The total of the expense lines: those saved for the advance, or those an import brought for it
    ''' while it is not posted.
    ''' </summary>
    Public ReadOnly Property TxnAmount() As Decimal
        Get
            If _importedLines.Count > 0 Then Return _importedLines.Sum(Function(line) line.TxnAmount)
            Return ADEInfoList.GetADEInfoListByADH_No(_advNo).Sum(Function(line) line.TxnAmount)
        End Get
    End Property

    ''' <summary>Refuses to go on with an approved advance.</summary>
    Public Sub CheckStatusBeforeEditing()
        CheckStatus(_advNo, _approvedBy)
    End Sub

    ''' <summary>
    ''' Advances from imported tables: a master row per advance (its AdvNo the advance number) and
    ''' detail rows for the expense lines, a detail row belonging to the master row of its AdvNo.
    ''' </summary>
    Public Shared Function ImportFromDataTable(ByVal master As DataTable, ByVal detail As DataTable) As ADHList
        Dim result As New ADHList
        For Each row As DataRow In master.Rows
            Dim number As String = HRImport.CellText(row, "AdvNo")
            Dim item As ADH = DataPortal.Create(Of ADH)(New Criteria(number))
            HRImport.Fill(item, row)
            If detail IsNot Nothing Then
                For Each line As DataRow In detail.Rows
                    If HRImport.CellText(line, "AdvNo") = number Then
                        Dim expense As ADE = ADE.NewADE(0)
                        HRImport.Fill(expense, line)
                        item._importedLines.Add(expense)
                    End If
                Next
            End If
            result.Add(item)
        Next
        Return result
    End Function

    ''' <summary>Advances from a workbook whose mapping names give the expense lines, each with its advance's fields.</summary>
    Public Shared Function ImportFromExcelFile(ByVal fileName As String) As ADHList
        Dim lines As DataTable = HRImport.ReadWorkbook(fileName)
        Return ImportFromDataTable(HRImport.FirstRowPer(lines, "AdvNo"), lines)
    End Function

    ''' <summary>Saves the advance, then the expense lines an import brought for it.</summary>
    Friend Function PostWithLines() As ADH
        Dim saved As ADH = Save()
        For Each line As ADE In _importedLines
            line.AdvNo = saved.AdvNo
            line.Save()
        Next
        saved._importedLines = New List(Of ADE)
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

    Public Shared Function BlankADH() As ADH
        Dim item As New ADH
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewADH(ByVal advNo As String) As ADH
        If KeyDuplicated(advNo) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("ADH"), advNo)
        End If
        Return DataPortal.Create(Of ADH)(New Criteria(advNo))
    End Function

    Public Shared Function GetADH(ByVal advNo As String) As ADH
        Return DataPortal.Fetch(Of ADH)(New Criteria(advNo))
    End Function

    Public Shared Sub DeleteADH(ByVal advNo As String)
        DataPortal.Delete(New Criteria(advNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return ADHInfoList.ContainsCode(id)
    End Function

    ''' <summary>
    ''' Asks the database, not the cached list.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal advNo As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_ADH WHERE DTB=@DTB AND ADV_NO=@ADV_NO"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ADV_NO", If(advNo, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    Public Overrides Function Save() As ADH
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ADH")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        ADHInfoList.InvalidateCache()
    End Function

    Public Function CloneADH(ByVal newId As String) As ADH
        If KeyDuplicated(newId) Then
            ExceptionThower.BusinessRuleStop("{0} {1} exists already", SatResourceProxy.ResStr("ADH"), newId)
        End If
        Dim copy As ADH = MyBase.Clone
        copy._advNo = newId
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _advNo As String
        Public Sub New(ByVal advNo As String)
            _advNo = If(advNo, String.Empty).Trim
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _advNo = criteria._advNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_ADH WHERE DTB=@DTB AND ADV_NO=@ADV_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ADV_NO", criteria._advNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ADH"), criteria._advNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _advNo = dr.GetString("ADV_NO").Trim
        _advDate = New SmartDate(dr.GetSmartDate("ADV_DATE"))
        _emplCode = dr.GetString("EMPL_CODE").Trim
        _period = dr.GetInt32("PERIOD")
        _purpose = dr.GetString("PURPOSE").Trim
        _receivedBy = dr.GetString("RECEIVED_BY").Trim
        _submitBy = dr.GetString("SUBMIT_BY").Trim
        _submitDate = New SmartDate(dr.GetSmartDate("SUBMIT_DATE"))
        _verifiedBy = dr.GetString("VERIFIED_BY").Trim
        _verifiedDate = New SmartDate(dr.GetSmartDate("VERIFIED_DATE"))
        _approvedBy = dr.GetString("APPROVED_BY").Trim
        _approvedDate = New SmartDate(dr.GetSmartDate("APPROVED_DATE"))
        _value1 = CDec(If(IsDBNull(dr("VALUE1")), 0D, dr("VALUE1")))
        _value2 = CDec(If(IsDBNull(dr("VALUE2")), 0D, dr("VALUE2")))
        _value3 = CDec(If(IsDBNull(dr("VALUE3")), 0D, dr("VALUE3")))
        _value4 = CDec(If(IsDBNull(dr("VALUE4")), 0D, dr("VALUE4")))
        _value5 = CDec(If(IsDBNull(dr("VALUE5")), 0D, dr("VALUE5")))
        _extDesc1 = dr.GetString("EXT_DESC1").Trim
        _extDesc2 = dr.GetString("EXT_DESC2").Trim
        _extDesc3 = dr.GetString("EXT_DESC3").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_ADH_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ADV_NO", _advNo.Trim)
                cm.Parameters.AddWithValue("@ADV_DATE", _advDate.DBValueTime)
                cm.Parameters.AddWithValue("@EMPL_CODE", _emplCode.Trim)
                cm.Parameters.AddWithValue("@PERIOD", _period)
                cm.Parameters.AddWithValue("@PURPOSE", _purpose.Trim)
                cm.Parameters.AddWithValue("@RECEIVED_BY", _receivedBy.Trim)
                cm.Parameters.AddWithValue("@SUBMIT_BY", _submitBy.Trim)
                cm.Parameters.AddWithValue("@SUBMIT_DATE", _submitDate.DBValueTime)
                cm.Parameters.AddWithValue("@VERIFIED_BY", _verifiedBy.Trim)
                cm.Parameters.AddWithValue("@VERIFIED_DATE", _verifiedDate.DBValueTime)
                cm.Parameters.AddWithValue("@APPROVED_BY", _approvedBy.Trim)
                cm.Parameters.AddWithValue("@APPROVED_DATE", _approvedDate.DBValueTime)
                cm.Parameters.AddWithValue("@VALUE1", _value1)
                cm.Parameters.AddWithValue("@VALUE2", _value2)
                cm.Parameters.AddWithValue("@VALUE3", _value3)
                cm.Parameters.AddWithValue("@VALUE4", _value4)
                cm.Parameters.AddWithValue("@VALUE5", _value5)
                cm.Parameters.AddWithValue("@EXT_DESC1", _extDesc1.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC2", _extDesc2.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC3", _extDesc3.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_advNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_ADH WHERE DTB=@DTB AND ADV_NO=@ADV_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ADV_NO", criteria._advNo)
                cm.ExecuteNonQuery()
            End Using
            ' The expense lines go with it.
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_ADE WHERE DTB=@DTB AND ADV_NO=@ADV_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ADV_NO", criteria._advNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        ADHInfoList.InvalidateCache()
        ADEInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneADH(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetADH(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Create, Action._Amend, Action._Examine, Action._Delete, Action._Copy, "|", "Detail", "Print", "Report", "Excel", "|", Action._TransferIn, "|", Action._Document}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "ADH"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ADHInfoList.GetADHInfoList
    End Function

#End Region

End Class
End Namespace
