' Writes audit records through CSLA's data portal and exposes stored rows as read-only ALOGInfo
' objects. Callers use the shared Log overloads. Each one builds a private ALOG, whose constructor
' captures the current BE code, machine name and user code. Log then fills in activity, payload,
' key and optional posting-form fields and runs MarkDirty, ApplyEdit and Save. Save swaps the
' workstation for the client address under a web request and ends in DataPortal_Insert, which
' sends the fields to a stored procedure. ALOGInfo rows come from a SafeDataReader, and their id
' string has the shape that CompareTo parses back apart.
Imports Csla
Imports Csla.Data
Imports velvatix.Helper
Imports System.Data.SqlClient
Imports System.Xml.Linq
<Serializable()> _
Public Class ALOG
    Inherits BusinessBase(Of ALOG)
    ''' <summary>
    ''' CSLA identity for the record: source, time stamp, data key and operator joined with colons,
    ''' the same shape ALOGInfo builds for its own id.
    ''' </summary>
    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}:{2}:{3}", _source.Trim, _timeStamp, _dataKey.Trim, _operator.Trim)
    End Function
#Region " Business Methods "

    ''' <summary>
    ''' Get or set the DTB value
    ''' </summary>
    Private _DTB As String = String.Empty

    ''' <summary>
    ''' Get or set the Source value
    ''' </summary>
    Private _source As String = String.Empty

    ''' <summary>
    ''' Get or set the TIME_STAMP value
    ''' </summary>
    Private _timeStamp As Integer

    ''' <summary>
    ''' Get or set the DATA_KEY value
    ''' </summary>
    Private _dataKey As String = String.Empty

    ''' <summary>
    ''' Get or set the OPERATOR value
    ''' </summary>
    Private _operator As String = String.Empty

    ''' <summary>
    ''' Get or set the ACTIVITY value
    ''' </summary>
    Private _activity As String = String.Empty

    ''' <summary>
    ''' Get or set the WORKSTATION value
    ''' </summary>
    Private _workstation As String = String.Empty

    ''' <summary>
    ''' Get or set the AUDIT_DATA value
    ''' </summary>
    Private _auditData As String = String.Empty

    ''' <summary>
    ''' Posting-form fields, copied from a PostingFormInfo by Log and sent as PBF_CODE, FORM_DATA_ID
    ''' and FORM_ACTION.
    ''' </summary>
    Private _pbfCode As String = String.Empty

    Private _formDataId As Integer

    Private _formAction As String = String.Empty

    ''' <summary>
    ''' Private, so instances are created inside this class. The BE code, machine name and user code
    ''' come from the current context here, so Log only fills the remaining fields.
    ''' </summary>
    Private Sub New()
        ' require use of factory methods
        _DTB = Context.velvatixContext.CurrentBECode
        _workstation = My.Computer.Name
        _operator = Context.velvatixContext.CurrentUserCode
    End Sub

    ''' <summary>
    ''' Audits an arbitrary object: the payload is the object's XML from OBJ2XML, the data key is
    ''' its ToString and the source is its full type name. A null source writes nothing. Any failure
    ''' goes to TextLogger and is not rethrown, so auditing does not abort the caller's work.
    ''' </summary>
    Public Shared Sub Log(ByVal source As Object, ByVal pActivity As String, Optional ByVal DTB As String = "", Optional ByVal postingForm As PostingFormInfo = Nothing)
        If source Is Nothing Then Return
        Try
            Dim New_ALOG As New ALOG
            ' The constructor already set _DTB from context; the DTB argument is used only when
            ' that value came back Nothing and the argument is not empty.
            If New_ALOG._DTB Is Nothing AndAlso Not String.IsNullOrEmpty(DTB) Then
                New_ALOG._DTB = DTB
            End If
            New_ALOG._activity = Nz(pActivity, "N/A")
            ' DirectCast requires DoConvert to return an XNode for this object; any other result
            ' throws and lands in the Catch.
            New_ALOG._auditData = DirectCast(OBJ2XML.DoConvert(source), XNode).ToString
            If TypeOf (source) Is DataTable Then
                ' Only DataTable payloads are stored compressed; every other source type keeps
                ' plain XML text in AUDIT_DATA.
                New_ALOG._auditData = Compressor.Compress(New_ALOG._auditData)
            End If
            New_ALOG._dataKey = source.ToString
            New_ALOG._source = source.GetType.ToString
            If postingForm IsNot Nothing Then
                New_ALOG._pbfCode = postingForm.PbfCode
                New_ALOG._formDataId = postingForm.FormDataId
                New_ALOG._formAction = postingForm.FormAction
            End If
            ' MarkDirty makes the new object count as changed so Save sends it through the data
            ' portal; ApplyEdit closes any open edit level, which CSLA requires before Save.
            New_ALOG.MarkDirty()
            New_ALOG.ApplyEdit()
            New_ALOG.Save()
        Catch ex As Exception
            TextLogger.Log("AuditLogging Failed for {0}-{1}", pActivity, source.ToString)
            TextLogger.Log(ex)
        End Try
    End Sub
    Public Shared Sub Log(ByVal LogType As String, ByVal logKey As String, ByVal Msg As String, ByVal pActivity As String)
        Log(LogType, logKey, Msg, pActivity, Nothing)
    End Sub
    ''' <summary>
    ''' Audits a plain message under a caller-chosen source name and key; DTB is always the
    ''' constructor's context value here.
    ''' </summary>
    Public Shared Sub Log(ByVal LogType As String, ByVal logKey As String, ByVal Msg As String, ByVal pActivity As String, ByVal postingForm As PostingFormInfo)
        Try
            Dim New_ALOG As New ALOG
            New_ALOG._activity = Nz(pActivity, "N/A")
            ' The message becomes the log attribute of an Audit element, so LINQ to XML escapes
            ' quotes and angle brackets in it.
            New_ALOG._auditData = <Audit log=<%= Msg %>></Audit>.ToString
            New_ALOG._dataKey = logKey
            New_ALOG._source = LogType
            If postingForm IsNot Nothing Then
                New_ALOG._pbfCode = postingForm.PbfCode
                New_ALOG._formDataId = postingForm.FormDataId
                New_ALOG._formAction = postingForm.FormAction
            End If
            New_ALOG.MarkDirty()
            New_ALOG.ApplyEdit()
            New_ALOG.Save()
        Catch ex As Exception
            TextLogger.Log("AuditLogging Failed for {0}-{1}", pActivity, LogType)
            TextLogger.Log(ex)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Under ASP.NET, the recorded workstation becomes the requesting client's address instead of
    ''' the machine name set by the constructor.
    ''' </summary>
    Public Overrides Function Save() As ALOG
        If System.Web.HttpContext.Current IsNot Nothing Then
            _workstation = System.Web.HttpContext.Current.Request.UserHostAddress
        End If
        Return MyBase.Save()
    End Function
#Region " Factory Methods "
    ''' <summary>
    ''' Removes every audit row whose SOURCE matches, limited to the current BE code (see
    ''' DataPortal_Delete).
    ''' </summary>
    Public Shared Sub DeleteALOG(ByVal pSource As String)
        DataPortal.Delete(New Criteria(pSource))
    End Sub

    ''' <summary>
    ''' Carries only the source name; Serializable so it can cross the data portal.
    ''' </summary>
    <Serializable()> _
    Private Class Criteria
        Public _source As String = String.Empty
        Public Sub New(ByVal pSource As String)
            _source = pSource
        End Sub


    End Class

    ''' <summary>
    ''' RunLocal keeps creation on the client; it only seeds the source name.
    ''' </summary>
    <RunLocal()> _
    Private Overloads Sub DataPortal_Create(ByVal criteria As Criteria)
        _source = criteria._source
    End Sub

    Private Overloads Sub DataPortal_Fetch(ByVal criteria As Criteria)
    End Sub

    ''' <summary>
    ''' Inserts and updates share one stored procedure, so DataPortal_Update simply calls this
    ''' method.
    ''' </summary>
    Protected Overrides Sub DataPortal_Insert()
        Using ctx = ConnectionManager.GetManager()
            Using cm = ctx.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_AUDLOG1_InsertUpdate"
                AddInsertParameters(cm)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' All strings except FORM_ACTION are trimmed before sending. TIME_STAMP is the local clock at
    ''' the moment of insert.
    ''' </summary>
    Private Sub AddInsertParameters(ByVal cm As SqlCommand)
        cm.Parameters.AddWithValue("@DTB", _DTB)
        cm.Parameters.AddWithValue("@SOURCE", _source.Trim)
        cm.Parameters.AddWithValue("@TIME_STAMP", Now)
        cm.Parameters.AddWithValue("@DATA_KEY", _dataKey.Trim)
        cm.Parameters.AddWithValue("@OPERATOR", _operator.Trim)
        cm.Parameters.AddWithValue("@ACTIVITY", _activity.Trim)
        cm.Parameters.AddWithValue("@WORKSTATION", _workstation.Trim)
        cm.Parameters.AddWithValue("@AUDIT_DATA", _auditData.Trim)
        cm.Parameters.AddWithValue("@PBF_CODE", _pbfCode.Trim)
        cm.Parameters.AddWithValue("@FORM_DATA_ID", _formDataId)
        cm.Parameters.AddWithValue("@FORM_ACTION", _formAction)
    End Sub

    Protected Overrides Sub DataPortal_Update()
        DataPortal_Insert()
    End Sub

    ''' <summary>
    ''' Self-delete removes all rows for this object's source, not only this one record.
    ''' </summary>
    Protected Overrides Sub DataPortal_DeleteSelf()
        DataPortal_Delete(New Criteria(_source))
    End Sub

    ''' <summary>
    ''' _DTB is this instance's value, filled by the constructor from the current context; Nothing
    ''' is sent as an empty string.
    ''' </summary>
    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        Using ctx = ConnectionManager.GetManager
            Using cm = ctx.Connection.CreateCommand
                cm.CommandType = CommandType.Text
                cm.CommandText = "DELETE velvatix_AUDLOG WHERE [DTB]=@DTB AND [SOURCE]=@SOURCE"
                cm.Parameters.AddWithValue("@DTB", If(_DTB, String.Empty))
                cm.Parameters.AddWithValue("@SOURCE", criteria._source.Trim)
                cm.ExecuteNonQuery()
            End Using
        End Using
    End Sub

