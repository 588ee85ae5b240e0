' UIPart is a base user control for screen parts run inside an IPartHost, and GetIdValue is its
' identity: equality, hashing, ToString, help topics, titles, icons and translation resource IDs
' all come from it. Commands from the header buttons, the keyboard and LaunchPartCommand all go
' into RouteCommand, which either closes the part or forwards the command to the host through
' SendCmd. When no host has been wired, the SendCmd, Dialog and PopUp methods take the current
' main form as the host. Messages, alerts and results are dropped when no host is present. On load
' it decorates the header and localizes the part, and double-clicking a label opens a translation
' dialog whose closing is handled by DialogClosed.
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.UsrMan

''' <summary>
''' Abstract of all UI Control
''' </summary>
''' <remarks></remarks>
Public Class UIPart
    Inherits UserControl
    Implements IDialogClosing

    ''' <summary>
    ''' InitializeComponent has to run first so that Part exists before the new button strip is
    ''' installed as its header; the Load handler and MakeUpHeaders later configure this same
    ''' SpecButtons instance.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me._specButtons = New SpecButtons With {.Name = "Navi"}
        Part.Header = _specButtons
    End Sub

#Region "GUI"
    Public _dic As System.Collections.Generic.Dictionary(Of String, String)
#End Region 'UI

#Region " Security "

    ''' <summary>
    ''' The host receives commands, messages and close requests. WireUpTo sets it, UnWire clears it,
    ''' and the SendCmd, Dialog and PopUp methods fill it from the current main form when it is
    ''' Nothing.
    ''' </summary>
    Private _host As IPartHost

    ''' <summary>
    ''' This is the base key for permission checks; LaunchPartCommand appends the command to it, so
    ''' the key "Order" with the command "Print" is checked as "Order.Print".
    ''' </summary>
    Private _securityKey As String = String.Empty

    ''' <summary>
    ''' UIPart狀態, 設定/修改時可以讀取
    ''' </summary>
    ''' <remarks></remarks>
    Protected _uiStage As PartStages = PartStages.Ready

    ''' <summary>
    ''' The base identity is the constant "UIPart", so every part that does not override this shares
    ''' the same title, help prefix, resource lookups and equality identity.
    ''' </summary>
    Public Overridable Function GetIdValue() As Object
        Return "UIPart"
    End Function

    ''' <summary>
    ''' At design time the check is skipped so that the designer can render the part; at run time
    ''' the decision is left to Permission with the current SecurityKey.
    ''' </summary>
    Public Overridable Function isPermited() As Boolean
        If Not DesignMode Then
            Return Permission.isPermited(SecurityKey)
        Else
            Return True
        End If
    End Function

    Public Overridable ReadOnly Property SystemCalledOnly() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable Property SecurityKey() As String
        Get
            Return _securityKey
        End Get
        Set(ByVal value As String)
            _securityKey = value
        End Set
    End Property

    ''' <summary>
    ''' At run time two parts are equal when they have the exact same runtime type and equal id
    ''' values, even if they are different control instances. A part whose id is Nothing is unequal
    ''' to everything, including itself. At design time, reference equality is used.
    ''' </summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If DesignMode Then
            Return MyBase.Equals(obj)
        Else
            Dim id As Object = GetIdValue()
            If obj IsNot Nothing AndAlso Me.GetType.Equals(obj.GetType) AndAlso id IsNot Nothing Then
                Return CType(obj, UIPart).GetIdValue.Equals(id)
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' The hash follows the id value so that parts that are equal by Equals hash alike; a Nothing
    ''' id falls back to the reference-based hash.
    ''' </summary>
    Public Overrides Function GetHashCode() As Integer
        Dim id As Object = GetIdValue()
        If id IsNot Nothing Then
            Return id.GetHashCode
        Else
            Return MyBase.GetHashCode
        End If
    End Function

    Public Overrides Function ToString() As String
        Dim id As Object = GetIdValue()
        If id IsNot Nothing Then
            Return id.ToString
        Else
            Return MyBase.ToString
        End If
    End Function

#End Region ' Security

#Region " 浮動的標題 "
    ''' <summary>
    ''' WithEvents lets the Handles clause on _specButtons_SpecButtonCommand receive the strip's
    ''' button commands.
    ''' </summary>
    Protected WithEvents _specButtons As SpecButtons
