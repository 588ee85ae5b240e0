Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace TM

''' <summary>
''' A transfer ratio: the query whose rows share a transfer line's amounts out (QdId), the column of
''' each row's share (Factor) and the journal fields a share takes from its row (as TML's fields:
''' a column name, [column] marks or a value), over those of the line when they give a value.
''' </summary>
<Serializable()> _
Public Class TMR
    Inherits BusinessBase(Of TMR)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _tmrCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _qdId As String = String.Empty
    Private _factor As String = String.Empty
    Private _ratioFilter As String = String.Empty
    Private _sourceDTB As String = String.Empty
    Private _sourceLDG As String = String.Empty
    Private _treference As String = String.Empty
    Private _period As String = String.Empty
    Private _transDate As String = String.Empty
    Private _dueDate As String = String.Empty
    Private _accntCode As String = String.Empty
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
    Private _comments As String = String.Empty

    Public ReadOnly Property TmrCode() As String
        Get
            Return _tmrCode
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

    Public Property QdId() As String
        Get
            Return _qdId
        End Get
        Set(ByVal value As String)
            CanWriteProperty("QdId", True)
            If value Is Nothing Then value = String.Empty
            If Not _qdId.Equals(value) Then
                _qdId = value
                PropertyHasChanged("QdId")
            End If
        End Set
    End Property

    Public Property Factor() As String
        Get
            Return _factor
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Factor", True)
            If value Is Nothing Then value = String.Empty
            If Not _factor.Equals(value) Then
                _factor = value
                PropertyHasChanged("Factor")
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

    Public Property SourceDTB() As String
        Get
            Return _sourceDTB
        End Get
        Set(ByVal value As String)
            CanWriteProperty("SourceDTB", True)
            If value Is Nothing Then value = String.Empty
            If Not _sourceDTB.Equals(value) Then
                _sourceDTB = value
                PropertyHasChanged("SourceDTB")
            End If
        End Set
    End Property

    Public Property SourceLDG() As String
        Get
            Return _sourceLDG
        End Get
        Set(ByVal value As String)
            CanWriteProperty("SourceLDG", True)
            If value Is Nothing Then value = String.Empty
            If Not _sourceLDG.Equals(value) Then
                _sourceLDG = value
                PropertyHasChanged("SourceLDG")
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

    Public Property Comments() As String
        Get
            Return _comments
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Comments", True)
            If value Is Nothing Then value = String.Empty
            If Not _comments.Equals(value) Then
                _comments = value
                PropertyHasChanged("Comments")
            End If
        End Set
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _tmrCode
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TmrCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("TmrCode", 20))
        ValidationRules.AddRule(AddressOf SQLBuilder.QDInfoList.ContainsCodeOrEmpty, "QdId")
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankTMR() As TMR
        Dim item As New TMR
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewTMR(ByVal pTmrCode As String) As TMR
        If KeyDuplicated(pTmrCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("TMR"))
        End If
        Return DataPortal.Create(Of TMR)(New Criteria(pTmrCode))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetTMR(ByVal pTmrCode As String) As TMR
        Return DataPortal.Fetch(Of TMR)(New Criteria(pTmrCode))
    End Function

    Public Shared Sub DeleteTMR(ByVal pTmrCode As String)
        DataPortal.Delete(New Criteria(pTmrCode))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the key as text.</summary>
    Public Shared Function NewBO(ByVal ID As String) As TMR
        Return NewTMR(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As TMR
        Return GetTMR(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pTmrCode As String) As Boolean
        Return TMRInfoList.ContainsCode(pTmrCode)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pTmrCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_TMR WHERE DTB = @DTB AND TMR_CODE = @TMR_CODE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pTmrCode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As TMR
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("TMR")))
        ApplyEdit()
        Save = MyBase.Save()
        TMRInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneTMR(ByVal pTmrCode As String) As TMR
        If KeyDuplicated(pTmrCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("TMR"))
        End If
        Dim item As TMR = MyBase.Clone()
        item._tmrCode = pTmrCode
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
        Return "TMR"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return TMRInfoList.GetTMRInfoList()
    End Function

    ''' <summary>The id is the ratio code.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetTMR(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneTMR(newId)
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pTmrCode As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@TMR_CODE", If(pTmrCode, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _tmrCode = criteria.TmrCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_TMR WHERE DTB = @DTB AND TMR_CODE = @TMR_CODE"
                AddKeyParameters(cm, _DTB, criteria.TmrCode)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _tmrCode = dr.GetString("TMR_CODE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _qdId = dr.GetString("QD_ID").TrimEnd()
                        _factor = dr.GetString("FACTOR").TrimEnd()
                        _ratioFilter = dr.GetString("RATIO_FILTER").TrimEnd()
                        _sourceDTB = dr.GetString("SOURCE_DTB").TrimEnd()
                        _sourceLDG = dr.GetString("SOURCE_LDG").TrimEnd()
                        _treference = dr.GetString("TREFERENCE").TrimEnd()
                        _period = dr.GetString("PERIOD").TrimEnd()
                        _transDate = dr.GetString("TRANS_DATE").TrimEnd()
                        _dueDate = dr.GetString("DUE_DATE").TrimEnd()
                        _accntCode = dr.GetString("ACCNT_CODE").TrimEnd()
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
                        _comments = dr.GetString("COMMENTS").TrimEnd()
                        MarkOld()
                    Else
                        _tmrCode = criteria.TmrCode
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_TMR_InsertUpdate"
                AddKeyParameters(cm, _DTB, _tmrCode)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@QD_ID", _qdId.Trim())
                cm.Parameters.AddWithValue("@FACTOR", _factor.Trim())
                cm.Parameters.AddWithValue("@RATIO_FILTER", _ratioFilter.Trim())
                cm.Parameters.AddWithValue("@SOURCE_DTB", _sourceDTB.Trim())
                cm.Parameters.AddWithValue("@SOURCE_LDG", _sourceLDG.Trim())
                cm.Parameters.AddWithValue("@TREFERENCE", _treference.Trim())
                cm.Parameters.AddWithValue("@PERIOD", _period.Trim())
                cm.Parameters.AddWithValue("@TRANS_DATE", _transDate.Trim())
                cm.Parameters.AddWithValue("@DUE_DATE", _dueDate.Trim())
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim())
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
                cm.Parameters.AddWithValue("@COMMENTS", _comments.Trim())
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_tmrCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_TMR WHERE DTB = @DTB AND TMR_CODE = @TMR_CODE"
                AddKeyParameters(cm, _DTB, criteria.TmrCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        TMRInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public TmrCode As String
        Public Sub New(ByVal pTmrCode As String)
            TmrCode = pTmrCode
        End Sub
    End Class

#End Region

End Class

End Namespace
