' Shows a dashboard inside a UI part: it loads a dashboard business object, builds a tree of Cell
' panels from the object's XML Settings, and refreshes the gadgets hosted in those cells. Toolbar
' buttons, navigation commands, closing dialogs and link URLs all lead into RouteCommand,
' DialogClosed and RunURLCommand. These replace _DDB and then call LoadLayout followed by
' Decorate_Nav. Dashboard variables (P1 to P10 and L1) change only through SetDDBVariables, which
' refreshes just the gadgets that monitor a changed variable. The Load handler must create root
' before any layout call, and _DTB records the business-entity code so that RefreshUIPart can do a
' full reload when that code changes.
Imports velvatix.Helper.Context
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports velvatix.Helper
Imports velvatix.BO
Namespace Gadget
    Partial Public Class DDBUI
        Inherits velvatix.UI.cmdUIPart

        ''' <summary>
        ''' The dashboard currently shown. It is Nothing until a dashboard is loaded, so code that
        ''' must not fail goes through MyDDB instead.
        ''' </summary>
        Private _DDB As BO.Gadget.DDB
        ''' <summary>
        ''' Set in the Load handler so that the first RefreshUIPart does a full LoadActiveDashboard
        ''' instead of only rebuilding the layout.
        ''' </summary>
        Private _isFirstLoad As Boolean
        ''' <summary>
        ''' This field belongs to each DDBUI instance, so an update made by one instance is not
        ''' seen by the others.
        ''' </summary>
        Private _DTB As String = String.Empty 'DataBase Code with ClearName retrieved from velvatixContext.CurrentBECode when Dashboard Loaded
        ''' <summary>
        ''' Path on the server of the most recently uploaded layout file. The upload handlers set
        ''' it, the "_Confirmed" import branch reads it, and it is cleared each time the Import
        ''' dialog opens so an earlier upload is not imported again.
        ''' </summary>
        Private _uploadedDashboardFileName As String
        ''' <summary>
        ''' Top Cell of the layout tree, created in the Load handler. MyGadgets returns an empty
        ''' list while it is Nothing, but LoadLayout, SaveLayout and Export use it directly.
        ''' </summary>
        Private root As Cell
        ''' <summary>
        ''' Keeps the pieces of a link command between showing the "RunCmd" value selector and
        ''' running the command once the user has chosen.
        ''' </summary>
        Private _cmdSession As New CommandSession

        ''' <summary>
        ''' Never returns Nothing. When _DDB is unset it returns BlankDDB() without storing it in
        ''' _DDB, so callers can read Owner or variables before any dashboard is loaded.
        ''' </summary>
        Public ReadOnly Property MyDDB As velvatix.BO.Gadget.DDB
            Get
                If _DDB IsNot Nothing Then
                    Return _DDB
                Else
                    Return velvatix.BO.Gadget.DDB.BlankDDB()
                End If
            End Get
        End Property

        Private Sub DDBUI_Load(sender As Object, e As EventArgs) Handles Me.Load
            ' The root cell has to exist before RefreshUIPart, LoadLayout or Export run, because
            ' they all build on it.
            root = Cell.NewRoot(Me)
            Me.Part.Controls.Add(root)

            root.Dock = Gizmox.WebGUI.Forms.DockStyle.Top

            ' The navigation position button is taken out and put back at index 0. Every button
            ' after it is also inserted at index 0, so each later insert goes in front of the
            ' earlier ones and the position button ends up to the right of all the mini buttons.
            Me._specButtons.btnNavPosition.Visible = True
            Me._specButtons.Remove(Me._specButtons.btnNavPosition)
            Me._specButtons.insert(0, Me._specButtons.btnNavPosition)

            Me._specButtons.insert(0, miniDelete)
            miniDelete.Image = velvatixRes.ResImg("miniDelete.gif", True, Nothing)
            Me._specButtons.insert(0, miniExport)
            miniExport.Image = velvatixRes.ResImg("miniDown.gif", True, Nothing)
            Me._specButtons.insert(0, miniImport)
            miniImport.Image = velvatixRes.ResImg("miniUp.gif", True, Nothing)
            Me._specButtons.insert(0, miniSave)
            miniSave.Image = velvatixRes.ResImg("miniSave.gif", True, Nothing)
            Me._specButtons.insert(0, miniSettings)
            miniSettings.Image = velvatixRes.ResImg("miniSettings.png", True, Nothing)
            ' The permission key is the type name plus ".Create", i.e.
            ' "velvatix.BO.Gadget.DDB.Create". Without it, New is never added and Import is
            ' hidden.
            If UsrMan.Permission.isPermited(String.Format("{0}.{1}", GetType(velvatix.BO.Gadget.DDB).ToString, "Create")) Then
                ' New is inserted last, so when the user has the Create permission it becomes the
                ' first button.
                Me._specButtons.insert(0, miniNew)
                miniNew.Image = velvatixRes.ResImg("miniNew.gif", True, Nothing)
            Else
                miniImport.Visible = False
            End If

            ' Forces the next RefreshUIPart down the full-load branch.
            Me._isFirstLoad = True
        End Sub

        ''' <summary>
        ''' Only the owner of the dashboard may edit it. LoadLayout uses this to show or hide
        ''' Delete, Settings and Export. With no dashboard loaded, the blank dashboard's Owner is
        ''' compared.
        ''' </summary>
        Public ReadOnly Property IsEditable As Boolean
            Get
                Return MyDDB.Owner.Equals(velvatixContext.CurrentUserCode)
            End Get
        End Property

        Public Overrides Sub RefreshUIPart()
            ' Does a full reload on the first refresh, or when the business entity has changed
            ' since the last load (for example from "A" to "B"). Otherwise it only rebuilds the
            ' current layout. _DTB is updated first so the log lines written during the reload
            ' show the new entity.
            If _isFirstLoad OrElse _DTB <> velvatixContext.CurrentBECode Then
                '根据数据库切换而重新载入 Dashboard
                _DTB = velvatixContext.CurrentBECode
                _isFirstLoad = False
                Call LoadActiveDashboard()
            Else
                'Refresh Dashboard Layout
                Call LoadLayout()
            End If

            ' Every refresh ends by resetting the scroll container of each gadget, whichever
            ' branch ran.
            For Each _ui In MyGadgets()
                _ui.SetScrollableDiv()
            Next
        End Sub

        ''' <summary>
        ''' Restores the dashboard the user last saved when none is loaded (or only the blank one
        ''' is). If a dashboard is already loaded, it redraws that one.
        ''' </summary>
        Private Sub LoadActiveDashboard()
            Dim ddbString As String = String.Empty
            ' The "ADB" repository is keyed by user code; SaveLayout writes the same key. A stored
            ' id is used only if that dashboard still exists, so a deleted dashboard falls through
            ' to the First button.
            If _DDB Is Nothing OrElse _DDB.DdbPage = velvatix.BO.Gadget.DDB.BlankDDB().DdbPage Then
                'Determine whether user has dashboard or not
                Dim ad As New BO.RFMSCRepository("ADB")
                ddbString = ad.LoadFromRepository(velvatixContext.CurrentUserCode, False)
                If String.IsNullOrEmpty(ddbString) = False _
                    AndAlso velvatix.BO.Gadget.DDB.ExistsID(ddbString) Then
                    _DDB = velvatix.BO.Gadget.DDB.GetBO(ddbString)
                    Call LoadLayout()
                    Call Decorate_Nav()
                Else
                    ' With no usable saved dashboard, clicking the First navigation button makes
                    ' the first dashboard the current one.
                    _specButtons.btnFirst.PerformClick()
                End If
            Else
                Call LoadLayout()
                Call Decorate_Nav()
            End If
        End Sub

        ''' <summary>
        ''' A fixed id, so every instance of this part reports the same identity.
        ''' </summary>
        Public Overrides Function GetIdValue() As Object
            Return "DDBUI"
        End Function

        Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
            Get
                Return velvatixRes.ResImg("Dashboard", False, Nothing)
            End Get
        End Property

        Public Overrides ReadOnly Property PartTitle As String
            Get
                ' A dashboard with a description gets a title with its variables filled in from
                ' the part's arguments. Otherwise the generic localized "Dashboard" title is used.
                If _DDB IsNot Nothing AndAlso String.IsNullOrEmpty(_DDB.Description) = False Then
                    Return _DDB.DecoratedDescription(_args.GetNonEmptyDictionary)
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
        ''' Gives no access check of its own; the Create permission is checked separately in the
        ''' Load handler.
        ''' </summary>
        Public Overrides Function isPermited() As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Switches to the configured home dashboard. With no home page set it routes "First". If
        ''' the home page is already shown it does nothing. Otherwise it switches only when the home
        ''' code is listed for the current entity _DTB, so an unknown home page leaves the current
        ''' dashboard in place.
        ''' </summary>
        Public Sub GoHome()
            Dim homePage As String = UI.Home.GetHomePage
            If String.IsNullOrEmpty(homePage) Then
                Call Me.RouteCommand("First")
            ElseIf _DDB.DdbPage = homePage Then
                Return
            Else
                Dim info As BO.Gadget.DDBInfo = Nothing
                If BO.Gadget.DDBInfoList.ContainsCode(_DTB, homePage, info) Then
                    Dim ddb As velvatix.BO.Gadget.DDB = BO.Gadget.DDB.GetBO(homePage)
                    _DDB = ddb
                    LoadLayout()
                    Decorate_Nav()
                End If
            End If
        End Sub


        ''' <summary>
        ''' Updates the part title and the navigation button after every dashboard switch. The
        ''' button text is page code plus list size: page "SALES" with 12 dashboards listed shows
        ''' "SALES(12)".
        ''' </summary>
        Public Sub Decorate_Nav()
            Part.Text = Me.PartTitle

            If _DDB IsNot Nothing Then
                Me._specButtons.btnNavPosition.Text = $"{_DDB.DdbPage}({BO.Gadget.DDBInfoList.GetDDBInfoList.Count})"
            End If
            ' The width is fixed and AutoSize is turned off, so that texts of different lengths do
            ' not resize the toolbar.
            Me._specButtons.btnNavPosition.Width = 100
            Me._specButtons.btnNavPosition.AutoSize = False

            ' Ends with a "Ready" status message, so any earlier status text is replaced after
            ' each switch.
            Call Me.SendMsg(SatResourceProxy.ResStr("Ready"))
        End Sub

        ''' <summary>
        ''' Handles FileOk for the Import dialog. Only the first posted file is processed, because
        ''' the loop exits after one pass. The file is saved into the report folder and then
        ''' imported through the "_Confirmed" command.
        ''' </summary>
        Private Sub UploadConfirmed(sender As Object, e As System.ComponentModel.CancelEventArgs)
            With DirectCast(sender, Gizmox.WebGUI.Forms.OpenFileDialog)
                If sender Is Nothing OrElse .Files Is Nothing Then
                    Return
                ElseIf .Files.Count = 0 Then
                    Return
                ElseIf .DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                    For i As Integer = 0 To .Files.Count - 1
                        Try
                            Dim dashboardRoot As String = BO.FlexcelRepository.GetReportFolder
                            ' UploadTargetPath removes any directory part of the posted name, so
                            ' the file can only be written inside dashboardRoot.
                            _uploadedDashboardFileName = UploadTargetPath(dashboardRoot, .Files(i).PostedFileName.FileName)
                            If My.Computer.FileSystem.FileExists(_uploadedDashboardFileName) Then
                                ' A file already at that path is kept by renaming it to its short
                                ' name plus a timestamp plus ".old".
                                My.Computer.FileSystem.RenameFile(_uploadedDashboardFileName, _uploadedDashboardFileName.ShortFileName(True) & Now.ToDateTimeString & ".old")
                            End If
                            .Files(i).SaveAs(_uploadedDashboardFileName)
                            ' The confirm key is miniImport's hash code plus "_Confirmed". It must
                            ' match the Case label further down in RouteCommand.
                            Call RouteCommand(miniImport.GetHashCode.ToString & "_Confirmed")
                        Catch ex As Exception
                            Call Me.SendMsg(ex)
                        End Try
                        Exit For
                    Next
                End If
            End With
        End Sub

        ''' <summary>
        ''' Central command dispatcher. Button commands match either the button's Name or its
        ''' GetHashCode string, so both forms reach the same branch. Any exception is turned into a
        ''' user message, and the cursor is always set back to the arrow afterwards, even when a
        ''' branch failed.
        ''' </summary>
        Protected Overrides Sub RouteCommand(cmd As String)
            Try

                Select Case cmd
                    ' Passes "excel" in lower case to every Excel gadget on the dashboard. Other
                    ' gadget types ignore it.
                    Case "Excel"
                        With Me
                            For Each _ui In Me.MyGadgets
                                If TypeOf _ui Is UI.Gadget.ExcelGadget Then
                                    DirectCast(_ui, UI.Gadget.ExcelGadget).RouteCommand(cmd.ToLower)
                                End If
                            Next
                        End With
                    ' Saves the layout and also stores this dashboard as the user's active one,
                    ' through SaveLayout.
                    Case Me.miniSave.Name, miniSave.GetHashCode.ToString
                        With Me
                            Call .SaveLayout()
                            Call .SendMsg(SatResourceProxy.ResStr("Layout saved"))
                        End With
                    Case Me.miniSettings.Name, miniSettings.GetHashCode.ToString
                        ' The settings dialog edits a clone. Cancelling therefore leaves _DDB
                        ' unchanged, and DialogClosed copies the fields back only on OK.
                        Dim mySettingController As DDBSettings = New DDBSettings(_DDB.Clone)
                        AddHandler mySettingController.FormClosing, AddressOf DialogClosed
                        mySettingController.ShowDialog()

                    Case miniNew.GetHashCode.ToString, Me.miniNew.Name
                        ' Starts a new, empty dashboard in memory. Nothing is stored until it is
                        ' saved.
                        Me._DDB = BO.Gadget.DDB.BlankDDB
                        Me.LoadLayout()
                        Me.Decorate_Nav()
                    Case miniDelete.GetHashCode.ToString, Me.miniDelete.Name
                        With Me
                            ' Deletes only a stored dashboard owned by the current user.
                            ' Non-owners get a message instead.
                            If velvatix.BO.Gadget.DDB.Exists(._DDB._DTB, ._DDB.DdbPage) Then
                                If ._DDB.Owner = velvatixContext.CurrentUserCode Then
                                    If UI.ConfirmDialog.Confirm(SatResourceProxy.ResStr("Delete {0} {1}? Process?"),
                                                                SatResourceProxy.ResStr("Dashboard"), _DDB.Description) = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then

                                        ' Existence and ownership are checked again after the user
                                        ' confirms, so the delete runs only if both still hold.
                                        ' After deleting, "Next" moves on to the following
                                        ' dashboard.
                                        If velvatix.BO.Gadget.DDB.Exists(._DDB._DTB, ._DDB.DdbPage) AndAlso ._DDB.Owner = velvatixContext.CurrentUserCode Then
                                            Call velvatix.BO.Gadget.DDB.DeleteDDB(._DDB.DdbPage, ._DDB._DTB)
                                            Call Me.SendMsg(SatResourceProxy.ResStr("{0} {1} has been deleted"), SatResourceProxy.ResStr("Dashboard"), ._DDB.DdbPage)
                                            Call Me.RouteCommand("Next")
                                        End If
                                    End If
                                Else
                                    ' The arguments fill {0} with the description and {1} with the
                                    ' localized word "Dashboard", so the text reads
                                    ' "Dashboard-Description".
                                    Call Me.SendMsg(SatResourceProxy.ResStr("You are not the owner of the {1}-{0}"), ._DDB.Description, SatResourceProxy.ResStr("Dashboard"))
                                End If
                            End If
                        End With
                    Case miniExport.GetHashCode.ToString, Me.miniExport.Name
                        Dim dashboardRoot As String = BO.FlexcelRepository.GetReportFolder
                        ' The file name is entity, page and description joined by underscores. The
                        ' name is split at every character not allowed in file names and joined
                        ' again with "_", so description "Sales/Q1" in entity BE1, page P01 gives
                        ' "BE1_P01_Sales_Q1.dlf".
                        Dim fileName As String = My.Computer.FileSystem.CombinePath(dashboardRoot,
                                                                                    String.Join("_", $"{velvatixContext.CurrentBECode}_{_DDB.DdbPage}_{_DDB.Description}.dlf".Split(System.IO.Path.GetInvalidFileNameChars())))
                        ' Exports the live layout tree, not the saved Settings, so unsaved layout
                        ' changes are included. The file is overwritten, not appended.
                        Dim dashBoardLayout As XElement = Me.root.LayoutToXML()
                        My.Computer.FileSystem.WriteAllText(fileName, dashBoardLayout.ToString, False)
                        Call DownloadGateway.Start(fileName, Me)
                        Call Me.SendMsg(SatResourceProxy.ResStr("Dashboard layout has been downloaded to {0}"), fileName)

                    Case miniImport.GetHashCode.ToString, Me.miniImport.Name
                        ' Clearing the field here means the "_Confirmed" branch does nothing
                        ' unless a new file is uploaded.
                        _uploadedDashboardFileName = String.Empty
                        Using fd As New Gizmox.WebGUI.Forms.OpenFileDialog()
                            fd.Multiselect = False
                            fd.DefaultExt = "*.dlf"
                            fd.CheckFileExists = True
                            fd.SupportMultiDottedExtensions = False
                            fd.ValidateNames = True
                            fd.Title = SatResourceProxy.ResStr("Lanletec Dashboard Layout File") '上传 Dashboard Layout 文件
                            fd.Tag = "Dashboard"
                            ' The upload arrives in UploadConfirmed, which saves the file and then
                            ' routes the "_Confirmed" command.
                            AddHandler fd.FileOk, AddressOf UploadConfirmed
                            fd.ShowDialog()
                        End Using
                    Case miniImport.GetHashCode.ToString & "_Confirmed"
                        ' A confirm that arrives without an uploaded file does nothing.
                        If String.IsNullOrEmpty(_uploadedDashboardFileName) Then
                            Exit Select
                        End If

                        'Read the layout


                        Dim xmlData As String = My.Computer.FileSystem.ReadAllText(_uploadedDashboardFileName)

                        ' The import replaces the current dashboard with a blank one whose
                        ' Settings are the uploaded XML. DTDs are prohibited and no resolver is
                        ' set, so the reader loads no external documents.
                        Me._DDB = BO.Gadget.DDB.BlankDDB
                        Dim readerSettings As New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing, .IgnoreWhitespace = True}
                        Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(New System.IO.StringReader(xmlData), readerSettings)
                            Me._DDB.Settings = XElement.Load(reader)
                        End Using

                        '检查是否所有 Gadgets 都存在，而且具备合适的访问权限
                        Dim gadgets = From ele As XElement In Me._DDB.Settings.Descendants("Gadget").ToList
                                      Select ele
                        Dim myGadgetID As String
                        Dim myGadgetInfo As BO.Gadget.GadgetInfo
                        ' With no Gadget elements, _DDB has already been replaced but LoadLayout
                        ' is not called, so the old controls stay on screen.
                        If gadgets.Count > 0 Then
                            ' Clears the cache first, so that ContainsCode sees gadgets created
                            ' since it was last filled.
                            velvatix.BO.Gadget.GadgetInfoList.InvalidateCache()
                            For Each gadget As XElement In gadgets

                                Try
                                    myGadgetID = gadget.@id
                                    myGadgetInfo = Nothing
                                    ' A known gadget is never overwritten. Its owner is told to
                                    ' delete it first, and anyone else gets an error. An id that
                                    ' is not in the list but is already in the "GAD" repository is
                                    ' also refused. Otherwise the gadget XML is stored under the
                                    ' current user.
                                    If BO.Gadget.GadgetInfoList.ContainsCode(myGadgetID, myGadgetInfo) Then
                                        If myGadgetInfo.Owner = velvatixContext.CurrentUserCode Then
                                            Me.SendMsg("Gadget '{0}' already exists. Delete it first", myGadgetInfo.Description)
                                        Else
                                            ConfirmDialog.ShowError(String.Format(SatResourceProxy.ResStr("Gadget '{0}' already exists and You aren't its owner"), myGadgetInfo.Description))
                                        End If
                                    Else
                                        Dim gr As New BO.RFMSCRepository("GAD")
                                        If gr.DataExists(myGadgetID) Then
                                            ConfirmDialog.ShowError(String.Format(SatResourceProxy.ResStr("Gadget '{0}' already exists and You aren't its owner"), myGadgetID))
                                        Else
                                            gr.SaveToRepositoryWithLookup(myGadgetID, gadget.ToString, False, velvatixContext.CurrentUserCode)
                                        End If
                                    End If
                                Catch ex As Exception
                                    ' A failure on one gadget is only logged, so the remaining
                                    ' gadgets are still imported.
                                    TextLogger.Log(ex)
                                End Try

                            Next
                            Call Me.LoadLayout()
                            Call Me.SendMsg(SatResourceProxy.ResStr("Dashboard layout file {0} loaded."), _uploadedDashboardFileName.ShortFileName(True))
                        End If

                    Case "Query", "NavPosition"
                        ' Lists all dashboards for selection. The choice is handled when the
                        ' selector closes, in the ValueSelector branch of DialogClosed.
                        UI.ValueSelector.SelectValue(BO.Gadget.DDBInfoList.GetDDBInfoList, Me,
                                                     String.Format(SatResourceProxy.ResStr("SelectPromtItem"), SatResourceProxy.ResStr("Dashboard")), "", Nothing, Nothing, "")

                    ' Goes to the dashboard with the lowest DdbPage. With an empty list the blank
                    ' dashboard is shown. The layout is reloaded only if the target differs from
                    ' the current one, but the navigation text is always updated.
                    Case "First"
                        Dim dlist As BO.Gadget.DDBInfoList = BO.Gadget.DDBInfoList.GetDDBInfoList
                        Dim predecessor As velvatix.BO.Gadget.DDB = BO.Gadget.DDB.BlankDDB
                        If dlist.Count > 0 Then
                            Dim ddb_info As BO.Gadget.DDBInfo = (From d As BO.Gadget.DDBInfo In dlist
                                              Order By d.DdbPage
                                              Select d).First
                            predecessor = BO.Gadget.DDB.GetBO(ddb_info.ToString)
                        End If
                        If predecessor.Equals(Me._DDB) = False Then
                            Me._DDB = predecessor
                            Call Me.LoadLayout()
                        End If
                        Call Me.Decorate_Nav()
                    ' Picks the entry with the highest DdbPage among those comparing below the
                    ' current dashboard. With pages A, B and C and B shown, the result is A. From
                    ' A nothing changes.
                    Case "Previous"
                        Dim dlist As BO.Gadget.DDBInfoList = BO.Gadget.DDBInfoList.GetDDBInfoList
                        If dlist.Count > 0 Then
                            Dim predecessors = From d As BO.Gadget.DDBInfo In dlist
                                               Where d.CompareTo(Me._DDB) < 0
                                               Order By d.DdbPage Descending Select d
                            If predecessors.Count > 0 Then
                                Dim predecessor As BO.Gadget.DDB = BO.Gadget.DDB.GetBO(predecessors.First.ToString)
                                If predecessor.Equals(Me._DDB.ToString) = False Then
                                    Me._DDB = predecessor
                                    Call Me.LoadLayout()
                                End If
                            End If
                        End If
                        Call Me.Decorate_Nav()
                    ' Picks the entry with the lowest DdbPage among those comparing above the
                    ' current dashboard. With pages A, B and C and B shown, the result is C. From
                    ' C nothing changes. Delete uses this to move on.
                    Case "Next"
                        Dim dlist As BO.Gadget.DDBInfoList = BO.Gadget.DDBInfoList.GetDDBInfoList
                        If dlist.Count > 0 Then
                            Dim successors = From d As BO.Gadget.DDBInfo In dlist
                                             Where d.CompareTo(Me._DDB) > 0
                                             Order By d.DdbPage Select d
                            If successors.Count > 0 Then
                                Dim successor As BO.Gadget.DDB = BO.Gadget.DDB.GetBO(successors.First.ToString)
                                If successor.Equals(Me._DDB.ToString) = False Then
                                    Me._DDB = successor
                                    Call Me.LoadLayout()
                                End If
                            End If
                        End If
                        Call Me.Decorate_Nav()
                    ' Goes to the dashboard with the highest DdbPage. Like First, it reloads only
                    ' when that differs from the current one.
                    Case "Last"
                        Dim dlist As BO.Gadget.DDBInfoList = BO.Gadget.DDBInfoList.GetDDBInfoList
                        Dim successor As velvatix.BO.Gadget.DDB = BO.Gadget.DDB.BlankDDB
                        If dlist.Count > 0 Then
                            Dim ddb_info As BO.Gadget.DDBInfo = (From d As BO.Gadget.DDBInfo In dlist
                                              Order By d.DdbPage Descending
                                              Select d).First
                            successor = BO.Gadget.DDB.GetBO(ddb_info.ToString)
                        End If
                        If successor.Equals(Me._DDB) = False Then
                            Me._DDB = successor
                            Call Me.LoadLayout()
                        End If

                        Call Me.Decorate_Nav()
                    Case Else
                        ' Any other command, including the navigation commands' shared handling,
                        ' is passed to the base part.
                        MyBase.RouteCommand(cmd)
                End Select

            Catch ex As Exception
                Call Me.SendMsg(ex)
            End Try
            ' Runs after both success and failure, so a wait cursor set by LoadLayout or
            ' UpdateGadgets never stays on.
            Me.Cursor = Cursors.Arrow
        End Sub

        ''' <summary>
        ''' Called when the variable has been updated.
        ''' </summary>
        ''' <param name="variable">Dashboard Variable name. For example "P1" "P2" .... "P10""</param>
        ''' <param name="Value">New Value</param>
        ''' <remarks></remarks>
        Public Sub SetDDBVariables(variable As String, Value As String, LazyMode As Boolean)
            ' For L1 the "<<" markers that the multi-value and range selectors add are removed, so
            ' "<<A|B" is stored as "A|B". P variables keep the marker.
            If variable.ToUpper.Trim = "L1" AndAlso String.IsNullOrEmpty(Value) = False Then
                Value = Value.Replace("<<", String.Empty)
            End If
            MyDDB.UpdateVariables(variable, Value, LazyMode)
            ' The title is rebuilt from the updated variables, so a changed variable shows up in
            ' the title at once.
            Part.Text = _DDB.DecoratedDescription(_DDB.GetDashboardVariables)
            ' Gadgets are refreshed only when the update left changed variable names in
            ' _dirtyVariables. The set is then cleared so the next update starts empty.
            If MyDDB._dirtyVariables.Count > 0 Then
                Call UpdateGadgets()
                MyDDB._dirtyVariables.Clear()
            End If
        End Sub

        ''' <summary>
        ''' Refreshes only the gadgets that monitor at least one variable listed in _dirtyVariables.
        ''' A gadget watching P2 is left alone when only P1 changed. The callers clear the set
        ''' afterwards.
        ''' </summary>
        Public Sub UpdateGadgets()
            Me.Cursor = Cursors.WaitCursor
            Dim gadgetList As List(Of UIGadget) = Me.MyGadgets()
            For Each _gadget As UIGadget In gadgetList
                Dim monitoringVariables As List(Of String) = _gadget.GetMonitoringVariables()
                Dim isAffected As Boolean = False
                If MyDDB._dirtyVariables.Count > 0 Then
                    For Each v In monitoringVariables
                        If MyDDB._dirtyVariables.ContainsKey(v) Then
                            isAffected = True
                            Exit For
                        End If
                    Next
                End If
                If isAffected Then
                    ' False is passed here, whereas LoadLayout passes True on a full load.
                    _gadget.RefreshUI(Nothing, False)
                End If
                ' The scroll containers of all gadgets are reset inside the outer loop, so with N
                ' gadgets this runs N times N times.
                For Each g In MyGadgets()
                    g.SetScrollableDiv()
                Next
            Next
            ' Each refresh is written to the audit log with page, entity and description.
            BO.ALOG.Log("User", "Dashboard", $"Refresh Dashboard {_DDB.DdbPage}({_DTB})-{_DDB.Description}", "View")
            Me.Cursor = Cursors.Arrow
        End Sub

        ''' <summary>
        ''' Returns a new list each call, so callers can loop over it while the layout changes. It
        ''' is empty before root exists.
        ''' </summary>
        Private Function MyGadgets() As List(Of UIGadget)
            Dim result As New List(Of UIGadget)
            If Me.root IsNot Nothing Then
                For Each _myGadget In Me.root.MyGadgets
                    result.Add(_myGadget)
                Next
            End If
            Return result
        End Function

        ''' <summary>
        ''' Writes the current cell tree into Settings, stores the dashboard, then records it as the
        ''' user's active dashboard in the "ADB" repository. LoadActiveDashboard reads that entry
        ''' back on the next full load.
        ''' </summary>
        Friend Sub SaveLayout()
            _DDB.Settings = Me.root.LayoutToXML
            _DDB.Save()
            Dim rfmsc As New BO.RFMSCRepository("ADB")
            Call rfmsc.SaveToRepository(velvatixContext.CurrentUserCode, _DDB.ToString, False)

        End Sub

        ''' <summary>
        ''' Rebuilds the whole cell tree from the Settings of _DDB, so it must be called after every
        ''' change of _DDB. The navigation text is reset to a generic label, and Decorate_Nav is
        ''' called afterwards to set the real one.
        ''' </summary>
        Friend Sub LoadLayout()
            Me.Cursor = Cursors.WaitCursor
            Me._specButtons.btnNavPosition.Text = SatResourceProxy.ResStr("Dashboard")

            Dim layout As XElement = _DDB.Settings
            ' The old controls are removed before the new layout is built, so gadgets from the
            ' previous dashboard do not stay behind.
            Me.root.Panel.Controls.Clear()
            Me.root.LoadLayout(layout)


            ' Owner-only buttons are set again on every load, because the owner can differ from
            ' one dashboard to the next.
            miniDelete.Visible = Me.IsEditable
            miniSettings.Visible = Me.IsEditable
            miniExport.Visible = Me.IsEditable

            For Each _ui In MyGadgets()
                ' True is passed on a full load, whereas UpdateGadgets passes False for partial
                ' refreshes.
                Call _ui.RefreshUI(Nothing, True)
            Next

            BO.ALOG.Log("User", "Dashboard", $"Open Dashboard {_DDB.DdbPage}({_DTB})-{_DDB.Description}", "View")
            Me.Cursor = Cursors.Arrow
        End Sub

        ''' <summary>
        ''' Handles the result of every dialog this part opens, dispatching on the sender's type;
        ''' the first matching branch handles it. Dialogs closed without OK are ignored, unknown
        ''' senders go to the base class, and exceptions become user messages.
        ''' </summary>
        Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)
            Try
                If Sender IsNot Nothing AndAlso TypeOf Sender Is UI.ConfirmDialog Then
                    Dim d As UI.ConfirmDialog = DirectCast(Sender, UI.ConfirmDialog)
                    If d.DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' A confirmed "Run" dialog starts an external application with the
                        ' dictionary held in its Tag. Any other confirmation routes "<dialog
                        ' name>_Confirmed" back into RouteCommand.
                        If d.Name = "Run" Then
                            Call RunExternalApplication(CType(d.Tag, Dictionary(Of String, String)), True)
                        Else
                            Call RouteCommand(d.Name & "_Confirmed")
                        End If
                    End If
                ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is DDBSettings Then
                    Dim s As DDBSettings = DirectCast(Sender, DDBSettings)
                    If s.DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                        ' Copies the edited fields from the settings clone back onto the live
                        ' dashboard, then refreshes the title. The dashboard is saved only when
                        ' IsSavable allows it.
                        With _DDB
                            .Description = s._DDB.Description
                            .Entities = s._DDB.Entities
                            .DataAccessGroup = s._DDB.DataAccessGroup
                            .Share = s._DDB.Share
                            .P1 = s._DDB.P1
                            .P2 = s._DDB.P2
                            .P3 = s._DDB.P3
                            .P4 = s._DDB.P4
                            .P5 = s._DDB.P5
                            .P6 = s._DDB.P6
                            .P7 = s._DDB.P7
                            .P8 = s._DDB.P8
                            .P9 = s._DDB.P9
                            .P10 = s._DDB.P10
                            .L1 = s._DDB.L1

                            .P1IsLazy = s._DDB.P1IsLazy
                            .P2IsLazy = s._DDB.P2IsLazy
                            .P3IsLazy = s._DDB.P3IsLazy
                            .P4IsLazy = s._DDB.P4IsLazy
                            .P5IsLazy = s._DDB.P5IsLazy
                            .P6IsLazy = s._DDB.P6IsLazy
                            .P7IsLazy = s._DDB.P7IsLazy
                            .P8IsLazy = s._DDB.P8IsLazy
                            .P9IsLazy = s._DDB.P9IsLazy
                            .P10IsLazy = s._DDB.P10IsLazy
                            .L1IsLazy = s._DDB.L1IsLazy
                            Call Decorate_Nav()
                            If .IsSavable Then
                                Call .Save()
                            End If
                        End With
                        ' Gadgets are refreshed only when the dashboard reports changed
                        ' parameters.
                        If _DDB._parametersChanged Then
                            Call Me.UpdateGadgets()
                        End If
                    End If
                ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is DiscretSelector Then
                    With DirectCast(Sender, DiscretSelector)
                        If .DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' In this selector the dialog name is the variable to set and Code is
                            ' the chosen value.
                            Dim _variable As String = .Name
                            Dim _value As String = .Code
                            Call Me.SetDDBVariables(_variable, _value, False)
                        End If
                    End With
                ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is MultiValueSelector Then
                    With DirectCast(Sender, MultiValueSelector)
                        If .DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim _variable As String = .Name
                            Dim _value As String = .Code
                            Call Me.SetDDBVariables(_variable, _value, False)
                        End If
                    End With
                ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is RangeSelector Then
                    With DirectCast(Sender, RangeSelector)
                        If .DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                            Dim v As String = .Name
                            ' The range selector gives its result through _returnCode rather than
                            ' Code.
                            Dim c As String = ._returnCode
                            Call Me.SetDDBVariables(v, c, False)
                        End If
                    End With
                ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is ValueSelector Then
                    With DirectCast(Sender, ValueSelector)
                        If .DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' A ValueSelector opened for this part serves dashboard-level choices.
                            ' One opened for another control picks a variable value instead.
                            If TypeOf ._targetControl Is UI.UIPart Then
                                If .Name = "Create.FromTemplate" Then
                                    Call Me.RouteCommand(.Name & "_Confirmed")
                                ElseIf .Name = "RunCmd" Then
                                    ' Stores the chosen command id in the session and runs the
                                    ' stored link command again.
                                    _cmdSession._dashboardCommand = .ReturnID
                                    Call Me.RunURLCommand(_cmdSession._cmd, _cmdSession._arg, _cmdSession._window, _cmdSession._obj, Nothing)
                                ElseIf .Name <> "NoName" Then
                                    Call Me.RouteCommand(.Name & "_Confirmed")
                                Else
                                    ' "NoName" is the dashboard picker. The layout is reloaded
                                    ' only when a different id is chosen, but the navigation text
                                    ' is always refreshed.
                                    Dim ddbID As String = .ReturnID
                                    If String.IsNullOrEmpty(ddbID) = False AndAlso _DDB.CompareTo(ddbID) <> 0 Then
                                        Me._DDB = velvatix.BO.Gadget.DDB.GetBO(ddbID)
                                        Me.LoadLayout()
                                    End If

                                    Me.Decorate_Nav()
                                End If
                            Else
                                Dim v As String = .Name
                                Dim c As String = .Code
                                Call Me.SetDDBVariables(v, c, False)
                            End If
                        End If
                    End With
                ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is SearchDlg Then
                    With DirectCast(Sender, SearchDlg)
                        If .DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' The criteria from the search dialog open a selector over the entity.
                            ' That selector's result comes back here through the DiscretSelector
                            ' branch.
                            Dim search_criteria As Dictionary(Of String, String) = .dic
                            Dim entity As String = ._StrParam1
                            Dim lookupset As String = ._StrParam2
                            If search_criteria.Count = 0 Then
                                DiscretSelector.SelectValues(entity, Me, String.Empty, lookupset, Nothing, Nothing, "")
                            Else
                                DiscretSelector.SelectValues(entity, Me, String.Empty, lookupset, Nothing, search_criteria, "")
                            End If
                        End If
                    End With
                ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is DateSelector Then
                    With DirectCast(Sender, DateSelector)
                        If .DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' The Tag holds the variable name, and the value is the database form
                            ' of the selected start date.
                            Dim v As String = StrUtilities.DNz(.Tag, String.Empty).Trim.ToString
                            Dim c As String = ._SelectStart.DBValue.ToString
                            Call Me.SetDDBVariables(v, c, False)
                        End If
                    End With
                ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is GetUserInputValue Then
                    With DirectCast(Sender, GetUserInputValue)
                        If .DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                            ' The Tag holds the variable name, and the typed text is used as the
                            ' value.
                            Dim v As String = StrUtilities.DNz(.Tag, String.Empty).Trim.ToString
                            Dim c As String = .TextBox1.Text
                            Call Me.SetDDBVariables(v, c, False)
                        End If
                    End With
                ElseIf Sender IsNot Nothing AndAlso TypeOf Sender Is Gizmox.WebGUI.Forms.OpenFileDialog Then
                    With DirectCast(Sender, Gizmox.WebGUI.Forms.OpenFileDialog)
                        ' Works like UploadConfirmed, handling only the first file, but it skips
                        ' the ".old" rename.
                        If (Sender Is Nothing) OrElse (.Files Is Nothing) OrElse .Files.Count = 0 Then
                            Return
                        End If
                        If .DialogResult = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                            For i As Integer = 0 To .Files.Count - 1
                                Try
                                    _uploadedDashboardFileName = UploadTargetPath(BO.FlexcelRepository.GetReportFolder, .Files(i).PostedFileName)
                                    .Files(i).SaveAs(_uploadedDashboardFileName)
                                    Call RouteCommand(miniImport.GetHashCode.ToString & "_Confirmed")
                                Catch ex As Exception
                                    Call Me.SendMsg(ex)
                                End Try
                                Exit For
                            Next
                        End If
                    End With
                Else
                    MyBase.DialogClosed(Sender, e)
                End If
            Catch ex As Exception
                Call SendMsg(ex)
            End Try

        End Sub

        ''' <summary>
        ''' Keeps only the last part of the posted name, so "..\x\a.dlf" becomes "a.dlf" inside
        ''' folder. An empty or Nothing name, ".", or ".." raises ArgumentException, which the
        ''' upload handlers show as a message.
        ''' </summary>
        Private Shared Function UploadTargetPath(folder As String, postedName As String) As String
            Dim name As String = System.IO.Path.GetFileName(If(postedName, String.Empty))
            If String.IsNullOrEmpty(name) OrElse name = "." OrElse name = ".." Then
                Throw New ArgumentException("Invalid file name", NameOf(postedName))
            End If
            Return My.Computer.FileSystem.CombinePath(folder, name)
        End Function

        ''' <summary>
        ''' Opens the dashboard named by the default value of the link. A pWindow matching
        ''' "dialog|2" (unanchored, so any value containing "2" also matches) or a dialog, popup or
        ''' window key sends a "DDB" command to open it in another window. The callback is attached
        ''' only when triggerRefresh is set.
        ''' </summary>
        Private Sub LaunchDDB(dic As Dictionary(Of String, String), pWindow As String, triggerRefresh As Boolean)
            Dim ddbName As String = dic.DefaultValue()
            If pWindow.MatchesRegExp("dialog|2", True) OrElse _
                dic.ContainsKey("dialog") OrElse _
                dic.ContainsKey("popup") OrElse _
                dic.ContainsKey("window") Then
                'Launched in separate window
                Dim _args As New velvatixCmdArgs With {._shortCut = "DDB", .ID = ddbName, ._RelatedData = dic}

                If triggerRefresh Then
                    Call Me.SendCmd(_args, AddressOf RefreshUICallBack)
                Else
                    Call Me.SendCmd(_args, Nothing)
                End If
            Else
                'Switching Dashboard
                Dim dbp As String = velvatixContext.CurrentBECode
                ' In this part the dashboard is looked up first by its link text in the current
                ' entity. Failing that, it is looked up by page code in the entity given by the
                ' "db" key, or in the current one.
                Dim linked As BO.Gadget.DDB = BO.Gadget.DDBInfoList.GetDDB_ByLinkText(ddbName, dbp)
                If linked IsNot Nothing Then
                    _DDB = linked
                    For Each p In dic
                        ' Link keys such as p3 or L1 (and P10) set the upper-cased property on the
                        ' new dashboard through DataMapper, so "p3=EU" sets P3 before the layout
                        ' loads.
                        If p.Key.MatchesRegExp("^P10$|^[P,L][0-9]$", True) Then
                            Call Csla.Data.DataMapper.SetPropertyValue(Me.MyDDB, p.Key.ToUpper, dic(p.Key))
                        End If
                    Next
                    Call Me.LoadLayout()
                    Call Me.Decorate_Nav()
                    BO.ALOG.Log("User", "Dashboard", $"Open Dashboard {ddbName}({dbp})-{_DDB.Description}", "View")
                Else
                    If dic.ContainsKey("db") Then dbp = dic("db")

                    If BO.Gadget.DDB.Exists(dbp, ddbName) Then
                        _DDB = BO.Gadget.DDB.GetDDB(ddbName, dbp)
                        For Each p In dic
                            If p.Key.MatchesRegExp("^P10$|^[P,L][0-9]$", True) Then
                                Call Csla.Data.DataMapper.SetPropertyValue(Me.MyDDB, p.Key.ToUpper, dic(p.Key))
                            End If
                        Next
                        Call Me.LoadLayout()
                        Call Me.Decorate_Nav()
                        BO.ALOG.Log("User", "Dashboard", $"Open Dashboard {ddbName}({dbp})-{_DDB.Description}", "View")
                    Else
                        ' The same message covers both a dashboard that does not exist and one the
                        ' user may not access.
                        Call SendMsg("Dashboard '{0}' of entity '{1}' doesn't exists. Or Lanletec security prevents you from accessing", ddbName, dbp)
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Mutable holder for one link command. Only _dashboardCommand is assigned in this class,
        ''' from the "RunCmd" selector's ReturnID.
        ''' </summary>
        Public Class CommandSession
            Public _dashboardCommand As String = String.Empty
            Public _cmd As String = String.Empty
            Public _arg As String = String.Empty
            Public _window As String = String.Empty
            Public _obj As Object = Nothing
        End Class

        ''' <summary>
        ''' Runs link commands. The argument string becomes a dictionary, and the command name picks
        ''' the branch: open a dashboard, add or remove L1 items, set a variable (with an optional
        ''' picker dialog), or run a user-defined command. Anything else goes to the base class.
        ''' </summary>
        Public Overrides Sub RunURLCommand(cmd As String, arg As String, Optional pWindow As String = "", Optional obj As Object = Nothing, Optional closinghandler As Gizmox.WebGUI.Forms.Form.FormClosingEventHandler = Nothing)
            'Run Link Command
            If arg.StartsWith("H4sIA") = False Then arg = System.Web.HttpUtility.UrlDecode(arg)
            ' Arguments that begin with that fixed prefix are parsed without URL-decoding. All
            ' others are decoded first.
            Dim dic As Dictionary(Of String, String) = arg.SplitToParaDic(True)

            ' Adds the empty key as the default parameter, taking the first value in the
            ' dictionary's order, so later code can always read the main value.
            If dic.ContainsKey(String.Empty) = False AndAlso dic.Count > 0 Then
                dic.Add(String.Empty, dic.Values(0))
            End If

            Dim triggerRefresh As Boolean = False
            If dic.ContainsKey("refresh") Then
                ' A refresh after the command is requested only when "refresh" matches Y, 1 or
                ' True (unanchored and case-insensitive) and a "window" key is present as well.
                If dic("refresh").MatchesRegExp("Y|1|True", True) AndAlso dic.ContainsKey("window") Then
                    triggerRefresh = True
                End If
            End If

            If cmd.MatchesRegExp("DDB|DDBUI", True) Then      'DDB Command
                LaunchDDB(dic, pWindow, triggerRefresh)
                Return
            ElseIf cmd.MatchesRegExp("^select$", True) Then     'Add L1 element without RefreshUI
                Dim L1 As String = dic.DefaultValue
                ' L1 is read as a list split on ';' or '|', with empty items dropped and items
                ' trimmed. It is written back joined with '|', so L1 "A; B" plus select "C"
                ' becomes "A|B|C".
                Dim _L1 As List(Of String) = (From item As String In _DDB.L1.Split(";"c, "|"c)
                                             Where String.IsNullOrEmpty(item) = False
                                             Select Trim(item)).ToList
                If _L1.Contains(L1) = False Then
                    _L1.Add(L1)
                    Dim NewL1 As String = String.Join("|", _L1.ToArray)
                    Call Me.SetDDBVariables("L1", NewL1, False)
                End If
            ElseIf cmd.MatchesRegExp("^unselect$", True) Then   'Remove L1 element withput RefreshUI
                ' Removes an exact, case-sensitive match, so "A|B|C" minus "B" becomes "A|C". An
                ' item that is not found leaves L1 unchanged.
                Dim L1 As String = dic(String.Empty).Trim
                Dim _L1 As List(Of String) = (From item As String In _DDB.L1.Split(";"c, "|"c)
                                            Where String.IsNullOrEmpty(item) = False
                                            Select Trim(item)).ToList
                If _L1.Contains(L1) Then
                    _L1.Remove(L1)
                    Dim NewL1 As String = String.Join("|", _L1.ToArray)
                    Call Me.SetDDBVariables("L1", NewL1, False)
                End If
            ElseIf cmd.MatchesRegExp("^unselectall$", True) Then
                Call Me.SetDDBVariables("L1", String.Empty, False)
            ElseIf cmd.MatchesRegExp("^P10$|^P[0-9]$|^L1$|^Parameter$", True) Then          'Set P1 - P10 in dashboard
                Dim ddbP As String = cmd
                If cmd.MatchesRegExp("^Parameter$", True) Then
                    ddbP = dic.GetValueByKey("name", String.Empty)
                    If String.IsNullOrEmpty(ddbP) Then
                        Call SendMsg("Parameter name is not defined. Syntax : lanletec://parameter?id=defValue&name=ABC")
                        Return
                    End If
                End If
                If dic.Count > 1 Then
                    Dim _selected As String = dic.DefaultValue()
                    ' The first key present chooses the picker: lookup (a date or calendar picker,
                    ' or a list), then lookupset, then search, then input. If none is present, the
                    ' default value is used as given.
                    If dic.ContainsKey("lookup") Then
                        If dic("lookup").MatchesRegExp("^Date$|^Calendar$", True) Then
                            SetDateParameter(dic, _selected)
                        Else
                            Lookup_SetNonDateParameter(dic, _selected)
                        End If
                    ElseIf dic.ContainsKey("lookupset") Then
                        Lookupset_SetParameter(dic, _selected)
                    ElseIf dic.ContainsKey("search") Then
                        Search_SetParameter(dic, _selected)
                    ElseIf dic.ContainsKey("input") Then
                        _selected = velvatix.UI.GetUserInputValue.GetStringMatchRegex(dic("input"), String.Empty, SatResourceProxy.ResStr("Enter your parameter"), dic.DefaultValue)
                        _selected = StrUtilities.Nz(_selected, dic.DefaultValue)
                    End If
                    'Setting other dashboard variables
                    For Each p In dic
                        If p.Key.MatchesRegExp("^P10$|^P[0-9]$|^L1$", True) Then
                            Call Me.SetDDBVariables(p.Key, p.Value, True)
                        End If
                    Next

                    Call Me.SetDDBVariables(ddbP, _selected, False)     'Without Lazy mode

                Else
                    Call Me.SetDDBVariables(ddbP, dic.DefaultValue, False)   'Without Lazy mode
                End If
            ElseIf cmd.MatchesRegExp("RunCmd", True) Then
                ' The default value is tried first as a command code. If that fails, it is tried
                ' as a command group offered for selection. Status 1 is reported as closed and
                ' status 2 as suspended, and such a command is not run.
                Dim cmdName As String = dic.DefaultValue.Trim
                Dim _cmd As BO.CMDInfo = Nothing
                If BO.CMDInfoList.ContainsCode(cmdName, _cmd) Then
                    'Run Command through the Command ID directly
                    If _cmd.Status = 1 Then
                        Call Me.SendMsg(SatResourceProxy.ResStr("Selected Command is closed"))
                    ElseIf _cmd.Status = 2 Then
                        Call Me.SendMsg(SatResourceProxy.ResStr("Selected command is suspended"))
                    Else
                        Call RunUserDefinedCommand(_cmd, dic, CType(obj, DataTable), False)
                        If _cmd.RefreshAfterRunning Then
                            RefreshUIPart()
                        End If
                    End If
                Else
                    ' Only commands registered for the dashboard type are offered, taken from the
                    ' group named by cmdName and sorted by id and then sequence.
                    Dim cmds As BO.CMDInfoList = BO.CMDInfoList.GetCMDInfoListByObjType(_DDB.GetType.ToClassSchemaName)
                    Dim selectList As List(Of BO.CMDInfo) = (From _c As BO.CMDInfo In cmds Where _c.CmdGroup = cmdName Order By _c.CmdId, _c.CmdSequence).ToList
                    If selectList.Count > 0 Then
                        Dim cmdID As String = UI.ModalDialog.ValueSelector.SelectID(selectList, SatResourceProxy.ResStr("Please select command"), "", Nothing)
                        If String.IsNullOrEmpty(cmdID) = False Then
                            _cmd = BO.CMDInfoList.GetCMDInfoByID(cmdID)
                            If _cmd.Status = 1 Then
                                Call Me.SendMsg(SatResourceProxy.ResStr("Selected Command is closed"))
                            ElseIf _cmd.Status = 2 Then
                                Call Me.SendMsg(SatResourceProxy.ResStr("Selected command is suspended"))
                            Else
                                Call RunUserDefinedCommand(_cmd, dic, CType(obj, DataTable), False)
                                If _cmd.RefreshAfterRunning Then
                                    RefreshUIPart()
                                End If
                            End If
                        End If
                    Else
                        Call Me.SendMsg("Command {0} not found", cmdName)
                    End If
                End If
            Else
                MyBase.RunURLCommand(cmd, arg, pWindow, obj, Nothing)
            End If
        End Sub

        ''' <summary>
        ''' With range=1 the range picker's result is prefixed with "&lt;&lt;". If no end date was
        ''' chosen, only the start date is kept, without the marker. Otherwise a single date picker
        ''' opens with the link's default value preselected.
        ''' </summary>
        Private Shared Sub SetDateParameter(dic As Dictionary(Of String, String), ByRef selected As String)
            If dic.ContainsKey("range") AndAlso dic("range") = "1" Then
                Dim startDate, endDate As String
                startDate = String.Empty
                endDate = String.Empty
                selected = "<<" & ModalDialog.RangeSelectorDate.SelectValue(startDate, endDate, "")
                If String.IsNullOrEmpty(endDate) Then
                    selected = startDate
                End If
            Else
                selected = ModalDialog.DateSelector.SelectValue(dic.DefaultValue)
            End If
        End Sub

        ''' <summary>
        ''' With range=1 this works like the date range. Otherwise every key starting with "f_"
        ''' becomes a filter with the prefix removed, so "f_region=EU" filters region EU. When
        ''' nothing is chosen, the default value is kept.
        ''' </summary>
        Private Shared Sub Lookup_SetNonDateParameter(dic As Dictionary(Of String, String), ByRef selected As String)
            If dic.ContainsKey("range") AndAlso dic("range") = "1" Then
                Dim startValue, endValue As String
                startValue = String.Empty
                endValue = String.Empty
                selected = "<<" & ModalDialog.RangeSelector.SelectRange(dic("lookup"), startValue, endValue, String.Empty, "")
                If String.IsNullOrEmpty(endValue) Then
                    selected = startValue
                End If
            Else
                Dim filters As New Dictionary(Of String, String)
                For Each p In dic
                    If p.Key.MatchesRegExp("^f_", True) Then
                        filters.Add(Regex.Replace(p.Key, "^f_", String.Empty), p.Value)
                    End If
                Next
                selected = ModalDialog.ValueSelector.SelectValue(dic("lookup"), String.Empty, dic.DefaultValue, filters, "")
                selected = StrUtilities.Nz(selected, dic.DefaultValue)
            End If
        End Sub

        ''' <summary>
        ''' "f_" keys become search criteria. Without criteria the picker opens with no title and no
        ''' preselection; with criteria the current selection is passed in. A multi-item result such
        ''' as "A|B" gets the "&lt;&lt;" marker: "&lt;&lt;A|B".
        ''' </summary>
        Private Shared Sub Lookupset_SetParameter(dic As Dictionary(Of String, String), ByRef selected As String)
            Dim search_criteria As New Dictionary(Of String, String)
            For Each p In dic
                If p.Key.MatchesRegExp("^f_", True) Then
                    search_criteria.Add(Regex.Replace(p.Key, "^f_", String.Empty), p.Value)
                End If
            Next
            If search_criteria.Count = 0 Then
                selected = ModalDialog.MultiValueSelector.SelectValues(dic("lookupset"), "", "", Nothing, "")
            Else
                selected = ModalDialog.MultiValueSelector.SelectValues(dic("lookupset"), SatResourceProxy.ResStr("Select from the list"),
                                        selected, search_criteria, "")
            End If

            If selected.Contains("|") AndAlso Not selected.StartsWith("<<") Then
                selected = "<<" & selected
            End If
        End Sub

        ''' <summary>
        ''' Gets its selection like Lookupset_SetParameter, but first lets the user edit any "f_"
        ''' criteria in a search dialog. The edited criteria are used only if that dialog ends with
        ''' OK.
        ''' </summary>
        Private Shared Sub Search_SetParameter(dic As Dictionary(Of String, String), ByRef selected As String)
            Dim search_criteria As New Dictionary(Of String, String)
            For Each p In dic
                If p.Key.MatchesRegExp("^f_", True) Then
                    search_criteria.Add(Regex.Replace(p.Key, "^f_", String.Empty), p.Value)
                End If
            Next

            If search_criteria.Count > 0 Then
                Using dlg As New SearchDlg(search_criteria)
                    If dlg.ShowDialog = Global.Gizmox.WebGUI.Forms.DialogResult.OK Then
                        search_criteria = dlg.dic
                    End If
                End Using
            End If

            If search_criteria.Count = 0 Then
                selected = ModalDialog.MultiValueSelector.SelectValues(dic("lookupset"), "", "", Nothing, "")
            Else
                selected = ModalDialog.MultiValueSelector.SelectValues(dic("lookupset"), SatResourceProxy.ResStr("Select from the list"),
                                        selected, search_criteria, "")
            End If

            If selected.Contains("|") AndAlso Not selected.StartsWith("<<") Then
                selected = "<<" & selected
            End If
        End Sub

    End Class
End Namespace
