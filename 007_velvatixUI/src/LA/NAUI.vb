' Provides a form part for maintaining name-and-address records keyed by an address code, driven
' by a shared UI base class through the overridden hooks below. The current record lives in the
' base's shared object field behind a typed property, and each fetch, create, copy or save
' replaces it and then rebinds the binding source so the controls follow the new instance. On load
' the form binds, resets, and caps text box lengths from a length dictionary. Commands arrive
' through the commit event: in data-accept state the record is saved and the command completed
' only if saving succeeded; otherwise the command is executed. Failures are reported through
' SendMsg rather than rethrown.
Imports velvatix.BO.LA
Imports System.ComponentModel
Imports Csla
Imports System.Windows.Forms
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.BO.Validation
Imports Gizmox.WebGUI.Forms

Namespace LA
Public Class NAUI
    Inherits velvatix.UI.UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Name And Address")
        End Get
    End Property

    Public Sub New(ByVal args As velvatix.Helper.velvatixCmdArgs)
        InitializeComponent()
        _NA = velvatix.BO.LA.NA.BlankNA()
        ' An id among the arguments opens that record; one not found leaves the blank record.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            Try
                _NA = _NA.GetBO(args.ID)
            Catch ex As Exception
                velvatix.Helper.TextLogger.Log(ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads and writes the base class's _obj field, so the base and this form share one record;
    ''' the getter casts, so _obj must hold an NA.
    ''' </summary>
    Private Shadows Property _NA() As NA
        Get
            Return CType(_obj, NA)
        End Get
        Set(ByVal value As NA)
            _obj = value
        End Set
    End Property


    Private Sub NAUI_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        BindBO()
        UIReset()
        SetTextBoxLen()
    End Sub

    Private Sub SetTextBoxLen()
        ' Each limit is optional: a missing dictionary or key leaves that box's default MaxLength,
        ' while an entry such as "NA.Address1" mapped to 40 caps Address1TextBox at 40 characters.
        Dim dic As Dictionary(Of String, Integer) = LenDefinitions.GetDic
        If dic Is Nothing Then Exit Sub
        If dic.ContainsKey("NA.Address1") Then Address1TextBox.MaxLength = dic.Item("NA.Address1")
        If dic.ContainsKey("NA.Address2") Then Address2TextBox.MaxLength = dic.Item("NA.Address2")
        If dic.ContainsKey("NA.Address3") Then Address3TextBox.MaxLength = dic.Item("NA.Address3")
        If dic.ContainsKey("NA.Address4") Then Address4TextBox.MaxLength = dic.Item("NA.Address4")
        If dic.ContainsKey("NA.Address5") Then Address5TextBox.MaxLength = dic.Item("NA.Address5")
        If dic.ContainsKey("NA.Address6") Then Address6TextBox.MaxLength = dic.Item("NA.Address6")
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object = Me.WP.Tag
        ' When accepting data, completion depends on the save: SaveNA returns False on any
        ' failure, so Complete is skipped and the command is not finished.
        If Me._state = UIGenPart.State.DataAccept Then
            If (SaveNA) Then
                Me.Complete(CStr(cmd))
            End If
        Else
            Execute(CStr(cmd))
        End If
    End Sub


    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        Select Case cmd
            ' Only commands that add, change or remove records clear the cached info list.
            Case "Create", "Amend", "Delete", "Copy"
                NAInfoList.InvalidateCache() ' refresh the info list

        End Select
    End Sub


    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            ' route the command
            Select Case cmd
                Case "GoogleMaps"
                    ' The URL comes from the current record; any failure here is shown through
                    ' SendMsg instead of propagating.
                    Link.Open(_NA.MyGooggelMapsURL)
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try

    End Sub

    Protected Overrides Function BOExists() As Boolean
        ' The existence check uses the trimmed code exactly as typed, without case change.
        Return NA.Exists(AddCodeTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone's code is trimmed and upper-cased, so " ab1 " becomes "AB1"; the copy
            ' replaces the current record and the form moves to amend mode.
            _NA = Me._NA.CloneNA(AddCodeTextBox.Text.Trim.ToUpper)
            BindBO()
            Me.UIAmend()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub

    Protected Overrides Function NewBO() As Boolean
        ' The False result stays if NewNA throws, and in that case the current record and binding
        ' are left untouched.
        Dim mgrOK As Boolean = False
        Try
            _NA = NA.NewNA(Me.AddCodeTextBox.Text.Trim)
            mgrOK = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return mgrOK
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim mgrOK As Boolean = False
        Try
            _NA = NA.GetNA(Me.AddCodeTextBox.Text.Trim)
            mgrOK = True
            BindBO()

        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return mgrOK
    End Function




    Protected Overrides Function DeleteBO() As Boolean
        Dim mgrOK As Boolean = False
        Try
            Dim code As String = Trim(Me.AddCodeTextBox.Text.Trim)
            ' Deletion works by code only; the record held in _NA is not replaced or rebound here.
            NA.DeleteNA(code)
            mgrOK = True
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return mgrOK
    End Function

    Private Function SaveNA() As Boolean
        Dim mgrOK As Boolean = False
        Try
            ' ApplyEdit commits pending edits before Save, and Save's return value replaces _NA so
            ' the form keeps the saved instance rather than the old one.
            Call _NA.ApplyEdit()
            _NA = _NA.Save()
            mgrOK = True
            BindBO()
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Return mgrOK
    End Function


    Protected Overrides Sub BindBO()
        NABindingSource.DataSource = _NA
    End Sub

    Protected Overrides Sub FocusFirstKey()
        Me.AddCodeTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        ' set the focus
        Me.LookupTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        ' Reverts the record's uncommitted edits in place, without rebinding.
        _NA.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
        '' for minimal data set

        NAInfoList.InvalidateCache()
        Dim LA As List(Of NAInfo) = NAInfoList.GetNAInfoList.ToList()

        Dim LAshredder As New ObjectShredder(Of NAInfo)()
        Dim LAtable As DataTable = LAshredder.Shred(LA, Nothing, LoadOption.OverwriteChanges)
        Dim tl As New List(Of DataTable)
        tl.Add(LAtable)
        Return tl
    End Function

    Protected Overrides Sub TransferIn()

        Try
            ' Clearing the cache before and after the dialog keeps both the selection list and
            ' later lookups in step with any records transferred in.
            NAInfoList.InvalidateCache() ' refresh the info list

            Using selNA As New TIDL(Of NA)("AddCode", NA.BlankNA, ResStr("TransferInPrompt"))
                selNA.ShowDialog()

            End Using
            NAInfoList.InvalidateCache() ' refresh the info list


        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub




End Class
End Namespace
