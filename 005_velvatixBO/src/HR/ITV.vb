Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace HR
''' <summary>
''' An interview of a recruitment candidate (CDD): when, where, by whom, its status and rating.
''' </summary>
<Serializable()> _
Public Class ITV
    Inherits BusinessBase(Of ITV)
    Implements IGenPartObject

#Region " Business Properties "

    Private _DTB As String
    Private _lineNo As Integer
    Private _cddCode As String = String.Empty
    Private _applyTo As String = String.Empty
    Private _interviewer As String = String.Empty
    Private _ivDate As SmartDate
    Private _ivTime As String = String.Empty
    Private _ivPlace As String = String.Empty
    Private _ivType As String = String.Empty
    Private _ivStatus As String = String.Empty
    Private _rate As String = String.Empty
    Private _summary As String = String.Empty
    Private _extDate1 As SmartDate
    Private _extDate2 As SmartDate
    Private _extDate3 As SmartDate
    Private _extDate4 As SmartDate
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _notes As String = String.Empty

    <DataObjectField(True, True)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public Property CddCode() As String
        Get
            Return _cddCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cddCode.Equals(value) Then
                _cddCode = value
                PropertyHasChanged("CddCode")
            End If
        End Set
    End Property

    Public Property ApplyTo() As String
        Get
            Return _applyTo
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _applyTo.Equals(value) Then
                _applyTo = value
                PropertyHasChanged("ApplyTo")
            End If
        End Set
    End Property

    Public Property Interviewer() As String
        Get
            Return _interviewer
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _interviewer.Equals(value) Then
                _interviewer = value
                PropertyHasChanged("Interviewer")
            End If
        End Set
    End Property

    Public Property IvDate() As String
        Get
            Return _ivDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ivDate.Text.Equals(value) Then
                _ivDate.Text = value
                PropertyHasChanged("IvDate")
            End If
        End Set
    End Property

    Public Property IvTime() As String
        Get
            Return _ivTime
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ivTime.Equals(value) Then
                _ivTime = value
                PropertyHasChanged("IvTime")
            End If
        End Set
    End Property

    Public Property IvPlace() As String
        Get
            Return _ivPlace
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ivPlace.Equals(value) Then
                _ivPlace = value
                PropertyHasChanged("IvPlace")
            End If
        End Set
    End Property

    Public Property IvType() As String
        Get
            Return _ivType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ivType.Equals(value) Then
                _ivType = value
                PropertyHasChanged("IvType")
            End If
        End Set
    End Property

    Public Property IvStatus() As String
        Get
            Return _ivStatus
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _ivStatus.Equals(value) Then
                _ivStatus = value
                PropertyHasChanged("IvStatus")
            End If
        End Set
    End Property

    Public Property Rate() As String
        Get
            Return _rate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rate.Equals(value) Then
                _rate = value
                PropertyHasChanged("Rate")
            End If
        End Set
    End Property

    Public Property Summary() As String
        Get
            Return _summary
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _summary.Equals(value) Then
                _summary = value
                PropertyHasChanged("Summary")
            End If
        End Set
    End Property

    Public Property ExtDate1() As String
        Get
            Return _extDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate1.Text.Equals(value) Then
                _extDate1.Text = value
                PropertyHasChanged("ExtDate1")
            End If
        End Set
    End Property

    Public Property ExtDate2() As String
        Get
            Return _extDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate2.Text.Equals(value) Then
                _extDate2.Text = value
                PropertyHasChanged("ExtDate2")
            End If
        End Set
    End Property

    Public Property ExtDate3() As String
        Get
            Return _extDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate3.Text.Equals(value) Then
                _extDate3.Text = value
                PropertyHasChanged("ExtDate3")
            End If
        End Set
    End Property

    Public Property ExtDate4() As String
        Get
            Return _extDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate4.Text.Equals(value) Then
                _extDate4.Text = value
                PropertyHasChanged("ExtDate4")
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

    Public Property ExtDesc4() As String
        Get
            Return _extDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc4.Equals(value) Then
                _extDesc4 = value
                PropertyHasChanged("ExtDesc4")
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

    Public Property Notes() As String
        Get
            Return _notes
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _notes.Equals(value) Then
                _notes = value
                PropertyHasChanged("Notes")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _lineNo
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "CddCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("CddCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ApplyTo", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Interviewer", 50))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("IvTime", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("IvPlace", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("IvType", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("IvStatus", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Rate", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc1", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc2", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc3", 100))
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("ExtDesc4", 100))
    End Sub

#End Region

#Region " Business Methods "

    Friend Const Finished As String = "Finished"

    ''' <summary>Whether the interview is over (its status is Finished).</summary>
    Public ReadOnly Property IsFinished() As Boolean
        Get
            Return _ivStatus.Equals(Finished, StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankITV() As ITV
        Dim item As New ITV
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' The number is given by the database when it is first saved.
    ''' </summary>
    Public Shared Function NewITV(ByVal lineNo As String) As ITV
        Return DataPortal.Create(Of ITV)(New Criteria(0))
    End Function

    Public Shared Function GetITV(ByVal lineNo As Integer) As ITV
        Return DataPortal.Fetch(Of ITV)(New Criteria(lineNo))
    End Function

    Public Shared Sub DeleteITV(ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(lineNo))
    End Sub

    Public Shared Function Exists(ByVal id As String) As Boolean
        Return ITVInfoList.ContainsCode(id.ToInteger)
    End Function

    Public Overrides Function Save() As ITV
        If Not IsValid Then
            Throw New Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ITV")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        ITVInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' The copy is a new line: the database numbers it when it is saved.
    ''' </summary>
    Public Function CloneITV(ByVal lineNo As String) As ITV
        Dim copy As ITV = MyBase.Clone
        copy._lineNo = 0
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

#End Region

#Region " Data Access "

    <Serializable()> _
    Private Class Criteria
        Public _lineNo As Integer
        Public Sub New(ByVal lineNo As Integer)
            _lineNo = lineNo
        End Sub
    End Class

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _lineNo = criteria._lineNo
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "SELECT * FROM velvatix_ITV WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("ITV"), criteria._lineNo)
                    End If
                    Fetch(dr)
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Private Sub Fetch(ByVal dr As SafeDataReader)
        _lineNo = dr.GetInt32("LINE_NO")
        _cddCode = dr.GetString("CDD_CODE").Trim
        _applyTo = dr.GetString("APPLY_TO").Trim
        _interviewer = dr.GetString("INTERVIEWER").Trim
        _ivDate = New SmartDate(dr.GetSmartDate("IV_DATE"))
        _ivTime = dr.GetString("IV_TIME").Trim
        _ivPlace = dr.GetString("IV_PLACE").Trim
        _ivType = dr.GetString("IV_TYPE").Trim
        _ivStatus = dr.GetString("IV_STATUS").Trim
        _rate = dr.GetString("RATE").Trim
        _summary = dr.GetString("SUMMARY").Trim
        _extDate1 = New SmartDate(dr.GetSmartDate("EXT_DATE1"))
        _extDate2 = New SmartDate(dr.GetSmartDate("EXT_DATE2"))
        _extDate3 = New SmartDate(dr.GetSmartDate("EXT_DATE3"))
        _extDate4 = New SmartDate(dr.GetSmartDate("EXT_DATE4"))
        _extDesc1 = dr.GetString("EXT_DESC1").Trim
        _extDesc2 = dr.GetString("EXT_DESC2").Trim
        _extDesc3 = dr.GetString("EXT_DESC3").Trim
        _extDesc4 = dr.GetString("EXT_DESC4").Trim
        _value1 = CDec(If(IsDBNull(dr("VALUE1")), 0D, dr("VALUE1")))
        _value2 = CDec(If(IsDBNull(dr("VALUE2")), 0D, dr("VALUE2")))
        _value3 = CDec(If(IsDBNull(dr("VALUE3")), 0D, dr("VALUE3")))
        _value4 = CDec(If(IsDBNull(dr("VALUE4")), 0D, dr("VALUE4")))
        _notes = dr.GetString("NOTES").Trim
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_ITV_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@CDD_CODE", _cddCode.Trim)
                cm.Parameters.AddWithValue("@APPLY_TO", _applyTo.Trim)
                cm.Parameters.AddWithValue("@INTERVIEWER", _interviewer.Trim)
                cm.Parameters.AddWithValue("@IV_DATE", _ivDate.DBValueTime)
                cm.Parameters.AddWithValue("@IV_TIME", _ivTime.Trim)
                cm.Parameters.AddWithValue("@IV_PLACE", _ivPlace.Trim)
                cm.Parameters.AddWithValue("@IV_TYPE", _ivType.Trim)
                cm.Parameters.AddWithValue("@IV_STATUS", _ivStatus.Trim)
                cm.Parameters.AddWithValue("@RATE", _rate.Trim)
                cm.Parameters.AddWithValue("@SUMMARY", _summary.Trim)
                cm.Parameters.AddWithValue("@EXT_DATE1", _extDate1.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE2", _extDate2.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE3", _extDate3.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DATE4", _extDate4.DBValueTime)
                cm.Parameters.AddWithValue("@EXT_DESC1", _extDesc1.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC2", _extDesc2.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC3", _extDesc3.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC4", _extDesc4.Trim)
                cm.Parameters.AddWithValue("@VALUE1", _value1)
                cm.Parameters.AddWithValue("@VALUE2", _value2)
                cm.Parameters.AddWithValue("@VALUE3", _value3)
                cm.Parameters.AddWithValue("@VALUE4", _value4)
                cm.Parameters.AddWithValue("@NOTES", _notes.Trim)
                cm.ExecuteNonQuery()
                _lineNo = CInt(cm.Parameters("@LINE_NO").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_lineNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE FROM velvatix_ITV WHERE DTB=@DTB AND LINE_NO=@LINE_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LINE_NO", criteria._lineNo)
                cm.ExecuteNonQuery()
            End Using
            ' The rounds go with it.
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_IVD WHERE DTB=@DTB AND ITV_NO=@ITV_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITV_NO", criteria._lineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
        ITVInfoList.InvalidateCache()
        IVDInfoList.InvalidateCache()
    End Sub

#End Region

#Region " IGenPartObject "

    ''' <summary>The screen's Copy: the id is the new key.</summary>
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneITV(newId)
    End Function

    ''' <summary>The screen's Find and navigation: the id is the key as ToString gives it.</summary>
    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetITV(id.ToInteger)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return {Action._Create, Action._Amend, Action._Examine, Action._Delete, Action._Copy, "|", "CancelInterview", "|", Action._TransferIn, "|", Action._Document}
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "ITV"
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ITVInfoList.GetITVInfoList
    End Function

#End Region

End Class
End Namespace
