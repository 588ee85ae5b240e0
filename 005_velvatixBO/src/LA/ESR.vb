Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The extended description of one journal line: six free texts kept for the account,
''' reference, journal number and line of the ledger.
''' </summary>
<Serializable()> _
Public Class ESR
    Inherits Csla.BusinessBase(Of ESR)

#Region " Business Properties "

    Private _DTB As String
    Private _accntCode As String = String.Empty
    Private _treference As String = String.Empty
    Private _jrnalNo As Integer
    Private _jrnalLine As Integer
    Private _ledger As String = String.Empty
    Private _extDescriptn1 As String = String.Empty
    Private _extDescriptn2 As String = String.Empty
    Private _extDescriptn3 As String = String.Empty
    Private _extDescriptn4 As String = String.Empty
    Private _extDescriptn5 As String = String.Empty
    Private _extDescriptn6 As String = String.Empty
    Private _sddCode As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property Treference() As String
        Get
            Return _treference
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property JrnalNo() As Integer
        Get
            Return _jrnalNo
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property JrnalLine() As Integer
        Get
            Return _jrnalLine
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property Ledger() As String
        Get
            Return _ledger
        End Get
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

    Public Property SddCode() As String
        Get
            Return _sddCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _sddCode.Equals(value) Then
                _sddCode = value
                PropertyHasChanged("SddCode")
            End If
        End Set
    End Property

    ''' <summary>True while none of the six descriptions holds text.</summary>
    Public ReadOnly Property IsEmpty() As Boolean
        Get
            Return String.Concat(_extDescriptn1, _extDescriptn2, _extDescriptn3, _extDescriptn4, _extDescriptn5, _extDescriptn6).Trim.Length = 0
        End Get
    End Property

    ''' <summary>
    ''' Ties the description to the template whose captions its six texts follow.
    ''' </summary>
    Public Sub AssignSDDInfo(ByVal template As SDDInfo)
        Dim code As String = If(template Is Nothing, String.Empty, template.Code)
        If Not _sddCode.Equals(code) Then
            _sddCode = code
            PropertyHasChanged("SddCode")
        End If
    End Sub

    ''' <summary>
    ''' Deletes the descriptions of the current entity that hold no text and gives their number.
    ''' </summary>
    Public Shared Function ClearDown() As Integer
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_ESR WHERE DTB=@DTB AND COALESCE(EXT_DESCRIPTN1, '')='' AND COALESCE(EXT_DESCRIPTN2, '')='' AND COALESCE(EXT_DESCRIPTN3, '')='' AND COALESCE(EXT_DESCRIPTN4, '')='' AND COALESCE(EXT_DESCRIPTN5, '')='' AND COALESCE(EXT_DESCRIPTN6, '')=''</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                ClearDown = cm.ExecuteNonQuery()
            End Using
        End Using
        ESRInfoList.InvalidateCache()
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}:{2}:{3}:{4}", _accntCode, _treference, _jrnalNo, _jrnalLine, _ledger)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "AccntCode")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("AccntCode", 15))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Treference")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Treference", 30))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Ledger")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ledger", 1))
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
    Public Shared Function BlankESR() As ESR
        Dim item As New ESR
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewESR(ByVal accntCode As String, ByVal treference As String, ByVal jrnalNo As Integer, ByVal jrnalLine As Integer, Optional ByVal ledger As String = "") As ESR
        If KeyDuplicated(accntCode, treference, jrnalNo, jrnalLine, ledger) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0}:{1}:{2}:{3}:{4}", accntCode, treference, jrnalNo, jrnalLine, ledger))
        End If
        Return DataPortal.Create(Of ESR)(New Criteria(accntCode, treference, jrnalNo, jrnalLine, ledger))
    End Function

    Public Shared Function GetESR(ByVal accntCode As String, ByVal treference As String, ByVal jrnalNo As Integer, ByVal jrnalLine As Integer, Optional ByVal ledger As String = "") As ESR
        Return DataPortal.Fetch(Of ESR)(New Criteria(accntCode, treference, jrnalNo, jrnalLine, ledger))
    End Function

    Public Shared Sub DeleteESR(ByVal accntCode As String, ByVal treference As String, ByVal jrnalNo As Integer, ByVal jrnalLine As Integer, Optional ByVal ledger As String = "")
        DataPortal.Delete(New Criteria(accntCode, treference, jrnalNo, jrnalLine, ledger))
        ESRInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As ESR
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("ESR")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        ESRInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneESR(ByVal accntCode As String, ByVal treference As String, ByVal jrnalNo As Integer, ByVal jrnalLine As Integer, Optional ByVal ledger As String = "") As ESR
        If KeyDuplicated(accntCode, treference, jrnalNo, jrnalLine, ledger) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0}:{1}:{2}:{3}:{4}", accntCode, treference, jrnalNo, jrnalLine, ledger))
        End If
        Dim copy As ESR = MyBase.Clone()
        copy.SetKey(New Criteria(accntCode, treference, jrnalNo, jrnalLine, ledger))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _accntCode = If(criteria.AccntCode, String.Empty).Trim
        _treference = If(criteria.Treference, String.Empty).Trim
        _jrnalNo = criteria.JrnalNo
        _jrnalLine = criteria.JrnalLine
        _ledger = If(criteria.Ledger, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Whether the line has an extended description; an empty ledger is the current one, an empty
    ''' entity the current one.
    ''' </summary>
    Public Shared Function Exists(ByVal accntCode As String, ByVal treference As String, ByVal jrnalNo As Integer, ByVal jrnalLine As Integer, Optional ByVal ledger As String = "", Optional ByVal entity As String = "") As Boolean
        Return KeyDuplicated(accntCode, treference, jrnalNo, jrnalLine, ledger, entity)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal accntCode As String, ByVal treference As String, ByVal jrnalNo As Integer, ByVal jrnalLine As Integer, Optional ByVal ledger As String = "", Optional ByVal entity As String = "") As Boolean
        Dim criteria As New Criteria(accntCode, treference, jrnalNo, jrnalLine, ledger)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_ESR WHERE DTB=@DTB AND ACCNT_CODE=@ACCNT_CODE AND TREFERENCE=@TREFERENCE AND JRNAL_NO=@JRNAL_NO AND JRNAL_LINE=@JRNAL_LINE AND LEDGER=@LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", StrUtilities.Nz(entity, Context.velvatixContext.CurrentBECode))
                cm.Parameters.AddWithValue("@ACCNT_CODE", If(criteria.AccntCode, String.Empty))
                cm.Parameters.AddWithValue("@TREFERENCE", If(criteria.Treference, String.Empty))
                cm.Parameters.AddWithValue("@JRNAL_NO", criteria.JrnalNo)
                cm.Parameters.AddWithValue("@JRNAL_LINE", criteria.JrnalLine)
                cm.Parameters.AddWithValue("@LEDGER", If(criteria.Ledger, String.Empty))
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_ESR WHERE DTB=@DTB AND ACCNT_CODE=@ACCNT_CODE AND TREFERENCE=@TREFERENCE AND JRNAL_NO=@JRNAL_NO AND JRNAL_LINE=@JRNAL_LINE AND LEDGER=@LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ACCNT_CODE", If(criteria.AccntCode, String.Empty))
                cm.Parameters.AddWithValue("@TREFERENCE", If(criteria.Treference, String.Empty))
                cm.Parameters.AddWithValue("@JRNAL_NO", criteria.JrnalNo)
                cm.Parameters.AddWithValue("@JRNAL_LINE", criteria.JrnalLine)
                cm.Parameters.AddWithValue("@LEDGER", If(criteria.Ledger, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _accntCode = dr.GetString("ACCNT_CODE").Trim
                        _treference = dr.GetString("TREFERENCE").Trim
                        _jrnalNo = dr.GetInt32("JRNAL_NO")
                        _jrnalLine = dr.GetInt32("JRNAL_LINE")
                        _ledger = dr.GetString("LEDGER").Trim
                        _extDescriptn1 = dr.GetString("EXT_DESCRIPTN1").Trim
                        _extDescriptn2 = dr.GetString("EXT_DESCRIPTN2").Trim
                        _extDescriptn3 = dr.GetString("EXT_DESCRIPTN3").Trim
                        _extDescriptn4 = dr.GetString("EXT_DESCRIPTN4").Trim
                        _extDescriptn5 = dr.GetString("EXT_DESCRIPTN5").Trim
                        _extDescriptn6 = dr.GetString("EXT_DESCRIPTN6").Trim
                        _sddCode = dr.GetString("SDD_CODE").Trim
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
                cm.CommandText = "velvatix_ESR_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ACCNT_CODE", _accntCode.Trim)
                cm.Parameters.AddWithValue("@TREFERENCE", _treference.Trim)
                cm.Parameters.AddWithValue("@JRNAL_NO", _jrnalNo)
                cm.Parameters.AddWithValue("@JRNAL_LINE", _jrnalLine)
                cm.Parameters.AddWithValue("@LEDGER", _ledger.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN1", _extDescriptn1.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN2", _extDescriptn2.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN3", _extDescriptn3.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN4", _extDescriptn4.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN5", _extDescriptn5.Trim)
                cm.Parameters.AddWithValue("@EXT_DESCRIPTN6", _extDescriptn6.Trim)
                cm.Parameters.AddWithValue("@SDD_CODE", _sddCode.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_accntCode, _treference, _jrnalNo, _jrnalLine, _ledger))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_ESR WHERE DTB=@DTB AND ACCNT_CODE=@ACCNT_CODE AND TREFERENCE=@TREFERENCE AND JRNAL_NO=@JRNAL_NO AND JRNAL_LINE=@JRNAL_LINE AND LEDGER=@LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@ACCNT_CODE", If(criteria.AccntCode, String.Empty))
                cm.Parameters.AddWithValue("@TREFERENCE", If(criteria.Treference, String.Empty))
                cm.Parameters.AddWithValue("@JRNAL_NO", criteria.JrnalNo)
                cm.Parameters.AddWithValue("@JRNAL_LINE", criteria.JrnalLine)
                cm.Parameters.AddWithValue("@LEDGER", If(criteria.Ledger, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public AccntCode As String
        Public Treference As String
        Public JrnalNo As Integer
        Public JrnalLine As Integer
        Public Ledger As String
        Public Sub New(ByVal accntCode As String, ByVal treference As String, ByVal jrnalNo As Integer, ByVal jrnalLine As Integer, ByVal ledger As String)
            Me.AccntCode = accntCode
            Me.Treference = treference
            Me.JrnalNo = jrnalNo
            Me.JrnalLine = jrnalLine
            Me.Ledger = StrUtilities.Nz(ledger, Context.velvatixContext.CurrentLDG)
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one ESR row, an item of ESRInfoList.
''' </summary>
<Serializable()> _
Public Class ESRInfo
    Inherits ReadOnlyBase(Of ESRInfo)
    Implements IInfo

    Private _accntCode As String = String.Empty
    Private _treference As String = String.Empty
    Private _jrnalNo As Integer
    Private _jrnalLine As Integer
    Private _ledger As String = String.Empty
    Private _extDescriptn1 As String = String.Empty
    Private _extDescriptn2 As String = String.Empty
    Private _extDescriptn3 As String = String.Empty
    Private _extDescriptn4 As String = String.Empty
    Private _extDescriptn5 As String = String.Empty
    Private _extDescriptn6 As String = String.Empty
    Private _sddCode As String = String.Empty

    Public ReadOnly Property AccntCode() As String
        Get
            Return _accntCode
        End Get
    End Property

    Public ReadOnly Property Treference() As String
        Get
            Return _treference
        End Get
    End Property

    Public ReadOnly Property JrnalNo() As Integer
        Get
            Return _jrnalNo
        End Get
    End Property

    Public ReadOnly Property JrnalLine() As Integer
        Get
            Return _jrnalLine
        End Get
    End Property

    Public ReadOnly Property Ledger() As String
        Get
            Return _ledger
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

    Public ReadOnly Property SddCode() As String
        Get
            Return _sddCode
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _extDescriptn1
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        ESRInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}:{2}:{3}:{4}", _accntCode, _treference, _jrnalNo, _jrnalLine, _ledger)
    End Function

    Friend Shared Function GetESRInfo(ByVal dr As SafeDataReader) As ESRInfo
        Return New ESRInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyESRInfo() As ESRInfo
        Return New ESRInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _accntCode = dr.GetString("ACCNT_CODE").Trim
        _treference = dr.GetString("TREFERENCE").Trim
        _jrnalNo = dr.GetInt32("JRNAL_NO")
        _jrnalLine = dr.GetInt32("JRNAL_LINE")
        _ledger = dr.GetString("LEDGER").Trim
        _extDescriptn1 = dr.GetString("EXT_DESCRIPTN1").Trim
        _extDescriptn2 = dr.GetString("EXT_DESCRIPTN2").Trim
        _extDescriptn3 = dr.GetString("EXT_DESCRIPTN3").Trim
        _extDescriptn4 = dr.GetString("EXT_DESCRIPTN4").Trim
        _extDescriptn5 = dr.GetString("EXT_DESCRIPTN5").Trim
        _extDescriptn6 = dr.GetString("EXT_DESCRIPTN6").Trim
        _sddCode = dr.GetString("SDD_CODE").Trim
    End Sub
End Class

End Namespace
