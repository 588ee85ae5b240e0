Option Strict Off
Imports Gizmox.WebGUI.Forms
Imports System.Text.RegularExpressions
Imports velvatix.BO
Imports velvatix.Helper

''' <summary>
''' This module encapsulates extension methods
''' </summary>
''' <remarks></remarks>
Partial Public Module ControlExtensions
#Region "Specific Control Extensions"
    ''' <summary>
    ''' This extension method is used to allow a TextBox control to display as readonly
    ''' </summary>
    ''' <param name="ctrl">TextBox instance</param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetToReadOnly(ctrl As TextBox)

        ' No_Read is tested first, so a template matching both patterns gets the No_Read styling.
        If ctrl.CustomTemplate.MatchesRegExp("No_Read", True) Then
            ctrl.TabStop = False
            ctrl.ReadOnly = True
            ctrl.BackColor = Color.WhiteSmoke
            ctrl.BorderColor = Color.WhiteSmoke
        ElseIf ctrl.CustomTemplate.MatchesRegExp("No_Write", True) Then
            ctrl.TabStop = False
            ctrl.ReadOnly = True
            ctrl.BackColor = Color.LightGray
            ctrl.Enabled = False
        Else
            ' Enabled is left as it is here, unlike the No_Write branch.
            With ctrl
                .TabStop = False
                .ReadOnly = True
                .BackColor = Color.LightGray

            End With
        End If

    End Sub
    ''' <summary>
    ''' This extension method is used to allow a TextBox control to display as editable
    ''' </summary>
    ''' <param name="ctrl">TextBox instance</param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetToEditable(ctrl As TextBox)
        ' These two branches match SetToReadOnly, so edit mode never unlocks a No_Read or No_Write
        ' box.
        If ctrl.CustomTemplate.MatchesRegExp("No_Read", True) Then
            ctrl.TabStop = False
            ctrl.ReadOnly = True
            ctrl.BackColor = Color.WhiteSmoke
            ctrl.BorderColor = Color.WhiteSmoke
        ElseIf ctrl.CustomTemplate.MatchesRegExp("No_Write", True) Then
            ctrl.TabStop = False
            ctrl.ReadOnly = True
            ctrl.BackColor = Color.LightGray
            ctrl.Enabled = False
        Else
            With ctrl
                .BackColor = Color.White
                .TabStop = True
                .ReadOnly = False
                .Enabled = True
            End With
        End If

    End Sub
    ''' <summary>
    ''' This extension method is used to allow a DataGridView control to display as readonly
    ''' </summary>
    ''' <param name="ctrl">DataGridView instance</param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetToReadOnly(ctrl As DataGridView)
        With ctrl
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
        End With
    End Sub
    ''' <summary>
    ''' This extension method is used to allow a DataGridView control to display as editable
    ''' </summary>
    ''' <param name="ctrl">DataGridView instance</param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetToEditable(ctrl As DataGridView)
        With ctrl
            .ReadOnly = False
            .AllowUserToAddRows = True
            .AllowUserToDeleteRows = True
        End With
    End Sub
    ''' <summary>
    ''' This extension method is used to allow a ListView control to display as readonly
    ''' </summary>
    ''' <param name="ctrl">ListView instance</param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetToReadOnly(ctrl As ListView)
        ' This gives the same state as SetToEditable, so a list view stays enabled in read-only
        ' mode.
        With ctrl
            .Enabled = True
        End With
    End Sub
    ''' <summary>
    ''' This extension method is used to allow a ListView control to display as editable
    ''' </summary>
    ''' <param name="ctrl">ListView instance</param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetToEditable(ctrl As ListView)
        With ctrl
            .Enabled = True
        End With
    End Sub
