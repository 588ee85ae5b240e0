' Journal entry screen for one journal and its lines. On load it binds `_journal` and its Lines to
' the two binding sources, builds the action bar from the ledger's rough-posting mode and the
' line-level command definitions, and relabels or hides the extended-info fields. RefreshUIPart is
' the common refresh path after edits: it recalculates the balance, updates the line counter and
' document link, and gates the Post, PostRough and Hold commands. Key presses and bar commands are
' passed on to RouteCommand, CommitEntry or SendCmd. Report output can be built from the unposted
' journal in memory or from a posted journal number.
Imports Gizmox.WebGUI.Forms

Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper.Context
Imports velvatix.BO.DM
Imports velvatix.Helper

Namespace LA
Partial Public Class JEUI

    ''' <summary>
    ''' Column set for the journal-line grid, in display order. JrnalLine carries a Count aggregate.
    ''' Debit, Credit, SOtherAmt, SAmount and SReportAmt carry Sum aggregates, and ConvRate has no
    ''' aggregate. AccntCode is listed twice, once before and once after Debit/Credit. SAmount, D_C
    ''' and ExtDesc1 to ExtDesc4 are flagged with _hide = True.
    ''' </summary>
    Public Shared GridExCol_JE As ListViewExtension.GridExCol() = {
        New ListViewExtension.GridExCol("JrnalLine", String.Empty, "000;000;-", AggregateFunction.Count, False),
        New ListViewExtension.GridExCol("Treference", False),
        New ListViewExtension.GridExCol("Period", False),
        New ListViewExtension.GridExCol("TransDate", String.Empty, False),
        New ListViewExtension.GridExCol("DueDate", True),
        New ListViewExtension.GridExCol("AccntCode", "CA", False),
        New ListViewExtension.GridExCol("Descriptn", True),
        New ListViewExtension.GridExCol("Allocation", False),
        New ListViewExtension.GridExCol("Debit", String.Empty, velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False),
        New ListViewExtension.GridExCol("Credit", String.Empty, velvatixContext.FormatStr_FinanceAmount(), AggregateFunction.Sum, False),
        New ListViewExtension.GridExCol("AccntCode", "CA", False),
        New ListViewExtension.GridExCol("SOtherAmt", String.Empty, velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False),
        New ListViewExtension.GridExCol("SAmount", String.Empty, velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False) With {._hide = True},
        New ListViewExtension.GridExCol("SReportAmt", String.Empty, velvatixContext.FormatStr_OtherAmount(), AggregateFunction.Sum, False),
        New ListViewExtension.GridExCol("D_C", False) With {._hide = True},
        New ListViewExtension.GridExCol("ConvCode", False),
        New ListViewExtension.GridExCol("ConvRate", String.Empty, "#,###.#####;#,###.#####", AggregateFunction.None, False),
        New ListViewExtension.GridExCol("AnalT0", "T0", True),
        New ListViewExtension.GridExCol("AnalT1", "T1", True),
        New ListViewExtension.GridExCol("AnalT2", "T2", True),
        New ListViewExtension.GridExCol("AnalT3", "T3", True),
        New ListViewExtension.GridExCol("AnalT4", "T4", True),
        New ListViewExtension.GridExCol("AnalT5", "T5", True),
        New ListViewExtension.GridExCol("AnalT6", "T6", True),
        New ListViewExtension.GridExCol("AnalT7", "T7", True),
        New ListViewExtension.GridExCol("AnalT8", "T8", True),
        New ListViewExtension.GridExCol("AnalT9", "T9", True),
        New ListViewExtension.GridExCol("ExtDesc1", True) With {._hide = True},
        New ListViewExtension.GridExCol("ExtDesc2", True) With {._hide = True},
        New ListViewExtension.GridExCol("ExtDesc3", True) With {._hide = True},
        New ListViewExtension.GridExCol("ExtDesc4", True) With {._hide = True}
    }

    ''' <summary>
    ''' Localized through SatResourceProxy, so the title follows the current resource language.
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Journal Entry")
        End Get
    End Property

    ''' <summary>
    ''' Every instance returns the same constant identifier.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "JEUI"
    End Function
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("JE", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' The bindings are set before the action bar, labels and UIReset run, so those later steps
    ''' work against the current journal and its lines. Field authorization is applied last, to the
    ''' lines binding source only.
    ''' </summary>
    Private Sub JEUI_Load(sender As Object, e As EventArgs)

        TabControlExtension.SetNavBehaviours(JNavigator)
        JNavigator.SelectedItem = navBasic

        Dim jou = _journal

        ' Header text is the journal's _DTB value followed by the description looked up for its
        ' _LDG code.
        lbTarget.Text = String.Format("{0} - {1}", jou._DTB, BDInfoList.GetDescription(jou._LDG))
        JBindingSource.DataSource = jou
        LinesBindingSource.DataSource = jou.Lines

        SetupErrorProvider()

        ' Any exception while building the action bar is discarded. The navigation buttons, labels
        ' and authorization below are still set up.
        Try


            ActionBar1.ShortCmdMap = shortCmdMap
            ActionBar1.AddCommand("Create")
            ActionBar1.AddCommand("Amend")
            ActionBar1.AddCommand("Delete")
            ActionBar1.AddCommand("Copy")
            ActionBar1.AddCommand("View")
            ActionBar1.AddCommand("Seperator")
            ActionBar1.AddCommand("Hold")

            ' RoughMode "1" offers only PostRough, "2" offers both PostRough and Post, and any
            ' other value offers only Post. RefreshUIPart enables or disables both names whichever
            ' were added.
            Select Case LDInfo.GetLDInfo.RoughMode
                Case "1"

                    ActionBar1.AddCommand("PostRough")
                Case "2"
                    ActionBar1.AddCommand("PostRough")
                    ActionBar1.AddCommand("Post")
                Case Else
                    ActionBar1.AddCommand("Post")
            End Select

            ActionBar1.AddCommand("Seperator")
            ' Only commands defined for the JLine object type whose Setup is not Column become
            ' buttons. For example, definitions Create and Approve give a "cmd_Approve" button
            ' plus the generic "Command" button, because Create is filtered out of dumCmdList.
            Dim cmdList = CMDInfoList.GetCMDInfoListByObjType(GetType(JLine).ToClassSchemaName).Where(Function(x) x.Setup <> CmdSetup.Column).ToList
            If cmdList.Count > 0 Then
                Dim dumCmdList = cmdList.FindAll(Function(x) x.ButtonName <> "Create") ' there is an extra btn that handles "create"
                If dumCmdList.Count > 0 Then
                    For Each _cmd In dumCmdList
                        Dim cmdi As String = String.Format("cmd_{0}", _cmd.ButtonName)
                        ActionBar1.AddCommand(cmdi)
                    Next
                End If
                ' A shorter filtered list means at least one "Create" definition existed, and that
                ' case is served by the single "Command" button.
                If dumCmdList.Count < cmdList.Count Then
                    ActionBar1.AddCommand("Command")
                End If
            End If


            ActionBar1.AddCommand("Document")

            ActionBar1.SpecCmd1 = "Print"

            ' Called after every AddCommand and after SpecCmd1 is set, so the buttons are built
            ' from the complete list.
            ActionBar1.MakeupMyButtons()

        Catch ex As Exception

        End Try


        _specButtons.btnFirst.Visible = True
        _specButtons.btnPrevious.Visible = True
        _specButtons.btnNext.Visible = True
        _specButtons.btnLast.Visible = True
        _specButtons.btnQuery.Visible = True
        _specButtons.btnNavPosition.Visible = True
        ' With AutoSize off, the caption shown here is replaced by the "Line #x/y" counter in
        ' RefreshUIPart, which also fixes the width.
        _specButtons.btnNavPosition.AutoSize = False
        _specButtons.btnNavPosition.Text = SatResourceProxy.ResStr("Journal Line")

        lnkDocumentLink.Image = velvatixRes.ResImg("miniFile")
        lnkDocumentLink.ImageAlign = ContentAlignment.MiddleLeft

        UIReset()

        SetTextBoxLen()

        Decorate_EXT_Labels()

        navExtendedInfo.SetCatMappingLink(Me)
        navBasic.SetCatMappingLink(Me)

        UIFieldAuthorizator.Apply(LinesBindingSource)

        Me.Update()


    End Sub

    ''' <summary>
    ''' The ExtDesc0 and ExtDate0 captions come from the journal type first and fall back to the LEX
    ''' values. A caption that is empty at both levels hides its text box and label. Memo amount,
    ''' conversion code, conversion rate, due date and other-amount captions are only overridden
    ''' when the journal type supplies one; otherwise the existing text stays. An exception is
    ''' logged, and captions already applied before it remain.
    ''' </summary>
    Private Sub Decorate_EXT_Labels()
        ' we get the journal ext captions from Journal master, defined in table JD
        ' if JD has no captions the get local level (table LEX)
        Try


            Dim lexInfo = LEX.GetLEX

            ' at detail level, always use journal TYPE definition for ext-info captions
            Dim jdTypeInfo As BO.LA.JDInfo = _journal.JrnalTypeInfo

            ' ext def captions from JDINFO
            Dim jdext0 As String
            Dim jd_convc, jd_convr, jd_dued, jd_other, jd_memoamt As String

            jdext0 = jdTypeInfo.ExtDesc0Name
            jdext0 = StrUtilities.Nz(jdext0, lexInfo.LexExtDesc0)
            Dim jdExtDate0 = jdTypeInfo.ExtDate0Name
            jdExtDate0 = StrUtilities.Nz(jdExtDate0, lexInfo.LexExtDate0)

            If Not String.IsNullOrEmpty(jdext0) Then
                ExtDesc0Label.Text = jdext0
            Else
                ExtDesc0TextBox.Visible = False
                ExtDesc0Label.Visible = False
            End If

            If Not String.IsNullOrEmpty(jdExtDate0) Then
                ExtDate0Label.Text = jdExtDate0
            Else
                ExtDate0TextBox.Visible = False
                ExtDate0Label.Visible = False
            End If


            ' Memo Amt
            jd_memoamt = jdTypeInfo.MemoAmtName
            If Not String.IsNullOrEmpty(jd_memoamt) Then
                MemoAmtLabel.Text = jd_memoamt
            End If

            ' Conversion
            jd_convc = jdTypeInfo.ConvCodeName
            If Not String.IsNullOrEmpty(jd_convc) Then
                ConvCode.Text = jd_convc
            End If

            jd_convr = jdTypeInfo.ConvRateName
            If Not String.IsNullOrEmpty(jd_convr) Then
                ConvRate.Text = jd_convr
            End If

            ' due-date
            jd_dued = jdTypeInfo.DueDateName
            If Not String.IsNullOrEmpty(jd_dued) Then
                DueDate.Text = jd_dued
            End If


            ' other currency amount
            jd_other = jdTypeInfo.OtherAmtName
            If Not String.IsNullOrEmpty(jd_other) Then
                OtherAmt.Text = jd_other
            End If

            ' With no report currency on the LEX record, the report amount and rate fields and
            ' their labels are hidden.
            If String.IsNullOrEmpty(lexInfo.ReportCurrency) Then
                ReportAmtTextBox.Visible = False
                ReportRateTextBox.Visible = False
                ReportAmtLabel.Visible = False
                ReportRateLabel.Visible = False
            End If

        Catch ex As Exception
            Helper.TextLogger.Log(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Max lengths come from the shared length dictionary under the keys "JE.Description" and
    ''' "JE.ExtDesc0". A missing dictionary or key leaves the text box's current MaxLength
    ''' unchanged.
    ''' </summary>
    Private Sub SetTextBoxLen()

        Dim dic As Dictionary(Of String, Integer) = LenDefinitions.GetDic
        If dic Is Nothing Then Exit Sub

        If dic.ContainsKey("JE.Description") Then
            DescriptnTextBox.MaxLength = dic("JE.Description")
        End If

        If dic.ContainsKey("JE.ExtDesc0") Then
            ExtDesc0TextBox.MaxLength = dic("JE.ExtDesc0")
        End If

    End Sub

    Public Overrides Sub RefreshUIPart()

        ' Recalculated first, so the IsBalanceByAmount check below reflects the lines as they are
        ' now.
        _journal.RecalculateBalance()

        ' ------------------------------------------------------
        DecorateTextBoxes()
        DecorateTBoxes()

        _specButtons.btnNavPosition.Width = 100
        ' Position is zero-based, hence the +1. For example, the third of five lines (Position 2,
        ' Count 5) shows "Line #3/5".
        _specButtons.btnNavPosition.Text = String.Format(SatResourceProxy.ResStr("Line #{0}/{1}"), LinesBindingSource.Position + 1, LinesBindingSource.Count)

        ' update document link
        ' --------------------
        Dim currentJl = DirectCast(LinesBindingSource.Current, BO.LA.JLine)

        ' With no current line the link is hidden. When the document-link tracker is disabled, the
        ' visibility is left as it was.
        If currentJl Is Nothing Then
            lnkDocumentLink.Visible = False
        Else

            If Context.velvatixContext.EnableDocLinkTracker Then
                lnkDocumentLink.Visible = True
                Dim _dolRef As String = currentJl.Get_DOL_Reference
                ' The number of documents filed under the current line's reference chooses the
                ' message: 0 gives "has no document attached yet", and any other count is shown
                ' with the reference.
                Dim _number As Integer = DOLs.GetNumberOfDOLs_ByReference(_dolRef)


                If _number = 0 Then
                    lnkDocumentLink.Text = String.Format(SatResourceProxy.ResStr("{0} has no document attached yet"), _dolRef)
                Else
                    Dim _fmt As String = SatResourceProxy.ResStr("There are {0} document(s) attached to {1}")

                    lnkDocumentLink.Text = String.Format(_fmt, _number, _dolRef)
                End If

            End If
        End If


        ' Rule to enable/disable post button 
        ' -----------------------------------

        ' post button
        ' -----------
        If _journal.IsValid AndAlso _journal.IsBalanceByAmount AndAlso _journal.Lines.Count Then
            ' Both post commands are enabled only when the journal is valid, balanced by amount
            ' and has lines. Lines.Count converts to Boolean, so 0 counts as false and any other
            ' count as true.
            ActionBar1.EnableCommand("Post")
            ActionBar1.EnableCommand("PostRough")
        Else
            ActionBar1.DisableCommand("Post")
            ActionBar1.DisableCommand("PostRough")
        End If

        ' Hold needs a savable journal with at least one line, and does not require a balance.
        If _journal.IsSavable AndAlso _journal.Lines.Count Then
            ActionBar1.EnableCommand("Hold")
        Else
            ActionBar1.DisableCommand("Hold")
        End If

        UIReset()


    End Sub


    ''' <summary>
    ''' Full command names from the bar go through RouteCommand; short commands from the action box
    ''' go through SendCmd.
    ''' </summary>
    Private Sub ActionBar1_BarCommand(ByVal command As String)
        RouteCommand(command)
    End Sub

    Private Sub ActionBar1_ActionBoxCommandCommand(ByVal shortCmd As String)
        SendCmd(shortCmd)
    End Sub


    ''' <summary>
    ''' "!" and '"' step the navigator tabs backward and forward, "v" commits the entry, "q" routes
    ''' ExtendedDescriptn, and Escape routes "Escape". Any other key goes to the base handler.
    ''' Exceptions are reported to the user through SendMsg instead of propagating.
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(sender As Object, e As KeyPressEventArgs)
        Try

            Select Case e.KeyChar
                Case "!"
                    TabControlExtension.SelectPreviousPage(JNavigator, True)

                Case """"
                    TabControlExtension.SelectNextPage(JNavigator, True)
                    Return

                Case "v"
                    CommitEntry()
                    Return

                Case "q"
                    Me.RouteCommand("ExtendedDescriptn")

                    Return

                Case ChrW(Keys.Escape)
                    RouteCommand("Escape")
                    Return
                Case Else
                    MyBase.velvatixKeyDownHandler(sender, e)
            End Select


        Catch ex As Exception
            SendMsg(ex)
        End Try


    End Sub

    ''' <summary>
    ''' When the journal type has no ReportDefinition, the user is offered every RD entry through
    ''' ValueSelector, with cmd passed along. This method then returns without producing output.
    ''' With a defined template, output starts immediately through FlexcelOuput_Confirmed.
    ''' </summary>
    Private Sub FlexcelOuput(ByVal cmd As String, Optional ByVal jn As Integer = 0)

        ' check the Journal layout for pre-defined layout code
        ' ----------------------------------------------------
        Dim jdInfo As BO.LA.JDInfo = _journal.JrnalTypeInfo
        Dim template = jdInfo.ReportDefinition

        If String.IsNullOrEmpty(template) Then

            Dim bag = From x In RDInfoList.GetRDInfoList
                      Select x

            ValueSelector.SelectValue(bag, Me, SatResourceProxy.ResStr("Journal doesn't have a default layout. Please select one layout below"), cmd, Nothing, Nothing, "")

            Exit Sub
        Else
            FlexcelOuput_Confirmed(cmd, template, jn)
        End If


    End Sub

    Private Sub FlexcelOuput_Confirmed(ByVal cmd As String, ByVal pTemplate As String, Optional ByVal jn As Integer = 0)


        ' An empty template is treated as a cancelled choice, and only a message is shown.
        If String.IsNullOrEmpty(pTemplate) Then
            SendMsg(SatResourceProxy.ResStr("Cancel preview report"))
            Exit Sub
        End If

        Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        Dim bag As List(Of DataTable)

        ' A nonzero jn converts to True and loads the posted journal by number. Zero, the default,
        ' builds the dataset from the unposted journal in memory.
        If jn Then
            ' from posted journal
            bag = DataSetFactory.GetJQDataset(jn, Integer.MaxValue)
        Else
            bag = DataSetFactory.GetJQDataset(_journal)
        End If
     

        ' "Report" and "Print" open the DGUI part with the template and data. "Excel" creates a
        ' file and starts it. "Word" creates a file and hands it to DownloadGateway. Any other cmd
        ' produces no output but still restores the cursor.
        Select Case cmd
            Case "Report", "Print"


                PopUp("DGUI", New RD_ParamsBag With {.RdCode = pTemplate, .Data = bag}, Nothing)

            Case "Excel"
                Dim fname As String = FlexelReporter.CreateReport(bag, pTemplate, Nothing)

                Process_Start(fname)

                SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Excel file {0}.xls. Openning {0}.xls ..."), pTemplate)

            Case "Word"

                Dim fname As String = RtfReporter.CreateReport(bag, pTemplate, Nothing)

                DownloadGateway.Start(fname, Me)

                SendMsg(SatResourceProxy.ResStr("Journal data has been report to the Word file {0}.doc. Openning {0}.doc ..."), pTemplate)

        End Select

        Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Template lookup order is the journal type's ReportDefinition, then the ledger's JLFormat.
    ''' When both are empty, the user is asked whether to print the just-posted journal, with
    ''' "Print" and jn passed to the confirmation. Otherwise the report is produced at once from the
    ''' posted data.
    ''' </summary>
    Private Sub FlexcelOuputPostedJournal(ByVal jn As Integer)

        ' check the Journal layout for pre-defined layout code
        ' ----------------------------------------------------
        Dim jdInfo As BO.LA.JDInfo = _journal.JrnalTypeInfo
        Dim template As String = jdInfo.ReportDefinition

        If String.IsNullOrEmpty(template) Then
            template = LDInfo.GetLDInfo.JLFormat
            If String.IsNullOrEmpty(template) Then
                ConfirmDialog.ConfirmNonDialog("Print", jn, Me, SatResourceProxy.ResStr("Print journal# {0} you have just posted ?"), jn)
            Else
                FlexcelOuput_Confirmed("Report", template, jn)
            End If
        Else
            FlexcelOuput_Confirmed("Report", template, jn)
        End If



    End Sub

End Class
End Namespace
