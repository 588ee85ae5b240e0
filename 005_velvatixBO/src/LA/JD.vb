Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A journal definition (journal type): which analysis (T0 to T9) its lines ask for, whether
''' conversion, due dates and assets are entered, its preset, numbering, layout and reversal.
''' </summary>
<Serializable()> _
Public Class JD
    Inherits Csla.BusinessBase(Of JD)

#Region " Business Properties "

    Private _DTB As String
    Private _journalType As String = String.Empty
    Private _journalName As String = String.Empty
    Private _journalPresetCode As String = String.Empty
    Private _t0 As String = String.Empty
    Private _t1 As String = String.Empty
    Private _t2 As String = String.Empty
    Private _t3 As String = String.Empty
    Private _t4 As String = String.Empty
    Private _t5 As String = String.Empty
    Private _t6 As String = String.Empty
    Private _t7 As String = String.Empty
    Private _t8 As String = String.Empty
    Private _t9 As String = String.Empty
    Private _descriptionPerLine As String = String.Empty
    Private _sequenceCode As String = String.Empty
    Private _trefSequence As String = String.Empty
    Private _conversion As String = String.Empty
    Private _dueDateEntry As String = String.Empty
    Private _assetEntry As String = String.Empty
    Private _uniqueReference As String = String.Empty
    Private _autoReverse As String = String.Empty
    Private _createWithoutPause As String = String.Empty
    Private _suppressJournalEntry As String = String.Empty
    Private _suppressJournalImport As String = String.Empty
    Private _suppressAccountAllocation As String = String.Empty
    Private _dag As String = String.Empty
    Private _reportDefinition As String = String.Empty
    Private _extendedDescTemplate As String = String.Empty
    Private _extDesc0Name As String = String.Empty
    Private _extDate0Name As String = String.Empty
    Private _memoAmtName As String = String.Empty
    Private _convCodeName As String = String.Empty
    Private _convRateName As String = String.Empty
    Private _dueDateName As String = String.Empty
    Private _otherAmtName As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property JournalType() As String
        Get
            Return _journalType
        End Get
    End Property

    Public Property JournalName() As String
        Get
            Return _journalName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _journalName.Equals(value) Then
                _journalName = value
                PropertyHasChanged("JournalName")
            End If
        End Set
    End Property

    Public Property JournalPresetCode() As String
        Get
            Return _journalPresetCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _journalPresetCode.Equals(value) Then
                _journalPresetCode = value
                PropertyHasChanged("JournalPresetCode")
            End If
        End Set
    End Property

    Public Property T0() As String
        Get
            Return _t0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _t0.Equals(value) Then
                _t0 = value
                PropertyHasChanged("T0")
            End If
        End Set
    End Property

    Public Property T1() As String
        Get
            Return _t1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _t1.Equals(value) Then
                _t1 = value
                PropertyHasChanged("T1")
            End If
        End Set
    End Property

    Public Property T2() As String
        Get
            Return _t2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _t2.Equals(value) Then
                _t2 = value
                PropertyHasChanged("T2")
            End If
        End Set
    End Property

    Public Property T3() As String
        Get
            Return _t3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _t3.Equals(value) Then
                _t3 = value
                PropertyHasChanged("T3")
            End If
        End Set
    End Property

    Public Property T4() As String
        Get
            Return _t4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _t4.Equals(value) Then
                _t4 = value
                PropertyHasChanged("T4")
            End If
        End Set
    End Property

    Public Property T5() As String
        Get
            Return _t5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _t5.Equals(value) Then
                _t5 = value
                PropertyHasChanged("T5")
            End If
        End Set
    End Property

    Public Property T6() As String
        Get
            Return _t6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _t6.Equals(value) Then
                _t6 = value
                PropertyHasChanged("T6")
            End If
        End Set
    End Property

    Public Property T7() As String
        Get
            Return _t7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _t7.Equals(value) Then
                _t7 = value
                PropertyHasChanged("T7")
            End If
        End Set
    End Property

    Public Property T8() As String
        Get
            Return _t8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _t8.Equals(value) Then
                _t8 = value
                PropertyHasChanged("T8")
            End If
        End Set
    End Property

    Public Property T9() As String
        Get
            Return _t9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _t9.Equals(value) Then
                _t9 = value
                PropertyHasChanged("T9")
            End If
        End Set
    End Property

    Public Property DescriptionPerLine() As String
        Get
            Return _descriptionPerLine
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _descriptionPerLine.Equals(value) Then
                _descriptionPerLine = value
                PropertyHasChanged("DescriptionPerLine")
            End If
        End Set
    End Property

    Public Property SequenceCode() As String
        Get
            Return _sequenceCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _sequenceCode.Equals(value) Then
                _sequenceCode = value
                PropertyHasChanged("SequenceCode")
            End If
        End Set
    End Property

    Public Property TrefSequence() As String
        Get
            Return _trefSequence
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _trefSequence.Equals(value) Then
                _trefSequence = value
                PropertyHasChanged("TrefSequence")
            End If
        End Set
    End Property

    Public Property Conversion() As Boolean
        Get
            Return _conversion = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_conversion = "Y") <> value Then
                If value Then _conversion = "Y" Else _conversion = String.Empty
                PropertyHasChanged("Conversion")
            End If
        End Set
    End Property

    Public Property DueDateEntry() As Boolean
        Get
            Return _dueDateEntry = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_dueDateEntry = "Y") <> value Then
                If value Then _dueDateEntry = "Y" Else _dueDateEntry = String.Empty
                PropertyHasChanged("DueDateEntry")
            End If
        End Set
    End Property

    Public Property AssetEntry() As Boolean
        Get
            Return _assetEntry = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_assetEntry = "Y") <> value Then
                If value Then _assetEntry = "Y" Else _assetEntry = String.Empty
                PropertyHasChanged("AssetEntry")
            End If
        End Set
    End Property

    Public Property UniqueReference() As Boolean
        Get
            Return _uniqueReference = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_uniqueReference = "Y") <> value Then
                If value Then _uniqueReference = "Y" Else _uniqueReference = String.Empty
                PropertyHasChanged("UniqueReference")
            End If
        End Set
    End Property

    Public Property AutoReverse() As Boolean
        Get
            Return _autoReverse = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_autoReverse = "Y") <> value Then
                If value Then _autoReverse = "Y" Else _autoReverse = String.Empty
                PropertyHasChanged("AutoReverse")
            End If
        End Set
    End Property

    Public Property CreateWithoutPause() As Boolean
        Get
            Return _createWithoutPause = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_createWithoutPause = "Y") <> value Then
                If value Then _createWithoutPause = "Y" Else _createWithoutPause = String.Empty
                PropertyHasChanged("CreateWithoutPause")
            End If
        End Set
    End Property

    Public Property SuppressJournalEntry() As Boolean
        Get
            Return _suppressJournalEntry = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_suppressJournalEntry = "Y") <> value Then
                If value Then _suppressJournalEntry = "Y" Else _suppressJournalEntry = String.Empty
                PropertyHasChanged("SuppressJournalEntry")
            End If
        End Set
    End Property

    Public Property SuppressJournalImport() As Boolean
        Get
            Return _suppressJournalImport = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_suppressJournalImport = "Y") <> value Then
                If value Then _suppressJournalImport = "Y" Else _suppressJournalImport = String.Empty
                PropertyHasChanged("SuppressJournalImport")
            End If
        End Set
    End Property

    Public Property SuppressAccountAllocation() As Boolean
        Get
            Return _suppressAccountAllocation = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_suppressAccountAllocation = "Y") <> value Then
                If value Then _suppressAccountAllocation = "Y" Else _suppressAccountAllocation = String.Empty
                PropertyHasChanged("SuppressAccountAllocation")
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

    Public Property ReportDefinition() As String
        Get
            Return _reportDefinition
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reportDefinition.Equals(value) Then
                _reportDefinition = value
                PropertyHasChanged("ReportDefinition")
            End If
        End Set
    End Property

    Public Property ExtendedDescTemplate() As String
        Get
            Return _extendedDescTemplate
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extendedDescTemplate.Equals(value) Then
                _extendedDescTemplate = value
                PropertyHasChanged("ExtendedDescTemplate")
            End If
        End Set
    End Property

    Public Property ExtDesc0Name() As String
        Get
            Return _extDesc0Name
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDesc0Name.Equals(value) Then
                _extDesc0Name = value
                PropertyHasChanged("ExtDesc0Name")
            End If
        End Set
    End Property

    Public Property ExtDate0Name() As String
        Get
            Return _extDate0Name
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _extDate0Name.Equals(value) Then
                _extDate0Name = value
                PropertyHasChanged("ExtDate0Name")
            End If
        End Set
    End Property

    Public Property MemoAmtName() As String
        Get
            Return _memoAmtName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _memoAmtName.Equals(value) Then
                _memoAmtName = value
                PropertyHasChanged("MemoAmtName")
            End If
        End Set
    End Property

    Public Property ConvCodeName() As String
        Get
            Return _convCodeName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convCodeName.Equals(value) Then
                _convCodeName = value
                PropertyHasChanged("ConvCodeName")
            End If
        End Set
    End Property

    Public Property ConvRateName() As String
        Get
            Return _convRateName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convRateName.Equals(value) Then
                _convRateName = value
                PropertyHasChanged("ConvRateName")
            End If
        End Set
    End Property

    Public Property DueDateName() As String
        Get
            Return _dueDateName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _dueDateName.Equals(value) Then
                _dueDateName = value
                PropertyHasChanged("DueDateName")
            End If
        End Set
    End Property

    Public Property OtherAmtName() As String
        Get
            Return _otherAmtName
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _otherAmtName.Equals(value) Then
                _otherAmtName = value
                PropertyHasChanged("OtherAmtName")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _journalType
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "JournalType")
        ValidationRules.AddRule(AddressOf CommonRules.StringMaxLength, New CommonRules.MaxLengthRuleArgs("JournalType", 5))
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "JournalName")
        ' Each of T0 to T9 is Y when journals of this type ask for that analysis, empty or N when not.
        For i As Integer = 0 To 9
            ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("T" & i, "^[YN]?$"))
        Next
        ValidationRules.AddRule(AddressOf SDDInfoList.ContainsCode, "ExtendedDescTemplate")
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
    Public Shared Function BlankJD() As JD
        Dim item As New JD
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewJD(ByVal journalType As String) As JD
        If KeyDuplicated(journalType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), journalType)
        End If
        Return DataPortal.Create(Of JD)(New Criteria(journalType))
    End Function

    Public Shared Function GetJD(ByVal journalType As String) As JD
        Return DataPortal.Fetch(Of JD)(New Criteria(journalType))
    End Function

    Public Shared Sub DeleteJD(ByVal journalType As String)
        DataPortal.Delete(New Criteria(journalType))
        JDInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As JD
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("JD")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
        JDInfoList.InvalidateCache()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneJD(ByVal journalType As String) As JD
        If KeyDuplicated(journalType) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), journalType)
        End If
        Dim copy As JD = MyBase.Clone()
        copy.SetKey(New Criteria(journalType))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _journalType = If(criteria.JournalType, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' Answers from the cached list, which Save and DeleteJD drop.
    ''' </summary>
    Public Shared Function Exists(ByVal journalType As String) As Boolean
        Return JDInfoList.ContainsCode(journalType)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal journalType As String) As Boolean
        Dim criteria As New Criteria(journalType)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_JD WHERE DTB=@DTB AND JOURNAL_TYPE=@JOURNAL_TYPE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@JOURNAL_TYPE", If(criteria.JournalType, String.Empty))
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_JD WHERE DTB=@DTB AND JOURNAL_TYPE=@JOURNAL_TYPE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@JOURNAL_TYPE", If(criteria.JournalType, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _journalType = dr.GetString("JOURNAL_TYPE").Trim
                        _journalName = dr.GetString("JOURNAL_NAME").Trim
                        _journalPresetCode = dr.GetString("JOURNAL_PRESET_CODE").Trim
                        _t0 = dr.GetString("T0").Trim
                        _t1 = dr.GetString("T1").Trim
                        _t2 = dr.GetString("T2").Trim
                        _t3 = dr.GetString("T3").Trim
                        _t4 = dr.GetString("T4").Trim
                        _t5 = dr.GetString("T5").Trim
                        _t6 = dr.GetString("T6").Trim
                        _t7 = dr.GetString("T7").Trim
                        _t8 = dr.GetString("T8").Trim
                        _t9 = dr.GetString("T9").Trim
                        _descriptionPerLine = dr.GetString("DESCRIPTION_PER_LINE").Trim
                        _sequenceCode = dr.GetString("SEQUENCE_CODE").Trim
                        _trefSequence = dr.GetString("TREF_SEQUENCE").Trim
                        _conversion = dr.GetString("CONVERSION").Trim
                        _dueDateEntry = dr.GetString("DUE_DATE_ENTRY").Trim
                        _assetEntry = dr.GetString("ASSET_ENTRY").Trim
                        _uniqueReference = dr.GetString("UNIQUE_REFERENCE").Trim
                        _autoReverse = dr.GetString("AUTO_REVERSE").Trim
                        _createWithoutPause = dr.GetString("CREATE_WITHOUT_PAUSE").Trim
                        _suppressJournalEntry = dr.GetString("SUPPRESS_JOURNAL_ENTRY").Trim
                        _suppressJournalImport = dr.GetString("SUPPRESS_JOURNAL_IMPORT").Trim
                        _suppressAccountAllocation = dr.GetString("SUPPRESS_ACCOUNT_ALLOCATION").Trim
                        _dag = dr.GetString("DAG").Trim
                        _reportDefinition = dr.GetString("REPORT_DEFINITION").Trim
                        _extendedDescTemplate = dr.GetString("EXTENDED_DESC_TEMPLATE").Trim
                        _extDesc0Name = dr.GetString("EXT_DESC0_NAME").Trim
                        _extDate0Name = dr.GetString("EXT_DATE0_NAME").Trim
                        _memoAmtName = dr.GetString("MEMO_AMT_NAME").Trim
                        _convCodeName = dr.GetString("CONV_CODE_NAME").Trim
                        _convRateName = dr.GetString("CONV_RATE_NAME").Trim
                        _dueDateName = dr.GetString("DUE_DATE_NAME").Trim
                        _otherAmtName = dr.GetString("OTHER_AMT_NAME").Trim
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
                cm.CommandText = "velvatix_JD_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@JOURNAL_TYPE", _journalType.Trim)
                cm.Parameters.AddWithValue("@JOURNAL_NAME", _journalName.Trim)
                cm.Parameters.AddWithValue("@JOURNAL_PRESET_CODE", _journalPresetCode.Trim)
                cm.Parameters.AddWithValue("@T0", _t0.Trim)
                cm.Parameters.AddWithValue("@T1", _t1.Trim)
                cm.Parameters.AddWithValue("@T2", _t2.Trim)
                cm.Parameters.AddWithValue("@T3", _t3.Trim)
                cm.Parameters.AddWithValue("@T4", _t4.Trim)
                cm.Parameters.AddWithValue("@T5", _t5.Trim)
                cm.Parameters.AddWithValue("@T6", _t6.Trim)
                cm.Parameters.AddWithValue("@T7", _t7.Trim)
                cm.Parameters.AddWithValue("@T8", _t8.Trim)
                cm.Parameters.AddWithValue("@T9", _t9.Trim)
                cm.Parameters.AddWithValue("@DESCRIPTION_PER_LINE", _descriptionPerLine.Trim)
                cm.Parameters.AddWithValue("@SEQUENCE_CODE", _sequenceCode.Trim)
                cm.Parameters.AddWithValue("@TREF_SEQUENCE", _trefSequence.Trim)
                cm.Parameters.AddWithValue("@CONVERSION", _conversion)
                cm.Parameters.AddWithValue("@DUE_DATE_ENTRY", _dueDateEntry)
                cm.Parameters.AddWithValue("@ASSET_ENTRY", _assetEntry)
                cm.Parameters.AddWithValue("@UNIQUE_REFERENCE", _uniqueReference)
                cm.Parameters.AddWithValue("@AUTO_REVERSE", _autoReverse)
                cm.Parameters.AddWithValue("@CREATE_WITHOUT_PAUSE", _createWithoutPause)
                cm.Parameters.AddWithValue("@SUPPRESS_JOURNAL_ENTRY", _suppressJournalEntry)
                cm.Parameters.AddWithValue("@SUPPRESS_JOURNAL_IMPORT", _suppressJournalImport)
                cm.Parameters.AddWithValue("@SUPPRESS_ACCOUNT_ALLOCATION", _suppressAccountAllocation)
                cm.Parameters.AddWithValue("@DAG", _dag.Trim)
                cm.Parameters.AddWithValue("@REPORT_DEFINITION", _reportDefinition.Trim)
                cm.Parameters.AddWithValue("@EXTENDED_DESC_TEMPLATE", _extendedDescTemplate.Trim)
                cm.Parameters.AddWithValue("@EXT_DESC0_NAME", _extDesc0Name.Trim)
                cm.Parameters.AddWithValue("@EXT_DATE0_NAME", _extDate0Name.Trim)
                cm.Parameters.AddWithValue("@MEMO_AMT_NAME", _memoAmtName.Trim)
                cm.Parameters.AddWithValue("@CONV_CODE_NAME", _convCodeName.Trim)
                cm.Parameters.AddWithValue("@CONV_RATE_NAME", _convRateName.Trim)
                cm.Parameters.AddWithValue("@DUE_DATE_NAME", _dueDateName.Trim)
                cm.Parameters.AddWithValue("@OTHER_AMT_NAME", _otherAmtName.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_journalType))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_JD WHERE DTB=@DTB AND JOURNAL_TYPE=@JOURNAL_TYPE</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@JOURNAL_TYPE", If(criteria.JournalType, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public JournalType As String
        Public Sub New(ByVal journalType As String)
            Me.JournalType = journalType
        End Sub
    End Class

#End Region

End Class

''' <summary>
''' Read-only copy of one JD row, an item of JDInfoList.
''' </summary>
<Serializable()> _
Public Class JDInfo
    Inherits ReadOnlyBase(Of JDInfo)
    Implements IInfo

    ''' <summary>
    ''' Whether lines of this journal type ask for an analysis, named "T0" to "T9".
    ''' </summary>
    Public Function NeedT(ByVal tCode As String) As Boolean
        Return CStr(CallByName(Me, tCode.Trim.ToUpper, CallType.Get)).Trim.ToUpper = "Y"
    End Function

    ''' <summary>A journal of this type is reversed in the next period once posted.</summary>
    Public ReadOnly Property ReverseInNextPeriod() As Boolean
        Get
            Return AutoReverse
        End Get
    End Property

    Private _journalType As String = String.Empty
    Private _journalName As String = String.Empty
    Private _journalPresetCode As String = String.Empty
    Private _t0 As String = String.Empty
    Private _t1 As String = String.Empty
    Private _t2 As String = String.Empty
    Private _t3 As String = String.Empty
    Private _t4 As String = String.Empty
    Private _t5 As String = String.Empty
    Private _t6 As String = String.Empty
    Private _t7 As String = String.Empty
    Private _t8 As String = String.Empty
    Private _t9 As String = String.Empty
    Private _descriptionPerLine As String = String.Empty
    Private _sequenceCode As String = String.Empty
    Private _trefSequence As String = String.Empty
    Private _conversion As String = String.Empty
    Private _dueDateEntry As String = String.Empty
    Private _assetEntry As String = String.Empty
    Private _uniqueReference As String = String.Empty
    Private _autoReverse As String = String.Empty
    Private _createWithoutPause As String = String.Empty
    Private _suppressJournalEntry As String = String.Empty
    Private _suppressJournalImport As String = String.Empty
    Private _suppressAccountAllocation As String = String.Empty
    Private _dag As String = String.Empty
    Private _reportDefinition As String = String.Empty
    Private _extendedDescTemplate As String = String.Empty
    Private _extDesc0Name As String = String.Empty
    Private _extDate0Name As String = String.Empty
    Private _memoAmtName As String = String.Empty
    Private _convCodeName As String = String.Empty
    Private _convRateName As String = String.Empty
    Private _dueDateName As String = String.Empty
    Private _otherAmtName As String = String.Empty

    Public ReadOnly Property JournalType() As String
        Get
            Return _journalType
        End Get
    End Property

    Public ReadOnly Property JournalName() As String
        Get
            Return _journalName
        End Get
    End Property

    Public ReadOnly Property JournalPresetCode() As String
        Get
            Return _journalPresetCode
        End Get
    End Property

    Public ReadOnly Property T0() As String
        Get
            Return _t0
        End Get
    End Property

    Public ReadOnly Property T1() As String
        Get
            Return _t1
        End Get
    End Property

    Public ReadOnly Property T2() As String
        Get
            Return _t2
        End Get
    End Property

    Public ReadOnly Property T3() As String
        Get
            Return _t3
        End Get
    End Property

    Public ReadOnly Property T4() As String
        Get
            Return _t4
        End Get
    End Property

    Public ReadOnly Property T5() As String
        Get
            Return _t5
        End Get
    End Property

    Public ReadOnly Property T6() As String
        Get
            Return _t6
        End Get
    End Property

    Public ReadOnly Property T7() As String
        Get
            Return _t7
        End Get
    End Property

    Public ReadOnly Property T8() As String
        Get
            Return _t8
        End Get
    End Property

    Public ReadOnly Property T9() As String
        Get
            Return _t9
        End Get
    End Property

    Public ReadOnly Property DescriptionPerLine() As String
        Get
            Return _descriptionPerLine
        End Get
    End Property

    Public ReadOnly Property SequenceCode() As String
        Get
            Return _sequenceCode
        End Get
    End Property

    Public ReadOnly Property TrefSequence() As String
        Get
            Return _trefSequence
        End Get
    End Property

    Public ReadOnly Property Conversion() As Boolean
        Get
            Return _conversion = "Y"
        End Get
    End Property

    Public ReadOnly Property DueDateEntry() As Boolean
        Get
            Return _dueDateEntry = "Y"
        End Get
    End Property

    Public ReadOnly Property AssetEntry() As Boolean
        Get
            Return _assetEntry = "Y"
        End Get
    End Property

    Public ReadOnly Property UniqueReference() As Boolean
        Get
            Return _uniqueReference = "Y"
        End Get
    End Property

    Public ReadOnly Property AutoReverse() As Boolean
        Get
            Return _autoReverse = "Y"
        End Get
    End Property

    Public ReadOnly Property CreateWithoutPause() As Boolean
        Get
            Return _createWithoutPause = "Y"
        End Get
    End Property

    Public ReadOnly Property SuppressJournalEntry() As Boolean
        Get
            Return _suppressJournalEntry = "Y"
        End Get
    End Property

    Public ReadOnly Property SuppressJournalImport() As Boolean
        Get
            Return _suppressJournalImport = "Y"
        End Get
    End Property

    Public ReadOnly Property SuppressAccountAllocation() As Boolean
        Get
            Return _suppressAccountAllocation = "Y"
        End Get
    End Property

    Public ReadOnly Property Dag() As String
        Get
            Return _dag
        End Get
    End Property

    Public ReadOnly Property ReportDefinition() As String
        Get
            Return _reportDefinition
        End Get
    End Property

    Public ReadOnly Property ExtendedDescTemplate() As String
        Get
            Return _extendedDescTemplate
        End Get
    End Property

    Public ReadOnly Property ExtDesc0Name() As String
        Get
            Return _extDesc0Name
        End Get
    End Property

    Public ReadOnly Property ExtDate0Name() As String
        Get
            Return _extDate0Name
        End Get
    End Property

    Public ReadOnly Property MemoAmtName() As String
        Get
            Return _memoAmtName
        End Get
    End Property

    Public ReadOnly Property ConvCodeName() As String
        Get
            Return _convCodeName
        End Get
    End Property

    Public ReadOnly Property ConvRateName() As String
        Get
            Return _convRateName
        End Get
    End Property

    Public ReadOnly Property DueDateName() As String
        Get
            Return _dueDateName
        End Get
    End Property

    Public ReadOnly Property OtherAmtName() As String
        Get
            Return _otherAmtName
        End Get
    End Property

    Public ReadOnly Property Code() As String Implements IInfo.Code
        Get
            Return ToString()
        End Get
    End Property

    Public ReadOnly Property LookUp() As String Implements IInfo.LookUp
        Get
            Return _journalPresetCode
        End Get
    End Property

    Public ReadOnly Property Description() As String Implements IInfo.Description
        Get
            Return _journalName
        End Get
    End Property

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        JDInfoList.InvalidateCache()
    End Sub

    ''' <summary>The item's key (its ToString); it belongs to no group.</summary>
    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function
    Private ReadOnly Property Group As String = String.Empty Implements IInfo.Group
    Private ReadOnly Property GroupName As String = String.Empty Implements IInfo.GroupName
    Private Property URLCommand As String Implements IInfo.URLCommand

    Protected Overrides Function GetIdValue() As Object
        Return _journalType
    End Function

    Friend Shared Function GetJDInfo(ByVal dr As SafeDataReader) As JDInfo
        Return New JDInfo(dr)
    End Function

    ''' <summary>A placeholder for a missing key: every field empty.</summary>
    Friend Shared Function EmptyJDInfo() As JDInfo
        Return New JDInfo()
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _journalType = dr.GetString("JOURNAL_TYPE").Trim
        _journalName = dr.GetString("JOURNAL_NAME").Trim
        _journalPresetCode = dr.GetString("JOURNAL_PRESET_CODE").Trim
        _t0 = dr.GetString("T0").Trim
        _t1 = dr.GetString("T1").Trim
        _t2 = dr.GetString("T2").Trim
        _t3 = dr.GetString("T3").Trim
        _t4 = dr.GetString("T4").Trim
        _t5 = dr.GetString("T5").Trim
        _t6 = dr.GetString("T6").Trim
        _t7 = dr.GetString("T7").Trim
        _t8 = dr.GetString("T8").Trim
        _t9 = dr.GetString("T9").Trim
        _descriptionPerLine = dr.GetString("DESCRIPTION_PER_LINE").Trim
        _sequenceCode = dr.GetString("SEQUENCE_CODE").Trim
        _trefSequence = dr.GetString("TREF_SEQUENCE").Trim
        _conversion = dr.GetString("CONVERSION").Trim
        _dueDateEntry = dr.GetString("DUE_DATE_ENTRY").Trim
        _assetEntry = dr.GetString("ASSET_ENTRY").Trim
        _uniqueReference = dr.GetString("UNIQUE_REFERENCE").Trim
        _autoReverse = dr.GetString("AUTO_REVERSE").Trim
        _createWithoutPause = dr.GetString("CREATE_WITHOUT_PAUSE").Trim
        _suppressJournalEntry = dr.GetString("SUPPRESS_JOURNAL_ENTRY").Trim
        _suppressJournalImport = dr.GetString("SUPPRESS_JOURNAL_IMPORT").Trim
        _suppressAccountAllocation = dr.GetString("SUPPRESS_ACCOUNT_ALLOCATION").Trim
        _dag = dr.GetString("DAG").Trim
        _reportDefinition = dr.GetString("REPORT_DEFINITION").Trim
        _extendedDescTemplate = dr.GetString("EXTENDED_DESC_TEMPLATE").Trim
        _extDesc0Name = dr.GetString("EXT_DESC0_NAME").Trim
        _extDate0Name = dr.GetString("EXT_DATE0_NAME").Trim
        _memoAmtName = dr.GetString("MEMO_AMT_NAME").Trim
        _convCodeName = dr.GetString("CONV_CODE_NAME").Trim
        _convRateName = dr.GetString("CONV_RATE_NAME").Trim
        _dueDateName = dr.GetString("DUE_DATE_NAME").Trim
        _otherAmtName = dr.GetString("OTHER_AMT_NAME").Trim
    End Sub
End Class

End Namespace