#End Region
#Region "Generic Control Extensions"
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetToReadOnly(ctrl As Control)
        With ctrl
            .TabStop = False
            ' Labels keep their Enabled state and only lose their tab stop.
            If Not TypeOf ctrl Is Label Then
                .Enabled = False
            End If
        End With
    End Sub
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetToEditable(ctrl As Control)
        With ctrl
            .TabStop = True
            .Enabled = True
        End With
    End Sub
    ''' <summary>
    ''' This extension method is used to allow any control to display according to a flag
    ''' </summary>
    ''' <param name="topControl">Any Control instance</param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub ToEditMode(topControl As Control)
        If topControl Is Nothing Then Exit Sub
        ' Enabling first undoes a container disabled by ReadOnlyMode, because children of a
        ' disabled parent cannot be used.
        topControl.Enabled = True
        If TypeOf topControl Is Form Then
            topControl.TabStop = True
            For Each cx As Control In topControl.Controls
                'Seek control recursively
                ToEditMode(cx)
            Next
            DirectCast(topControl, Form).Update()
        ElseIf TypeOf topControl Is NavigationTabs Then
            topControl.TabStop = True
            For Each tx As Gizmox.WebGUI.Forms.NavigationTab In DirectCast(topControl, NavigationTabs).TabPages
                ToEditMode(tx)
            Next
        ElseIf TypeOf topControl Is Gizmox.WebGUI.Forms.TabControl Then
            topControl.TabStop = True
            For Each tx As Control In DirectCast(topControl, Gizmox.WebGUI.Forms.TabControl).TabPages
                ToEditMode(tx)
            Next
        ElseIf TypeOf topControl Is LinkLabel Then
            DirectCast(topControl, LinkLabel).Enabled = True
            DirectCast(topControl, LinkLabel).TabStop = False
        ElseIf TypeOf topControl Is Label Then
            DirectCast(topControl, Label).TabStop = False
        ElseIf TypeOf topControl Is TextBox Then
            ' This implicit narrowing needs Option Strict Off. The TextBox-typed variable makes
            ' the TextBox overloads apply instead of the Control ones.
            Dim tb As TextBox = topControl
            ' Only the immediate parent's name is checked, case-sensitively. A box inside a
            ' container named with "readonly" stays read-only even in edit mode.
            If topControl.Parent IsNot Nothing AndAlso topControl.Parent.Name.Contains("readonly") Then
                tb.SetToReadOnly()

            Else
                tb.SetToEditable()
            End If


        ElseIf TypeOf topControl Is DataGridView Then
            If topControl.Parent IsNot Nothing AndAlso topControl.Parent.Name.Contains("readonly") Then
                DirectCast(topControl, DataGridView).SetToReadOnly()

            Else
                DirectCast(topControl, DataGridView).SetToEditable()
            End If

        ElseIf TypeOf topControl Is ListView Then
            If topControl.Parent IsNot Nothing AndAlso topControl.Parent.Name.Contains("readonly") Then
                DirectCast(topControl, ListView).SetToReadOnly()

            Else
                DirectCast(topControl, ListView).SetToEditable()
            End If
        ElseIf TypeOf topControl Is Panel _
        OrElse TypeOf topControl Is TableLayoutPanel _
        OrElse TypeOf topControl Is FlowLayoutPanel _
        OrElse TypeOf topControl Is GroupBox _
        OrElse TypeOf topControl Is TabControl _
        OrElse TypeOf topControl Is Splitter _
        OrElse TypeOf topControl Is ContainerControl Then
            ' Containers drop out of the tab order, so tabbing goes straight to their children.
            topControl.TabStop = False

            For Each cx As Control In topControl.Controls
                'Seek control recursively
                ToEditMode(cx)
            Next

        Else
            ' Overloads are chosen by static type, so other controls, including ComboBox, get the
            ' generic Control versions.
            If topControl.Parent IsNot Nothing AndAlso topControl.Parent.Name.Contains("readonly") Then
                topControl.SetToReadOnly()
            Else
                topControl.SetToEditable()
            End If
        End If
    End Sub
    <Runtime.CompilerServices.Extension()> _
    Public Sub ReadOnlyMode(topControl As Control)
        If topControl Is Nothing Then Exit Sub
        ' Cleared for every control. The form and tab branches below set it back to True.
        topControl.TabStop = False
        If TypeOf topControl Is Form Then
            topControl.TabStop = True
            For Each cx As Control In topControl.Controls
                ReadOnlyMode(cx)
            Next
        ElseIf TypeOf topControl Is NavigationTabs Then
            topControl.TabStop = True
            For Each tx As Gizmox.WebGUI.Forms.NavigationTab In DirectCast(topControl, NavigationTabs).TabPages
                ReadOnlyMode(tx)
            Next
        ElseIf TypeOf topControl Is Gizmox.WebGUI.Forms.TabControl Then
            topControl.TabStop = True
            For Each tx As Control In DirectCast(topControl, Gizmox.WebGUI.Forms.TabControl).TabPages
                ReadOnlyMode(tx)
            Next
        ElseIf TypeOf topControl Is TextBox Then
            DirectCast(topControl, TextBox).SetToReadOnly()

        ElseIf TypeOf topControl Is LinkLabel Then
            ' A LinkLabel is disabled in read-only mode, while plain labels only lose their tab
            ' stop.
            DirectCast(topControl, LinkLabel).Enabled = False
        ElseIf TypeOf topControl Is ComboBox Then
            DirectCast(topControl, ComboBox).SetToReadOnly()
        ElseIf TypeOf topControl Is DataGridView Then
            DirectCast(topControl, DataGridView).SetToReadOnly()
        ElseIf TypeOf topControl Is ListView Then
            DirectCast(topControl, ListView).SetToReadOnly()
        ElseIf TypeOf topControl Is Panel _
        OrElse TypeOf topControl Is TableLayoutPanel _
        OrElse TypeOf topControl Is FlowLayoutPanel _
        OrElse TypeOf topControl Is GroupBox _
        OrElse TypeOf topControl Is TabControl _
        OrElse TypeOf topControl Is Splitter _
        OrElse TypeOf topControl Is ContainerControl Then
            topControl.TabStop = False

            For Each cx As Control In topControl.Controls
                'Seek control recursively
                ReadOnlyMode(cx)
            Next
            ' Every container reaching this branch must also be a RegisteredComponent, or this
            ' cast throws InvalidCastException.
            DirectCast(topControl, RegisteredComponent).Update()

        Else

            topControl.SetToReadOnly()


        End If
    End Sub
    <Runtime.CompilerServices.Extension()> _
    Public Sub KeyEntryMode(topControl As Control)

        ' Only containers are visited. Leaf controls outside a "key" container keep their current
        ' state, and Nothing falls through every branch.
        If TypeOf topControl Is NavigationTabs Then
            For Each tx As Gizmox.WebGUI.Forms.NavigationTab In DirectCast(topControl, NavigationTabs).TabPages
                KeyEntryMode(tx)
            Next
        ElseIf TypeOf topControl Is TabControl Then
            For Each tx As Control In DirectCast(topControl, TabControl).TabPages
                KeyEntryMode(tx)
            Next
        ElseIf TypeOf topControl Is Panel _
        OrElse TypeOf topControl Is ContainerControl _
        OrElse TypeOf topControl Is TabControl _
        OrElse TypeOf topControl Is Splitter _
        OrElse TypeOf topControl Is GroupBox Then
            ' The first container whose name contains "key" (case-sensitive) gets its whole
            ' subtree put in edit mode, and the search stops there.
            If topControl.Name.Contains("key") Then
                topControl.Enabled = True
                topControl.ToEditMode()
            Else
                For Each cx As Control In topControl.Controls
                    'Seek control recursively
                    KeyEntryMode(cx)
                Next
            End If
        End If
    End Sub
    <Runtime.CompilerServices.Extension()> _
    Public Sub DataEntryMode(topControl As Control)

        ' Grids and list views are checked before containers, so they become editable wherever
        ' they sit.
        If TypeOf topControl Is DataGridView OrElse TypeOf topControl Is ListView Then
            topControl.ToEditMode()
        ElseIf TypeOf topControl Is Panel _
        OrElse TypeOf topControl Is TableLayoutPanel _
        OrElse TypeOf topControl Is FlowLayoutPanel _
        OrElse TypeOf topControl Is ContainerControl _
        OrElse TypeOf topControl Is TabControl _
        OrElse TypeOf topControl Is Splitter _
        OrElse TypeOf topControl Is GroupBox Then
            ' The reverse of KeyEntryMode: a key container becomes read-only and everything else
            ' editable.
            If topControl.Name.Contains("key") Then
                topControl.ReadOnlyMode()
            Else
                For Each cx As Control In topControl.Controls
                    'Seek control recursively
                    DataEntryMode(cx)
                Next
            End If
        Else
            topControl.ToEditMode()
        End If

    End Sub

    ''' <summary>
    ''' This procedure sets the properties defined in the FieldTextBox information class
    ''' </summary>
    ''' <param name="pTextBoxes"></param>
    ''' <param name="hostingPart"></param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetCustomizedTextBoxes(pTextBoxes As List(Of TextBox), hostingPart As UIPart)
        ' Uses the part's id value as the hosting part name.
        pTextBoxes.SetCustomizedTextBoxes(hostingPart.GetIdValue().ToString)
    End Sub
    ''' <summary>
    ''' This procedure sets the properties defined in the FieldTextBox information class
    ''' </summary>
    ''' <param name="pTextBoxes"></param>
    ''' <param name="hostingPartName"></param>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetCustomizedTextBoxes(pTextBoxes As List(Of TextBox), hostingPartName As String)
        ' A Nothing list does nothing.
        If pTextBoxes Is Nothing Then Exit Sub
        For Each txb As TextBox In pTextBoxes
            If FTBInfoList.GetCustomizedForms().Contains(hostingPartName) Then
                Dim FTBDic As Dictionary(Of String, FTBInfo) = FTBInfoList.GetFTBDic()

                ' Strips the trailing control-type suffix to get the field name, e.g.
                ' "CustomerNameTextBox2" gives "CustomerName" and "CodeKryptonTextBox" gives
                ' "Code".
                Dim FieldName As String = Regex.Replace(txb.Name, "KryptonTextBox[0-9]*$|TextBox[0-9]*$", String.Empty)
                ' Keys have the form "PartName.FieldName" and must match that form exactly.
                Dim sKey As String = String.Format("{0}.{1}", hostingPartName, FieldName)
                If FTBDic.ContainsKey(sKey) Then
                    Dim pInfo As FTBInfo = FTBDic(sKey)
                    ' If both flags are set, lower case wins. If neither is set, the current
                    ' casing is kept.
                    If pInfo.IsLower Then
                        txb.CharacterCasing = CharacterCasing.Lower
                    ElseIf pInfo.IsUpper Then
                        txb.CharacterCasing = CharacterCasing.Upper
                    End If

                    ' A value of zero or less keeps the box's existing MaxLength.
                    If pInfo.MaxLength > 0 Then
                        txb.MaxLength = pInfo.MaxLength
                    End If

                    If pInfo.Width > 0 Then
                        ' Keeps the right edge fixed when the box shrinks, e.g. width 200 to 150
                        ' moves Left by 50. A wider setting (250) adds Max(…, 0) = 0, so the box
                        ' grows to the right.
                        txb.Left += Math.Max(txb.Width - pInfo.Width, 0) 'align the right edge of the text box
                        txb.Width = pInfo.Width
                    End If

                    If Not String.IsNullOrEmpty(pInfo.ForeColor) Then
                        ' Takes HTML colour strings such as "#RRGGBB" or a colour name. A string
                        ' FromHtml cannot parse throws, and the remaining boxes are not processed.
                        txb.ForeColor = System.Drawing.ColorTranslator.FromHtml(pInfo.ForeColor)
                    End If

                    If Not String.IsNullOrEmpty(pInfo.BackGroundColor) Then
                        txb.BackColor = System.Drawing.ColorTranslator.FromHtml(pInfo.BackGroundColor)
                    End If

                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' This function returns the dictionary of query links found on a control
    ''' </summary>
    ''' <param name="pControl"></param>
    ''' <returns></returns>
    <Runtime.CompilerServices.Extension()> _
    Public Function MyQueryLinksDic(pControl As Control) As Dictionary(Of String, QueryLink)
        Dim QLList As List(Of QueryLink) = pControl.MyQueryLinks()
        Dim QLDic As New Dictionary(Of String, QueryLink)
        For Each ql As QueryLink In QLList
            ' Links with no LinkTextBox are left out of the dictionary.
            If ql.LinkTextBox IsNot Nothing Then
                Dim FieldName As String = ql.LinkTextBox.Name
                ' Uses the same suffix rule as SetCustomizedTextBoxes, so keys line up with field
                ' names.
                FieldName = Regex.Replace(FieldName, "KryptonTextBox[0-9]*$|TextBox[0-9]*$", String.Empty)
                ' When several links point at the same field name, the first one found in
                ' depth-first scan order wins.
                If Not QLDic.ContainsKey(FieldName) Then
                    QLDic.Add(FieldName, ql)
                End If
            End If
        Next
        Return QLDic
    End Function
    ''' <summary>
    ''' Gives the text boxes of the control's query links the lookup category that the field
    ''' mapping (CATMAP) keeps for this part's field ("&lt;part id&gt;.&lt;field&gt;"): the
    ''' category goes into the text box's Tag, where the query link reads its override.
    ''' </summary>
    <Runtime.CompilerServices.Extension()> _
    Public Sub SetCatMappingLink(pControl As Control, part As UIPart)
        For Each kvp As KeyValuePair(Of String, QueryLink) In pControl.MyQueryLinksDic
            Dim info As BO.CATMAPInfo = Nothing
            If BO.CATMAPInfoList.ContainsCode(String.Format("{0}.{1}", part.GetIdValue, kvp.Key), info) Then
                kvp.Value.LinkTextBox.Tag = info.LookupCategory
            End If
        Next
    End Sub
    ''' <summary>
    ''' This function returns the list of query links found on a control
    ''' </summary>
    ''' <param name="pControl"></param>
    ''' <returns></returns>
    <Runtime.CompilerServices.Extension()> _
    Public Function MyQueryLinks(pControl As Control) As List(Of QueryLink)
        Dim list As New List(Of QueryLink)
        Scan(pControl, list)
        Return list

    End Function

    ''' <summary>
    ''' This recursive function populates the list of query links objects
    ''' </summary>
    ''' <param name="ctr"></param>
    ''' <param name="list"></param>
    ''' <remarks></remarks>
    Private Sub Scan(ctr As Control, ByRef list As List(Of QueryLink))
        If ctr Is Nothing Then Exit Sub
        ' A QueryLink's own children are not scanned. The types listed below are treated as
        ' leaves, so controls nested inside them are never searched.
        If TypeOf ctr Is QueryLink Then
            list.Add(ctr)
        ElseIf TypeOf ctr Is Label Then
        ElseIf TypeOf ctr Is LinkLabel Then
        ElseIf TypeOf ctr Is ListBox Then
        ElseIf TypeOf ctr Is DataGridView Then
        ElseIf TypeOf ctr Is ComboBox Then
        ElseIf TypeOf ctr Is CheckBox Then
        ElseIf ctr.Controls IsNot Nothing Then
            For Each c As Control In ctr.Controls
                Scan(c, list)
            Next
        End If
    End Sub
    ''' <summary>
    ''' This function returns the first IDialogClosing Implementation under ctrl
    ''' </summary>
    ''' <param name="Ctrl"></param>
    ''' <returns></returns>
    <Runtime.CompilerServices.Extension()> _
    Public Function MyDialogHandler(Ctrl As Control) As IDialogClosing
        ' Returns the control itself if it qualifies, otherwise the nearest ancestor that does.
        ' Returns Nothing when the root is reached without a match.
        If TypeOf Ctrl Is IDialogClosing Then
            Return Ctrl
        ElseIf Ctrl.Parent Is Nothing Then
            Return Nothing
        ElseIf TypeOf Ctrl.Parent Is IDialogClosing Then
            Return Ctrl.Parent
        Else
            Return Ctrl.Parent.MyDialogHandler
        End If
    End Function

