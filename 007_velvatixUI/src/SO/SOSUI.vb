' Sales order selection part: the constructor builds the query definition _QD and may keep an id
' from the arguments, and both overrides read _QD. ExtractData checks the filters and sends a
' clone of _QD with the "SOHQ" command. FlexcelOutput_Asked fetches tables for _QD and passes them
' to the spreadsheet output.
Imports System.Collections.Generic
Imports System.Data
Imports Gizmox.WebGUI.Forms

Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports velvatix.Helper

Namespace SO
Partial Public Class SOSUI
    Inherits UIQueryPart

    ''' <summary>
    ''' The selection works on the sales order query; an id among the arguments names a saved
    ''' query of the user's to open.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' A failure to build the query is only reported, so the part still opens.
        Try
            _QD = QDFactory.BuildSOH_QD(False)
        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' A missing or empty id leaves _selectedID unchanged.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _selectedID = args.ID
    End Sub

    Public Overrides Function GetIdValue() As Object
        Return "SOSUI"
    End Function
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("SO")
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Sales Inquiry - Selection")
        End Get
    End Property

    Private Sub SOSUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Protected Overrides Sub FlexcelOutput_Asked(ByVal cmd As String, ByVal _templateID As String)

        Me.Cursor = Cursors.WaitCursor

        ' No Catch here, so an error from fetching or output reaches the caller, but Finally still
        ' restores the cursor.
        Try
            Dim _lst As List(Of DataTable) = DataSetFactory.GetSOHDataset(_QD)
            FlexcelOuput_WithData(_lst, cmd, _templateID)


        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    Protected Overrides Sub ExtractData()
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Each failed check only shows a message and leaves through Exit Try. If _QD was never
            ' built, this line throws and the Catch reports it.
            If _QD.Filters.Count = 0 Then
                SendMsg(SatResourceProxy.ResStr("You need to specify filter criteria first"))
                Exit Try
            ElseIf Not _QD.IsValidForSQL Then
                SendMsg(SatResourceProxy.ResStr("Filter criteria are not valid yet"))
                Exit Try
            End If

            ' The command receives the clone, not _QD itself.
            Dim _newQD As QD = _QD.Clone
            SendCmd("SOHQ", _newQD)

        Catch ex As Exception
            SendMsg(ex)
        End Try
        ' This sits after the Try, so it runs after both Exit Try paths and after a caught
        ' exception.
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
End Namespace
