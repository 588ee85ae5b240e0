Imports System.Data.SqlClient
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace TM

''' <summary>
''' A transfer definition: the query whose rows are transferred to the ledger (QdId, its key column
''' KeyCols), the rows it leaves out (ExclusionRule, a filter on the rows), the periods and the entity
''' and ledger it reads (passed to the query as @FROM_PERIOD, @TO_PERIOD, @DTB and @LDG when it names
''' them) and the ledger its journals post to; its lines (TML) make the journal lines.
''' </summary>
<Serializable()> _
Public Class TMD
    Inherits BusinessBase(Of TMD)
    Implements IGenPartObject

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _tmdCode As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _lookup As String = String.Empty
    Private _qdId As String = String.Empty
    Private _keyCols As String = String.Empty
    Private _exclusionRule As String = String.Empty
    Private _fromPeriod As String = String.Empty
    Private _toPeriod As String = String.Empty
    Private _postingLedger As String = String.Empty
    Private _sourceDTB As String = String.Empty
    Private _sourceLDG As String = String.Empty
    Private _shrink As Boolean

    Public ReadOnly Property TmdCode() As String
        Get
            Return _tmdCode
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

    Public Property Lookup() As String
        Get
            Return _lookup
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Lookup", True)
            If value Is Nothing Then value = String.Empty
            If Not _lookup.Equals(value) Then
                _lookup = value
                PropertyHasChanged("Lookup")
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

    Public Property KeyCols() As String
        Get
            Return _keyCols
        End Get
        Set(ByVal value As String)
            CanWriteProperty("KeyCols", True)
            If value Is Nothing Then value = String.Empty
            If Not _keyCols.Equals(value) Then
                _keyCols = value
                PropertyHasChanged("KeyCols")
            End If
        End Set
    End Property

    Public Property ExclusionRule() As String
        Get
            Return _exclusionRule
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ExclusionRule", True)
            If value Is Nothing Then value = String.Empty
            If Not _exclusionRule.Equals(value) Then
                _exclusionRule = value
                PropertyHasChanged("ExclusionRule")
            End If
        End Set
    End Property

    Public Property FromPeriod() As String
        Get
            Return _fromPeriod
        End Get
        Set(ByVal value As String)
            CanWriteProperty("FromPeriod", True)
            If value Is Nothing Then value = String.Empty
            If Not _fromPeriod.Equals(value) Then
                _fromPeriod = value
                PropertyHasChanged("FromPeriod")
            End If
        End Set
    End Property

    Public Property ToPeriod() As String
        Get
            Return _toPeriod
        End Get
        Set(ByVal value As String)
            CanWriteProperty("ToPeriod", True)
            If value Is Nothing Then value = String.Empty
            If Not _toPeriod.Equals(value) Then
                _toPeriod = value
                PropertyHasChanged("ToPeriod")
            End If
        End Set
    End Property

    Public Property PostingLedger() As String
        Get
            Return _postingLedger
        End Get
        Set(ByVal value As String)
            CanWriteProperty("PostingLedger", True)
            If value Is Nothing Then value = String.Empty
            If Not _postingLedger.Equals(value) Then
                _postingLedger = value
                PropertyHasChanged("PostingLedger")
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

    ''' <summary>The query of the definition; Nothing when it names none.</summary>
    Public ReadOnly Property MyQD() As SQLBuilder.QD
        Get
            If _qdId.Length = 0 Then Return Nothing
            Return SQLBuilder.QD.GetQD(_qdId)
        End Get
    End Property

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _tmdCode
    End Function

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "TmdCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("TmdCode", 20))
        ValidationRules.AddRule(AddressOf SQLBuilder.QDInfoList.ContainsCodeOrEmpty, "QdId")
        MyBase.AddBusinessRules()
    End Sub

#End Region

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>An empty object with no key, its rules checked at once (as bulk import starts from).</summary>
    Public Shared Function BlankTMD() As TMD
        Dim item As New TMD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>Refuses a key that is already stored in the current entity.</summary>
    Public Shared Function NewTMD(ByVal pTmdCode As String) As TMD
        If KeyDuplicated(pTmdCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("TMD"))
        End If
        Return DataPortal.Create(Of TMD)(New Criteria(pTmdCode))
    End Function

    ''' <summary>An object of a key that is not stored comes back new and empty.</summary>
    Public Shared Function GetTMD(ByVal pTmdCode As String) As TMD
        Return DataPortal.Fetch(Of TMD)(New Criteria(pTmdCode))
    End Function

    Public Shared Sub DeleteTMD(ByVal pTmdCode As String)
        DataPortal.Delete(New Criteria(pTmdCode))
    End Sub

    ''' <summary>The factories the transfer-in dialog calls by name, the key as text.</summary>
    Public Shared Function NewBO(ByVal ID As String) As TMD
        Return NewTMD(ID)
    End Function

    Public Shared Function GetBO(ByVal ID As String) As TMD
        Return GetTMD(ID)
    End Function

    ''' <summary>Answers from the cached list of the current entity.</summary>
    Public Shared Function Exists(ByVal pTmdCode As String) As Boolean
        Return TMDInfoList.ContainsCode(pTmdCode)
    End Function

    ''' <summary>Asks the database whether the key is stored in the current entity.</summary>
    Public Shared Function KeyDuplicated(ByVal pTmdCode As String) As Boolean
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COUNT(*) FROM velvatix_TMD WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE"
                AddKeyParameters(cm, Context.velvatixContext.CurrentBECode, pTmdCode)
                Return CInt(cm.ExecuteScalar()) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Refuses an unchanged or invalid object. The cached list is dropped once the save is done.
    ''' </summary>
    Public Overrides Function Save() As TMD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("TMD")))
        ApplyEdit()
        Save = MyBase.Save()
        TMDInfoList.InvalidateCache()
    End Function

    ''' <summary>A copy of this object under another key, to be inserted when saved.</summary>
    Public Function CloneTMD(ByVal pTmdCode As String) As TMD
        If KeyDuplicated(pTmdCode) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("CreateAlreadyExists"), SatResourceProxy.ResStr("TMD"))
        End If
        Dim item As TMD = MyBase.Clone()
        item._tmdCode = pTmdCode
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
        Return "TMD"
    End Function

    Public Function myFullName() As String Implements IGenPartObject.myFullName
        Return Me.GetType.ToString
    End Function

    Public Function myQueryList() As System.Collections.IList Implements IGenPartObject.myQueryList
        Return TMDInfoList.GetTMDInfoList()
    End Function

    ''' <summary>The id is the transfer definition code.</summary>
    Private Function GetBOById(ByVal id As String) As Object Implements IGenPartObject.GetBO
        Return GetTMD(id)
    End Function

    Private Function CloneBOById(ByVal newId As String) As Object Implements IGenPartObject.CloneBO
        Return CloneTMD(newId)
    End Function
