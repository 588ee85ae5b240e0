Imports System.Net
Imports Csla
Imports Csla.Data
Imports velvatix.Helper

Namespace SMS
''' <summary>
''' An SMS definition of the current business entity: a velvatix_RFMSC row with table code SMD,
''' whose KEY_FIELDS is the code, LOOKUP the description and PSM_DATA an element smd with the
''' attributes url (the address of the SMS gateway, where {phone} and {message} stand for the
''' number and the text), phone (the column that holds the numbers) and message (the text, where
''' {NAME} stands for the column or parameter NAME).
''' </summary>
<Serializable()> _
Public Class SMDInfo
    Inherits ReadOnlyBase(Of SMDInfo)

    Private _code As String = String.Empty
    Private _description As String = String.Empty
    Private _url As String = String.Empty
    Private _phoneField As String = String.Empty
    Private _message As String = String.Empty

    Public ReadOnly Property Code() As String
        Get
            Return _code
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _description
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return _code
    End Function

    ''' <summary>
    ''' Sends one message a row of the table through the gateway; returns how many were sent and
    ''' the error of each one that was not.
    ''' </summary>
    Public Function Run(ByVal Params As Dictionary(Of String, String), ByVal dt As DataTable) As String
        If String.IsNullOrEmpty(_url) Then ExceptionThower.BusinessRuleStop("SMS definition {0} is not defined", _code)
        Dim sent As Integer, total As Integer
        Dim errors As New Text.StringBuilder
        Using client As New WebClient With {.Encoding = Text.Encoding.UTF8}
            For Each row As DataRow In If(dt IsNot Nothing, dt.Rows.Cast(Of DataRow), Enumerable.Empty(Of DataRow))
                total += 1
                Dim phone As String = If(dt.Columns.Contains(_phoneField), StrUtilities.DNz(row(_phoneField), String.Empty).ToString.Trim, String.Empty)
                Dim text As String = Fill(_message, row, Params)
                Try
                    If String.IsNullOrEmpty(phone) Then ExceptionThower.BusinessRuleStop("No phone number")
                    client.DownloadString(_url.Replace("{phone}", Uri.EscapeDataString(phone)).Replace("{message}", Uri.EscapeDataString(text)))
                    sent += 1
                Catch ex As Exception
                    errors.AppendLine(String.Format("{0}: {1}", phone, ex.Message))
                End Try
            Next
        End Using
        Return String.Format(SatResourceProxy.ResStr("{0} of {1} messages sent"), sent, total) & Environment.NewLine & errors.ToString
    End Function

    Private Shared Function Fill(ByVal template As String, ByVal row As DataRow, ByVal params As Dictionary(Of String, String)) As String
        Dim text As String = template
        For Each column As DataColumn In row.Table.Columns
            text = text.Replace("{" & column.ColumnName & "}", StrUtilities.DNz(row(column), String.Empty).ToString)
        Next
        If params IsNot Nothing Then
            For Each param In params.Where(Function(p) Not String.IsNullOrEmpty(p.Key))
                text = text.Replace("{" & param.Key & "}", param.Value)
            Next
        End If
        Return text
    End Function

    Friend Shared Function GetSMDInfo(ByVal dr As SafeDataReader) As SMDInfo
        Dim info As New SMDInfo With {._code = dr.GetString("KEY_FIELDS").Trim, ._description = dr.GetString("LOOKUP").Trim}
        Dim data As String = dr.GetString("PSM_DATA")
        If Not String.IsNullOrEmpty(data) Then
            Dim smd As XElement = XElement.Parse(data)
            info._url = DNz(smd.@url, String.Empty)
            info._phoneField = DNz(smd.@phone, String.Empty)
            info._message = DNz(smd.@message, String.Empty)
        End If
        Return info
    End Function

    ''' <summary>
    ''' A definition that does not exist: only its code.
    ''' </summary>
    Friend Shared Function EmptySMDInfo(ByVal pCode As String) As SMDInfo
        Return New SMDInfo With {._code = If(pCode, String.Empty)}
    End Function

    Private Sub New()
        ' require use of factory methods
    End Sub
End Class
End Namespace
