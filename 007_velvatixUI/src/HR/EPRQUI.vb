' Shows payroll entries in a grid, either the rows of a saved query or those of one employee, and
' lets the user approve, post, reset, delete and export them. The constructor stores the query or
' employee code, the Load handler applies the grid layout and column labels, and RefreshUIPart
' loads the list and binds it. RouteCommand turns toolbar commands into dialogs, and the real work
' runs in DialogClosed once a dialog closes. After each change the list revision is posted and
' RefreshUIPart reloads the grid, so the display always comes from a fresh fetch.
Imports velvatix.BO.HR
Imports velvatix.BO
Imports velvatix.Helper
Imports System.IO
Imports Gizmox.WebGUI.Forms

Namespace HR
Partial Public Class EPRQUI
    Inherits velvatix.UI.UISheetDGV

    ''' <summary>
    ''' Column layout shared by every instance, used both for decorating a saved layout and for
    ''' building the grid from scratch. SValue01 to SValue20 are summed with "#,###.00" but start
    ''' hidden until DecorateColLabel finds a label for them. Value01 to Value20 have no aggregate
    ''' and stay hidden. SBaseSalary is summed and shaded light yellow.
    ''' </summary>
    Friend Shared GridExCol_EPRQ As GridExCol() = {
        New GridExCol("JrnalNo", False),
        New GridExCol("EmplCode", False),
        New GridExCol("FirstName", False),
        New GridExCol("MidName", False),
        New GridExCol("LastName", False),
        New GridExCol("Treference", String.Empty, True),
        New GridExCol("Period", "Period", True),
        New GridExCol("TransDate", "Date", True),
        New GridExCol("Descriptn", String.Empty, True),
        New GridExCol("SBaseSalary", "", "#,###.00", AggregateFunction.Sum, False) With {._ColorBG = System.Drawing.Color.LightYellow},
        New GridExCol("BaseSalary", String.Empty, True) With {._hide = True},
        New GridExCol("SValue01", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue02", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue03", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue04", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue05", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue06", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue07", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue08", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue09", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue10", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue11", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue12", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue13", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue14", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue15", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue16", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue17", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue18", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue19", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SValue20", String.Empty, "#,###.00", AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("Value01", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value02", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value03", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value04", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value05", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value06", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value07", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value08", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value09", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value10", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value11", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value12", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value13", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value14", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value15", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value16", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value17", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value18", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value19", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("Value20", String.Empty, "#,###.00", AggregateFunction.None, True) With {._hide = True},
        New GridExCol("ConvCode", "CN", True),
        New GridExCol("AnalY0", "Y0", True),
        New GridExCol("AnalY1", "Y1", True),
        New GridExCol("AnalY2", "Y2", True),
        New GridExCol("AnalY3", "Y3", True),
        New GridExCol("AnalY4", "Y4", True),
        New GridExCol("AnalY5", "Y5", True),
        New GridExCol("AnalY6", "Y6", True),
        New GridExCol("AnalY7", "Y7", True),
        New GridExCol("AnalY8", "Y8", True),
        New GridExCol("AnalY9", "Y9", True),
        New GridExCol("PostedBy", False)
    }

#Region "Properties"
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatix.UI.velvatixRes.ResImg("EPR")
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr("EPR")
        End Get
    End Property

    ''' <summary>
    ''' The employee code takes precedence here, but RefreshUIPart checks the query first. When both
    ''' are set, the caption names the employee while the rows come from the query. For example,
    ''' _emplCode "E001" gives the localized EmplCode label followed by ":E001".
    ''' </summary>
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            If Not String.IsNullOrEmpty(_emplCode) Then
                Return String.Format("{0}:{1}", SatResourceProxy.ResStr("EmplCode"), _emplCode)
            ElseIf _qd IsNot Nothing Then
                Return _qd.Description
            Else
                Return String.Empty
            End If
        End Get
    End Property
#End Region

#Region "Overrides"
    ''' <summary>
    ''' The same constant is returned for every instance, whatever query or employee it shows.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "EPRQUI"
    End Function
#End Region
    ''' <summary>The employee whose payroll entries the screen lists where no query is given.</summary>
    Private _emplCode As String = String.Empty

    ''' <summary>
    ''' Lists the payroll entries of the query the arguments hand over (the selection screen's Extract), else
    ''' those of the employee they name.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' With no arguments, both sources stay empty and RefreshUIPart binds a new empty list.
        If args IsNot Nothing Then
            ' Only a QD business object is kept as the query. _emplCode is copied from args.ID in
            ' every case, and the later String.IsNullOrEmpty checks accept both Nothing and empty.
            If TypeOf args.BO Is BO.SQLBuilder.QD Then _qd = args.BO
            _emplCode = args.ID
        End If
    End Sub

    ''' <summary>
    ''' Order matters: layout first, then first cell, then labels, then field authorization. The
    ''' labels and authorization are the last settings this handler writes to the columns.
    ''' </summary>
    Private Sub EPRQUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Tries the saved layout first. If loading or decorating throws, the Catch rebuilds the
        ' grid from GridExCol_EPRQ instead.
        Try
            LoadLayout()
            GridEX1.DecorateMeWithLayout(GridExCol_EPRQ)
        Catch ex As Exception
            ' Fallback path: global grid settings, column arrangement from the shared array,
            ' localized headers, then decoration. A failure here is only logged, and the handler
            ' carries on with the steps after the Try.
            Try
                GridEX1.SetGridGlobalProperties()
                GridEX1.ArrangeMyColumnsWithLayout(GridExCol_EPRQ)
                Localization.Localize(GridEX1)
                GridEX1.DecorateMeWithLayout(GridExCol_EPRQ)
            Catch ex1 As Exception
                TextLogger.Log(ex1)
            End Try

        End Try
        GridEX1.SetFirstCurrentCell
        ' The query button is hidden, so the rows always come from the arguments given to the
        ' constructor.
        Me._specButtons.btnQuery.Visible = False
        ' Runs after the layout is in place, so a column shown by a label is not hidden again by
        ' the decoration above.
        DecorateColLabel()
        UI.UIFieldAuthorizator.Apply(GridEX1)
    End Sub
    ''' <summary>
    ''' Chooses the data source in fixed precedence: query, then employee code, then an empty list.
    ''' Every command that changes entries calls this afterwards to reload from the back end.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        Me.Cursor = Cursors.WaitCursor

        If Me._qd IsNot Nothing Then
            Me._List = BO.HR.EPRList.GetByQD(Me._qd)
        ElseIf Not String.IsNullOrEmpty(Me._emplCode) Then
            Me._List = BO.HR.EPRList.GetByEmpl(Me._emplCode)
        Else
            Me._List = BO.HR.EPRList.NewEPRList
        End If

        ' Binding replaces the grid rows, so the current cell is set again before the base reset
        ' runs.
        BindBO()
        GridEX1.SetFirstCurrentCell
        MyBase.UIReset()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub DecorateColLabel()
        ' One Try covers every slot and the Catch logs the error. The first failing column lookup
        ' ends labelling for all later slots and the ExtDate headers, and the screen opens with
        ' default headers for them.
        Try
            ' Labels are read once and applied slot by slot. An empty label leaves that slot's
            ' columns as the layout set them.
            Dim lbl As BO.HR.HRLAB = BO.HR.HRLAB.GetLBL
            ' For example, EprValue01 = "Bonus" sets the SValue01 header to "Bonus" and makes it
            ' visible, and sets the still-hidden Value01 header to "_:Bonus".
            If Not String.IsNullOrEmpty(lbl.EprValue01) Then
                GridEX1.Columns("SValue01").HeaderText = lbl.EprValue01
                GridEX1.Columns("SValue01").Visible = True
                GridEX1.Columns("Value01").HeaderText = "_:" & lbl.EprValue01

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue02) Then
                GridEX1.Columns("SValue02").HeaderText = lbl.EprValue02
                GridEX1.Columns("SValue02").Visible = True
                GridEX1.Columns("Value02").HeaderText = "_:" & lbl.EprValue02

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue03) Then
                GridEX1.Columns("SValue03").HeaderText = lbl.EprValue03
                GridEX1.Columns("SValue03").Visible = True
                GridEX1.Columns("Value03").HeaderText = "_:" & lbl.EprValue03

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue04) Then
                GridEX1.Columns("SValue04").HeaderText = lbl.EprValue04
                GridEX1.Columns("SValue04").Visible = True
                GridEX1.Columns("Value04").HeaderText = "_:" & lbl.EprValue04

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue05) Then
                GridEX1.Columns("SValue05").HeaderText = lbl.EprValue05
                GridEX1.Columns("SValue05").Visible = True
                GridEX1.Columns("Value05").HeaderText = "_:" & lbl.EprValue05

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue06) Then
                GridEX1.Columns("SValue06").HeaderText = lbl.EprValue06
                GridEX1.Columns("SValue06").Visible = True
                GridEX1.Columns("Value06").HeaderText = "_:" & lbl.EprValue06

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue07) Then
                GridEX1.Columns("SValue07").HeaderText = lbl.EprValue07
                GridEX1.Columns("SValue07").Visible = True
                GridEX1.Columns("Value07").HeaderText = "_:" & lbl.EprValue07

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue08) Then
                GridEX1.Columns("SValue08").HeaderText = lbl.EprValue08
                GridEX1.Columns("SValue08").Visible = True
                GridEX1.Columns("Value08").HeaderText = "_:" & lbl.EprValue08

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue09) Then
                GridEX1.Columns("SValue09").HeaderText = lbl.EprValue09
                GridEX1.Columns("SValue09").Visible = True
                GridEX1.Columns("Value09").HeaderText = "_:" & lbl.EprValue09

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue10) Then
                GridEX1.Columns("SValue10").HeaderText = lbl.EprValue10
                GridEX1.Columns("SValue10").Visible = True
                GridEX1.Columns("Value10").HeaderText = "_:" & lbl.EprValue10

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue11) Then
                GridEX1.Columns("SValue11").HeaderText = lbl.EprValue11
                GridEX1.Columns("SValue11").Visible = True
                GridEX1.Columns("Value11").HeaderText = "_:" & lbl.EprValue11

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue12) Then
                GridEX1.Columns("SValue12").HeaderText = lbl.EprValue12
                GridEX1.Columns("SValue12").Visible = True
                GridEX1.Columns("Value12").HeaderText = "_:" & lbl.EprValue12

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue13) Then
                GridEX1.Columns("SValue13").HeaderText = lbl.EprValue13
                GridEX1.Columns("SValue13").Visible = True
                GridEX1.Columns("Value13").HeaderText = "_:" & lbl.EprValue13

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue14) Then
                GridEX1.Columns("SValue14").HeaderText = lbl.EprValue14
                GridEX1.Columns("SValue14").Visible = True
                GridEX1.Columns("Value14").HeaderText = "_:" & lbl.EprValue14

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue15) Then
                GridEX1.Columns("SValue15").HeaderText = lbl.EprValue15
                GridEX1.Columns("SValue15").Visible = True
                GridEX1.Columns("Value15").HeaderText = "_:" & lbl.EprValue15

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue16) Then
                GridEX1.Columns("SValue16").HeaderText = lbl.EprValue16
                GridEX1.Columns("SValue16").Visible = True
                GridEX1.Columns("Value16").HeaderText = "_:" & lbl.EprValue16

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue17) Then
                GridEX1.Columns("SValue17").HeaderText = lbl.EprValue17
                GridEX1.Columns("SValue17").Visible = True
                GridEX1.Columns("Value17").HeaderText = "_:" & lbl.EprValue17

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue18) Then
                GridEX1.Columns("SValue18").HeaderText = lbl.EprValue18
                GridEX1.Columns("SValue18").Visible = True
                GridEX1.Columns("Value18").HeaderText = "_:" & lbl.EprValue18

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue19) Then
                GridEX1.Columns("SValue19").HeaderText = lbl.EprValue19
                GridEX1.Columns("SValue19").Visible = True
                GridEX1.Columns("Value19").HeaderText = "_:" & lbl.EprValue19

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue20) Then
                GridEX1.Columns("SValue20").HeaderText = lbl.EprValue20
                GridEX1.Columns("SValue20").Visible = True
                GridEX1.Columns("Value20").HeaderText = "_:" & lbl.EprValue20

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue21) Then
                GridEX1.Columns("SValue21").HeaderText = lbl.EprValue21
                GridEX1.Columns("SValue21").Visible = True
                GridEX1.Columns("Value21").HeaderText = "_:" & lbl.EprValue21

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue22) Then
                GridEX1.Columns("SValue22").HeaderText = lbl.EprValue22
                GridEX1.Columns("SValue22").Visible = True
                GridEX1.Columns("Value22").HeaderText = "_:" & lbl.EprValue22

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue23) Then
                GridEX1.Columns("SValue23").HeaderText = lbl.EprValue23
                GridEX1.Columns("SValue23").Visible = True
                GridEX1.Columns("Value23").HeaderText = "_:" & lbl.EprValue23

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue24) Then
                GridEX1.Columns("SValue24").HeaderText = lbl.EprValue24
                GridEX1.Columns("SValue24").Visible = True
                GridEX1.Columns("Value24").HeaderText = "_:" & lbl.EprValue24

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue25) Then
                GridEX1.Columns("SValue25").HeaderText = lbl.EprValue25
                GridEX1.Columns("SValue25").Visible = True
                GridEX1.Columns("Value25").HeaderText = "_:" & lbl.EprValue25

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue26) Then
                GridEX1.Columns("SValue26").HeaderText = lbl.EprValue26
                GridEX1.Columns("SValue26").Visible = True
                GridEX1.Columns("Value26").HeaderText = "_:" & lbl.EprValue26

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue27) Then
                GridEX1.Columns("SValue27").HeaderText = lbl.EprValue27
                GridEX1.Columns("SValue27").Visible = True
                GridEX1.Columns("Value27").HeaderText = "_:" & lbl.EprValue27

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue28) Then
                GridEX1.Columns("SValue28").HeaderText = lbl.EprValue28
                GridEX1.Columns("SValue28").Visible = True
                GridEX1.Columns("Value28").HeaderText = "_:" & lbl.EprValue28

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue29) Then
                GridEX1.Columns("SValue29").HeaderText = lbl.EprValue29
                GridEX1.Columns("SValue29").Visible = True
                GridEX1.Columns("Value29").HeaderText = "_:" & lbl.EprValue29

            End If
            If Not String.IsNullOrEmpty(lbl.EprValue30) Then
                GridEX1.Columns("SValue30").HeaderText = lbl.EprValue30
                GridEX1.Columns("SValue30").Visible = True
                GridEX1.Columns("Value30").HeaderText = "_:" & lbl.EprValue30

            End If

            ' Date columns are only renamed here. Their visibility is not changed.
            If Not String.IsNullOrEmpty(lbl.EprExtDate1) Then
                GridEX1.Columns("ExtDate1").HeaderText = lbl.EprExtDate1
            End If
            If Not String.IsNullOrEmpty(lbl.EprExtDate2) Then
                GridEX1.Columns("ExtDate2").HeaderText = lbl.EprExtDate2
            End If
            If Not String.IsNullOrEmpty(lbl.EprExtDate3) Then
                GridEX1.Columns("ExtDate3").HeaderText = lbl.EprExtDate3
            End If
            If Not String.IsNullOrEmpty(lbl.EprExtDate4) Then
                GridEX1.Columns("ExtDate4").HeaderText = lbl.EprExtDate4
            End If
            If Not String.IsNullOrEmpty(lbl.EprExtDate5) Then
                GridEX1.Columns("ExtDate5").HeaderText = lbl.EprExtDate5
            End If

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the business object bound to the grid's current row. With no current row, or no
    ''' bound object, it raises a business-rule stop with a message, and the Return Nothing after it
    ''' is reached only if that call returns.
    ''' </summary>
    Private Function GetCurrentEPR() As BO.HR.EPR
        If Not GridEX1.CurrentRow Is Nothing AndAlso
        DGVExtension.DataRow(GridEX1.CurrentRow) IsNot Nothing Then
            Return CType(DGVExtension.DataRow(GridEX1.CurrentRow), BO.HR.EPR)
        Else
            ExceptionThower.BusinessRuleStop("Please select a Contract to work with")
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Works on the checked rows whose bound object is an EPR, keeping grid order. Rows bound to
    ''' anything else are skipped.
    ''' </summary>
    Private Function GetSelectedEPREntries() As List(Of BO.HR.EPR)
        Dim _checkedEPR As New List(Of BO.HR.EPR)
        For Each row As Gizmox.WebGUI.Forms.DataGridViewRow In DGVExtension.GetCheckedRows(GridEX1)
            If Not row Is Nothing AndAlso
      DGVExtension.DataRow(row) IsNot Nothing AndAlso
      TypeOf DGVExtension.DataRow(row) Is BO.HR.EPR Then
                _checkedEPR.Add(DGVExtension.DataRow(row))
            End If
        Next
        ' With nothing checked, it falls back to the current row, so a command acts on that single
        ' row. With no current row, GetCurrentEPR stops the command.
        If _checkedEPR.Count = 0 Then
            _checkedEPR.Add(GetCurrentEPR)
        End If
        Return _checkedEPR
    End Function

    ''' <summary>
    ''' Picks the report layout from the registered layouts of type "EPR". With none, it uses the
    ''' built-in "EPRQ" code. With exactly one, it uses that layout directly. With more, it asks the
    ''' user, and the choice comes back through DialogClosed.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String)
        Dim _fo As List(Of BO.RDInfo) = BO.RDInfoList.GetRDInfoList.Where(Function(info) info.LayoutType = "EPR").ToList
        If _fo.Count = 0 Then
            FlexcelOuput_Asked(cmd, "EPRQ")
        ElseIf _fo.Count = 1 Then
            FlexcelOuput_Asked(cmd, _fo(0).Code)
        Else
            ' The dialog name and the attached command string are what DialogClosed relies on to
            ' resume with FlexcelOuput_Asked.
            ValueSelector.SelectValue(_fo, Me, SatResourceProxy.ResStr("Please select one layout below"),
                                           "FlexcelSelectTemplate", cmd)
        End If
    End Sub

    ''' <summary>
    ''' Produces the output for one command and template. An empty template only shows a message. A
    ''' command other than the three named ones does nothing beyond switching the cursor.
    ''' </summary>
    Private Sub FlexcelOuput_Asked(ByVal cmd As String, ByVal _template As String)
        If String.IsNullOrEmpty(_template) Then
            SendMsg(SatResourceProxy.ResStr("Timesheet template is not defined"))
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Every loaded entry is exported, not only the checked rows.
        Dim _lst As List(Of DataTable) = CType(Me._List, BO.HR.EPRList).GetDataset
        If cmd = "Report" Then
            ' The report is handed to the "DGUI" command as a parameter bag holding the template
            ' code and the tables.
            Me.SendCmd("DGUI", New RD_ParamsBag With {.RdCode = _template, .Data = _lst})
        ElseIf cmd = "Excel" Then
            ' The file is written from the template, started, and a message naming the template is
            ' shown. If report creation throws from a RouteCommand call, the cursor is restored by
            ' RouteCommand's last line.
            Dim _filePath As String = BO.FlexelReporter.CreateReport(_lst, _template)
            Process_Start(_filePath)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), _template)
        ElseIf cmd = "Word" Then
            ' The RTF file is passed to the download gateway rather than started locally.
            Dim _filePath As String = BO.RtfReporter.CreateReport(_lst, _template)
            DownloadGateway.Start(_filePath, Me)
            SendMsg(SatResourceProxy.ResStr("Data has been report to the Excel file {0}.doc. Openning {0}.doc ..."), _template)
        End If
        Me.Cursor = Cursors.Arrow
        
    End Sub
    ''' <summary>
    ''' Commands that need a decision only open a dialog here. The data changes happen in
    ''' DialogClosed. Exceptions from any branch are caught and shown as a message.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Me.Cursor = Cursors.Arrow
        Try
            Select Case cmd

                Case "Approve"
                    ' Only entries with no PostedBy value are offered for approval. If the
                    ' selection has none, the command ends without a message.
                    Dim _CheckedEPR As List(Of BO.HR.EPR) = GetSelectedEPREntries()
                    Dim _lst As List(Of BO.HR.EPR) = _CheckedEPR.Where(Function(info) String.IsNullOrEmpty(info.PostedBy)).ToList
                    Dim _msg As String = String.Empty
                    If _lst.Count > 0 Then

                        ' The dialog's Name selects the branch in DialogClosed, and _attachedData
                        ' carries the filtered list there. The notes text is prefilled and is
                        ' passed to each Approve call.
                        Using _dlg1 As New ApprovalDlg(Me)
                            _dlg1.Name = cmd
                            _dlg1.NotesTextBox.Text = SatResourceProxy.ResStr("Locking Salary Record")
                            _dlg1._attachedData = _lst
                            AddHandler _dlg1.FormClosing, AddressOf DialogClosed
                            _dlg1.ShowDialog()
                        End Using

                    End If

                ' Reset ignores checked rows and acts only on the current row. The list revision
                ' is posted and the grid reloaded straight away.
                Case "Reset"
                    Dim _epr As BO.HR.EPR = GetCurrentEPR()
                    _epr.UnApprove()
                    CType(_List, BO.HR.EPRList).PostRevision()
                    RefreshUIPart()

                Case "Delete"
                    Dim _CheckedEPR As List(Of BO.HR.EPR) = GetSelectedEPREntries()
                    ' Locked entries are dropped first. When every selected entry is locked, the
                    ' user gets a message instead of the confirmation.
                    Dim _lst As List(Of BO.HR.EPR) = _CheckedEPR.Where(Function(info) Not info.isLocked()).ToList
                    If _lst.Count > 0 Then
                        ' The confirm dialog is named after the command, and that name is what
                        ' DialogClosed matches on "Delete".
                        ConfirmDialog.Confirm1(cmd, _lst, Me, SatResourceProxy.ResStr("Delete selected payroll entries?"))
                    Else
                        SendMsg(SatResourceProxy.ResStr("Cannot delete any entry from your selection"))
                    End If

                Case "Post"
                    ' Uses the same unposted filter as Approve. The dialog is named "Post", so
                    ' DialogClosed runs the post loop.
                    Dim _CheckedEPR As List(Of BO.HR.EPR) = GetSelectedEPREntries()
                    Dim _lst As List(Of BO.HR.EPR) = _CheckedEPR.Where(Function(info) String.IsNullOrEmpty(info.PostedBy)).ToList
                    Dim _msg As String = String.Empty
                    If _lst.Count > 0 Then
                        Using _dlg1 As New ApprovalDlg(Me)
                            _dlg1.Name = cmd
                            _dlg1.NotesTextBox.Text = SatResourceProxy.ResStr("Posting Salary")
                            _dlg1._attachedData = _lst
                            AddHandler _dlg1.FormClosing, AddressOf DialogClosed
                            _dlg1.ShowDialog()
                        End Using
                    End If
                    ' Runs after the dialog block whether or not any entry qualified. DialogClosed
                    ' posts the revision and refreshes again after a confirmed post.
                    CType(_List, BO.HR.EPRList).PostRevision()
                    RefreshUIPart()

                ' Both commands share the layout selection. FlexcelOuput_Asked then branches on
                ' the command string.
                Case "Report", "Excel"
                    FlexcelOuput(cmd)

                Case "cmnSaveLayout"
                    SaveLayout()
                Case "cmnResetLayout"
                    ResetLayout()
                ' Unlisted commands go to the base sheet.
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select


        Catch ex As Exception
            SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A query whose DAG is "SYSTM" keeps its layout under a key built from the query id. For
    ''' example, QdId 42 gives "EPR_42". Any other case uses the base sheet's isolated file name.
    ''' Save and reset use the same rule, so all three reach the same stored layout.
    ''' </summary>
    Private Sub LoadLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            GridEX1.LoadLayout("EPR_" & _qd.QdId)
        Else
            GridEX1.LoadLayout(IsolatedFileName)
        End If
    End Sub

    ''' <summary>
    ''' The key rule must match LoadLayout, or a saved layout would not be found on the next load.
    ''' </summary>
    Private Sub SaveLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            GridEX1.SaveLayout("EPR_" & _qd.QdId)
        Else
            GridEX1.SaveLayout(IsolatedFileName)
        End If
    End Sub
    ''' <summary>
    ''' Resets the layout stored under the same key that LoadLayout and SaveLayout use.
    ''' </summary>
    Private Sub ResetLayout()
        If _qd IsNot Nothing AndAlso _qd.DAG = "SYSTM" Then
            GridEX1.ResetLayout("EPR_" & _qd.QdId)
        Else
            GridEX1.ResetLayout(IsolatedFileName)
        End If
    End Sub


    ''' <summary>
    ''' Finishes the work the dialogs opened by RouteCommand and FlexcelOuput started, matching the
    ''' dialog type first and then its Name. Dialogs this screen does not own go to the base
    ''' handler.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        If Sender Is Nothing Then Exit Sub
        Try
            If TypeOf Sender Is velvatix.UI.ValueSelector Then
                Dim dlg2 As velvatix.UI.ValueSelector = CType(Sender, velvatix.UI.ValueSelector)
                ' A template selector closed with any result other than OK falls through without
                ' any action and is not passed to the base handler.
                If dlg2.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    If dlg2.Name = "FlexcelSelectTemplate" Then
                        ' The selector's Code is the chosen template, and its attached string is
                        ' the command stored by FlexcelOuput.
                        Dim _template As String = dlg2.Code
                        Dim _cmd As String = dlg2.GetAttachedDataAsString
                        FlexcelOuput_Asked(_cmd, _template)
                    Else
                        MyBase.DialogClosed(Sender, e)
                    End If
                    Exit Sub
                End If
            ElseIf TypeOf Sender Is ConfirmDialog Then
                Dim _dlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                ' A Delete confirmation closed without OK only restores the cursor. Other confirm
                ' dialogs go to the base handler.
                If _dlg.Name = "Delete" Then
                    If _dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim _lst = _dlg.GetAttachedData
                        Me.Cursor = Cursors.WaitCursor
                        ' Entries are deleted one by one by journal number and line, and each
                        ' delete is logged. An exception stops the loop with the earlier deletes
                        ' already done, and the outer Catch reports it without a refresh.
                        For Each _epr In _lst
                            BO.HR.EPR.DeleteEPR(_epr.JrnalNo, _epr.JrnalLine)
                            ALOG.Log(_epr, "Delete")
                        Next
                        Dim _msg As String = SatResourceProxy.ResStr("'{0}' entries has been deleted")
                        ' The count is boxed so it can be passed as the format argument to
                        ' SendMsg.
                        Dim _count As Object = _lst.Count
                        SendMsg(_msg, _count)
                        RefreshUIPart()
                    End If
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            ElseIf TypeOf Sender Is velvatix.UI.ApprovalDlg Then
                Dim _dlg As velvatix.UI.ApprovalDlg = CType(Sender, velvatix.UI.ApprovalDlg)
                If _dlg.Name = "Approve" Then
                    If _dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' The attached data is the filtered list that RouteCommand stored on the
                        ' dialog.
                        Dim _lst As List(Of BO.HR.EPR) = CType(_dlg.GetAttachedData, List(Of BO.HR.EPR))
                        Dim _msg As String = String.Empty
                        Me.Cursor = Cursors.WaitCursor
                        ' Each entry is approved in its own Try, so one failure adds a line to the
                        ' summary and the rest still run. The user sees one combined message after
                        ' the reload.
                        For Each _epr In _lst
                            Try
                                _epr.Approve(_dlg.NotesTextBox.Text)
                                _msg &= String.Format(SatResourceProxy.ResStr("Payroll entry {0}-{1} has been approved.{2}"),
                                                      _epr.JrnalNo, _epr.JrnalLine, Environment.NewLine)
                            Catch ex As Exception
                                _msg &= String.Format(SatResourceProxy.ResStr("Cannot process payroll entry {0}-{1}: {2}.{3}"), _epr.JrnalNo, _epr.JrnalLine, ex.Message, Environment.NewLine)
                            End Try
                        Next
                        ' The revision is posted and the grid reloaded before the summary is sent,
                        ' so the grid already shows the new state.
                        CType(_List, BO.HR.EPRList).PostRevision()
                        RefreshUIPart()
                        Me.Cursor = Cursors.Arrow
                        SendMsg(_msg)
                        Exit Sub
                    End If
                ElseIf _dlg.Name = "Post" Then
                    If _dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        Dim _lst As List(Of BO.HR.EPR) = CType(_dlg.GetAttachedData, List(Of BO.HR.EPR))
                        Me.Cursor = Cursors.WaitCursor
                        ' Unlike Approve, there is no per-entry Try. The first exception ends the
                        ' loop, and the outer Catch reports it without posting the revision or
                        ' refreshing.
                        For Each _epr In _lst
                            _epr.Post(_dlg.NotesTextBox.Text)
                        Next
                        CType(_List, BO.HR.EPRList).PostRevision()
                        RefreshUIPart()
                        Me.Cursor = Cursors.Arrow
                        Exit Sub
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
