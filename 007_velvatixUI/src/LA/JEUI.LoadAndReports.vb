' Drives the journal entry screen: the constructor chooses which journal `_journal` holds, and the
' Load handler then binds it and its lines, builds the action bar and relabels the extended
' fields. Because Load reads `_journal`, the constructor must set it first. `RefreshUIPart` runs
' after each command. It recalculates the balance, updates the line counter and document link, and
' enables or disables Post and Hold from the journal's state. Key presses and bar commands are
' routed to the command handling. The report methods pick a layout template, build data tables
' from either the in-memory journal or a posted journal number, and send them to a preview, an
' Excel file or a Word download.
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.BO.DM
Imports velvatix.Helper

Namespace LA
''' <DNC>
''' <summary>
''' Journal Entry 
''' </summary>
Partial Public Class JEUI
    Inherits cmdUIPart

#Region "Loading Objects"

    ''' <summary>
    ''' Set only in the constructor and read by every other method; the binding sources are pointed
    ''' at it once in Load, so a different journal assigned later would not reach the bound
    ''' controls.
    ''' </summary>
    Private _journal As J

    ''' <summary>
    ''' The journal header started on JEJD comes as the arguments' object (JED); a held journal
    ''' comes by its hold number (JEHOLD).
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        ' A business object in the arguments wins over an ID, and a null argument or one with
        ' neither yields a brand-new journal.
        If args IsNot Nothing AndAlso TypeOf args.BO Is J Then
            _journal = args.BO
        ElseIf args IsNot Nothing AndAlso args.ID.isInteger Then
            ' The `isInteger` test just above guarantees the `CInt` conversion cannot fail on this
            ' branch.
            _journal = J.GetHoldJ(CInt(args.ID))
        Else
            _journal = J.NewJ()
        End If
    End Sub

    ''' <summary>The short commands typed in the action box, for the commands of the bar.</summary>
    Private Shared ReadOnly shortCmdMap As XElement =
        <maps partID="JEUI">
            <map shortCmd="C" barCmd="Create"/>
            <map shortCmd="A" barCmd="Amend"/>
            <map shortCmd="D" barCmd="Delete"/>
            <map shortCmd="O" barCmd="Copy"/>
            <map shortCmd="V" barCmd="View"/>
            <map shortCmd="H" barCmd="Hold"/>
            <map shortCmd="P" barCmd="Post"/>
            <map shortCmd="PR" barCmd="PostRough"/>
            <map shortCmd="I" barCmd="Print"/>
            <map shortCmd="X" barCmd="Exit"/>
        </maps>

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Journal Entry")
        End Get
    End Property

    ''' <summary>
    ''' Same string as the `partID` on the short-command map above.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "JEUI"
    End Function


    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("JE")
        End Get
    End Property

    Private Sub JEUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        JNavigator.SetNavBehaviours()
        JNavigator.SelectedItem = navBasic

        ' The header label joins `_DTB` with the description looked up for the journal's `_LDG`,
        ' e.g. "X - description".
        lbTarget.Text = String.Format("{0} - {1}", _journal._DTB, BDInfoList.GetDescription(_journal._LDG))

        JBindingSource.DataSource = _journal
        ' The lines grid binds to the journal's own `Lines` collection, so edits in the grid
        ' change the journal that `RefreshUIPart` balances and validates.
        LinesBindingSource.DataSource = _journal.Lines
        SetupErrorProvider()

        Try
            ' Assign tool tips for buttons
            ActionBar1.ShortCmdMap = shortCmdMap

            ' Setup action bars 
            ActionBar1.AddCommand("Create")
            ActionBar1.AddCommand("Amend")
            ActionBar1.AddCommand("Delete")
            ActionBar1.AddCommand("Copy")
            ActionBar1.AddCommand("View")
            ActionBar1.AddCommand("Seperator")

            'ADD rule status for populating comments and command bar
            ActionBar1.AddCommand("Hold")
            ' Rough mode "1" shows only PostRough, "2" shows PostRough followed by Post, and any
            ' other value, including empty, shows only Post.
            Dim roughMode As String = LDInfo.GetLDInfo().RoughMode
            If roughMode = "1" Then
                ActionBar1.AddCommand("PostRough")
            ElseIf roughMode = "2" Then
                ActionBar1.AddCommand("PostRough")
                ActionBar1.AddCommand("Post")
            Else
                ActionBar1.AddCommand("Post")
            End If
            ActionBar1.AddCommand("Seperator")


            'ADD custom command
            Dim cmds As List(Of velvatix.BO.CMDInfo) = CMDInfoList.GetCMDInfoListByObjType(GetType(velvatix.BO.LA.JLine).ToClassSchemaName).Where(Function(CMDInfo) CMDInfo.CL = True).ToList()
            ' Only commands for the journal line type with CL set are considered; with none,
            ' neither custom buttons nor the Command entry are added.
            If (cmds.Count > 0) Then

                Dim cmdToolbar As List(Of velvatix.BO.CMDInfo) = cmds.Where(Function(CMDInfo) CMDInfo.ShowInToolBarConditionObjAJM = True).ToList()
                If cmdToolbar.Count > 0 Then
                    For Each c As velvatix.BO.CMDInfo In cmdToolbar
                        ' Each command flagged for the toolbar gets its own button named "cmd_"
                        ' plus its ButtonName, e.g. ButtonName "Approve" gives "cmd_Approve".
                        Dim x As String = String.Format("cmd_{0}", c.ButtonName)
                        ActionBar1.AddCommand(x)
                    Next
                End If

                ' The single "Command" entry appears only when some filtered command has no
                ' toolbar button, e.g. 3 commands with 2 on the toolbar add two cmd_ buttons plus
                ' Command.
                If cmdToolbar.Count < cmds.Count Then
                    ActionBar1.AddCommand("Command")
                End If
            End If
            'END

            ActionBar1.AddCommand("Document")

            ActionBar1.SpecCmd1 = "Print"

            ' Runs after every `AddCommand` and the `SpecCmd1` assignment, so the buttons are
            ' built from the complete list.
            ActionBar1.MakeupMyButtons()
        Catch ex As Exception

        End Try

        ' Special buttons
        _specButtons.btnFirst.Visible = True
        ' Turns on the first/previous/next/last, query and position buttons; the position button's
        ' caption is replaced with "Line #n/m" by `RefreshUIPart`.
        _specButtons.btnPrevious.Visible = True
        _specButtons.btnNext.Visible = True
        _specButtons.btnLast.Visible = True
        _specButtons.btnQuery.Visible = True
        _specButtons.btnNavPosition.Visible = True
        _specButtons.btnNavPosition.AutoSize = False
        _specButtons.btnNavPosition.Text = SatResourceProxy.ResStr("Journal Line")

        Me.lnkDocumentLink.Image = velvatixRes.ResImg("miniFile")
        Me.lnkDocumentLink.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft


        ' Also called at the end of `RefreshUIPart`, so the screen's state is reset both on first
        ' load and after every command.
        UIReset()

        SetTextBoxLen()

        ' Must run after the binding so the journal type info it reads comes from the journal
        ' already attached.
        Decorate_EXT_Labels()

        navExtendedInfo.SetCatMappingLink(Me)
        navBasic.SetCatMappingLink(Me)

        ' Authorization: Make some fields are base on Authority
        UIFieldAuthorizator.Apply(LinesBindingSource)

        Me.Update()
    End Sub
'CreateDefinitionOfGridex
#Region "Create Junorunl Definition IN_UIGRIDEX"
        

    ''' <summary>
    ''' The column set for the journal lines grid. JrnalLine carries a Count aggregate, and Debit,
    ''' Credit and the other-amount columns carry Sum with the context's finance or other-amount
    ''' format strings. Entries built `With {._hide = True}` are flagged hidden. It is `Friend
    ''' Shared`, so other code in the assembly can read the same array.
    ''' </summary>
    Friend Shared GridExCol_JE() As GridExCol = {
        New GridExCol("JrnalLine", String.Empty, "000;000;-", AggregateFunction.Count),
        New GridExCol("Treference", False),
        New GridExCol("Period", False),
        New GridExCol("TransDate", String.Empty, False),
        New GridExCol("DueDate", True),
        New GridExCol("AccntCode", "CA", False),
        New GridExCol("Descriptn", True),
        New GridExCol("Allocation", False),
        New GridExCol("Debit", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False),
        New GridExCol("Credit", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False),
        New GridExCol("AccntCode", "CA", False),
        New GridExCol("SOtherAmt", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False),
        New GridExCol("SAmount", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False) With {._hide = True},
        New GridExCol("SReportAmt", String.Empty, velvatix.Helper.Context.velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False),
        New GridExCol("D_C", False) With {._hide = True},
        New GridExCol("ConvCode", False),
        New GridExCol("ConvRate", String.Empty, "#,###.#####;#,###.#####", AggregateFunction.None, False),
        New GridExCol("AnalT0", "T0", True),
        New GridExCol("AnalT1", "T1", True),
        New GridExCol("AnalT2", "T2", True),
        New GridExCol("AnalT3", "T3", True),
        New GridExCol("AnalT4", "T4", True),
        New GridExCol("AnalT5", "T5", True),
        New GridExCol("AnalT6", "T6", True),
        New GridExCol("AnalT7", "T7", True),
        New GridExCol("AnalT8", "T8", True),
        New GridExCol("AnalT9", "T9", True),
        New GridExCol("ExtDesc1", True) With {._hide = True},
        New GridExCol("ExtDesc2", True) With {._hide = True},
        New GridExCol("ExtDesc3", True) With {._hide = True},
        New GridExCol("ExtDesc4", True) With {._hide = True}
    }
#End Region




    ''' <summary>
    ''' Labels come from the journal type's settings; an empty setting either hides the field pair
    ''' or keeps the designer's caption, depending on the field.
    ''' </summary>
    Private Sub Decorate_EXT_Labels()
        Try
            Dim lex As LEX = LEX.GetLEX()
            Dim jdi As JDInfo = _journal.JrnalTypeInfo()
            'Edit Label
            Dim str As String = jdi.ExtDesc0Name
            ' The journal type's name is passed through `Nz` together with the LEX value; when the
            ' result is empty, the text box and its label are both hidden instead of showing a
            ' blank caption.
            str = Nz(str, lex.LexExtDesc0)
            If Not String.IsNullOrEmpty(str) Then
                ExtDesc0Label.Text = str
            Else
                ExtDesc0TextBox.Visible = False
                ExtDesc0Label.Visible = False
            End If

            str = jdi.ExtDate0Name
            str = Nz(str, lex.LexExtDate0)
            If Not String.IsNullOrEmpty(str) Then
                ExtDate0Label.Text = str
            Else
                ExtDate0TextBox.Visible = False
                ExtDate0Label.Visible = False
            End If

            ' For memo amount, conversion code and rate, due date and other amount, an empty name
            ' leaves the existing caption as it is, and nothing is hidden.
            str = jdi.MemoAmtName()
            If Not String.IsNullOrEmpty(str) Then
                MemoAmtLabel.Text = str
            End If

            str = jdi.ConvCodeName
            If Not String.IsNullOrEmpty(str) Then
                ConvCode.Text = str
            End If

            str = jdi.ConvRateName
            If Not String.IsNullOrEmpty(str) Then
                ConvRate.Text = str
            End If

            str = jdi.DueDateName
            If Not String.IsNullOrEmpty(str) Then
                DueDate.Text = str
            End If
            str = jdi.OtherAmtName
            If Not String.IsNullOrEmpty(str) Then
                OtherAmt.Text = str
            End If

            ' Without a report currency on LEX, the report amount and rate boxes and labels are
            ' all hidden.
            If String.IsNullOrEmpty(lex.ReportCurrency) Then
                Me.ReportAmtTextBox.Visible = False
                Me.ReportRateTextBox.Visible = False
                Me.ReportAmtLabel.Visible = False
                Me.ReportRateLabel.Visible = False

            End If
        Catch ex As Exception
            ' An error is only logged; captions and visibility already changed before the failure
            ' stay as they are.
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Restrict length of text boxes that need to be limited in lenght. 
    ''' This detail is normally not captured by business rules and is set by user.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetTextBoxLen()
        ' Limits come from a shared dictionary; when it is Nothing, or a key is absent, the
        ' matching text box keeps its current `MaxLength`.
        Dim d As Dictionary(Of String, Integer) = LenDefinitions.GetDic()
        If d Is Nothing Then
            Return
        End If
        If d.ContainsKey("JE.Description") Then
            DescriptnTextBox.MaxLength = d.Item("JE.Description")
        End If

        If d.ContainsKey("JE.ExtDesc0") Then
            ExtDesc0TextBox.MaxLength = d.Item("JE.ExtDesc0")
        End If
    End Sub

#End Region

#Region "Based UI Part overridable part"
    ''' <summary>
    ''' Update the navigator control at page bottom
    ''' This method is called by its parent DMUI after any CMD is done
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub RefreshUIPart()
        ' Recalculated first so that `IsBalanceByAmount`, checked below, reflects the current
        ' lines.
        _journal.RecalculateBalance()
        DecorateTextBoxes()
        DecorateTBoxes()

        _specButtons.btnNavPosition.Width = 100
        ' `Position` is zero-based, so the third of five lines shows "Line #3/5"; with no lines
        ' `Position` is -1 and the caption reads "Line #0/0".
        _specButtons.btnNavPosition.Text = String.Format(SatResourceProxy.ResStr("Line #{0}/{1}"), LinesBindingSource.Position + 1, LinesBindingSource.Count)
        Dim jl As JLine
        jl = LinesBindingSource.Current
        ' With no current line the document link is hidden. With a line and the tracker enabled it
        ' shows the count of documents for that line's reference. With the tracker disabled its
        ' visibility is left unchanged.
        If jl Is Nothing Then
            Me.lnkDocumentLink.Visible = False
        Else
            If velvatix.Helper.Context.velvatixContext.EnableDocLinkTracker() Then
                Me.lnkDocumentLink.Visible = True
                Dim key As String
                key = jl.Get_DOL_Reference()
                Dim count As Integer
                count = DOLs.GetNumberOfDOLs_ByReference(key)
                ' A zero count gets its own wording, e.g. "REF has no document attached yet"
                ' instead of "There are 0 document(s)".
                If count = 0 Then
                    Me.lnkDocumentLink.Text = String.Format(SatResourceProxy.ResStr("{0} has no document attached yet"), key)
                Else
                    Me.lnkDocumentLink.Text = String.Format(SatResourceProxy.ResStr("There are {0} document(s) attached to {1}"), count, key)
                End If
            End If
        End If

        ' Posting needs a valid, amount-balanced journal with at least one line; Post and
        ' PostRough are toggled together whichever of them the rough mode put on the bar.
        If (_journal.IsValid AndAlso _journal.IsBalanceByAmount AndAlso _journal.Lines.Count <> 0) Then
            ActionBar1.EnableCommand("Post")
            ActionBar1.EnableCommand("PostRough")
        Else
            ActionBar1.DisableCommand("Post")
            ActionBar1.DisableCommand("PostRough")
        End If

        ' Hold needs only a savable journal with lines, so an unbalanced journal can still be
        ' held.
        If (_journal.IsSavable AndAlso _journal.Lines.Count <> 0) Then
            ActionBar1.EnableCommand("Hold")
        Else
            ActionBar1.DisableCommand("Hold")
        End If

        UIReset()
    End Sub

    Private Sub ActionBar1_BarCommand(ByVal command As String) Handles ActionBar1.BarCommand
        ' Full bar command names go straight to `RouteCommand`, while short codes typed in the
        ' action box below go through `SendCmd`.
        RouteCommand(command)
    End Sub

    Private Sub ActionBar1_ActionBoxCommandCommand(shortCmd As String) Handles ActionBar1.ActionBoxCommand
        ' following commands are submitted by ActionBar action box area
        SendCmd(shortCmd)
    End Sub
#End Region

#Region "KeyBoard handling part"
    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        Try
            ' The two character codes the inline comments tag as previous and next panel move
            ' between navigator pages, "v" commits the entry, "q" routes "ExtendedDescriptn", and
            ' Escape (27) routes "Escape". Any other key falls to the base handler, and an
            ' exception is reported via `SendMsg` instead of propagating.
            Select Case e.KeyChar
                Case ChrW(33) ' Previous Panel
                    JNavigator.SelectPreviousPage(True)
                Case ChrW(34) ' Next Panel
                    JNavigator.SelectNextPage(True)
                Case "v"c
                    CommitEntry()
                Case "q"c
                    RouteCommand("ExtendedDescriptn")
                Case ChrW(27)
                    RouteCommand("Escape")
                Case Else
                    MyBase.velvatixKeyDownHandler(sender, e)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

#Region "Report output"
    ''' <summary>
    ''' When the journal type has no template, it offers the global report definitions through
    ''' `ValueSelector`, passing `cmd` along, and returns without producing output; otherwise it
    ''' goes straight to `FlexcelOuput_Confirmed`.
    ''' </summary>
    Private Sub FlexcelOuput(cmd As String, Optional jn As Integer = 0)

        Dim pTemplate As String = _journal.JrnalTypeInfo().ReportDefinition
        If String.IsNullOrEmpty(pTemplate) Then
            ' In case journal has no template assigned, let user pick up any RD1..
            Dim l As List(Of RDInfo)
            l = RDInfoList.GetRDInfoList().Where(Function(p)
                                                     Return p.IsGlobal
                                                 End Function).ToList()

            ValueSelector.SelectValue(l, Me,
                                      SatResourceProxy.ResStr("Journal doesn't have a default layout. Please select one layout below"),
                                      cmd, Nothing, Nothing, "")
            Return
        End If

        FlexcelOuput_Confirmed(cmd, pTemplate, jn)
    End Sub

    Private Sub FlexcelOuput_Confirmed(cmd As String, pTemplate As String, Optional jn As Integer = 0)

        ' An empty template here is treated as a cancelled choice and only a message is shown.
        If String.IsNullOrEmpty(pTemplate) Then
            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Return
        End If

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor
        Dim dt As List(Of System.Data.DataTable)

        ' A nonzero `jn` loads the data by posted journal number, while the default 0 builds it
        ' from the journal currently in memory.
        If jn <> 0 Then
            dt = DataSetFactory.GetJQDataset(jn)
        Else
            dt = DataSetFactory.GetJQDataset(_journal)
        End If
        'End Data preparation

        If cmd = "Report" OrElse cmd = "Print" Then
            PopUp(
                "DGUI",
                 New RD_ParamsBag() With {.RdCode = pTemplate, .Data = dt})
        ElseIf cmd = "Excel" Then
            Dim xlFilePath As String
            xlFilePath = FlexelReporter.CreateReport(dt, pTemplate)
            Process_Start(xlFilePath)
            SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), pTemplate)
        ElseIf cmd = "Word" Then
            Dim rptFilePath As String
            rptFilePath = RtfReporter.CreateReport(dt, pTemplate)
            DownloadGateway.Start(rptFilePath, Me)
            SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Word file {0}.doc. Openning {0}.doc ..."), pTemplate)
        End If

        Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' this overload handles the request for printing posted journal
    ''' jn argument specifies the posted journal number to be printed
    ''' </summary>
    ''' <param name="jn"></param>
    Private Sub FlexcelOuputPostedJournal(jn As Integer)
        ' The template is taken from the journal type, then from the ledger's `JLFormat`; only
        ' when both are empty is the user asked, through a non-modal confirm carrying "Print" and
        ' the number, whether to print, and the method returns.
        Dim pTemplate As String = _journal.JrnalTypeInfo().ReportDefinition
        If String.IsNullOrEmpty(pTemplate) Then
            pTemplate = LDInfo.GetLDInfo.JLFormat
            If String.IsNullOrEmpty(pTemplate) Then
                ConfirmDialog.ConfirmNonDialog("Print", jn, Me, SatResourceProxy.ResStr("Print journal# {0} you have just posted ?"), jn)

                Return
            End If
        End If

        ' into this if block, user has decided not to print via showing a sample VELVATIX report
        ' then let user select another layout
        FlexcelOuput_Confirmed("Report", pTemplate, jn)

    End Sub

#End Region

End Class
End Namespace
'/DNC
