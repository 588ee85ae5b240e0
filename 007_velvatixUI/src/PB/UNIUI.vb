' A maintenance screen for one category of lookup codes. The constructor fixes the category from
' the command arguments, and the fetch, create, copy, delete and existence-check methods all pass
' that category with the trimmed text of the code box. The business object is held in the base
' class's _obj and reached through the typed _LOOKUP property. NewBO, GetBO, Copy and SaveLOOKUP
' each replace it and then rebind. CommitCommand saves and completes in data-accept state;
' otherwise it executes the command and clears the cached category list after any change.
Imports velvatix.BO
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources
Imports System.Windows.Forms
Imports Csla
Imports System.Data

Namespace PB

Public Class UNIUI

    ''' <summary>The lookup list the screen keeps (MARKET, UNIT_CODE...), and the image of the command that opened it.</summary>
    Private _currentCategory As String = String.Empty
    Private _imgKey As String = String.Empty

    ''' <summary>
    ''' Opens on a blank entry of the list the arguments name: the factory passes the list's
    ''' category as the ID for each of its codes (LMK, UNI...).
    ''' </summary>
    Public Sub New(ByVal args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
        If args IsNot Nothing Then
            _currentCategory = StrUtilities.Nz(args.ID, String.Empty)
            _imgKey = args.ShortCut
        End If
        ' The blank object is created even when args is Nothing, using whatever category is set at
        ' this point, so Load always has a source to bind.
        _LOOKUP = LOOKUP.BlankLOOKUP(_currentCategory)
    End Sub

    Public Overrides Function GetIdValue() As Object
        ' The screen's id is the category, not the code being edited.
        Return _currentCategory
    End Function

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return velvatix.Helper.SatResourceProxy.ResStr(_currentCategory)
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            Return String.Format(SatResourceProxy.ResStr("Type: {0}"), _currentCategory)
        End Get
    End Property

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            ' Without a shortcut key from the arguments, the generic LookupList image is used.
            If Not String.IsNullOrEmpty(_imgKey) Then
                Return velvatixRes.ResImg(_imgKey, False, Nothing)
            Else
                Return velvatixRes.ResImg("LookupList", False, Nothing)
            End If
        End Get
    End Property

    Private Property _LOOKUP() As LOOKUP
        Get
            Return CType(_obj, LOOKUP)
        End Get
        Set(ByVal value As LOOKUP)
            _obj = value
        End Set
    End Property

    Private Sub LOOKUPUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' BindBO runs first so the controls are attached to the blank object from the constructor
        ' before UIReset.
        BindBO()
        UIReset()
    End Sub

    Public Overrides Sub RefreshUIPart()
        MyBase.RefreshUIPart()
        ' Clearing the cache makes the next myQueryList call reread the category from the
        ' database.
        LOOKUPInfoList.InvalidateCache()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = WP.Tag
        ' The command completes only if the save succeeded; a failed save keeps the screen open,
        ' with the error already reported by SaveLOOKUP.
        If _state = State.DataAccept Then
            If SaveLOOKUP() Then
                Me.Complete(CStr(cmd))
            End If
        Else
            Me.Execute(CStr(cmd))
            ' These are the commands that can change the category's rows, so the cached list is
            ' dropped after them.
            Select Case cmd
                Case "Create", "Delete", "Copy", "Amend"
                    'Invalidate LOOKUPInfoList
                    LOOKUPInfoList.InvalidateCache()
            End Select
        End If

    End Sub

    Protected Overrides Function myQueryList() As System.Collections.IList
        Return LOOKUPInfoList.GetLOOKUPInfoList_ByCategory(_currentCategory, False)
    End Function

    Protected Overrides Function BOExists() As Boolean
        Return LOOKUP.Exists(_currentCategory, CodeKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the code typed in the key box as its new code. If cloning throws,
            ' _LOOKUP and the binding stay unchanged.
            Dim newLOOKUP As LOOKUP = _LOOKUP.CloneLOOKUP(_currentCategory, CodeKryptonTextBox.Text.Trim)
            _LOOKUP = newLOOKUP
            BindBO()
            UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        Try
            _LOOKUP = LOOKUP.NewLOOKUP(_currentCategory, CodeKryptonTextBox.Text.Trim)
            ' The description starts as a copy of the code, so code "EUR" gets description "EUR"
            ' until the user edits it.
            _LOOKUP.Descriptn = CodeKryptonTextBox.Text.Trim
            result = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result As Boolean = False
        Try
            _LOOKUP = LOOKUP.GetLOOKUP(_currentCategory, CodeKryptonTextBox.Text.Trim)
            result = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim result As Boolean = False
        Try
            ' Deletes by key directly, without touching or rebinding the object currently shown.
            LOOKUP.DeleteLOOKUP(_currentCategory, CodeKryptonTextBox.Text.Trim)
            result = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return result
    End Function

    Private Function SaveLOOKUP() As Boolean
        Dim result As Boolean = False
        Try
            _LOOKUP.ApplyEdit()
            ' Csla's Save returns the saved object as a new instance, which is why it replaces
            ' _LOOKUP and is bound again.
            _LOOKUP = _LOOKUP.Save()
            result = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Sub BindBO()
        LOOKUPBindingSource.DataSource = _LOOKUP
    End Sub

    Protected Overrides Sub FocusFirstKey()
        CodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        LookupAltKryptonTextBox.Focus()
    End Sub


    Protected Overrides Sub CancelEdit()
        _LOOKUP.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        'Force new Report generation from Database
        LOOKUPInfoList.InvalidateCache()

        Dim list As List(Of LOOKUPInfo) = LOOKUPInfoList.GetLOOKUPInfoList_ByCategory(_currentCategory, False).ToList
        Dim ds As New ObjectShredder(Of LOOKUPInfo)
        Dim t As New List(Of DataTable)
        ' Each LOOKUPInfo becomes one row of a single table, and the returned list holds only that
        ' table.
        t.Add(ds.Shred(list, Nothing, LoadOption.OverwriteChanges))
        Return t
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The transfer dialog gets a blank object with an empty category, not the screen's
            ' current category or object.
            Dim TidlFm As New TIDL(Of LOOKUP)("LookupCategory", "Code", LOOKUP.BlankLOOKUP(""), SatResourceProxy.ResStr("TransferInPrompt"))
            TidlFm.ShowDialog()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
End Class

End Namespace