#End Region

#Region " Data Access "

    Private Shared Sub AddKeyParameters(ByVal cm As SqlCommand, ByVal pDTB As String, ByVal pTmdCode As String)
        cm.Parameters.AddWithValue("@DTB", If(pDTB, String.Empty))
        cm.Parameters.AddWithValue("@TMD_CODE", If(pTmdCode, String.Empty).Trim())
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _tmdCode = criteria.TmdCode
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_TMD WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE"
                AddKeyParameters(cm, _DTB, criteria.TmdCode)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _tmdCode = dr.GetString("TMD_CODE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _lookup = dr.GetString("LOOKUP").TrimEnd()
                        _qdId = dr.GetString("QD_ID").TrimEnd()
                        _keyCols = dr.GetString("KEY_COLS").TrimEnd()
                        _exclusionRule = dr.GetString("EXCLUSION_RULE").TrimEnd()
                        _fromPeriod = dr.GetString("FROM_PERIOD").TrimEnd()
                        _toPeriod = dr.GetString("TO_PERIOD").TrimEnd()
                        _postingLedger = dr.GetString("POSTING_LEDGER").TrimEnd()
                        _sourceDTB = dr.GetString("SOURCE_DTB").TrimEnd()
                        _sourceLDG = dr.GetString("SOURCE_LDG").TrimEnd()
                        _shrink = dr.GetString("SHRINK").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
                        MarkOld()
                    Else
                        _tmdCode = criteria.TmdCode
                    End If
                End Using
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_TMD_InsertUpdate"
                AddKeyParameters(cm, _DTB, _tmdCode)
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@LOOKUP", _lookup.Trim())
                cm.Parameters.AddWithValue("@QD_ID", _qdId.Trim())
                cm.Parameters.AddWithValue("@KEY_COLS", _keyCols.Trim())
                cm.Parameters.AddWithValue("@EXCLUSION_RULE", _exclusionRule.Trim())
                cm.Parameters.AddWithValue("@FROM_PERIOD", _fromPeriod.Trim())
                cm.Parameters.AddWithValue("@TO_PERIOD", _toPeriod.Trim())
                cm.Parameters.AddWithValue("@POSTING_LEDGER", _postingLedger.Trim())
                cm.Parameters.AddWithValue("@SOURCE_DTB", _sourceDTB.Trim())
                cm.Parameters.AddWithValue("@SOURCE_LDG", _sourceLDG.Trim())
                cm.Parameters.AddWithValue("@SHRINK", If(_shrink, "Y", String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_tmdCode))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_TMD WHERE DTB = @DTB AND TMD_CODE = @TMD_CODE"
                AddKeyParameters(cm, _DTB, criteria.TmdCode)
                cm.ExecuteNonQuery()
            End Using
        End Using
        TMDInfoList.InvalidateCache()
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public TmdCode As String
        Public Sub New(ByVal pTmdCode As String)
            TmdCode = pTmdCode
        End Sub
    End Class

#End Region

End Class

End Namespace
