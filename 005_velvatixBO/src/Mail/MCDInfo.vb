Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports velvatix.BO.SQLBuilder

Namespace Mail

''' <summary>
''' A mailing definition as it runs: its query (QdId) gives the rows, grouped by the key column
''' (KeyCols, else the address) into recipients whose address is the Email column (or, with no such
''' column, Email itself with [name] marks filled from the parameters). Each recipient's message
''' takes the MCT template named by Template, its [name] marks filled from the recipient's values;
''' a Template that is no MCT is a report template whose report of the recipient's rows is attached
''' (AttachmentType PDF or a workbook) under the title Descriptn. Messages go to the outbox (MSGO),
''' pending approval unless NoApproval, which sends them at once; Target File only writes the files.
''' </summary>
<Serializable()> _
Public Class MCDInfo
    Inherits ReadOnlyBase(Of MCDInfo)
    Implements IInfo

    Private _code As String = String.Empty
    Private _descriptn As String = String.Empty
    Private _qdId As String = String.Empty
    Private _dataRange As String = String.Empty
    Private _template As String = String.Empty
    Private _target As String = String.Empty
    Private _email As String = String.Empty
    Private _keyCols As String = String.Empty
    Private _p1 As String = String.Empty
    Private _p2 As String = String.Empty
    Private _p3 As String = String.Empty
    Private _p4 As String = String.Empty
    Private _p5 As String = String.Empty
    Private _p6 As String = String.Empty
    Private _p7 As String = String.Empty
    Private _p8 As String = String.Empty
    Private _p9 As String = String.Empty
    Private _p10 As String = String.Empty
    Private _p11 As String = String.Empty
    Private _p12 As String = String.Empty
    Private _p13 As String = String.Empty
    Private _p14 As String = String.Empty
    Private _p15 As String = String.Empty
    Private _p16 As String = String.Empty
    Private _p17 As String = String.Empty
    Private _p18 As String = String.Empty
    Private _p19 As String = String.Empty
    Private _p20 As String = String.Empty
    Private _attachmentType As String = String.Empty
    Private _outputFolder As String = String.Empty
    Private _noApproval As Boolean
    Private _suspend As String = String.Empty
    Private _dataAccessGroup As String = String.Empty

    Public ReadOnly Property Descriptn() As String
        Get
            Return _descriptn
        End Get
    End Property

    Public ReadOnly Property QdId() As String
        Get
            Return _qdId
        End Get
    End Property

    Public ReadOnly Property DataRange() As String
        Get
            Return _dataRange
        End Get
    End Property

    Public ReadOnly Property Template() As String
        Get
            Return _template
        End Get
    End Property

    Public ReadOnly Property Target() As String
        Get
            Return _target
        End Get
    End Property

    Public ReadOnly Property Email() As String
        Get
            Return _email
        End Get
    End Property

    Public ReadOnly Property KeyCols() As String
        Get
            Return _keyCols
        End Get
    End Property

    Public ReadOnly Property P1() As String
        Get
            Return _p1
        End Get
    End Property

    Public ReadOnly Property P2() As String
        Get
            Return _p2
        End Get
    End Property

    Public ReadOnly Property P3() As String
        Get
            Return _p3
        End Get
    End Property

    Public ReadOnly Property P4() As String
        Get
            Return _p4
        End Get
    End Property

    Public ReadOnly Property P5() As String
        Get
            Return _p5
        End Get
    End Property

    Public ReadOnly Property P6() As String
        Get
            Return _p6
        End Get
    End Property

    Public ReadOnly Property P7() As String
        Get
            Return _p7
        End Get
    End Property

    Public ReadOnly Property P8() As String
        Get
            Return _p8
        End Get
    End Property

    Public ReadOnly Property P9() As String
        Get
            Return _p9
        End Get
    End Property

    Public ReadOnly Property P10() As String
        Get
            Return _p10
        End Get
    End Property

    Public ReadOnly Property P11() As String
        Get
            Return _p11
        End Get
    End Property

    Public ReadOnly Property P12() As String
        Get
            Return _p12
        End Get
    End Property

    Public ReadOnly Property P13() As String
        Get
            Return _p13
        End Get
    End Property

    Public ReadOnly Property P14() As String
        Get
            Return _p14
        End Get
    End Property

    Public ReadOnly Property P15() As String
        Get
            Return _p15
        End Get
    End Property

    Public ReadOnly Property P16() As String
        Get
            Return _p16
        End Get
    End Property

    Public ReadOnly Property P17() As String
        Get
            Return _p17
        End Get
    End Property

    Public ReadOnly Property P18() As String
        Get
            Return _p18
        End Get
    End Property

    Public ReadOnly Property P19() As String
        Get
            Return _p19
        End Get
    End Property

    Public ReadOnly Property P20() As String
        Get
            Return _p20
        End Get
    End Property

    Public ReadOnly Property AttachmentType() As String
        Get
            Return _attachmentType
        End Get
    End Property

    Public ReadOnly Property OutputFolder() As String
        Get
            Return _outputFolder
        End Get
    End Property

    Public ReadOnly Property NoApproval() As Boolean
        Get
            Return _noApproval
        End Get
    End Property

    Public ReadOnly Property Suspend() As String
        Get
            Return _suspend
        End Get
    End Property

    Public ReadOnly Property DataAccessGroup() As String
        Get
            Return _dataAccessGroup
        End Get
    End Property

#Region " IInfo "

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
            Return _descriptn
        End Get
    End Property

    Public Function Key() As String Implements IInfo.Key
        Return ToString()
    End Function

    Private ReadOnly Property Group As String Implements IInfo.Group
        Get
            Return String.Empty
        End Get
    End Property

    Private ReadOnly Property GroupName As String Implements IInfo.GroupName
        Get
            Return String.Empty
        End Get
    End Property

    Private Property URLCommand As String Implements IInfo.URLCommand

    Public Sub InvalidateCache() Implements IInfo.InvalidateCache
        MCDInfoList.InvalidateCache()
    End Sub

#End Region

    <NonSerialized()> Private _linkedQD As QD

    ''' <summary>The query of the definition, kept with this entry so that its criteria can be set.</summary>
    Public ReadOnly Property LinkedQD() As QD
        Get
            If _linkedQD Is Nothing AndAlso _qdId.Length > 0 Then _linkedQD = QD.GetQD(_qdId)
            Return _linkedQD
        End Get
    End Property

    Public ReadOnly Property IsSuspended() As Boolean
        Get
            Return _suspend.Equals("Y", StringComparison.OrdinalIgnoreCase)
        End Get
    End Property

    Private ReadOnly Property CriteriaKey() As String
        Get
            Return "MCD:" & _code
        End Get
    End Property

    ''' <summary>
    ''' Keeps the linked query as it stands (the filters the user set on it) for this session's runs
    ''' of the definition.
    ''' </summary>
    Public Sub SaveCriteria()
        If LinkedQD IsNot Nothing Then Csla.ApplicationContext.ClientContext(CriteriaKey) = LinkedQD.ToXElement()
    End Sub

    ''' <summary>
    ''' The definition's own values (code, descriptn, template, key) with pParams over them, and
    ''' "receipient" when Email is an address rather than a column (its [name] marks filled).
    ''' </summary>
    Public Function GetDictionary(ByVal pParams As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"code", _code}, {"descriptn", _descriptn}, {"template", _template}}
        If pParams IsNot Nothing Then
            For Each p In pParams
                If Not String.IsNullOrEmpty(p.Key) Then result(p.Key) = p.Value
            Next
        End If
        If _email.Contains("@") OrElse _email.Contains("[") Then result("receipient") = _email.DecorateWithDictionary(result)
        Return result
    End Function

    ''' <summary>
    ''' The rows of the query (as saved by SaveCriteria, else as linked) with pParams as its
    ''' parameters; Nothing without a query.
    ''' </summary>
    Private Function SourceData(ByVal pParams As Dictionary(Of String, String)) As DataTable
        Dim saved As XElement = TryCast(Csla.ApplicationContext.ClientContext(CriteriaKey), XElement)
        Dim query As QD = If(saved IsNot Nothing, QD.FromXElement(saved), LinkedQD)
        If query Is Nothing Then Return Nothing
        If pParams IsNot Nothing Then
            For Each p In pParams
                query.Parameters(p.Key) = p.Value
            Next
        End If
        Return query.Extract(String.Empty, _code)
    End Function

    ''' <summary>
    ''' The recipients of pData (else of the query run with pParams): one for each value of the key
    ''' column. Without an Email column, the one recipient the dictionary names, if any.
    ''' </summary>
    Public Function GetReceipients(ByVal pParams As Dictionary(Of String, String), Optional ByVal pData As DataTable = Nothing) As MaillingList
        Dim result As New MaillingList
        Dim values As Dictionary(Of String, String) = GetDictionary(pParams)
        Dim data As DataTable = If(pData, SourceData(pParams))
        If data Is Nothing OrElse Not data.Columns.Contains(_email) Then
            If values.ContainsKey("receipient") Then result.Add(Receipient.NewReceipient(values))
            Return result
        End If
        Dim keyColumn As String = If(data.Columns.Contains(_keyCols), _keyCols, _email)
        For Each keyRows In data.Rows.Cast(Of DataRow).GroupBy(Function(r) Convert.ToString(r(keyColumn)).Trim)
            Dim rows As DataTable = data.Clone()
            For Each row As DataRow In keyRows
                rows.ImportRow(row)
            Next
            Dim first As DataRow = keyRows.First
            Dim own As New Dictionary(Of String, String)(values, StringComparer.OrdinalIgnoreCase)
            For Each column As DataColumn In data.Columns
                own(column.ColumnName) = Convert.ToString(first(column))
            Next
            Dim columns As String() = {_p1, _p2, _p3, _p4, _p5, _p6, _p7, _p8, _p9, _p10, _p11, _p12, _p13, _p14, _p15, _p16, _p17, _p18, _p19, _p20}
            For i As Integer = 0 To columns.Length - 1
                If data.Columns.Contains(columns(i)) Then own("P" & (i + 1)) = Convert.ToString(first(columns(i)))
            Next
            own("key") = keyRows.Key
            result.Add(New Receipient(keyRows.Key, Convert.ToString(first(_email)).Trim, own, rows))
        Next
        Return result
    End Function

    Public Function GetAllReceipients() As MaillingList
        Return GetReceipients(Nothing)
    End Function

    ''' <summary>The HTML of the recipient's message: the MCT template with its values, else the title.</summary>
    Public Function RunPreview(ByVal pReceipient As Receipient) As String
        If _template.Length > 0 AndAlso MCTInfoList.ContainsCode(_template) Then
            Return MCT.GetMCT(_template).GetBody().DecorateWithDictionary(pReceipient.Values)
        End If
        Return _descriptn.DecorateWithDictionary(pReceipient.Values)
    End Function

    ''' <summary>
    ''' Makes the message of each recipient: the file of its attached report, or its HTML (in
    ''' OutputFolder, else the report folder); the mail itself unless pPreview or Target File. The
    ''' file names come back, "Error ..." for a recipient that failed.
    ''' </summary>
    Public Function Run(ByVal pReceipients As List(Of Receipient), ByVal pPreview As Boolean) As List(Of String)
        If IsSuspended Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Mailing definition {0} is suspended"), _code)
        Dim result As New List(Of String)
        For Each rc As Receipient In pReceipients
            Try
                Dim body As String = RunPreview(rc)
                Dim attachment As String = String.Empty
                Dim file As String
                If _template.Length > 0 AndAlso Not MCTInfoList.ContainsCode(_template) Then
                    Dim variables As New Dictionary(Of String, String)(rc.Values)
                    Dim data As New List(Of DataTable) From {rc.Rows}
                    attachment = If(_attachmentType.Equals("PDF", StringComparison.OrdinalIgnoreCase),
                                    FlexelReporter.CreatePDFReport(data, _template, variables), FlexelReporter.CreateReport(data, _template, variables))
                    file = InOutputFolder(attachment)
                    attachment = file
                Else
                    file = InOutputFolder(String.Format("{0}_{1}.html", _code, String.Join("_", rc.Key.Split(IO.Path.GetInvalidFileNameChars))))
                    IO.File.WriteAllText(file, body)
                End If
                If Not pPreview AndAlso Not _target.Equals("File", StringComparison.OrdinalIgnoreCase) Then
                    If String.IsNullOrEmpty(rc.Email) Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Receipient {0} has no email"), rc.Key)
                    Dim message As MSGO = MSGO.NewMSGO(0)
                    message.MsgType = _code
                    message.Receipient = rc.Email
                    message.Title = _descriptn.DecorateWithDictionary(rc.Values)
                    message.Body = body
                    message.Attachment = attachment
                    message = message.Save()
                    If _noApproval Then message.Send()
                End If
                result.Add(file)
            Catch ex As Exception
                result.Add(String.Format("Error {0}: {1}", rc.Key, ex.Message))
            End Try
        Next
        MSGOInfoList.InvalidateCache()
        Return result
    End Function

    ''' <summary>Runs the definition over pData (else its query) with pParams; how many messages were made.</summary>
    Public Function Run(ByVal pParams As Dictionary(Of String, String), ByVal pData As DataTable) As String
        Dim results As List(Of String) = Run(GetReceipients(pParams, pData), False)
        Dim failed = results.Where(Function(r) r.StartsWith("Error")).ToList
        Return String.Format(SatResourceProxy.ResStr("{0} of {1} mails made"), results.Count - failed.Count, results.Count) &
            String.Concat(failed.Select(Function(f) Environment.NewLine & f))
    End Function

    ''' <summary>The file's place in OutputFolder when one is set (a report is moved there), else where it is.</summary>
    Private Function InOutputFolder(ByVal pFile As String) As String
        Dim folder As String = If(_outputFolder.Length > 0, _outputFolder, FlexcelRepository.GetReportFolder)
        IO.Directory.CreateDirectory(folder)
        Dim target As String = IO.Path.Combine(folder, IO.Path.GetFileName(pFile))
        If IO.File.Exists(pFile) AndAlso Not String.Equals(IO.Path.GetFullPath(pFile), IO.Path.GetFullPath(target)) Then IO.File.Copy(pFile, target, True)
        Return target
    End Function

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

    Friend Shared Function GetMCDInfo(ByVal dr As SafeDataReader) As MCDInfo
        Return New MCDInfo(dr)
    End Function

    ''' <summary>The entry of a key that is not stored: its key and nothing else.</summary>
    Friend Shared Function EmptyMCDInfo(ByVal pCode As String) As MCDInfo
        Dim item As New MCDInfo
        item._code = pCode
        Return item
    End Function

    Private Sub New()
    End Sub

    Private Sub New(ByVal dr As SafeDataReader)
        _code = dr.GetString("CODE").TrimEnd()
        _descriptn = dr.GetString("DESCRIPTN").TrimEnd()
        _qdId = dr.GetString("QD_ID").TrimEnd()
        _dataRange = dr.GetString("DATA_RANGE").TrimEnd()
        _template = dr.GetString("TEMPLATE").TrimEnd()
        _target = dr.GetString("TARGET").TrimEnd()
        _email = dr.GetString("EMAIL").TrimEnd()
        _keyCols = dr.GetString("KEY_COLS").TrimEnd()
        _p1 = dr.GetString("P1").TrimEnd()
        _p2 = dr.GetString("P2").TrimEnd()
        _p3 = dr.GetString("P3").TrimEnd()
        _p4 = dr.GetString("P4").TrimEnd()
        _p5 = dr.GetString("P5").TrimEnd()
        _p6 = dr.GetString("P6").TrimEnd()
        _p7 = dr.GetString("P7").TrimEnd()
        _p8 = dr.GetString("P8").TrimEnd()
        _p9 = dr.GetString("P9").TrimEnd()
        _p10 = dr.GetString("P10").TrimEnd()
        _p11 = dr.GetString("P11").TrimEnd()
        _p12 = dr.GetString("P12").TrimEnd()
        _p13 = dr.GetString("P13").TrimEnd()
        _p14 = dr.GetString("P14").TrimEnd()
        _p15 = dr.GetString("P15").TrimEnd()
        _p16 = dr.GetString("P16").TrimEnd()
        _p17 = dr.GetString("P17").TrimEnd()
        _p18 = dr.GetString("P18").TrimEnd()
        _p19 = dr.GetString("P19").TrimEnd()
        _p20 = dr.GetString("P20").TrimEnd()
        _attachmentType = dr.GetString("ATTACHMENT_TYPE").TrimEnd()
        _outputFolder = dr.GetString("OUTPUT_FOLDER").TrimEnd()
        _noApproval = dr.GetString("NO_APPROVAL").Trim.Equals("Y", StringComparison.OrdinalIgnoreCase)
        _suspend = dr.GetString("SUSPEND").TrimEnd()
        _dataAccessGroup = dr.GetString("DAG").TrimEnd()
    End Sub

End Class

End Namespace
