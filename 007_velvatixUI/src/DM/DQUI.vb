' Shows the document links that match a stored SQL text and reference, and lets the user open,
' tag, delete, upload and de-duplicate them. RefreshUIPart reloads the DOLs collection and rebinds
' it, while the load handler prepares the toolbar, the layout and the drop hint. The keyword and
' delete actions work in two steps: RouteCommand gathers ids into theDocs or theDeletingIds and
' opens a named dialog, and DialogClosed acts on those lists when the dialog returns OK. So the
' lists must not change between the two calls. Upload and drag-and-drop are offered only when
' _mainRef is set and the Upload permission is granted.
Imports velvatix.Helper
Imports velvatix
Imports velvatix.UI.Parts
Imports velvatix.BO
Imports velvatix.BO.DM
Imports velvatix.UsrMan
Imports velvatix.Helper.DocHelper
Imports velvatix.UI.DM
Imports Gizmox.WebGUI.Common.Resources
Imports System.IO
Imports Gizmox.WebGUI.Common.Interfaces
Imports Gizmox.WebGUI.Common.Gateways
Imports Gizmox.WebGUI.Forms
Namespace DM
Partial Public Class DQUI
    Inherits UIListView

    ''' <summary>
    ''' Every instance returns the same fixed identity string, whatever reference it has loaded.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "DQUI"
    End Function

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("Document Links")
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            Dim _extendeddescription As String = String.Empty
            ' The description stays empty without _refSet; with _refSet "A1" it becomes the
            ' localized "Documents related to A1".
            If Not String.IsNullOrEmpty(_refSet) Then _extendeddescription = String.Format(SatResourceProxy.ResStr("Documents related to {0}"), _refSet)
            Return _extendeddescription
        End Get
    End Property

    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("imgDocument")
        End Get
    End Property

    Public Overrides Sub RefreshUIPart()
        ' The first call only clears the flag, so the list keeps whatever it already holds; the
        ' second and later calls run the query.
        If _firstLoad = True Then
            _firstLoad = False
            Exit Sub
        End If

        ' Both branches assign a collection, so BindBO gets an empty DOLs when there is no SQL
        ' text or the query throws, and the query error is shown to the user.
        If String.IsNullOrEmpty(_sqlText) Then
            MyBase._List = DOLs.NewDOLs
        Else
            Try
                MyBase._List = DOLs.GetDOLs(_sqlText, _mainRef)
            Catch ex As Exception
                MyBase._List = DOLs.NewDOLs
                SendMsg(ex)
            End Try
        End If

        BindBO()
    End Sub


    Private Sub DQUI_Load(sender As System.Object, e As System.EventArgs)
        ' Designer previews stop here, so no layout, list or permission code runs at design time.
        If Me.DesignMode Then
            Exit Sub
        End If

        Try
            ' With no main reference, a new document has nothing to attach to, so Upload and
            ' Create are dropped and the bar is redrawn without them.
            If String.IsNullOrEmpty(_mainRef) Then
                ActionBar1.RemoveCommand("Upload")
                ActionBar1.RemoveCommand("Create")
                ActionBar1.MakeupMyButtons()
            End If
            CmsListView1.LoadLayout(Me.IsolatedFileName)
            Me.ListView1.DecorateMeWithLayout(Me.GridExCol_DQ)
        Catch ex As Exception
            ' When the saved layout cannot be loaded, the columns are rebuilt from the
            ' GridExCol_DQ default and their headers are localized before decorating.
            Me.ListView1.ArrangeMyColumnsWithLayout(Me.GridExCol_DQ)
            Localization.Localize(Me.ListView1)
            Me.ListView1.DecorateMeWithLayout(GridExCol_DQ)
        End Try
        ListView1.SetFirstCurrentCell()
        ListView1.ShowSelectColumn()

        Try
            ' When exactly one link is listed, its file is sent straight to the browser; with zero
            ' or several links the user picks.
            If CType(_List, DOLs).Count = 1 Then
                Cursor = Cursors.WaitCursor
                Dim docLink As DOL = CType(_List, DOLs)(0)
                Dim docUrl As String = docLink.GetDocURL
                If My.Computer.FileSystem.FileExists(docUrl) Then
                    DownloadGateway.Start(docUrl, Me)
                Else
                    SendMsg(SatResourceProxy.ResStr("{0} does not exist"), docUrl)
                End If
            End If

            ' The background image marks the list as a drop target only when uploads are allowed
            ' for this reference.
            If Me.DragDropEnable Then
                Me.ListView1.BackgroundImage = velvatixRes.ResImg("Documents")
                Me.ListView1.BackgroundImageLayout = ImageLayout.Center
            Else
                Me.ListView1.BackgroundImage = Nothing
            End If

        Catch ex As Exception
            Cursor = Cursors.Arrow
            TextLogger.Log(ex)
        End Try
        ' The cursor is reset after either the normal or the failed path.
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Finishes the two-step commands started in RouteCommand; which action runs depends on the
    ''' dialog's type and name.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)

        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is GetUserInputValue Then
                Dim obj As GetUserInputValue = Sender
                ' A cancelled dialog leaves through Exit Try, which goes on to the cursor reset
                ' without touching any document.
                If obj.DialogResult <> DialogResult.OK Then
                    Exit Try
                End If
                If obj.Name = "AddKeyWord" Then
                    Dim _keyword As String = obj.TextBox1.Text
                    If Not String.IsNullOrEmpty(_keyword) Then
                        Cursor = Cursors.WaitCursor
                        ' Duplicates are removed so a document linked by several ticked rows is
                        ' updated once; for example, theDocs {5,5,7} gives two documents and a
                        ' reported count of 2, even if one already had the keyword.
                        Dim docs As List(Of Integer) = theDocs.Distinct.ToList
                        For Each docid As Integer In docs
                            Dim docItem As DOC = DOC.GetDOC(docid)
                            ' Each entry of the comma list is compared whole, so a keyword is
                            ' appended unless it already stands as an entry of its own.
                            If Array.IndexOf(docItem.Keywords.Split(","c), _keyword) < 0 Then
                                docItem.Keywords = String.Format("{0},{1}", docItem.Keywords, _keyword)
                                ' Strips a stray edge comma; empty Keywords plus "red" first gives
                                ' ",red" and then "red".
                                docItem.Keywords = System.Text.RegularExpressions.Regex.Replace(docItem.Keywords, "^,|,$", String.Empty)
                                docItem.Save()
                            End If
                        Next
                        Me.SendMsg(SatResourceProxy.ResStr("Keyword has been updated for {0} document(s)"), docs.Count)
                        RefreshUIPart()
                    End If
                Else
                    MyBase.DialogClosed(Sender, e)
                End If

                ' Leaving here stops a handled input dialog from also reaching the base call
                ' below.
                Exit Try
            End If

            If Sender IsNot Nothing AndAlso TypeOf Sender Is ConfirmDialog Then
                Dim dig As ConfirmDialog = Sender
                If dig.DialogResult <> DialogResult.OK Then
                    Exit Try
                End If
                If dig.Name = "Delete" Then
                    ' Deletes the ids that the Delete command collected before it opened this
                    ' confirmation.
                    DOL.DeleteRange(theDeletingIds)
                    Me.SendMsg(SatResourceProxy.ResStr("{0} links has been deleted "), theDeletingIds.Count)
                    RefreshUIPart()
                Else
                    MyBase.DialogClosed(Sender, e)
                End If

                Exit Try
            End If


            ' Dialogs of any other type go to the base handler.
            MyBase.DialogClosed(Sender, e)
        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Each handled command leaves through Exit Try and so skips the base call; only commands not
    ''' matched below reach MyBase.RouteCommand.
    ''' </summary>
    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd

                Case "AddKeyWord"
                    ' Ticked rows take priority; the selected row's Tag is used only when no
                    ' ticked row gives a link.
                    theDocs.Clear()
                    For Each lvItem As ListViewItem In ListView1.GetCheckedRows
                        Dim obj As Object = lvItem.DataRow(_List)
                        If obj IsNot Nothing AndAlso TypeOf obj Is DOL Then
                            Dim docLink As DOL = obj
                            theDocs.Add(docLink.DocId)
                        End If
                    Next
                    If theDocs.Count = 0 AndAlso ListView1.SelectedItem IsNot Nothing AndAlso ListView1.SelectedItem.Tag IsNot Nothing Then
                        Dim docLink As DOL = ListView1.SelectedItem.Tag
                        theDocs.Add(docLink.DocId)
                    End If
                    If theDocs.Count > 0 Then
                        Dim keyword As String = String.Empty
                        ' The dialog name "AddKeyWord" is what DialogClosed matches to apply the
                        ' entered text.
                        GetUserInputValue.GetStringMatchRegex("AddKeyWord", Me, "", SatResourceProxy.ResStr("Enter a new keyword"), "", "")
                    End If

                    Exit Try

                Case "Document"
                    If ListView1.CurrentRow Is Nothing Then Exit Try
                    Dim obj As Object = ListView1.CurrentRow.DataRow(_List)
                    If obj IsNot Nothing AndAlso TypeOf obj Is DOL Then
                        SendCmd("DOC", CType(obj, DOL).DocId)
                    End If
                    Exit Try

                Case "ClearDown"
                    Dim _remove As String = String.Empty
                    ' The string is filled by reference; "NoDub" means nothing was removed, and
                    ' any other value lists the references that were cleaned.
                    DOLs.ClearDuplicatedLink(_remove)
                    If _remove = "NoDub" Then
                        Me.SendMsg(SatResourceProxy.ResStr("Document system doesn't have any duplicated link"))
                    Else
                        RefreshUIPart()
                        Me.SendMsg(SatResourceProxy.ResStr("The duplicated links of reference listed below have been removed:{0}{1}"), vbCrLf, _remove)
                    End If

                    Exit Try

                Case "Refresh"
                    ' Both info caches are cleared before reloading, so the refresh does not reuse
                    ' cached document or link lists.
                    DOCInfoList.InvalidateCache()
                    DOLInfoList.InvalidateCache()
                    RefreshUIPart()
                    Exit Try

                Case "Upload"
                    Dim sb As New System.Text.StringBuilder
                    Dim upload As New Uploader(Me)
                    upload.UploadDoclink(_mainRef, _transType)
                    SendMsg(sb.ToString)
                    Exit Try

                Case "Delete"
                    ' With nothing ticked, only the hint is shown; the loop below is then empty,
                    ' so no confirmation opens.
                    If ListView1.GetCheckedRows.Count = 0 Then Me.SendMsg(SatResourceProxy.ResStr("Please tick the links you want to delete"))
                    theDeletingIds.Clear()
                    For Each lvItem As ListViewItem In ListView1.GetCheckedRows
                        Dim obj As Object = lvItem.DataRow(_List)
                        If obj Is Nothing Then Continue For
                        Dim docLink As DOL = obj

                        ' Each ticked link must belong to _mainRef; a link to another reference is
                        ' passed to the business-rule stop instead of being queued.
                        If docLink.Reference <> _mainRef Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Only document linked to {0} can be deleted in this context"), _mainRef)
                        theDeletingIds.Add(docLink.Id)
                    Next
                    If theDeletingIds.Count > 0 Then
                        ' The dialog name "Delete" is what DialogClosed matches before it deletes
                        ' theDeletingIds.
                        ConfirmDialog.Confirm1("Delete", theDeletingIds, Me, "Do you want to delete selected links ?")
                    End If
                    Exit Try
                Case "Create"

                    Exit Try
                ' Examine and Select both download the current row's file; when the file is
                ' missing, only its short name is reported.
                Case "Examine", "Select"
                    If ListView1.CurrentRow Is Nothing Then Exit Try
                    Dim obj As Object = ListView1.CurrentRow.DataRow(_List)
                    If obj IsNot Nothing Then
                        Dim docLink As DOL = obj
                        Dim _url As String = docLink.GetDocURL
                        Cursor = Cursors.WaitCursor
                        If My.Computer.FileSystem.FileExists(_url) Then
                            DownloadGateway.Start(_url, Me)
                        Else
                            SendMsg(SatResourceProxy.ResStr("File {0} is not found"), _url.ShortFileName(True))
                        End If
                    End If
                    Exit Try
            End Select
            MyBase.RouteCommand(cmd)
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            SendMsg(ex)
        End Try
        ' Runs after every command, including the base handler, so the cursor and the select
        ' column are restored even after an error.
        Me.Cursor = Cursors.Arrow
        ListView1.ShowSelectColumn()
    End Sub

    ''' <summary>
    ''' Needs both a main reference and the permission key made of SecurityKey followed by
    ''' ".Upload"; if either is missing, drops are refused.
    ''' </summary>
    Private Function DragDropEnable() As Boolean
        If String.IsNullOrEmpty(_mainRef) OrElse Not Permission.isPermited(String.Format("{0}.{1}", SecurityKey, "Upload")) Then
            Return False
        End If
        Return True
    End Function

    Private Sub TargetForm_DragDrop(sender As Object, e As Gizmox.WebGUI.Forms.DragEventArgs)
    End Sub

    ''' <summary>
    ''' Only file drops get the Copy effect, and only while uploads are enabled; any other data is
    ''' refused.
    ''' </summary>
    Private Sub TargetForm_DragEnter(sender As Object, e As Gizmox.WebGUI.Forms.DragEventArgs)
        If Not DragDropEnable() Then
            e.Effect = DragDropEffects.None
        Else
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub
End Class
End Namespace
