' Lists the available query definitions in ListView1 and lets the user pick one to run. On load,
' the action bar gets an Extract command and its special buttons, and the list layout saved under
' IsolatedFileName is restored, with the column set GridExCol_QDR as the fallback. Extract, Select
' or Enter on the list fetch the chosen query by its id and send a clone of it to the QDSUI part
' through SendCmd. Other commands go to the base class.
Imports velvatix.BO
Imports velvatix.Helper
Imports System.ComponentModel
Imports velvatix.BO.SQLBuilder

Public Class QDRUI

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Run Query")
        End Get
    End Property

    Public Overrides Function GetIdValue() As Object
        Return "QDRUI" 'QD list is singleton
    End Function
    ''' <summary>
    ''' This is the same string as the id, so the saved list layout is stored and read under
    ''' "QDRUI".
    ''' </summary>
    Public Overrides ReadOnly Property IsolatedFileName As String
        Get
            Return "QDRUI"
        End Get
    End Property

    Public Overrides Sub RefreshUIPart()
        Me.ListView1.Update()
    End Sub

    Private Sub QDRUI_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' Skips all runtime setup while in the designer.
        If DesignMode Then Exit Sub
        Try
            ActionBar1.Cmds = New String() {"Extract"}
            ActionBar1.SpecCmd1 = "NoFilter"
            ActionBar1.SpecCmd2 = "Refresh"
            ActionBar1.MakeupMyButtons()
            ListView1.LoadLayout(Me.IsolatedFileName)
            ListView1.DecorateMeWithLayout(GridExCol_QDR)
        Catch ex As Exception
            ' If the saved layout cannot be loaded, the columns are arranged from GridExCol_QDR
            ' before decorating, so the list still shows the default column set.
            ListView1.ArrangeMyColumnsWithLayout(GridExCol_QDR)
            ListView1.DecorateMeWithLayout(GridExCol_QDR)
        End Try
        ' These formatting steps run after either branch above.
        ListView1.HookAlternatingFormat()
        ListView1.RemoveAllFilters()
        ListView1.SetFirstCurrentCell()
        ListView1.HideSelectColumn()
        Me.CmsListView1.TargetList = ListView1
    End Sub

    ''' <summary>
    ''' Column definitions in display order, shared by all instances. Some entries pass a second
    ''' string to the two-argument GridExCol constructor.
    ''' </summary>
    Private Shared GridExCol_QDR() As ListViewExtension.GridExCol = _
                {New ListViewExtension.GridExCol("QdId"),
                New ListViewExtension.GridExCol("Description"),
                New ListViewExtension.GridExCol("Owner"),
                New ListViewExtension.GridExCol("Share"),
                New ListViewExtension.GridExCol("QuerySource", "Q0"),
                New ListViewExtension.GridExCol("AnalQ1", "Q1"),
                New ListViewExtension.GridExCol("AnalQ2", "Q2"),
                New ListViewExtension.GridExCol("AnalQ3", "Q3"),
                New ListViewExtension.GridExCol("AnalQ4", "Q4"),
                New ListViewExtension.GridExCol("AnalQ5", "Q5"),
                New ListViewExtension.GridExCol("AnalQ6", "Q6"),
                New ListViewExtension.GridExCol("AnalQ7", "Q7"),
                New ListViewExtension.GridExCol("AnalQ8", "Q8"),
                New ListViewExtension.GridExCol("AnalQ9", "Q9")}

    Protected Overrides Sub RouteCommand(ByVal cmd As String)
        Try
            Select Case cmd
                Case "Extract", "Select"
                    ' The layout is saved only when saving on close is enabled and _List is set.
                    If _SaveLayoutOnClose AndAlso _List IsNot Nothing Then Me.ListView1.SaveLayout(Me.IsolatedFileName)
                    ' The selected row's Tag holds the query id. With no row selected this line
                    ' throws, and the catch reports it through SendMsg.
                    Dim qdid = ListView1.SelectedItem.Tag.ToString
                    Dim _QD As QD = QD.GetQD(qdid)
                    ' QDSUI receives a clone made from the fetched query with the same id, not the
                    ' QD object returned by GetQD.
                    Me.SendCmd("QDSUI", _QD.CloneQD(qdid))
                Case Else
                    MyBase.RouteCommand(cmd)
            End Select
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

    Private Function GetCurrentQDInfo() As QDinfo
        ' Returns the selected row's Tag as a QDinfo. With no selection it calls BusinessRuleStop,
        ' and Return Nothing is reached only if that call returns.
        If ListView1.SelectedItem IsNot Nothing Then
            Return ListView1.SelectedItem.Tag
        Else
            ExceptionThower.BusinessRuleStop("Please select a query to run")
        End If
        Return Nothing
    End Function


    Protected Overrides Sub ListView1_KeyDown(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        ' Enter (character 13) runs Extract through the action bar, the same path as pressing the
        ' button.
        If e.KeyChar = Chr(Keys.Enter) Then
            ActionBar1.RunCommand("Extract")
        End If
    End Sub

End Class
