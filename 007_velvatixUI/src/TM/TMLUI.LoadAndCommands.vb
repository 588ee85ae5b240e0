' Edits one TML record in a form: it loads it, binds it to the controls, and routes the screen's
' commands to create, get, copy, delete and save operations. The constructor only picks which TML
' to start with. The Load handler binds that object, resets the UI, and shows or hides optional
' fields according to the NDInfoList codes and the LEX captions. CommitCommand and RouteCommand
' receive menu commands. BindBO rebinds every time _TML is replaced, and it also feeds the TMD
' field list to the link controls. The Test command opens a PreviewList, and DialogClosed picks up
' its result to build a JI preview.
Imports velvatix.BO
Imports velvatix.BO.TM
Imports velvatix.BO.LA
Imports Csla
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper.SatResourceProxy

Namespace TM
Partial Public Class TMLUI
    Inherits UIGenPart

#Region "UI"

    ''' <summary>
    ''' Opens the transfer line the id names (definition:line); without one (or one not on file) a
    ''' blank line.
    ''' </summary>
    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        ' _TML is given a blank object first. If GetBO throws, the form still opens with a usable,
        ' empty TML, and the error is only logged.
        _TML = TML.BlankTML()
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _TML = TML.GetBO(args.ID.Trim)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Binding happens before UIReset, so the view state applies to controls that already show the
    ''' current _TML.
    ''' </summary>
    Private Sub TMLUI_Load(sender As Object, e As EventArgs) Handles Me.Load

        '1.get and Bind tml
        BindBO()

        '2.turn to view state
        UIReset()

        '2.set default focus
        LINavigator.SelectedIndex = LINavigator.TabPages.IndexOf(navGeneral)

        '3.Dynamically apply analytical titles
        Dim BOnd As NDInfo = Nothing
        ' Each code from T0 to T9 is handled the same way. When ContainsCode returns True, its
        ' description becomes the caption, and the text box and label are shown. Otherwise both
        ' stay hidden, so an unconfigured field never appears.
        If BO.LA.NDInfoList.ContainsCode("T0", BOnd) Then
            AnalT0TextBox.Visible = True
            AnalT0Label.Visible = True
            AnalT0Label.Text = BOnd.Description
        Else
            AnalT0TextBox.Visible = False
            AnalT0Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T1", BOnd) Then
            AnalT1TextBox.Visible = True
            AnalT1Label.Visible = True
            AnalT1Label.Text = BOnd.Description
        Else
            AnalT1TextBox.Visible = False
            AnalT1Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T2", BOnd) Then
            AnalT2TextBox.Visible = True
            AnalT2Label.Visible = True
            AnalT2Label.Text = BOnd.Description
        Else
            AnalT2TextBox.Visible = False
            AnalT2Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T3", BOnd) Then
            AnalT3TextBox.Visible = True
            AnalT3Label.Visible = True
            AnalT3Label.Text = BOnd.Description
        Else
            AnalT3TextBox.Visible = False
            AnalT3Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T4", BOnd) Then
            AnalT4TextBox.Visible = True
            AnalT4Label.Visible = True
            AnalT4Label.Text = BOnd.Description
        Else
            AnalT4TextBox.Visible = False
            AnalT4Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T5", BOnd) Then
            AnalT5TextBox.Visible = True
            AnalT5Label.Visible = True
            AnalT5Label.Text = BOnd.Description
        Else
            AnalT5TextBox.Visible = False
            AnalT5Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T6", BOnd) Then
            AnalT6TextBox.Visible = True
            AnalT6Label.Visible = True
            AnalT6Label.Text = BOnd.Description
        Else
            AnalT6TextBox.Visible = False
            AnalT6Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T7", BOnd) Then
            AnalT7TextBox.Visible = True
            AnalT7Label.Visible = True
            AnalT7Label.Text = BOnd.Description
        Else
            AnalT7TextBox.Visible = False
            AnalT7Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T8", BOnd) Then
            AnalT8TextBox.Visible = True
            AnalT8Label.Visible = True
            AnalT8Label.Text = BOnd.Description
        Else
            AnalT8TextBox.Visible = False
            AnalT8Label.Visible = False
        End If
        If BO.LA.NDInfoList.ContainsCode("T9", BOnd) Then
            AnalT9TextBox.Visible = True
            AnalT9Label.Visible = True
            AnalT9Label.Text = BOnd.Description
        Else
            AnalT9TextBox.Visible = False
            AnalT9Label.Visible = False
        End If

        '4.Dynamically apply value titles
        Dim theLex As LEX = BO.LA.LEX.GetLEX
        ' The value, date and description fields follow one rule. An empty or Nothing caption
        ' string from LEX hides the pair. Any other string shows it, with that string as the
        ' label. For example, a Cv4ConvCode of "" hides the Cv4 amount, while a non-empty code
        ' shows it labelled with that code.
        If String.IsNullOrEmpty(theLex.Cv4ConvCode) Then
            Cv4AmtKryptonTextBox.Visible = False
            Cv4AmtLabel.Visible = False
        Else
            Cv4AmtKryptonTextBox.Visible = True
            Cv4AmtLabel.Visible = True
            Cv4AmtLabel.Text = theLex.Cv4ConvCode
        End If
        If String.IsNullOrEmpty(theLex.Cv5ConvCode) Then
            Cv5AmtKryptonTextBox.Visible = False
            Cv5AmtLabel.Visible = False
        Else
            Cv5AmtKryptonTextBox.Visible = True
            Cv5AmtLabel.Visible = True
            Cv5AmtLabel.Text = theLex.Cv5ConvCode
        End If

        '5.Dynamically apply date titles
        If String.IsNullOrEmpty(theLex.LexExtDate0) Then
            ExtDate0KryptonTextBox.Visible = False
            ExtDate0Label.Visible = False
        Else
            ExtDate0KryptonTextBox.Visible = True
            ExtDate0Label.Visible = True
            ExtDate0Label.Text = theLex.LexExtDate0
        End If
        If String.IsNullOrEmpty(theLex.LexExtDate1) Then
            ExtDate1KryptonTextBox.Visible = False
            ExtDate1Label.Visible = False
        Else
            ExtDate1KryptonTextBox.Visible = True
            ExtDate1Label.Visible = True
            ExtDate1Label.Text = theLex.LexExtDate1
        End If
        If String.IsNullOrEmpty(theLex.LexExtDate2) Then
            ExtDate2KryptonTextBox.Visible = False
            ExtDate2Label.Visible = False
        Else
            ExtDate2KryptonTextBox.Visible = True
            ExtDate2Label.Visible = True
            ExtDate2Label.Text = theLex.LexExtDate2
        End If
        If String.IsNullOrEmpty(theLex.LexExtDate3) Then
            ExtDate3KryptonTextBox.Visible = False
            ExtDate3Label.Visible = False
        Else
            ExtDate3KryptonTextBox.Visible = True
            ExtDate3Label.Visible = True
            ExtDate3Label.Text = theLex.LexExtDate3
        End If
        If String.IsNullOrEmpty(theLex.LexExtDate4) Then
            ExtDate4KryptonTextBox.Visible = False
            ExtDate4Label.Visible = False
        Else
            ExtDate4KryptonTextBox.Visible = True
            ExtDate4Label.Visible = True
            ExtDate4Label.Text = theLex.LexExtDate4
        End If

        '6.Dynamically apply desc titles
        If String.IsNullOrEmpty(theLex.LexExtDesc0) Then
            ExtDesc0KryptonTextBox.Visible = False
            ExtDesc0Label.Visible = False
        Else
            ExtDesc0KryptonTextBox.Visible = True
            ExtDesc0Label.Visible = True
            ExtDesc0Label.Text = theLex.LexExtDesc0
        End If
        If String.IsNullOrEmpty(theLex.LexExtDesc1) Then
            ExtDesc1KryptonTextBox.Visible = False
            ExtDesc1Label.Visible = False
        Else
            ExtDesc1KryptonTextBox.Visible = True
            ExtDesc1Label.Visible = True
            ExtDesc1Label.Text = theLex.LexExtDesc1
        End If
        If String.IsNullOrEmpty(theLex.LexExtDesc2) Then
            ExtDesc2KryptonTextBox.Visible = False
            ExtDesc2Label.Visible = False
        Else
            ExtDesc2KryptonTextBox.Visible = True
            ExtDesc2Label.Visible = True
            ExtDesc2Label.Text = theLex.LexExtDesc2
        End If
        If String.IsNullOrEmpty(theLex.LexExtDesc3) Then
            ExtDesc3KryptonTextBox.Visible = False
            ExtDesc3Label.Visible = False
        Else
            ExtDesc3KryptonTextBox.Visible = True
            ExtDesc3Label.Visible = True
            ExtDesc3Label.Text = theLex.LexExtDesc3
        End If
        If String.IsNullOrEmpty(theLex.LexExtDesc4) Then
            ExtDesc4KryptonTextBox.Visible = False
            ExtDesc4Label.Visible = False
        Else
            ExtDesc4KryptonTextBox.Visible = True
            ExtDesc4Label.Visible = True
            ExtDesc4Label.Text = theLex.LexExtDesc4
        End If

        '7. Set lnk mask on UI part
        lnkTMD.LinkSourceCode = "TMD"
        ' "TMD" and "TMR" give the two link controls their sources for the lookups they offer.
        lnkRatio.LinkSourceCode = "TMR"

    End Sub

    ''' <summary>
    ''' WP.Tag carries the command name that was chosen when the command started.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim theCmd As Object = WP.Tag
        ' In the DataAccept state, a commit means save. Complete runs only when SaveTML succeeded,
        ' so a failed save leaves the form in edit state. The early Return also skips the cache
        ' invalidation below.
        If _state = State.DataAccept Then
            If SaveTML() Then
                Complete(CStr(theCmd))
            End If
            Return
        End If
        '2. execute operation
        Execute(CStr(theCmd))

        '2.3 invalidate search list cache when an entity is created ,deleted, copied or amended
        If theCmd = "Create" OrElse _
            theCmd = "Delete" OrElse _
            theCmd = "Copy" OrElse _
            theCmd = "Amend" Then
            ' The TMLInfoList cache is cleared only after Create, Delete, Copy or Amend. Later
            ' lookups, such as the one the Test command makes, then see the changed key set.
            TMLInfoList.InvalidateCache()
        End If
    End Sub

    ''' <summary>
    ''' Commands handled here are Refresh, PageDown, PageUp and Test. Every other command goes to
    ''' the base class. Any exception becomes a user message, and the cursor is reset to the arrow
    ''' in every case.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try

            Select Case cmd
                ' The TMD, TML and TMR caches are cleared before the base class handles Refresh,
                ' so any reload it makes does not rely on stale cached lists.
                Case "Refresh"
                    'Refresh the cache when the refresh menu item is clicked
                    TMDInfoList.InvalidateCache()
                    TMLInfoList.InvalidateCache()
                    TMRInfoList.InvalidateCache()

                    MyBase.RouteCommand(cmd)

                Case "PageDown"
                    LINavigator.SelectNextPage(True)

                Case "PageUp"
                    LINavigator.SelectPreviousPage(True)

                Case "Test"
                    'open testing dialog
                    Dim theTMLInfo As TMLInfo = Nothing
                    ' Testing needs a TML that is already saved under both its TMD and TML codes.
                    ' For a new or unsaved key, a message is shown instead and no dialog opens.
                    If Not TMLInfoList.ContainsCode(_TML.TmdCode, _TML.TmlCode, theTMLInfo) Then
                        SendMsg(ResStr("For testing ,you need to select an Transfer Line first"))
                        Exit Select
                    End If
                    '1. Get TML template source
                    Dim theDT As DataTable = theTMLInfo.GetMyInterfaceable()

                    Dim sList As New List(Of String)

                    '2. Build preview window
                    Dim prevList As New PreviewList(CType(theDT, Object), "TMD_" & theTMLInfo.TmdCode, "Select Source Data")
                    ' The dialog's name "SelectSource" and the TMLInfo attached to it are what
                    ' DialogClosed checks and reads back, so these values must stay in step with
                    ' that method.
                    prevList._ShowSelector = True
                    With prevList
                        .StartPosition = FormStartPosition.CenterScreen
                        ._attachedData = theTMLInfo
                        .Name = "SelectSource"
                        AddHandler .FormClosing, AddressOf DialogClosed
                        .ShowDialog()
                    End With

                Case Else

                    '2. pass commands that are not handled here to the base class
                    MyBase.RouteCommand(cmd)

            End Select

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "BO Logic"

    ''' <summary>
    ''' Reports whether the TMD and TML key pair typed in the two key boxes is already used, with
    ''' surrounding spaces trimmed.
    ''' </summary>
    Protected Overrides Function BOExists() As Boolean
        Return TML.KeyDuplicated(TmdCodeKryptonTextBox.Text.Trim, TmlCodeKryptonTextBox.Text.Trim)
    End Function

    ''' <summary>
    ''' The copy takes its new keys from the key text boxes. If CloneTML throws, _TML keeps the
    ''' original object and the UI state does not change.
    ''' </summary>
    Protected Overrides Sub Copy()
        Try
            Dim cloneTML As TML = _TML.CloneTML(TmdCodeKryptonTextBox.Text.Trim, TmlCodeKryptonTextBox.Text.Trim)
            _TML = cloneTML
            BindBO()
            'Set ui state into amend
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False when NewTML throws. The error is shown through SendMsg rather than passed to
    ''' the caller.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim returnValue As Boolean = False
        Try
            _TML = TML.NewTML(TmdCodeKryptonTextBox.Text.Trim, TmlCodeKryptonTextBox.Text.Trim)
            returnValue = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Loads the TML named by the two trimmed key boxes and rebinds it. Returns False when the load
    ''' throws.
    ''' </summary>
    Protected Overrides Function GetBO() As Boolean
        Dim returnValue As Boolean = False
        Try
            _TML = TML.GetTML(TmdCodeKryptonTextBox.Text.Trim, TmlCodeKryptonTextBox.Text.Trim)
            returnValue = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Deletes by the keys in the text boxes, not by the bound _TML. Returns False when the delete
    ''' throws.
    ''' </summary>
    Protected Overrides Function DeleteBO() As Boolean
        Dim returnValue As Boolean = False
        Try
            TML.DeleteTML(TmdCodeKryptonTextBox.Text.Trim, TmlCodeKryptonTextBox.Text.Trim)
            returnValue = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return returnValue
    End Function

    Private Function SaveTML() As Boolean
        Dim returnValue As Boolean = False
        Try
            ' ApplyEdit commits the pending CSLA edit level before saving.
            _TML.ApplyEdit()
            ' A CSLA Save returns the saved object, so _TML is replaced and rebound. Without this,
            ' the controls would keep editing the object from before the save.
            _TML = _TML.Save()
            returnValue = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return returnValue
    End Function

    Protected Overrides Sub BindBO()
        ' The binding source always points at the current _TML. Every method that replaces _TML
        ' calls BindBO for that reason.
        Me.TMLBindingSource.DataSource = _TML

        'Dynamically bind the select box data source in Journal selector
        Dim tmdInfo As TMDInfo = Nothing
        ' The field lists are refreshed only when the TML has a TmdCode found in TMDInfoList.
        ' Otherwise the link controls keep whatever source they had before.
        If Not String.IsNullOrEmpty(_TML.TmdCode) AndAlso TMDInfoList.ContainsCode(_TML.TmdCode, tmdInfo) Then

            'refresh the binding selected first
            Dim selectedLL As List(Of SimpleInfo) = (From f In tmdInfo.MyQD.Selected Select New SimpleInfo With {._Code = f.MyCode, ._Description = f.Description}).ToList

            ' One list instance, built from the TMD's selected fields as code and description
            ' pairs, is shared by every tree link, query link and lnkRatioFilter.
            TreeLink1.LinkSource = selectedLL
            TreeLink10.LinkSource = selectedLL
            TreeLink11.LinkSource = selectedLL
            TreeLink12.LinkSource = selectedLL
            TreeLink13.LinkSource = selectedLL
            TreeLink14.LinkSource = selectedLL
            TreeLink15.LinkSource = selectedLL
            TreeLink17.LinkSource = selectedLL
            TreeLink18.LinkSource = selectedLL
            TreeLink19.LinkSource = selectedLL
            TreeLink2.LinkSource = selectedLL
            TreeLink20.LinkSource = selectedLL
            TreeLink21.LinkSource = selectedLL
            TreeLink22.LinkSource = selectedLL
            TreeLink23.LinkSource = selectedLL
            TreeLink24.LinkSource = selectedLL
            TreeLink25.LinkSource = selectedLL
            TreeLink26.LinkSource = selectedLL
            TreeLink3.LinkSource = selectedLL
            TreeLink4.LinkSource = selectedLL
            TreeLink5.LinkSource = selectedLL
            TreeLink6.LinkSource = selectedLL
            TreeLink7.LinkSource = selectedLL
            TreeLink8.LinkSource = selectedLL
            TreeLink9.LinkSource = selectedLL


            QueryLink1.LinkSource = selectedLL
            QueryLink2.LinkSource = selectedLL
            QueryLink3.LinkSource = selectedLL
            QueryLink4.LinkSource = selectedLL
            QueryLink5.LinkSource = selectedLL
            QueryLink6.LinkSource = selectedLL
            QueryLink7.LinkSource = selectedLL
            QueryLink8.LinkSource = selectedLL
            QueryLink9.LinkSource = selectedLL
            QueryLink10.LinkSource = selectedLL
            QueryLink11.LinkSource = selectedLL
            QueryLink12.LinkSource = selectedLL
            QueryLink13.LinkSource = selectedLL
            QueryLink14.LinkSource = selectedLL

            lnkRatioFilter.LinkSource = selectedLL
        End If

    End Sub

    ''' <summary>
    ''' Focus goes to the first key field, the TMD code box.
    ''' </summary>
    Protected Overrides Sub FocusFirstKey()
        TmdCodeKryptonTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Focus goes to the first data field after the keys.
    ''' </summary>
    Protected Overrides Sub FocusDataFields()
        JrnalTypeTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Undoes the changes made to _TML since its current CSLA edit level began.
        _TML.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of System.Data.DataTable)
        ' Report data comes from the list class, not from the single bound TML.
        Return TMLInfoList.GetMyReportDataset()
    End Function

#End Region


#Region "Data transfer logic"

    Protected Overrides Sub TransferIn()
        Try
            ' The import dialog is given the names of the two key properties, a blank TML as the
            ' template, and a localized prompt.
            Dim tidl As New TIDL(Of TML)("TmdCode", "TmlCode", TML.BlankTML, ResStr("TransferInPrompt"))
            tidl.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Only a PreviewList named "SelectSource" that closed with OK is handled here. Every other
    ''' dialog, including that one when it is cancelled, goes to the base class.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender Is Nothing Then Exit Sub
            If TypeOf Sender Is PreviewList Then
                Dim theDialog As PreviewList = CType(Sender, PreviewList)

                If theDialog.Name = "SelectSource" AndAlso theDialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    '1. Get the selected fields
                    Dim keyValues As New List(Of String)
                    Dim theTMLInfo As TMLInfo = CType(theDialog._attachedData, TMLInfo)
                    For Each dr As DataRow In theDialog._ReturnSelectedLine
                        ' Each selected row gives one key value: the trimmed text of the column
                        ' named by the TMD's KeyCols.
                        keyValues.Add(dr(theTMLInfo.GetTMDInfo.KeyCols).ToString.Trim)
                    Next

                    Dim theSJI As New SJI
                    Dim theJI As JI
                    ' The wait cursor covers the data fetch, the SJI fill and the JI build. It is
                    ' reset once these finish, and also in the Catch block, so a failure does not
                    ' leave the wait cursor showing.
                    Me.Cursor = Cursors.WaitCursor

                    '3. Fill theSJI accortding to source lines, the transfer definition and the lookup
                    Dim ds As DataTable = theTMLInfo.GetMyInterfaceable()


                    '3.2 Fill sji according to DC ,JrnalType and PerEnt from tmdInfo
                    theTMLInfo.FillSJIWithRatio(theSJI, keyValues, ds)

                    '4. Build JI from SJI
                    theJI = JI.BuildJIFromSJI(theSJI, "")

                    Me.Cursor = Cursors.Arrow

                    ' When the built JI is empty, no preview opens and nothing else is shown.
                    If theJI.Count > 0 Then
                        '3. now invoke list selector dialog to preview the generated journal lines

                        Dim jlSelector As ListSelector = New ListSelector
                        jlSelector.IconID = "JEUI"
                        jlSelector.ListTitle = ResStr("Generated Ledger Journal")
                        jlSelector.LayoutCode = "TML_PREVIEW"
                        jlSelector._theList = theJI
                        ' The preview uses the "TML_PREVIEW" layout and the GridExCol_TML column
                        ' layout to show the generated lines.
                        jlSelector.GridExCol_Layout = GridExCol_TML
                        jlSelector.ShowDialog()

                    End If
                Else
                    'Route each other dialog closed event to UIGenPart
                    MyBase.DialogClosed(Sender, e)
                End If
            Else
                'Route each other dialog closed event to UIGenPart
                MyBase.DialogClosed(Sender, e)
            End If

        Catch ex As Exception
            ' The cursor is restored here because an exception can happen after the wait cursor
            ' was set and before it is reset in the normal path.
            Me.Cursor = Cursors.Arrow
            SendMsg(ex)
        End Try
    End Sub

End Class
End Namespace
