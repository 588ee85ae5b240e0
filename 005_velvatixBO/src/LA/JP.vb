Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A journal preset line: the values a new line of a journal takes when it is the line of that
''' number in a journal whose type names this preset.
''' </summary>
<Serializable()> _
Public Class JP
    Inherits Csla.BusinessBase(Of JP)

#Region " Business Properties "

    Private _DTB As String
    Private _jrnalType As String = String.Empty
    Private _lineNo As Integer
    Private _linePrompt As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _accntType1 As String = String.Empty
    Private _accntType2 As String = String.Empty
    Private _subCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _d_C As String = String.Empty
    Private _amount As Decimal
    Private _otherAmt As Decimal
    Private _baseLineNo As Integer
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _period As String = String.Empty
    Private _transDate As String = String.Empty
    Private _dueDate As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _analT0 As String = String.Empty
    Private _analT1 As String = String.Empty
    Private _analT2 As String = String.Empty
    Private _analT3 As String = String.Empty
    Private _analT4 As String = String.Empty
    Private _analT5 As String = String.Empty
    Private _analT6 As String = String.Empty
    Private _analT7 As String = String.Empty
    Private _analT8 As String = String.Empty
    Private _analT9 As String = String.Empty
    Private _force As String = String.Empty
    Private _onlineAlloc As String = String.Empty
    Private _vID As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property JrnalType() As String
        Get
            Return _jrnalType
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public Property LinePrompt() As String
        Get
            Return _linePrompt
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _linePrompt.Equals(value) Then
                _linePrompt = value
                PropertyHasChanged("LinePrompt")
            End If
        End Set
    End Property

    Public Property AccntCode() As String
        Get
            Return _accntCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntCode.Equals(value) Then
                _accntCode = value
                PropertyHasChanged("AccntCode")
            End If
        End Set
    End Property

    Public Property AccntType1() As String
        Get
            Return _accntType1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntType1.Equals(value) Then
                _accntType1 = value
                PropertyHasChanged("AccntType1")
            End If
        End Set
    End Property

    Public Property AccntType2() As String
        Get
            Return _accntType2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _accntType2.Equals(value) Then
                _accntType2 = value
                PropertyHasChanged("AccntType2")
            End If
        End Set
    End Property

    Public Property SubCode() As String
        Get
            Return _subCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _subCode.Equals(value) Then
                _subCode = value
                PropertyHasChanged("SubCode")
            End If
        End Set
    End Property

    Public Property Descriptn() As String
        Get
            Return _descriptn
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn.Equals(value) Then
                _descriptn = value
                PropertyHasChanged("Descriptn")
            End If
        End Set
    End Property

    Public Property D_C() As String
        Get
            Return _d_C
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _d_C.Equals(value) Then
                _d_C = value
                PropertyHasChanged("D_C")
            End If
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return _amount
        End Get
        Set(ByVal value As Decimal)
            If _amount <> value Then
                _amount = value
                PropertyHasChanged("Amount")
            End If
        End Set
    End Property

    Public Property OtherAmt() As Decimal
        Get
            Return _otherAmt
        End Get
        Set(ByVal value As Decimal)
            If _otherAmt <> value Then
                _otherAmt = value
                PropertyHasChanged("OtherAmt")
            End If
        End Set
    End Property

    Public Property BaseLineNo() As Integer
        Get
            Return _baseLineNo
        End Get
        Set(ByVal value As Integer)
            If _baseLineNo <> value Then
                _baseLineNo = value
                PropertyHasChanged("BaseLineNo")
            End If
        End Set
    End Property

    Public Property ConvCode() As String
        Get
            Return _convCode
        End Get
        Set(ByVal value As String)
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
            If _convRate <> value Then
                _convRate = value
                PropertyHasChanged("ConvRate")
            End If
        End Set
    End Property

    Public Property Period() As String
        Get
            Return _period
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _period.Equals(value) Then
                _period = value
                PropertyHasChanged("Period")
            End If
        End Set
    End Property

    Public Property TransDate() As String
        Get
            Return _transDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _transDate.Equals(value) Then
                _transDate = value
                PropertyHasChanged("TransDate")
            End If
        End Set
    End Property

    Public Property DueDate() As String
        Get
            Return _dueDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dueDate.Equals(value) Then
                _dueDate = value
                PropertyHasChanged("DueDate")
            End If
        End Set
    End Property

    Public Property AssetCode() As String
        Get
            Return _assetCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetCode.Equals(value) Then
                _assetCode = value
                PropertyHasChanged("AssetCode")
            End If
        End Set
    End Property

    Public Property AnalT0() As String
        Get
            Return _analT0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT0.Equals(value) Then
                _analT0 = value
                PropertyHasChanged("AnalT0")
            End If
        End Set
    End Property

    Public Property AnalT1() As String
        Get
            Return _analT1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT1.Equals(value) Then
                _analT1 = value
                PropertyHasChanged("AnalT1")
            End If
        End Set
    End Property

    Public Property AnalT2() As String
        Get
            Return _analT2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT2.Equals(value) Then
                _analT2 = value
                PropertyHasChanged("AnalT2")
            End If
        End Set
    End Property

    Public Property AnalT3() As String
        Get
            Return _analT3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT3.Equals(value) Then
                _analT3 = value
                PropertyHasChanged("AnalT3")
            End If
        End Set
    End Property

    Public Property AnalT4() As String
        Get
            Return _analT4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT4.Equals(value) Then
                _analT4 = value
                PropertyHasChanged("AnalT4")
            End If
        End Set
    End Property

    Public Property AnalT5() As String
        Get
            Return _analT5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT5.Equals(value) Then
                _analT5 = value
                PropertyHasChanged("AnalT5")
            End If
        End Set
    End Property

    Public Property AnalT6() As String
        Get
            Return _analT6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT6.Equals(value) Then
                _analT6 = value
                PropertyHasChanged("AnalT6")
            End If
        End Set
    End Property

    Public Property AnalT7() As String
        Get
            Return _analT7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT7.Equals(value) Then
                _analT7 = value
                PropertyHasChanged("AnalT7")
            End If
        End Set
    End Property

    Public Property AnalT8() As String
        Get
            Return _analT8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT8.Equals(value) Then
                _analT8 = value
                PropertyHasChanged("AnalT8")
            End If
        End Set
    End Property

    Public Property AnalT9() As String
        Get
            Return _analT9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analT9.Equals(value) Then
                _analT9 = value
                PropertyHasChanged("AnalT9")
            End If
        End Set
    End Property

    Public Property Force() As Boolean
        Get
            Return _force = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_force = "Y") <> value Then
                If value Then _force = "Y" Else _force = String.Empty
                PropertyHasChanged("Force")
            End If
        End Set
    End Property

    Public Property OnlineAlloc() As String
        Get
            Return _onlineAlloc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _onlineAlloc.Equals(value) Then
                _onlineAlloc = value
                PropertyHasChanged("OnlineAlloc")
            End If
        End Set
    End Property

    Public Property VID() As String
        Get
            Return _vID
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vID.Equals(value) Then
                _vID = value
                PropertyHasChanged("VID")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _jrnalType, _lineNo)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "JrnalType")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("JrnalType", 5))
    End Sub

