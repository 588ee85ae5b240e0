' Shows the files of TemplateInfoList in a large-icon list view and handles the Download, Upload,
' Search and Delete commands. Search opens a GetUserInputValue dialog, and its answer is handled
' in DialogClosed, which filters the list. While a filter is active, _originalList holds the
' unfiltered list; RefreshUIPart clears it.
Imports velvatix.BO
Imports velvatix.Data
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Public Class TemplateView
  Public Overrides Function GetIdValue() As Object
    Return "Template View"
  End Function

  Public Overrides ReadOnly Property PartTitle As String
    Get
      Return SatResourceProxy.ResStr("Templates View")
    End Get
  End Property
  Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
    Get
      Return velvatixRes.ResImg("imgDocument", False, Nothing)
    End Get
  End Property

  Private Sub TemplateView_Load(sender As Object, e As EventArgs)
    ListView1.View = View.LargeIcon
    ListView1.RetrieveStructure()

    ' If loading the layout fails on the first run, the columns are arranged and localized, then
    ' decorated with the same layout.
    Try
      CmsListView1.LoadLayout(Me.IsolatedFileName)
      ListView1.DecorateMeWithLayout(GridExCol_TV)
    Catch ex As Exception
      'first time executed
      ListView1.ArrangeMyColumnsWithLayout(GridExCol_TV)
      velvatix.UI.Localization.Localize(ListView1)
      ListView1.DecorateMeWithLayout(GridExCol_TV)
    End Try

    ' Search is added to the action bar here; the other commands come from elsewhere.
    Me.ActionBar1.AddCommand("Search")
    Me.ActionBar1.MakeupMyButtons()
  End Sub

  Public Overrides Sub RefreshUIPart()
    _List = TemplateInfoList.GetInfoList
    ' Clearing the saved list makes the next search start from the freshly loaded list.
    _originalList = Nothing
    Me.BindBO()
  End Sub

  Protected Overrides Sub RouteCommand(cmd As String)
    Try
      Select Case cmd
        Case "Download"
          ' DataItemIndex is the item's position in _List, so it can index the TemplateInfoList
          ' directly. A negative value means no bound item.
          Dim idx As Integer = ListView1.SelectedItem.DataItemIndex
          If idx < 0 Then
            Exit Sub
          End If
          Dim tmpl As IO.FileInfo = DirectCast(_List, TemplateInfoList)(idx)
          If tmpl IsNot Nothing Then
            DownloadGateway.Start(tmpl.FullName, Me)
          End If

        Case "Upload"
          Uploader.UploadReportTemplates()

        Case "Search"
          ' The ".*" pattern accepts any text. The entered value is not returned here but arrives
          ' in DialogClosed when the dialog closes.
          GetUserInputValue.GetStringMatchRegex(cmd, Me, ".*", SatResourceProxy.ResStr("Search for:"), SatResourceProxy.ResStr("Search for:"), String.Empty)

        Case "Delete"
          For Each lvl As ListViewItem In Me.ListView1.SelectedItems
            Dim tmpl As IO.FileInfo = DirectCast(_List, TemplateInfoList)(lvl.DataItemIndex)
            If tmpl IsNot Nothing Then
              ' RenameFile keeps the file in its folder and appends "_deleted_" plus a timestamp
              ' after the full name, extension included.
              My.Computer.FileSystem.RenameFile(tmpl.FullName, tmpl.Name & "_deleted_" & Now.ToDateTimeString)
            End If
          Next
          ' The list is reloaded once after all the selected items are renamed.
          Me.RefreshUIPart()

        Case Else
          MyBase.RouteCommand(cmd)
      End Select
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub

  Public Overrides Sub DialogClosed(Sender As Object, e As Gizmox.WebGUI.Forms.FormClosingEventArgs)
    Try
      If Sender Is Nothing Then
        Exit Sub
      End If
      If TypeOf Sender Is GetUserInputValue Then
        Dim utf As GetUserInputValue = DirectCast(Sender, GetUserInputValue)

        If utf.DialogResult = DialogResult.OK Then
          Dim template As String = utf.TextBox1.Text
          ' An empty entry while a filter is active restores the full list; with no filter active
          ' it does nothing.
          If Not String.IsNullOrEmpty(template) Then
            '================ filter required
            If _originalList Is Nothing Then _originalList = _List
            ' The saved list is the full list kept from before the first search, so each search
            ' filters the full list rather than the previous result.
            _List = _originalList.SearchFor(template)
            Me.BindBO()
          ElseIf _originalList IsNot Nothing Then
            _List = _originalList
            Me.BindBO()
          End If
        Else
          ' A search dialog closed without OK is passed to the base handler.
          MyBase.DialogClosed(Sender, e)
        End If
        Return
      End If

      ' Dialogs of any other type are handled by the base class.
      MyBase.DialogClosed(Sender, e)
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub


End Class
