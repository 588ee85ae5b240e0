Imports System.Data.SqlClient
Imports System.IO
Imports Csla
Imports Csla.Data
Imports Csla.Validation
Imports FlexCel.Core
Imports FlexCel.XlsAdapter
Imports velvatix.Helper

''' <summary>
''' A document of a business form (PbfCode): the workbook the user filled, kept compressed in Data
''' (see SerializeXls), and what the form's cells named Reference, Descriptn, DocValue1..5,
''' Flag1..5 and Ref1..5 held when it was saved, which lists and queries read. FormDataId is given
''' by the database when it is first saved. Status is its workflow state (empty until it is
''' submitted); Locked is Y when it may no longer change.
''' </summary>
<Serializable()> _
Public Class PFD
    Inherits BusinessBase(Of PFD)
    Implements IDocLink

#Region " Business Properties "

    ''' <summary>The business entity current when the object was made; its queries use it.</summary>
    Private _DTB As String = String.Empty

    Private _formDataId As Integer
    <System.ComponentModel.DataObjectField(True, True)> _
    Public ReadOnly Property FormDataId() As Integer
        Get
            Return _formDataId
        End Get
    End Property

    Private _pbfCode As String = String.Empty
    Public Property PbfCode() As String
        Get
            Return _pbfCode
        End Get
        Set(ByVal value As String)
            CanWriteProperty("PbfCode", True)
            If value Is Nothing Then value = String.Empty
            If Not _pbfCode.Equals(value) Then
                _pbfCode = value
                PropertyHasChanged("PbfCode")
            End If
        End Set
    End Property

    Private _reference As String = String.Empty
    Public Property Reference() As String
        Get
            Return _reference
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Reference", True)
            If value Is Nothing Then value = String.Empty
            If Not _reference.Equals(value) Then
                _reference = value
                PropertyHasChanged("Reference")
            End If
        End Set
    End Property

    Private _descriptn As String = String.Empty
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

    Private _status As String = String.Empty
    Public Property Status() As String
        Get
            Return _status
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Status", True)
            If value Is Nothing Then value = String.Empty
            If Not _status.Equals(value) Then
                _status = value
                PropertyHasChanged("Status")
            End If
        End Set
    End Property

    Private _locked As String = String.Empty
    Public Property Locked() As String
        Get
            Return _locked
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Locked", True)
            If value Is Nothing Then value = String.Empty
            If Not _locked.Equals(value) Then
                _locked = value
                PropertyHasChanged("Locked")
            End If
        End Set
    End Property

    Private _docValue1 As Decimal
    Public Property DocValue1() As Decimal
        Get
            Return _docValue1
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("DocValue1", True)
            If _docValue1 <> value Then
                _docValue1 = value
                PropertyHasChanged("DocValue1")
            End If
        End Set
    End Property

    Private _docValue2 As Decimal
    Public Property DocValue2() As Decimal
        Get
            Return _docValue2
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("DocValue2", True)
            If _docValue2 <> value Then
                _docValue2 = value
                PropertyHasChanged("DocValue2")
            End If
        End Set
    End Property

    Private _docValue3 As Decimal
    Public Property DocValue3() As Decimal
        Get
            Return _docValue3
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("DocValue3", True)
            If _docValue3 <> value Then
                _docValue3 = value
                PropertyHasChanged("DocValue3")
            End If
        End Set
    End Property

    Private _docValue4 As Decimal
    Public Property DocValue4() As Decimal
        Get
            Return _docValue4
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("DocValue4", True)
            If _docValue4 <> value Then
                _docValue4 = value
                PropertyHasChanged("DocValue4")
            End If
        End Set
    End Property

    Private _docValue5 As Decimal
    Public Property DocValue5() As Decimal
        Get
            Return _docValue5
        End Get
        Set(ByVal value As Decimal)
            CanWriteProperty("DocValue5", True)
            If _docValue5 <> value Then
                _docValue5 = value
                PropertyHasChanged("DocValue5")
            End If
        End Set
    End Property

    Private _flag1 As String = String.Empty
    Public Property Flag1() As String
        Get
            Return _flag1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag1", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag1.Equals(value) Then
                _flag1 = value
                PropertyHasChanged("Flag1")
            End If
        End Set
    End Property

    Private _flag2 As String = String.Empty
    Public Property Flag2() As String
        Get
            Return _flag2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag2", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag2.Equals(value) Then
                _flag2 = value
                PropertyHasChanged("Flag2")
            End If
        End Set
    End Property

    Private _flag3 As String = String.Empty
    Public Property Flag3() As String
        Get
            Return _flag3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag3", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag3.Equals(value) Then
                _flag3 = value
                PropertyHasChanged("Flag3")
            End If
        End Set
    End Property

    Private _flag4 As String = String.Empty
    Public Property Flag4() As String
        Get
            Return _flag4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag4", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag4.Equals(value) Then
                _flag4 = value
                PropertyHasChanged("Flag4")
            End If
        End Set
    End Property

    Private _flag5 As String = String.Empty
    Public Property Flag5() As String
        Get
            Return _flag5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Flag5", True)
            If value Is Nothing Then value = String.Empty
            If Not _flag5.Equals(value) Then
                _flag5 = value
                PropertyHasChanged("Flag5")
            End If
        End Set
    End Property

    Private _ref1 As String = String.Empty
    Public Property Ref1() As String
        Get
            Return _ref1
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ref1", True)
            If value Is Nothing Then value = String.Empty
            If Not _ref1.Equals(value) Then
                _ref1 = value
                PropertyHasChanged("Ref1")
            End If
        End Set
    End Property

    Private _ref2 As String = String.Empty
    Public Property Ref2() As String
        Get
            Return _ref2
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ref2", True)
            If value Is Nothing Then value = String.Empty
            If Not _ref2.Equals(value) Then
                _ref2 = value
                PropertyHasChanged("Ref2")
            End If
        End Set
    End Property

    Private _ref3 As String = String.Empty
    Public Property Ref3() As String
        Get
            Return _ref3
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ref3", True)
            If value Is Nothing Then value = String.Empty
            If Not _ref3.Equals(value) Then
                _ref3 = value
                PropertyHasChanged("Ref3")
            End If
        End Set
    End Property

    Private _ref4 As String = String.Empty
    Public Property Ref4() As String
        Get
            Return _ref4
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ref4", True)
            If value Is Nothing Then value = String.Empty
            If Not _ref4.Equals(value) Then
                _ref4 = value
                PropertyHasChanged("Ref4")
            End If
        End Set
    End Property

    Private _ref5 As String = String.Empty
    Public Property Ref5() As String
        Get
            Return _ref5
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Ref5", True)
            If value Is Nothing Then value = String.Empty
            If Not _ref5.Equals(value) Then
                _ref5 = value
                PropertyHasChanged("Ref5")
            End If
        End Set
    End Property

    Private _data As String = String.Empty
    Public Property Data() As String
        Get
            Return _data
        End Get
        Set(ByVal value As String)
            CanWriteProperty("Data", True)
            If value Is Nothing Then value = String.Empty
            If Not _data.Equals(value) Then
                _data = value
                PropertyHasChanged("Data")
            End If
        End Set
    End Property

    ''' <summary>The format of the form the document was filled in (PBFInfo._formFormat).</summary>
    Public _dataFormat As String = String.Empty

    Private _updated As DateTime
    Private _updatedBy As String = String.Empty

    Public ReadOnly Property Updated() As DateTime
        Get
            Return _updated
        End Get
    End Property

    Public ReadOnly Property UpdatedBy() As String
        Get
            Return _updatedBy
        End Get
    End Property

    Public ReadOnly Property IsSubmitted() As Boolean
        Get
            Return _status.Trim.Length > 0
        End Get
    End Property

    Public Function IsLocked() As Boolean
        Return _locked.Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
    End Function

#End Region

    Protected Overrides Function GetIdValue() As Object
        Return _formDataId
    End Function

    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf FormIsStored, "PbfCode")
        ValidationRules.AddRule(AddressOf CommonRules.RegExMatch, New CommonRules.RegExRuleArgs("Locked", "^[YN]?$"))
        MyBase.AddBusinessRules()
    End Sub

    Private Shared Function FormIsStored(ByVal target As Object, ByVal e As RuleArgs) As Boolean
        Dim document As PFD = DirectCast(target, PFD)
        If PBFInfoList.ContainsCode(document._pbfCode) Then Return True
        e.Description = String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("PBF"), document._pbfCode)
        Return False
    End Function

#Region " Factory Methods "

    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
    End Sub

    ''' <summary>A new document; pFormDataId 0 lets the database number it when it is saved.</summary>
    Public Shared Function NewPFD(ByVal pFormDataId As Integer) As PFD
        Return DataPortal.Create(Of PFD)(New Criteria(pFormDataId))
    End Function

    ''' <summary>A document that is not stored comes back new and empty.</summary>
    Public Shared Function GetPFD(ByVal pFormDataId As Integer) As PFD
        Return DataPortal.Fetch(Of PFD)(New Criteria(pFormDataId))
    End Function

    Public Shared Sub DeletePFD(ByVal pFormDataId As Integer)
        DataPortal.Delete(New Criteria(pFormDataId))
    End Sub

    Public Shared Function Exists(ByVal pFormDataId As Integer) As Boolean
        Return ScalarOf("SELECT COUNT(*) FROM velvatix_PFD WHERE DTB = @DTB AND FORM_DATA_ID = @FORM_DATA_ID", pFormDataId, String.Empty) > 0
    End Function

    ''' <summary>Refuses an unchanged or invalid document.</summary>
    Public Overrides Function Save() As PFD
        If Not IsDirty Then Throw New ValidationException(SatResourceProxy.ResStr("NOTDIRTY"))
        If Not IsSavable Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("PFD")))
        ApplyEdit()
        Return MyBase.Save()
    End Function

    ''' <summary>
    ''' A new document with this one's contents, numbered pFormDataId (0: when it is saved), not
    ''' submitted and not locked; it keeps the reference only with pKeepReference.
    ''' </summary>
    Public Function ClonePFD(Optional ByVal pFormDataId As Integer = 0, Optional ByVal pKeepReference As Boolean = False) As PFD
        Dim item As PFD = MyBase.Clone()
        item._formDataId = pFormDataId
        item._DTB = Context.velvatixContext.CurrentBECode
        item._status = String.Empty
        item._locked = String.Empty
        If Not pKeepReference Then item._reference = String.Empty
        item.MarkNew()
        item.ValidationRules.CheckRules()
        Return item
    End Function

