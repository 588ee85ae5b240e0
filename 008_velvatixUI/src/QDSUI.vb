' Handles the selection step for a query run and turns the query (_QD) into output or template
' actions. Print, Report and Excel normally go to the base UIQueryPart. A system query (DAG
' "SYSTM") that records an original query id is instead cloned from that original and reported
' here directly. Design opens the local Flexcel template for the query if one exists, and Upload
' sends the query's template through Uploader. Every route through RouteCommand ends by restoring
' the arrow cursor.
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.BO.SQLBuilder


Public Class QDSUI
    Inherits UIQueryPart

    Public Overrides ReadOnly Property SystemCalledOnly As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "QDSUI"
    End Function
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Run Query - Selection")
        End Get
    End Property
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return CType(ResImg("QD"), Global.System.Drawing.Image)
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            Return DNz(_QD.Description)
        End Get
    End Property

    Private Sub QDSUI_Load(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Sets the wait cursor but does not restore it; RouteCommand resets it after this returns.
    ''' Print and Report both go to the DGUI part with the given query. Excel and Word write a file,
    ''' report its name and open it.
    ''' </summary>
    Private Sub Report(cmd As String, pQD As QD)
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Select Case cmd
            Case "Print", "Report"
                SendCmd("DGUI", pQD)
            Case "Excel"
                Dim FileName As String = FlexelReporter.CreateReport(pQD, Nothing)
                Me.SendMsg(ResStr("Data has been report to the Excel file {0}. Openning {0} ..."), FileName.FileName)
                Process_Start(FileName)
            Case "Word"
                Dim FileName As String = RtfReporter.CreateReport(pQD, Nothing)
                Me.SendMsg(ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), FileName.FileName)
                Process_Start(FileName)
        End Select
    End Sub

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Print", "Report", "Excel"
                    ' Both conditions are needed, so a system query without an original id is left
                    ' to the base class.
                    If _QD.DAG = "SYSTM" AndAlso Not String.IsNullOrEmpty(_QD._originalQdId) Then
                        Dim NewQD As QD = _QD.CloneOldQD(_QD._originalQdId)
                        Report(cmd, NewQD)
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                Case "Design"
                    ' Exit Try jumps to the cursor reset below when no query is attached.
                    If _QD Is Nothing Then Exit Try

                    ' The template path is derived from the query id: the id is normalized as a
                    ' table name, then mapped to a template name by FlexcelRepository.
                    Dim fileName As String = BO.FlexelReporter.NormalizeTableName(_QD.QdId)
                    fileName = FlexcelRepository.GetTemplateName(fileName)
                    If My.Computer.FileSystem.FileExists(fileName) Then
                        Process_Start(fileName)   'Openning local file for designing
                        SendMsg(ResStr("Openning local copy of the report template"))
                    Else
                        ' Without a local file, the user is told to run the report first, which
                        ' implies the template file does not exist locally until then.
                        ConfirmDialog.Confirm(ResStr("No local template found. Please run report first"))
                    End If

                Case "Upload"
                    If _QD Is Nothing Then Exit Try
                    Uploader.UploadReportTemplate(_QD.QdId)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Runs after every branch, including those whose errors were caught above.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

End Class
