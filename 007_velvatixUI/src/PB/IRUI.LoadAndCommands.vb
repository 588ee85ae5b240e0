' Drives the item record screen: it loads one item business object, binds it to the form and shows
' the item's component tree, and routes screen commands to the base part's load, create, copy,
' delete and save flow. The item object lives in the base class's _obj field through _IR, and
' every path that replaces it calls BindBO afterwards, so the bindings and the tree follow the new
' object. Create can go through a template picker whose answer comes back in DialogClosed. Account
' and base-price captions come from configurable labels.
Imports velvatix.Helper

Namespace PB
Partial Public Class IRUI
    Inherits UI.UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return Helper.SatResourceProxy.ResStr("Item Records")
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("IR")
        End Get
    End Property

    ''' <summary>
    ''' Typed view over the base class's shared _obj field, so any assignment here changes the
    ''' object the base part's commands work on.
    ''' </summary>
    Private Property _IR() As BO.PB.IR
        Get
            Return _obj
        End Get
        Set(ByVal value As BO.PB.IR)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Opens on the item the arguments name (its code), else on a blank one; the key entered
    ''' picks the record.
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _IR = BO.PB.IR.GetBO(args.ID)
        Else
            _IR = BO.PB.IR.BlankIR()
        End If
    End Sub

#Region " Form Events "
    ''' <summary>
    ''' BindBO runs before UIReset so the controls are already bound when the stage resets, and the
    ''' label cache is invalidated just before the account and base-price captions are read from it.
    ''' </summary>
    Private Sub IRUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BindBO()
        UIReset()
        SetTextBoxLen()
        BO.PO.LBLInfo.InvalidateCache()
        DecorateAccounts()
        DecorateCosts()
        velvatix.UI.TabControlExtension.SetNavBehaviours(IRNavigator)
        IRNavigator.SelectedItem = navGENERAL
    End Sub
    ''' <summary>
    ''' The eight account captions are read from labels keyed AccntCode1 to AccntCode8.
    ''' </summary>
    Private Sub DecorateAccounts()
        GliAccount1.Text = BO.PO.LBLInfo.GetLabel("AccntCode1")
        GliAccount2.Text = BO.PO.LBLInfo.GetLabel("AccntCode2")
        GliAccount3.Text = BO.PO.LBLInfo.GetLabel("AccntCode3")
        GliAccount4.Text = BO.PO.LBLInfo.GetLabel("AccntCode4")
        GliAccount5.Text = BO.PO.LBLInfo.GetLabel("AccntCode5")
        GliAccount6.Text = BO.PO.LBLInfo.GetLabel("AccntCode6")
        GliAccount7.Text = BO.PO.LBLInfo.GetLabel("AccntCode7")
        GliAccount8.Text = BO.PO.LBLInfo.GetLabel("AccntCode8")
    End Sub
    Private Sub DecorateCosts()
        BASEPRICE1.Text = BO.PO.LBLInfo.GetLabel("BasePrice1")
        BASEPRICE2.Text = BO.PO.LBLInfo.GetLabel("BasePrice2")
        BASEPRICE3.Text = BO.PO.LBLInfo.GetLabel("BasePrice3")
        BASEPRICE4.Text = BO.PO.LBLInfo.GetLabel("BasePrice4")
    End Sub

    ''' <summary>
    ''' If the length table is null or has no "IR.Descriptn" entry, the description box keeps its
    ''' designer MaxLength.
    ''' </summary>
    Private Sub SetTextBoxLen()
        Dim dic As Dictionary(Of String, Integer) = BO.LenDefinitions.GetDic
        If dic Is Nothing Then
            Exit Sub
        End If
        If dic.ContainsKey("IR.Descriptn") Then DescriptnTextBox.MaxLength = dic("IR.Descriptn")
    End Sub
#End Region

