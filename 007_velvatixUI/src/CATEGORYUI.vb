' Shows one lookup category on a screen part: the business object is fetched, created, copied,
' deleted or saved, and each fetch, create, copy or save puts the result into _CATEGORY and
' rebinds the form through CATEGORYBindingSource. The typed textbox keys BOExists, GetBO, NewBO,
' Copy and DeleteBO, and their failures go to SendMsg instead of propagating. Commit either saves,
' when the state is DataAccept, or runs the command name held in WP.Tag. The extra Test command
' opens a ValueSelector over the lookups of the typed category, and DialogClosed reports the
' chosen ID.
Option Explicit On
Option Infer On
#Region ""
Imports System
Imports System.Collections.Generic
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Csla
Imports velvatix.BO
Imports VELVATIX.Data
Imports velvatix.Helper
Imports System.Data

#End Region

Partial Public Class CATEGORYUI
    Inherits UIGenPart

    ''' <summary>
    ''' Opens on the category the arguments name, else on a blank one.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' A missing args object and an empty ID are handled the same way: both give a blank
        ' category instead of a fetch.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _CATEGORY = BO.CATEGORY.GetCATEGORY(args.ID)
        Else
            _CATEGORY = BO.CATEGORY.BlankCATEGORY
        End If
    End Sub

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("LookUpCategories")
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("Categories", False, Nothing)
        End Get
    End Property

#Region "GUI Events"

    Private Sub CATEGORYUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Registers the Test command that RouteCommand handles and that DialogClosed matches by
        ' name.
        ActionBar1.AddCommand("Test")

        ActionBar1.MakeupMyButtons()

        ' Binding comes before UIReset, so the reset works on a screen that already holds the
        ' object.
        BindBO()

        UIReset()

    End Sub


    Private Sub CommitCommand() Handles Me.onCommandCommit

        ' The pending command name, such as "Create", is read from the tag before either branch
        ' uses it.
        Dim tmp = Me.WP.Tag

        ' Complete runs only when SaveCATEGORY returns True; after a failed save the error has
        ' already been sent as a message.
        If _state = State.DataAccept Then
            If SaveCATEGORY() Then
                Complete(tmp)
            End If

        Else
            Execute(tmp)

            ' After Execute, the cached category list is dropped for these four commands only, so
            ' lists shown later reflect the change.
            Select Case tmp
                Case "Create", "Delete", "Copy", "Amend"
                    CATEGORYInfoList.InvalidateCache()
            End Select
        End If

    End Sub

    Protected Overrides Sub RouteCommand(cmd As String)

        Try
            Dim InfoList As LOOKUPInfoList
            Select Case cmd
                Case "Test"
                    ' Existence is checked on the bound object's InfoQdID, while the lookup list
                    ' is keyed by the typed category text.
                    If SQLBuilder.QD.Exists(_CATEGORY.InfoQdID) Then
                        ' Clears cached query definitions so the list is built from the current
                        ' ones.
                        LOOKUPInfoList.InvalidateQDCache()
                        InfoList = LOOKUPInfoList.GetLOOKUPInfoList_ByCategory(LookupCategoryTextBox.Text.Trim(), False)
                        ValueSelector.SelectValue(InfoList, Me, String.Empty, cmd, Nothing, Nothing, "")
                    Else
                        SendMsg(SatResourceProxy.ResStr("No source query defined"))
                    End If
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

#End Region

