' Shows one stored dashboard at a time. It rebuilds the dashboard's gadget layout under a root
' cell and offers a toolbar for navigation, save, export, import, delete and settings. Toolbar
' clicks, navigation names and confirmation callbacks all pass through RouteCommand. Every modal
' dialog reports back through DialogClosed, which either routes a "_Confirmed" command or writes a
' picked value into the dashboard's variables. URL-style calls enter through RunURLCommand, which
' parses an argument dictionary and then opens a dashboard, sets a variable, or opens a picker
' whose answer returns later through DialogClosed. The current dashboard in _DDB and the entity
' code in _DTB are shared by most methods, and _DDB must be set before LoadLayout runs.
Imports velvatix.Helper.Context
Imports velvatix.Helper
Imports velvatix.PBO.Gadget
Imports velvatix.UI.Gadget
Imports velvatix.BO.Gadget
Imports velvatix.BO
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports System.IO
Imports Csla
Imports System.Web
Imports velvatix.UsrMan
Imports FlexCel.AspNet
Imports FlexCel.Core
Imports System.Text.RegularExpressions

Namespace Gadget
Public Class DDBUI
    Inherits cmdUIPart

    ''' <summary>
    ''' Falls back to DDB.BlankDDB() when nothing is loaded, so IsEditable and SetDDBVariables never
    ''' dereference Nothing; the blank instance is not assigned to _DDB.
    ''' </summary>
    Public ReadOnly Property MyDDB() As DDB
        Get
            If _DDB IsNot Nothing Then
                Return _DDB
            Else
                Return DDB.BlankDDB()
            End If
        End Get
    End Property

    Private WithEvents miniNew As Button
    Private WithEvents miniSettings As Button
    Private WithEvents miniDelete As Button
    Private WithEvents miniSave As Button
    Private WithEvents miniExport As Button
    Private WithEvents miniImport As Button

    ''' <summary>
    ''' Builds the root cell docked at the top, then rearranges the button strip. Every button is
    ''' inserted at position 0, so each later insert lands before the earlier ones. The final order
    ''' runs New (if permitted), Settings, Save, Import, Export, Delete, then the navigation
    ''' position button.
    ''' </summary>
    Private Sub DDBUI_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        root = Cell.NewRoot(Me)
        Me.Part.Controls.Add(root)
        root.Dock = DockStyle.Top
        _specButtons.btnNavPosition.Visible = True
        ' The navigation position button is removed and reinserted at 0 so that it leads the
        ' existing strip before the mini buttons are placed in front of it.
        _specButtons.Remove(_specButtons.btnNavPosition)
        _specButtons.insert(0, _specButtons.btnNavPosition)

        _specButtons.insert(0, miniDelete)
        miniDelete.Image = velvatixRes.ResImg("miniDelete.gif", True, Nothing)

        _specButtons.insert(0, miniExport)
        miniExport.Image = velvatixRes.ResImg("miniDown.gif", True, Nothing)

        _specButtons.insert(0, miniImport)
        miniImport.Image = velvatixRes.ResImg("miniUp.gif", True, Nothing)

        _specButtons.insert(0, miniSave)
        miniSave.Image = velvatixRes.ResImg("miniSave.gif", True, Nothing)

        _specButtons.insert(0, miniSettings)
        miniSettings.Image = velvatixRes.ResImg("miniSettings.png", True, Nothing)

        ' The permission key is the DDB type's full name followed by ".Create". A user without it
        ' gets no New button, and Import is hidden too.
        If Permission.isPermited(String.Format("{0}.{1}", GetType(DDB).ToString, "Create")) Then
            _specButtons.insert(0, miniNew)
            miniNew.Image = velvatixRes.ResImg("miniNew.gif", True, Nothing)
        Else
            miniImport.Visible = False
        End If

        ' Makes the next RefreshUIPart do the full LoadActiveDashboard path instead of only
        ' re-laying out the current dashboard.
        _isFirstLoad = True
    End Sub

    ''' <summary>
    ''' Drives the visibility of Delete, Settings and Export in LoadLayout; ownership is a plain
    ''' comparison of the owner code with the current user code.
    ''' </summary>
    Public ReadOnly Property IsEditable() As Boolean
        Get
            Return MyDDB.Owner.Equals(velvatixContext.CurrentUserCode)
        End Get
    End Property

    ''' <summary>
    ''' Does a full reload on the first call, or when the current entity code differs from the one
    ''' the dashboard was loaded for, and remembers the new code. Otherwise it only rebuilds the
    ''' existing layout. In both cases it then resets every gadget's scrollable area.
    ''' </summary>
    Public Overrides Sub RefreshUIPart()
        If _isFirstLoad OrElse _DTB <> velvatixContext.CurrentBECode Then
            _DTB = velvatixContext.CurrentBECode
            _isFirstLoad = False
            Me.LoadActiveDashboard()
        Else
            Me.LoadLayout()
        End If

        For Each g As UIGadget In MyGadgets()
            g.SetScrollableDiv()
        Next
    End Sub

    ''' <summary>
    ''' With no dashboard, or with the blank page code, reads the dashboard code last recorded for
    ''' the user in the "ADB" repository (written by SaveLayout). It opens that dashboard if the
    ''' code still exists. Otherwise it falls back to a simulated click on the First navigation
    ''' button.
    ''' </summary>
    Private Sub LoadActiveDashboard()
        Dim ddbCode As String = String.Empty
        If _DDB Is Nothing OrElse _DDB.DdbPage = DDB.BlankDDB().DdbPage Then
            Dim rfms As New RFMSCRepository("ADB")
            ddbCode = rfms.LoadFromRepository(velvatixContext.CurrentUserCode, False)
            If Not String.IsNullOrEmpty(ddbCode) AndAlso DDB.ExistsID(ddbCode) Then
                _DDB = DDB.GetBO(ddbCode)
                LoadLayout()
                Decorate_Nav()
            Else
                _specButtons.btnFirst.PerformClick()
            End If
        Else
            ' A dashboard that is already loaded is kept across the reload; only its layout and
            ' title are rebuilt.
            LoadLayout()
            Decorate_Nav()
        End If
    End Sub

    ''' <summary>
    ''' Fixed identifier, so every instance of this part reports the same id.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "DDBUI"
    End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Dashboard", False, Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Uses the description, decorated with the non-empty arguments, when one exists; a blank or
    ''' unnamed dashboard shows the localized word "Dashboard".
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle() As String
        Get
            If _DDB IsNot Nothing AndAlso Not String.IsNullOrEmpty(_DDB.Description) Then
                Return _DDB.DecoratedDescription(Me._args.GetNonEmptyDictionary)
            Else
                Return SatResourceProxy.ResStr("Dashboard")
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            Return String.Empty
        End Get
    End Property

    ''' <summary>
    ''' Always grants access to the part itself; the checks sit on individual actions, such as the
    ''' Create permission in Load and ownership in Delete.
    ''' </summary>
    Public Overrides Function isPermited() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' With no home page configured, navigates to the first dashboard. With one configured, it does
    ''' nothing if that page is already shown, and loads it only if DDBInfoList lists that code for
    ''' the current entity. This branch reads _DDB.DdbPage, so it expects a dashboard to be loaded.
    ''' </summary>
    Public Sub GoHome()
        Dim homePage As String = Home.GetHomePage
        If String.IsNullOrEmpty(homePage) Then
            Me.RouteCommand("First")
        Else
            If _DDB.DdbPage = homePage Then Exit Sub
            Dim _ddbinfo As DDBInfo = Nothing
            If DDBInfoList.ContainsCode(_DTB, homePage, _ddbinfo) Then
                Dim homeDdb As DDB = DDB.GetBO(homePage)
                _DDB = homeDdb
                LoadLayout()
                Decorate_Nav()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets the part title, then shows the page code and the total count on the navigation button.
    ''' For example, page D03 with 12 dashboards listed gives "D03(12)". The width is fixed at 100
    ''' with AutoSize off, so the strip does not resize as that text changes.
    ''' </summary>
    Public Sub Decorate_Nav()
        Me.Part.Text = Me.PartTitle
        If _DDB IsNot Nothing Then
            _specButtons.btnNavPosition.Text = String.Format("{0}({1})", _DDB.DdbPage, DDBInfoList.GetDDBInfoList.Count)
        End If
        _specButtons.btnNavPosition.Width = 100
        _specButtons.btnNavPosition.AutoSize = False
        SendMsg(SatResourceProxy.ResStr("Ready"))
    End Sub

    ''' <summary>
    ''' Full server path of the most recent uploaded layout file. UploadConfirmed writes it and the
    ''' import "_Confirmed" step reads it; starting a new import empties it.
    ''' </summary>
    Private Dim _uploadedDashboardFileName As String
    ''' <summary>
    ''' FileOk handler for the import dialog. Only the first file is processed, because Exit For
    ''' runs after the first pass whether it succeeded or failed. The file is saved into the report
    ''' folder and the import is then continued as the miniImport hash plus "_Confirmed".
    ''' </summary>
    Private Sub UploadConfirmed(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim openFileDialog1 As OpenFileDialog = sender
        If sender IsNot Nothing AndAlso openFileDialog1.Files IsNot Nothing Then
            If openFileDialog1.Files.Count = 0 Then
                Return
            End If

            If openFileDialog1.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                Dim i As Integer = 0
                For i = 0 To openFileDialog1.Files.Count - 1
                    Try
                        Dim dblFolder As String = FlexcelRepository.GetReportFolder
                        ' Path.GetFileName drops any directory part of the posted name, so the
                        ' file always lands directly in the report folder.
                        _uploadedDashboardFileName = Path.GetFileName(SpcExtensions.FileName(openFileDialog1.Files(i).PostedFileName))
                        _uploadedDashboardFileName = My.Computer.FileSystem.CombinePath(dblFolder, _uploadedDashboardFileName)
                        If My.Computer.FileSystem.FileExists(_uploadedDashboardFileName) Then
                            ' An existing file of the same name is renamed to its short name plus
                            ' the current timestamp plus ".old" before the upload is saved over
                            ' the original name.
                            My.Computer.FileSystem.RenameFile(_uploadedDashboardFileName, SpcExtensions.ShortFileName(_uploadedDashboardFileName, True) & SpcExtensions.ToDateTimeString(Now) & ".old")
                        End If
                        openFileDialog1.Files(i).SaveAs(_uploadedDashboardFileName)
                        RouteCommand(Me.miniImport.GetHashCode.ToString & "_Confirmed")
                    Catch ex As Exception
                        SendMsg(ex)
                    End Try
                    Exit For
                Next
            End If
        End If

    End Sub
    ''' <summary>
    ''' Command ids match either a button's Name or the string of its GetHashCode. Confirmation
    ''' callbacks append "_Confirmed" to the same id. Handled cases leave with Exit Sub; unmatched
    ''' ones fall to Case Else and reach the base class. The Finally block restores the arrow cursor
    ''' even after those early exits or an exception, and exceptions are reported through SendMsg.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)

        Try
            Select Case cmd
                ' Forwards the lower-cased command to every Excel gadget on the dashboard and
                ' stops there.
                Case "Excel"
                    For Each g As UIGadget In MyGadgets()
                        If TypeOf (g) Is ExcelGadget Then
                            CType(g, ExcelGadget).RouteCommand(cmd.ToLower)
                        End If
                    Next g
                    Exit Sub
                Case Me.miniSave.Name, Me.miniSave.GetHashCode.ToString
                    SaveLayout()
                    SendMsg(SatResourceProxy.ResStr("Layout saved"))
                    Exit Sub
                Case Me.miniSettings.Name, Me.miniSettings.GetHashCode.ToString
                    ' The settings dialog edits a clone, so cancelling leaves _DDB untouched; on
                    ' OK, DialogClosed copies the chosen fields back.
                    Dim setting As New DDBSettings(_DDB.Clone)
                    AddHandler setting.FormClosing, AddressOf Me.DialogClosed
                    setting.ShowDialog()

                    Exit Sub
                Case Me.miniNew.GetHashCode.ToString, Me.miniNew.Name
                    ' Starts an empty blank dashboard in memory; nothing is persisted until Save.
                    _DDB = DDB.BlankDDB()
                    LoadLayout()
                    Decorate_Nav()
                    Exit Sub
                Case Me.miniDelete.GetHashCode.ToString, Me.miniDelete.Name
                    ' Only asks for confirmation. The dialog carries the button's hash as its
                    ' name, and DialogClosed returns that as hash plus "_Confirmed". A non-owner
                    ' gets a message, and a dashboard that does not exist in storage (for example
                    ' an unsaved new one) is ignored.
                    If DDB.Exists(_DDB._DTB, _DDB.DdbPage) Then
                        If _DDB.Owner = velvatixContext.CurrentUserCode Then
                            ConfirmDialog.Confirm1(Me.miniDelete.GetHashCode.ToString, Nothing, Me, SatResourceProxy.ResStr("Delete {0} {1}? Process?"), SatResourceProxy.ResStr("Dashboard"), _DDB.Description)
                        Else
                            SendMsg(SatResourceProxy.ResStr("You are not the owner of the {1}-{0}"), _DDB.Description, SatResourceProxy.ResStr("Dashboard"))
                        End If
                    End If
                    Exit Sub
                Case Me.miniDelete.GetHashCode.ToString & "_Confirmed"
                    ' Existence and ownership are checked again at confirmation time, so the
                    ' delete still requires both when the confirmation arrives.
                    If DDB.Exists(_DDB._DTB, _DDB.DdbPage) Then
                        If _DDB.Owner = velvatixContext.CurrentUserCode Then
                            DDB.DeleteDDB(_DDB.DdbPage, _DDB._DTB)
                            SendMsg(SatResourceProxy.ResStr("{0} {1} has been deleted"), SatResourceProxy.ResStr("Dashboard"), _DDB.DdbPage)
                            ' After deleting, moves on through the "Next" case, which searches
                            ' relative to the dashboard just removed.
                            Me.RouteCommand("Next")
                        End If
                    End If
                    Exit Sub
                Case Me.miniExport.GetHashCode.ToString, Me.miniExport.Name
                    Dim dblFolder As String = FlexcelRepository.GetReportFolder
                    ' The file name is entity code, page and description, joined by underscores.
                    ' Invalid file-name characters are removed by splitting on them and joining
                    ' the pieces with "_". For example, entity E1, page D03 and description
                    ' "Sales/Q1" give "E1_D03_Sales_Q1.dlf". Appending String.Empty turns a
                    ' Nothing description into "".
                    Dim fn As String = My.Computer.FileSystem.CombinePath(dblFolder, String.Format("{0}_{1}_{2}.dlf", velvatixContext.CurrentBECode, _DDB.DdbPage, String.Join("_", (_DDB.Description & String.Empty).Split(Path.GetInvalidFileNameChars))))
                    ' Exports the layout currently on screen rather than the stored Settings, so
                    ' unsaved rearrangements are included; WriteAllText with append False replaces
                    ' any earlier export of the same name.
                    Dim x As XElement = Me.root.LayoutToXML
                    My.Computer.FileSystem.WriteAllText(fn, x.ToString, False)
                    DownloadGateway.Start(fn, Me)
                    SendMsg(SatResourceProxy.ResStr("Dashboard layout has been downloaded to {0}"), fn)
                    Exit Sub
                Case Me.miniImport.GetHashCode.ToString, Me.miniImport.Name
                    ' Cleared first, so a cancelled or failed upload cannot make the "_Confirmed"
                    ' step re-import an earlier file.
                    _uploadedDashboardFileName = String.Empty
                    Using upload As New OpenFileDialog
                        upload.Multiselect = False
                        upload.DefaultExt = "*.dlf"
                        upload.CheckFileExists = True
                        upload.SupportMultiDottedExtensions = False
                        upload.ValidateNames = True
                        upload.Title = SatResourceProxy.ResStr("Lanletec Dashboard Layout File")
                        upload.Tag = "Dashboard"

                        ' The selected file is handled in UploadConfirmed; Exit Sub inside the
                        ' Using block still disposes the dialog object.
                        AddHandler upload.FileOk, AddressOf Me.UploadConfirmed
                        upload.ShowDialog()

                        Exit Sub
                    End Using
                ' Reads the uploaded text and parses it as XML into the Settings of a fresh blank
                ' dashboard; text that is not valid XML throws into the outer Catch. Each "Gadget"
                ' element's id decides its fate. An id already in GadgetInfoList gives a message
                ' to its owner and an error to anyone else. An id with no info but with stored
                ' "GAD" data gives an error. Any other id is saved to the "GAD" repository under
                ' the current user. The imported dashboard itself is not saved here.
                Case Me.miniImport.GetHashCode.ToString & "_Confirmed"
                    If Not String.IsNullOrEmpty(_uploadedDashboardFileName) Then
                        Dim l As String = My.Computer.FileSystem.ReadAllText(_uploadedDashboardFileName)
                        _DDB = DDB.BlankDDB()
                        _DDB.Settings = XElement.Parse(l)
                        Dim _layoutList = (From ele In _DDB.Settings.Descendants("Gadget").ToList Select ele)
                        If _layoutList.Count > 0 Then
                            ' The gadget info cache is invalidated before the ids are checked, so
                            ' ContainsCode is not answered from a list cached before the import.
                            GadgetInfoList.InvalidateCache()
                            For Each ele In _layoutList
                                Try
                                    Dim gID As String = ele.@id
                                    Dim _info As GadgetInfo = Nothing
                                    If GadgetInfoList.ContainsCode(gID, _info) Then
                                        If _info.Owner = velvatixContext.CurrentUserCode Then
                                            SendMsg("Gadget '{0}' already exists. Delete it first", _info.Description)
                                        Else
                                            ConfirmDialog.ShowError(String.Format(SatResourceProxy.ResStr("Gadget '{0}' already exists and You aren't its owner"), _info.Description))
                                        End If
                                    Else
                                        Dim gdata As New RFMSCRepository("GAD")
                                        If gdata.DataExists(gID) Then
                                            ConfirmDialog.ShowError(String.Format(SatResourceProxy.ResStr("Gadget '{0}' already exists and You aren't its owner"), gID))
                                        Else
                                            gdata.SaveToRepositoryWithLookup(gID, ele.ToString, False, velvatixContext.CurrentUserCode)
                                        End If
                                    End If
                                Catch ex As Exception
                                    TextLogger.Log(ex)
                                End Try
                            Next
                            ' The layout is rebuilt only when the file held at least one Gadget
                            ' element; otherwise no message is shown and the screen is unchanged.
                            LoadLayout()
                            SendMsg(SatResourceProxy.ResStr("Dashboard layout file {0} loaded."), SpcExtensions.ShortFileName(_uploadedDashboardFileName, True))
                        End If
                    End If
                    Exit Sub
                ' Opens a picker over all dashboards; the choice comes back through the
                ' ValueSelector branch of DialogClosed.
                Case "Query", "NavPosition"
                    ValueSelector.SelectValue(DDBInfoList.GetDDBInfoList, Me, String.Format(SatResourceProxy.ResStr("SelectPromtItem"), _
                                SatResourceProxy.ResStr("Dashboard")), "", Nothing, Nothing, "")
                    Exit Sub
                ' Picks the dashboard with the lowest DdbPage, or a blank one when the list is
                ' empty. The layout is reloaded only when that selection is not Equal to the
                ' current one, while the navigation text is always refreshed.
                Case "First"
                    Dim infoList As DDBInfoList = DDBInfoList.GetDDBInfoList
                    Dim selectedDdb As DDB = DDB.BlankDDB()
                    If infoList.Count > 0 Then
                        Dim firstInfo As DDBInfo = (From info In infoList Order By info.DdbPage).First
                        selectedDdb = DDB.GetBO(firstInfo.ToString)
                    End If
                    If Not selectedDdb.Equals(_DDB) Then
                        _DDB = selectedDdb
                        LoadLayout()
                    End If
                    Decorate_Nav()
                    Exit Sub
                ' Candidates are those the current dashboard ranks below by CompareTo, taken
                ' highest page first. With pages A, B and C ranked in that order, Previous from B
                ' lands on A, and from A no candidate remains and the dashboard stays.
                Case "Previous"
                    Dim infoList As DDBInfoList = DDBInfoList.GetDDBInfoList
                    If infoList.Count > 0 Then
                        Dim filteredList = (From info In infoList Where info.CompareTo(_DDB) < 0 Order By info.DdbPage Descending)
                        If filteredList.Count > 0 Then
                            Dim selectedDdb As DDB = DDB.GetBO(filteredList.First.ToString)
                            If Not selectedDdb.Equals(_DDB.ToString) Then
                                _DDB = selectedDdb
                                LoadLayout()
                            End If
                        End If
                    End If
                    Decorate_Nav()
                    Exit Sub
                ' Mirror of Previous: the next candidate above the current one, lowest page first;
                ' from the last dashboard nothing changes.
                Case "Next"
                    Dim infoList As DDBInfoList = DDBInfoList.GetDDBInfoList
                    If infoList.Count > 0 Then
                        Dim filteredList = (From info In infoList Where info.CompareTo(_DDB) > 0 Order By info.DdbPage)
                        If filteredList.Count > 0 Then
                            Dim selectedDdb As DDB = DDB.GetBO(filteredList.First.ToString)
                            If Not selectedDdb.Equals(_DDB.ToString) Then
                                _DDB = selectedDdb
                                LoadLayout()
                            End If
                        End If
                    End If
                    Decorate_Nav()
                    Exit Sub
                ' Mirror of First, taking the highest DdbPage instead.
                Case "Last"
                    Dim infoList As DDBInfoList = DDBInfoList.GetDDBInfoList
                    Dim selectedDdb As DDB = DDB.BlankDDB()
                    If infoList.Count > 0 Then
                        Dim lastInfo As DDBInfo = (From info In infoList Order By info.DdbPage Descending).First
                        selectedDdb = DDB.GetBO(lastInfo.ToString)
                    End If
                    If Not selectedDdb.Equals(_DDB) Then
                        _DDB = selectedDdb
                        LoadLayout()
                    End If
                    Decorate_Nav()
                    Exit Sub
                Case Else
                    Exit Select
            End Select

            ' Reached only through Case Else, because every handled case exits the Sub.
            MyBase.RouteCommand(cmd)

        Catch ex As Exception
            SendMsg(ex)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' The L1 name is matched after trimming and ignoring case, and "&lt;&lt;" markers are stripped
    ''' from its value. The update goes through MyDDB, but the title line reads _DDB directly, so a
    ''' loaded dashboard is expected. When the update leaves dirty variables, the monitoring gadgets
    ''' are refreshed and the dirty set is cleared here, not in UpdateGadgets.
    ''' </summary>
    Public Sub SetDDBVariables(ByVal variable As String, ByVal Value As String, ByVal LazyMode As Boolean)
        If variable.ToUpper.Trim = "L1" Then
            If Not String.IsNullOrEmpty(Value) Then Value = Value.Replace("<<", String.Empty)
        End If

        MyDDB.UpdateVariables(variable, Value, LazyMode)

        Me.Part.Text = _DDB.DecoratedDescription(_DDB.GetDashboardVariables)

        If MyDDB._dirtyVariables.Count > 0 Then
            UpdateGadgets()
            MyDDB._dirtyVariables.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Refreshes a gadget only if one of its monitored variable names is a key in the dashboard's
    ''' dirty set; if the set is empty, no gadget refreshes. RefreshUI is called with False here,
    ''' unlike the True used by LoadLayout. The visit is logged as a refresh.
    ''' </summary>
    Public Sub UpdateGadgets()
        Me.Cursor = Cursors.WaitCursor
        Dim glist As List(Of UIGadget) = Me.MyGadgets
        For Each g As UIGadget In glist
            Dim gadgetVariables As List(Of String) = g.GetMonitoringVariables
            Dim needRefresh As Boolean = False
            If MyDDB._dirtyVariables.Count > 0 Then
                For Each str As String In gadgetVariables
                    If MyDDB._dirtyVariables.ContainsKey(str) Then
                        needRefresh = True
                        Exit For
                    End If
                Next
            End If
            If needRefresh Then g.RefreshUI(Nothing, False)
            ' After each gadget is handled, the scrollable areas of all gadgets are reset again.
            For Each gadget As UIGadget In MyGadgets()
                gadget.SetScrollableDiv()
            Next
        Next
        ALOG.Log("User", "Dashboard", String.Format("Refresh Dashboard {0}({1})-{2}", _DDB.DdbPage, _DTB, _DDB.Description), "View")
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Copies the root's gadgets into a new list and returns an empty one before Load has built the
    ''' root, so callers can iterate at any time.
    ''' </summary>
    Private Function MyGadgets() As List(Of UIGadget)
        Dim _list As New List(Of UIGadget)
        If Me.root IsNot Nothing Then
            For Each g As UIGadget In Me.root.MyGadgets
                _list.Add(g)
            Next
        End If
        Return _list
    End Function
    ''' <summary>
    ''' Captures the on-screen layout into Settings and saves the dashboard. It then records the
    ''' dashboard's string form under the user's code in the "ADB" repository, which is what
    ''' LoadActiveDashboard reads to reopen it.
    ''' </summary>
    Friend Sub SaveLayout()
        _DDB.Settings = root.LayoutToXML
        _DDB.Save()

        Dim rfms As New RFMSCRepository("ADB")
        rfms.SaveToRepository(velvatixContext.CurrentUserCode, _DDB.ToString, False)
    End Sub

    ''' <summary>
    ''' Clears the root panel and rebuilds it from _DDB.Settings, so _DDB must not be Nothing.
    ''' Owner-only buttons are shown or hidden, and every gadget gets a forced refresh. The
    ''' navigation button is reset to the plain word "Dashboard"; callers run Decorate_Nav
    ''' afterwards to put back the page and count.
    ''' </summary>
    Friend Sub LoadLayout()
        Me.Cursor = Cursors.WaitCursor
        _specButtons.btnNavPosition.Text = SatResourceProxy.ResStr("Dashboard")

        Dim x As XElement = _DDB.Settings

        root.Panel.Controls.Clear()
        root.LoadLayout(x)

        Me.miniDelete.Visible = Me.IsEditable
        Me.miniSettings.Visible = Me.IsEditable
        Me.miniExport.Visible = Me.IsEditable

        For Each g As UIGadget In MyGadgets()
            g.RefreshUI(Nothing, True)
        Next
        ALOG.Log("User", "Dashboard", String.Format("Open Dashboard {0}({1})-{2}", _DDB.DdbPage, _DTB, _DDB.Description), "View")
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Holds the arguments of a RunCmd call while the user chooses which command of a group to run.
    ''' DialogClosed stores the chosen id in _dashboardCommand and replays the call; a non-empty id
    ''' tells RunURLCommand to run the command instead of prompting again.
    ''' </summary>
    Public Class CommandSession
        Public Sub New()
            _dashboardCommand = String.Empty
            _cmd = String.Empty
            _arg = String.Empty
            _window = String.Empty
            _obj = Nothing
        End Sub

        Public _dashboardCommand As String = String.Empty
        Public _cmd As String = String.Empty
        Public _arg As String = String.Empty
        Public _window As String = String.Empty
        Public _obj As Object = Nothing
    End Class
    ''' <summary>
    ''' Stays Nothing until the first RunCmd needs the user to pick a command.
    ''' </summary>
    Private Dim _cmdSession As CommandSession

    ''' <summary>
    ''' Arguments that start with "H4sIA" skip URL decoding; the rest are decoded before being split
    ''' into a dictionary. Then the command name chooses a branch: open a dashboard, edit the L1
    ''' list, set or pick a variable, run a user command, or defer to the base class.
    ''' </summary>
    Public Overrides Sub RunURLCommand(ByVal cmd As String, ByVal arg As String, Optional ByVal pWindow As String = "", Optional ByVal obj As Object = Nothing, Optional ByVal closinghandler As Gizmox.WebGUI.Forms.Form.FormClosingEventHandler = Nothing)
        If Not arg.StartsWith("H4sIA") Then arg = HttpUtility.UrlDecode(arg)
        Dim dic As Dictionary(Of String, String) = SpcExtensions.SplitToParaDic(arg, True)
        ' When no empty key exists, the first value is copied under the empty key as the default.
        ' For example, {id: D03, refresh: Y} also gains {"": D03}, so dic(String.Empty) and the
        ' Count tests below see two or more entries.
        If Not dic.ContainsKey(String.Empty) AndAlso dic.Count > 0 Then
            dic.Add(String.Empty, dic.Values(0))
        End If
        Dim refresh As Boolean = False
        If dic.ContainsKey("refresh") Then
            If SpcExtensions.MatchesRegExp(dic("refresh"), "Y|1|True", True) Then refresh = True
        End If
        If SpcExtensions.MatchesRegExp(cmd, "DDB|DDBUI", True) Then
            LaunchDDB(dic, pWindow, refresh)
        ElseIf SpcExtensions.MatchesRegExp(cmd, "^select$", True) Then
            ' Splits L1 on ';' or '|', trims the parts and adds the default value if missing, then
            ' rejoins with '|'. For example, "A;B" with "C" becomes "A|B|C"; an L1 that already
            ' holds the value is left unchanged.
            Dim defval As String = dic(String.Empty).Trim
            Dim paras As List(Of String) = (From c In _DDB.L1.Split(";|".ToCharArray) Where Not String.IsNullOrEmpty(c) Select Trim(c)).ToList
            If Not paras.Contains(defval) Then
                paras.Add(defval)
                Dim newL1 As String = String.Join("|", paras.ToArray)
                SetDDBVariables("L1", newL1, False)
            End If
        ElseIf SpcExtensions.MatchesRegExp(cmd, "^unselect$", True) Then
            ' The reverse of select: "A|B|C" with "B" becomes "A|C", and an absent value changes
            ' nothing.
            Dim defval As String = dic(String.Empty).Trim
            Dim paras As List(Of String) = (From c In _DDB.L1.Split(";|".ToCharArray) Where Not String.IsNullOrEmpty(c) Select Trim(c)).ToList
            If paras.Contains(defval) Then
                paras.Remove(defval)
                Dim newl1 As String = String.Join("|", paras.ToArray)
                SetDDBVariables("L1", newl1, False)
            End If
        ElseIf SpcExtensions.MatchesRegExp(cmd, "^unselectall$", True) Then
            SetDDBVariables("L1", String.Empty, False)
        ElseIf SpcExtensions.MatchesRegExp(cmd, "^P10$|^P[0-9]$|^L1$|^Parameter$", True) Then
            ' The variable is the command name itself, except for Parameter, where it comes from
            ' the "name" entry and is required.
            Dim variable As String = cmd
            If SpcExtensions.MatchesRegExp(cmd, "^Parameter$", True) Then
                variable = SpcExtensions.GetValueByKey(dic, "name", String.Empty)
                If String.IsNullOrEmpty(variable) Then
                    SendMsg("Parameter name is not defined. Syntax : lanletec://parameter?id=defValue&name=ABC")
                    Exit Sub
                End If
            End If
            ' More than one entry includes the copied default. For example, "id=5" alone gives two
            ' entries and reaches the plain branch below, which sets the variable to 5 and
            ' refreshes the gadgets. Only a dictionary whose single entry already sits under the
            ' empty key takes the direct set at the end.
            If dic.Count > 1 Then
                Dim defv As String = dic.DefaultValue
                If dic.ContainsKey("lookup") Then
                    ' Date or Calendar lookups pre-fill the shared control with the default and
                    ' open a date picker; the chosen date is applied in DialogClosed's
                    ' DateSelector branch.
                    If SpcExtensions.MatchesRegExp(dic("lookup"), "^Date$|^Calendar$", True) Then

                        _p1Ctr.Text = dic(String.Empty)

                        DateSelector.SelectValue(_p1Ctr, variable, Nothing)
                    ElseIf dic.ContainsKey("range") AndAlso dic("range") = "1" Then
                        Dim _MinValue As String = String.Empty
                        Dim _MaxValue As String = String.Empty
                        RangeSelector.SelectRange(dic("lookup"), Me, _MinValue, _MaxValue, variable, dic.DefaultValue)
                    Else
                        ' Keys starting with f_ become lookup filters with the prefix removed; for
                        ' example, f_region=N passes region=N to the selector.
                        _p1Ctr.Text = String.Empty
                        Dim lookupgadget As New Dictionary(Of String, String)
                        For Each k As keyvaluepair(Of String, String) In dic
                            If SpcExtensions.MatchesRegExp(k.Key, "^f_", True) Then
                                lookupgadget.Add(Regex.Replace(k.Key, "^f_", String.Empty), k.Value)
                            End If
                        Next
                        ValueSelector.SelectValue(dic("lookup"), _p1Ctr, String.Empty, variable, Nothing, lookupgadget, "")
                    End If
                ElseIf dic.ContainsKey("lookupset") Then
                    Dim paradic As New Dictionary(Of String, String)
                    For Each k As keyvaluepair(Of String, String) In dic
                        If SpcExtensions.MatchesRegExp(k.Key, "^f_", True) Then
                            paradic.Add(Regex.Replace(k.Key, "^f_", String.Empty), k.Value)
                        End If
                    Next
                    If paradic.Count = 0 Then
                        ' With no filter keys, Nothing is passed instead of an empty dictionary.
                        DiscretSelector.SelectValues(dic("lookupset"), _p1Ctr, String.Empty, variable, Nothing, Nothing, "")
                    Else
                        DiscretSelector.SelectValues(dic("lookupset"), _p1Ctr, String.Empty, variable, Nothing, paradic, "")
                    End If
                ElseIf dic.ContainsKey("search") Then
                    Dim paradic As New Dictionary(Of String, String)
                    For Each k As keyvaluepair(Of String, String) In dic
                        If SpcExtensions.MatchesRegExp(k.Key, "^f_", True) Then
                            paradic.Add(Regex.Replace(k.Key, "^f_", String.Empty), k.Value)
                        End If
                    Next
                    ' With filters, a search dialog runs first. It carries the search key and the
                    ' target variable in _StrParam1 and _StrParam2, and DialogClosed then opens
                    ' the discrete selector with them. Without filters the selector opens
                    ' directly.
                    If paradic.Count > 0 Then
                        Using sdlg As New SearchDlg(paradic)
                            AddHandler sdlg.FormClosing, AddressOf Me.DialogClosed
                            sdlg._StrParam1 = dic("search")
                            sdlg._StrParam2 = variable
                            sdlg.ShowDialog()
                        End Using
                    Else
                        DiscretSelector.SelectValues(dic("search"), _p1Ctr, String.Empty, variable, Nothing, paradic, "")
                    End If
                ElseIf dic.ContainsKey("input") Then
                    GetUserInputValue.GetStringMatchRegex(variable, Me, dic("input"), String.Empty, SatResourceProxy.ResStr("Enter your parameter"), dic.DefaultValue)
                Else
                    ' With no picker key, any P or L1 entries are applied lazily. The named
                    ' variable is then set non-lazily and the gadgets are refreshed explicitly,
                    ' and Exit Sub skips the loop below.
                    For Each kv As KeyValuePair(Of String, String) In dic
                        If SpcExtensions.MatchesRegExp(kv.Key, "^P10$|^P[0-9]$|^L1$", True) Then
                            SetDDBVariables(kv.Key, kv.Value, True)
                        End If
                    Next
                    SetDDBVariables(variable, defv, False)
                    UpdateGadgets()
                    Exit Sub
                End If
                ' For the picker branches the extra P or L1 entries are applied now, while the
                ' named variable waits for the dialog result.
                For Each kv As KeyValuePair(Of String, String) In dic
                    If SpcExtensions.MatchesRegExp(kv.Key, "^P10$|^P[0-9]$|^L1$", True) Then
                        SetDDBVariables(kv.Key, kv.Value, True)
                    End If
                Next
            Else
                SetDDBVariables(variable, dic.DefaultValue, False)
            End If
        ElseIf SpcExtensions.MatchesRegExp(cmd, "RunCmd", True) Then
            ' The default value is taken as a command code; status 1 is reported as closed and
            ' status 2 as suspended, and any other status runs it. The obj argument is cast with
            ' DirectCast, so it must be a DataTable or Nothing.
            Dim cmdGroup As String = dic.DefaultValue.Trim

            Dim _cmdInfo As CMDInfo = Nothing
            If CMDInfoList.ContainsCode(cmdGroup, _cmdInfo) Then
                If _cmdInfo.Status = 1 Then
                    SendMsg(SatResourceProxy.ResStr("Selected Command is closed"))
                ElseIf _cmdInfo.Status = 2 Then
                    SendMsg(SatResourceProxy.ResStr("Selected command is suspended"))
                Else
                    Me.RunUserDefinedCommand(_cmdInfo, dic, DirectCast(obj, System.Data.DataTable), False)
                End If
            Else
                ' When the value is not a command code, it is treated as a group of commands for
                ' this object type, ordered by id and then sequence. On the first pass the call is
                ' stored and the user picks from the group. The replay from DialogClosed then
                ' takes the Else path, clears the stored choice, and runs the command with the
                ' final flag True.
                Dim _selectablelist As CmdInfoList = CmdInfoList.GetCMDInfoListByObjType(_DDB.GetType.ToClassSchemaName)
                Dim _slist As List(Of CMDInfo) = (From _c In _selectablelist Where _c.CmdGroup = cmdGroup Order By _c.CmdId, _c.CmdSequence).ToList
                If _slist.Count > 0 Then
                    If _cmdSession Is Nothing OrElse String.IsNullOrEmpty(_cmdSession._dashboardCommand) Then
                        _cmdSession = New CommandSession
                        _cmdSession._cmd = cmd
                        _cmdSession._arg = arg
                        _cmdSession._obj = obj
                        _cmdSession._window = pWindow
                        ValueSelector.SelectValue(_slist, Me, SatResourceProxy.ResStr("Please select command"), "RunCmd", Nothing, Nothing, "")
                    Else
                        Dim _cmdInfo__ As CMDInfo = CMDInfoList.GetCMDInfoByID(_cmdSession._dashboardCommand)
                        _cmdSession._dashboardCommand = String.Empty
                        If _cmdInfo__.Status = 1 Then
                            SendMsg(SatResourceProxy.ResStr("Selected Command is closed"))
                        ElseIf _cmdInfo__.Status = 2 Then
                            SendMsg(SatResourceProxy.ResStr("Selected command is suspended"))
                        Else
                            Me.RunUserDefinedCommand(_cmdInfo__, dic, DirectCast(obj, System.Data.DataTable), True)
                        End If
                    End If
                Else
                    SendMsg("Command {0} not found", cmdGroup)
                End If
            End If
        Else
            MyBase.RunURLCommand(cmd, arg, pWindow, obj, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the dialog's type, and only an OK result acts. A non-OK result from a known
    ''' dialog does nothing, unknown dialog types go to the base class, and any exception is
    ''' reported through SendMsg.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf (Sender) Is ConfirmDialog Then
                Dim _dlg As ConfirmDialog = Sender
                If _dlg.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' A confirmation named "Run" starts the external application held in its Tag;
                    ' any other name is routed back as Name plus "_Confirmed", which is how the
                    ' Delete confirmation arrives.
                    If _dlg.Name = "Run" Then
                        RunExternalApplication(_dlg.Tag, True)
                    Else
                        RouteCommand(_dlg.Name & "_Confirmed")
                    End If
                    Exit Sub
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is DDBSettings Then
                Dim setting As DDBSettings = CType(Sender, DDBSettings)
                If setting.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Copies back only the description, access fields, the P and L1 values and
                    ' their lazy flags from the edited clone; any other change on the clone is
                    ' dropped. The dashboard is saved only when IsSavable, and gadgets are
                    ' refreshed only when _parametersChanged is set.
                    _DDB.Description = setting._DDB.Description
                    _DDB.Entities = setting._DDB.Entities
                    _DDB.DataAccessGroup = setting._DDB.DataAccessGroup
                    _DDB.Share = setting._DDB.Share
                    _DDB.P1 = setting._DDB.P1
                    _DDB.P2 = setting._DDB.P2
                    _DDB.P3 = setting._DDB.P3
                    _DDB.P4 = setting._DDB.P4
                    _DDB.P5 = setting._DDB.P5
                    _DDB.P6 = setting._DDB.P6
                    _DDB.P7 = setting._DDB.P7
                    _DDB.P8 = setting._DDB.P8
                    _DDB.P9 = setting._DDB.P9
                    _DDB.P10 = setting._DDB.P10
                    _DDB.L1 = setting._DDB.L1
                    _DDB.P1IsLazy = setting._DDB.P1IsLazy
                    _DDB.P2IsLazy = setting._DDB.P2IsLazy
                    _DDB.P3IsLazy = setting._DDB.P3IsLazy
                    _DDB.P4IsLazy = setting._DDB.P4IsLazy
                    _DDB.P5IsLazy = setting._DDB.P5IsLazy
                    _DDB.P6IsLazy = setting._DDB.P6IsLazy
                    _DDB.P7IsLazy = setting._DDB.P7IsLazy
                    _DDB.P8IsLazy = setting._DDB.P8IsLazy
                    _DDB.P9IsLazy = setting._DDB.P9IsLazy
                    _DDB.P10IsLazy = setting._DDB.P10IsLazy
                    _DDB.L1IsLazy = setting._DDB.L1IsLazy
                    Decorate_Nav()
                    If _DDB.IsSavable Then
                        _DDB.Save()
                    End If
                    If _DDB._parametersChanged Then
                        Me.UpdateGadgets()
                    End If
                    Exit Sub
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is DiscretSelector Then
                Dim sel As DiscretSelector = CType(Sender, DiscretSelector)
                If sel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' For the discrete and multi-value selectors, the dialog's Name is the
                    ' variable name and Code the chosen value.
                    Dim varName As String = sel.Name
                    Dim varValue As String = sel.Code
                    SetDDBVariables(varName, varValue, False)
                    Exit Sub
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is MultiValueSelector Then
                Dim sel As MultiValueSelector = CType(Sender, MultiValueSelector)
                If sel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim varName As String = sel.Name
                    Dim varValue As String = sel.Code
                    SetDDBVariables(varName, varValue, False)
                    Exit Sub
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is RangeSelector Then
                Dim sel As RangeSelector = CType(Sender, RangeSelector)
                If sel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim varName As String = sel.Name
                    Dim varValue As String = sel._returnCode
                    SetDDBVariables(varName, varValue, False)
                    Exit Sub
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                Dim sel As ValueSelector = CType(Sender, ValueSelector)
                If sel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' When the target is a part, the dialog's Name selects an action; when it is a
                    ' control, the dialog is treated as a variable picker.
                    If TypeOf (sel._targetControl) Is UIPart Then
                        'uiPart.RouteCommand never be called from ValueSelector so it should be modified to be called from here.
                        If sel.Name = "Create.FromTemplate" Then
                            Me.RouteCommand(sel.Name & "_Confirmed")
                        ElseIf sel.Name = "RunCmd" Then
                            ' Stores the chosen command id and replays the stored RunCmd call,
                            ' which now runs that command.
                            _cmdSession._dashboardCommand = sel.ReturnID
                            RunURLCommand(_cmdSession._cmd, _cmdSession._arg, _cmdSession._window, _cmdSession._obj)
                        ElseIf sel.Name = "NoName" Then
                            ' The navigation picker's result loads the chosen dashboard only when
                            ' the id differs from the current one, then refreshes the navigation
                            ' text.
                            Dim retid As String = sel.ReturnID
                            If Not String.IsNullOrEmpty(retid) AndAlso _DDB.CompareTo(retid) <> 0 Then
                                _DDB = DDB.GetBO(retid)
                                LoadLayout()
                            End If
                            Decorate_Nav()
                        Else
                            Me.RouteCommand(sel.Name & "_Confirmed")
                        End If
                        Exit Sub
                    Else
                        Dim varName As String = sel.Name
                        Dim varValue As String = sel.Code
                        SetDDBVariables(varName, varValue, False)
                        Exit Sub
                    End If
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is SearchDlg Then
                Dim sel As SearchDlg = Sender
                If sel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Second stage of the search flow: the collected criteria feed a discrete
                    ' selector, with the target variable taken from _StrParam2.
                    Dim paradic As Dictionary(Of String, String) = sel.dic
                    Dim StrParam1ForSearch As String = sel._StrParam1
                    Dim StrParam2ForTarget As String = sel._StrParam2
                    If paradic.Count = 0 Then
                        DiscretSelector.SelectValues(StrParam1ForSearch, Me, String.Empty, StrParam2ForTarget, Nothing, Nothing, "")
                    Else
                        DiscretSelector.SelectValues(StrParam1ForSearch, Me, String.Empty, StrParam2ForTarget, Nothing, paradic, "")
                    End If
                    Exit Sub
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is DateSelector Then
                Dim sel As DateSelector = CType(Sender, DateSelector)
                If sel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' The variable name comes from the Tag, defaulting to empty, and the value is
                    ' the DB form of the selected start date.
                    Dim varName As String = DNz(sel.Tag, String.Empty).Trim.ToString
                    Dim varValue As String = sel._SelectStart.DBValue.ToString
                    SetDDBVariables(varName, varValue, False)
                    Exit Sub
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is GetUserInputValue Then
                Dim sel As GetUserInputValue = CType(Sender, GetUserInputValue)
                If sel.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim varName As String = DNz(sel.Tag, String.Empty).Trim.ToString
                    Dim varValue As String = sel.TextBox1.Text
                    SetDDBVariables(varName, varValue, False)
                    Exit Sub
                End If
            ElseIf Sender IsNot Nothing AndAlso TypeOf (Sender) Is OpenFileDialog Then
                ' Saves the first posted file into the report folder and continues the import,
                ' without the ".old" rename that UploadConfirmed performs.
                Dim openFileDialog1 As OpenFileDialog = Sender
                If Sender Is Nothing OrElse openFileDialog1.Files Is Nothing OrElse openFileDialog1.Files.Count = 0 Then
                    Return
                End If

                If openFileDialog1.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    Dim i As Integer = 0
                    For i = 0 To openFileDialog1.Files.Count - 1
                        Try
                            Dim dblFolder As String = FlexcelRepository.GetReportFolder
                            _uploadedDashboardFileName = Path.GetFileName(SpcExtensions.FileName(openFileDialog1.Files(i).PostedFileName))
                            _uploadedDashboardFileName = My.Computer.FileSystem.CombinePath(dblFolder, _uploadedDashboardFileName)
                            openFileDialog1.Files(i).SaveAs(_uploadedDashboardFileName)
                            RouteCommand(Me.miniImport.GetHashCode.ToString & "_Confirmed")
                        Catch ex As Exception
                            SendMsg(ex)
                        End Try
                        Exit For
                    Next
                End If
                Exit Sub
            Else
                MyBase.DialogClosed(Sender, e)
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the dashboard in a separate window when pWindow matches dialog or 2, or when a dialog,
    ''' popup or window key is present; it passes the dictionary along and asks for
    ''' RefreshUICallBack only when a refresh was requested. Otherwise the dashboard is replaced in
    ''' place.
    ''' </summary>
    Private Sub LaunchDDB(ByVal dic As Dictionary(Of String, String), ByVal pWindow As String, ByVal triggerRefresh As Boolean)
        Dim _ddbCode As String = dic.DefaultValue
        If SpcExtensions.MatchesRegExp(pWindow, "dialog|2", True) OrElse dic.ContainsKey("dialog") OrElse dic.ContainsKey("popup") OrElse dic.ContainsKey("window") Then
            Dim cmdargs As New velvatixCmdArgs
            cmdargs._shortCut = "DDB"
            cmdargs.ID = _ddbCode
            cmdargs._RelatedData = dic
            If triggerRefresh Then
                Me.SendCmd(cmdargs, AddressOf RefreshUICallBack)
            Else
                Me.SendCmd(cmdargs, Nothing)
            End If
        Else
            ' This local _DTB hides the field of the same name, so a "db" override below never
            ' changes the entity code that RefreshUIPart compares against.
            Dim _DTB As String = velvatixContext.CurrentBECode
            ' First tries the value as link text within the current entity, then as a dashboard
            ' code, optionally in the entity given by "db".
            Dim linkDdb As DDB = DDBInfoList.GetDDB_ByLinkText(_ddbCode, _DTB)
            If linkDdb IsNot Nothing Then
                _DDB = linkDdb
                For Each kv As KeyValuePair(Of String, String) In dic
                    If SpcExtensions.MatchesRegExp(kv.Key, "^P10$|^[P,L][0-9]$", True) Then
                        ' Keys such as p3 are upper-cased and written to the matching dashboard
                        ' property through the Csla DataMapper; for example, p3=North sets P3 to
                        ' North before the layout loads.
                        Csla.Data.DataMapper.SetPropertyValue(Me.MyDDB, kv.Key.ToUpper, dic(kv.Key))
                    End If
                Next
                Me.LoadLayout()
                Me.Decorate_Nav()
                ALOG.Log("User", "Dashboard", String.Format("Open Dashboard {0}({1})-{2}", _ddbCode, _DTB, _DDB.Description), "View")

            Else
                If dic.ContainsKey("db") Then
                    _DTB = dic("db")
                End If
                If DDB.Exists(_DTB, _ddbCode) Then
                    _DDB = DDB.GetDDB(_ddbCode, _DTB)
                    For Each kv As KeyValuePair(Of String, String) In dic
                        If SpcExtensions.MatchesRegExp(kv.Key, "^P10$|^[P,L][0-9]$", True) Then
                            Csla.Data.DataMapper.SetPropertyValue(Me.MyDDB, kv.Key.ToUpper, dic(kv.Key))
                        End If
                    Next
                    Me.LoadLayout()
                    Me.Decorate_Nav()
                    ALOG.Log("User", "Dashboard", String.Format("Open Dashboard {0}({1})-{2}", _ddbCode, _DTB, _DDB.Description), "View")
                Else
                    ' Reached when neither the link text nor the code finds a dashboard that
                    ' exists.
                    SendMsg("Dashboard '{0}' of entity '{1}' doesn't exists. Or Lanletec security prevents you from accessing", _ddbCode, _DTB)
                End If
            End If
        End If
    End Sub
End Class
End Namespace
