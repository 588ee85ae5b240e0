' Shows the result rows of one query definition (_QD) in GridEx1 and adds Print, Refresh and
' Settings buttons to the part's title frame. On load, the data is fetched from _QD first. Then
' the layout stored with the query is applied, or a default decoration is used when there is none
' or it fails. After that, the record navigation and query buttons are hidden. Context menu
' commands either go to RouteCommand, open a drill-down query in a new AnalyserUI part, or are
' passed on through SendCmd.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Interfaces
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder

Public Class QDEX
    Inherits UIPart

    Public Overrides ReadOnly Property SystemCalledOnly As Boolean
        Get
            Return True
        End Get
    End Property
    Public Overrides Function GetIdValue() As Object
        ' The id is "QD:" followed by the query id, so QdId "SALES01" gives "QD:SALES01".
        Return String.Format("QD:{0}", _QD.QdId)
    End Function
    Public Overrides ReadOnly Property Image As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("QDEX")
        End Get
    End Property
    Public Overrides ReadOnly Property PartTitle As String
        Get
            ' Falls back to a localized generic title while no query is attached.
            If _QD IsNot Nothing Then
                Return _QD.Description
            Else
                Return ResStr("Run Query Result")
            End If
        End Get
    End Property
    Public Overrides ReadOnly Property ExtendedDescriptn As String
        Get
            If _QD IsNot Nothing Then
                Return _QD.QdId
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public Overrides Function isPermited() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Inserting at 0, 1 and 2 puts Print, Refresh and Settings ahead of the buttons already in
    ''' _specButtons, in that order. If one step throws, the buttons after it are not added and only
    ''' a message is sent.
    ''' </summary>
    Private Sub DecorateTitleFrame()
        Try
            miniPrint.Name = "Print"
            miniPrint.Image = velvatixRes.ResImg("miniPrint")
            miniPrint.FlatStyle = FlatStyle.Flat
            Me._specButtons.insert(0, miniPrint)

            miniRefresh.Name = "Refresh"
            miniRefresh.Image = velvatixRes.ResImg("miniRefresh")
            miniRefresh.FlatStyle = FlatStyle.Flat
            Me._specButtons.insert(1, miniRefresh)


            settings.Name = "Settings"
            settings.Image = velvatixRes.ResImg("miniSettings")
            settings.FlatStyle = FlatStyle.Flat
            Me._specButtons.insert(2, settings)


        Catch ex As Exception
            Me.SendMsg("can not set description of Query")
        End Try
    End Sub
    Private Sub QDEX_Load(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The grid is filled from _QD before any stored or default layout is applied to it.
            LoadDataFromQD(_QD, True)
            Dim layoutStream As System.IO.MemoryStream = _QD.GridLayout

            If layoutStream IsNot Nothing Then
                ' A stored layout that cannot be read is reported as invalid and replaced by the
                ' default decoration, rather than aborting the load.
                Try
                    GridEx1.LoadLayoutFile(layoutStream)
                Catch ex As Exception
                    SendMsg(ResStr("INVALIDLAYOUT"))
                    GridEx1.DecorDGVGrid()
                End Try
            Else
                GridEx1.DecorDGVGrid()
            End If

            ' Filters are cleared and the first cell is made current, whichever layout was
            ' applied.
            GridEx1.RemoveAllFilters()

            GridEx1.SetFirstCurrentCell()
            DecorateTitleFrame()
        Catch ex As Exception
            ConfirmDialog.ShowError(ex)
        End Try
        ' These lines run outside the try, so the navigation and query buttons are hidden and the
        ' cursor is restored even when loading failed and the error was shown.
        Me._specButtons.btnFirst.Visible = False
        Me._specButtons.btnLast.Visible = False
        Me._specButtons.btnNext.Visible = False
        Me._specButtons.btnPrevious.Visible = False
        Me._specButtons.btnQuery.Visible = False
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Shared Sub AskRunTimeParameters(ByVal _QD As QD)
    End Sub

    Public Overrides Sub RefreshUIPart()
        Me.GridEx1.Update()
        Dim noRec As String
        ' The hidden row count is reported only when it is positive, and the count is passed to
        ' the confirm dialog together with the localized text containing {0}.
        If Me._hiddenRows > 0 Then
            noRec = ResStr("Number of hidden rows : {0}")
            ConfirmDialog.Confirm(noRec, Me._hiddenRows)
        End If

    End Sub

    Private Sub CmsGridEx1_MenuItemSelected(sender As Object, cmd As String)
        Try
            Select Case cmd
                Case "cmnSaveLayout", "cmnResetLayout"
                    RouteCommand(cmd)

                Case "cmnDrillDown"
                    ' For drill-down, the sender carries the selected values as a name-to-value
                    ' dictionary. A sender of any other type makes DirectCast throw, which the
                    ' catch reports through SendMsg.
                    Dim NewQD As QD = _QD.GetDrillDownQD(DirectCast(sender, Dictionary(Of String, String)))
                    Dim _Part As UIPart = UIPartFactory.GetPart("AnalyserUI", New velvatixCmdArgs("", NewQD))
                    PartHostingForm.ShowPartForm(_Part, False, "", Nothing)

                Case Else
                    ' Any other command is forwarded with the sender's string form as its
                    ' argument.
                    Me.SendCmd(cmd, sender.ToString)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub
End Class