#End Region ' 浮動的標題

#Region " 命令字串 Properties "
    Protected _args As velvatixCmdArgs
#End Region ' 命令字串 Properties

#Region " Keyboard "

    ''' <summary>
    ''' Only the lowercase keys match. 'p' sends Help with the topic "&lt;id&gt;.&lt;name&gt;": the
    ''' name is the current grid column's name, or the grid's own name if that is empty, or for
    ''' other controls the control's name, or its parent's name when its own is empty. For example,
    ''' a part with id "Order" and a focused grid cell in column "Qty" gives "Order.Qty". With no
    ''' active control the topic ends in a bare dot. 'v' routes "Complete", and Escape resets the
    ''' UI.
    ''' </summary>
    Public Overridable Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case "p"c
                Dim tName As String = String.Empty
                If Me.ActiveControl IsNot Nothing Then
                    Dim tCtrl As Control = Me.ActiveControl
                    If TypeOf tCtrl Is DataGridView Then
                        Dim tGrid As DataGridView = CType(tCtrl, DataGridView)
                        If tGrid.CurrentCell IsNot Nothing AndAlso Not String.IsNullOrEmpty(tGrid.Columns(tGrid.CurrentCell.ColumnIndex).Name) Then
                            tName = tGrid.Columns(tGrid.CurrentCell.ColumnIndex).Name
                        Else
                            tName = tGrid.Name
                        End If
                    Else
                        If String.IsNullOrEmpty(tCtrl.Name) Then
                            If tCtrl.Parent IsNot Nothing Then tName = tCtrl.Parent.Name
                        Else
                            tName = tCtrl.Name
                        End If
                    End If
                End If
                SendCmd("Help", String.Format("{0}.{1}", GetIdValue(), tName))
            Case "v"c
                RouteCommand("Complete")
            Case ChrW(27)
                UIReset()
        End Select
    End Sub

#End Region ' Keyboard

#Region " Proxy Methods "

    ''' <summary>
    ''' The event carries the id text.
    ''' </summary>
    Public Event CloseMe(ByVal myId As String)

    ''' <summary>
    ''' 關閉此零件
    ''' </summary>
    ''' <remarks></remarks>
    Public Overridable Sub Close()
        ' The event is raised before the host is told, so listeners are notified even when no host
        ' is wired.
        RaiseEvent CloseMe(Me.GetIdValue().ToString)
        If Not _host Is Nothing Then _host.PartClose(Me)
    End Sub


#End Region ' Proxy Methods

#Region " UI Event Handlers "

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        RouteCommand("Exit")
    End Sub

    Protected Overridable Function ShowSpecButtons() As Boolean
        Return True
    End Function

#Region " 特殊按鈕 cmd routing when received "

    Private Sub _specButtons_SpecButtonCommand(ByVal cmd As String) Handles _specButtons.SpecButtonCommand
        RouteCommand(cmd)
    End Sub

    ''' <summary>
    ''' This is the central dispatch: "Exit" and "Close" close the part, "cmnSaveLayout" is
    ''' swallowed, and anything else goes to the host with no ID. Overrides can intercept commands
    ''' and call the base for the rest.
    ''' </summary>
    Protected Overridable Sub RouteCommand(ByVal cmd As String)
        Select Case cmd
            Case "cmnSaveLayout"
                ' 存檔 但 "存檔" 不特別處理
            Case "Exit", "Close"
                Close()
            Case Else
                SendCmd(cmd)
        End Select

    End Sub
#End Region ' 特殊按鈕 cmd routing when received

#End Region  ' UI Event Handlers

