' Runs a filtered inquiry screen built around one query definition, _QD, which the constructor
' creates. ExtractData checks _QD and hands a clone of it off under the "EEVQ" command.
' FlexcelOutput_Asked builds a dataset from the same _QD to fill a report template. Failures are
' reported through SendMsg rather than rethrown.
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports velvatix.BO.SQLBuilder.QDFactory
Imports velvatix.BO.SQLBuilder
Imports velvatix.BO
Imports velvatix.BO.HR
Imports Csla

Namespace HR
Public Class EEVSUI
    Inherits UIQueryPart
    Public Sub New(ByVal Args As velvatixCmdArgs)
        InitializeComponent()
        _ReportLayoutType = "EEV"
        SecurityKey = GetType(EEV).ToString
        ' If building the query fails, the error is shown and construction still finishes.
        Try
            _QD = BuildEventInquiry()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' A missing or empty ID leaves _selectedID untouched.
        If Args IsNot Nothing AndAlso Not String.IsNullOrEmpty(Args.ID) Then
            _selectedID = Args.ID
        End If

    End Sub
    Public Overrides Function GetIdValue() As Object
        Return "EEVSUI"
    End Function

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("EEV")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("EEVS")
        End Get
    End Property

    Protected Overrides Sub FlexcelOutput_Asked(ByVal cmd As String, ByVal _templateId As String)
        ' With no template id, the preview is cancelled before any data is fetched.
        If String.IsNullOrEmpty(_templateId) Then
            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Exit Sub
        End If

        Dim _dsList = DataSetFactory.GetEventDataset(_QD)

        FlexcelOuput_WithData(_dsList, cmd, _templateId)

    End Sub
    Protected Overrides Sub ExtractData()
        Me.Cursor = Cursors.WaitCursor
        Try
            If _QD.Filters.Count = 0 Then
                SendMsg(SatResourceProxy.ResStr("You need to specify filter criteria first"))
                ' Exit Try skips the Catch and lands on the cursor reset, so each early exit still
                ' restores the arrow cursor.
                Exit Try
            End If
            If _QD.IsValidForSQL = False Then
                SendMsg(SatResourceProxy.ResStr("Filter criteria are not valid yet"))
                Exit Try
            Else
                SendCmd("EEVQ", _QD.Clone)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
