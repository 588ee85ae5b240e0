' Builds a two-pane page of HtmlBoxUI controls. The constructor fills InfoPanel with a box using
' the "Info" template and NaviPanel with a windowless box using the "rInfo" template, each docked
' to fill its panel. On Load, each box gets its own ID as its page id and then runs UI_Load.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Client
Imports FlexCel.XlsAdapter
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Common.Resources
Imports System.Data.SqlClient
Imports velvatix.UI.Web.WebUIParts
Imports System.Web

Partial Public Class Info

    Dim _xls As XlsFile = Nothing
    Dim _command As String = String.Empty
    Dim _argument As String = String.Empty


    Private Sub Info_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each box's _pageId is set from its own ID before that box's UI_Load call.
        info._pageId = info.ID.ToString
        info.UI_Load()
        rinfo._pageId = rinfo.ID.ToString
        rinfo.UI_Load()
    End Sub


    Private WithEvents info As New HtmlBoxUI
    Private WithEvents rinfo As New HtmlBoxUI

    Public Sub New()
        InitializeComponent()

        info = New HtmlBoxUI    ''Start information frame
        info.template = "Info"
        Me.InfoPanel.Controls.Add(info)
        info.Dock = DockStyle.Fill

        rinfo = New HtmlBoxUI    ''Start navigation frame
        rinfo.template = "rInfo"
        Me.NaviPanel.Controls.Add(rinfo)
        rinfo.Dock = DockStyle.Fill
        rinfo.IsWindowless = True
    End Sub

End Class