#Region "UI Commands"

    ''' <summary>
    ''' Empty or Nothing commands are ignored. Each command is checked as
    ''' "&lt;SecurityKey&gt;.&lt;cmd&gt;"; a denied command shows a localized message, with the
    ''' command and key as the format arguments, instead of being routed.
    ''' </summary>
    Public Sub LaunchPartCommand(ByVal pCmd As String)

        If String.IsNullOrEmpty(pCmd) Then Return
        If Permission.isPermited(String.Format("{0}.{1}", SecurityKey, pCmd)) Then
            RouteCommand(pCmd)
        Else
            SendMsg(SatResourceProxy.ResStr("Can not perform '{0}' on type {1}"), pCmd, SecurityKey)
        End If

    End Sub

    ''' <summary>
    ''' wrapper for host's DisplayMsg
    ''' </summary>
    ''' <param name="txt"></param>
    ''' <remarks></remarks>
    Public Sub SendMsg(ByVal txt As String)
        ' Unlike SendCmd, there is no fallback to the main form here, so messages sent before any
        ' host is known are lost.
        If _host IsNot Nothing Then
            _host.DisplayMsg(txt)
        End If
    End Sub

    ''' <summary>
    ''' wrapper for host's DisplayException
    ''' </summary>
    ''' <param name="ex"></param>
    ''' <remarks></remarks>
    Public Sub SendMsg(ByVal ex As Exception)
        If _host IsNot Nothing Then
            _host.DisplayException(ex)
        End If
    End Sub
    ''' <summary>
    ''' wrapper for host's DisplayMsg.
    ''' </summary>
    ''' <param name="format"></param>
    ''' <param name="params"></param>
    ''' <remarks></remarks>
    Public Sub SendMsg(ByVal format As String, ByVal ParamArray params() As Object)
        ' The text is used as a String.Format pattern, so any literal braces in it must be
        ' doubled.
        SendMsg(String.Format(format, params))
    End Sub
    Public Sub WaitMsg(ByVal txt As String)
        SendMsg(txt)
    End Sub


    ''' <summary>
    ''' wrapper for host's LaunchCmd
    ''' </summary>
    ''' <param name="CmdShortCut"></param>
    ''' <remarks></remarks>
    Public Sub SendCmd(ByVal CmdShortCut As String)
        ' The main form is stored as the host, so later calls such as SendMsg, Alert and MyHost
        ' reuse it.
        If _host Is Nothing Then _host = Gizmox.WebGUI.Forms.VWGContext.Current.MainForm
        If _host IsNot Nothing Then
            _host.LaunchCmd(CmdShortCut, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Launches a part.
    ''' </summary>
    ''' <param name="CmdShortCut"></param>
    ''' <param name="ID"></param>
    ''' <remarks></remarks>
    Public Sub SendCmd(ByVal CmdShortCut As String, ByVal ID As String)
        If _host Is Nothing Then _host = Gizmox.WebGUI.Forms.VWGContext.Current.MainForm
        If _host IsNot Nothing Then
            ' The arguments carry both the shortcut and the ID text.
            _host.LaunchCmd(CmdShortCut, New velvatixCmdArgs(CmdShortCut, ID))
        End If
    End Sub
    ''' <summary>
    ''' An integer ID is sent as its text, so 42 becomes "42".
    ''' </summary>
    Public Sub SendCmd(ByVal CmdShortCut As String, ByVal ID As Integer)
        SendCmd(CmdShortCut, ID.ToString)
    End Sub
    ''' <summary>
    ''' Overload resolution sends String and Integer IDs to their own overloads; any other object
    ''' arrives here and is carried in the arguments as the business object.
    ''' </summary>
    Public Sub SendCmd(ByVal CmdShortCut As String, ByVal BO As Object)

        If _host Is Nothing Then _host = Gizmox.WebGUI.Forms.VWGContext.Current.MainForm

        If _host IsNot Nothing Then
            _host.LaunchCmd(CmdShortCut, New velvatixCmdArgs(CmdShortCut, BO))
        End If
    End Sub

    ''' <summary>
    ''' Dialog and PopUp differ only in the _window value they set ("2" here, "1" in PopUp). The
    ''' optional handler is passed to the host so the caller can react when the launched form
    ''' closes.
    ''' </summary>
    Protected Sub Dialog(ByVal CmdShortCut As String, ByVal BO As Object, Optional ByVal FormClosingHandler As Form.FormClosingEventHandler = Nothing)
        If _host Is Nothing Then _host = Gizmox.WebGUI.Forms.VWGContext.Current.MainForm

        If _host IsNot Nothing Then
            _host.LaunchCmd(CmdShortCut, New velvatixCmdArgs(CmdShortCut, BO) With {._window = CStr(2)}, FormClosingHandler)
        End If
    End Sub
    Protected Sub PopUp(ByVal CmdShortCut As String, ByVal BO As Object, Optional ByVal FormClosingHandler As Form.FormClosingEventHandler = Nothing)
        If _host Is Nothing Then _host = Gizmox.WebGUI.Forms.VWGContext.Current.MainForm

        If _host IsNot Nothing Then
            _host.LaunchCmd(CmdShortCut, New velvatixCmdArgs(CmdShortCut, BO) With {._window = CStr(1)}, FormClosingHandler)
        End If
    End Sub

    ''' <summary>
    ''' The shortcut is read from cmdArg, so cmdArg must not be Nothing.
    ''' </summary>
    Public Sub SendCmd(ByVal cmdArg As velvatixCmdArgs, Optional ByVal FormClosingHandler As Gizmox.WebGUI.Forms.Form.FormClosingEventHandler = Nothing)
        If _host Is Nothing Then _host = Gizmox.WebGUI.Forms.VWGContext.Current.MainForm
        If _host IsNot Nothing Then
            _host.LaunchCmd(cmdArg.ShortCut, cmdArg, FormClosingHandler)
        End If
    End Sub
    Protected Function MyHost() As IPartHost
        Return _host
    End Function

    ''' <summary>
    ''' Its signature matches FormClosingEventHandler, so it can be passed to Dialog or PopUp to
    ''' refresh the part after the launched form closes.
    ''' </summary>
    Protected Overridable Sub RefreshUICallBack(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        RefreshUIPart()
    End Sub

    ''' <summary>
    ''' The method acts only on a TranslationDialog closed with OK whose label text differs from the
    ''' edited text. In that case the label is updated at once, and then TranslateText is called
    ''' with the resource ID and the new text. Exceptions are logged rather than rethrown because
    ''' this runs inside a form-closing event.
    ''' </summary>
    Public Overridable Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs) Implements IDialogClosing.DialogClosed
        Try
            If Not Sender Is Nothing AndAlso TypeOf Sender Is PS.TranslationDialog Then
                Dim _dialog As PS.TranslationDialog = CType(Sender, PS.TranslationDialog)
                If _dialog.DialogResult = DialogResult.OK Then
                    If Not _dialog._lb Is Nothing AndAlso _dialog.TransTextBox.Text <> _dialog._lb.Text Then
                        _dialog._lb.Text = _dialog.TransTextBox.Text
                        TranslateText(_dialog.OrgTextBox.Text, _dialog.TransTextBox.Text)
                    End If
                End If
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passing Nothing keeps the current host; UnWire is the way to clear it.
    ''' </summary>
    Public Sub WireUpTo(ByVal host As IPartHost)
        If host Is Nothing Then
        Else
            _host = host
        End If
    End Sub

    Public Sub UnWire()
        _host = Nothing
    End Sub
    Public Overridable Sub RefreshUIPart()
        UIReset()
    End Sub

    ''' <summary>
    ''' clear up things this class modify
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub UIReset()
        '清空零件的內容, 按照狀態force to ready
        _uiStage = PartStages.Ready
    End Sub
#End Region ' UI Commands

    ''' <summary>
    ''' ShowSpecButtons must be applied before Decorate builds the strip. Localization runs before
    ''' the extended description and tooltips are set. The header is hidden when the containing
    ''' form's full type name matches "PartHost" anywhere in it.
    ''' </summary>
    Private Sub UIPart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If DesignMode Then Return
        _specButtons._displayNav = ShowSpecButtons()
        _specButtons.Decorate()
        KeyFilter = CType(&H20001020, Gizmox.WebGUI.Forms.KeyFilter)
        For Each t As Label In Part.MyTitles
            t.Font = New Font("Tahoma", 12, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
        Next
        Localization.Localize(Me)
        _specButtons.ExtendedDesc.Text = ExtendedDescriptn
        _specButtons.SetToolTips()
        If Not Form Is Nothing AndAlso Form.GetType.ToString.MatchesRegExp("PartHost") Then
            Part.Header.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' MyHost must already be set (for example by WireUpTo or an earlier SendCmd), or GetModality
    ''' is called on Nothing. Only the main modality gets a title and an icon. Header buttons are
    ''' left-aligned with the image before the text.
    ''' </summary>
    Public Overridable Sub MakeUpHeaders()
        If DesignMode Then Return
        If MyHost.GetModality = ModalityMode.Main Then
            Part.Text = PartTitle
            ' The icon is left off for browsers whose name matches this pattern.
            If Not VWGContext.Current.HttpContext.Request.Browser.Browser.MatchesRegExp("Safari") Then
                Part.Icon = Image
            Else
                Part.Icon = Nothing
            End If
        Else
            Part.Text = String.Empty
            Part.Icon = Nothing
        End If

        For Each item In _specButtons.Controls
            If TypeOf item Is Button Then
                item.ImageAlign = ContentAlignment.MiddleLeft
                item.TextAlign = ContentAlignment.MiddleLeft
                item.TextImageRelation = TextImageRelation.ImageBeforeText

            End If
        Next

    End Sub

    ''' <summary>
    ''' 標題
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable ReadOnly Property PartTitle() As String
        Get
            If DesignMode Then Return "PartTitle"
            ' The title is an underscore followed by the localized id; for example, the id "Order"
            ' gives "_" plus ResStr("Order").
            Return "_" & SatResourceProxy.ResStr(Me.GetIdValue.ToString)
        End Get
    End Property
    ''' <summary>
    ''' The base returns an empty text; the Load handler copies this value into the header's
    ''' ExtendedDesc.
    ''' </summary>
    Public Overridable ReadOnly Property ExtendedDescriptn() As String
        Get
            If DesignMode Then Return "ExtendedDescriptn"
            Return String.Empty
        End Get
    End Property
    Public Overridable ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            If DesignMode Then Return Nothing
            ' The icon comes from velvatixRes first, then from a SatResourceProxy bitmap wrapped
            ' as a resource handle. The result is Nothing when neither source has one.
            Dim tImage = velvatixRes.ResImg(Me.GetIdValue.ToString)
            If tImage Is Nothing Then
                Dim tBmp As System.Drawing.Image = SatResourceProxy.ResImg(Me.GetIdValue.ToString())
                If tBmp IsNot Nothing Then Return DynamicImage.GetResourceHandlerOf(tBmp)
            End If
            Return tImage
        End Get
    End Property


#Region " 雙按twain"
    ''' <summary>
    ''' This flag makes wiring and unwiring happen once each, so repeated calls do not stack
    ''' double-click handlers that would open several dialogs.
    ''' </summary>
    Dim _wiredLocalizator As Boolean
    Public Sub WireLabelLocalizator()
        If _wiredLocalizator = False Then
            Dim myLabels = MyKryptonLabels(Me)
            For Each lbl In myLabels
                AddHandler lbl.DoubleClick, AddressOf Label_MouseDoubleClick
            Next
            _wiredLocalizator = True
        End If
    End Sub

    Public Sub UnWireLabelLocalizator()
        If _wiredLocalizator Then
            Dim myLabels = MyKryptonLabels(Me)
            For Each lbl In myLabels
                ' RemoveHandler with the same method address matches the delegate added in
                ' WireLabelLocalizator.
                RemoveHandler lbl.DoubleClick, AddressOf Label_MouseDoubleClick
            Next
            _wiredLocalizator = False
        End If
    End Sub

    ''' <summary>
    ''' The resource ID is the part id plus the label name with common prefixes and
    ''' Label/KryptonLabel suffixes removed, ignoring case. For example, "lbCustomer" in part
    ''' "Order" becomes "Order.Customer", and "CustomerLabel2" also becomes "Order.Customer". The
    ''' dialog is shown modeless, and its result is applied later by DialogClosed.
    ''' </summary>
    Private Sub Label_MouseDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim labelSender As Label = CType(sender, Label)
        Dim ResourceID As String
        Dim tempOriginal As String = labelSender.Text
        Dim ID As String = Regex.Replace(labelSender.Name, "^btn|^cmn|^txt|^bts|^lb|^lab|^mnu|^mn|^tab|^img|^nav|Label[0-9]*$|KryptonLabel[0-9]*$", "", RegexOptions.IgnoreCase).Trim
        ResourceID = String.Format("{0}.{1}", GetIdValue.ToString, ID)
        Dim _dialog As New PS.TranslationDialog
        _dialog._lb = labelSender
        _dialog.OrgTextBox.Text = ResourceID
        _dialog.TransTextBox.Text = tempOriginal
        AddHandler _dialog.FormClosing, AddressOf DialogClosed
        _dialog.Show()
    End Sub

    ''' <summary>
    ''' Subclasses override this to store the translation; the base only logs and returns the
    ''' default False.
    ''' </summary>
    Protected Overridable Function TranslateText(ByVal original As String, ByRef translated As String) As Boolean
        TextLogger.Log("not implement TranslateText at form {0}", GetIdValue.ToString)
    End Function


    Friend Function MyKryptonLabels(pControl As Control) As List(Of Label)
        Dim tResult As New List(Of Label)
        Scan(pControl, tResult)
        Return tResult
    End Function

    ''' <summary>
    ''' The scan is depth-first. It stops at labels, which are collected, and at text boxes, list
    ''' boxes, grids, check boxes, combo boxes, buttons and radio buttons, without looking inside
    ''' any of them.
    ''' </summary>
    Private Sub Scan(ByVal ctr As Control, ByRef list As List(Of Label))
        If ctr Is Nothing Then Return
        If TypeOf ctr Is Label Then
            list.Add(ctr) : Return
        End If
        If TypeOf ctr Is TextBox OrElse TypeOf ctr Is ListBox OrElse TypeOf ctr Is DataGridView Then Return
        If TypeOf ctr Is CheckBox OrElse TypeOf ctr Is ComboBox OrElse TypeOf ctr Is Button OrElse TypeOf ctr Is RadioButton Then Return
        If Not ctr.Controls Is Nothing Then
            For Each subCtr As Control In ctr.Controls
                Scan(subCtr, list)
            Next
        End If
    End Sub
#End Region


    ''' <summary>
    ''' These are status icons cached per instance and loaded on first request.
    ''' </summary>
    Protected img1 As Gizmox.WebGUI.Common.Resources.ResourceHandle = Nothing
    Protected img2 As Gizmox.WebGUI.Common.Resources.ResourceHandle = Nothing
    Protected img3 As Gizmox.WebGUI.Common.Resources.ResourceHandle = Nothing
    Protected img4 As Gizmox.WebGUI.Common.Resources.ResourceHandle = Nothing
    Protected img5 As Gizmox.WebGUI.Common.Resources.ResourceHandle = Nothing
    ''' <summary>
    ''' Matching is case-sensitive. For example, "Approved" and "Green" both give the green icon.
    ''' Unknown or Nothing statuses fall back to the white icon and share the img5 cache with
    ''' "White".
    ''' </summary>
    Protected Overridable Function GetImage_ByStatus(ByVal pStatus As String) As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Select Case pStatus
            Case "Sent", "Blue"
                If img1 Is Nothing Then img1 = velvatixRes.ResImg("miniBlue.gif")
                Return img1
            Case "Approved", "Green"
                If img2 Is Nothing Then img2 = velvatixRes.ResImg("miniGreen.gif")
                Return img2
            Case "Reject", "Red"
                If img3 Is Nothing Then img3 = velvatixRes.ResImg("miniRed.gif")
                Return img3
            Case "Yellow"
                If img4 Is Nothing Then img4 = velvatixRes.ResImg("miniYellow.gif")
                Return img4
            Case "White"
                If img5 Is Nothing Then img5 = velvatixRes.ResImg("miniWhite.gif")
                Return img5
            Case Else
                If img5 Is Nothing Then img5 = velvatixRes.ResImg("miniWhite.gif")
                Return img5
        End Select
    End Function

    ''' <summary>
    ''' Like SetResult below, this only forwards when a host is already wired and does not fall back
    ''' to the main form.
    ''' </summary>
    Public Sub Alert(ByVal Args As velvatixCmdArgs)
        If _host IsNot Nothing Then
            _host.Alert(Args)
        End If
    End Sub


    Protected Sub SetResult(theResult As Gizmox.WebGUI.Forms.DialogResult, data As Object)
        If _host IsNot Nothing Then
            _host.SetResult(theResult, data)
        End If
    End Sub

End Class 'UIPart
