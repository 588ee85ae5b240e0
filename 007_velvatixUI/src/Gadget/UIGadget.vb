' A base web user control for one dashboard gadget: it keeps the gadget's XML settings, copies
' chosen dashboard parameters (P1 to P10 and L1) into its own properties, and acts on header
' commands such as open, settings, close, refresh and delete. SetContent stores the id and
' settings, and RefreshUI applies them: it calls UpdateParameters, which finds the enclosing
' dashboard by walking up the parent chain, and then reads the title, extended description and
' monitoring list. Dialogs opened by RouteCommand answer through DialogClosed, which either loads
' another gadget or calls RouteCommand again with "Delete_Confirmed". LayoutToXML writes the
' current state back into the settings element, and SaveGadgetSettings stores that XML and
' invalidates the gadget info cache.
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.BO.Gadget
Imports velvatix.Helper.Numbers
Imports Gizmox.WebGUI.Forms

Namespace Gadget
Public Class UIGadget
    Inherits Gizmox.WebGUI.Forms.UserControl
    Implements IDialogClosing
    Friend _pageId As String = String.Empty
    ''' <summary>
    ''' Cell that hosts this gadget; the close and delete_confirmed commands call CloseGadget on it
    ''' and skip that step when it is Nothing.
    ''' </summary>
    Friend _cell As Cell

    ''' <summary>
    ''' Key for GadgetInfoList lookups, deletion and saving; it stays "Gadget" until SetContent or
    ''' an "Open" selection in DialogClosed replaces it.
    ''' </summary>
    Protected _gadgetID As String = "Gadget"
    Protected _image As Gizmox.WebGUI.Common.Resources.ResourceHandle = Nothing
    Protected _title As String = String.Empty
    Protected _ext As String = String.Empty

    ''' <summary>
    ''' Rebuilt by UpdateParameters with one entry per flagged parameter, mapping the name ("P1") to
    ''' the value copied from the dashboard.
    ''' </summary>
    Protected _Variables As New Dictionary(Of String, String)
    ''' <summary>
    ''' Names are appended by the parameter setters only when a value really changes;
    ''' UpdateParameters clears the list first, so after a refresh it names the parameters that
    ''' differ from their previous values.
    ''' </summary>
    Public _changedParameters As New List(Of String)

    'list of possible params
    Private _p1 As String = String.Empty
    ''' <summary>
    ''' Backing fields for P1 to P10 and L1; the setters turn Nothing into an empty string, so these
    ''' never hold Nothing.
    ''' </summary>
    Private _p2 As String = String.Empty
    Private _p3 As String = String.Empty
    Private _p4 As String = String.Empty
    Private _p5 As String = String.Empty
    Private _p6 As String = String.Empty
    Private _p7 As String = String.Empty
    Private _p8 As String = String.Empty
    Private _p9 As String = String.Empty
    Private _p10 As String = String.Empty
    Private _l1 As String = String.Empty

    'Xml to params
    Private _chkP1 As Boolean
    ''' <summary>
    ''' Flags read by UpdateParameters from settings elements of the same name; True means the
    ''' parameter is taken from the dashboard.
    ''' </summary>
    Private _chkP2 As Boolean
    Private _chkP3 As Boolean
    Private _chkP4 As Boolean
    Private _chkP5 As Boolean
    Private _chkP6 As Boolean
    Private _chkP7 As Boolean
    Private _chkP8 As Boolean
    Private _chkP9 As Boolean
    Private _chkP10 As Boolean
    Private _chkL1 As Boolean

    ''' <summary>
    ''' Raw delimited list from the MonitoringVariables element, set by RefreshUI and split by
    ''' GetMonitoringVariables.
    ''' </summary>
    Protected _monitoringVariables As String = String.Empty

    ''' <summary>
    ''' Settings element for this gadget; most methods exit early while it is Nothing, and
    ''' LayoutToXML creates it when absent.
    ''' </summary>
    Protected _settings As Xml.Linq.XElement

    ''' <summary>
    ''' Only stores the id as text and keeps the element; nothing is read from it until RefreshUI or
    ''' UpdateParameters runs.
    ''' </summary>
    Friend Sub SetContent(ByVal ID As Integer, ByVal pSettings As Xml.Linq.XElement)
        _gadgetID = ID.ToString
        _settings = pSettings
    End Sub

    ''' <summary>
    ''' Looks the info up again on every access; no copy is kept here.
    ''' </summary>
    Protected ReadOnly Property MyGadgetInfo As velvatix.BO.Gadget.GadgetInfo
        Get
            Return velvatix.BO.Gadget.GadgetInfoList.GetGadgetInfo(_gadgetID)
        End Get
    End Property

    Public Sub New()

        ' This call is required by the Web Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Head.Height = 20
        Me.btnClose.FlatAppearance.BorderColor = System.Drawing.Color.Transparent
    End Sub

    Public ReadOnly Property GadgetID As String
        Get
            Return _gadgetID
        End Get
    End Property

    ''' <summary>
    ''' The header label gets whatever title RefreshUI has set before the control loads.
    ''' </summary>
    Private Sub PGadget_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.GadgetTitle.Text = _title
        Me.Head.BackColor = Drawing.Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Recurses through Parent until a DDBUI is found; returns Nothing when the chain ends without
    ''' one, such as for a gadget not yet placed on a dashboard.
    ''' </summary>
    Private Function GetDashBoard(ByVal ctr As Control) As DDBUI
        If ctr Is Nothing Then Return Nothing

        If TypeOf ctr Is DDBUI Then
            Return CType(ctr, DDBUI)
        End If
        Return GetDashBoard(ctr.Parent)
    End Function

    Public Function MyDashboard() As DDBUI
        Return GetDashBoard(Me)
    End Function

    Public Overridable ReadOnly Property Description() As Object
        Get
            Return _title
        End Get
    End Property

    Public Overridable ReadOnly Property ExtendedDesc() As Object
        Get
            Return _ext
        End Get
    End Property

    Public Overridable ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return _image
        End Get
    End Property

    Public Overridable ReadOnly Property TopRows As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' True only when the gadget's owner equals the current user code, compared case-sensitively by
    ''' String.Equals.
    ''' </summary>
    Protected ReadOnly Property IsEditable As Boolean
        Get
            Return Me.MyGadgetInfo.Owner.Equals(velvatixContext.CurrentUserCode)
        End Get
    End Property

    Protected ReadOnly Property IsLayoutable As Boolean
        Get
            ' Compares the enclosing dashboard's owner with the current user code.
            Return MyDashboard().MyDDB.Owner.Equals(velvatixContext.CurrentUserCode)
        End Get
    End Property

    ''' <summary>
    ''' Appends on every call without checking for duplicates, so a name changed twice between
    ''' clears appears twice.
    ''' </summary>
    Private Sub PropertyHasChanged(ByVal propertyName As String)

        _changedParameters.Add(propertyName)

    End Sub

    Public Property P1() As String
        Get
            Return _p1
        End Get
        Set(ByVal Value As String)
            ' Nothing is stored as an empty string, so assigning Nothing to an empty parameter
            ' records no change; Equals is ordinal, so "abc" to "ABC" counts as a change.
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_p1) Then
                _p1 = Value
                PropertyHasChanged("P1")
            End If
        End Set
    End Property

    Public Property P2() As String
        Get
            Return _p2
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_p2) Then
                _p2 = Value
                PropertyHasChanged("P2")
            End If
        End Set
    End Property

    Public Property P3() As String
        Get
            Return _p3
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_p3) Then
                _p3 = Value
                PropertyHasChanged("P3")
            End If
        End Set
    End Property

    Public Property P4() As String
        Get
            Return _p4
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_p4) Then
                _p4 = Value
                PropertyHasChanged("P4")
            End If
        End Set
    End Property

    Public Property P5() As String
        Get
            Return _p5
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_p5) Then
                _p5 = Value
                PropertyHasChanged("P5")
            End If
        End Set
    End Property

    Public Property P6() As String
        Get
            Return _p6
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_p6) Then
                _p6 = Value
                PropertyHasChanged("P6")
            End If
        End Set
    End Property

    Public Property P7() As String
        Get
            Return _p7
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_p7) Then
                _p7 = Value
                PropertyHasChanged("P7")
            End If
        End Set
    End Property

    Public Property P8() As String
        Get
            Return _p8
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_p8) Then
                _p8 = Value
                PropertyHasChanged("P8")
            End If
        End Set
    End Property

    Public Property P9() As String
        Get
            Return _p9
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_p9) Then
                _p9 = Value
                PropertyHasChanged("P9")
            End If
        End Set
    End Property

    Public Property P10() As String
        Get
            Return _p10
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_p10) Then
                _p10 = Value
                PropertyHasChanged("P10")
            End If
        End Set
    End Property

    Public Property L1() As String
        Get
            Return _l1
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then Value = String.Empty
            If Not Value.Equals(_l1) Then
                _l1 = Value
                PropertyHasChanged("L1")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Copies each flagged parameter from the dashboard into this gadget in two passes: first it
    ''' reads the flags from settings, then it clears the dictionary and change list and copies the
    ''' values.
    ''' </summary>
    Public Overridable Sub UpdateParameters()

        If _settings Is Nothing Then Exit Sub

        'Read settings
        _chkP1 = Nz(_settings...<P1>.Value, False)
        ' The descendant axis takes the first element with that name anywhere under the settings;
        ' False is passed to Nz as the fallback for a missing element.
        _chkP2 = Nz(_settings...<P2>.Value, False)
        _chkP3 = Nz(_settings...<P3>.Value, False)
        _chkP4 = Nz(_settings...<P4>.Value, False)
        _chkP5 = Nz(_settings...<P5>.Value, False)
        _chkP6 = Nz(_settings...<P6>.Value, False)
        _chkP7 = Nz(_settings...<P7>.Value, False)
        _chkP8 = Nz(_settings...<P8>.Value, False)
        _chkP9 = Nz(_settings...<P9>.Value, False)
        _chkP10 = Nz(_settings...<P10>.Value, False)
        _chkL1 = Nz(_settings...<L1>.Value, False)

        'Set parameters
        _Variables.Clear()
        ' Clearing here means the change list after this method only reflects changes made by this
        ' pass.
        _changedParameters.Clear()
        Dim ddb As DDBUI = MyDashboard()
        ' Without a dashboard or its data the flags are still read, but the parameters keep their
        ' old values and _Variables stays empty.
        If Not ddb Is Nothing AndAlso Not ddb.MyDDB Is Nothing Then
            With ddb.MyDDB
                If _chkP1 Then
                    Me.P1 = .P1
                    ' Adds after the setter, so the stored value is already normalised; the Clear
                    ' above keeps Add from meeting a duplicate key.
                    _Variables.Add("P1", Me.P1)
                End If
                If _chkP2 Then
                    Me.P2 = .P2
                    _Variables.Add("P2", Me.P2)
                End If
                If _chkP3 Then
                    Me.P3 = .P3
                    _Variables.Add("P3", Me.P3)
                End If
                If _chkP4 Then
                    Me.P4 = .P4
                    _Variables.Add("P4", Me.P4)
                End If
                If _chkP5 Then
                    Me.P5 = .P5
                    _Variables.Add("P5", Me.P5)
                End If
                If _chkP6 Then
                    Me.P6 = .P6
                    _Variables.Add("P6", Me.P6)
                End If
                If _chkP7 Then
                    Me.P7 = .P7
                    _Variables.Add("P7", Me.P7)
                End If
                If _chkP8 Then
                    Me.P8 = .P8
                    _Variables.Add("P8", Me.P8)
                End If
                If _chkP9 Then
                    Me.P9 = .P9
                    _Variables.Add("P9", Me.P9)
                End If
                If _chkP10 Then
                    Me.P10 = .P10
                    _Variables.Add("P10", Me.P10)
                End If
                If _chkL1 Then
                    Me.L1 = .L1
                    _Variables.Add("L1", Me.L1)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reads the flags straight from the XML instead of the _chk fields, so the result is correct
    ''' even before UpdateParameters has run.
    ''' </summary>
    Public Function GetMonitoringVariables() As List(Of String)

        Dim result As New List(Of String)

        If _settings Is Nothing Then Return result

        'Read settings
        If Nz(_settings...<P1>.Value, False) = True Then result.Add("P1")
        If Nz(_settings...<P2>.Value, False) = True Then result.Add("P2")
        If Nz(_settings...<P3>.Value, False) = True Then result.Add("P3")
        If Nz(_settings...<P4>.Value, False) = True Then result.Add("P4")
        If Nz(_settings...<P5>.Value, False) = True Then result.Add("P5")
        If Nz(_settings...<P6>.Value, False) = True Then result.Add("P6")
        If Nz(_settings...<P7>.Value, False) = True Then result.Add("P7")
        If Nz(_settings...<P8>.Value, False) = True Then result.Add("P8")
        If Nz(_settings...<P9>.Value, False) = True Then result.Add("P9")
        If Nz(_settings...<P10>.Value, False) = True Then result.Add("P10")
        If Nz(_settings...<L1>.Value, False) = True Then result.Add("L1")

        ' Entries are trimmed and empty entries are skipped, so "P1, P2" yields "P1" and "P2".
        For Each kvp As String In _monitoringVariables.Split(","c, ";"c, "|"c)
            Dim name As String = kvp.Trim()
            ' Names already flagged are not added twice, but Contains is case-sensitive, so "p1"
            ' next to a flagged "P1" yields both.
            If name.Length > 0 AndAlso Not result.Contains(name) Then result.Add(name)
        Next

        Return result
    End Function

    ''' <summary>
    ''' Matches the sender by its full type name, and only an OK result leads to any action.
    ''' </summary>
    Protected Overridable Sub DialogClosed(ByVal Sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Implements IDialogClosing.DialogClosed
        Try
            Select Case Sender.GetType().ToString
                Case GetType(ValueSelector).ToString
                    Dim dialog As ValueSelector = DirectCast(Sender, ValueSelector)
                    If dialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        If dialog.Name = "Open" Then

                            Dim selectedValue As String = CType(dialog, ValueSelector).ReturnID

                            If Not String.IsNullOrEmpty(selectedValue) Then
                                ' The id is set before LoadUIGadget so overrides and the RefreshUI
                                ' that follows see the new gadget; RefreshUI keeps the current
                                ' settings and fetches parameters again.
                                _gadgetID = selectedValue
                                LoadUIGadget(selectedValue)
                                RefreshUI()
                            End If
                            Exit Sub
                        End If
                    End If

                Case GetType(ConfirmDialog).ToString
                    Dim dialog As ConfirmDialog = DirectCast(Sender, ConfirmDialog)
                    If dialog.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                        If dialog.Name = "Delete" Then
                            ' Builds "Delete_Confirmed"; RouteCommand lowercases it, so it matches
                            ' the "delete_confirmed" case.
                            RouteCommand(dialog.Name & "_Confirmed")
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' Errors are only logged here, and the user sees nothing.
            TextLogger.Log(ex)
        End Try
    End Sub

    Private Sub HeaderSpecsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The clicked button's Name is the command, and RouteCommand ignores case, so a button
        ' named "Refresh" runs the refresh command.
        Dim command As String = DirectCast(sender, Gizmox.WebGUI.Forms.Button).Name.ToString
        Me.RouteCommand(command)
    End Sub

    Public Overridable Sub RouteCommand(ByVal cmd As String)

        Try

            ' Lowercasing makes commands case-insensitive; an unknown command matches no case and
            ' does nothing.
            Select Case cmd.ToLower
                Case "open"
                    Dim DDBRepo As GadgetInfoList = GadgetInfoList.GetGadgetInfoList
                    Dim gName As String = Me.GetType.ToString
                    ' Offers only gadgets whose type equals this control's full runtime type name;
                    ' the choice comes back through DialogClosed from a dialog named "Open".
                    Dim openGdgList As List(Of GadgetInfo) = DDBRepo.Where(Function(gdg) gName = gdg.GadgetType).ToList

                    ValueSelector.SelectValue(openGdgList, Me, SatResourceProxy.ResStr("Select gadget"), "Open", Nothing, Nothing, "")
                Case "settings"
                    Dim gdg As GadgetInfo = GadgetInfoList.GetGadgetInfo(_gadgetID)
                    ' An empty owner lets anyone continue; otherwise only the owner may open the
                    ' settings.
                    If Not String.IsNullOrEmpty(gdg.Owner) AndAlso gdg.Owner <> velvatixContext.CurrentUserCode Then
                        SendMsg(SatResourceProxy.ResStr("You are not the owner of the {1}-{0}"), gdg.Description, gdg.GadgetType.Leaf)
                        Exit Select
                    End If
                    OpenSettingsDialog()

                Case "close"
                    If _cell Is Nothing Then Exit Select
                    _cell.CloseGadget()
                Case "refresh"
                    RefreshUI()
                Case "delete"
                    Dim gdg As GadgetInfo = GadgetInfoList.GetGadgetInfo(_gadgetID)
                    If Not String.IsNullOrEmpty(gdg.Owner) AndAlso gdg.Owner <> velvatixContext.CurrentUserCode Then
                        SendMsg(SatResourceProxy.ResStr("You are not the owner of the {1}-{0}"), gdg.Description, gdg.GadgetType.Leaf)
                        Exit Select
                    End If
                    ' The answer returns through DialogClosed, which sends "Delete_Confirmed" back
                    ' here.
                    ConfirmDialog.Confirm1("Delete", Nothing, Me, SatResourceProxy.ResStr("Do you want to delete {0}-{1}?"), gdg.GadgetType.Leaf, gdg.Description)
                Case "delete_confirmed"
                    If Not _cell Is Nothing Then
                        _cell.CloseGadget()
                    End If
                    ' The cell is closed before the gadget is deleted, and the delete call's
                    ' result is shown in the message.
                    Dim response As Integer = GadgetInfoList.DeleteGadget(_gadgetID)
                    SendMsg(SatResourceProxy.ResStr("Result_DeleteRange"), response)

            End Select
        Catch ex As Exception
            ' An error goes both to the dashboard's status line, when there is one, and to an
            ' error dialog.
            If Not MyDashboard() Is Nothing Then MyDashboard.SendMsg(ex)
            ConfirmDialog.ShowError(ex)
        End Try
        ' Runs after both success and a handled error, so the cursor is always reset.
        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Applies settings to the header and, by default, pulls the latest dashboard parameters;
    ''' errors are logged rather than raised.
    ''' </summary>
    Public Overridable Sub RefreshUI(Optional ByVal NewSettings As Xml.Linq.XElement = Nothing, Optional ByVal GetLatestParameters As Boolean = True)

        Try

            ' New settings replace the stored element for good, so later saves write them.
            If Not NewSettings Is Nothing Then _settings = NewSettings
            If _settings Is Nothing Then Exit Sub

            ' With GetLatestParameters False, the parameter values and the change list stay as
            ' they were.
            If GetLatestParameters = True Then UpdateParameters()

            'Read settings
            _title = Nz(_settings.@header, GadgetID)
            _ext = Nz(_settings.@extDesc, String.Empty)
            _monitoringVariables = Nz(_settings...<MonitoringVariables>.Value, String.Empty)

            GPanel.Text = _title

        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    Public Overridable Sub OpenSettingsDialog()
        ' The base class only logs; a gadget type with settings overrides this.
        TextLogger.Log("Not implemented OpenSettingsDialog for {0}", Me.GadgetTitle)
        TextLogger.Flush()
    End Sub

    ''' <summary>
    ''' Empty hook that the "Open" selection calls with the chosen id before refreshing.
    ''' </summary>
    Public Overridable Sub LoadUIGadget(ByVal GadgetId As String)

    End Sub

    ''' <summary>
    ''' Goes to the dashboard's status line when there is a dashboard, otherwise to a dialog.
    ''' </summary>
    Protected Sub SendMsg(ByVal Msg As String)
        If Not MyDashboard() Is Nothing Then
            MyDashboard.SendMsg(Msg)
        Else
            ConfirmDialog.Confirm(Msg)
        End If
    End Sub

    Protected Sub SendMsg(ByVal format As String, ByVal ParamArray params() As Object)
        ' String.Format fills the placeholders in order, so "{1}-{0}" with a description and a
        ' type name shows the type first.
        Me.SendMsg(String.Format(format, params))
    End Sub

    Protected Sub SendMsg(ByVal ex As Exception)
        ' Same routing as the text overload: the dashboard when present, otherwise an error
        ' dialog.
        If Not MyDashboard() Is Nothing Then
            MyDashboard.SendMsg(ex)
        Else
            ConfirmDialog.ShowError(ex)
        End If
    End Sub

    ''' <summary>Tells the dashboard's status line that the gadget is loading (nothing outside a dashboard).</summary>
    Protected Sub SetLoadingMessage(ByVal message As String)
        If MyDashboard() IsNot Nothing Then MyDashboard.SendMsg(message)
    End Sub

    ''' <summary>
    ''' The base returns an empty string, so the icon element is written empty.
    ''' </summary>
    Public Function ImageData() As String
        Return String.Empty
    End Function

    ''' <summary>
    ''' Builds the settings element when none exists, with id, type, header, extDesc and an icon
    ''' child, but no MonitoringVariables child; otherwise it updates the existing element in place.
    ''' </summary>
    Friend Overridable Function LayoutToXML() As Xml.Linq.XElement

        If _settings Is Nothing Then
            _settings = <Gadget id=<%= Me.GadgetID %> gadgetType=<%= Me.GetType.ToString %> header=<%= _title %> extDesc=<%= _ext %>>
                            <icon><%= ImageData() %></icon>
                        </Gadget>
        Else
            _settings.SetAttributeValue("header", _title)
            _settings.SetAttributeValue("extDesc", _ext)
            ' SetElementValue adds a missing child element, so older settings gain icon and
            ' MonitoringVariables on first save.
            _settings.SetElementValue("icon", ImageData)
            _settings.SetElementValue("MonitoringVariables", _monitoringVariables)
        End If

        ' Returns the stored instance itself, so a caller that changes it also changes this
        ' gadget's settings.
        Return _settings
    End Function

    Public Sub SaveGadgetSettings()
        ' Stores the XML under the "GAD" repository keyed by gadget id for the current user, then
        ' invalidates the GadgetInfoList cache so its lookups reload.
        Dim rp As New BO.RFMSCRepository("GAD")
        rp.SaveToRepositoryWithLookup(_gadgetID, Me.LayoutToXML.ToString, False, velvatixContext.CurrentUserCode)

        BO.Gadget.GadgetInfoList.InvalidateCache()
    End Sub

    ''' <summary>
    ''' Empty hook that gadget types may override.
    ''' </summary>
    Public Overridable Sub SetScrollableDiv()
    End Sub


End Class
End Namespace
