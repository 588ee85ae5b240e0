Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A line of a ledger interface: the journal line it makes of each movement.
''' </summary>
<Serializable()> _
Public Class LILine
    Inherits Csla.BusinessBase(Of LILine)

#Region " Business Properties "

    Private _DTB As String
    Private _liCode As String = String.Empty
    Private _lineNo As Integer
    Private _lookUp As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _d_C As String = String.Empty
    Private _amount As String = String.Empty
    Private _otherAmt As String = String.Empty
    Private _memoAmt As String = String.Empty
    Private _convCode As String = String.Empty
    Private _period As String = String.Empty
    Private _transDate As String = String.Empty
    Private _dueDate As String = String.Empty
    Private _entryDate As String = String.Empty
    Private _jrnalType As String = String.Empty
    Private _jrnalSrce As String = String.Empty
    Private _treference As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _assetInd As String = String.Empty
    Private _assetSub As String = String.Empty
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
    Private _extDesc0 As String = String.Empty
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _extDate0 As String = String.Empty
    Private _extDate1 As String = String.Empty
    Private _extDate2 As String = String.Empty
    Private _extDate3 As String = String.Empty
    Private _extDate4 As String = String.Empty
    Private _extDescriptn1 As String = String.Empty
    Private _extDescriptn2 As String = String.Empty
    Private _extDescriptn3 As String = String.Empty
    Private _extDescriptn4 As String = String.Empty
    Private _extDescriptn5 As String = String.Empty
    Private _extDescriptn6 As String = String.Empty
    Private _workSpace0 As String = String.Empty
    Private _workSpace1 As String = String.Empty
    Private _workSpace2 As String = String.Empty
    Private _workSpace3 As String = String.Empty
    Private _workSpace4 As String = String.Empty
    Private _workSpace5 As String = String.Empty
    Private _workSpace6 As String = String.Empty
    Private _workSpace7 As String = String.Empty
    Private _workSpace8 As String = String.Empty
    Private _workSpace9 As String = String.Empty
    Private _updated As Helper.SmartDate

    <DataObjectField(True, False)> _
    Public ReadOnly Property LiCode() As String
        Get
            Return _liCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public Property LookUp() As String
        Get
            Return _lookUp
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lookUp.Equals(value) Then
                _lookUp = value
                PropertyHasChanged("LookUp")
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

    Public Property Amount() As String
        Get
            Return _amount
        End Get
        Set(ByVal value As String)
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
            If value Is Nothing Then value = String.Empty
            If Not _otherAmt.Equals(value) Then
                _otherAmt = value
                PropertyHasChanged("OtherAmt")
            End If
        End Set
    End Property

    Public Property MemoAmt() As String
        Get
            Return _memoAmt
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _memoAmt.Equals(value) Then
                _memoAmt = value
                PropertyHasChanged("MemoAmt")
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

    Public Property EntryDate() As String
        Get
            Return _entryDate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _entryDate.Equals(value) Then
                _entryDate = value
                PropertyHasChanged("EntryDate")
            End If
        End Set
    End Property

    Public Property JrnalType() As String
        Get
            Return _jrnalType
        End Get
        Set(ByVal value As String)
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
            If value Is Nothing Then value = String.Empty
            If Not _treference.Equals(value) Then
                _treference = value
                PropertyHasChanged("Treference")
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

    Public Property AssetInd() As String
        Get
            Return _assetInd
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetInd.Equals(value) Then
                _assetInd = value
                PropertyHasChanged("AssetInd")
            End If
        End Set
    End Property

    Public Property AssetSub() As String
        Get
            Return _assetSub
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _assetSub.Equals(value) Then
                _assetSub = value
                PropertyHasChanged("AssetSub")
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

    Public Property ExtDesc0() As String
        Get
            Return _extDesc0
        End Get
        Set(ByVal value As String)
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

    Public Property ExtDate0() As String
        Get
            Return _extDate0
        End Get
        Set(ByVal value As String)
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
            If value Is Nothing Then value = String.Empty
            If Not _extDate4.Equals(value) Then
                _extDate4 = value
                PropertyHasChanged("ExtDate4")
            End If
        End Set
    End Property

    Public Property ExtDescriptn1() As String
        Get
            Return _extDescriptn1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn1.Equals(value) Then
                _extDescriptn1 = value
                PropertyHasChanged("ExtDescriptn1")
            End If
        End Set
    End Property

    Public Property ExtDescriptn2() As String
        Get
            Return _extDescriptn2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn2.Equals(value) Then
                _extDescriptn2 = value
                PropertyHasChanged("ExtDescriptn2")
            End If
        End Set
    End Property

    Public Property ExtDescriptn3() As String
        Get
            Return _extDescriptn3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn3.Equals(value) Then
                _extDescriptn3 = value
                PropertyHasChanged("ExtDescriptn3")
            End If
        End Set
    End Property

    Public Property ExtDescriptn4() As String
        Get
            Return _extDescriptn4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn4.Equals(value) Then
                _extDescriptn4 = value
                PropertyHasChanged("ExtDescriptn4")
            End If
        End Set
    End Property

    Public Property ExtDescriptn5() As String
        Get
            Return _extDescriptn5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn5.Equals(value) Then
                _extDescriptn5 = value
                PropertyHasChanged("ExtDescriptn5")
            End If
        End Set
    End Property

    Public Property ExtDescriptn6() As String
        Get
            Return _extDescriptn6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDescriptn6.Equals(value) Then
                _extDescriptn6 = value
                PropertyHasChanged("ExtDescriptn6")
            End If
        End Set
    End Property

    Public Property WorkSpace0() As String
        Get
            Return _workSpace0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workSpace0.Equals(value) Then
                _workSpace0 = value
                PropertyHasChanged("WorkSpace0")
            End If
        End Set
    End Property

    Public Property WorkSpace1() As String
        Get
            Return _workSpace1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workSpace1.Equals(value) Then
                _workSpace1 = value
                PropertyHasChanged("WorkSpace1")
            End If
        End Set
    End Property

    Public Property WorkSpace2() As String
        Get
            Return _workSpace2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workSpace2.Equals(value) Then
                _workSpace2 = value
                PropertyHasChanged("WorkSpace2")
            End If
        End Set
    End Property

    Public Property WorkSpace3() As String
        Get
            Return _workSpace3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workSpace3.Equals(value) Then
                _workSpace3 = value
                PropertyHasChanged("WorkSpace3")
            End If
        End Set
    End Property

    Public Property WorkSpace4() As String
        Get
            Return _workSpace4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workSpace4.Equals(value) Then
                _workSpace4 = value
                PropertyHasChanged("WorkSpace4")
            End If
        End Set
    End Property

    Public Property WorkSpace5() As String
        Get
            Return _workSpace5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workSpace5.Equals(value) Then
                _workSpace5 = value
                PropertyHasChanged("WorkSpace5")
            End If
        End Set
    End Property

    Public Property WorkSpace6() As String
        Get
            Return _workSpace6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workSpace6.Equals(value) Then
                _workSpace6 = value
                PropertyHasChanged("WorkSpace6")
            End If
        End Set
    End Property

    Public Property WorkSpace7() As String
        Get
            Return _workSpace7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workSpace7.Equals(value) Then
                _workSpace7 = value
                PropertyHasChanged("WorkSpace7")
            End If
        End Set
    End Property

    Public Property WorkSpace8() As String
        Get
            Return _workSpace8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workSpace8.Equals(value) Then
                _workSpace8 = value
                PropertyHasChanged("WorkSpace8")
            End If
        End Set
    End Property

    Public Property WorkSpace9() As String
        Get
            Return _workSpace9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _workSpace9.Equals(value) Then
                _workSpace9 = value
                PropertyHasChanged("WorkSpace9")
            End If
        End Set
    End Property

    Public Property Updated() As String
        Get
            Return _updated.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _updated.Text.Equals(value) Then
                _updated.Text = value
                PropertyHasChanged("Updated")
            End If
        End Set
    End Property

    ''' <summary>True while the line has no interface code, as a blank line has.</summary>
    Public ReadOnly Property IsEmpty() As Boolean
        Get
            Return String.IsNullOrEmpty(_liCode)
        End Get
    End Property

    ''' <summary>The interface the line belongs to.</summary>
    Public Function GetMyLI() As LI
        Return LI.GetLI(_liCode)
    End Function

    ''' <summary>
    ''' The interface code and the line number with a space between, e.g. "MV 1", as the interface
    ''' screen hands a line to the line screen.
    ''' </summary>
    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0} {1}", _liCode, _lineNo)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "LiCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("LiCode", 10))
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
    Public Shared Function BlankLILine() As LILine
        Dim item As New LILine
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewLILine(ByVal liCode As String, ByVal lineNo As Integer) As LILine
        If KeyDuplicated(liCode, lineNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0} {1}", liCode, lineNo))
        End If
        Return DataPortal.Create(Of LILine)(New Criteria(liCode, lineNo))
    End Function

    Public Shared Function GetLILine(ByVal liCode As String, ByVal lineNo As Integer) As LILine
        Return DataPortal.Fetch(Of LILine)(New Criteria(liCode, lineNo))
    End Function

    Public Shared Sub DeleteLILine(ByVal liCode As String, ByVal lineNo As Integer)
        DataPortal.Delete(New Criteria(liCode, lineNo))
        LILineInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As LILine
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("LILine")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        LILineInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneLILine(ByVal liCode As String, ByVal lineNo As Integer) As LILine
        If KeyDuplicated(liCode, lineNo) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0} {1}", liCode, lineNo))
        End If
        Dim copy As LILine = MyBase.Clone()
        copy.SetKey(New Criteria(liCode, lineNo))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _liCode = If(criteria.LiCode, String.Empty).Trim
        _lineNo = criteria.LineNo
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteLILine drop.
    ''' </summary>
    Public Shared Function Exists(ByVal liCode As String, ByVal lineNo As Integer) As Boolean
        Return LILineInfoList.ContainsCode(liCode, lineNo)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal liCode As String, ByVal lineNo As Integer) As Boolean
        Dim criteria As New Criteria(liCode, lineNo)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_LILINE WHERE DTB=@DTB AND LI_CODE=@LI_CODE AND LINE_NO=@LINE_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LI_CODE", If(criteria.LiCode, String.Empty))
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_LILINE WHERE DTB=@DTB AND LI_CODE=@LI_CODE AND LINE_NO=@LINE_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LI_CODE", If(criteria.LiCode, String.Empty))
                cm.Parameters.AddWithValue("@LINE_NO", criteria.LineNo)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _liCode = dr.GetString("LI_CODE").Trim
                        _lineNo = dr.GetInt32("LINE_NO")
                        _lookUp = dr.GetString("LOOK_UP").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _accntCode = dr.GetString("ACCNT_CODE").Trim
                        _d_C = dr.GetString("D_C").Trim
                        _amount = dr.GetString("AMOUNT").Trim
                        _otherAmt = dr.GetString("OTHER_AMT").Trim
                        _memoAmt = dr.GetString("MEMO_AMT").Trim
                        _convCode = dr.GetString("CONV_CODE").Trim
                        _period = dr.GetString("PERIOD").Trim
                        _transDate = dr.GetString("TRANS_DATE").Trim
                        _dueDate = dr.GetString("DUE_DATE").Trim
                        _entryDate = dr.GetString("ENTRY_DATE").Trim
                        _jrnalType = dr.GetString("JRNAL_TYPE").Trim
                        _jrnalSrce = dr.GetString("JRNAL_SRCE").Trim
                        _treference = dr.GetString("TREFERENCE").Trim
                        _assetCode = dr.GetString("ASSET_CODE").Trim
                        _assetInd = dr.GetString("ASSET_IND").Trim
                        _assetSub = dr.GetString("ASSET_SUB").Trim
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
                        _extDesc0 = dr.GetString("EXT_DESC0").Trim
                        _extDesc1 = dr.GetString("EXT_DESC1").Trim
                        _extDesc2 = dr.GetString("EXT_DESC2").Trim
                        _extDesc3 = dr.GetString("EXT_DESC3").Trim
                        _extDesc4 = dr.GetString("EXT_DESC4").Trim
                        _extDate0 = dr.GetString("EXT_DATE0").Trim
                        _extDate1 = dr.GetString("EXT_DATE1").Trim
                        _extDate2 = dr.GetString("EXT_DATE2").Trim
                        _extDate3 = dr.GetString("EXT_DATE3").Trim
                        _extDate4 = dr.GetString("EXT_DATE4").Trim
                        _extDescriptn1 = dr.GetString("EXT_DESCRIPTN1").Trim
                        _extDescriptn2 = dr.GetString("EXT_DESCRIPTN2").Trim
                        _extDescriptn3 = dr.GetString("EXT_DESCRIPTN3").Trim
                        _extDescriptn4 = dr.GetString("EXT_DESCRIPTN4").Trim
                        _extDescriptn5 = dr.GetString("EXT_DESCRIPTN5").Trim
                        _extDescriptn6 = dr.GetString("EXT_DESCRIPTN6").Trim
                        _workSpace0 = dr.GetString("WORK_SPACE0").Trim
                        _workSpace1 = dr.GetString("WORK_SPACE1").Trim
                        _workSpace2 = dr.GetString("WORK_SPACE2").Trim
                        _workSpace3 = dr.GetString("WORK_SPACE3").Trim
                        _workSpace4 = dr.GetString("WORK_SPACE4").Trim
                        _workSpace5 = dr.GetString("WORK_SPACE5").Trim
                        _workSpace6 = dr.GetString("WORK_SPACE6").Trim
                        _workSpace7 = dr.GetString("WORK_SPACE7").Trim
                        _workSpace8 = dr.GetString("WORK_SPACE8").Trim
                        _workSpace9 = dr.GetString("WORK_SPACE9").Trim
                        _updated.Text = dr.GetString("UPDATED")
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
                cm.CommandText = "velvatix_LILine_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LI_CODE", _liCode.Trim)
                cm.Parameters.AddWithValue("@LINE_NO", _lineNo)
                cm.Parameters.AddWithValue("@LOOK_UP", _lookUp.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@D_C", _d_C.Trim)
                cm.Parameters.AddWithValue("@AMOUNT", _amount.Trim)
                cm.Parameters.AddWithValue("@OTHER_AMT", _otherAmt.Trim)
                cm.Parameters.AddWithValue("@MEMO_AMT", _memoAmt.Trim)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@PERIOD", _period.Trim)
                cm.Parameters.AddWithValue("@TRANS_DATE", _transDate.Trim)
                cm.Parameters.AddWithValue("@DUE_DATE", _dueDate.Trim)
                cm.Parameters.AddWithValue("@ENTRY_DATE", _entryDate.Trim)
                cm.Parameters.AddWithValue("@JRNAL_TYPE", _jrnalType.Trim)
                cm.Parameters.AddWithValue("@JRNAL_SRCE", _jrnalSrce.Trim)
                cm.Parameters.AddWithValue("@TREFERENCE", _treference.Trim)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@ASSET_IND", _assetInd.Trim)
                cm.Parameters.AddWithValue("@ASSET_SUB", _assetSub.Trim)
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
                cm.Parameters.AddWithValue("@EXT_DESC0", _extDesc0.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC1", _extDesc1.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC2", _extDesc2.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC3", _extDesc3.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC4", _extDesc4.Trim)
                cm.Parameters.AddWithValue("@EXT_DATE0", _extDate0.Trim)
                cm.Parameters.AddWithValue("@EXT_DATE1", _extDate1.Trim)
                cm.Parameters.AddWithValue("@EXT_DATE2", _extDate2.Trim)
                cm.Parameters.AddWithValue("@EXT_DATE3", _extDate3.Trim)
                cm.Parameters.AddWithValue("@EXT_DATE4", _extDate4.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN1", _extDescriptn1.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN2", _extDescriptn2.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN3", _extDescriptn3.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN4", _extDescriptn4.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN5", _extDescriptn5.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN6", _extDescriptn6.Trim)
                cm.Parameters.AddWithValue("@WORK_SPACE0", _workSpace0.Trim)
                cm.Parameters.AddWithValue("@WORK_SPACE1", _workSpace1.Trim)
                cm.Parameters.AddWithValue("@WORK_SPACE2", _workSpace2.Trim)
                cm.Parameters.AddWithValue("@WORK_SPACE3", _workSpace3.Trim)
                cm.Parameters.AddWithValue("@WORK_SPACE4", _workSpace4.Trim)
                cm.Parameters.AddWithValue("@WORK_SPACE5", _workSpace5.Trim)
                cm.Parameters.AddWithValue("@WORK_SPACE6", _workSpace6.Trim)
                cm.Parameters.AddWithValue("@WORK_SPACE7", _workSpace7.Trim)
                cm.Parameters.AddWithValue("@WORK_SPACE8", _workSpace8.Trim)
                cm.Parameters.AddWithValue("@WORK_SPACE9", _workSpace9.Trim)
                cm.Parameters.AddWithValue("@UPDATED", _updated.DBValue)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_liCode, _lineNo))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_LILINE WHERE DTB=@DTB AND LI_CODE=@LI_CODE AND LINE_NO=@LINE_NO</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LI_CODE", If(criteria.LiCode, String.Empty))
                cm.Parameters.AddWithValue("@LINE_NO", criteria.LineNo)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public LiCode As String
        Public LineNo As Integer
        Public Sub New(ByVal liCode As String, ByVal lineNo As Integer)
            Me.LiCode = liCode
            Me.LineNo = lineNo
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one line of a ledger interface, an item of LILineInfoList.
''' </summary>
<Serializable()> _
Public Class LILineInfo
    Inherits ReadOnlyBase(Of LILineInfo)
    Implements IInfo

    Private _liCode As String = String.Empty
    Private _lineNo As Integer
    Private _lookUp As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _accntCode As String = String.Empty
    Private _d_C As String = String.Empty
    Private _amount As String = String.Empty
    Private _otherAmt As String = String.Empty
    Private _memoAmt As String = String.Empty
    Private _convCode As String = String.Empty
    Private _period As String = String.Empty
    Private _transDate As String = String.Empty
    Private _dueDate As String = String.Empty
    Private _entryDate As String = String.Empty
    Private _jrnalType As String = String.Empty
    Private _jrnalSrce As String = String.Empty
    Private _treference As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _assetInd As String = String.Empty
    Private _assetSub As String = String.Empty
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
    Private _extDesc0 As String = String.Empty
    Private _extDesc1 As String = String.Empty
    Private _extDesc2 As String = String.Empty
    Private _extDesc3 As String = String.Empty
    Private _extDesc4 As String = String.Empty
    Private _extDate0 As String = String.Empty
    Private _extDate1 As String = String.Empty
    Private _extDate2 As String = String.Empty
    Private _extDate3 As String = String.Empty
    Private _extDate4 As String = String.Empty
    Private _extDescriptn1 As String = String.Empty
    Private _extDescriptn2 As String = String.Empty
    Private _extDescriptn3 As String = String.Empty
    Private _extDescriptn4 As String = String.Empty
    Private _extDescriptn5 As String = String.Empty
    Private _extDescriptn6 As String = String.Empty
    Private _workSpace0 As String = String.Empty
    Private _workSpace1 As String = String.Empty
    Private _workSpace2 As String = String.Empty
    Private _workSpace3 As String = String.Empty
    Private _workSpace4 As String = String.Empty
    Private _workSpace5 As String = String.Empty
    Private _workSpace6 As String = String.Empty
    Private _workSpace7 As String = String.Empty
    Private _workSpace8 As String = String.Empty
    Private _workSpace9 As String = String.Empty
    Private _updated As Helper.SmartDate

    Public ReadOnly Property LiCode() As String
        Get
            Return _liCode
        End Get
    End Property

    Public ReadOnly Property LineNo() As Integer
        Get
            Return _lineNo
        End Get
    End Property

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
        End Get
    End Property

    Public ReadOnly Property D_C() As String
        Get
            Return _d_C
        End Get
    End Property

    Public ReadOnly Property Amount() As String
        Get
            Return _amount
        End Get
    End Property

    Public ReadOnly Property OtherAmt() As String
        Get
            Return _otherAmt
        End Get
    End Property

    Public ReadOnly Property MemoAmt() As String
        Get
            Return _memoAmt
        End Get
    End Property

    Public ReadOnly Property ConvCode() As String
        Get
            Return _convCode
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

    Public ReadOnly Property EntryDate() As String
        Get
            Return _entryDate
        End Get
    End Property

    Public ReadOnly Property JrnalType() As String
        Get
            Return _jrnalType
        End Get
    End Property

    Public ReadOnly Property JrnalSrce() As String
        Get
            Return _jrnalSrce
        End Get
    End Property

    Public ReadOnly Property Treference() As String
        Get
            Return _treference
        End Get
    End Property

    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public ReadOnly Property AssetInd() As String
        Get
            Return _assetInd
        End Get
    End Property

    Public ReadOnly Property AssetSub() As String
        Get
            Return _assetSub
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

    Public ReadOnly Property ExtDesc0() As String
        Get
            Return _extDesc0
        End Get
    End Property

    Public ReadOnly Property ExtDesc1() As String
        Get
            Return _extDesc1
        End Get
    End Property

    Public ReadOnly Property ExtDesc2() As String
        Get
            Return _extDesc2
        End Get
    End Property

    Public ReadOnly Property ExtDesc3() As String
        Get
            Return _extDesc3
        End Get
    End Property

    Public ReadOnly Property ExtDesc4() As String
        Get
            Return _extDesc4
        End Get
    End Property

    Public ReadOnly Property ExtDate0() As String
        Get
            Return _extDate0
        End Get
    End Property

    Public ReadOnly Property ExtDate1() As String
        Get
            Return _extDate1
        End Get
    End Property

    Public ReadOnly Property ExtDate2() As String
        Get
            Return _extDate2
        End Get
    End Property

    Public ReadOnly Property ExtDate3() As String
        Get
            Return _extDate3
        End Get
    End Property

    Public ReadOnly Property ExtDate4() As String
        Get
            Return _extDate4
        End Get
    End Property

    Public ReadOnly Property ExtDescriptn1() As String
        Get
            Return _extDescriptn1
        End Get
    End Property

    Public ReadOnly Property ExtDescriptn2() As String
        Get
            Return _extDescriptn2
        End Get
    End Property

    Public ReadOnly Property ExtDescriptn3() As String
        Get
            Return _extDescriptn3
        End Get
    End Property

    Public ReadOnly Property ExtDescriptn4() As String
        Get
            Return _extDescriptn4
        End Get
    End Property

    Public ReadOnly Property ExtDescriptn5() As String
        Get
            Return _extDescriptn5
        End Get
    End Property

    Public ReadOnly Property ExtDescriptn6() As String
        Get
            Return _extDescriptn6
        End Get
    End Property

    Public ReadOnly Property WorkSpace0() As String
        Get
            Return _workSpace0
        End Get
    End Property

    Public ReadOnly Property WorkSpace1() As String
        Get
            Return _workSpace1
        End Get
    End Property

    Public ReadOnly Property WorkSpace2() As String
        Get
            Return _workSpace2
        End Get
    End Property

    Public ReadOnly Property WorkSpace3() As String
        Get
            Return _workSpace3
        End Get
    End Property

    Public ReadOnly Property WorkSpace4() As String
        Get
            Return _workSpace4
        End Get
    End Property

    Public ReadOnly Property WorkSpace5() As String
        Get
            Return _workSpace5
        End Get
    End Property

    Public ReadOnly Property WorkSpace6() As String
        Get
            Return _workSpace6
        End Get
    End Property

    Public ReadOnly Property WorkSpace7() As String
        Get
            Return _workSpace7
        End Get
    End Property

    Public ReadOnly Property WorkSpace8() As String
        Get
            Return _workSpace8
        End Get
    End Property

    Public ReadOnly Property WorkSpace9() As String
        Get
            Return _workSpace9
        End Get
    End Property

    Public ReadOnly Property Updated() As String
        Get
            Return _updated.Text
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _lookUp
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _descriptn
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        LILineInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    ''' <summary>
    ''' The interface code and the line number with a space between, e.g. "MV 1", as the interface
    ''' screen hands a line to the line screen.
    ''' </summary>
    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0} {1}", _liCode, _lineNo)
    End Function

    Friend Shared Function GetLILineInfo(ByVal dr As SafeDataReader) As LILineInfo
        Return New LILineInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyLILineInfo() As LILineInfo
        Return New LILineInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _liCode = dr.GetString("LI_CODE").Trim
        _lineNo = dr.GetInt32("LINE_NO")
        _lookUp = dr.GetString("LOOK_UP").Trim
        _descriptn = dr.GetString("DESCRIPTN").Trim
        _accntCode = dr.GetString("ACCNT_CODE").Trim
        _d_C = dr.GetString("D_C").Trim
        _amount = dr.GetString("AMOUNT").Trim
        _otherAmt = dr.GetString("OTHER_AMT").Trim
        _memoAmt = dr.GetString("MEMO_AMT").Trim
        _convCode = dr.GetString("CONV_CODE").Trim
        _period = dr.GetString("PERIOD").Trim
        _transDate = dr.GetString("TRANS_DATE").Trim
        _dueDate = dr.GetString("DUE_DATE").Trim
        _entryDate = dr.GetString("ENTRY_DATE").Trim
        _jrnalType = dr.GetString("JRNAL_TYPE").Trim
        _jrnalSrce = dr.GetString("JRNAL_SRCE").Trim
        _treference = dr.GetString("TREFERENCE").Trim
        _assetCode = dr.GetString("ASSET_CODE").Trim
        _assetInd = dr.GetString("ASSET_IND").Trim
        _assetSub = dr.GetString("ASSET_SUB").Trim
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
        _extDesc0 = dr.GetString("EXT_DESC0").Trim
        _extDesc1 = dr.GetString("EXT_DESC1").Trim
        _extDesc2 = dr.GetString("EXT_DESC2").Trim
        _extDesc3 = dr.GetString("EXT_DESC3").Trim
        _extDesc4 = dr.GetString("EXT_DESC4").Trim
        _extDate0 = dr.GetString("EXT_DATE0").Trim
        _extDate1 = dr.GetString("EXT_DATE1").Trim
        _extDate2 = dr.GetString("EXT_DATE2").Trim
        _extDate3 = dr.GetString("EXT_DATE3").Trim
        _extDate4 = dr.GetString("EXT_DATE4").Trim
        _extDescriptn1 = dr.GetString("EXT_DESCRIPTN1").Trim
        _extDescriptn2 = dr.GetString("EXT_DESCRIPTN2").Trim
        _extDescriptn3 = dr.GetString("EXT_DESCRIPTN3").Trim
        _extDescriptn4 = dr.GetString("EXT_DESCRIPTN4").Trim
        _extDescriptn5 = dr.GetString("EXT_DESCRIPTN5").Trim
        _extDescriptn6 = dr.GetString("EXT_DESCRIPTN6").Trim
        _workSpace0 = dr.GetString("WORK_SPACE0").Trim
        _workSpace1 = dr.GetString("WORK_SPACE1").Trim
        _workSpace2 = dr.GetString("WORK_SPACE2").Trim
        _workSpace3 = dr.GetString("WORK_SPACE3").Trim
        _workSpace4 = dr.GetString("WORK_SPACE4").Trim
        _workSpace5 = dr.GetString("WORK_SPACE5").Trim
        _workSpace6 = dr.GetString("WORK_SPACE6").Trim
        _workSpace7 = dr.GetString("WORK_SPACE7").Trim
        _workSpace8 = dr.GetString("WORK_SPACE8").Trim
        _workSpace9 = dr.GetString("WORK_SPACE9").Trim
        _updated.Text = dr.GetString("UPDATED")
    End Sub
End Class

End Namespace
