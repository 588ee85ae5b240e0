' Displays the result of the query definition held in _QD in the grid GridEx1, and takes its
' title, description and cache key from that query. On load it fills the grid from _QD and applies
' the query's saved grid layout; if there is no layout, or it is invalid, the default grid
' decoration is used instead. It then clears the filters, selects the first cell, adds print,
' refresh and settings buttons to the title frame and hides the navigation and query buttons.
' Context-menu commands save or reset the layout, open a drill-down query in a new part, or are
' forwarded as they are.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.SQLBuilder
Imports Gizmox.WebGUI.Forms

Public Class QDEX
    Inherits UIPart

    Public Overrides ReadOnly Property SystemCalledOnly() As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' return a key value to identify/cached the part
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GetIdValue() As Object
        ' The key is the query id with a "QD:" prefix, so a query with QdId "Q1" gets "QD:Q1" and
        ' two parts showing the same query share one key.
        Return String.Format("QD:{0}", _QD.QdId)
    End Function

    Public Overrides ReadOnly Property Image() As Gizmox.WebGUI.Common.Resources.ResourceHandle
        Get
            Return velvatixRes.ResImg("QDEX", False, Nothing)
        End Get
    End Property

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            ' When no query is set, the title falls back to the localized generic text.
            If Not IsNothing(_QD) Then
                Return _QD.Description
            Else
                Return SatResourceProxy.ResStr("Run Query Result")
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property ExtendedDescriptn() As String
        Get
            If Not IsNothing(_QD) Then
                Return _QD.QdId
            Else
                Return String.Empty
            End If
        End Get
    End Property

    Public Overrides Function isPermited() As Boolean
        Return True
    End Function

    Private Sub DecorateTitleFrame()
        Try
            miniPrint.Name = "Print"
            miniPrint.Image = velvatixRes.ResImg("miniPrint", False, Nothing)
            miniPrint.FlatStyle = FlatStyle.Flat
            ' Inserting at positions 0, 1 and 2 in turn puts these three buttons ahead of any
            ' existing ones, in the order print, refresh, settings.
            _specButtons.insert(0, miniPrint)

            miniRefresh.Name = "Refresh"
            miniRefresh.Image = velvatixRes.ResImg("miniRefresh", False, Nothing)
            miniRefresh.FlatStyle = FlatStyle.Flat
            _specButtons.insert(1, miniRefresh)

            settings.Name = "Settings"
            settings.Image = velvatixRes.ResImg("miniSettings", False, Nothing)
            settings.FlatStyle = FlatStyle.Flat
            _specButtons.insert(2, settings)
        Catch ex As Exception
            ' A failure here only produces a message, so the load still completes.
            SendMsg("can not set description of Query")
        End Try
    End Sub

    Private Sub QDEX_Load(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The data is loaded first, and the query's saved layout stream is applied to the
            ' filled grid afterwards.
            LoadDataFromQD(_QD, True)
            Dim stream = _QD.GridLayout()
            If Not IsNothing(stream) Then
                Try
                    GridEx1.LoadLayoutFile(stream)
                Catch ex As Exception
                    ' A layout stream that cannot be read is reported, and the grid falls back to
                    ' the same default decoration used when no layout exists.
                    SendMsg(SatResourceProxy.ResStr("INVALIDLAYOUT"))
                    DGVExtension.DecorDGVGrid(GridEx1)
                End Try
            Else
                DGVExtension.DecorDGVGrid(GridEx1)
            End If
            ' remove all filters
            DGVExtension.RemoveAllFilters(GridEx1)

            DGVExtension.SetFirstCurrentCell(GridEx1)

			DecorateTitleFrame()
		Catch ex As Exception
			' Any load error is shown in a dialog; the button hiding and cursor reset below sit
			' outside the Try, so they run even after a failure.
			ConfirmDialog.ShowError(ex)
		End Try

		Me._specButtons.btnFirst.Visible = False
		Me._specButtons.btnLast.Visible = False
		Me._specButtons.btnNext.Visible = False
		Me._specButtons.btnPrevious.Visible = False
		Me._specButtons.btnQuery.Visible = False

		Me.Cursor = Cursors.Arrow
	End Sub

	Private Shared Sub AskRunTimeParameters(_QD As QD)

	End Sub

	Public Overrides Sub RefreshUIPart()
		GridEx1.Update()
		If _hiddenRows > 0 Then
			' The message is only shown when at least one row is hidden, and the count fills the
			' {0} placeholder.
			ConfirmDialog.Confirm(SatResourceProxy.ResStr("Number of hidden rows : {0}"), _hiddenRows)
		End If
	End Sub

	Private Sub CmsGridEx1_MenuItemSelected(sender As Object, cmd As String)
		Try
			Select Case cmd
				Case "cmnSaveLayout", "cmnResetLayout" ' save the layout.. for dgvExtension.
					RouteCommand(cmd)
				Case "cmnDrillDown"
					' For a drill-down the sender must be a string dictionary; a failed cast is
					' caught below and reported through SendMsg.
					Dim newQD = _QD.GetDrillDownQD(CType(sender, Dictionary(Of String, String)))
					Dim newPart = UIPartFactory.GetPart("AnalyserUI", New velvatixCmdArgs("", newQD))
					PartHostingForm.ShowPartForm(newPart, False, "", Nothing)
				Case Else
					' Every other command is forwarded with the sender converted to a string.
					SendCmd(cmd, sender.ToString)
			End Select
		Catch ex As Exception
			SendMsg(ex)
		End Try

	End Sub
End Class