#End Region


#Region "Utilities"

    ''' <summary>
    ''' This procedure retrieves an ancestor of a given type
    ''' </summary>
    ''' <typeparam name="T"></typeparam>
    ''' <param name="ctr">Control of direct or indirect ancestor</param>
    ''' <returns>Recursive hierarchy of parents of the specified type</returns>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Function GetParent(Of T As Control)(ctr As Control) As T
        ' The control itself counts as a match. Otherwise the search climbs to the nearest
        ' ancestor of type T. Returns Nothing if there is none or ctr is Nothing.
        If ctr Is Nothing Then
            Return Nothing
        ElseIf TypeOf ctr Is T Then
            Return ctr
        ElseIf ctr.Parent Is Nothing Then
            Return Nothing
        ElseIf TypeOf ctr.Parent Is T Then
            Return CType(ctr.Parent, T)
        Else
            Return ctr.Parent.GetParent(Of T)()
        End If
    End Function
    ''' <summary>
    ''' This function retrieves the DataGridViewCell hosting a control
    ''' </summary>
    ''' <param name="ctr">This is usually a query link or text box</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Runtime.CompilerServices.Extension()> _
    Public Function GetHostingDataGridViewCell(ctr As Control) As DataGridViewCell
        If ctr Is Nothing Then
            Return Nothing
        ElseIf ctr.Parent Is Nothing Then
            Return Nothing
        Else

            ' The search starts at the parent and returns the owner cell of the nearest
            ' DataGridViewCellPanel. Returns Nothing for controls not hosted in a grid cell.
            Dim panel As DataGridViewCellPanel = TryCast(ctr.Parent, DataGridViewCellPanel)
            If panel IsNot Nothing Then
                Return panel.OwnerCell
            Else
                Return ctr.Parent.GetHostingDataGridViewCell
            End If
        End If
    End Function

#End Region


End Module
