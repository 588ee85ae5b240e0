Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace TM

''' <summary>
''' A line of a transfer definition (TmdCode): how each source row becomes a journal line. Each field
''' names a column of the source rows (its value is taken), holds [column] marks (filled from the
''' row) or a value as it is. SourceCondition filters the rows the line takes; Ratio (a TMR) shares
''' the line's amounts out over the ratio's rows, RatioFilter the column both must agree on; Shrink
''' sums lines that differ only in their amounts.
''' </summary>
<Serializable()> _
Public Class TML
    Inherits BusinessBase(Of TML)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _tmdCode As String = String.Empty
    Private _tmlCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _sourceCondition As String = String.Empty
    Private _jrnalType As String = String.Empty
    Private _jrnalSrce As String = String.Empty
    Private _treference As String = String.Empty
    Private _period As String = String.Empty
    Private _transDate As String = String.Empty
    Private _dueDate As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _dc As String = String.Empty
    Private _amount As String = String.Empty
    Private _otherAmt As String = String.Empty
    Private _convCode As String = String.Empty
    Private _memoAmt As String = String.Empty
    Private _reportAmt As String = String.Empty
    Private _cv4Amt As String = String.Empty
    Private _cv5Amt As String = String.Empty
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
    Private _assetInd As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _assetSub As String = String.Empty
    Private _extDate0 As String = String.Empty
    Private _extDate1 As String = String.Empty
    Private _extDate2 As String = String.Empty
    Private _extDate3 As String = String.Empty
    Private _extDate4 As String = String.Empty
    Private _extDesc0 As String = String.Empty
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _ratio As String = String.Empty
    Private _ratioFilter As String = String.Empty
    Private _shrink As Boolean

    Public ReadOnly Property TmdCode() As String
        Get
            Return _tmdCode
        End Get
    End Property

    Public ReadOnly Property TmlCode() As String
        Get
            Return _tmlCode
        End Get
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

    Public Property SourceCondition() As String
        Get
            Return _sourceCondition
        End Get
        Set(ByVal value As String)
            CanWriteProperty("SourceCondition", True)
            If value Is Nothing Then value = String.Empty
            If Not _sourceCondition.Equals(value) Then
                _sourceCondition = value
                PropertyHasChanged("SourceCondition")
            End If
        End Set
    End Property

    Public Property JrnalType() As String
        Get
            Return _jrnalType
        End Get
        Set(ByVal value As String)
            CanWriteProperty("JrnalType", True)
            If value Is Nothing Then value = String.Empty
            If Not _jrnalType.Equals(value) Then
                _jrnalType = value
                PropertyHasChanged("JrnalType")
            End If
        End Set
    End Property

    Public Property JrnalSrce() As String
        Get
            Return _jrnalSrce
        End Get
        Set(ByVal value As String)
            CanWriteProperty("JrnalSrce", True)
            If value Is Nothing Then value = String.Empty
            If Not _jrnalSrce.Equals(value) Then
                _jrnalSrce = value
                PropertyHasChanged("JrnalSrce")
            End If
        End Set
    End Property

    Public Property Treference() As String
        Get
            Return _treference
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Treference", True)
            If value Is Nothing Then value = String.Empty
            If Not _treference.Equals(value) Then
                _treference = value
                PropertyHasChanged("Treference")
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

    Public Property TransDate() As String
        Get
            Return _transDate
        End Get
        Set(ByVal value As String)
            CanWriteProperty("TransDate", True)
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
            CanWriteProperty("DueDate", True)
            If value Is Nothing Then value = String.Empty
            If Not _dueDate.Equals(value) Then
                _dueDate = value
                PropertyHasChanged("DueDate")
            End If
        End Set
    End Property

    Public Property AccntCode() As String
        Get
            Return _accntCode
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AccntCode", True)
            If value Is Nothing Then value = String.Empty
            If Not _accntCode.Equals(value) Then
                _accntCode = value
                PropertyHasChanged("AccntCode")
            End If
        End Set
    End Property

    Public Property Dc() As String
        Get
            Return _dc
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Dc", True)
            If value Is Nothing Then value = String.Empty
            If Not _dc.Equals(value) Then
                _dc = value
                PropertyHasChanged("Dc")
            End If
        End Set
    End Property

    Public Property Amount() As String
        Get
            Return _amount
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Amount", True)
            If value Is Nothing Then value = String.Empty
            If Not _amount.Equals(value) Then
                _amount = value
                PropertyHasChanged("Amount")
            End If
        End Set
    End Property

    Public Property OtherAmt() As String
        Get
            Return _otherAmt
        End Get
        Set(ByVal value As String)
            CanWriteProperty("OtherAmt", True)
            If value Is Nothing Then value = String.Empty
            If Not _otherAmt.Equals(value) Then
                _otherAmt = value
                PropertyHasChanged("OtherAmt")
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

    Public Property MemoAmt() As String
        Get
            Return _memoAmt
        End Get
        Set(ByVal value As String)
            CanWriteProperty("MemoAmt", True)
            If value Is Nothing Then value = String.Empty
            If Not _memoAmt.Equals(value) Then
                _memoAmt = value
                PropertyHasChanged("MemoAmt")
            End If
        End Set
    End Property

    Public Property ReportAmt() As String
        Get
            Return _reportAmt
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ReportAmt", True)
            If value Is Nothing Then value = String.Empty
            If Not _reportAmt.Equals(value) Then
                _reportAmt = value
                PropertyHasChanged("ReportAmt")
            End If
        End Set
    End Property

    Public Property Cv4Amt() As String
        Get
            Return _cv4Amt
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Cv4Amt", True)
            If value Is Nothing Then value = String.Empty
            If Not _cv4Amt.Equals(value) Then
                _cv4Amt = value
                PropertyHasChanged("Cv4Amt")
            End If
        End Set
    End Property

    Public Property Cv5Amt() As String
        Get
            Return _cv5Amt
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Cv5Amt", True)
            If value Is Nothing Then value = String.Empty
            If Not _cv5Amt.Equals(value) Then
                _cv5Amt = value
                PropertyHasChanged("Cv5Amt")
            End If
        End Set
    End Property

    Public Property AnalT0() As String
        Get
            Return _analT0
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AnalT0", True)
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
            CanWriteProperty("AnalT1", True)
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
            CanWriteProperty("AnalT2", True)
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
            CanWriteProperty("AnalT3", True)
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
            CanWriteProperty("AnalT4", True)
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
            CanWriteProperty("AnalT5", True)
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
            CanWriteProperty("AnalT6", True)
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
            CanWriteProperty("AnalT7", True)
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
            CanWriteProperty("AnalT8", True)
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
            CanWriteProperty("AnalT9", True)
            If value Is Nothing Then value = String.Empty
            If Not _analT9.Equals(value) Then
                _analT9 = value
                PropertyHasChanged("AnalT9")
            End If
        End Set
    End Property

    Public Property AssetInd() As String
        Get
            Return _assetInd
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AssetInd", True)
            If value Is Nothing Then value = String.Empty
            If Not _assetInd.Equals(value) Then
                _assetInd = value
                PropertyHasChanged("AssetInd")
            End If
        End Set
    End Property

    Public Property AssetCode() As String
        Get
            Return _assetCode
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AssetCode", True)
            If value Is Nothing Then value = String.Empty
            If Not _assetCode.Equals(value) Then
                _assetCode = value
                PropertyHasChanged("AssetCode")
            End If
        End Set
    End Property

    Public Property AssetSub() As String
        Get
            Return _assetSub
        End Get
        Set(ByVal value As String)
            CanWriteProperty("AssetSub", True)
            If value Is Nothing Then value = String.Empty
            If Not _assetSub.Equals(value) Then
                _assetSub = value
                PropertyHasChanged("AssetSub")
            End If
        End Set
    End Property

    Public Property ExtDate0() As String
        Get
            Return _extDate0
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDate0", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDate0.Equals(value) Then
                _extDate0 = value
                PropertyHasChanged("ExtDate0")
            End If
        End Set
    End Property

    Public Property ExtDate1() As String
        Get
            Return _extDate1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDate1", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDate1.Equals(value) Then
                _extDate1 = value
                PropertyHasChanged("ExtDate1")
            End If
        End Set
    End Property

    Public Property ExtDate2() As String
        Get
            Return _extDate2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDate2", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDate2.Equals(value) Then
                _extDate2 = value
                PropertyHasChanged("ExtDate2")
            End If
        End Set
    End Property

    Public Property ExtDate3() As String
        Get
            Return _extDate3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDate3", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDate3.Equals(value) Then
                _extDate3 = value
                PropertyHasChanged("ExtDate3")
            End If
        End Set
    End Property

    Public Property ExtDate4() As String
        Get
            Return _extDate4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDate4", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDate4.Equals(value) Then
                _extDate4 = value
                PropertyHasChanged("ExtDate4")
            End If
        End Set
    End Property

    Public Property ExtDesc0() As String
        Get
            Return _extDesc0
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDesc0", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc0.Equals(value) Then
                _extDesc0 = value
                PropertyHasChanged("ExtDesc0")
            End If
        End Set
    End Property

    Public Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExtDesc1", True)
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
            CanWriteProperty("ExtDesc2", True)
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
            CanWriteProperty("ExtDesc3", True)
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
            CanWriteProperty("ExtDesc4", True)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc4.Equals(value) Then
                _extDesc4 = value
                PropertyHasChanged("ExtDesc4")
            End If
        End Set
    End Property

    Public Property Ratio() As String
        Get
            Return _ratio
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ratio", True)
            If value Is Nothing Then value = String.Empty
            If Not _ratio.Equals(value) Then
                _ratio = value
                PropertyHasChanged("Ratio")
            End If
        End Set
    End Property

    Public Property RatioFilter() As String
        Get
            Return _ratioFilter
        End Get
        Set(ByVal value As String)
            CanWriteProperty("RatioFilter", True)
            If value Is Nothing Then value = String.Empty
            If Not _ratioFilter.Equals(value) Then
                _ratioFilter = value
                PropertyHasChanged("RatioFilter")
            End If
        End Set
    End Property

    Public Property Shrink() As Boolean
        Get
            Return _shrink
        End Get
        Set(ByVal value As Boolean)
            CanWriteProperty("Shrink", True)
            If _shrink <> value Then
                _shrink = value
                PropertyHasChanged("Shrink")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _tmdCode, _tmlCode)
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TmdCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("TmdCode", 20))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TmlCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("TmlCode", 20))
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankTML() As TML
        Dim item As New TML
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewTML(ByVal pTmdCode As String, ByVal pTmlCode As String) As TML
        If KeyDuplicated(pTmdCode, pTmlCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("TML"))
        End If
        Return DataPortal.Create(Of TML)(New Criteria(pTmdCode, pTmlCode))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetTML(ByVal pTmdCode As String, ByVal pTmlCode As String) As TML
        Return DataPortal.Fetch(Of TML)(New Criteria(pTmdCode, pTmlCode))
    End Function

    Public Shared Sub DeleteTML(ByVal pTmdCode As String, ByVal pTmlCode As String)
        DataPortal.Delete(New Criteria(pTmdCode, pTmlCode))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the keys joined by colons.</summary>
    Public Shared Function NewBO(ByVal ID As String) As TML
        Dim keys As String() = (ID & ":").Split(":"c)
        Return NewTML(keys(0), keys(1))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As TML
        Dim keys As String() = (ID & ":").Split(":"c)
        Return GetTML(keys(0), keys(1))
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pTmdCode As String, ByVal pTmlCode As String) As Boolean
        Return TMLInfoList.ContainsCode(pTmdCode, pTmlCode)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pTmdCode As String, ByVal pTmlCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_TML WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE AND TML_CODE = @TML_CODE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pTmdCode, pTmlCode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As TML
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("TML")))
        ApplyEdit()
        Save = MyBase.Save()
        TMLInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneTML(ByVal pTmdCode As String, ByVal pTmlCode As String) As TML
        If KeyDuplicated(pTmdCode, pTmlCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("TML"))
        End If
        Dim item As TML = MyBase.Clone()
        item._tmdCode = pTmdCode
        item._tmlCode = pTmlCode
        item._DTB = Context.velvatixContext.CurrentBECode
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands().Concat({"|", "Test"}).ToArray
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "TML"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return TMLInfoList.GetTMLInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it (definition:line).</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Dim keys As String() = (newId & ":").Split(":"c)
        Return CloneTML(keys(0), keys(1))
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pTmdCode As String, ByVal pTmlCode As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@TMD_CODE", If(pTmdCode, String.Empty).Trim())
        cm.Parameters.AddWithValue("@TML_CODE", If(pTmlCode, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _tmdCode = criteria.TmdCode
        _tmlCode = criteria.TmlCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_TML WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE AND TML_CODE = @TML_CODE"
                AddKeyParameters(cm, _DTB, criteria.TmdCode, criteria.TmlCode)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _tmdCode = dr.GetString("TMD_CODE").TrimEnd()
                        _tmlCode = dr.GetString("TML_CODE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _sourceCondition = dr.GetString("SOURCE_CONDITION").TrimEnd()
                        _jrnalType = dr.GetString("JRNAL_TYPE").TrimEnd()
                        _jrnalSrce = dr.GetString("JRNAL_SRCE").TrimEnd()
                        _treference = dr.GetString("TREFERENCE").TrimEnd()
                        _period = dr.GetString("PERIOD").TrimEnd()
                        _transDate = dr.GetString("TRANS_DATE").TrimEnd()
                        _dueDate = dr.GetString("DUE_DATE").TrimEnd()
                        _accntCode = dr.GetString("ACCNT_CODE").TrimEnd()
                        _dc = dr.GetString("DC").TrimEnd()
                        _amount = dr.GetString("AMOUNT").TrimEnd()
                        _otherAmt = dr.GetString("OTHER_AMT").TrimEnd()
                        _convCode = dr.GetString("CONV_CODE").TrimEnd()
                        _memoAmt = dr.GetString("MEMO_AMT").TrimEnd()
                        _reportAmt = dr.GetString("REPORT_AMT").TrimEnd()
                        _cv4Amt = dr.GetString("CV4_AMT").TrimEnd()
                        _cv5Amt = dr.GetString("CV5_AMT").TrimEnd()
                        _analT0 = dr.GetString("ANAL_T0").TrimEnd()
                        _analT1 = dr.GetString("ANAL_T1").TrimEnd()
                        _analT2 = dr.GetString("ANAL_T2").TrimEnd()
                        _analT3 = dr.GetString("ANAL_T3").TrimEnd()
                        _analT4 = dr.GetString("ANAL_T4").TrimEnd()
                        _analT5 = dr.GetString("ANAL_T5").TrimEnd()
                        _analT6 = dr.GetString("ANAL_T6").TrimEnd()
                        _analT7 = dr.GetString("ANAL_T7").TrimEnd()
                        _analT8 = dr.GetString("ANAL_T8").TrimEnd()
                        _analT9 = dr.GetString("ANAL_T9").TrimEnd()
                        _assetInd = dr.GetString("ASSET_IND").TrimEnd()
                        _assetCode = dr.GetString("ASSET_CODE").TrimEnd()
                        _assetSub = dr.GetString("ASSET_SUB").TrimEnd()
                        _extDate0 = dr.GetString("EXT_DATE0").TrimEnd()
                        _extDate1 = dr.GetString("EXT_DATE1").TrimEnd()
                        _extDate2 = dr.GetString("EXT_DATE2").TrimEnd()
                        _extDate3 = dr.GetString("EXT_DATE3").TrimEnd()
                        _extDate4 = dr.GetString("EXT_DATE4").TrimEnd()
                        _extDesc0 = dr.GetString("EXT_DESC0").TrimEnd()
                        _extDesc1 = dr.GetString("EXT_DESC1").TrimEnd()
                        _extDesc2 = dr.GetString("EXT_DESC2").TrimEnd()
                        _extDesc3 = dr.GetString("EXT_DESC3").TrimEnd()
                        _extDesc4 = dr.GetString("EXT_DESC4").TrimEnd()
                        _ratio = dr.GetString("RATIO").TrimEnd()
                        _ratioFilter = dr.GetString("RATIO_FILTER").TrimEnd()
                        _shrink = dr.GetString("SHRINK").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
                        MarkOld()
                    Else
                        _tmdCode = criteria.TmdCode
                        _tmlCode = criteria.TmlCode
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_TML_InsertUpdate"
                AddKeyParameters(cm, _DTB, _tmdCode, _tmlCode)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@SOURCE_CONDITION", _sourceCondition.Trim())
                cm.Parameters.AddWithValue("@JRNAL_TYPE", _jrnalType.Trim())
                cm.Parameters.AddWithValue("@JRNAL_SRCE", _jrnalSrce.Trim())
                cm.Parameters.AddWithValue("@TREFERENCE", _treference.Trim())
                cm.Parameters.AddWithValue("@PERIOD", _period.Trim())
                cm.Parameters.AddWithValue("@TRANS_DATE", _transDate.Trim())
                cm.Parameters.AddWithValue("@DUE_DATE", _dueDate.Trim())
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim())
                cm.Parameters.AddWithValue("@DC", _dc.Trim())
                cm.Parameters.AddWithValue("@AMOUNT", _amount.Trim())
                cm.Parameters.AddWithValue("@OTHER_AMT", _otherAmt.Trim())
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim())
                cm.Parameters.AddWithValue("@MEMO_AMT", _memoAmt.Trim())
                cm.Parameters.AddWithValue("@REPORT_AMT", _reportAmt.Trim())
                cm.Parameters.AddWithValue("@CV4_AMT", _cv4Amt.Trim())
                cm.Parameters.AddWithValue("@CV5_AMT", _cv5Amt.Trim())
                cm.Parameters.AddWithValue("@ANAL_T0", _analT0.Trim())
                cm.Parameters.AddWithValue("@ANAL_T1", _analT1.Trim())
                cm.Parameters.AddWithValue("@ANAL_T2", _analT2.Trim())
                cm.Parameters.AddWithValue("@ANAL_T3", _analT3.Trim())
                cm.Parameters.AddWithValue("@ANAL_T4", _analT4.Trim())
                cm.Parameters.AddWithValue("@ANAL_T5", _analT5.Trim())
                cm.Parameters.AddWithValue("@ANAL_T6", _analT6.Trim())
                cm.Parameters.AddWithValue("@ANAL_T7", _analT7.Trim())
                cm.Parameters.AddWithValue("@ANAL_T8", _analT8.Trim())
                cm.Parameters.AddWithValue("@ANAL_T9", _analT9.Trim())
                cm.Parameters.AddWithValue("@ASSET_IND", _assetInd.Trim())
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim())
                cm.Parameters.AddWithValue("@ASSET_SUB", _assetSub.Trim())
                cm.Parameters.AddWithValue("@EXT_DATE0", _extDate0.Trim())
                cm.Parameters.AddWithValue("@EXT_DATE1", _extDate1.Trim())
                cm.Parameters.AddWithValue("@EXT_DATE2", _extDate2.Trim())
                cm.Parameters.AddWithValue("@EXT_DATE3", _extDate3.Trim())
                cm.Parameters.AddWithValue("@EXT_DATE4", _extDate4.Trim())
                cm.Parameters.AddWithValue("@EXT_DESC0", _extDesc0.Trim())
                cm.Parameters.AddWithValue("@EXT_DESC1", _extDesc1.Trim())
                cm.Parameters.AddWithValue("@EXT_DESC2", _extDesc2.Trim())
                cm.Parameters.AddWithValue("@EXT_DESC3", _extDesc3.Trim())
                cm.Parameters.AddWithValue("@EXT_DESC4", _extDesc4.Trim())
                cm.Parameters.AddWithValue("@RATIO", _ratio.Trim())
                cm.Parameters.AddWithValue("@RATIO_FILTER", _ratioFilter.Trim())
                cm.Parameters.AddWithValue("@SHRINK", If(_shrink, "Y", String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_tmdCode, _tmlCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_TML WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE AND TML_CODE = @TML_CODE"
                AddKeyParameters(cm, _DTB, criteria.TmdCode, criteria.TmlCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        TMLInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public TmdCode As String
        Public TmlCode As String
        Public Sub New(ByVal pTmdCode As String, ByVal pTmlCode As String)
            TmdCode = pTmdCode
            TmlCode = pTmlCode
        End Sub
    End Class

#End Region

End Class

End Namespace
