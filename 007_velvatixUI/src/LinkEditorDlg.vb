' Shows a dialog where the user pairs master fields with fields of a linked source, and returns
' those pairs to the caller. The constructor used picks the mode: either a master field set plus a
' lookup code, or two table codes. On Load, link controls 1 to 9 get the master fields, controls
' 10 to 18 get the lookup or detail fields, and O1TextBox gets the master node. After closing, the
' caller checks DialogResult and then reads GetLookupDic and GetChildrenSchema.
Imports Gizmox
Imports Gizmox.WebGUI
Imports Gizmox.WebGUI.Forms
Imports Csla
Imports Csla.Data
Imports System.Data.SqlClient
Imports velvatix.BO.Security
Imports velvatix.Helper

Public Class LinkEditorDlg
    Inherits Form
    Implements IDialogClosing

#Region " Dialog code "

    ''' <summary>
    ''' Lookup code. Load uses the field-set mode only when this is non-empty and _mFields is set.
    ''' GetChildrenSchema returns it unchanged.
    ''' </summary>
    Private _lookup As String = String.Empty
    Private _master As String = String.Empty
    Private _masteList As List(Of BO.SQLBuilder.Field)
    Private _masterNode As String = String.Empty
    Private _details As String = String.Empty
    Private _detailsList As List(Of BO.SQLBuilder.Field)
    
    ''' <summary>
    ''' Master field set passed to the lookup-mode constructor. It stays Nothing otherwise, which
    ''' sends Load down the table-code branch.
    ''' </summary>
    Private _mFields As BO.SQLBuilder.QDAFields

    ''' <summary>
    ''' Field set parsed on Load from the FieldText of the lookup's QDA.
    ''' </summary>
    Private _lFields As BO.SQLBuilder.QDAFields
#End Region

#Region " Methods "
    ''' <summary>
    ''' Leaves every field at its default, so Load takes the table-code branch with empty codes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal masterFields As BO.SQLBuilder.QDAFields, ByVal plookup As String, ByVal masterNode As String)
        InitializeComponent()
        _mFields = masterFields
        _lookup = plookup
        _masterNode = masterNode
    End Sub

    Public Sub New(ByVal master As String, ByVal detail As String, ByVal masterNode As String)
        InitializeComponent()
        _master = master
        _details = detail
        _masterNode = masterNode
    End Sub

    Private Sub LinkEditorDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both conditions must hold. The table-code constructor never sets _mFields, so it always
        ' falls to Else.
        If _mFields IsNot Nothing AndAlso Not String.IsNullOrEmpty(_lookup) Then
            Me.QueryLink1.LinkSource = _mFields
            Me.QueryLink2.LinkSource = _mFields
            Me.QueryLink3.LinkSource = _mFields
            Me.QueryLink4.LinkSource = _mFields
            Me.QueryLink5.LinkSource = _mFields
            Me.QueryLink6.LinkSource = _mFields
            Me.QueryLink7.LinkSource = _mFields
            Me.QueryLink8.LinkSource = _mFields
            Me.QueryLink9.LinkSource = _mFields
            ' If GetQDA or Parse throws, the exception is swallowed. Controls 1 to 9 are already
            ' bound, but controls 10 to 18 get no source.
            Try
                _lFields = BO.SQLBuilder.QDAFields.Parse(BO.SQLBuilder.QDA.GetQDA(_lookup).FieldText)
                Me.QueryLink10.LinkSource = _lFields
                Me.QueryLink11.LinkSource = _lFields
                Me.QueryLink12.LinkSource = _lFields
                Me.QueryLink13.LinkSource = _lFields
                Me.QueryLink14.LinkSource = _lFields
                Me.QueryLink15.LinkSource = _lFields
                Me.QueryLink16.LinkSource = _lFields
                Me.QueryLink17.LinkSource = _lFields
                Me.QueryLink18.LinkSource = _lFields
            Catch ex As Exception

            End Try
        Else
            ' Drops any field whose MyFamily contains a backslash or whose FType is "S". The
            ' detail list below uses the same filter.
            _masteList = BO.SQLBuilder.QDLocalizer.GetDecorateTableByCode(_master).Where(Function(info) Not (info.MyFamily.Contains("\") OrElse info.FType = "S")).ToList
            _detailsList = BO.SQLBuilder.QDLocalizer.GetDecorateTableByCode(_details).Where(Function(info) Not (info.MyFamily.Contains("\") OrElse info.FType = "S")).ToList

            QueryLink1.LinkSource = _masteList
            QueryLink2.LinkSource = _masteList
            QueryLink3.LinkSource = _masteList
            QueryLink4.LinkSource = _masteList
            QueryLink5.LinkSource = _masteList
            QueryLink6.LinkSource = _masteList
            QueryLink7.LinkSource = _masteList
            QueryLink8.LinkSource = _masteList
            QueryLink9.LinkSource = _masteList
            QueryLink10.LinkSource = _detailsList
            QueryLink11.LinkSource = _detailsList
            QueryLink12.LinkSource = _detailsList
            QueryLink13.LinkSource = _detailsList
            QueryLink14.LinkSource = _detailsList
            QueryLink15.LinkSource = _detailsList
            QueryLink16.LinkSource = _detailsList
            QueryLink17.LinkSource = _detailsList
            QueryLink18.LinkSource = _detailsList
        End If
        ' Runs in both modes, so the master node is always prefilled in the first row.
        Me.O1TextBox.Text = _masterNode
    End Sub

    ''' <summary>
    ''' Reads nine rows of O and L text boxes and adds each row only when both trimmed Leaf values
    ''' are non-empty, keyed by the O value. For example, O1 "A" with L1 "B" plus O2 "" with L2 "C"
    ''' gives {A: B}. If two rows share an O value, Dictionary.Add throws ArgumentException.
    ''' </summary>
    Public Function GetLookupDic() As Dictionary(Of String, String)
        Dim lookupDic As New Dictionary(Of String, String)
        If Not String.IsNullOrEmpty(O1TextBox.Text.Trim.Leaf) AndAlso Not String.IsNullOrEmpty(L1TextBox.Text.Trim.Leaf) Then lookupDic.Add(O1TextBox.Text.Trim.Leaf, L1TextBox.Text.Trim.Leaf)
        If Not String.IsNullOrEmpty(O2TextBox.Text.Trim.Leaf) AndAlso Not String.IsNullOrEmpty(L2TextBox.Text.Trim.Leaf) Then lookupDic.Add(O2TextBox.Text.Trim.Leaf, L2TextBox.Text.Trim.Leaf)
        If Not String.IsNullOrEmpty(O3TextBox.Text.Trim.Leaf) AndAlso Not String.IsNullOrEmpty(L3TextBox.Text.Trim.Leaf) Then lookupDic.Add(O3TextBox.Text.Trim.Leaf, L3TextBox.Text.Trim.Leaf)
        If Not String.IsNullOrEmpty(O4TextBox.Text.Trim.Leaf) AndAlso Not String.IsNullOrEmpty(L4TextBox.Text.Trim.Leaf) Then lookupDic.Add(O4TextBox.Text.Trim.Leaf, L4TextBox.Text.Trim.Leaf)
        If Not String.IsNullOrEmpty(O5TextBox.Text.Trim.Leaf) AndAlso Not String.IsNullOrEmpty(L5TextBox.Text.Trim.Leaf) Then lookupDic.Add(O5TextBox.Text.Trim.Leaf, L5TextBox.Text.Trim.Leaf)
        If Not String.IsNullOrEmpty(O6TextBox.Text.Trim.Leaf) AndAlso Not String.IsNullOrEmpty(L6TextBox.Text.Trim.Leaf) Then lookupDic.Add(O6TextBox.Text.Trim.Leaf, L6TextBox.Text.Trim.Leaf)
        If Not String.IsNullOrEmpty(O7TextBox.Text.Trim.Leaf) AndAlso Not String.IsNullOrEmpty(L7TextBox.Text.Trim.Leaf) Then lookupDic.Add(O7TextBox.Text.Trim.Leaf, L7TextBox.Text.Trim.Leaf)
        If Not String.IsNullOrEmpty(O8TextBox.Text.Trim.Leaf) AndAlso Not String.IsNullOrEmpty(L8TextBox.Text.Trim.Leaf) Then lookupDic.Add(O8TextBox.Text.Trim.Leaf, L8TextBox.Text.Trim.Leaf)
        If Not String.IsNullOrEmpty(O9TextBox.Text.Trim.Leaf) AndAlso Not String.IsNullOrEmpty(L9TextBox.Text.Trim.Leaf) Then lookupDic.Add(O9TextBox.Text.Trim.Leaf, L9TextBox.Text.Trim.Leaf)
        Return lookupDic
    End Function

    ''' <summary>
    ''' Returns the lookup code given to the constructor. It is empty in table-code mode.
    ''' </summary>
    Public Function GetChildrenSchema() As String
        Return _lookup
    End Function

#End Region

    Public Sub DialogClosed(Sender As Object, e As FormClosingEventArgs) Implements IDialogClosing.DialogClosed

    End Sub

    ''' <summary>
    ''' DialogResult is set before Close, so the caller can tell OK from Cancel before reading the
    ''' results.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
