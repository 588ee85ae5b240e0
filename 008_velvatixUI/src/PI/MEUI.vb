Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.UI.UIReportHelper
Imports System.ComponentModel
Imports System.Collections.Generic
Imports Gizmox.WebGUI.Common.Interfaces
Imports System.Linq
Imports Gizmox.WebGUI.Forms.Layout
Imports Gizmox.WebGUI.Common.Gateways
Imports System.Data

Namespace PI
Partial Public Class MEUI
    Inherits cmdUIPart

    ''' <summary>
    ''' Only Value1 has an aggregate; its column sums the line values in the business value format.
    ''' The layout is Shared, so every MEUI instance uses the same column set.
    ''' </summary>
    Private Shared Preview_Layout As ListViewExtension.GridExCol() = { _
        New ListViewExtension.GridExCol("BatchLine", False), _
        New ListViewExtension.GridExCol("MvmntRef", False), _
        New ListViewExtension.GridExCol("ItemCode", False), _
        New ListViewExtension.GridExCol("Quantity", False), _
        New ListViewExtension.GridExCol("Value1", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_BusinessValue(), AggregateFunction.Sum, False), _
        New ListViewExtension.GridExCol("AnalM0", "M0", False), _
        New ListViewExtension.GridExCol("AnalM1", "M1", False), _
        New ListViewExtension.GridExCol("AnalM2", "M2", False), _
        New ListViewExtension.GridExCol("AnalM3", "M3", False), _
        New ListViewExtension.GridExCol("AnalM4", "M4", False), _
        New ListViewExtension.GridExCol("AnalM5", "M5", False), _
        New ListViewExtension.GridExCol("AnalM6", "M6", False), _
        New ListViewExtension.GridExCol("AnalM7", "M7", False), _
        New ListViewExtension.GridExCol("AnalM8", "M8", False), _
        New ListViewExtension.GridExCol("AnalM9", "M9", False)}

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Movement Entry")
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        ' This fixed id is the same for every instance of this part.
        Return "MEUI"
    End Function

    Public Overrides ReadOnly Property Image() As ResourceHandle
        Get
            Return velvatixRes.ResImg("MEUI", False, Nothing)
        End Get
    End Property

    ' Synchronising Screen fields with BO object.
#Region "Screen Synch"
    Private _m As Movement

    'Binding on form load. 3 layers concept. BO is mostly an independent layer.
    '- Available live fields are the ones seen in the binding screen drop downs.
    '- Editable fields need be tags this way on screen designer (right side panel).
    ' Fields set as Readonly can be written by code
    Private Sub MEUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' _m must already be assigned before Load runs, because it is used here without a null
        ' check to bind the lines and read the movement type.
        If Not DesignMode Then
            velvatix.UI.ControlExtensions.ReadOnlyMode(readonly1)

            'BINDING to Movement LIST
            MlinesBindingSource.DataSource = (_m.Mlines)
            MDLink.Text = _m.MvmntTypeInfo.Description

            ' exceptionally activates the later part of standard commands
            _specButtons.btnFirst.Visible = True
            _specButtons.btnPrevious.Visible = True
            _specButtons.btnNext.Visible = True
            _specButtons.btnLast.Visible = True
            _specButtons.btnQuery.Visible = True
            _specButtons.btnNavPosition.Visible = True
            _specButtons.ExtendedDesc.Visible = True

            ' general format
            _specButtons.btnNavPosition.Text = SatResourceProxy.ResStr("Movement Line")

            lnkDocumentLink.Image = velvatixRes.ResImg("miniFile", False, Nothing)

            ' reset of UI elements values/links
            UIReset()

            MyBase.Part.SetCatMappingLink(Me)
            UIFieldAuthorizator.Apply(Me.MlinesBindingSource)

            Me.SetupErrorProvider()

            DecorateTextBoxes()
            DecorateCostBoxes()
            DecorateMBoxes()
            DecorateActionBar()

            'End of BINDING
        End If
    End Sub

#End Region
#Region " Specific history WriteLog"

#End Region
#Region "Reporting"
    Private Sub FlexcelOuput(ByVal cmd As String, Optional ByVal ref As String = "")
        ' SESSION 5: USED ONLY FOR Data Layout PROOF OF CONCEPT
        ' SESSION 8: NEW IMPL. User selects the design to finally apply

        'SESSION 2013 : the structure defined gives us the document to select
        Dim _template = _m.MvmntTypeInfo.DocFormat
        Dim _rdList As RDInfoList
        ' The "ML" layout list is loaded on every call, though only the no-default branch uses it.
        _rdList = RDInfoList.GetRDInfoList_ByLayoutType("ML")

        ' If no template has a default the user can select one
        If String.IsNullOrEmpty(_template) Then
            ' The cmd and ref values are handed to the selector along with the layout list, so the
            ' chosen layout can be applied to the same output request.
            ValueSelector.SelectValue(_rdList, Me, SatResourceProxy.ResStr("Movement doesn't have a default layout. Please select one layout below"), _
                                      cmd, ref, Nothing, "")

            ' As all implementations need a per instance selection we go to the Asked option and forget the Selection
        Else
            FlexcelOuput_Asked(cmd, _template, ref)
        End If
    End Sub


    Private Sub FlexcelOuput_Asked(ByVal cmd As String, ByVal _template As String, Optional ByVal ref As String = "")

        ' An empty template produces no output and leaves the cursor unchanged.
        If Not String.IsNullOrEmpty(_template) Then
            Cursor = Cursors.WaitCursor
            Dim _data As List(Of DataTable)
            ' A non-empty ref builds the data from that reference instead of from the movement
            ' currently on screen.
            If Not String.IsNullOrEmpty(ref) Then
                _data = DataSetFactory.GetMQDataset(ref, "")
            Else
                _data = DataSetFactory.GetMQDataset(_m)
            End If

            Dim _outputName As String
            Dim _outputNameDoc As String

            ' Report and Print send the same request. Any other cmd value builds the dataset but
            ' produces no output.
            If cmd = "Report" OrElse cmd = "Print" Then

                SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = _data})

            ElseIf cmd = "Excel" Then
                _outputName = FlexelReporter.CreateReport(_data, _template, Nothing)
                ' The Excel file is opened with Process_Start, while the Word file below is sent
                ' through DownloadGateway.
                Process_Start(_outputName)

                ' The {0} in the message is filled with the template code, not with _outputName.
                SendMsg(SatResourceProxy.ResStr("Movement data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)

            ElseIf cmd = "Word" Then
                _outputNameDoc = RtfReporter.CreateReport(_data, _template, Nothing)
                DownloadGateway.Start(_outputNameDoc, Me)

                SendMsg(SatResourceProxy.ResStr("Movement data has been report to the Word file {0}.doc. Openning {0}.doc ..."), _template)

            End If

            Cursor = Cursors.Arrow
        End If

    End Sub


#End Region

    Private Sub lnkDocumentLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkDocumentLink.Click

    End Sub


End Class
End Namespace
