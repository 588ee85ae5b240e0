Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' The labels of a ledger: the captions of the extended descriptions and dates, of the document
''' numbers, of the two further currencies (Cv4, Cv5) and of the five values of loan
''' transactions, the report currency, and what becomes of an imported file once its journal is
''' saved (attached to the journal, renamed, or else deleted).
''' </summary>
<Serializable()> _
Public Class LEX
    Inherits Csla.BusinessBase(Of LEX)

#Region " Business Properties "

    Private _DTB As String
    Private _ledger As String = String.Empty
    Private _lexExtDesc0 As String = String.Empty
    Private _lexExtDesc1 As String = String.Empty
    Private _lexExtDesc2 As String = String.Empty
    Private _lexExtDesc3 As String = String.Empty
    Private _lexExtDesc4 As String = String.Empty
    Private _lexExtDate0 As String = String.Empty
    Private _lexExtDate1 As String = String.Empty
    Private _lexExtDate2 As String = String.Empty
    Private _lexExtDate3 As String = String.Empty
    Private _lexExtDate4 As String = String.Empty
    Private _lexDocNumber1 As String = String.Empty
    Private _lexDocNumber2 As String = String.Empty
    Private _lexDocNumber3 As String = String.Empty
    Private _lexDocNumber4 As String = String.Empty
    Private _cv4ConvCode As String = String.Empty
    Private _cv5ConvCode As String = String.Empty
    Private _value1 As String = String.Empty
    Private _value2 As String = String.Empty
    Private _value3 As String = String.Empty
    Private _value4 As String = String.Empty
    Private _value5 As String = String.Empty
    Private _reportCurrency As String = String.Empty
    Private _otherAmountIsPivot As String = String.Empty
    Private _attachedToJournal As String = String.Empty
    Private _renameFile As String = String.Empty

    <DataObjectField(True, False)> _
    Public ReadOnly Property Ledger() As String
        Get
            Return _ledger
        End Get
    End Property

    Public Property LexExtDesc0() As String
        Get
            Return _lexExtDesc0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexExtDesc0.Equals(value) Then
                _lexExtDesc0 = value
                PropertyHasChanged("LexExtDesc0")
            End If
        End Set
    End Property

    Public Property LexExtDesc1() As String
        Get
            Return _lexExtDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexExtDesc1.Equals(value) Then
                _lexExtDesc1 = value
                PropertyHasChanged("LexExtDesc1")
            End If
        End Set
    End Property

    Public Property LexExtDesc2() As String
        Get
            Return _lexExtDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexExtDesc2.Equals(value) Then
                _lexExtDesc2 = value
                PropertyHasChanged("LexExtDesc2")
            End If
        End Set
    End Property

    Public Property LexExtDesc3() As String
        Get
            Return _lexExtDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexExtDesc3.Equals(value) Then
                _lexExtDesc3 = value
                PropertyHasChanged("LexExtDesc3")
            End If
        End Set
    End Property

    Public Property LexExtDesc4() As String
        Get
            Return _lexExtDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexExtDesc4.Equals(value) Then
                _lexExtDesc4 = value
                PropertyHasChanged("LexExtDesc4")
            End If
        End Set
    End Property

    Public Property LexExtDate0() As String
        Get
            Return _lexExtDate0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexExtDate0.Equals(value) Then
                _lexExtDate0 = value
                PropertyHasChanged("LexExtDate0")
            End If
        End Set
    End Property

    Public Property LexExtDate1() As String
        Get
            Return _lexExtDate1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexExtDate1.Equals(value) Then
                _lexExtDate1 = value
                PropertyHasChanged("LexExtDate1")
            End If
        End Set
    End Property

    Public Property LexExtDate2() As String
        Get
            Return _lexExtDate2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexExtDate2.Equals(value) Then
                _lexExtDate2 = value
                PropertyHasChanged("LexExtDate2")
            End If
        End Set
    End Property

    Public Property LexExtDate3() As String
        Get
            Return _lexExtDate3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexExtDate3.Equals(value) Then
                _lexExtDate3 = value
                PropertyHasChanged("LexExtDate3")
            End If
        End Set
    End Property

    Public Property LexExtDate4() As String
        Get
            Return _lexExtDate4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexExtDate4.Equals(value) Then
                _lexExtDate4 = value
                PropertyHasChanged("LexExtDate4")
            End If
        End Set
    End Property

    Public Property LexDocNumber1() As String
        Get
            Return _lexDocNumber1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexDocNumber1.Equals(value) Then
                _lexDocNumber1 = value
                PropertyHasChanged("LexDocNumber1")
            End If
        End Set
    End Property

    Public Property LexDocNumber2() As String
        Get
            Return _lexDocNumber2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexDocNumber2.Equals(value) Then
                _lexDocNumber2 = value
                PropertyHasChanged("LexDocNumber2")
            End If
        End Set
    End Property

    Public Property LexDocNumber3() As String
        Get
            Return _lexDocNumber3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexDocNumber3.Equals(value) Then
                _lexDocNumber3 = value
                PropertyHasChanged("LexDocNumber3")
            End If
        End Set
    End Property

    Public Property LexDocNumber4() As String
        Get
            Return _lexDocNumber4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _lexDocNumber4.Equals(value) Then
                _lexDocNumber4 = value
                PropertyHasChanged("LexDocNumber4")
            End If
        End Set
    End Property

    Public Property Cv4ConvCode() As String
        Get
            Return _cv4ConvCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cv4ConvCode.Equals(value) Then
                _cv4ConvCode = value
                PropertyHasChanged("Cv4ConvCode")
            End If
        End Set
    End Property

    Public Property Cv5ConvCode() As String
        Get
            Return _cv5ConvCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _cv5ConvCode.Equals(value) Then
                _cv5ConvCode = value
                PropertyHasChanged("Cv5ConvCode")
            End If
        End Set
    End Property

    Public Property Value1() As String
        Get
            Return _value1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _value1.Equals(value) Then
                _value1 = value
                PropertyHasChanged("Value1")
            End If
        End Set
    End Property

    Public Property Value2() As String
        Get
            Return _value2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _value2.Equals(value) Then
                _value2 = value
                PropertyHasChanged("Value2")
            End If
        End Set
    End Property

    Public Property Value3() As String
        Get
            Return _value3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _value3.Equals(value) Then
                _value3 = value
                PropertyHasChanged("Value3")
            End If
        End Set
    End Property

    Public Property Value4() As String
        Get
            Return _value4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _value4.Equals(value) Then
                _value4 = value
                PropertyHasChanged("Value4")
            End If
        End Set
    End Property

    Public Property Value5() As String
        Get
            Return _value5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _value5.Equals(value) Then
                _value5 = value
                PropertyHasChanged("Value5")
            End If
        End Set
    End Property

    Public Property ReportCurrency() As String
        Get
            Return _reportCurrency
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _reportCurrency.Equals(value) Then
                _reportCurrency = value
                PropertyHasChanged("ReportCurrency")
            End If
        End Set
    End Property

    Public Property OtherAmountIsPivot() As Boolean
        Get
            Return _otherAmountIsPivot = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_otherAmountIsPivot = "Y") <> value Then
                If value Then _otherAmountIsPivot = "Y" Else _otherAmountIsPivot = String.Empty
                PropertyHasChanged("OtherAmountIsPivot")
            End If
        End Set
    End Property

    Public Property AttachedToJournal() As Boolean
        Get
            Return _attachedToJournal = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_attachedToJournal = "Y") <> value Then
                If value Then _attachedToJournal = "Y" Else _attachedToJournal = String.Empty
                PropertyHasChanged("AttachedToJournal")
            End If
        End Set
    End Property

    Public Property RenameFile() As Boolean
        Get
            Return _renameFile = "Y"
        End Get
        Set(ByVal value As Boolean)
            If (_renameFile = "Y") <> value Then
                If value Then _renameFile = "Y" Else _renameFile = String.Empty
                PropertyHasChanged("RenameFile")
            End If
        End Set
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _ledger
    End Function

