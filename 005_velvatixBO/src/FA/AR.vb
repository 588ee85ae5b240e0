Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' An asset record: its values, depreciation method, periods and accounts, and its F analysis codes.
''' </summary>
<Serializable()> _
Public Class AR
    Inherits BusinessBase(Of AR)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _name As String = String.Empty
    Private _lookup As String = String.Empty
    Private _status As String = String.Empty
    Private _disposed As String = String.Empty
    Private _lastTrans As SmartDate
    Private _lastPerd As New SmartPeriod
    Private _startPerd As New SmartPeriod
    Private _endPerd As New SmartPeriod
    Private _dispPerd As New SmartPeriod
    Private _baseGross As Decimal
    Private _baseDep As Decimal
    Private _baseNet As Decimal
    Private _baseMeth As String = String.Empty
    Private _basePerc As Decimal
    Private _basePostFinVal As Decimal
    Private _fvOver As String = String.Empty
    Private _bsAc As String = String.Empty
    Private _plAc As String = String.Empty
    Private _baseDays1stPd As Integer
    Private _baseActiveDays As Integer
    Private _otherGros As Decimal
    Private _otherDep As Decimal
    Private _otherNet As Decimal
    Private _analF0 As String = String.Empty
    Private _analF1 As String = String.Empty
    Private _analF2 As String = String.Empty
    Private _analF3 As String = String.Empty
    Private _analF4 As String = String.Empty
    Private _analF5 As String = String.Empty
    Private _analF6 As String = String.Empty
    Private _analF7 As String = String.Empty
    Private _analF8 As String = String.Empty
    Private _analF9 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property AssetCode() As String
        Get
            Return _assetCode
        End Get
    End Property

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _name.Equals(value) Then
                _name = value
                PropertyHasChanged("Name")
            End If
        End Set
    End Property

    Public Property Lookup() As String
        Get
            Return _lookup
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lookup.Equals(value) Then
                _lookup = value
                PropertyHasChanged("Lookup")
            End If
        End Set
    End Property

    Public Property Status() As String
        Get
            Return _status
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _status.Equals(value) Then
                _status = value
                PropertyHasChanged("Status")
            End If
        End Set
    End Property

    Public Property Disposed() As String
        Get
            Return _disposed
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _disposed.Equals(value) Then
                _disposed = value
                PropertyHasChanged("Disposed")
            End If
        End Set
    End Property

    Public Property LastTrans() As String
        Get
            Return _lastTrans.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lastTrans.Text.Equals(value) Then
                _lastTrans.Text = value
                PropertyHasChanged("LastTrans")
            End If
        End Set
    End Property

    Public Property LastPerd() As String
        Get
            Return _lastPerd.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lastPerd.Text.Equals(value) Then
                _lastPerd.Text = value
                PropertyHasChanged("LastPerd")
            End If
        End Set
    End Property

    Public Property StartPerd() As String
        Get
            Return _startPerd.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _startPerd.Text.Equals(value) Then
                _startPerd.Text = value
                PropertyHasChanged("StartPerd")
            End If
        End Set
    End Property

    Public Property EndPerd() As String
        Get
            Return _endPerd.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _endPerd.Text.Equals(value) Then
                _endPerd.Text = value
                PropertyHasChanged("EndPerd")
            End If
        End Set
    End Property

    Public Property DispPerd() As String
        Get
            Return _dispPerd.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dispPerd.Text.Equals(value) Then
                _dispPerd.Text = value
                PropertyHasChanged("DispPerd")
            End If
        End Set
    End Property

    Public Property BaseGross() As Decimal
        Get
            Return _baseGross
        End Get
        Set(ByVal value As Decimal)
            If _baseGross <> value Then
                _baseGross = value
                PropertyHasChanged("BaseGross")
                _baseNet = _baseGross - _baseDep
                PropertyHasChanged("BaseNet")
            End If
        End Set
    End Property

    Public Property BaseDep() As Decimal
        Get
            Return _baseDep
        End Get
        Set(ByVal value As Decimal)
            If _baseDep <> value Then
                _baseDep = value
                PropertyHasChanged("BaseDep")
                _baseNet = _baseGross - _baseDep
                PropertyHasChanged("BaseNet")
            End If
        End Set
    End Property

    ''' <summary>What remains of the gross value: set again whenever the gross value or the depreciation changes.</summary>
    Public Property BaseNet() As Decimal
        Get
            Return _baseNet
        End Get
        Set(ByVal value As Decimal)
            If _baseNet <> value Then
                _baseNet = value
                PropertyHasChanged("BaseNet")
            End If
        End Set
    End Property

    Public Property BaseMeth() As String
        Get
            Return _baseMeth
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _baseMeth.Equals(value) Then
                _baseMeth = value
                PropertyHasChanged("BaseMeth")
            End If
        End Set
    End Property

    Public Property BasePerc() As Decimal
        Get
            Return _basePerc
        End Get
        Set(ByVal value As Decimal)
            If _basePerc <> value Then
                _basePerc = value
                PropertyHasChanged("BasePerc")
            End If
        End Set
    End Property

    Public Property BasePostFinVal() As Decimal
        Get
            Return _basePostFinVal
        End Get
        Set(ByVal value As Decimal)
            If _basePostFinVal <> value Then
                _basePostFinVal = value
                PropertyHasChanged("BasePostFinVal")
            End If
        End Set
    End Property

    Public Property FvOver() As Boolean
        Get
            Return _fvOver = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_fvOver = "Y") <> value Then
                _fvOver = If(value, "Y", String.Empty)
                PropertyHasChanged("FvOver")
            End If
        End Set
    End Property

    Public Property BsAc() As String
        Get
            Return _bsAc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _bsAc.Equals(value) Then
                _bsAc = value
                PropertyHasChanged("BsAc")
            End If
        End Set
    End Property

    Public Property PlAc() As String
        Get
            Return _plAc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _plAc.Equals(value) Then
                _plAc = value
                PropertyHasChanged("PlAc")
            End If
        End Set
    End Property

    Public Property BaseDays1stPd() As Integer
        Get
            Return _baseDays1stPd
        End Get
        Set(ByVal value As Integer)
            If _baseDays1stPd <> value Then
                _baseDays1stPd = value
                PropertyHasChanged("BaseDays1stPd")
            End If
        End Set
    End Property

    Public Property BaseActiveDays() As Integer
        Get
            Return _baseActiveDays
        End Get
        Set(ByVal value As Integer)
            If _baseActiveDays <> value Then
                _baseActiveDays = value
                PropertyHasChanged("BaseActiveDays")
            End If
        End Set
    End Property

    Public Property OtherGros() As Decimal
        Get
            Return _otherGros
        End Get
        Set(ByVal value As Decimal)
            If _otherGros <> value Then
                _otherGros = value
                PropertyHasChanged("OtherGros")
                _otherNet = _otherGros - _otherDep
                PropertyHasChanged("OtherNet")
            End If
        End Set
    End Property

    Public Property OtherDep() As Decimal
        Get
            Return _otherDep
        End Get
        Set(ByVal value As Decimal)
            If _otherDep <> value Then
                _otherDep = value
                PropertyHasChanged("OtherDep")
                _otherNet = _otherGros - _otherDep
                PropertyHasChanged("OtherNet")
            End If
        End Set
    End Property

    ''' <summary>As BaseNet, in the other amount.</summary>
    Public Property OtherNet() As Decimal
        Get
            Return _otherNet
        End Get
        Set(ByVal value As Decimal)
            If _otherNet <> value Then
                _otherNet = value
                PropertyHasChanged("OtherNet")
            End If
        End Set
    End Property

    Public Property AnalF0() As String
        Get
            Return _analF0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analF0.Equals(value) Then
                _analF0 = value
                PropertyHasChanged("AnalF0")
            End If
        End Set
    End Property

    Public Property AnalF1() As String
        Get
            Return _analF1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analF1.Equals(value) Then
                _analF1 = value
                PropertyHasChanged("AnalF1")
            End If
        End Set
    End Property

    Public Property AnalF2() As String
        Get
            Return _analF2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analF2.Equals(value) Then
                _analF2 = value
                PropertyHasChanged("AnalF2")
            End If
        End Set
    End Property

    Public Property AnalF3() As String
        Get
            Return _analF3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analF3.Equals(value) Then
                _analF3 = value
                PropertyHasChanged("AnalF3")
            End If
        End Set
    End Property

    Public Property AnalF4() As String
        Get
            Return _analF4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analF4.Equals(value) Then
                _analF4 = value
                PropertyHasChanged("AnalF4")
            End If
        End Set
    End Property

    Public Property AnalF5() As String
        Get
            Return _analF5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analF5.Equals(value) Then
                _analF5 = value
                PropertyHasChanged("AnalF5")
            End If
        End Set
    End Property

    Public Property AnalF6() As String
        Get
            Return _analF6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analF6.Equals(value) Then
                _analF6 = value
                PropertyHasChanged("AnalF6")
            End If
        End Set
    End Property

    Public Property AnalF7() As String
        Get
            Return _analF7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analF7.Equals(value) Then
                _analF7 = value
                PropertyHasChanged("AnalF7")
            End If
        End Set
    End Property

    Public Property AnalF8() As String
        Get
            Return _analF8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analF8.Equals(value) Then
                _analF8 = value
                PropertyHasChanged("AnalF8")
            End If
        End Set
    End Property

    Public Property AnalF9() As String
        Get
            Return _analF9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analF9.Equals(value) Then
                _analF9 = value
                PropertyHasChanged("AnalF9")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _assetCode
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Name")
        AssetRules.AddLedgerRules(ValidationRules)
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AssetCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AssetCode", 15))
    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty AR, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankAR() As AR
        Dim item As New AR
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewAR(ByVal assetCode As String) As AR
        If KeyDuplicated(assetCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("AR"), String.Format("{0}", assetCode))
        End If
        Return DataPortal.Create(Of AR)(New Criteria(assetCode))
    End Function

    ''' <summary>
    ''' A new asset record made from a template: it takes the template's values, and its code is the
    ''' next free one of the template's AssetCode, whose "#" characters stand for a running number.
    ''' With "PC-###" and PC-001 to PC-004 on file, the new asset is PC-005. The template's periods
    ''' may be relative ("+0", "+35"): they are read from the current period.
    ''' </summary>
    Public Shared Function NewAR(ByVal template As ARTInfo) As AR
        Dim item As AR = NewAR(NextAssetCode(template.AssetCode))
        Csla.Data.DataMapper.Map(template, item, True)
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Private Shared Function NextAssetCode(ByVal codeFormat As String) As String
        Dim match As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(If(codeFormat, String.Empty).Trim, "^([^#]*)(#+)$")
        If Not match.Success Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("The asset code format {0} has no running number (#)"), codeFormat)
        End If
        Dim prefix As String = match.Groups(1).Value
        Dim digits As Integer = match.Groups(2).Value.Length
        Dim pattern As String = "^" & Text.RegularExpressions.Regex.Escape(prefix) & "(\d{" & digits & "})$"
        Dim last As Integer = 0
        For Each info As ARInfo In ARInfoList.GetARInfoList()
            Dim found As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(info.AssetCode, pattern)
            If found.Success Then last = Math.Max(last, CInt(found.Groups(1).Value))
        Next
        Return prefix & (last + 1).ToString(New String("0"c, digits))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetAR(ByVal assetCode As String) As AR
        Return DataPortal.Fetch(Of AR)(New Criteria(assetCode))
    End Function

    Public Shared Sub DeleteAR(ByVal assetCode As String)
        DataPortal.Delete(New Criteria(assetCode))
        ARInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As AR
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("AR")))
        ApplyEdit()
        Save = MyBase.Save()
        ARInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneAR(ByVal assetCode As String) As AR
        If KeyDuplicated(assetCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("AR"), String.Format("{0}", assetCode))
        End If
        Dim copy As AR = Clone()
        copy._assetCode = If(assetCode, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached ARInfoList.</summary>
    Public Shared Function Exists(ByVal assetCode As String) As Boolean
        Return ARInfoList.ContainsCode(assetCode)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal assetCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_FA_AR WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(assetCode, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "AR"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ARInfoList.GetARInfoList
    End Function

    ''' <summary>
    ''' The id is the asset code.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetAR(If(id, String.Empty).Trim)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneAR(If(newId, String.Empty).Trim)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public AssetCode As String
        Public Sub New(ByVal assetCode As String)
            Me.AssetCode = assetCode
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _assetCode = If(criteria.AssetCode, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_FA_AR WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(criteria.AssetCode, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _assetCode = dr.GetString("ASSET_CODE").Trim
                        _name = dr.GetString("NAME").Trim
                        _lookup = dr.GetString("LOOKUP").Trim
                        _status = dr.GetString("STATUS").Trim
                        _disposed = dr.GetString("DISPOSED").Trim
                        _lastTrans.Text = dr.GetString("LAST_TRANS")
                        _lastPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("LAST_PERD"))
                        _startPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("START_PERD"))
                        _endPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("END_PERD"))
                        _dispPerd = SmartPeriod.SunPeriod2SmartPeriod(dr.GetInt32("DISP_PERD"))
                        _baseGross = dr.GetDecimal("BASE_GROSS")
                        _baseDep = dr.GetDecimal("BASE_DEP")
                        _baseNet = dr.GetDecimal("BASE_NET")
                        _baseMeth = dr.GetString("BASE_METH").Trim
                        _basePerc = dr.GetDecimal("BASE_PERC")
                        _basePostFinVal = dr.GetDecimal("BASE_POST_FIN_VAL")
                        _fvOver = dr.GetString("FV_OVER").Trim
                        _bsAc = dr.GetString("BS_AC").Trim
                        _plAc = dr.GetString("PL_AC").Trim
                        _baseDays1stPd = dr.GetInt32("BASE_DAYS1ST_PD")
                        _baseActiveDays = dr.GetInt32("BASE_ACTIVE_DAYS")
                        _otherGros = dr.GetDecimal("OTHER_GROS")
                        _otherDep = dr.GetDecimal("OTHER_DEP")
                        _otherNet = dr.GetDecimal("OTHER_NET")
                        _analF0 = dr.GetString("ANAL_F0").Trim
                        _analF1 = dr.GetString("ANAL_F1").Trim
                        _analF2 = dr.GetString("ANAL_F2").Trim
                        _analF3 = dr.GetString("ANAL_F3").Trim
                        _analF4 = dr.GetString("ANAL_F4").Trim
                        _analF5 = dr.GetString("ANAL_F5").Trim
                        _analF6 = dr.GetString("ANAL_F6").Trim
                        _analF7 = dr.GetString("ANAL_F7").Trim
                        _analF8 = dr.GetString("ANAL_F8").Trim
                        _analF9 = dr.GetString("ANAL_F9").Trim
                        MarkOld()
                    Else
                        _assetCode = If(criteria.AssetCode, String.Empty).Trim
                    End If
                End Using
            End Using
        End Using
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_FA_AR_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@NAME", _name.Trim)
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
                cm.Parameters.AddWithValue("@STATUS", _status.Trim)
                cm.Parameters.AddWithValue("@DISPOSED", _disposed.Trim)
                cm.Parameters.AddWithValue("@LAST_TRANS", _lastTrans.DBValue)
                cm.Parameters.AddWithValue("@LAST_PERD", _lastPerd.toSunPeriod)
                cm.Parameters.AddWithValue("@START_PERD", _startPerd.toSunPeriod)
                cm.Parameters.AddWithValue("@END_PERD", _endPerd.toSunPeriod)
                cm.Parameters.AddWithValue("@DISP_PERD", _dispPerd.toSunPeriod)
                cm.Parameters.AddWithValue("@BASE_GROSS", _baseGross)
                cm.Parameters.AddWithValue("@BASE_DEP", _baseDep)
                cm.Parameters.AddWithValue("@BASE_NET", _baseNet)
                cm.Parameters.AddWithValue("@BASE_METH", _baseMeth.Trim)
                cm.Parameters.AddWithValue("@BASE_PERC", _basePerc)
                cm.Parameters.AddWithValue("@BASE_POST_FIN_VAL", _basePostFinVal)
                cm.Parameters.AddWithValue("@FV_OVER", _fvOver)
                cm.Parameters.AddWithValue("@BS_AC", _bsAc.Trim)
                cm.Parameters.AddWithValue("@PL_AC", _plAc.Trim)
                cm.Parameters.AddWithValue("@BASE_DAYS1ST_PD", _baseDays1stPd)
                cm.Parameters.AddWithValue("@BASE_ACTIVE_DAYS", _baseActiveDays)
                cm.Parameters.AddWithValue("@OTHER_GROS", _otherGros)
                cm.Parameters.AddWithValue("@OTHER_DEP", _otherDep)
                cm.Parameters.AddWithValue("@OTHER_NET", _otherNet)
                cm.Parameters.AddWithValue("@ANAL_F0", _analF0.Trim)
                cm.Parameters.AddWithValue("@ANAL_F1", _analF1.Trim)
                cm.Parameters.AddWithValue("@ANAL_F2", _analF2.Trim)
                cm.Parameters.AddWithValue("@ANAL_F3", _analF3.Trim)
                cm.Parameters.AddWithValue("@ANAL_F4", _analF4.Trim)
                cm.Parameters.AddWithValue("@ANAL_F5", _analF5.Trim)
                cm.Parameters.AddWithValue("@ANAL_F6", _analF6.Trim)
                cm.Parameters.AddWithValue("@ANAL_F7", _analF7.Trim)
                cm.Parameters.AddWithValue("@ANAL_F8", _analF8.Trim)
                cm.Parameters.AddWithValue("@ANAL_F9", _analF9.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_assetCode))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_FA_AR WHERE DTB=@DTB AND ASSET_CODE=@ASSET_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_CODE", If(criteria.AssetCode, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
