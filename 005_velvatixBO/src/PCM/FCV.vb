Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PCM

''' <summary>
''' A forecast value of an item of the work breakdown (WbsId), kept and approved as a budget value is
''' (see BIV); once its work is finished it is marked Done (MarkedAsDone), with its FinishDate.
''' </summary>
<Serializable()> _
Public Class FCV
    Inherits BusinessBase(Of FCV)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _id As Integer
    Private _wbsId As String = String.Empty
    Private _referenceNo As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _period As String = String.Empty
    Private _effectiveDate As SmartDate
    Private _amount As Decimal
    Private _transAmount As Decimal
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _value1 As Decimal
    Private _value2 As Decimal
    Private _value3 As Decimal
    Private _value4 As Decimal
    Private _value5 As Decimal
    Private _analB0 As String = String.Empty
    Private _analB1 As String = String.Empty
    Private _analB2 As String = String.Empty
    Private _analB3 As String = String.Empty
    Private _analB4 As String = String.Empty
    Private _analB5 As String = String.Empty
    Private _analB6 As String = String.Empty
    Private _analB7 As String = String.Empty
    Private _analB8 As String = String.Empty
    Private _analB9 As String = String.Empty
    Private _apprStatus As String = String.Empty
    Private _apprBy As String = String.Empty
    Private _apprDate As SmartDate
    Private _apprNotes As String = String.Empty
    Private _finishDate As SmartDate

    Public ReadOnly Property Id() As Integer
        Get
            Return _id
        End Get
    End Property

    Public Property WbsId() As String
        Get
            Return _wbsId
        End Get
        Set(ByVal value As String)
            CanWriteProperty("WbsId", True)
            If value Is Nothing Then value = String.Empty
            If Not _wbsId.Equals(value) Then
                _wbsId = value
                PropertyHasChanged("WbsId")
            End If
        End Set
    End Property

    Public Property ReferenceNo() As String
        Get
            Return _referenceNo
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReferenceNo", True)
            If value Is Nothing Then value = String.Empty
            If Not _referenceNo.Equals(value) Then
                _referenceNo = value
                PropertyHasChanged("ReferenceNo")
            End If
        End Set
    End Property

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

    Public Property Period() As String
        Get
            Return _period
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Period", True)
            If value Is Nothing Then value = String.Empty
            If Not _period.Equals(value) Then
                _period = value
                PropertyHasChanged("Period")
            End If
        End Set
    End Property

    Public Property EffectiveDate() As String
        Get
            Return _effectiveDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("EffectiveDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _effectiveDate.Text.Equals(value) Then
                _effectiveDate.Text = value
                PropertyHasChanged("EffectiveDate")
            End If
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return _amount
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("Amount", True)
            If _amount <> value Then
                _amount = value
                PropertyHasChanged("Amount")
            End If
        End Set
    End Property

    Public Property TransAmount() As Decimal
        Get
            Return _transAmount
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("TransAmount", True)
            If _transAmount <> value Then
                _transAmount = value
                PropertyHasChanged("TransAmount")
            End If
        End Set
    End Property

    Public Property ConvCode() As String
        Get
            Return _convCode
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ConvCode", True)
            If value Is Nothing Then value = String.Empty
            If Not _convCode.Equals(value) Then
                _convCode = value
                PropertyHasChanged("ConvCode")
            End If
        End Set
    End Property

    Public Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("ConvRate", True)
            If _convRate <> value Then
                _convRate = value
                PropertyHasChanged("ConvRate")
            End If
        End Set
    End Property

    Public Property Value1() As Decimal
        Get
            Return _value1
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("Value1", True)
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
            CanWriteProperty("Value2", True)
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
            CanWriteProperty("Value3", True)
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
            CanWriteProperty("Value4", True)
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
            CanWriteProperty("Value5", True)
            If _value5 <> value Then
                _value5 = value
                PropertyHasChanged("Value5")
            End If
        End Set
    End Property

    Public Property AnalB0() As String
        Get
            Return _analB0
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalB0", True)
            If value Is Nothing Then value = String.Empty
            If Not _analB0.Equals(value) Then
                _analB0 = value
                PropertyHasChanged("AnalB0")
            End If
        End Set
    End Property

    Public Property AnalB1() As String
        Get
            Return _analB1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalB1", True)
            If value Is Nothing Then value = String.Empty
            If Not _analB1.Equals(value) Then
                _analB1 = value
                PropertyHasChanged("AnalB1")
            End If
        End Set
    End Property

    Public Property AnalB2() As String
        Get
            Return _analB2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalB2", True)
            If value Is Nothing Then value = String.Empty
            If Not _analB2.Equals(value) Then
                _analB2 = value
                PropertyHasChanged("AnalB2")
            End If
        End Set
    End Property

    Public Property AnalB3() As String
        Get
            Return _analB3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalB3", True)
            If value Is Nothing Then value = String.Empty
            If Not _analB3.Equals(value) Then
                _analB3 = value
                PropertyHasChanged("AnalB3")
            End If
        End Set
    End Property

    Public Property AnalB4() As String
        Get
            Return _analB4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalB4", True)
            If value Is Nothing Then value = String.Empty
            If Not _analB4.Equals(value) Then
                _analB4 = value
                PropertyHasChanged("AnalB4")
            End If
        End Set
    End Property

    Public Property AnalB5() As String
        Get
            Return _analB5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalB5", True)
            If value Is Nothing Then value = String.Empty
            If Not _analB5.Equals(value) Then
                _analB5 = value
                PropertyHasChanged("AnalB5")
            End If
        End Set
    End Property

    Public Property AnalB6() As String
        Get
            Return _analB6
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalB6", True)
            If value Is Nothing Then value = String.Empty
            If Not _analB6.Equals(value) Then
                _analB6 = value
                PropertyHasChanged("AnalB6")
            End If
        End Set
    End Property

    Public Property AnalB7() As String
        Get
            Return _analB7
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalB7", True)
            If value Is Nothing Then value = String.Empty
            If Not _analB7.Equals(value) Then
                _analB7 = value
                PropertyHasChanged("AnalB7")
            End If
        End Set
    End Property

    Public Property AnalB8() As String
        Get
            Return _analB8
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalB8", True)
            If value Is Nothing Then value = String.Empty
            If Not _analB8.Equals(value) Then
                _analB8 = value
                PropertyHasChanged("AnalB8")
            End If
        End Set
    End Property

    Public Property AnalB9() As String
        Get
            Return _analB9
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalB9", True)
            If value Is Nothing Then value = String.Empty
            If Not _analB9.Equals(value) Then
                _analB9 = value
                PropertyHasChanged("AnalB9")
            End If
        End Set
    End Property

    Public Property ApprStatus() As String
        Get
            Return _apprStatus
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ApprStatus", True)
            If value Is Nothing Then value = String.Empty
            If Not _apprStatus.Equals(value) Then
                _apprStatus = value
                PropertyHasChanged("ApprStatus")
            End If
        End Set
    End Property

    Public Property ApprBy() As String
        Get
            Return _apprBy
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ApprBy", True)
            If value Is Nothing Then value = String.Empty
            If Not _apprBy.Equals(value) Then
                _apprBy = value
                PropertyHasChanged("ApprBy")
            End If
        End Set
    End Property

    Public Property ApprDate() As String
        Get
            Return _apprDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ApprDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _apprDate.Text.Equals(value) Then
                _apprDate.Text = value
                PropertyHasChanged("ApprDate")
            End If
        End Set
    End Property

    Public Property ApprNotes() As String
        Get
            Return _apprNotes
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ApprNotes", True)
            If value Is Nothing Then value = String.Empty
            If Not _apprNotes.Equals(value) Then
                _apprNotes = value
                PropertyHasChanged("ApprNotes")
            End If
        End Set
    End Property

    Public Property FinishDate() As String
        Get
            Return _finishDate.Text
        End Get
        Set(ByVal value As String)
            CanWriteProperty("FinishDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _finishDate.Text.Equals(value) Then
                _finishDate.Text = value
                PropertyHasChanged("FinishDate")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _id
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf WbsItemIsStored, "WbsId")
        MyBase.AddBusinessRules()
    End Sub

    ''' <summary>The item of the work breakdown must be stored.</summary>
    Private Shared Function WbsItemIsStored(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim info As WBIInfo = CType(target, FCV).GetWbsInfo
        If info.WbsId.Length > 0 Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("WBS item {0} must be stored"), CType(target, FCV)._wbsId)
        Return False
    End Function

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankFCV() As FCV
        Dim item As New FCV
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>A new object; its Id is given by the database when it is first saved.</summary>
    Public Shared Function NewFCV(ByVal pId As Integer) As FCV
        Return DataPortal.Create(Of FCV)(New Criteria(pId))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetFCV(ByVal pId As Integer) As FCV
        Return DataPortal.Fetch(Of FCV)(New Criteria(pId))
    End Function

    Public Shared Sub DeleteFCV(ByVal pId As Integer)
        DataPortal.Delete(New Criteria(pId))
    End Sub

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pId As Integer) As Boolean
        Return FCVInfoList.ContainsCode(pId)
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As FCV
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("FCV")))
        ApplyEdit()
        Save = MyBase.Save()
        FCVInfoList.InvalidateCache()
    End Function

    ''' <summary>A new value of the item of the work breakdown.</summary>
    Public Shared Function NewForecastValue(ByVal pWbsId As String) As FCV
        Dim item As FCV = NewFCV(0)
        item.WbsId = pWbsId
        Return item
    End Function

    ''' <summary>
    ''' A copy of this value, not approved, to be inserted under a new Id when saved; for the item
    ''' pWbsId when one is given.
    ''' </summary>
    Public Function CloneFCV(Optional ByVal pWbsId As String = Nothing) As FCV
        Dim item As FCV = MyBase.Clone()
        item._id = 0
        If Not String.IsNullOrEmpty(pWbsId) Then item._wbsId = pWbsId
        item.ClearApproval()
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Const Approved As String = "Approved"
    Public Const Done As String = "Done"

    Public ReadOnly Property BudgetCode() As String
        Get
            Return GetWbsInfo.WbsCode
        End Get
    End Property

    Public Function GetWbsInfo() As WBIInfo
        Return WBIInfoList.GetWBIInfo(_wbsId)
    End Function

    ''' <summary>An approved value may not be changed.</summary>
    Public Sub CheckStatusBeforeEditing()
        If _apprStatus = Approved OrElse _apprStatus = Done Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} has been {2}"), SatResourceProxy.ResStr("FCV"), _referenceNo, _apprStatus)
        End If
    End Sub

    ''' <summary>Approves the value with the approver's notes and saves it.</summary>
    Public Sub Approve(ByVal pNotes As String)
        CheckStatusBeforeEditing()
        ApprStatus = Approved
        ApprBy = Context.velvatixContext.CurrentUserCode
        ApprDate = New SmartDate(Today).Text
        ApprNotes = pNotes
        Save()
    End Sub

    ''' <summary>Clears the approval of the value and saves it, so that it may be changed again.</summary>
    Public Sub ZClear()
        ClearApproval()
        Save()
    End Sub

    ''' <summary>Marks the forecast Done with the finish date and notes of pFinished and saves it.</summary>
    Public Sub MarkedAsDone(ByVal pFinished As FCV)
        FinishDate = pFinished.FinishDate
        ApprNotes = pFinished.ApprNotes
        ApprStatus = Done
        ApprBy = Context.velvatixContext.CurrentUserCode
        ApprDate = New SmartDate(Today).Text
        Save()
    End Sub

    Private Sub ClearApproval()
        ApprStatus = String.Empty
        ApprBy = String.Empty
        ApprDate = String.Empty
    End Sub

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands().Concat({"|", "ZView"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "FCV"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return FCVInfoList.GetFCVInfoList()
    End Function

    ''' <summary>The id is the forecast's number; a copy is made for the WBS item newId names.</summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetFCV(CInt(id))
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneFCV(newId)
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pId As Integer)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@ID", pId)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _id = criteria.Id
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_FCV WHERE DTB = @DTB AND ID = @ID"
                AddKeyParameters(cm, _DTB, criteria.Id)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _id = dr.GetInt32("ID")
                        _wbsId = dr.GetString("WBS_ID").TrimEnd()
                        _referenceNo = dr.GetString("REFERENCE_NO").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _period = dr.GetString("PERIOD").TrimEnd()
                        _effectiveDate = New SmartDate(dr.GetDateTime("EFFECTIVE_DATE"))
                        _amount = dr.GetDecimal("AMOUNT")
                        _transAmount = dr.GetDecimal("TRANS_AMOUNT")
                        _convCode = dr.GetString("CONV_CODE").TrimEnd()
                        _convRate = dr.GetDecimal("CONV_RATE")
                        _value1 = dr.GetDecimal("VALUE1")
                        _value2 = dr.GetDecimal("VALUE2")
                        _value3 = dr.GetDecimal("VALUE3")
                        _value4 = dr.GetDecimal("VALUE4")
                        _value5 = dr.GetDecimal("VALUE5")
                        _analB0 = dr.GetString("ANAL_B0").TrimEnd()
                        _analB1 = dr.GetString("ANAL_B1").TrimEnd()
                        _analB2 = dr.GetString("ANAL_B2").TrimEnd()
                        _analB3 = dr.GetString("ANAL_B3").TrimEnd()
                        _analB4 = dr.GetString("ANAL_B4").TrimEnd()
                        _analB5 = dr.GetString("ANAL_B5").TrimEnd()
                        _analB6 = dr.GetString("ANAL_B6").TrimEnd()
                        _analB7 = dr.GetString("ANAL_B7").TrimEnd()
                        _analB8 = dr.GetString("ANAL_B8").TrimEnd()
                        _analB9 = dr.GetString("ANAL_B9").TrimEnd()
                        _apprStatus = dr.GetString("APPR_STATUS").TrimEnd()
                        _apprBy = dr.GetString("APPR_BY").TrimEnd()
                        _apprDate = New SmartDate(dr.GetDateTime("APPR_DATE"))
                        _apprNotes = dr.GetString("APPR_NOTES").TrimEnd()
                        _finishDate = New SmartDate(dr.GetDateTime("FINISH_DATE"))
                        MarkOld()
                    Else
                        _id = criteria.Id
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_FCV_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ID", _id).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@WBS_ID", _wbsId.Trim())
                cm.Parameters.AddWithValue("@REFERENCE_NO", _referenceNo.Trim())
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@PERIOD", _period.Trim())
                cm.Parameters.AddWithValue("@EFFECTIVE_DATE", If(_effectiveDate.IsEmpty, CObj(DBNull.Value), _effectiveDate.Date))
                cm.Parameters.AddWithValue("@AMOUNT", _amount)
                cm.Parameters.AddWithValue("@TRANS_AMOUNT", _transAmount)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim())
                cm.Parameters.AddWithValue("@CONV_RATE", _convRate)
                cm.Parameters.AddWithValue("@VALUE1", _value1)
                cm.Parameters.AddWithValue("@VALUE2", _value2)
                cm.Parameters.AddWithValue("@VALUE3", _value3)
                cm.Parameters.AddWithValue("@VALUE4", _value4)
                cm.Parameters.AddWithValue("@VALUE5", _value5)
                cm.Parameters.AddWithValue("@ANAL_B0", _analB0.Trim())
                cm.Parameters.AddWithValue("@ANAL_B1", _analB1.Trim())
                cm.Parameters.AddWithValue("@ANAL_B2", _analB2.Trim())
                cm.Parameters.AddWithValue("@ANAL_B3", _analB3.Trim())
                cm.Parameters.AddWithValue("@ANAL_B4", _analB4.Trim())
                cm.Parameters.AddWithValue("@ANAL_B5", _analB5.Trim())
                cm.Parameters.AddWithValue("@ANAL_B6", _analB6.Trim())
                cm.Parameters.AddWithValue("@ANAL_B7", _analB7.Trim())
                cm.Parameters.AddWithValue("@ANAL_B8", _analB8.Trim())
                cm.Parameters.AddWithValue("@ANAL_B9", _analB9.Trim())
                cm.Parameters.AddWithValue("@APPR_STATUS", _apprStatus.Trim())
                cm.Parameters.AddWithValue("@APPR_BY", _apprBy.Trim())
                cm.Parameters.AddWithValue("@APPR_DATE", If(_apprDate.IsEmpty, CObj(DBNull.Value), _apprDate.Date))
                cm.Parameters.AddWithValue("@APPR_NOTES", _apprNotes.Trim())
                cm.Parameters.AddWithValue("@FINISH_DATE", If(_finishDate.IsEmpty, CObj(DBNull.Value), _finishDate.Date))
                cm.ExecuteNonQuery()
                _id = CInt(cm.Parameters("@ID").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_id))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_FCV WHERE DTB = @DTB AND ID = @ID"
                AddKeyParameters(cm, _DTB, criteria.Id)
                cm.ExecuteNonQuery()
            End Using
        End Using
        FCVInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public Id As Integer
        Public Sub New(ByVal pId As Integer)
            Id = pId
        End Sub
    End Class

#End Region

End Class

End Namespace
