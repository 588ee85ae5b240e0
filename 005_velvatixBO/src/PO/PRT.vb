Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace PO

''' <summary>
''' A purchase requisition type: its document template and number sequences, the captions of
''' its requisition values (PrVal0..9, shown for the lines' Val0..9) and vendor criteria.
''' </summary>
<Serializable()> _
Public Class PRT
    Inherits Csla.BusinessBase(Of PRT)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String
    Private _prType As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _dag As String = String.Empty
    Private _docTemplate As String = String.Empty
    Private _prSequence As String = String.Empty
    Private _rfqSequence As String = String.Empty
    Private _prVal0 As String = String.Empty
    Private _prVal1 As String = String.Empty
    Private _prVal2 As String = String.Empty
    Private _prVal3 As String = String.Empty
    Private _prVal4 As String = String.Empty
    Private _prVal5 As String = String.Empty
    Private _prVal6 As String = String.Empty
    Private _prVal7 As String = String.Empty
    Private _prVal8 As String = String.Empty
    Private _prVal9 As String = String.Empty
    Private _vCriteria1 As String = String.Empty
    Private _vCriteria2 As String = String.Empty
    Private _vCriteria3 As String = String.Empty
    Private _vCriteria4 As String = String.Empty
    Private _vCriteria5 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property PrType() As String
        Get
            Return _prType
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

    Public Property PrSequence() As String
        Get
            Return _prSequence
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prSequence.Equals(value) Then
                _prSequence = value
                PropertyHasChanged("PrSequence")
            End If
        End Set
    End Property

    Public Property RfqSequence() As String
        Get
            Return _rfqSequence
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _rfqSequence.Equals(value) Then
                _rfqSequence = value
                PropertyHasChanged("RfqSequence")
            End If
        End Set
    End Property

    Public Property PrVal0() As String
        Get
            Return _prVal0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prVal0.Equals(value) Then
                _prVal0 = value
                PropertyHasChanged("PrVal0")
            End If
        End Set
    End Property

    Public Property PrVal1() As String
        Get
            Return _prVal1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prVal1.Equals(value) Then
                _prVal1 = value
                PropertyHasChanged("PrVal1")
            End If
        End Set
    End Property

    Public Property PrVal2() As String
        Get
            Return _prVal2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prVal2.Equals(value) Then
                _prVal2 = value
                PropertyHasChanged("PrVal2")
            End If
        End Set
    End Property

    Public Property PrVal3() As String
        Get
            Return _prVal3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prVal3.Equals(value) Then
                _prVal3 = value
                PropertyHasChanged("PrVal3")
            End If
        End Set
    End Property

    Public Property PrVal4() As String
        Get
            Return _prVal4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prVal4.Equals(value) Then
                _prVal4 = value
                PropertyHasChanged("PrVal4")
            End If
        End Set
    End Property

    Public Property PrVal5() As String
        Get
            Return _prVal5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prVal5.Equals(value) Then
                _prVal5 = value
                PropertyHasChanged("PrVal5")
            End If
        End Set
    End Property

    Public Property PrVal6() As String
        Get
            Return _prVal6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prVal6.Equals(value) Then
                _prVal6 = value
                PropertyHasChanged("PrVal6")
            End If
        End Set
    End Property

    Public Property PrVal7() As String
        Get
            Return _prVal7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prVal7.Equals(value) Then
                _prVal7 = value
                PropertyHasChanged("PrVal7")
            End If
        End Set
    End Property

    Public Property PrVal8() As String
        Get
            Return _prVal8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prVal8.Equals(value) Then
                _prVal8 = value
                PropertyHasChanged("PrVal8")
            End If
        End Set
    End Property

    Public Property PrVal9() As String
        Get
            Return _prVal9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _prVal9.Equals(value) Then
                _prVal9 = value
                PropertyHasChanged("PrVal9")
            End If
        End Set
    End Property

    Public Property VCriteria1() As String
        Get
            Return _vCriteria1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vCriteria1.Equals(value) Then
                _vCriteria1 = value
                PropertyHasChanged("VCriteria1")
            End If
        End Set
    End Property

    Public Property VCriteria2() As String
        Get
            Return _vCriteria2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vCriteria2.Equals(value) Then
                _vCriteria2 = value
                PropertyHasChanged("VCriteria2")
            End If
        End Set
    End Property

    Public Property VCriteria3() As String
        Get
            Return _vCriteria3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vCriteria3.Equals(value) Then
                _vCriteria3 = value
                PropertyHasChanged("VCriteria3")
            End If
        End Set
    End Property

    Public Property VCriteria4() As String
        Get
            Return _vCriteria4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vCriteria4.Equals(value) Then
                _vCriteria4 = value
                PropertyHasChanged("VCriteria4")
            End If
        End Set
    End Property

    Public Property VCriteria5() As String
        Get
            Return _vCriteria5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _vCriteria5.Equals(value) Then
                _vCriteria5 = value
                PropertyHasChanged("VCriteria5")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _prType
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "PrType")
    End Sub
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    Public Shared Function BlankPRT() As PRT
        Dim item As New PRT
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewPRT(ByVal prType As String) As PRT
        If Exists(prType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), prType)
        End If
        Return DataPortal.Create(Of PRT)(New Criteria(prType))
    End Function

    Public Shared Function GetPRT(ByVal prType As String) As PRT
        Return DataPortal.Fetch(Of PRT)(New Criteria(prType))
    End Function

    Public Shared Sub DeletePRT(ByVal prType As String)
        DataPortal.Delete(New Criteria(prType))
        PRTInfoList.InvalidateCache()
    End Sub

    Public Overloads Overrides Function Save() As PRT
        Save = MyBase.Save()
        PRTInfoList.InvalidateCache()
    End Function

    Public Function ClonePRT(ByVal prType As String) As PRT
        If Exists(prType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' exists already"), prType)
        End If
        ClonePRT = MyBase.Clone
        ClonePRT._prType = prType
        ClonePRT.MarkNew()
        ClonePRT.ValidationRules.CheckRules()
    End Function

    ''' <summary>The transfer-in dialog's calls, which name a record by its key.</summary>
    Public Shared Function NewBO(ByVal ID As String) As PRT
        Return NewPRT(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As PRT
        Return GetPRT(ID)
    End Function

    Public Shared Function Exists(ByVal prType As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PRT WHERE DTB=@DTB AND PR_TYPE=@PR_TYPE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, prType)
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
        Return "PRT"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return PRTInfoList.GetPRTInfoList()
    End Function

    ''' <summary>The id is the key as ToString writes it.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetPRT(id)
    End Function

    Private Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return ClonePRT(newId)
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public PrType As String
        Public Sub New(ByVal prType As String)
            Me.PrType = If(prType, String.Empty).Trim
        End Sub
    End Class

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal dtb As String, ByVal prType As String)
        cm.Parameters.AddWithValue("@DTB", dtb)
        cm.Parameters.AddWithValue("@PR_TYPE", prType)
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _prType = criteria.PrType
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PRT WHERE DTB=@DTB AND PR_TYPE=@PR_TYPE"
                AddKeyParameters(cm, _DTB, criteria.PrType)
                Using dr As New SafeDataReader(cm.ExecuteReader)
                    If Not dr.Read Then
                        ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("'{0}' is not found"), criteria.PrType)
                    End If
                    _prType = dr.GetString("PR_TYPE").Trim
                    _descriptn = dr.GetString("DESCRIPTN").Trim
                    _dag = dr.GetString("DAG").Trim
                    _docTemplate = dr.GetString("DOC_TEMPLATE").Trim
                    _prSequence = dr.GetString("PR_SEQUENCE").Trim
                    _rfqSequence = dr.GetString("RFQ_SEQUENCE").Trim
                    _prVal0 = dr.GetString("PR_VAL0").Trim
                    _prVal1 = dr.GetString("PR_VAL1").Trim
                    _prVal2 = dr.GetString("PR_VAL2").Trim
                    _prVal3 = dr.GetString("PR_VAL3").Trim
                    _prVal4 = dr.GetString("PR_VAL4").Trim
                    _prVal5 = dr.GetString("PR_VAL5").Trim
                    _prVal6 = dr.GetString("PR_VAL6").Trim
                    _prVal7 = dr.GetString("PR_VAL7").Trim
                    _prVal8 = dr.GetString("PR_VAL8").Trim
                    _prVal9 = dr.GetString("PR_VAL9").Trim
                    _vCriteria1 = dr.GetString("VCRITERIA1").Trim
                    _vCriteria2 = dr.GetString("VCRITERIA2").Trim
                    _vCriteria3 = dr.GetString("VCRITERIA3").Trim
                    _vCriteria4 = dr.GetString("VCRITERIA4").Trim
                    _vCriteria5 = dr.GetString("VCRITERIA5").Trim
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
                cm.CommandText = "velvatix_PRT_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PR_TYPE", _prType.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim)
                cm.Parameters.AddWithValue("@DAG", _dag.Trim)
                cm.Parameters.AddWithValue("@DOC_TEMPLATE", _docTemplate.Trim)
                cm.Parameters.AddWithValue("@PR_SEQUENCE", _prSequence.Trim)
                cm.Parameters.AddWithValue("@RFQ_SEQUENCE", _rfqSequence.Trim)
                cm.Parameters.AddWithValue("@PR_VAL0", _prVal0.Trim)
                cm.Parameters.AddWithValue("@PR_VAL1", _prVal1.Trim)
                cm.Parameters.AddWithValue("@PR_VAL2", _prVal2.Trim)
                cm.Parameters.AddWithValue("@PR_VAL3", _prVal3.Trim)
                cm.Parameters.AddWithValue("@PR_VAL4", _prVal4.Trim)
                cm.Parameters.AddWithValue("@PR_VAL5", _prVal5.Trim)
                cm.Parameters.AddWithValue("@PR_VAL6", _prVal6.Trim)
                cm.Parameters.AddWithValue("@PR_VAL7", _prVal7.Trim)
                cm.Parameters.AddWithValue("@PR_VAL8", _prVal8.Trim)
                cm.Parameters.AddWithValue("@PR_VAL9", _prVal9.Trim)
                cm.Parameters.AddWithValue("@VCRITERIA1", _vCriteria1.Trim)
                cm.Parameters.AddWithValue("@VCRITERIA2", _vCriteria2.Trim)
                cm.Parameters.AddWithValue("@VCRITERIA3", _vCriteria3.Trim)
                cm.Parameters.AddWithValue("@VCRITERIA4", _vCriteria4.Trim)
                cm.Parameters.AddWithValue("@VCRITERIA5", _vCriteria5.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        ' The procedure updates the row when it is there, so an update is the same call.
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_prType))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PRT WHERE DTB=@DTB AND PR_TYPE=@PR_TYPE"
                AddKeyParameters(cm, _DTB, criteria.PrType)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
