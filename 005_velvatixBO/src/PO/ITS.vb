Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' An item's supplier, ranked among the item's suppliers: the supplier's own item code and
''' descriptions, the purchase cost and unit, lead time and minimum quantity.
''' </summary>
<Serializable()> _
Public Class ITS
    Inherits Csla.BusinessBase(Of ITS)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String
    Private _itemCode As String = String.Empty
    Private _ranking As String = String.Empty
    Private _supplier As String = String.Empty
    Private _suppItemCode As String = String.Empty
    Private _descriptn1 As String = String.Empty
    Private _descriptn2 As String = String.Empty
    Private _purchCost As Decimal
    Private _leadTime As Integer
    Private _unitPurch As String = String.Empty
    Private _wholeUnit As Decimal
    Private _minQty As Decimal

    <DataObjectField(True, False)> _
    Public ReadOnly Property ItemCode() As String
        Get
            Return _itemCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property Ranking() As String
        Get
            Return _ranking
        End Get
    End Property

    Public Property Supplier() As String
        Get
            Return _supplier
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _supplier.Equals(value) Then
                _supplier = value
                PropertyHasChanged("Supplier")
            End If
        End Set
    End Property

    Public Property SuppItemCode() As String
        Get
            Return _suppItemCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _suppItemCode.Equals(value) Then
                _suppItemCode = value
                PropertyHasChanged("SuppItemCode")
            End If
        End Set
    End Property

    Public Property Descriptn1() As String
        Get
            Return _descriptn1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn1.Equals(value) Then
                _descriptn1 = value
                PropertyHasChanged("Descriptn1")
            End If
        End Set
    End Property

    Public Property Descriptn2() As String
        Get
            Return _descriptn2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptn2.Equals(value) Then
                _descriptn2 = value
                PropertyHasChanged("Descriptn2")
            End If
        End Set
    End Property

    Public Property PurchCost() As Decimal
        Get
            Return _purchCost
        End Get
        Set(ByVal value As Decimal)
            If _purchCost <> value Then
                _purchCost = value
                PropertyHasChanged("PurchCost")
            End If
        End Set
    End Property

    Public Property LeadTime() As Integer
        Get
            Return _leadTime
        End Get
        Set(ByVal value As Integer)
            If _leadTime <> value Then
                _leadTime = value
                PropertyHasChanged("LeadTime")
            End If
        End Set
    End Property

    Public Property UnitPurch() As String
        Get
            Return _unitPurch
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _unitPurch.Equals(value) Then
                _unitPurch = value
                PropertyHasChanged("UnitPurch")
            End If
        End Set
    End Property

    Public Property WholeUnit() As Decimal
        Get
            Return _wholeUnit
        End Get
        Set(ByVal value As Decimal)
            If _wholeUnit <> value Then
                _wholeUnit = value
                PropertyHasChanged("WholeUnit")
            End If
        End Set
    End Property

    Public Property MinQty() As Decimal
        Get
            Return _minQty
        End Get
        Set(ByVal value As Decimal)
            If _minQty <> value Then
                _minQty = value
                PropertyHasChanged("MinQty")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _itemCode & ":" & _ranking
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "ItemCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Ranking")
    End Sub
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankITS() As ITS
        Dim item As New ITS
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewITS(ByVal itemCode As String, ByVal ranking As String) As ITS
        If Exists(itemCode, ranking) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), itemCode)
        End If
        Return DataPortal.Create(Of ITS)(New Criteria(itemCode, ranking))
    End Function

    Public Shared Function GetITS(ByVal itemCode As String, ByVal ranking As String) As ITS
        Return DataPortal.Fetch(Of ITS)(New Criteria(itemCode, ranking))
    End Function

    Public Shared Sub DeleteITS(ByVal itemCode As String, ByVal ranking As String)
        DataPortal.Delete(New Criteria(itemCode, ranking))
        ITSInfoList.InvalidateCache()
    End Sub

    Public Overloads Overrides Function Save() As ITS
        Save = MyBase.Save()
        ITSInfoList.InvalidateCache()
    End Function

    Public Function CloneITS(ByVal itemCode As String, ByVal ranking As String) As ITS
        If Exists(itemCode, ranking) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), itemCode)
        End If
        CloneITS = MyBase.Clone
        CloneITS._itemCode = itemCode
        CloneITS._ranking = ranking
        CloneITS.MarkNew()
        CloneITS.ValidationRules.CheckRules()
    End Function

    ''' <summary>
    ''' The transfer-in dialog's calls, which name a supplier by "itemCode:ranking".
    ''' </summary>
    Public Shared Function NewBO(ByVal ID As String) As ITS
        Dim key() As String = SplitKey(ID)
        Return NewITS(key(0), key(1))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As ITS
        Dim key() As String = SplitKey(ID)
        Return GetITS(key(0), key(1))
    End Function

    Public Overloads Shared Function Exists(ByVal ID As String) As Boolean
        Dim key() As String = SplitKey(ID)
        Return Exists(key(0), key(1))
    End Function

    Private Shared Function SplitKey(ByVal ID As String) As String()
        Dim parts() As String = If(ID, String.Empty).Split(":"c)
        Return {parts(0), If(parts.Length > 1, parts(1), String.Empty)}
    End Function

    Public Overloads Shared Function Exists(ByVal itemCode As String, ByVal ranking As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_ITS WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE AND RANKING=@RANKING"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, itemCode, ranking)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return Action.StandardReferenceCommands()
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "ITS"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return ITSInfoList.GetITSInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Private Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneITS(SplitKey(newId)(0), SplitKey(newId)(1))
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public ItemCode As String
        Public Ranking As String
        Public Sub New(ByVal itemCode As String, ByVal ranking As String)
            Me.ItemCode = If(itemCode, String.Empty).Trim
            Me.Ranking = If(ranking, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal itemCode As String, ByVal ranking As String)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@ITEM_CODE", itemCode)
        cm.Parameters.AddWithValue("@RANKING", ranking)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _itemCode = criteria.ItemCode
        _ranking = criteria.Ranking
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_ITS WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE AND RANKING=@RANKING"
                AddKeyParameters(cm, _DTB, criteria.ItemCode, criteria.Ranking)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not found"), criteria.ItemCode)
                    End If
                    _itemCode = dr.GetString("ITEM_CODE").Trim
                    _ranking = dr.GetString("RANKING").Trim
                    _supplier = dr.GetString("SUPPLIER").Trim
                    _suppItemCode = dr.GetString("SUPP_ITEM_CODE").Trim
                    _descriptn1 = dr.GetString("DESCRIPTN1").Trim
                    _descriptn2 = dr.GetString("DESCRIPTN2").Trim
                    _purchCost = dr.GetDecimal("PURCH_COST")
                    _leadTime = dr.GetInt32("LEAD_TIME")
                    _unitPurch = dr.GetString("UNIT_PURCH").Trim
                    _wholeUnit = dr.GetDecimal("WHOLE_UNIT")
                    _minQty = dr.GetDecimal("MIN_QTY")
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_ITS_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ITEM_CODE", _itemCode.Trim)
                cm.Parameters.AddWithValue("@RANKING", _ranking.Trim)
                cm.Parameters.AddWithValue("@SUPPLIER", _supplier.Trim)
                cm.Parameters.AddWithValue("@SUPP_ITEM_CODE", _suppItemCode.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN1", _descriptn1.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN2", _descriptn2.Trim)
                cm.Parameters.AddWithValue("@PURCH_COST", _purchCost)
                cm.Parameters.AddWithValue("@LEAD_TIME", _leadTime)
                cm.Parameters.AddWithValue("@UNIT_PURCH", _unitPurch.Trim)
                cm.Parameters.AddWithValue("@WHOLE_UNIT", _wholeUnit)
                cm.Parameters.AddWithValue("@MIN_QTY", _minQty)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_itemCode, _ranking))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_ITS WHERE DTB=@DTB AND ITEM_CODE=@ITEM_CODE AND RANKING=@RANKING"
                AddKeyParameters(cm, _DTB, criteria.ItemCode, criteria.Ranking)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