#End Region

#Region " Workbook "

    ''' <summary>
    ''' A workbook as a document keeps it in Data: saved in its own format, compressed.
    ''' </summary>
    Public Shared Function SerializeXls(ByVal xls As XlsFile) As String
        Using stream As New MemoryStream
            xls.Save(stream)
            Return Compressor.Compress(stream.ToArray)
        End Using
    End Function

    ''' <summary>
    ''' The document's workbook, named as its files are (form code#document id); a document with
    ''' no workbook yet gets its form's report template.
    ''' </summary>
    Public Function GetXls() As XlsFile
        If String.IsNullOrEmpty(_data) Then Return New FlexcelRepository().LoadTemplate(GetPbfInfo.ReportTemplate)
        Dim xls As New XlsFile(True)
        Using stream As New MemoryStream(Compressor.Decompress2Bytes(_data))
            xls.Open(stream)
        End Using
        xls.ActiveFileName = String.Format("{0}#{1}", _pbfCode, _formDataId)
        Return xls
    End Function

    Public Function GetPbfInfo() As PBFInfo
        Return PBFInfoList.GetPBFInfo(_pbfCode)
    End Function

    ''' <summary>The names of the cells whose values a document keeps.</summary>
    Private Shared ReadOnly MappingNames As String() = {"Reference", "Descriptn"}.Concat(
        Enumerable.Range(1, 5).SelectMany(Function(i) {"DocValue" & i, "Flag" & i, "Ref" & i})).ToArray

    ''' <summary>
    ''' Copies the values of the form's mapping cells (pNameValues: cell name and value, names
    ''' matched without regard to case) into the document's fields of the same names. A DocValue
    ''' that is not a number is refused. True when any field was given.
    ''' </summary>
    Public Shared Function ReadMappingRanges2PFD(ByVal pPFD As PFD, ByVal pNameValues As Dictionary(Of String, String)) As Boolean
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each kvp In pNameValues
            values(kvp.Key) = kvp.Value
        Next
        Dim mapped As Boolean = False
        For Each name As String In MappingNames.Where(Function(n) values.ContainsKey(n))
            Dim value As String = If(values(name), String.Empty).Trim
            If name.StartsWith("DocValue") Then
                Dim number As Decimal
                If Not Decimal.TryParse(value, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, number) AndAlso value.Length > 0 Then
                    ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("{0} of form {1} is not a number: {2}"), name, pPFD.PbfCode, value)
                End If
                CallByName(pPFD, name, CallType.Let, number)
            Else
                CallByName(pPFD, name, CallType.Let, value)
            End If
            mapped = True
        Next
        Return mapped
    End Function

    ''' <summary>
    ''' Imports a filled workbook file as a new document of form pPbfCode, its mapping cells read
    ''' into the document, and saves it. With pCheckFormCode an unknown form is refused first.
    ''' </summary>
    Public Shared Function TransferIn(ByVal pFileName As String, ByVal pPbfCode As String, Optional ByVal pCheckFormCode As Boolean = False) As PFD
        Dim form As PBFInfo = Nothing
        If Not PBFInfoList.ContainsCode(pPbfCode, form) AndAlso pCheckFormCode Then
            ExceptionThower.BusinessRuleStop(String.Format(SatResourceProxy.ResStr("NOSUCHITEM"), SatResourceProxy.ResStr("PBF"), pPbfCode))
        End If
        Dim xls As New XlsFile(True)
        xls.Open(pFileName)
        Dim nameValues As New Dictionary(Of String, String)
        For Each name As String In MappingNames
            Dim range = xls.GetNamedRange(name, 0)
            If range Is Nothing OrElse range.Top = 0 Then Continue For
            Dim xf As Integer
            Dim value As Object = xls.GetCellValue(range.SheetIndex, range.Top, range.Left, xf)
            If TypeOf value Is TFormula Then value = DirectCast(value, TFormula).Result
            nameValues(name) = Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
        Next
        Dim document As PFD = NewPFD(0)
        document.PbfCode = pPbfCode
        document._dataFormat = form._formFormat
        document.Data = SerializeXls(xls)
        ReadMappingRanges2PFD(document, nameValues)
        Return document.Save()
    End Function

#End Region

#Region " Navigation "

    ''' <summary>The documents of the same form around this one, by number; 0 when there is none.</summary>
    Public Function GetMyNextFormId() As Integer
        Return ScalarOf("SELECT MIN(FORM_DATA_ID) FROM velvatix_PFD WHERE DTB = @DTB AND PBF_CODE = @PBF_CODE AND FORM_DATA_ID > @FORM_DATA_ID", _formDataId, _pbfCode)
    End Function

    Public Function GetMyPreviousFormId() As Integer
        Return ScalarOf("SELECT MAX(FORM_DATA_ID) FROM velvatix_PFD WHERE DTB = @DTB AND PBF_CODE = @PBF_CODE AND FORM_DATA_ID < @FORM_DATA_ID", _formDataId, _pbfCode)
    End Function

    Public Function GetMyFirstFormId() As Integer
        Return ScalarOf("SELECT MIN(FORM_DATA_ID) FROM velvatix_PFD WHERE DTB = @DTB AND PBF_CODE = @PBF_CODE", _formDataId, _pbfCode)
    End Function

    Public Function GetMyLastFormId() As Integer
        Return ScalarOf("SELECT MAX(FORM_DATA_ID) FROM velvatix_PFD WHERE DTB = @DTB AND PBF_CODE = @PBF_CODE", _formDataId, _pbfCode)
    End Function

