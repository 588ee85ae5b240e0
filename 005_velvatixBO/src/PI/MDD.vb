Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' A movement document definition: the captions of the document references, dates and descriptions a movement type asks for.
''' </summary>
<Serializable()> _
Public Class MDD
    Inherits BusinessBase(Of MDD)
    Implements IGenPartObject

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _mddCode As String = String.Empty
    Private _icexDoc1 As String = String.Empty
    Private _icexDoc2 As String = String.Empty
    Private _icexDoc3 As String = String.Empty
    Private _icexDoc4 As String = String.Empty
    Private _icexMovDate1 As String = String.Empty
    Private _icexMovDate2 As String = String.Empty
    Private _icexMovDate3 As String = String.Empty
    Private _icexMovDate4 As String = String.Empty
    Private _icexMovDate5 As String = String.Empty
    Private _icexMovDesc1 As String = String.Empty
    Private _icexMovDesc2 As String = String.Empty
    Private _icexMovDesc3 As String = String.Empty
    Private _icexMovDesc4 As String = String.Empty
    Private _icexMovDesc5 As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property MddCode() As String
        Get
            Return _mddCode
        End Get
    End Property

    Public Property IcexDoc1() As String
        Get
            Return _icexDoc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexDoc1.Equals(value) Then
                _icexDoc1 = value
                PropertyHasChanged("IcexDoc1")
            End If
        End Set
    End Property

    Public Property IcexDoc2() As String
        Get
            Return _icexDoc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexDoc2.Equals(value) Then
                _icexDoc2 = value
                PropertyHasChanged("IcexDoc2")
            End If
        End Set
    End Property

    Public Property IcexDoc3() As String
        Get
            Return _icexDoc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexDoc3.Equals(value) Then
                _icexDoc3 = value
                PropertyHasChanged("IcexDoc3")
            End If
        End Set
    End Property

    Public Property IcexDoc4() As String
        Get
            Return _icexDoc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexDoc4.Equals(value) Then
                _icexDoc4 = value
                PropertyHasChanged("IcexDoc4")
            End If
        End Set
    End Property

    Public Property IcexMovDate1() As String
        Get
            Return _icexMovDate1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexMovDate1.Equals(value) Then
                _icexMovDate1 = value
                PropertyHasChanged("IcexMovDate1")
            End If
        End Set
    End Property

    Public Property IcexMovDate2() As String
        Get
            Return _icexMovDate2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexMovDate2.Equals(value) Then
                _icexMovDate2 = value
                PropertyHasChanged("IcexMovDate2")
            End If
        End Set
    End Property

    Public Property IcexMovDate3() As String
        Get
            Return _icexMovDate3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexMovDate3.Equals(value) Then
                _icexMovDate3 = value
                PropertyHasChanged("IcexMovDate3")
            End If
        End Set
    End Property

    Public Property IcexMovDate4() As String
        Get
            Return _icexMovDate4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexMovDate4.Equals(value) Then
                _icexMovDate4 = value
                PropertyHasChanged("IcexMovDate4")
            End If
        End Set
    End Property

    Public Property IcexMovDate5() As String
        Get
            Return _icexMovDate5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexMovDate5.Equals(value) Then
                _icexMovDate5 = value
                PropertyHasChanged("IcexMovDate5")
            End If
        End Set
    End Property

    Public Property IcexMovDesc1() As String
        Get
            Return _icexMovDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexMovDesc1.Equals(value) Then
                _icexMovDesc1 = value
                PropertyHasChanged("IcexMovDesc1")
            End If
        End Set
    End Property

    Public Property IcexMovDesc2() As String
        Get
            Return _icexMovDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexMovDesc2.Equals(value) Then
                _icexMovDesc2 = value
                PropertyHasChanged("IcexMovDesc2")
            End If
        End Set
    End Property

    Public Property IcexMovDesc3() As String
        Get
            Return _icexMovDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexMovDesc3.Equals(value) Then
                _icexMovDesc3 = value
                PropertyHasChanged("IcexMovDesc3")
            End If
        End Set
    End Property

    Public Property IcexMovDesc4() As String
        Get
            Return _icexMovDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexMovDesc4.Equals(value) Then
                _icexMovDesc4 = value
                PropertyHasChanged("IcexMovDesc4")
            End If
        End Set
    End Property

    Public Property IcexMovDesc5() As String
        Get
            Return _icexMovDesc5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _icexMovDesc5.Equals(value) Then
                _icexMovDesc5 = value
                PropertyHasChanged("IcexMovDesc5")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _mddCode
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "MddCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("MddCode", 5))
    End Sub
#End Region

#Region " Factory Methods "
    ''' <summary>
    ''' Queries of this instance are scoped to the business entity current when it is made.
    ''' </summary>
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty MDD, rules checked: the sample object of the transfer-in dialog.</summary>
    Public Shared Function BlankMDD() As MDD
        Dim item As New MDD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    Public Shared Function NewMDD(ByVal mddCode As String) As MDD
        If KeyDuplicated(mddCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("MDD"), mddCode)
        End If
        Return DataPortal.Create(Of MDD)(New Criteria(mddCode))
    End Function

    Public Shared Function NewBO(ByVal ID As String) As MDD
        Return NewMDD(ID.Trim)
    End Function

    ''' <summary>A key with no row gives a new, empty object.</summary>
    Public Shared Function GetMDD(ByVal mddCode As String) As MDD
        Return DataPortal.Fetch(Of MDD)(New Criteria(mddCode))
    End Function

    Public Shared Function GetBO(ByVal ID As String) As MDD
        Return GetMDD(ID.Trim)
    End Function

    Public Shared Sub DeleteMDD(ByVal mddCode As String)
        DataPortal.Delete(New Criteria(mddCode))
        MDDInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged object is an error, not a no-op. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As MDD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("MDD")))
        ApplyEdit()
        Save = MyBase.Save()
        MDDInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy under the new key, new so that its save inserts a row.</summary>
    Public Function CloneMDD(ByVal mddCode As String) As MDD
        If KeyDuplicated(mddCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} {1} already exists"), SatResourceProxy.ResStr("MDD"), mddCode)
        End If
        Dim copy As MDD = Clone()
        copy._mddCode = If(mddCode, String.Empty).Trim
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    ''' <summary>Answers from the cached MDDInfoList.</summary>
    Public Shared Function Exists(ByVal mddCode As String) As Boolean
        Return MDDInfoList.ContainsCode(mddCode)
    End Function

    ''' <summary>Asks the table itself, not the cache.</summary>
    Public Shared Function KeyDuplicated(ByVal mddCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_PI_MDD WHERE DTB=@DTB AND MDD_CODE=@MDD_CODE"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@MDD_CODE", If(mddCode, String.Empty).Trim)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function
#End Region

#Region " IGenPartObject "
    Public Function CloneBO(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneMDD(If(newId, String.Empty).Trim)
    End Function

    Public Function getBO1(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetBO(id)
    End Function

    Public Function myCommands() As String() Implements IGenPartObject.myCommands
        Return velvatix.Helper.Action.StandardReferenceCommands()
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return GetType(MDD).ToString
    End Function

    Public Function myName() As String Implements IGenPartObject.myName
        Return "MDD"
    End Function

    Public Function myQueryList() As IList Implements IGenPartObject.myQueryList
        Return MDDInfoList.GetMDDInfoList()
    End Function
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public MddCode As String
        Public Sub New(ByVal mddCode As String)
            Me.MddCode = mddCode
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _mddCode = If(criteria.MddCode, String.Empty).Trim
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PI_MDD WHERE DTB=@DTB AND MDD_CODE=@MDD_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@MDD_CODE", If(criteria.MddCode, String.Empty).Trim)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _mddCode = dr.GetString("MDD_CODE").Trim
                        _icexDoc1 = dr.GetString("ICEX_DOC1").Trim
                        _icexDoc2 = dr.GetString("ICEX_DOC2").Trim
                        _icexDoc3 = dr.GetString("ICEX_DOC3").Trim
                        _icexDoc4 = dr.GetString("ICEX_DOC4").Trim
                        _icexMovDate1 = dr.GetString("ICEX_MOV_DATE1").Trim
                        _icexMovDate2 = dr.GetString("ICEX_MOV_DATE2").Trim
                        _icexMovDate3 = dr.GetString("ICEX_MOV_DATE3").Trim
                        _icexMovDate4 = dr.GetString("ICEX_MOV_DATE4").Trim
                        _icexMovDate5 = dr.GetString("ICEX_MOV_DATE5").Trim
                        _icexMovDesc1 = dr.GetString("ICEX_MOV_DESC1").Trim
                        _icexMovDesc2 = dr.GetString("ICEX_MOV_DESC2").Trim
                        _icexMovDesc3 = dr.GetString("ICEX_MOV_DESC3").Trim
                        _icexMovDesc4 = dr.GetString("ICEX_MOV_DESC4").Trim
                        _icexMovDesc5 = dr.GetString("ICEX_MOV_DESC5").Trim
                        MarkOld()
                    Else
                        _mddCode = If(criteria.MddCode, String.Empty).Trim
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
                cm.CommandText = "velvatix_MDD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@MDD_CODE", _mddCode.Trim)
                cm.Parameters.AddWithValue("@ICEX_DOC1", _icexDoc1.Trim)
                cm.Parameters.AddWithValue("@ICEX_DOC2", _icexDoc2.Trim)
                cm.Parameters.AddWithValue("@ICEX_DOC3", _icexDoc3.Trim)
                cm.Parameters.AddWithValue("@ICEX_DOC4", _icexDoc4.Trim)
                cm.Parameters.AddWithValue("@ICEX_MOV_DATE1", _icexMovDate1.Trim)
                cm.Parameters.AddWithValue("@ICEX_MOV_DATE2", _icexMovDate2.Trim)
                cm.Parameters.AddWithValue("@ICEX_MOV_DATE3", _icexMovDate3.Trim)
                cm.Parameters.AddWithValue("@ICEX_MOV_DATE4", _icexMovDate4.Trim)
                cm.Parameters.AddWithValue("@ICEX_MOV_DATE5", _icexMovDate5.Trim)
                cm.Parameters.AddWithValue("@ICEX_MOV_DESC1", _icexMovDesc1.Trim)
                cm.Parameters.AddWithValue("@ICEX_MOV_DESC2", _icexMovDesc2.Trim)
                cm.Parameters.AddWithValue("@ICEX_MOV_DESC3", _icexMovDesc3.Trim)
                cm.Parameters.AddWithValue("@ICEX_MOV_DESC4", _icexMovDesc4.Trim)
                cm.Parameters.AddWithValue("@ICEX_MOV_DESC5", _icexMovDesc5.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The procedure inserts or updates, so an update is the same call.</summary>
    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_mddCode))
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PI_MDD WHERE DTB=@DTB AND MDD_CODE=@MDD_CODE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@MDD_CODE", If(criteria.MddCode, String.Empty).Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
