' Gives the movement-entry screen its title, id and image, sets it up on load, defines a grid
' preview layout and produces documents from the current movement. Load binds the movement lines,
' shows the navigation buttons, then resets the UI, applies field authorization and decorates the
' controls, in that order. FlexcelOuput takes the movement type's default layout, or passes the
' "ML" layout list, the command and the reference to a value selector with a prompt.
' FlexcelOuput_Asked builds the data tables and routes them by command name to a report screen, an
' Excel file or a Word file.
Imports velvatix.Helper.Context
Imports velvatix.BO
Imports velvatix.Helper
Imports System.Data
Imports Gizmox.WebGUI.Forms
Imports velvatix.UI.ControlExtensions
Imports velvatix.UI.ConfigBO

Namespace PI
Partial Public Class MEUI
    Inherits cmdUIPart
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Movement Entry")
        End Get
    End Property
    Public Overrides Function GetIdValue() As Object
        Return "MEUI"
    End Function
    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("MEUI", False, Nothing)
        End Get
    End Property
    Private Sub MEUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Stops here in the designer, so no binding or resource lookup runs there.
        If DesignMode Then Exit Sub
        velvatix.UI.ControlExtensions.ReadOnlyMode(readonly1)
        ' The binding source must have its data before UIFieldAuthorizator.Apply receives it
        ' further down.
        MlinesBindingSource.DataSource = _m.Mlines
        MDLink.Text = _m.MvmntTypeInfo.Description
        _specButtons.btnFirst.Visible = True
        _specButtons.btnPrevious.Visible = True
        _specButtons.btnNext.Visible = True
        _specButtons.btnLast.Visible = True
        _specButtons.btnQuery.Visible = True
        _specButtons.btnNavPosition.Visible = True
        _specButtons.ExtendedDesc.Visible = True
        _specButtons.btnNavPosition.Text = SatResourceProxy.ResStr("Movement Line")
        lnkDocumentLink.Image = velvatixRes.ResImg("miniFile", False, Nothing)
        ' UIReset runs before the error provider and the decoration calls, so those calls work on
        ' reset controls.
        UIReset()
        Part.SetCatMappingLink(Me)
        velvatix.UI.UIFieldAuthorizator.Apply(MlinesBindingSource)
        SetupErrorProvider()
        DecorateTextBoxes()
        DecorateCostBoxes()
        DecorateMBoxes()
        DecorateActionBar()
    End Sub
#Region "grid preview configuration"

    ''' <summary>
    ''' Value1 uses the business value format and is summed. AnalM0 to AnalM9 get the captions M0 to
    ''' M9.
    ''' </summary>
    Public Shared Preview_Layout As GridExCol() =
                                    {New GridExCol("BatchLine", False),
                                     New GridExCol("MvmntRef", False),
                                     New GridExCol("ItemCode", False),
                                     New GridExCol("Quantity", False),
                                     New GridExCol("Value1", String.Empty, velvatixContext.FormatStr_BusinessValue, AggregateFunction.Sum, False),
                                     New GridExCol("AnalM0", "M0", False),
                                     New GridExCol("AnalM1", "M1", False),
                                     New GridExCol("AnalM2", "M2", False),
                                     New GridExCol("AnalM3", "M3", False),
                                     New GridExCol("AnalM4", "M4", False),
                                     New GridExCol("AnalM5", "M5", False),
                                     New GridExCol("AnalM6", "M6", False),
                                     New GridExCol("AnalM7", "M7", False),
                                     New GridExCol("AnalM8", "M8", False),
                                     New GridExCol("AnalM9", "M9", False)}

#End Region
    Private Sub FlexcelOuput(cmd As String, Optional ref As String = "")
        Dim template As String = _m.MvmntTypeInfo.DocFormat
        Dim l As RDInfoList = RDInfoList.GetRDInfoList_ByLayoutType("ML")
        ' An empty or missing DocFormat sends the command and reference on to the selector instead
        ' of producing output now.
        If String.IsNullOrEmpty(template) Then
            ValueSelector.SelectValue(l, Me, SatResourceProxy.ResStr("Movement doesn't have a default layout. Please select one layout below"), cmd, ref, Nothing, "")
        Else
            FlexcelOuput_Asked(cmd, template, ref)
        End If
    End Sub
    Private Sub FlexcelOuput_Asked(cmd As String, _template As String, Optional ref As String = "")
        ' An empty template does nothing, and the cursor is not changed.
        If Not String.IsNullOrEmpty(_template) Then
            Me.Cursor = Cursors.WaitCursor
            Dim al As List(Of DataTable)
            ' A non-empty ref loads the data by that reference. Otherwise the data comes from the
            ' current movement _m.
            If Not String.IsNullOrEmpty(ref) Then
                al = DataSetFactory.GetMQDataset(ref, "")
            Else
                al = DataSetFactory.GetMQDataset(_m)
            End If

            ' The match is exact and case-sensitive. Report and Print both open the report screen
            ' with the same layout code and tables.
            If cmd = "Report" OrElse cmd = "Print" Then
                Me.SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = al})
            ElseIf cmd = "Excel" Then
#Region "report in excel"
                Dim _out As String = FlexelReporter.CreateReport(al, _template, Nothing)
                ' The Excel output is opened with Process_Start, while the Word output below goes
                ' through DownloadGateway.
                Process_Start(_out)
                ' Both {0} placeholders receive the template code, not the path of the created
                ' file.
                Me.SendMsg(SatResourceProxy.ResStr("Movement data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
#End Region
            ElseIf cmd = "Word" Then
#Region "report in word"
                Dim _out As String = RtfReporter.CreateReport(al, _template, Nothing)
                DownloadGateway.Start(_out, Me)
                Me.SendMsg(SatResourceProxy.ResStr("Movement data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _template)
#End Region
            End If
            ' The cursor is restored after every branch, including a command that matched none of
            ' them.
            Me.Cursor = Cursors.Arrow
        End If
    End Sub
End Class
End Namespace
