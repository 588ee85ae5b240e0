' Extension methods that set up Gizmox DataGridView grids bound to business objects: header
' captions, editable or read-only columns, row colouring, and layouts saved to and restored from
' XML files. The Decor_LQ, Decor_JQ and Decor_AQ entry points run in a fixed order: grid-wide
' settings, then ArrangeMyColumnsWithLayout to hide and order columns from a GridExCol set, then
' localisation, then DecorateMeWithLayout for captions and formats. The order matters because
' arranging may rename a column to its caption key, which DecorateMeWithLayout then looks up
' first. DecorateMeWithLayout tags editable columns with the header tooltip "EDIT", and
' MakeUpColumn_EditMode later reads that tag to decide which columns become editable, marking them
' with a trailing "..." on the header. SaveLayout writes column settings to a file named through
' FileRepository.FullLayoutFileName, and LoadLayout reads that file back through
' LoadLayoutFromString.
Imports CSLA
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.BO.PI
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
Imports DevExpress.Utils
Imports System.Drawing
Imports System.Text.RegularExpressions

Module DGVExtension

    ''' <summary>
    ''' Sets each column's header by precedence. A CATMAPInfoList entry for the Pascal-converted
    ''' DataPropertyName wins. Otherwise, if the name yields an analysis code, NDInfoList supplies
    ''' the description, and unknown codes hide the column. Any other column gets the
    ''' SatResourceProxy resource string for that name.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> _
    Public Sub DecorateColumnCaption(DGV As DataGridView, Optional show As Boolean = True)
        Dim AnalCode As String = String.Empty
        If DGV IsNot Nothing Then
            For Each c As DataGridViewColumn In DGV.Columns
                Dim PascalColName = c.DataPropertyName.PascalConv
                Dim ci As CATMAPInfo = Nothing
                If (velvatix.BO.CATMAPInfoList.ContainsCode(PascalColName, ci)) Then
                    c.HeaderText = ci.FieldHeader
                Else
                    '--
                    '-- Analysis 

                    AnalCode = Regex.Match(PascalColName, "(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$").ToString

                    ' The pattern takes a capital letter plus digit after ANAL_, ANAL, Anal or
                    ' AnalDesc at the end of the name, or after a path separator. It takes the
                    ' whole name when it starts with Nc or NC and ends in a digit. For example
                    ' "AnalT1" gives "T1", "ANAL_B2" gives "B2", "Dept/C3" gives "C3" and "Nc12"
                    ' is returned whole. An empty match means the column is not an analysis
                    ' column.
                    If Not String.IsNullOrEmpty(AnalCode) Then
                        '- its analysis
                        If NDInfoList.ContainsCode(AnalCode) Then
                            ' Visibility is only forced on when show is True; with show False a
                            ' known analysis column keeps whatever visibility it had.
                            If (show) Then c.Visible = True
                            c.HeaderText = NDInfoList.GetDescription(AnalCode)
                        Else
                            ' A code not present in NDInfoList hides the column whatever the value
                            ' of show.
                            c.Visible = False
                        End If
                    Else
                        ' Columns that are neither mapped nor analysis columns take their caption
                        ' from the resource string keyed by the converted property name.
                        c.HeaderText = velvatix.Helper.SatResourceProxy.ResStr(PascalColName)
                    End If

                    '--
                    '-- end analysis


                End If
            Next
        End If

    End Sub

    <System.Runtime.CompilerServices.Extension> _
    Public Sub DecorateCurrencyColumnFormat(DGV As DataGridView)
    End Sub

    ''' <summary>
    ''' Colours every bound row by its state: new or dirty editable business objects in BlueViolet,
    ''' otherwise locked ILockable items in Gray. A new or dirty item that is also locked shows
    ''' BlueViolet because that test comes first. Any exception ends the loop without being
    ''' reported.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> _
    Public Sub DGV_HighlighStyle(ByRef GridEx1 As DataGridView)
        Try
            For Each dgvr As DataGridViewRow In GridEx1.Rows
                If TypeOf DataRow(dgvr) Is Global.Csla.Core.IEditableBusinessObject _
                      AndAlso (DataRow(dgvr).isNew OrElse DataRow(dgvr).isDirty) Then
                    dgvr.DefaultCellStyle.ForeColor = System.Drawing.Color.BlueViolet
                ElseIf TypeOf DataRow(dgvr) Is ILockable AndAlso CType(DataRow(dgvr), ILockable).isLocked Then
                    dgvr.DefaultCellStyle.ForeColor = System.Drawing.Color.Gray
                Else
                    ' Resetting ForeColor to the empty colour removes a colour an earlier call
                    ' gave this row when the item is no longer new, dirty or locked.
                    dgvr.DefaultCellStyle.ForeColor = Nothing
                End If
            Next
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Applies a subset of SetGridGlobalProperties (resizable columns, full-row multi-select) plus
    ''' AliceBlue alternating rows; paging and row headers are not touched.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension> _
    Public Sub DecorDGVGrid(DGV As Gizmox.WebGUI.Forms.DataGridView)
        With DGV

            .AllowUserToResizeColumns = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = True
            .AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        End With

    End Sub

    <System.Runtime.CompilerServices.Extension> _
    Public Sub RemoveAllFilters(DGV As Gizmox.WebGUI.Forms.DataGridView)
    End Sub

#Region "Layout"


    <System.Runtime.CompilerServices.Extension()> _
    Public Sub SaveLayoutFile(DGV As Gizmox.WebGUI.Forms.DataGridView, ByVal layoutName As IO.Stream)
    End Sub
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub SaveLayoutToFile(DGV As Gizmox.WebGUI.Forms.DataGridView, ByVal layoutFile As String)
    End Sub

    ''' <summary>
    ''' Deletes the file SaveLayout would write for the same layout name. With no name given, it
    ''' derives one exactly as SaveLayout does, so the two derivations must stay identical to reach
    ''' the same file.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub ResetLayout(DGV As Gizmox.WebGUI.Forms.DataGridView, Optional ByVal layoutName As String = "")

        ' With no name, the full type name of the first bound item is used. An empty enumerable
        ' never enters the loop, leaving layoutName empty before StrUtilities.Nz, which is given
        ' DataSource.ToString as its alternative.
        If String.IsNullOrEmpty(layoutName) Then
            If DGV.DataSource IsNot Nothing AndAlso TypeOf DGV.DataSource Is IEnumerable Then
                ' Only the first item is inspected; Exit For leaves after one iteration.
                For Each itemType In DGV.DataSource
                    layoutName = itemType.GetType.ToString
                    Exit For
                Next
                layoutName = StrUtilities.Nz(layoutName, DGV.DataSource.ToString)
            Else
                ' A null data source leaves nothing to derive a name from, so no file is touched;
                ' a non-null, non-enumerable source uses its ToString.
                If DGV.DataSource Is Nothing Then Exit Sub
                layoutName = DGV.DataSource.ToString
            End If
        End If
        Dim galLayoutFileName As String = velvatix.Helper.FileRepository.FullLayoutFileName(layoutName)

        ' The existence check means a missing layout file is simply left alone.
        If My.Computer.FileSystem.FileExists(galLayoutFileName) Then
            My.Computer.FileSystem.DeleteFile(galLayoutFileName)
        End If
    End Sub

    ''' <summary>
    ''' Serialises the page size, the alternating and background colours, and every column's
    ''' settings (through toXML) into a dgvlayout element, then overwrites the layout file.
    ''' LoadLayout passes its argument through the same FullLayoutFileName call, so it needs the
    ''' same layout name. Write errors are logged rather than raised.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub SaveLayout(DGV As Gizmox.WebGUI.Forms.DataGridView, Optional ByVal layoutName As String = "")

        If String.IsNullOrEmpty(layoutName) Then
            If DGV.DataSource IsNot Nothing AndAlso TypeOf DGV.DataSource Is IEnumerable Then
                For Each itemType In DGV.DataSource
                    layoutName = itemType.GetType.ToString
                    Exit For
                Next
                layoutName = StrUtilities.Nz(layoutName, DGV.DataSource.ToString)
            Else
                If DGV.DataSource Is Nothing Then Exit Sub
                layoutName = DGV.DataSource.ToString
            End If
        End If

        ' Colours are stored with ColorTranslator.ToHtml so that LoadLayoutFromString can turn
        ' them back with FromHtml; GridLines is always written as True.
        Dim xml = <dgvlayout ItemsPerPage=<%= DGV.ItemsPerPage %>
                      GridLines=<%= True %>
                      AlterColor=<%= Drawing.ColorTranslator.ToHtml(DGV.AlternatingRowsDefaultCellStyle.BackColor) %>
                      BackGround=<%= Drawing.ColorTranslator.ToHtml(DGV.BackgroundColor) %>>
                      <%= From ch As DataGridViewColumn In DGV.Columns Select toXML(ch) %>
                  </dgvlayout>

        Dim str = xml.ToString
        Try
            Dim fileFullName = velvatix.Helper.FileRepository.FullLayoutFileName(layoutName)
            ' Passing False for append replaces an earlier layout instead of adding to it.
            My.Computer.FileSystem.WriteAllText(fileFullName, str.ToString(), False)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds one ch element per column. Its Name attribute is the key LoadLayoutFromString uses to
    ''' find the column again. Alignment and Resizable are written as their integer enum values, and
    ''' colours as HTML colour strings.
    ''' </summary>
    Private Function toXML(ch As DataGridViewColumn) As XElement

        Dim xcol = <ch Name=<%= ch.Name %>></ch>
        xcol.Add(<Width><%= ch.Width %></Width>)
        xcol.Add(<DisplayIndex><%= ch.DisplayIndex %></DisplayIndex>)
        xcol.Add(<Visible><%= ch.Visible %></Visible>)
        xcol.Add(<Alignment><%= CInt(ch.DefaultCellStyle.Alignment) %></Alignment>)
        xcol.Add(<Resizable><%= CInt(ch.Resizable) %></Resizable>)
        xcol.Add(<Format><%= ch.DefaultCellStyle.Format %></Format>)
        xcol.Add(<DataPropertyName><%= ch.DataPropertyName %></DataPropertyName>)
        xcol.Add(<BackColor><%= Drawing.ColorTranslator.ToHtml(ch.DefaultCellStyle.BackColor) %></BackColor>)
        xcol.Add(<ForeColor><%= Drawing.ColorTranslator.ToHtml(ch.DefaultCellStyle.ForeColor) %></ForeColor>)

        Return xcol
    End Function


    <System.Runtime.CompilerServices.Extension()> _
    Public Sub LoadLayoutFile(DGV As Gizmox.WebGUI.Forms.DataGridView, ByVal layout As IO.Stream)

    End Sub

    ''' <summary>
    ''' Maps the layout name through FullLayoutFileName and calls ExceptionThower.NoAccess when that
    ''' file is missing. Otherwise it applies the file's XML with LoadLayoutFromString. A null grid,
    ''' or one with no data source, is left unchanged.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub LoadLayout(DGV As Gizmox.WebGUI.Forms.DataGridView, ByVal layoutFileName As String)

        layoutFileName = Helper.FileRepository.FullLayoutFileName(layoutFileName)

        With My.Computer
            If Not .FileSystem.FileExists(layoutFileName) Then
                ExceptionThower.NoAccess("No layout File")
            End If
            If DGV Is Nothing Then
                Exit Sub
            End If

            If DGV.DataSource Is Nothing Then
                Exit Sub
            End If
            Dim str = .FileSystem.ReadAllText(layoutFileName)
            DGV.LoadLayoutFromString(str)
        End With

    End Sub

    ''' <summary>
    ''' Parses XML in the form SaveLayout writes and applies it to the grid. Columns absent from the
    ''' XML keep their current settings, and ch elements naming columns the grid lacks are skipped.
    ''' Any parse or conversion error is logged and stops the rest of the restore, leaving changes
    ''' already made in place.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub LoadLayoutFromString(dgv As DataGridView, xmlraw As String)

        Try
            Dim x = XElement.Parse(xmlraw)

            ' The page size is never set below 50: a stored 20 becomes 50, while a stored 100
            ' stays 100.
            dgv.ItemsPerPage = Math.Max(CInt(x.@ItemsPerPage), 50)

            dgv.AlternatingRowsDefaultCellStyle.BackColor = Drawing.ColorTranslator.FromHtml(x.@AlterColor)
            dgv.BackgroundColor = Drawing.ColorTranslator.FromHtml(x.@BackGround)

            Dim lstCh = x...<ch> _
                         .Select(Function(ele) New With {.colName = ele.@Name, .ele = ele}) _
                         .ToList
            Dim cols = dgv.Columns


            ' Each matching ch element restores visibility, display index, width, alignment,
            ' resizing, format, DataPropertyName and both colours.
            For Each keycol In lstCh
                If (cols.Contains(keycol.colName)) Then
                    '*-- to save time if the column doesn't exist
                    Dim ch = dgv.Columns(keycol.colName)
                    ch.Visible = CBool(keycol.ele...<Visible>.Value)
                    ch.DisplayIndex = CInt(keycol.ele...<DisplayIndex>.Value)
                    ch.Width = CInt(keycol.ele...<Width>.Value)
                    ' Alignment and Resizable come back as the integer text toXML wrote and rely
                    ' on implicit conversion to their enum types on assignment.
                    ch.DefaultCellStyle.Alignment = (keycol.ele...<Alignment>.Value)
                    ch.Resizable = (keycol.ele...<Resizable>.Value)

                    ch.DefaultCellStyle.Format = CType(keycol.ele...<Format>.Value, String)

                    ' DataPropertyName is restored as well, so a stored layout can rebind a column
                    ' to the property it held when saved.
                    ch.DataPropertyName = keycol.ele...<DataPropertyName>.Value

                    ch.DefaultCellStyle.BackColor = Drawing.ColorTranslator.FromHtml(keycol.ele...<BackColor>.Value)
                    ch.DefaultCellStyle.ForeColor = Drawing.ColorTranslator.FromHtml(keycol.ele...<ForeColor>.Value)


                End If
            Next
            ' The grid is updated once, after all columns have been changed.
            dgv.Update(True)
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies default formatting by the column's value type name. Decimal or Integer columns get a
    ''' thousands-separated, two-decimal format and right alignment, text columns only get wider,
    ''' and Boolean columns are left as they are. Each matching column gains 20 width per call, so
    ''' calling this twice widens it by 40.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub RetrieveStructure(DGV As Gizmox.WebGUI.Forms.DataGridView)
        If DGV Is Nothing Then
            Return
        End If
        For Each ch As DataGridViewColumn In DGV.Columns
            If ch.ValueType.ToString.MatchesRegExp("Decimal|Integer", True) Then
                ' The three sections cover positive, negative and zero: 1234.5 shows as 1,234.50,
                ' -1234.5 as -1,234.50, and 0 as a single dash.
                ch.DefaultCellStyle.Format = "#,###.00;-#,###.00;-"
                ch.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ch.Width += 20
            ElseIf ch.ValueType.ToString.MatchesRegExp("Boolean", True) Then

            ElseIf ch.ValueType.ToString.MatchesRegExp("String|Text", True) Then
                ch.Width += 20
            End If
        Next
    End Sub

#End Region

#Region "UI Related"
    ''' <summary>
    ''' Returns the object bound to the row; DGV_HighlighStyle uses it to test the row's editing and
    ''' lock state.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function DataRow(ByVal DGVRow As DataGridViewRow) As Object
        Return DGVRow.DataBoundItem
    End Function


    ''' <summary>
    ''' Treats the selected rows as the checked ones, so the result follows the selection that
    ''' UnCheckAllRecords clears.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Function GetCheckedRows(DGV As DataGridView) As List(Of DataGridViewRow)
        Return (From r As DataGridViewRow In DGV.SelectedRows).ToList
    End Function

    ''' <summary>
    ''' Only scrolls when rows exist, since Rows(0) on an empty grid has no row to return.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetFirstCurrentCell(ByVal DGV As DataGridView)
        If DGV.RowCount > 0 Then
            DGV.FirstDisplayedCell = DGV.Rows(0).Cells(0)
        End If
    End Sub

    '*******************-- DECORATION  SUBS
    <Runtime.CompilerServices.Extension()> _
    Public Sub Decorate_LQ_EXT_Labels(GridEX1 As Gizmox.WebGUI.Forms.DataGridView)
        ' Overrides the headers of fixed columns (ExtDesc0-4, ExtDate0-4, DocNumber1-4 and Cv5Amt)
        ' with the matching labels from LEX.GetLEX. Empty labels are skipped, so default captions
        ' stay. All assignments share one Try, so an error on one column is logged and the labels
        ' after it are not applied.
        Try
            Dim lexInfo As LEX = LEX.GetLEX()
            If Not String.IsNullOrEmpty(lexInfo.LexExtDesc0) Then
                GridEX1.Columns("ExtDesc0").HeaderText = lexInfo.LexExtDesc0
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexExtDesc1) Then
                GridEX1.Columns("ExtDesc1").HeaderText = lexInfo.LexExtDesc1
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexExtDesc2) Then
                GridEX1.Columns("ExtDesc2").HeaderText = lexInfo.LexExtDesc2
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexExtDesc3) Then
                GridEX1.Columns("ExtDesc3").HeaderText = lexInfo.LexExtDesc3
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexExtDesc4) Then
                GridEX1.Columns("ExtDesc4").HeaderText = lexInfo.LexExtDesc4
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexExtDate0) Then
                GridEX1.Columns("ExtDate0").HeaderText = lexInfo.LexExtDate0
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexExtDate1) Then
                GridEX1.Columns("ExtDate1").HeaderText = lexInfo.LexExtDate1
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexExtDate2) Then
                GridEX1.Columns("ExtDate2").HeaderText = lexInfo.LexExtDate2
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexExtDate3) Then
                GridEX1.Columns("ExtDate3").HeaderText = lexInfo.LexExtDate3
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexExtDate4) Then
                GridEX1.Columns("ExtDate4").HeaderText = lexInfo.LexExtDate4
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexDocNumber1) Then
                GridEX1.Columns("DocNumber1").HeaderText = lexInfo.LexDocNumber1
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexDocNumber2) Then
                GridEX1.Columns("DocNumber2").HeaderText = lexInfo.LexDocNumber2
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexDocNumber3) Then
                GridEX1.Columns("DocNumber3").HeaderText = lexInfo.LexDocNumber3
            End If
            If Not String.IsNullOrEmpty(lexInfo.LexDocNumber4) Then
                GridEX1.Columns("DocNumber4").HeaderText = lexInfo.LexDocNumber4
            End If
            If Not String.IsNullOrEmpty(lexInfo.Cv5ConvCode) Then
                GridEX1.Columns("Cv5Amt").HeaderText = lexInfo.Cv5ConvCode
            End If

        Catch ex As Exception
            Helper.TextLogger.Log(ex)
        End Try
    End Sub


    <Runtime.CompilerServices.Extension()> _
    Public Sub Decorate_JQ_AQ_EXT_Labels(GridEX1 As Gizmox.WebGUI.Forms.DataGridView, template As String)
        ' Follows the same scheme as Decorate_LQ_EXT_Labels, but takes the labels for ExtDesc1-4,
        ' ExtDate1-4 and DocNumPref1-4 from the SDDInfo for the template. An empty template
        ' changes nothing.
        Try
            If String.IsNullOrEmpty(template) Then Exit Sub
            Dim sdd As SDDInfo = SDDInfoList.GetSDDInfo(template)
            If Not String.IsNullOrEmpty(sdd.ExtDesc1) Then
                GridEX1.Columns("ExtDesc1").HeaderText = sdd.ExtDesc1
            End If
            If Not String.IsNullOrEmpty(sdd.ExtDesc2) Then
                GridEX1.Columns("ExtDesc2").HeaderText = sdd.ExtDesc2
            End If
            If Not String.IsNullOrEmpty(sdd.ExtDesc3) Then
                GridEX1.Columns("ExtDesc3").HeaderText = sdd.ExtDesc3
            End If
            If Not String.IsNullOrEmpty(sdd.ExtDesc4) Then
                GridEX1.Columns("ExtDesc4").HeaderText = sdd.ExtDesc4
            End If
            If Not String.IsNullOrEmpty(sdd.ExtDate1) Then
                GridEX1.Columns("ExtDate1").HeaderText = sdd.ExtDate1
            End If
            If Not String.IsNullOrEmpty(sdd.ExtDate2) Then
                GridEX1.Columns("ExtDate2").HeaderText = sdd.ExtDate2
            End If
            If Not String.IsNullOrEmpty(sdd.ExtDate3) Then
                GridEX1.Columns("ExtDate3").HeaderText = sdd.ExtDate3
            End If
            If Not String.IsNullOrEmpty(sdd.ExtDate4) Then
                GridEX1.Columns("ExtDate4").HeaderText = sdd.ExtDate4
            End If
            If Not String.IsNullOrEmpty(sdd.DocNumPref1) Then
                GridEX1.Columns("DocNumPref1").HeaderText = sdd.DocNumPref1
            End If
            If Not String.IsNullOrEmpty(sdd.DocNumPref2) Then
                GridEX1.Columns("DocNumPref2").HeaderText = sdd.DocNumPref2
            End If
            If Not String.IsNullOrEmpty(sdd.DocNumPref3) Then
                GridEX1.Columns("DocNumPref3").HeaderText = sdd.DocNumPref3
            End If
            If Not String.IsNullOrEmpty(sdd.DocNumPref4) Then
                GridEX1.Columns("DocNumPref4").HeaderText = sdd.DocNumPref4
            End If
        Catch ex As Exception
            Helper.TextLogger.Log(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Applies per-column decoration from a GridExCol set: format, an EDIT header tooltip for
    ''' editable entries, right alignment for aggregated ones, background colour and caption. Each
    ''' entry has its own Try, so a failing entry is logged with its name and index and the
    ''' remaining entries are still processed.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub DecorateMeWithLayout(GridEX1 As Gizmox.WebGUI.Forms.DataGridView, ColSet As GridExCol())
        If GridEX1 Is Nothing Then Exit Sub
        If GridEX1.Columns Is Nothing Then Exit Sub


        For I = 0 To ColSet.Count - 1
            Try

                ' ArrangeMyColumnsWithLayout may already have renamed the column to its caption
                ' key, so the caption key is tried first, and the plain name only when no column
                ' has that key. For example, an entry with _Name "Amt" and _CaptionKey "AmtLocal"
                ' is found as "AmtLocal" after arranging, and as "Amt" before.
                With GridEX1.Columns(If(Not String.IsNullOrEmpty(ColSet(I)._CaptionKey) AndAlso GridEX1.Columns.Contains(ColSet(I)._CaptionKey), ColSet(I)._CaptionKey, ColSet(I)._Name))
                    If Not String.IsNullOrEmpty(ColSet(I)._FormatString) Then .DefaultCellStyle.Format = ColSet(I)._FormatString

                    If ColSet(I)._editable Then
                        ' This tooltip is the tag MakeUpColumn_EditMode reads later to allow the
                        ' column to become editable.
                        .HeaderCell.ToolTipText = "EDIT"

                    End If
                    If ColSet(I)._agregate <> AggregateFunction.None Then .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    If Not ColSet(I)._ColorBG.IsEmpty Then .DefaultCellStyle.BackColor = ColSet(I)._ColorBG
                    ' Caption precedence is: explicit _Caption, then a CATMAPInfoList header for
                    ' the name, then the NDInfo description for an analysis code. A name with no
                    ' analysis code keeps the header it already has.
                    If Not String.IsNullOrEmpty(ColSet(I)._Caption) Then
                        .HeaderText = ColSet(I)._Caption
                    Else
                        Dim ci As CATMAPInfo = Nothing
                        If CATMAPInfoList.ContainsCode(ColSet(I)._Name, ci) Then
                            .HeaderText = ci.FieldHeader
                        Else
                            '--
                            '-- Analysis 
                            Dim AnalCode = Regex.Match(ColSet(I)._Name, "(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$").ToString
                            If Not String.IsNullOrEmpty(AnalCode) Then
                                '- its analysis

                                Dim nd As NDInfo = NDInfoList.GetNDInfo(AnalCode)
                                ' An empty Category means no NDInfo is defined for the code, so
                                ' the column is hidden instead of given a caption.
                                If nd.Category <> "" Then
                                    .HeaderText = nd.Description
                                Else
                                    .Visible = False
                                End If

                            End If
                            '--
                            '-- end analysis
                        End If
                    End If

                End With
            Catch ex As Exception
                TextLogger.Log(ex)
                Try
                    TextLogger.Log(String.Format("error on {0} column no : {1}", ColSet(I)._Name, I))
                Catch ' nothing to do
                End Try
            End Try
        Next
        ' The grid is updated once after every entry has been processed.
        GridEX1.Update()

    End Sub

    ''' <summary>
    ''' Full setup for LQ grids from LQUI.GridExCol_LQ. Arranging hides, orders and may rename
    ''' columns before Localize runs, and DecorateMeWithLayout runs last, so its captions replace
    ''' any header text set earlier.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub Decor_LQ(ByRef GridEx1 As DataGridView)

        If GridEx1 Is Nothing Then Exit Sub
        Try
            SetGridGlobalProperties(GridEx1)
            ArrangeMyColumnsWithLayout(GridEx1, velvatix.UI.LA.LQUI.GridExCol_LQ)
            velvatix.UI.Localization.Localize(GridEx1)
            DecorateMeWithLayout(GridEx1, velvatix.UI.LA.LQUI.GridExCol_LQ)
        Catch ex As Exception
            velvatix.Helper.TextLogger.Log(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Runs the same sequence for JQ grids with JQUI.GridExCol_JQ, plus RemoveAllFilters before
    ''' arranging; unlike its siblings it is not declared as an extension.
    ''' </summary>
    Public Sub Decor_JQ(GridEX1 As Gizmox.WebGUI.Forms.DataGridView)
        If GridEX1 Is Nothing Then Exit Sub
        Try
            SetGridGlobalProperties(GridEX1)
            RemoveAllFilters(GridEX1)
            ArrangeMyColumnsWithLayout(GridEX1, velvatix.UI.LA.JQUI.GridExCol_JQ)
            velvatix.UI.Localization.Localize(GridEX1)
            DecorateMeWithLayout(GridEX1, velvatix.UI.LA.JQUI.GridExCol_JQ)
        Catch ex As Exception
            velvatix.Helper.TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same sequence for AQ grids with AQUI.GridExCol_AQ.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub Decor_AQ(ByRef GridEx1 As DataGridView)

        If GridEx1 Is Nothing Then Exit Sub
        Try
            SetGridGlobalProperties(GridEx1)
            ArrangeMyColumnsWithLayout(GridEx1, velvatix.UI.LA.AQUI.GridExCol_AQ)
            velvatix.UI.Localization.Localize(GridEx1)
            DecorateMeWithLayout(GridEx1, velvatix.UI.LA.AQUI.GridExCol_AQ)
        Catch ex As Exception
            velvatix.Helper.TextLogger.Log(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the shared grid defaults: white background, full-row multi-select, user column
    ''' ordering, no new-row line, internal paging of 50 rows and 35-pixel row headers. It then
    ''' scrolls to the first cell.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetGridGlobalProperties(ByRef GridEx1 As DataGridView)
        If GridEx1 Is Nothing Then Exit Sub
        With GridEx1
            .BackgroundColor = Color.White
            .AllowUserToResizeColumns = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = True
            .AllowUserToOrderColumns = True
            .AllowUserToAddRows = False
            .ShowEditingIcon = True
            .DisableNavigation = False
            .ItemsPerPage = 50
            .UseInternalPaging = True
            .RowHeadersVisible = True
            .RowHeadersWidth = 35
            .EnableHeadersVisualStyles = True
        End With
        SetFirstCurrentCell(GridEx1)
    End Sub

    <Runtime.CompilerServices.Extension()> _
    Public Sub ArrangeMyColumnsWithLayout(ByRef GridEx1 As DataGridView, ColSet As IEnumerable(Of GridExCol))
        If GridEx1 Is Nothing Then Exit Sub
        If GridEx1.Columns Is Nothing Then Exit Sub
        For Each ch As DataGridViewColumn In GridEx1.Columns

            ch.Visible = False
            ch.SortMode = DataGridViewColumnSortMode.Programmatic
        Next

        For I = 0 To ColSet.Count - 1
            Try
                With GridEx1.Columns(ColSet(I)._Name)
                    .Visible = Not ColSet(I)._hide
                    .DisplayIndex = I + 1
                    ' Renaming to the caption key changes the name later lookups must use, which
                    ' is why DecorateMeWithLayout tries the caption key first.
                    If Not String.IsNullOrEmpty(ColSet(I)._CaptionKey) Then .Name = ColSet(I)._CaptionKey
                    If ColSet(I)._Far Then .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With

            Catch ex As Exception
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Attaches the ledger formatter; each call adds one more handler to the event.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Friend Sub HookLedgerDGVFormat(ByRef grid As DataGridView)
        AddHandler grid.CellFormatting, AddressOf Ledger_GridEX1_CellFormatting
    End Sub
    ''' <summary>
    ''' Styles cells of rows bound to an LQ item, testing in order. A total line makes the whole row
    ''' bold, and a dirty item turns BlueViolet. An Allocation matching C is red italic, and one
    ''' matching A, P or R is dim gray italic. The tests are exclusive, so a dirty item never gets
    ''' allocation colouring and a value matching both patterns takes the C style. Header cells
    ''' (negative row index) are skipped.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub Ledger_GridEX1_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
        If sender Is Nothing Then Exit Sub
        Dim DGV As DataGridView = CType(sender, DataGridView)
        If e.RowIndex < 0 Then Exit Sub

        Dim dgvr = DGV.Rows(e.RowIndex)
        Dim lg As LQ
        lg = CType(dgvr.DataBoundItem, LQ)

        If lg Is Nothing Then Exit Sub

        ' Italic variant of the default control font, used only by the allocation branches.
        Dim myfont As New System.Drawing.Font(Control.DefaultFont, FontStyle.Italic)
        If lg.IsTotalLine Then
            ' Bold is set on the row's default style rather than on e.CellStyle, so it stays on
            ' the whole row. The row's existing font is kept and only made bold, with the grid
            ' font used when the row has none.
            If dgvr.DefaultCellStyle.Font IsNot Nothing Then
                dgvr.DefaultCellStyle.Font = New Drawing.Font(dgvr.DefaultCellStyle.Font, FontStyle.Bold)
            Else
                dgvr.DefaultCellStyle.Font = New Drawing.Font(DGV.Font, FontStyle.Bold)
            End If

        ElseIf lg.IsDirty Then

            e.CellStyle.ForeColor = System.Drawing.Color.BlueViolet
        ElseIf lg.Allocation.MatchesRegExp("C", True) Then
            e.CellStyle.ForeColor = System.Drawing.Color.Red
            e.CellStyle.Font = myfont
        ElseIf lg.Allocation.MatchesRegExp("A|P|R", True) Then
            e.CellStyle.ForeColor = System.Drawing.Color.DimGray
            e.CellStyle.Font = myfont
        End If


    End Sub

    ''' <summary>
    ''' Attaches the asset formatter; each call adds one more handler to the event.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Friend Sub HookAssetDGVFormat(ByRef grid As DataGridView)
        AddHandler grid.CellFormatting, AddressOf Asset_GridEX1_CellFormatting
    End Sub
    <Runtime.CompilerServices.Extension()> _
    Public Sub Asset_GridEX1_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
        If sender Is Nothing Then Exit Sub
        Dim DGV As DataGridView = CType(sender, DataGridView)
        If e.RowIndex < 0 Then Exit Sub
        Dim lqItem As LQ = CType(DGV.Rows(e.RowIndex).DataBoundItem, LQ)
        If lqItem Is Nothing Then Exit Sub
        Dim myfont As New System.Drawing.Font(Control.DefaultFont, FontStyle.Bold)
        Dim a = DGV.Rows(e.RowIndex)
        If lqItem.IsTotalLine Then

            If a.DefaultCellStyle.Font IsNot Nothing Then
                a.DefaultCellStyle.Font = New Drawing.Font(a.DefaultCellStyle.Font, FontStyle.Bold)
            Else
                a.DefaultCellStyle.Font = New Drawing.Font(DGV.Font, FontStyle.Bold)
            End If
        ElseIf lqItem.IsDirty Then
            e.CellStyle.ForeColor = System.Drawing.Color.BlueViolet

        ElseIf lqItem.AssetInd.MatchesRegExp("I", True) Then
            e.CellStyle.ForeColor = System.Drawing.Color.Maroon
            e.CellStyle.Font = myfont

        ElseIf lqItem.AssetInd.MatchesRegExp("V", True) Then
            e.CellStyle.ForeColor = System.Drawing.Color.Maroon

        ElseIf lqItem.AssetInd.MatchesRegExp("D", True) Then
            e.CellStyle.ForeColor = System.Drawing.Color.DarkBlue
        End If
    End Sub

    ''' <summary>
    ''' Attaches the movement formatter; each call adds one more handler to the event.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Friend Sub HookMovementDGVFormat(ByRef grid As DataGridView)
        AddHandler grid.CellFormatting, AddressOf Movement_GridEX1_CellFormatting
    End Sub
    ''' <summary>
    ''' Formatter for rows bound to IA items; only total lines (bold row) and dirty items
    ''' (BlueViolet) are styled.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub Movement_GridEX1_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
        If sender Is Nothing Then Exit Sub
        Dim DGV As DataGridView = CType(sender, DataGridView)

        If e.RowIndex < 0 Then Exit Sub
        Dim a = DGV.Rows(e.RowIndex)
        Dim iaItem As IA = CType(a.DataBoundItem, IA)
        If iaItem Is Nothing Then Exit Sub
        If iaItem.IsTotalLine Then

            If a.DefaultCellStyle.Font IsNot Nothing Then
                a.DefaultCellStyle.Font = New Drawing.Font(a.DefaultCellStyle.Font, FontStyle.Bold)
            Else
                a.DefaultCellStyle.Font = New Drawing.Font(DGV.Font, FontStyle.Bold)
            End If
        ElseIf iaItem.IsDirty Then
            e.CellStyle.ForeColor = System.Drawing.Color.BlueViolet

        End If
    End Sub


    ''' <summary>
    ''' Returns a grid to read-only viewing. After SetToReadOnly, every column loses its trailing
    ''' "..." marker, is made read-only and has its background reset, and the selection is then
    ''' cleared.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub UISheetDGV_Reset(ByRef GridEx1 As DataGridView)
        If GridEx1 IsNot Nothing Then
            If GridEx1.Columns Is Nothing Then Exit Sub

            SetToReadOnly(GridEx1)
            For Each ch As DataGridViewColumn In GridEx1.Columns
                ch.HeaderText = Regex.Replace(ch.HeaderText, "\.\.\.$", String.Empty)
                ' Copying the inherited back colour removes column colours such as the yellow
                ' LQGridAAUIMode sets.
                ch.DefaultCellStyle.BackColor = ch.InheritedStyle.BackColor
                ch.ReadOnly = True
            Next
            UnCheckAllRecords(GridEx1)

        End If
    End Sub
    ''' <summary>
    ''' Edit mode where only the Allocation column can change. It is shown, marked with "..." and
    ''' coloured yellow, and UISheetDGV_Reset removes these marks.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub LQGridAAUIMode(ByRef GridEx1 As DataGridView)
        If GridEx1 Is Nothing Then Exit Sub
        Try
            With GridEx1
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                ' The grid itself stays writable so that the per-column ReadOnly flags below
                ' decide which cells can be edited.
                .ReadOnly = False
                For Each col As DataGridViewColumn In .Columns
                    col.ReadOnly = True
                Next
                With .Columns("Allocation")
                    If Not .Visible Then .Visible = True
                    .ReadOnly = False
                    .HeaderText = .HeaderText & "..."
                    .DefaultCellStyle.BackColor = Drawing.Color.Yellow
                End With
                ' end edit mode
            End With
        Catch ex As Exception

        End Try
    End Sub

    <Runtime.CompilerServices.Extension()> _
    Public Sub UnCheckAllRecords(ByRef GridEx1 As DataGridView)
        If GridEx1 Is Nothing Then Exit Sub
        GridEx1.ClearSelection()
    End Sub
    ''' <summary>
    ''' Returns an empty string when the column has no header cell, so callers comparing the result
    ''' with EDIT see no match.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Function HeaderToolTip(ByRef col As DataGridViewColumn) As String
        If col.HeaderCell Is Nothing Then Return String.Empty
        Return col.HeaderCell.ToolTipText
    End Function


    ''' <summary>
    ''' Enters edit mode with SetToEditable, then lets MakeUpColumn_EditMode decide each column from
    ''' its EDIT tooltip and analysis settings. Errors are ignored.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub UISheetDGV_Amend(ByRef GridEx1 As DataGridView)
        If GridEx1 Is Nothing Then Exit Sub
        Try

            SetToEditable(GridEx1)
            For Each ch As DataGridViewColumn In GridEx1.Columns
                MakeUpColumn_EditMode(ch)
            Next
            GridEx1.Update(True)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Decides whether one column is editable, adding a trailing "..." to editable headers and
    ''' stripping it from read-only ones. EDIT-tagged columns whose name carries an analysis code
    ''' follow that code's NDInfo, and other EDIT columns become editable. Columns with any other
    ''' tooltip become read-only, and a column whose tooltip is Nothing becomes editable with its
    ''' header unchanged.
    ''' </summary>
    Public Sub MakeUpColumn_EditMode(ByRef Col As DataGridViewColumn)
        ' order is important : do not change

        If Col Is Nothing Then Exit Sub
        If Not HeaderToolTip(Col) Is Nothing AndAlso _
            HeaderToolTip(Col) = "EDIT" AndAlso _
            Regex.IsMatch(Col.Name, "(?<=ANAL_)[A-Z][0-9]$|(?<=ANAL)[A-Z][0-9]$|(?<=Anal)[A-Z][0-9]$|(?<=[\\\/])[A-Z][0-9](?=[\\\/]+)|(?<=[\\\/])[A-Z][0-9]$|^Nc.+[0-9]$|^NC.+[0-9]$|(?<=AnalDesc)[A-Z][0-9]$") _
            Then
            ' The NDInfo key is the first match of the bracketed class followed by a digit in the
            ' column name; for a column named AnalT1 that is T1.
            Dim nd As NDInfo = NDInfoList.GetNDInfo(Regex.Match(Col.Name, "[A,B,C,F,I,Q,T,M,S,D,R,O,P][0-9]").Value)
            '' insure that the analysis do exist 
            If Not nd.Category = "" Then

                ' order is important : do not change
                If nd.Amendable = False Then
                    ' A non-amendable code stays editable only when it is non-validated or its
                    ' Category matches the class. For example, Amendable False, NonValidated False
                    ' and Category T give a read-only column, while the same settings with
                    ' Category A give an editable one.
                    If nd.NonValidated = False AndAlso Not Regex.IsMatch(nd.Category, "[A,C,F,I,Q,S,O,W]") Then
                        Col.ReadOnly = True
                        Col.HeaderText = Regex.Replace(Col.HeaderText, "\.\.\.$", String.Empty)
                    Else
                        ' The suffix is added only when absent, so repeated amend calls do not
                        ' stack it.
                        If Not Col.HeaderText.MatchesRegExp("\.\.\.$", True) Then Col.HeaderText = Col.HeaderText & "..."
                        Col.ReadOnly = False
                    End If

                Else
                    If Not Col.HeaderText.MatchesRegExp("\.\.\.$", True) Then Col.HeaderText = Col.HeaderText & "..."
                    Col.ReadOnly = False
                End If
            Else
                ' A code with an empty Category hides the column instead of changing its
                ' editability.
                Col.Visible = False
            End If

        Else
            If Not HeaderToolTip(Col) Is Nothing Then
                If (HeaderToolTip(Col)) = "EDIT" Then
                    If Not Col.HeaderText.MatchesRegExp("\.\.\.$", True) Then Col.HeaderText = Col.HeaderText & "..."
                    Col.ReadOnly = False
                Else
                    Col.HeaderText = Regex.Replace(Col.HeaderText, "\.\.\.$", String.Empty)
                    Col.ReadOnly = True
                End If
            Else
                ' A column with a Nothing tooltip becomes editable without the "..." marker.
                Col.ReadOnly = False

            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the UISheetDGV_Amend rules to a single column, so the column becomes editable only
    ''' if its tooltip and analysis settings allow it. Errors such as an unknown key are ignored.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub MakeColumnEditable(ByRef GridEx1 As DataGridView, Key As String)
        If GridEx1 Is Nothing Then Exit Sub
        Try
            MakeUpColumn_EditMode(GridEx1.Columns(Key))
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Forces one column to read-only, removes its "..." marker and resets the header text colour
    ''' to the column's inherited fore colour. Errors are ignored.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub MakeColumnReadOnly(ByRef GridEx1 As DataGridView, Key As String)
        If GridEx1 Is Nothing Then Exit Sub
        Try
            With GridEx1.Columns(Key)
                .HeaderText = Regex.Replace(.HeaderText, "\.\.\.$", String.Empty)
                .HeaderCell.Style.ForeColor = .InheritedStyle.ForeColor
                .ReadOnly = True
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns Nothing when there is no grid or no current cell, otherwise the column holding the
    ''' current cell.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Function CurrentColumn(ByVal dgv As DataGridView) As DataGridViewColumn
        If dgv Is Nothing OrElse dgv.CurrentCell Is Nothing Then Return Nothing
        Return dgv.Columns(dgv.CurrentCell.ColumnIndex)
    End Function
    ''' <summary>
    ''' Switches to column-header selection; a later call to SetGridGlobalProperties or DecorDGVGrid
    ''' sets full-row selection again.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub ShowSelectColumn(ByVal dgv As DataGridView)
        If dgv Is Nothing Then Exit Sub
        dgv.SelectionMode = DataGridViewSelectionMode.ColumnHeaderSelect
    End Sub

#End Region

End Module