#End Region

#Region " Factory Methods "

    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>
    ''' An empty object with its rules checked at once, as the transfer-in dialog takes it.
    ''' </summary>
    Public Shared Function BlankJP() As JP
        Dim item As New JP
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewJP(ByVal jrnalType As String, ByVal lineNo As Integer) As JP
        If KeyDuplicated(jrnalType, lineNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0}:{1}", jrnalType, lineNo))
        End If
        Return DataPortal.Create(Of JP)(New Criteria(jrnalType, lineNo))
    End Function

    Public Shared Function GetJP(ByVal jrnalType As String, ByVal lineNo As Integer) As JP
        Return DataPortal.Fetch(Of JP)(New Criteria(jrnalType, lineNo))
    End Function

    Public Shared Sub DeleteJP(ByVal jrnalType As String, ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(jrnalType, lineNo))
        JPInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As JP
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("JP")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        JPInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneJP(ByVal jrnalType As String, ByVal lineNo As Integer) As JP
        If KeyDuplicated(jrnalType, lineNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0}:{1}", jrnalType, lineNo))
        End If
        Dim copy As JP = MyBase.Clone()
        copy.SetKey(New Criteria(jrnalType, lineNo))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _jrnalType = If(criteria.JrnalType, String.Empty).Trim
        _lineNo = criteria.LineNo
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteJP drop.
    ''' </summary>
    Public Shared Function Exists(ByVal jrnalType As String, ByVal lineNo As Integer) As Boolean
        Return JPInfoList.ContainsCode(jrnalType, lineNo)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal jrnalType As String, ByVal lineNo As Integer) As Boolean
        Dim criteria As New Criteria(jrnalType, lineNo)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_JP WHERE DTB=@DTB AND JRNAL_TYPE=@JRNAL_TYPE AND LINE_NO=@LINE_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@JRNAL_TYPE", If(criteria.JrnalType, String.Empty))
                cm.Parameters.AddWithValue("@LINE_NO", criteria.LineNo)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

#End Region

#Region " Data Access "

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        SetKey(criteria)
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        SetKey(criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_JP WHERE DTB=@DTB AND JRNAL_TYPE=@JRNAL_TYPE AND LINE_NO=@LINE_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@JRNAL_TYPE", If(criteria.JrnalType, String.Empty))
                cm.Parameters.AddWithValue("@LINE_NO", criteria.LineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _jrnalType = dr.GetString("JRNAL_TYPE").Trim
                        _lineNo = dr.GetInt32("LINE_NO")
                        _linePrompt = dr.GetString("LINE_PROMPT").Trim
                        _accntCode = dr.GetString("ACCNT_CODE").Trim
                        _accntType1 = dr.GetString("ACCNT_TYPE1").Trim
                        _accntType2 = dr.GetString("ACCNT_TYPE2").Trim
                        _subCode = dr.GetString("SUB_CODE").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _d_C = dr.GetString("D_C").Trim
                        _amount = dr.GetDecimal("AMOUNT")
                        _otherAmt = dr.GetDecimal("OTHER_AMT")
                        _baseLineNo = dr.GetInt32("BASE_LINE_NO")
                        _convCode = dr.GetString("CONV_CODE").Trim
                        _convRate = dr.GetDecimal("CONV_RATE")
                        _period = dr.GetString("PERIOD").Trim
                        _transDate = dr.GetString("TRANS_DATE").Trim
                        _dueDate = dr.GetString("DUE_DATE").Trim
                        _assetCode = dr.GetString("ASSET_CODE").Trim
                        _analT0 = dr.GetString("ANAL_T0").Trim
                        _analT1 = dr.GetString("ANAL_T1").Trim
                        _analT2 = dr.GetString("ANAL_T2").Trim
                        _analT3 = dr.GetString("ANAL_T3").Trim
                        _analT4 = dr.GetString("ANAL_T4").Trim
                        _analT5 = dr.GetString("ANAL_T5").Trim
                        _analT6 = dr.GetString("ANAL_T6").Trim
                        _analT7 = dr.GetString("ANAL_T7").Trim
                        _analT8 = dr.GetString("ANAL_T8").Trim
                        _analT9 = dr.GetString("ANAL_T9").Trim
                        _force = dr.GetString("FORCE_PRESET").Trim
                        _onlineAlloc = dr.GetString("ONLINE_ALLOC").Trim
                        _vID = dr.GetString("V_I_D").Trim
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' One procedure inserts a new key and updates an existing one, so Update calls this too.
    ''' </summary>
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_JP_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@JRNAL_TYPE", _jrnalType.Trim)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo)
                cm.Parameters.AddWithValue("@LINE_PROMPT", _linePrompt.Trim)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@ACCNT_TYPE1", _accntType1.Trim)
                cm.Parameters.AddWithValue("@ACCNT_TYPE2", _accntType2.Trim)
                cm.Parameters.AddWithValue("@SUB_CODE", _subCode.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@D_C", _d_C.Trim)
                cm.Parameters.AddWithValue("@AMOUNT", _amount)
                cm.Parameters.AddWithValue("@OTHER_AMT", _otherAmt)
                cm.Parameters.AddWithValue("@BASE_LINE_NO", _baseLineNo)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@CONV_RATE", _convRate)
                cm.Parameters.AddWithValue("@PERIOD", _period.Trim)
                cm.Parameters.AddWithValue("@TRANS_DATE", _transDate.Trim)
                cm.Parameters.AddWithValue("@DUE_DATE", _dueDate.Trim)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@ANAL_T0", _analT0.Trim)
                cm.Parameters.AddWithValue("@ANAL_T1", _analT1.Trim)
                cm.Parameters.AddWithValue("@ANAL_T2", _analT2.Trim)
                cm.Parameters.AddWithValue("@ANAL_T3", _analT3.Trim)
                cm.Parameters.AddWithValue("@ANAL_T4", _analT4.Trim)
                cm.Parameters.AddWithValue("@ANAL_T5", _analT5.Trim)
                cm.Parameters.AddWithValue("@ANAL_T6", _analT6.Trim)
                cm.Parameters.AddWithValue("@ANAL_T7", _analT7.Trim)
                cm.Parameters.AddWithValue("@ANAL_T8", _analT8.Trim)
                cm.Parameters.AddWithValue("@ANAL_T9", _analT9.Trim)
                cm.Parameters.AddWithValue("@FORCE_PRESET", _force)
                cm.Parameters.AddWithValue("@ONLINE_ALLOC", _onlineAlloc.Trim)
                cm.Parameters.AddWithValue("@V_I_D", _vID.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_jrnalType, _lineNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_JP WHERE DTB=@DTB AND JRNAL_TYPE=@JRNAL_TYPE AND LINE_NO=@LINE_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@JRNAL_TYPE", If(criteria.JrnalType, String.Empty))
                cm.Parameters.AddWithValue("@LINE_NO", criteria.LineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public JrnalType As String
        Public LineNo As Integer
        Public Sub New(ByVal jrnalType As String, ByVal lineNo As Integer)
            Me.JrnalType = jrnalType
            Me.LineNo = lineNo
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one JP row, an item of JPInfoList.
''' </summary>
<Serializable()> _
Public Class JPInfo
    Inherits ReadOnlyBase(Of JPInfo)
    Implements IInfo

    Private _jrnalType As String = String.Empty
    Private _lineNo As Integer
    Private _linePrompt As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _accntType1 As String = String.Empty
    Private _accntType2 As String = String.Empty
    Private _subCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _d_C As String = String.Empty
    Private _amount As Decimal
    Private _otherAmt As Decimal
    Private _baseLineNo As Integer
    Private _convCode As String = String.Empty
    Private _convRate As Decimal
    Private _period As String = String.Empty
    Private _transDate As String = String.Empty
    Private _dueDate As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _analT0 As String = String.Empty
    Private _analT1 As String = String.Empty
    Private _analT2 As String = String.Empty
    Private _analT3 As String = String.Empty
    Private _analT4 As String = String.Empty
    Private _analT5 As String = String.Empty
    Private _analT6 As String = String.Empty
    Private _analT7 As String = String.Empty
    Private _analT8 As String = String.Empty
    Private _analT9 As String = String.Empty
    Private _force As String = String.Empty
    Private _onlineAlloc As String = String.Empty
    Private _vID As String = String.Empty

    Public ReadOnly Property JrnalType() As String
        Get
            Return _jrnalType
        End Get
    End Property

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property LinePrompt() As String
        Get
            Return _linePrompt
        End Get
    End Property

    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
        End Get
    End Property

    Public ReadOnly Property AccntType1() As String
        Get
            Return _accntType1
        End Get
    End Property

    Public ReadOnly Property AccntType2() As String
        Get
            Return _accntType2
        End Get
    End Property

    Public ReadOnly Property SubCode() As String
        Get
            Return _subCode
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property D_C() As String
        Get
            Return _d_C
        End Get
    End Property

    Public ReadOnly Property Amount() As Decimal
        Get
            Return _amount
        End Get
    End Property

    Public ReadOnly Property OtherAmt() As Decimal
        Get
            Return _otherAmt
        End Get
    End Property

    Public ReadOnly Property BaseLineNo() As Integer
        Get
            Return _baseLineNo
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
        End Get
    End Property

    Public ReadOnly Property ConvRate() As Decimal
        Get
            Return _convRate
        End Get
    End Property

    Public ReadOnly Property Period() As String
        Get
            Return _period
        End Get
    End Property

    Public ReadOnly Property TransDate() As String
        Get
            Return _transDate
        End Get
    End Property

    Public ReadOnly Property DueDate() As String
        Get
            Return _dueDate
        End Get
    End Property

    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public ReadOnly Property AnalT0() As String
        Get
            Return _analT0
        End Get
    End Property

    Public ReadOnly Property AnalT1() As String
        Get
            Return _analT1
        End Get
    End Property

    Public ReadOnly Property AnalT2() As String
        Get
            Return _analT2
        End Get
    End Property

    Public ReadOnly Property AnalT3() As String
        Get
            Return _analT3
        End Get
    End Property

    Public ReadOnly Property AnalT4() As String
        Get
            Return _analT4
        End Get
    End Property

    Public ReadOnly Property AnalT5() As String
        Get
            Return _analT5
        End Get
    End Property

    Public ReadOnly Property AnalT6() As String
        Get
            Return _analT6
        End Get
    End Property

    Public ReadOnly Property AnalT7() As String
        Get
            Return _analT7
        End Get
    End Property

    Public ReadOnly Property AnalT8() As String
        Get
            Return _analT8
        End Get
    End Property

    Public ReadOnly Property AnalT9() As String
        Get
            Return _analT9
        End Get
    End Property

    Public ReadOnly Property Force() As Boolean
        Get
            Return _force = "Y"
        End Get
    End Property

    Public ReadOnly Property OnlineAlloc() As String
        Get
            Return _onlineAlloc
        End Get
    End Property

    Public ReadOnly Property VID() As String
        Get
            Return _vID
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _accntCode
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _linePrompt
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        JPInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _jrnalType, _lineNo)
    End Function

    Friend Shared Function GetJPInfo(ByVal dr As SafeDataReader) As JPInfo
        Return New JPInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyJPInfo() As JPInfo
        Return New JPInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _jrnalType = dr.GetString("JRNAL_TYPE").Trim
        _lineNo = dr.GetInt32("LINE_NO")
        _linePrompt = dr.GetString("LINE_PROMPT").Trim
        _accntCode = dr.GetString("ACCNT_CODE").Trim
        _accntType1 = dr.GetString("ACCNT_TYPE1").Trim
        _accntType2 = dr.GetString("ACCNT_TYPE2").Trim
        _subCode = dr.GetString("SUB_CODE").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _d_C = dr.GetString("D_C").Trim
        _amount = dr.GetDecimal("AMOUNT")
        _otherAmt = dr.GetDecimal("OTHER_AMT")
        _baseLineNo = dr.GetInt32("BASE_LINE_NO")
        _convCode = dr.GetString("CONV_CODE").Trim
        _convRate = dr.GetDecimal("CONV_RATE")
        _period = dr.GetString("PERIOD").Trim
        _transDate = dr.GetString("TRANS_DATE").Trim
        _dueDate = dr.GetString("DUE_DATE").Trim
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _analT0 = dr.GetString("ANAL_T0").Trim
        _analT1 = dr.GetString("ANAL_T1").Trim
        _analT2 = dr.GetString("ANAL_T2").Trim
        _analT3 = dr.GetString("ANAL_T3").Trim
        _analT4 = dr.GetString("ANAL_T4").Trim
        _analT5 = dr.GetString("ANAL_T5").Trim
        _analT6 = dr.GetString("ANAL_T6").Trim
        _analT7 = dr.GetString("ANAL_T7").Trim
        _analT8 = dr.GetString("ANAL_T8").Trim
        _analT9 = dr.GetString("ANAL_T9").Trim
        _force = dr.GetString("FORCE_PRESET").Trim
        _onlineAlloc = dr.GetString("ONLINE_ALLOC").Trim
        _vID = dr.GetString("V_I_D").Trim
    End Sub
End Class

End Namespace