#Region " Common UI Command "
    ''' <summary>
    ''' The wizard tag holds the pending behaviour name. In DataAccept state Complete runs only when
    ''' SaveIR returns True. Otherwise the step is executed, and Create, Delete and Copy also
    ''' invalidate the item info list cache, because each of them changes the set of item codes.
    ''' </summary>
    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim behaviour As Object = WP.Tag
        If _state = State.DataAccept Then
            If SaveIR() Then Complete(CStr(behaviour))
        Else
            Execute(CStr(behaviour))
            If behaviour = "Create" OrElse behaviour = "Delete" OrElse behaviour = "Copy" Then
                BO.PB.IRInfoList.InvalidateCache()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any exception thrown while routing a command is reported through SendMsg and does not reach
    ''' the caller.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "PageDown"
                    TabControlExtension.SelectNextPage(IRNavigator, True)
                Case "PageUp"
                    TabControlExtension.SelectPreviousPage(IRNavigator, True)
                Case "Create"
                    ' When there are no templates, Create goes straight to the base class.
                    ' Otherwise a selector named "Create.FromTemplate" opens, and DialogClosed
                    ' handles the value the user picks.
                    If BO.PB.IRTInfoList.GetIRTInfoList.Count = 0 Then
                        MyBase.RouteCommand(cmd)
                    Else
                        ValueSelector.SelectValue(GetType(BO.PB.IRT).ToString.Leaf, _
                                                  Me, _
                                                  Helper.SatResourceProxy.ResStr("Select template for the new Item Code"), _
                                                  "Create.FromTemplate")
                    End If
                Case "IQ"
                    ' The existence check uses the typed key, but the command sends the bound
                    ' object's ItemCode.
                    If BOExists() Then SendCmd("IQ", _IR.ItemCode)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

