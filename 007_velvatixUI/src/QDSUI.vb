' Hosts the query definition _QD chosen for running and turns the user's output commands into
' reports. For Print, Report and Excel, a query whose DAG is "SYSTM" and that has an original id
' is reported from a clone of that original; any other query goes to the base class. Report sends
' printing to the DGUI part, or creates an Excel or Word file and opens it. Design opens the local
' report template when one exists, and Upload uploads the template. The wait cursor set in Report
' is reset at the end of RouteCommand.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.VELVATIXSys
Imports Gizmox.WebGUI.Forms
Imports System.Drawing
Imports velvatix.DAL
''' <summary>
''' user's copy of the clone. Can be modified and save back to db
''' </summary>
''' <remarks></remarks>
Public Class QDSUI

	Inherits UIQueryPart

	Public Overrides ReadOnly Property SystemCalledOnly() As Boolean
        Get
            Return True
        End Get
    End Property
	''' <summary>
	''' return a key value to identify/cached the part
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Overrides Function GetIdValue() As Object
		Return "QDSUI"
	End Function

	Public Overrides ReadOnly Property PartTitle() As String
		Get
			Return SatResourceProxy.ResStr("Run Query - Selection")
		End Get
	End Property

	Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
		Get
			Return SatResourceProxy.ResImg("QD", Nothing)
		End Get
	End Property

	Public Overrides ReadOnly Property ExtendedDescriptn() As String
		Get
			' The description goes through DNz with String.Empty as the default value.
			Return StrUtilities.DNz(_QD.Description, String.Empty)
		End Get
	End Property

	Private Sub QDSUI_Load(sender As Object, e As EventArgs)

	End Sub

	Private Sub Report(cmd As String, pQD As QD)
		' This wait cursor is reset to the arrow by the caller, RouteCommand, after it returns.
		Me.Cursor = Cursors.WaitCursor
		Select Case cmd
			Case "Print", "Report"
				SendCmd("DGUI", pQD)
			Case "Excel"
				' The report call returns the path of the created file; the message shows only its
				' file name, and Process_Start opens the full path.
				Dim result = FlexelReporter.CreateReport(pQD, Nothing, Nothing)
				SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}. Openning {0} ..."), FileName(result))
				Process_Start(result)
			Case "Word"
				Dim result = RtfReporter.CreateReport(pQD, Nothing, Nothing)
				SendMsg(SatResourceProxy.ResStr("Data has been report to the Word file {0}.doc. Openning {0}.doc ..."), FileName(result))
				Process_Start(result)
		End Select
    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                ' Word is not in this list, so it takes the Case Else branch to the base class.
                Case "Print", "Report", "Excel"
                    ' For example, a query with DAG "SYSTM" and _originalQdId "A1" is reported
                    ' from a clone of A1; if the DAG differs or the original id is empty, the base
                    ' class handles the command.
                    If _QD.DAG = "SYSTM" AndAlso Not String.IsNullOrEmpty(_QD._originalQdId) Then
                        Dim oldQD As QD = _QD.CloneOldQD(_QD._originalQdId)
                        Report(cmd, oldQD)
                    Else
                        MyBase.RouteCommand(cmd)
                    End If
                Case "Design"
                    If Not IsNothing(_QD) Then
                        ' The template path comes from the normalized query id resolved by the
                        ' repository, and it is opened only if that file already exists locally.
                        Dim templateFile = FlexelReporter.NormalizeTableName(_QD.QdId)
                        templateFile = FlexcelRepository.GetTemplateName(templateFile)
                        If My.Computer.FileSystem.FileExists(templateFile) Then
                            Process_Start(templateFile)
                            SendMsg(SatResourceProxy.ResStr("Openning local copy of the report template"))
                        Else
                            ConfirmDialog.Confirm(SatResourceProxy.ResStr("No local template found. Please run report first"))
                        End If
                    End If
                Case "Upload"
                    If Not IsNothing(_QD) Then
                        Uploader.UploadReportTemplate(_QD.QdId)
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' Because this line is outside the Try, the cursor is restored after success and after a
        ' reported error alike.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