#End Region

#Region " Validation Rules "

    Protected Overrides Sub AddBusinessRules()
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
    Public Shared Function BlankLEX() As LEX
        Dim item As New LEX
        item.ValidationRules.CheckRules()
        Return item
    End Function

    ''' <summary>
    ''' Refuses a key already stored for the current business entity.
    ''' </summary>
    Public Shared Function NewLEX(ByVal ledger As String) As LEX
        If KeyDuplicated(ledger) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), ledger)
        End If
        Return DataPortal.Create(Of LEX)(New Criteria(ledger))
    End Function

    Public Shared Function GetLEX(ByVal ledger As String) As LEX
        Return DataPortal.Fetch(Of LEX)(New Criteria(ledger))
    End Function

    Public Shared Sub DeleteLEX(ByVal ledger As String)
        DataPortal.Delete(New Criteria(ledger))
    End Sub

    ''' <summary>
    ''' Saving an unchanged or invalid object is an error. The cached list is dropped once the
    ''' save has gone through.
    ''' </summary>
    Public Overrides Function Save() As LEX
        If Not IsDirty Then
            Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        End If
        If Not IsSavable Then
            Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("LEX")) & Environment.NewLine & BrokenRulesCollection.ToString)
        End If
        ApplyEdit()
        Save = MyBase.Save()
    End Function

    ''' <summary>
    ''' A copy under a new key; it is marked new, so saving it inserts a row.
    ''' </summary>
    Public Function CloneLEX(ByVal ledger As String) As LEX
        If KeyDuplicated(ledger) Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("NOACCESS"), ledger)
        End If
        Dim copy As LEX = MyBase.Clone()
        copy.SetKey(New Criteria(ledger))
        copy.MarkNew()
        copy.ValidationRules.CheckRules()
        Return copy
    End Function

    Private Sub SetKey(ByVal criteria As Criteria)
        _ledger = If(criteria.Ledger, String.Empty).Trim
    End Sub

    ''' <summary>
    ''' The labels of the current ledger; new and empty, so every caption empty, when it has none.
    ''' </summary>
    Public Shared Function GetLEX() As LEX
        Return GetLEX(Context.velvatixContext.CurrentLDG)
    End Function

    ''' <summary>
    ''' Asks the database itself, not the cache.
    ''' </summary>
    Public Shared Function KeyDuplicated(ByVal ledger As String) As Boolean
        Dim criteria As New Criteria(ledger)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>SELECT COUNT(*) FROM velvatix_LA_LEX WHERE DTB=@DTB AND LEDGER=@LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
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
                cm.CommandText = <Script>SELECT * FROM velvatix_LA_LEX WHERE DTB=@DTB AND LEDGER=@LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LEDGER", If(criteria.Ledger, String.Empty))
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    ' A missing key leaves the object new, with only its key.
                    If dr.Read() Then
                        _ledger = dr.GetString("LEDGER").Trim
                        _lexExtDesc0 = dr.GetString("LEX_EXT_DESC0").Trim
                        _lexExtDesc1 = dr.GetString("LEX_EXT_DESC1").Trim
                        _lexExtDesc2 = dr.GetString("LEX_EXT_DESC2").Trim
                        _lexExtDesc3 = dr.GetString("LEX_EXT_DESC3").Trim
                        _lexExtDesc4 = dr.GetString("LEX_EXT_DESC4").Trim
                        _lexExtDate0 = dr.GetString("LEX_EXT_DATE0").Trim
                        _lexExtDate1 = dr.GetString("LEX_EXT_DATE1").Trim
                        _lexExtDate2 = dr.GetString("LEX_EXT_DATE2").Trim
                        _lexExtDate3 = dr.GetString("LEX_EXT_DATE3").Trim
                        _lexExtDate4 = dr.GetString("LEX_EXT_DATE4").Trim
                        _lexDocNumber1 = dr.GetString("LEX_DOC_NUMBER1").Trim
                        _lexDocNumber2 = dr.GetString("LEX_DOC_NUMBER2").Trim
                        _lexDocNumber3 = dr.GetString("LEX_DOC_NUMBER3").Trim
                        _lexDocNumber4 = dr.GetString("LEX_DOC_NUMBER4").Trim
                        _cv4ConvCode = dr.GetString("CV4_CONV_CODE").Trim
                        _cv5ConvCode = dr.GetString("CV5_CONV_CODE").Trim
                        _value1 = dr.GetString("VALUE1").Trim
                        _value2 = dr.GetString("VALUE2").Trim
                        _value3 = dr.GetString("VALUE3").Trim
                        _value4 = dr.GetString("VALUE4").Trim
                        _value5 = dr.GetString("VALUE5").Trim
                        _reportCurrency = dr.GetString("REPORT_CURRENCY").Trim
                        _otherAmountIsPivot = dr.GetString("OTHER_AMOUNT_IS_PIVOT").Trim
                        _attachedToJournal = dr.GetString("ATTACHED_TO_JOURNAL").Trim
                        _renameFile = dr.GetString("RENAME_FILE").Trim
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
                cm.CommandText = "velvatix_LEX_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LEDGER", _ledger.Trim)
                cm.Parameters.AddWithValue("@LEX_EXT_DESC0", _lexExtDesc0.Trim)
                cm.Parameters.AddWithValue("@LEX_EXT_DESC1", _lexExtDesc1.Trim)
                cm.Parameters.AddWithValue("@LEX_EXT_DESC2", _lexExtDesc2.Trim)
                cm.Parameters.AddWithValue("@LEX_EXT_DESC3", _lexExtDesc3.Trim)
                cm.Parameters.AddWithValue("@LEX_EXT_DESC4", _lexExtDesc4.Trim)
                cm.Parameters.AddWithValue("@LEX_EXT_DATE0", _lexExtDate0.Trim)
                cm.Parameters.AddWithValue("@LEX_EXT_DATE1", _lexExtDate1.Trim)
                cm.Parameters.AddWithValue("@LEX_EXT_DATE2", _lexExtDate2.Trim)
                cm.Parameters.AddWithValue("@LEX_EXT_DATE3", _lexExtDate3.Trim)
                cm.Parameters.AddWithValue("@LEX_EXT_DATE4", _lexExtDate4.Trim)
                cm.Parameters.AddWithValue("@LEX_DOC_NUMBER1", _lexDocNumber1.Trim)
                cm.Parameters.AddWithValue("@LEX_DOC_NUMBER2", _lexDocNumber2.Trim)
                cm.Parameters.AddWithValue("@LEX_DOC_NUMBER3", _lexDocNumber3.Trim)
                cm.Parameters.AddWithValue("@LEX_DOC_NUMBER4", _lexDocNumber4.Trim)
                cm.Parameters.AddWithValue("@CV4_CONV_CODE", _cv4ConvCode.Trim)
                cm.Parameters.AddWithValue("@CV5_CONV_CODE", _cv5ConvCode.Trim)
                cm.Parameters.AddWithValue("@VALUE1", _value1.Trim)
                cm.Parameters.AddWithValue("@VALUE2", _value2.Trim)
                cm.Parameters.AddWithValue("@VALUE3", _value3.Trim)
                cm.Parameters.AddWithValue("@VALUE4", _value4.Trim)
                cm.Parameters.AddWithValue("@VALUE5", _value5.Trim)
                cm.Parameters.AddWithValue("@REPORT_CURRENCY", _reportCurrency.Trim)
                cm.Parameters.AddWithValue("@OTHER_AMOUNT_IS_PIVOT", _otherAmountIsPivot)
                cm.Parameters.AddWithValue("@ATTACHED_TO_JOURNAL", _attachedToJournal)
                cm.Parameters.AddWithValue("@RENAME_FILE", _renameFile)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_ledger))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = <Script>DELETE FROM velvatix_LA_LEX WHERE DTB=@DTB AND LEDGER=@LEDGER</Script>.Value.Trim
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@LEDGER", If(criteria.Ledger, String.Empty))
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public Ledger As String
        Public Sub New(ByVal ledger As String)
            Me.Ledger = ledger
        End Sub
    End Class

#End Region

End Class

End Namespace