#End Region

#Region " Data Access "

    ''' <summary>The number a query of the current entity gives; 0 for none.</summary>
    Private Shared Function ScalarOf(ByVal sqlText As String, ByVal pFormDataId As Integer, ByVal pPbfCode As String) As Integer
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = sqlText
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@FORM_DATA_ID", pFormDataId)
                cm.Parameters.AddWithValue("@PBF_CODE", If(pPbfCode, String.Empty))
                Dim value As Object = cm.ExecuteScalar()
                Return If(value Is Nothing OrElse IsDBNull(value), 0, CInt(value))
            End Using
        End Using
    End Function

    ''' <summary>Locks or unlocks a stored document.</summary>
    Friend Shared Sub SetLocked(ByVal pFormDataId As Integer, ByVal pLocked As Boolean)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "UPDATE velvatix_PFD SET LOCKED = @LOCKED WHERE DTB = @DTB AND FORM_DATA_ID = @FORM_DATA_ID"
                cm.Parameters.AddWithValue("@LOCKED", If(pLocked, "Y", String.Empty))
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@FORM_DATA_ID", pFormDataId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _formDataId = criteria.FormDataId
        ValidationRules.CheckRules()
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PFD WHERE DTB = @DTB AND FORM_DATA_ID = @FORM_DATA_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@FORM_DATA_ID", criteria.FormDataId)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If dr.Read() Then
                        _formDataId = dr.GetInt32("FORM_DATA_ID")
                        _pbfCode = dr.GetString("PBF_CODE").TrimEnd()
                        _reference = dr.GetString("REFERENCE").TrimEnd()
                        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
                        _status = dr.GetString("STATUS").TrimEnd()
                        _locked = dr.GetString("LOCKED").TrimEnd()
                        _docValue1 = dr.GetDecimal("DOC_VALUE1")
                        _docValue2 = dr.GetDecimal("DOC_VALUE2")
                        _docValue3 = dr.GetDecimal("DOC_VALUE3")
                        _docValue4 = dr.GetDecimal("DOC_VALUE4")
                        _docValue5 = dr.GetDecimal("DOC_VALUE5")
                        _flag1 = dr.GetString("FLAG1").TrimEnd()
                        _flag2 = dr.GetString("FLAG2").TrimEnd()
                        _flag3 = dr.GetString("FLAG3").TrimEnd()
                        _flag4 = dr.GetString("FLAG4").TrimEnd()
                        _flag5 = dr.GetString("FLAG5").TrimEnd()
                        _ref1 = dr.GetString("REF1").TrimEnd()
                        _ref2 = dr.GetString("REF2").TrimEnd()
                        _ref3 = dr.GetString("REF3").TrimEnd()
                        _ref4 = dr.GetString("REF4").TrimEnd()
                        _ref5 = dr.GetString("REF5").TrimEnd()
                        _data = dr.GetString("DATA").TrimEnd()
                        _dataFormat = dr.GetString("DATA_FORMAT").TrimEnd()
                        _updated = dr.GetDateTime("UPDATED")
                        _updatedBy = dr.GetString("UPDATED_BY").TrimEnd()
                        MarkOld()
                    End If
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>A new document gets its number from the procedure's @FORM_DATA_ID.</summary>
    Protected Overrides Sub DataPortal_Insert()
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_PFD_InsertUpdate"
                cm.Parameters.AddWithValue("@FORM_DATA_ID", _formDataId).Direction = ParameterDirection.InputOutput
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@PBF_CODE", _pbfCode.Trim())
                cm.Parameters.AddWithValue("@REFERENCE", _reference.Trim())
                cm.Parameters.AddWithValue("@DESCRIPTN", _descriptn.Trim())
                cm.Parameters.AddWithValue("@STATUS", _status.Trim())
                cm.Parameters.AddWithValue("@LOCKED", _locked.Trim())
                cm.Parameters.AddWithValue("@DOC_VALUE1", _docValue1)
                cm.Parameters.AddWithValue("@DOC_VALUE2", _docValue2)
                cm.Parameters.AddWithValue("@DOC_VALUE3", _docValue3)
                cm.Parameters.AddWithValue("@DOC_VALUE4", _docValue4)
                cm.Parameters.AddWithValue("@DOC_VALUE5", _docValue5)
                cm.Parameters.AddWithValue("@FLAG1", _flag1.Trim())
                cm.Parameters.AddWithValue("@FLAG2", _flag2.Trim())
                cm.Parameters.AddWithValue("@FLAG3", _flag3.Trim())
                cm.Parameters.AddWithValue("@FLAG4", _flag4.Trim())
                cm.Parameters.AddWithValue("@FLAG5", _flag5.Trim())
                cm.Parameters.AddWithValue("@REF1", _ref1.Trim())
                cm.Parameters.AddWithValue("@REF2", _ref2.Trim())
                cm.Parameters.AddWithValue("@REF3", _ref3.Trim())
                cm.Parameters.AddWithValue("@REF4", _ref4.Trim())
                cm.Parameters.AddWithValue("@REF5", _ref5.Trim())
                cm.Parameters.AddWithValue("@DATA", _data.Trim())
                _updated = Now
                _updatedBy = Context.velvatixContext.CurrentUserCode
                cm.Parameters.AddWithValue("@DATA_FORMAT", _dataFormat)
                cm.Parameters.AddWithValue("@UPDATED", _updated)
                cm.Parameters.AddWithValue("@UPDATED_BY", _updatedBy)
                cm.ExecuteNonQuery()
                _formDataId = CInt(cm.Parameters("@FORM_DATA_ID").Value)
            End Using
        End Using
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_formDataId))
    End Sub

    Private Overloads Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "DELETE FROM velvatix_PFD WHERE DTB = @DTB AND FORM_DATA_ID = @FORM_DATA_ID"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@FORM_DATA_ID", criteria.FormDataId)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Serializable()> _
    Private Class Criteria
        Public FormDataId As Integer
        Public Sub New(ByVal pFormDataId As Integer)
            FormDataId = pFormDataId
        End Sub
    End Class

#End Region

#Region " IDocLink "

    Public Function Get_DOL_Reference() As String Implements IDocLink.Get_DOL_Reference
        Return _reference
    End Function

    Public Function Get_TransType() As String Implements IDocLink.Get_TransType
        Return _pbfCode
    End Function

#End Region

End Class
