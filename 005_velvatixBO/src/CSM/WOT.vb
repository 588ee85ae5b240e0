Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace CSM
''' <summary>
''' A work-order type: its form template, the captions of its labour and parts values, and how its orders are numbered.
''' </summary>
<Serializable()> _
Public Class WOT
    Inherits BusinessBase(Of WOT)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _woType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _docTemplate As String = String.Empty
    Private _seqNumbering As String = String.Empty
    Private _dag As String = String.Empty
    Private _laborMultiCurrency As String = String.Empty
    Private _laborValue1 As String = String.Empty
    Private _laborValue2 As String = String.Empty
    Private _laborValue3 As String = String.Empty
    Private _laborValue4 As String = String.Empty
    Private _laborValue5 As String = String.Empty
    Private _partsMultiCurrency As String = String.Empty
    Private _partsPriceMapping As String = String.Empty
    Private _partsAmtDesc As String = String.Empty
    Private _partsValue1 As String = String.Empty
    Private _partsValue2 As String = String.Empty
    Private _partsValue3 As String = String.Empty
    Private _partsValue4 As String = String.Empty
    Private _partsValue5 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property WoType() As String
        Get
            Return _woType
        End Get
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

    Public Property DocTemplate() As String
        Get
            Return _docTemplate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docTemplate.Equals(value) Then
                _docTemplate = value
                PropertyHasChanged("DocTemplate")
            End If
        End Set
    End Property

    Public Property SeqNumbering() As String
        Get
            Return _seqNumbering
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _seqNumbering.Equals(value) Then
                _seqNumbering = value
                PropertyHasChanged("SeqNumbering")
            End If
        End Set
    End Property

    Public Property Dag() As String
        Get
            Return _dag
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dag.Equals(value) Then
                _dag = value
                PropertyHasChanged("Dag")
            End If
        End Set
    End Property

    Public Property LaborMultiCurrency() As Boolean
        Get
            Return _laborMultiCurrency = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_laborMultiCurrency = "Y") <> value Then
                _laborMultiCurrency = If(value, "Y", String.Empty)
                PropertyHasChanged("LaborMultiCurrency")
            End If
        End Set
    End Property

    Public Property LaborValue1() As String
        Get
            Return _laborValue1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _laborValue1.Equals(value) Then
                _laborValue1 = value
                PropertyHasChanged("LaborValue1")
            End If
        End Set
    End Property

    Public Property LaborValue2() As String
        Get
            Return _laborValue2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _laborValue2.Equals(value) Then
                _laborValue2 = value
                PropertyHasChanged("LaborValue2")
            End If
        End Set
    End Property

    Public Property LaborValue3() As String
        Get
            Return _laborValue3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _laborValue3.Equals(value) Then
                _laborValue3 = value
                PropertyHasChanged("LaborValue3")
            End If
        End Set
    End Property

    Public Property LaborValue4() As String
        Get
            Return _laborValue4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _laborValue4.Equals(value) Then
                _laborValue4 = value
                PropertyHasChanged("LaborValue4")
            End If
        End Set
    End Property

    Public Property LaborValue5() As String
        Get
            Return _laborValue5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _laborValue5.Equals(value) Then
                _laborValue5 = value
                PropertyHasChanged("LaborValue5")
            End If
        End Set
    End Property

    Public Property PartsMultiCurrency() As Boolean
        Get
            Return _partsMultiCurrency = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_partsMultiCurrency = "Y") <> value Then
                _partsMultiCurrency = If(value, "Y", String.Empty)
                PropertyHasChanged("PartsMultiCurrency")
            End If
        End Set
    End Property

    Public Property PartsPriceMapping() As String
        Get
            Return _partsPriceMapping
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _partsPriceMapping.Equals(value) Then
                _partsPriceMapping = value
                PropertyHasChanged("PartsPriceMapping")
            End If
        End Set
    End Property

    Public Property PartsAmtDesc() As String
        Get
            Return _partsAmtDesc
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _partsAmtDesc.Equals(value) Then
                _partsAmtDesc = value
                PropertyHasChanged("PartsAmtDesc")
            End If
        End Set
    End Property

    Public Property PartsValue1() As String
        Get
            Return _partsValue1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _partsValue1.Equals(value) Then
                _partsValue1 = value
                PropertyHasChanged("PartsValue1")
            End If
        End Set
    End Property

    Public Property PartsValue2() As String
        Get
            Return _partsValue2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _partsValue2.Equals(value) Then
                _partsValue2 = value
                PropertyHasChanged("PartsValue2")
            End If
        End Set
    End Property

    Public Property PartsValue3() As String
        Get
            Return _partsValue3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _partsValue3.Equals(value) Then
                _partsValue3 = value
                PropertyHasChanged("PartsValue3")
            End If
        End Set
    End Property

    Public Property PartsValue4() As String
        Get
            Return _partsValue4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _partsValue4.Equals(value) Then
                _partsValue4 = value
                PropertyHasChanged("PartsValue4")
            End If
        End Set
    End Property

    Public Property PartsValue5() As String
        Get
            Return _partsValue5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _partsValue5.Equals(value) Then
                _partsValue5 = value
                PropertyHasChanged("PartsValue5")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _woType
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "WoType")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("WoType", 10))
    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty WOT, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankWOT() As WOT
        Dim item As New WOT
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewWOT(ByVal woType As String) As WOT
        If KeyDuplicated(woType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("WOT"), String.Format("{0}", woType))
        End If
        Return DataPortal.Create(Of WOT)(New Criteria(woType))
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetWOT(ByVal woType As String) As WOT
        Return DataPortal.Fetch(Of WOT)(New Criteria(woType))
    End Function

    Public Shared Sub DeleteWOT(ByVal woType As String)
        DataPortal.Delete(New Criteria(woType))
        WOTInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As WOT
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("WOT")))
        ApplyEdit()
        Save = MyBase.Save()
        WOTInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneWOT(ByVal woType As String) As WOT
        If KeyDuplicated(woType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("WOT"), String.Format("{0}", woType))
        End If
        Dim copy As WOT = Clone()
        copy._woType = If(woType, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached WOTInfoList.</summary>
    Public Shared Function Exists(ByVal woType As String) As Boolean
        Return WOTInfoList.ContainsCode(woType)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal woType As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_CSM_WOT WHERE DTB=@DTB AND WO_TYPE=@WO_TYPE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@WO_TYPE", If(woType, String.Empty).Trim)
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
        Return "WOT"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return WOTInfoList.GetWOTInfoList
    End Function

    ''' <summary>
    ''' The id is the work order type.
    ''' </summary>
    Public Function GetBO(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetWOT(If(id, String.Empty).Trim)
    End Function

    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneWOT(If(newId, String.Empty).Trim)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public WoType As String
        Public Sub New(ByVal woType As String)
            Me.WoType = woType
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _woType = If(criteria.WoType, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_CSM_WOT WHERE DTB=@DTB AND WO_TYPE=@WO_TYPE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WO_TYPE", If(criteria.WoType, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _woType = dr.GetString("WO_TYPE").Trim
                        _descriptn = dr.GetString("DESCRIPTN").Trim
                        _docTemplate = dr.GetString("DOC_TEMPLATE").Trim
                        _seqNumbering = dr.GetString("SEQ_NUMBERING").Trim
                        _dag = dr.GetString("DAG").Trim
                        _laborMultiCurrency = dr.GetString("LABOR_MULTI_CURRENCY").Trim
                        _laborValue1 = dr.GetString("LABOR_VALUE1").Trim
                        _laborValue2 = dr.GetString("LABOR_VALUE2").Trim
                        _laborValue3 = dr.GetString("LABOR_VALUE3").Trim
                        _laborValue4 = dr.GetString("LABOR_VALUE4").Trim
                        _laborValue5 = dr.GetString("LABOR_VALUE5").Trim
                        _partsMultiCurrency = dr.GetString("PARTS_MULTI_CURRENCY").Trim
                        _partsPriceMapping = dr.GetString("PARTS_PRICE_MAPPING").Trim
                        _partsAmtDesc = dr.GetString("PARTS_AMT_DESC").Trim
                        _partsValue1 = dr.GetString("PARTS_VALUE1").Trim
                        _partsValue2 = dr.GetString("PARTS_VALUE2").Trim
                        _partsValue3 = dr.GetString("PARTS_VALUE3").Trim
                        _partsValue4 = dr.GetString("PARTS_VALUE4").Trim
                        _partsValue5 = dr.GetString("PARTS_VALUE5").Trim
                        MarkOld()
                    Else
                        _woType = If(criteria.WoType, String.Empty).Trim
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
                cm.CommandText = "velvatix_CSM_WOT_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WO_TYPE", _woType.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@DOC_TEMPLATE", _docTemplate.Trim)
                cm.Parameters.AddWithValue("@SEQ_NUMBERING", _seqNumbering.Trim)
                cm.Parameters.AddWithValue("@DAG", _dag.Trim)
                cm.Parameters.AddWithValue("@LABOR_MULTI_CURRENCY", _laborMultiCurrency)
                cm.Parameters.AddWithValue("@LABOR_VALUE1", _laborValue1.Trim)
                cm.Parameters.AddWithValue("@LABOR_VALUE2", _laborValue2.Trim)
                cm.Parameters.AddWithValue("@LABOR_VALUE3", _laborValue3.Trim)
                cm.Parameters.AddWithValue("@LABOR_VALUE4", _laborValue4.Trim)
                cm.Parameters.AddWithValue("@LABOR_VALUE5", _laborValue5.Trim)
                cm.Parameters.AddWithValue("@PARTS_MULTI_CURRENCY", _partsMultiCurrency)
                cm.Parameters.AddWithValue("@PARTS_PRICE_MAPPING", _partsPriceMapping.Trim)
                cm.Parameters.AddWithValue("@PARTS_AMT_DESC", _partsAmtDesc.Trim)
                cm.Parameters.AddWithValue("@PARTS_VALUE1", _partsValue1.Trim)
                cm.Parameters.AddWithValue("@PARTS_VALUE2", _partsValue2.Trim)
                cm.Parameters.AddWithValue("@PARTS_VALUE3", _partsValue3.Trim)
                cm.Parameters.AddWithValue("@PARTS_VALUE4", _partsValue4.Trim)
                cm.Parameters.AddWithValue("@PARTS_VALUE5", _partsValue5.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_woType))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_CSM_WOT WHERE DTB=@DTB AND WO_TYPE=@WO_TYPE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@WO_TYPE", If(criteria.WoType, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
