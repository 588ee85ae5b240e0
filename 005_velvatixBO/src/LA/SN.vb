Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A sequence numbering of a ledger: the next number and the format that makes a reference of
''' it, for example "INV{0:00000}".
''' </summary>
<Serializable()> _
Public Class SN
    Inherits Csla.BusinessBase(Of SN)

#Region " Business Properties "

    Private _DTB As String
    Private _code As String = String.Empty
    Private _ledger As String = String.Empty
    Private _description As String = String.Empty
    Private _format As String = String.Empty
    Private _nextNumber As Integer
    Private _autoReset As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    <DataObjectField(True, False)> _
    Public ReadOnly Property Ledger() As String
        Get
            Return _ledger
        End Get
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _description.Equals(value) Then
                _description = value
                PropertyHasChanged("Description")
            End If
        End Set
    End Property

    Public Property Format() As String
        Get
            Return _format
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _format.Equals(value) Then
                _format = value
                PropertyHasChanged("Format")
            End If
        End Set
    End Property

    Public Property NextNumber() As Integer
        Get
            Return _nextNumber
        End Get
        Set(ByVal value As Integer)
            If _nextNumber <> value Then
                _nextNumber = value
                PropertyHasChanged("NextNumber")
            End If
        End Set
    End Property

    Public Property AutoReset() As Boolean
        Get
            Return _autoReset = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_autoReset = "Y") <> value Then
                If value Then _autoReset = "Y" Else _autoReset = String.Empty
                PropertyHasChanged("AutoReset")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The next reference of a sequence of the current entity, made of its next number by its
    ''' format; the sequence moves on by one and is saved at once, so no two callers get the same
    ''' reference. A number below 1 counts as 1.
    ''' </summary>
    Public Shared Function TakeReference(ByVal code As String, ByVal ledger As String) As String
        If Not KeyDuplicated(code, ledger) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("SN"), code)
        End If
        Dim sequence As SN = GetSN(code, ledger)
        Dim number As Integer = Math.Max(1, sequence._nextNumber)
        Dim reference As String = If(String.IsNullOrEmpty(sequence._format), number.ToString, String.Format(sequence._format, number))
        sequence.NextNumber = number + 1
        sequence.Save()
        Return reference
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _code, _ledger)
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Code")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Code", 10))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "Ledger")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("Ledger", 1))
        ValidationRules.AddRule(AddressOf FormatTakesANumber, "Format")
    End Sub

    ''' <summary>
    ''' The format must make a reference of a number, e.g. "INV{0:00000}"; an empty one gives the
    ''' plain number.
    ''' </summary>
    Private Shared Function FormatTakesANumber(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Try
            Dim probe As String = String.Format(CType(target, SN)._format, 1)
            Return True
        Catch ex As FormatException
            e.Description = String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("Format"))
            Return False
        End Try
    End Function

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
    Public Shared Function BlankSN() As SN
        Dim item As New SN
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewSN(ByVal code As String, ByVal ledger As String) As SN
        If KeyDuplicated(code, ledger) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0}:{1}", code, ledger))
        End If
        Return DataPortal.Create(Of SN)(New Criteria(code, ledger))
    End Function

    Public Shared Function GetSN(ByVal code As String, ByVal ledger As String) As SN
        Return DataPortal.Fetch(Of SN)(New Criteria(code, ledger))
    End Function

    Public Shared Sub DeleteSN(ByVal code As String, ByVal ledger As String)
        DataPortal.Delete(New Criteria(code, ledger))
        SNInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As SN
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("SN")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        SNInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneSN(ByVal code As String, ByVal ledger As String) As SN
        If KeyDuplicated(code, ledger) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), String.Format("{0}:{1}", code, ledger))
        End If
        Dim copy As SN = MyBase.Clone()
        copy.SetKey(New Criteria(code, ledger))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _code = If(criteria.Code, String.Empty).Trim
        _ledger = If(criteria.Ledger, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteSN drop.
    ''' </summary>
    Public Shared Function Exists(ByVal code As String, ByVal ledger As String) As Boolean
        Return SNInfoList.ContainsCode(code, ledger)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal code As String, ByVal ledger As String) As Boolean
        Dim criteria As New Criteria(code, ledger)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_SN WHERE DTB=@DTB AND CODE=@CODE AND LEDGER=@LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_SN WHERE DTB=@DTB AND CODE=@CODE AND LEDGER=@LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))
                cm.Parameters.AddWithValue("@LEDGER", If(criteria.Ledger, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _code = dr.GetString("CODE").Trim
                        _ledger = dr.GetString("LEDGER").Trim
                        _description = dr.GetString("DESCRIPTION").Trim
                        _format = dr.GetString("FORMAT").Trim
                        _nextNumber = dr.GetInt32("NEXT_NUMBER")
                        _autoReset = dr.GetString("AUTO_RESET").Trim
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
                cm.CommandText = "velvatix_SN_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CODE", _code.Trim)
                cm.Parameters.AddWithValue("@LEDGER", _ledger.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTION", _description.Trim)
                cm.Parameters.AddWithValue("@FORMAT", _format.Trim)
                cm.Parameters.AddWithValue("@NEXT_NUMBER", _nextNumber)
                cm.Parameters.AddWithValue("@AUTO_RESET", _autoReset)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_code, _ledger))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_SN WHERE DTB=@DTB AND CODE=@CODE AND LEDGER=@LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@CODE", If(criteria.Code, String.Empty))
                cm.Parameters.AddWithValue("@LEDGER", If(criteria.Ledger, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public Code As String
        Public Ledger As String
        Public Sub New(ByVal code As String, ByVal ledger As String)
            Me.Code = code
            Me.Ledger = ledger
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one SN row, an item of SNInfoList.
''' </summary>
<Serializable()> _
Public Class SNInfo
    Inherits ReadOnlyBase(Of SNInfo)
    Implements IInfo

    Private _code As String = String.Empty
    Private _ledger As String = String.Empty
    Private _description As String = String.Empty
    Private _format As String = String.Empty
    Private _nextNumber As Integer
    Private _autoReset As String = String.Empty

    Public ReadOnly Property Ledger() As String
        Get
            Return _ledger
        End Get
    End Property

    Public ReadOnly Property Format() As String
        Get
            Return _format
        End Get
    End Property

    Public ReadOnly Property NextNumber() As Integer
        Get
            Return _nextNumber
        End Get
    End Property

    Public ReadOnly Property AutoReset() As Boolean
        Get
            Return _autoReset = "Y"
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _description
        End Get
    End Property

    ''' <summary>
    ''' The highest transaction reference the current ledger holds for a journal type, empty when
    ''' it holds none.
    ''' </summary>
    Public Shared Function DetectLedgerLatestRef(ByVal jrnalType As String) As String
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT MAX(TREFERENCE) FROM velvatix_LA_LEDGER WHERE DTB=@DTB AND LDG=@LDG AND JRNAL_TYPE=@JRNAL_TYPE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@LDG", Context.velvatixContext.CurrentLDG)
                cm.Parameters.AddWithValue("@JRNAL_TYPE", If(jrnalType, String.Empty).Trim)
                Return StrUtilities.DNz(cm.ExecuteScalar(), String.Empty).Trim
            End Using
        End Using
    End Function

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        SNInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _code, _ledger)
    End Function

    Friend Shared Function GetSNInfo(ByVal dr As SafeDataReader) As SNInfo
        Return New SNInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptySNInfo() As SNInfo
        Return New SNInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _code = dr.GetString("CODE").Trim
        _ledger = dr.GetString("LEDGER").Trim
        _description = dr.GetString("DESCRIPTION").Trim
        _format = dr.GetString("FORMAT").Trim
        _nextNumber = dr.GetInt32("NEXT_NUMBER")
        _autoReset = dr.GetString("AUTO_RESET").Trim
    End Sub
End Class

End Namespace