#Region " UI Operation "
    Protected Overrides Function BOExists() As Boolean
        ' Checks the trimmed key text box rather than the bound object, so the result follows what
        ' the user typed.
        Return BO.PB.IR.Exists(ItemCodeTextBox.Text.Trim)
    End Function

    ''' <summary>
    ''' The clone takes the trimmed code from the key box. The form is then rebound to the clone and
    ''' put into amend mode.
    ''' </summary>
    Protected Overrides Sub Copy()
        Try
            Dim ir As BO.PB.IR = _IR.CloneIR(ItemCodeTextBox.Text.Trim)
            _IR = ir
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' ret is set before BindBO, so an exception raised while binding is reported but the function
    ''' still returns True.
    ''' </summary>
    Protected Overrides Function NewBO() As Boolean
        Dim ret As Boolean = False
        Try
            _IR = BO.PB.IR.NewIR(ItemCodeTextBox.Text.Trim)
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim ret As Boolean = False
        Try
            _IR = BO.PB.IR.GetIR(ItemCodeTextBox.Text.Trim)
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Only the record is deleted; _IR and the bindings are not changed here.
    ''' </summary>
    Protected Overrides Function DeleteBO() As Boolean
        Dim ret As Boolean = False
        Try
            BO.PB.IR.DeleteIR(ItemCodeTextBox.Text.Trim)
            ret = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' ApplyEdit commits pending edits before Save. Save returns the stored instance, and it
    ''' replaces _IR so later edits and binds use it. Any exception returns False, which stops
    ''' CommitCommand from calling Complete.
    ''' </summary>
    Private Function SaveIR() As Boolean
        Dim ret As Boolean = False
        Try
            _IR.ApplyEdit()
            _IR = _IR.Save()
            ret = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' The tree is rebuilt on every bind. Nodes are built under a detached root, moved into
    ''' TreeView1 and then fully expanded.
    ''' </summary>
    Protected Overrides Sub BindBO()
        IRBindingSource.DataSource = _IR

        Me.TreeView1.Nodes.Clear()
        Dim tvw As New Gizmox.WebGUI.Forms.TreeNode
        LoadTree(tvw, BO.PI.ASTInfoList.GetASTChildOfMasterIR(_IR.ItemCode))
        For Each item As Gizmox.WebGUI.Forms.TreeNode In tvw.Nodes
            Me.TreeView1.Nodes.Add(item)
        Next
        Me.TreeView1.ExpandAll()
    End Sub

    ''' <summary>
    ''' Builds the tree depth first and recurses only when hasChild is set. Each node reads "code -
    ''' name - location :quantity", so component A12 named Bolt at Bay2 with quantity 4 shows as
    ''' "A12 - Bolt - Bay2 :4".
    ''' </summary>
    Private Sub LoadTree(node As Gizmox.WebGUI.Forms.TreeNode, list As System.ComponentModel.BindingList(Of BO.PI.ASTComponent))
        Dim child As Gizmox.WebGUI.Forms.TreeNode
        For Each c As BO.PI.ASTComponent In list
            child = New Gizmox.WebGUI.Forms.TreeNode(String.Format("{0} - {1} - {2} :{3}", _
                                                    c.ComponentIRCode, _
                                                    c.ComponentName, _
                                                    c.Location, _
                                                    c.Quantity))
            node.Nodes.Add(child)
            If c.hasChild Then
                LoadTree(child, c.myChildrens)
            End If
        Next
    End Sub

    Protected Overrides Sub FocusFirstKey()
        ItemCodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptnTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _IR.CancelEdit()
    End Sub
    ''' <summary>
    ''' The cache is invalidated first so the report uses a fresh list, and the whole item info list
    ''' is shredded into a single DataTable.
    ''' </summary>
    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of DataTable)
        BO.PB.IRInfoList.InvalidateCache()
        Dim q As List(Of BO.PB.IRInfo) = BO.PB.IRInfoList.GetIRInfoList.ToList
        Dim objshred As New BO.ObjectShredder(Of BO.PB.IRInfo)
        Dim ds As New List(Of DataTable)
        ds.Add(objshred.Shred(q, Nothing, LoadOption.OverwriteChanges))
        Return ds
    End Function
    ''' <summary>
    ''' The transfer dialog is keyed on ItemCode and uses a blank item as its template; the info
    ''' list cache is invalidated first.
    ''' </summary>
    Protected Overrides Sub TransferIn()
        Try
            BO.PB.IRInfoList.InvalidateCache()
            Dim tr As New velvatix.UI.TIDL(Of BO.PB.IR)("ItemCode", BO.PB.IR.BlankIR, Helper.SatResourceProxy.ResStr("TransferInPrompt"))
            tr.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
#End Region

#Region "Message Update"
    Private Sub Description_LinkClicked(sender As Object, e As System.EventArgs) Handles lnkDescription.LinkClicked
        ' The argument is the upper-cased, trimmed item code followed by ":1", so " ab12 " becomes
        ' "AB12:1".
        SendCmd("ID", String.Format("{0}:{1}", ItemCodeTextBox.Text.ToUpper.Trim, "1"))
    End Sub
#End Region

    ''' <summary>
    ''' "!" moves to the previous tab page and a double quote to the next; all other keys go to the
    ''' base handler.
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            Case "!"c : TabControlExtension.SelectPreviousPage(IRNavigator, True)
            Case """"c : TabControlExtension.SelectNextPage(IRNavigator, True)
            Case Else
                MyBase.velvatixKeyDownHandler(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' During data entry, entering any of these controls brings up the tab page that contains it.
    ''' </summary>
    Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnalI0TextBox.Enter, SalesAccTextBox.Enter, StdCostTextBox.Enter, TreeView1.Enter, UnitSaleTextBox.Enter
        If _uiStage = PartStages.Data_Entry Then TabControlExtension.ShowPageContainsControl(CType(sender, Gizmox.WebGUI.Forms.Control))
    End Sub

    ''' <summary>
    ''' Only the template selector is handled here, and every other dialog goes to the base class.
    ''' An empty return or a code not found in the template list falls back to plain Create. A found
    ''' template builds a new item that is bound and put into amend mode; if that fails, only the
    ''' exception message is reported.
    ''' </summary>
    Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
        Try
            If Sender IsNot Nothing AndAlso TypeOf (Sender) Is ValueSelector Then
                Dim vbx As ValueSelector = CType(Sender, ValueSelector)
                If vbx.Name = "Create.FromTemplate" Then
                    Dim key As String = vbx.ReturnID
                    If String.IsNullOrEmpty(key) Then
                        MyBase.RouteCommand("Create")
                        Exit Sub
                    End If
                    Dim irt As BO.PB.IRTInfo = Nothing
                    If BO.PB.IRTInfoList.ContainsCode(key, irt) Then
                        Try
                            _IR = BO.PB.IR.NewIR(irt)
                            BindBO()
                            UIAmend()
                        Catch ex As Exception
                            SendMsg(ex.Message)
                        End Try
                    Else
                        MyBase.RouteCommand("Create")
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