#Region "Supported BO interaction functions"

    ' ====================== BO specific functions, usually sits here, don't touch ===============================

    Private Property _CATEGORY As BO.CATEGORY
        Get
            ' A typed view of _obj; assigning _CATEGORY replaces _obj.
            Return _obj
        End Get
        Set(value As BO.CATEGORY)
            _obj = value
        End Set
    End Property

    Protected Overrides Function BOExists() As Boolean
        Return BO.CATEGORY.Exists(LookupCategoryTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()

        Try                                                             ' we shouldn't change things until we are sure we can get all the underline data
            ' The clone takes its key from the typed text and stays in a local until cloning
            ' succeeds.
            Dim CATEGORY As BO.CATEGORY = _CATEGORY.CloneCATEGORY(LookupCategoryTextBox.Text.Trim)
            _CATEGORY = CATEGORY
            BindBO()
            UIAmend()                                                ' change the state to "new" so Save button will be enable

        Catch ex As Exception

            SendMsg(ex)

        End Try

    End Sub

    Protected Overrides Function NewBO() As Boolean
        Dim Result As Boolean = False
        Try

            _CATEGORY = BO.CATEGORY.NewCATEGORY(LookupCategoryTextBox.Text.Trim)
            ' Result is set before BindBO, so a failure while binding is reported but the function
            ' still returns True.
            Result = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return Result

    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim Result As Boolean = False

        Try
            _CATEGORY = BO.CATEGORY.GetCATEGORY(LookupCategoryTextBox.Text.Trim)
            Result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return Result

    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim Result As Boolean = False
        Try
            ' Deletes by the typed key, not by the bound object, which stays on the screen.
            BO.CATEGORY.DeleteCATEGORY(LookupCategoryTextBox.Text.Trim)
            Result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try

        Return Result
    End Function

    Private Function SaveCATEGORY() As Boolean
        Dim Result As Boolean = False
        Try
            ' ApplyEdit commits the open edit level first; Save returns a new object, which
            ' replaces the field and is then rebound.
            Me._CATEGORY.ApplyEdit()
            Me._CATEGORY = Me._CATEGORY.Save()

            Result = True
            BindBO()

        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return Result

    End Function

    Protected Overrides Sub BindBO()

        ' Binding the business object and data fields on the screen
        ' we use BindingSource to simulate two way binding

        CATEGORYBindingSource.DataSource = _CATEGORY

        ' Calls the handler directly so the link sources follow the newly bound InfoQdID; the
        ' Nothing arguments are unused.
        InfoQdIDKryptonTextBox_Validated(Nothing, Nothing)

    End Sub

    Protected Overrides Sub FocusFirstKey()
        LookupCategoryTextBox.Focus()

    End Sub

    Protected Overrides Sub FocusDataFields()
        HeaderKryptonTextBox.Focus()

    End Sub

    Protected Overrides Sub CancelEdit()

        ' Reverts the bound object's pending edits.
        _CATEGORY.CancelEdit()

    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Return CATEGORYInfoList.GetMyReportDataset
    End Function

    Protected Overrides Sub TransferIn()

        Dim TIDL As TIDL(Of BO.CATEGORY)

        Try
            ' Opens the transfer dialog keyed on "LookupCategory", with a blank category as its
            ' template.
            TIDL = New TIDL(Of BO.CATEGORY)("LookupCategory", BO.CATEGORY.BlankCATEGORY, SatResourceProxy.ResStr("TransferInPrompt"))

            TIDL.ShowDialog()

        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

#End Region

    Private Sub InfoQdIDKryptonTextBox_Validated(sender As System.Object, e As System.EventArgs) Handles InfoQdIDTextBox.TextChangedQueued

        Try
            ' The textbox text is used untrimmed; if the query definition can't be fetched, the
            ' links keep their earlier source and a message is sent.
            Dim queryDef As BO.SQLBuilder.QD = BO.SQLBuilder.QD.GetQD(InfoQdIDTextBox.Text)

            CodeLink.LinkSource = queryDef.Selected
            Descriptn1Link.LinkSource = queryDef.Selected
            DescriptnLink.LinkSource = queryDef.Selected
            LookupAltLink.LinkSource = queryDef.Selected
            StatusLink.LinkSource = queryDef.Selected

        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

    Public Overrides Sub DialogClosed(Sender As Object, e As FormClosingEventArgs)

        Dim VS As UI.ValueSelector

        Try
            ' A Nothing sender is ignored and not passed to the base.
            If Sender IsNot Nothing Then
                If TypeOf (Sender) Is ValueSelector Then
                    VS = Sender
                    Select Case VS.Name
                        Case "Test"
                            ' Only an OK result is reported, with ReturnID filling the {0} slot.
                            If VS.DialogResult = (DialogResult.OK) Then
                                Dim tmp = VS.ReturnID

                                SendMsg(SatResourceProxy.ResStr("Your selection: {0}"), tmp)

                            End If
                        Case Else
                            ' Selectors other than Test, and non-selector senders, fall through to
                            ' the base handler.
                            MyBase.DialogClosed(Sender, e)
                    End Select
                Else
                    MyBase.DialogClosed(Sender, e)
                End If

            End If

        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

End Class
