Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace FA
''' <summary>
''' An asset template: the values a new asset record made from it starts with.
''' </summary>
<Serializable()> _
Public Class ART
    Inherits BusinessBase(Of ART)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _assetTemplate As String = String.Empty
    Private _assetCode As String = String.Empty
    Private _name As String = String.Empty
    Private _lookup As String = String.Empty
    Private _baseMeth As String = String.Empty
    Private _basePerc As Decimal
    Private _basePostFinVal As Decimal
    Private _bsAc As String = String.Empty
    Private _plAc As String = String.Empty
    Private _startPerd As String = String.Empty
    Private _endPerd As String = String.Empty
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
    Public ReadOnly Property AssetTemplate() As String
        Get
            Return _assetTemplate
        End Get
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

    Public Property StartPerd() As String
        Get
            Return _startPerd
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _startPerd.Equals(value) Then
                _startPerd = value
                PropertyHasChanged("StartPerd")
            End If
        End Set
    End Property

    Public Property EndPerd() As String
        Get
            Return _endPerd
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _endPerd.Equals(value) Then
                _endPerd = value
                PropertyHasChanged("EndPerd")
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
        Return _assetTemplate
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        AssetRules.AddTo(ValidationRules)
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("StartPerd", velvatixRegex.PeriodRelative))
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("EndPerd", velvatixRegex.PeriodRelative))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AssetTemplate")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AssetTemplate", 20))
    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty ART, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankART() As ART
        Dim item As New ART
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewART(ByVal assetTemplate As String) As ART
        If KeyDuplicated(assetTemplate) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("ART"), String.Format("{0}", assetTemplate))
        End If
        Return DataPortal.Create(Of ART)(New Criteria(assetTemplate))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetART(ByVal assetTemplate As String) As ART
        Return DataPortal.Fetch(Of ART)(New Criteria(assetTemplate))
    End Function

    Public Shared Sub DeleteART(ByVal assetTemplate As String)
        DataPortal.Delete(New Criteria(assetTemplate))
        ARTInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As ART
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ART")))
        ApplyEdit()
        Save = MyBase.Save()
        ARTInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneART(ByVal assetTemplate As String) As ART
        If KeyDuplicated(assetTemplate) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("ART"), String.Format("{0}", assetTemplate))
        End If
        Dim copy As ART = Clone()
        copy._assetTemplate = If(assetTemplate, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached ARTInfoList.</summary>
    Public Shared Function Exists(ByVal assetTemplate As String) As Boolean
        Return ARTInfoList.ContainsCode(assetTemplate)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal assetTemplate As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_FA_ART WHERE DTB=@DTB AND ASSET_TEMPLATE=@ASSET_TEMPLATE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@ASSET_TEMPLATE", If(assetTemplate, String.Empty).Trim)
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
        Return "ART"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ARTInfoList.GetARTInfoList
    End Function

    ''' <summary>
    ''' The id is the template's code.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetART(If(id, String.Empty).Trim)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneART(If(newId, String.Empty).Trim)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public AssetTemplate As String
        Public Sub New(ByVal assetTemplate As String)
            Me.AssetTemplate = assetTemplate
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _assetTemplate = If(criteria.AssetTemplate, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_FA_ART WHERE DTB=@DTB AND ASSET_TEMPLATE=@ASSET_TEMPLATE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_TEMPLATE", If(criteria.AssetTemplate, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _assetTemplate = dr.GetString("ASSET_TEMPLATE").Trim
                        _assetCode = dr.GetString("ASSET_CODE").Trim
                        _name = dr.GetString("NAME").Trim
                        _lookup = dr.GetString("LOOKUP").Trim
                        _baseMeth = dr.GetString("BASE_METH").Trim
                        _basePerc = dr.GetDecimal("BASE_PERC")
                        _basePostFinVal = dr.GetDecimal("BASE_POST_FIN_VAL")
                        _bsAc = dr.GetString("BS_AC").Trim
                        _plAc = dr.GetString("PL_AC").Trim
                        _startPerd = dr.GetString("START_PERD").Trim
                        _endPerd = dr.GetString("END_PERD").Trim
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
                        _assetTemplate = If(criteria.AssetTemplate, String.Empty).Trim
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
                cm.CommandText = "velvatix_FA_ART_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_TEMPLATE", _assetTemplate.Trim)
                cm.Parameters.AddWithValue("@ASSET_CODE", _assetCode.Trim)
                cm.Parameters.AddWithValue("@NAME", _name.Trim)
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim)
                cm.Parameters.AddWithValue("@BASE_METH", _baseMeth.Trim)
                cm.Parameters.AddWithValue("@BASE_PERC", _basePerc)
                cm.Parameters.AddWithValue("@BASE_POST_FIN_VAL", _basePostFinVal)
                cm.Parameters.AddWithValue("@BS_AC", _bsAc.Trim)
                cm.Parameters.AddWithValue("@PL_AC", _plAc.Trim)
                cm.Parameters.AddWithValue("@START_PERD", _startPerd.Trim)
                cm.Parameters.AddWithValue("@END_PERD", _endPerd.Trim)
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
        DataPortal_Delete(New Criteria(_assetTemplate))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_FA_ART WHERE DTB=@DTB AND ASSET_TEMPLATE=@ASSET_TEMPLATE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ASSET_TEMPLATE", If(criteria.AssetTemplate, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