#End Region

End Class


''' <summary>
''' This is a read-only object representing a single AUD_LOG record.
''' </summary>
'''
<Serializable()> _
Public Class ALOGInfo
    Inherits ReadOnlyBase(Of ALOGInfo)
    Implements IComparable


    ''' <summary>
    ''' Get the Source value
    ''' </summary>
    Public ReadOnly Property Source() As String
        Get
            Return _source
        End Get
    End Property
    Private _source As String = String.Empty

    ''' <summary>
    ''' Get the TimeStamp value
    ''' </summary>
    Public ReadOnly Property TimeStamp() As DateTime
        Get
            Return _timeStamp
        End Get
    End Property
    Private _timeStamp As DateTime


    ''' <summary>
    ''' Get the DataKey value
    ''' </summary>
    Public ReadOnly Property DataKey() As String
        Get
            Return _dataKey

        End Get
    End Property
    Private _dataKey As String = String.Empty

    ''' <summary>
    ''' Get the OPERATOR value
    ''' </summary>
    Public ReadOnly Property [Operator]() As String
        Get
            Return _operator
        End Get
    End Property
    Private _operator As String = String.Empty


    ''' <summary>
    ''' Get the Activity value
    ''' </summary>
    Public ReadOnly Property Activity() As String
        Get
            Return _activity

        End Get
    End Property
    Private _activity As String = String.Empty

    ''' <summary>
    ''' Get the WORKSTATION value
    ''' </summary>
    Public ReadOnly Property Workstation() As String
        Get
            Return _workstation

        End Get
    End Property
    Private _workstation As String = String.Empty


    ''' <summary>
    ''' Get the AuditData value
    ''' </summary>
    Public Function AuditData() As String
        ' Returned as stored, so rows logged from a DataTable come back compressed.
        Return _auditData
    End Function
    Private _auditData As String = String.Empty

    Public ReadOnly Property PbfCode() As String
        Get
            Return _pbfCode
        End Get
    End Property

    ''' <summary>
    ''' Get or set the PbfCode value
    ''' </summary>
    Private _pbfCode As String = String.Empty


    Public ReadOnly Property FormDataId() As Integer
        Get
            Return _formDataId
        End Get
    End Property

    ''' <summary>
    ''' Get or set the FormDataId value
    ''' </summary>
    Private _formDataId As Integer


    Public ReadOnly Property FormAction() As String
        Get
            Return _formAction
        End Get
    End Property

    ''' <summary>
    ''' Get or set the FormAction value
    ''' </summary>
    Private _formAction As String = String.Empty


    ''' <summary>
    ''' Returns a string that represents the current object.
    ''' </summary> 
    '''
    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}:{2}:{3}", _source.Trim, _timeStamp.ToDateTimeString, _dataKey.Trim, _operator.Trim)
    End Function

    ''' <summary>
    ''' Orders by source, time stamp, data key, then operator, after parsing the other object's
    ''' ToString in the GetIdValue shape. The time part contains colons, so the string is split at
    ''' every colon. The first piece is the source, the last two are key and operator, and the n-3
    ''' pieces between are rejoined as the time. Example: 'Src:10:20:30:K1:OP' gives six matches,
    ''' time '10:20:30', key 'K1' and operator 'OP'. A key or operator containing a colon shifts
    ''' these positions.
    ''' </summary>
    Public Function CompareTo(ByVal IDObject As Object) As Integer Implements System.IComparable.CompareTo
        Dim CompareString As String = IDObject.ToString
        ' Matches either the text before the first colon at the start or each run of text
        ' following a colon.
        Dim RegExpr As String = "(?<=[\:])[^\:]*|^[^\:]*"
        Dim matches = Text.RegularExpressions.Regex.Matches(CompareString, RegExpr)
        Dim n As Integer = matches.Count
        Dim p_source As String = matches(0).Value.Trim
        Dim p_timestamp As Date = CDate(String.Join(":", (From m As Text.RegularExpressions.Match In matches Select m.Value).ToArray(), 1, n - 3))
        Dim p_datakey As String = matches(n - 2).Value.Trim
        Dim p_operator As String = matches(n - 1).Value.Trim

        If _source.Trim < p_source Then Return -1
        If _source.Trim > p_source Then Return 1

        If _timeStamp < p_timestamp Then Return -1
        If _timeStamp > p_timestamp Then Return 1

        If _dataKey.Trim < p_datakey Then Return -1
        If _dataKey.Trim > p_datakey Then Return 1

        If _operator.Trim < p_operator Then Return -1
        If _operator.Trim > p_operator Then Return 1

        Return 0
    End Function
    Friend Shared Function GetALOGInfo(ByVal dr As SafeDataReader) As ALOGInfo
        Return New ALOGInfo(dr)
    End Function

    ''' <summary>
    ''' Returns an instance with every field at its default: empty strings and zero id.
    ''' </summary>
    Friend Shared Function EmptyALOGInfo() As ALOGInfo
        Return New ALOGInfo()
    End Function

#Region " Constructors "
    ''' <summary>
    ''' Every string column is trimmed, matching the trimming on insert; SafeDataReader turns null
    ''' columns into default values.
    ''' </summary>
    Private Sub New(ByVal dr As SafeDataReader)
        ' Must have a private constructor.
        _source = dr.GetString("SOURCE").Trim
        _timeStamp = dr.GetDateTime("TIME_STAMP")
        _dataKey = dr.GetString("DATA_KEY").Trim
        _operator = dr.GetString("OPERATOR").Trim
        _activity = dr.GetString("ACTIVITY").Trim
        _workstation = dr.GetString("WORKSTATION").Trim
        _auditData = dr.GetString("AUDIT_DATA").Trim
        _pbfCode = dr.GetString("PBF_CODE").Trim
        _formDataId = dr.GetInt32("FORM_DATA_ID")
        _formAction = dr.GetString("FORM_ACTION").Trim
    End Sub

    Private Sub New()
        ' require use of factory methods
    End Sub

#End Region

End Class
