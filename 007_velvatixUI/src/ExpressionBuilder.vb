' Shows a modal dialog where the user names a computed column, writes its expression, and picks
' text, number or date as its type. Each shared Build overload creates the form, hooks the
' caller's DialogClosed to FormClosing and shows it. On Load the field list is filtered and bound,
' and fields are then inserted into the expression by double-click or drag. The text box's
' selection is saved when it loses focus, so inserts land where the user was editing. On OK the
' inputs are validated, and the result is left in _f before the form closes.
Imports velvatix.Helper
Imports velvatix.Enums
Imports System.ComponentModel
Imports velvatix.BO.SQLBuilder

Public Class ExpressionBuilder

    Dim _dic As String = String.Empty
    Dim _fieldType As String = String.Empty
    Public _reportedFields As IEnumerable(Of Field)
    ''' <summary>
    ''' The reported fields minus the one whose code matches the name box. Once Load has set it, row
    ''' lookups use this list, so they match what the ListView is bound to.
    ''' </summary>
    Private _shownFields As IEnumerable(Of Field)
    ''' <summary>
    ''' Set only by a successful OK. It holds the new field with its code, type and expression.
    ''' </summary>
    Public _f As Field

    ''' <summary>
    ''' Caret position and selection length saved when the text box loses focus; field codes are
    ''' inserted there.
    ''' </summary>
    Private start As Integer = 0
    Private len As Integer = 0

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal Dictionary As String, ByVal editingExpression As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ExpressionTextBox.Text = editingExpression
        _dic = Dictionary
    End Sub

    Public Shared Sub Build(ByVal Dic As String, ByVal FieldList As IEnumerable(Of Field), ByVal Target As IDialogClosing, Optional ByVal dlgName As String = "")
        ' Opens with an empty expression, for defining a new column.
        Using frm As ExpressionBuilder = New ExpressionBuilder(Dic, String.Empty)
            With frm
                .Name = dlgName
                ._reportedFields = FieldList
                ._dic = Dic
                ' Closing the form, by OK or otherwise, raises the caller's DialogClosed. The
                ' Using block disposes the form once ShowDialog returns.
                AddHandler .FormClosing, AddressOf Target.DialogClosed
                .ShowDialog()
            End With
        End Using
    End Sub

    Public Shared Sub Build(ByVal ExpressionField As Field, ByVal dic As String, ByVal FieldList As IEnumerable(Of Field), ByVal Target As IDialogClosing, Optional ByVal dlgName As String = "")
        ' Opens with an existing field's expression, code and type filled in.
        Using frm As ExpressionBuilder = New ExpressionBuilder(dic, ExpressionField.Expression)
            With frm
                .Name = dlgName
                ._reportedFields = FieldList
                AddHandler .FormClosing, AddressOf Target.DialogClosed
                .UDOName.Text = ExpressionField.MyCode
                ' Maps the stored type to a radio button: N to number, SD or SP to date, anything
                ' else to text.
                Select Case ExpressionField.FType
                    Case "N"
                        .radNumber.Checked = True
                    Case "SD", "SP"
                        .radDateType.Checked = True
                    Case Else
                        .radText.Checked = True
                End Select
                .ShowDialog()
            End With
        End Using
    End Sub

    Private Sub ExpressionBuilder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With ListView1
            .DragTargets = New Gizmox.WebGUI.Forms.Control() {ExpressionTextBox}
        End With

        ' Leaving out the field named in the name box keeps an edited column from being offered in
        ' its own expression. With no reported fields, nothing is bound.
        If Not _reportedFields Is Nothing Then
            Dim filteredList As List(Of Field) = New List(Of Field)
            For Each rf In _reportedFields
                If rf.MyCode <> UDOName.Text Then filteredList.Add(rf)
            Next
            ListView1.DataSource = filteredList
            _shownFields = filteredList

            ' Only the Code, Descriptn and Type columns stay visible, with fixed widths; every
            ' other bound column is hidden.
            For Each c As Gizmox.WebGUI.Forms.ColumnHeader In ListView1.Columns
                If (c.Label.MatchesRegExp("^Code$", True)) Then
                    c.Visible = True
                    c.Width = 150
                ElseIf (c.Label.MatchesRegExp("Descriptn", True)) Then
                    c.Visible = True
                    c.Width = 300
                ElseIf (c.Label.MatchesRegExp("Type", True)) Then
                    c.Visible = True
                    c.Width = 50
                Else
                    c.Visible = False
                End If
            Next
        End If

        btnHelp.Text = SatResourceProxy.ResStr("Help")
        ' The help button is built in code rather than by the designer and is placed into the
        ' Expression header.
        Expression.Header = btnHelp

        Localization.Localize(Me)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' An empty name, or a name of spaces alone, is rejected here.
        If String.IsNullOrWhiteSpace(UDOName.Text) Then
            ErrorProvider1.SetError(UDOName, SatResourceProxy.ResStr("UDONameCannotbeEmpty"))
            Exit Sub
        Else
            ErrorProvider1.SetError(UDOName, "")
        End If

        ' The trimmed name is compared, ignoring case, only with the fields before the first one
        ' that is not new; the loop stops there.
        For Each fld As Field In If(_shownFields, _reportedFields)
            If Not fld.IsNew Then
                Exit For
            End If

            If UDOName.Text.Trim.ToUpper = fld.MyCode.ToUpper Then
                ErrorProvider1.SetError(UDOName, SatResourceProxy.ResStr("ColumnNameExisted"))
                Exit Sub
            End If
        Next

        ' Unlike the name check, this lets an expression of spaces alone pass.
        If String.IsNullOrEmpty(ExpressionTextBox.Text) Then
            ErrorProvider1.SetError(ExpressionTextBox, SatResourceProxy.ResStr("ExpressionCannotbeEmpty"))
            Exit Sub
        Else
            ErrorProvider1.SetError(ExpressionTextBox, "")
        End If

        ' Saving maps text to an empty type, number to N and date to SD, so a field loaded as SP
        ' comes back as SD.
        If radText.Checked Then
            _fieldType = String.Empty
        ElseIf radNumber.Checked Then
            _fieldType = "N"
        ElseIf radDateType.Checked Then
            _fieldType = "SD"
        End If

        _f = New Field("", UDOName.Text, "", _fieldType, False)
        _f.Expression = ExpressionTextBox.Text

        ' Close raises FormClosing, so the handler added in Build runs after _f and DialogResult
        ' are set.
        Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
        Me.Close()
    End Sub

#Region "Expression"

    ''' <summary>
    ''' Clicking or dragging from the list moves focus off the text box, so its selection is
    ''' captured here first.
    ''' </summary>
    Private Sub ExpressionTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExpressionTextBox.LostFocus, ExpressionTextBox.Validating
        start = ExpressionTextBox.SelectionStart
        len = ExpressionTextBox.SelectionLength
    End Sub

    Private Sub Grid_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Dim f As Field = ListView1.CurrentRow.DataRow(If(_shownFields, _reportedFields))
        ' A start of -1 means append at the end. Min clamps a stale position: with text "X+" and
        ' start 5, the code goes in at 2. The len saved characters are then replaced by the field
        ' code.
        If start = -1 Then start = ExpressionTextBox.Text.Length

        start = Math.Min(start, ExpressionTextBox.Text.Length)

        ExpressionTextBox.Select(start, len)
        ExpressionTextBox.SelectedText = f.MyCode
    End Sub

    Private Sub ExpressionTextBox_DragDrop(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DragEventArgs) Handles ExpressionTextBox.DragDrop
        Try
            ' The dragged ListView's current row is resolved against the same list it is bound to.
            Dim fld As Field = CType(CType(e.Data.GetData(GetType(Gizmox.WebGUI.Forms.ListView)), Gizmox.WebGUI.Forms.ListView).CurrentRow.DataRow(If(_shownFields, _reportedFields)), Field)

            If start = -1 Then start = ExpressionTextBox.Text.Length

            start = Math.Min(start, ExpressionTextBox.Text.Length)

            ExpressionTextBox.Select(start, len)
            ExpressionTextBox.SelectedText = fld.MyCode
        Catch ex As Exception
            Helper.TextLogger.Log(ex)
        End Try
    End Sub
#End Region

    Private WithEvents btnHelp As New Gizmox.WebGUI.Forms.Button

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim helpText = _
            <txt>
New syntax specification:

1.	Operators
•	+ 
•	-
•	*
•	/
•	\ (div)
•	(for text)
•	%
•	! (not)

Example : 

•	(X+ Y)/Z – where X,Y,Z are column name

2.	Condition
If(condition,TrueValue,FalseValue)

	You can have expressions nested freely.

Example :
	If(AMOUNT > 0,”D”,”C”) – Return D if amount > 0, C if not
	If(AMOUNT > 0,”D”,”C”) – Return D if amount > 0, C if not

3.	Functions

•	Now As DateTime

•	Today As Date

•	Nz(str As String) – if str is null, return empty string

•	Trim(str As String) As String

•	TrimStart( str As String) As String

•	TrimEnd( str As String) As String

•	Format( value As Object,  style As String) As String

•	Lower( value As String) As String

•	Upper( value As String) As String

•	WCase( value As String) As String

•	Year( d As DateTime) As Integer

•	Month( d As DateTime) As Integer

•	Day( d As DateTime) As Integer

•	SDate( DateStr As String) As Date

•	SPeriod( DateStr As String) As String

•	Replace( base As String,  search As String,  repl As String) As String

•	Substr(s As String, from As Integer, Optional len As Integer) As String

•	Abs( val As Decimal) As Decimal

•	Int( value As Object) As Integer

•	Dec( value As Object) As Decimal

•	ChCR() As String

•	ChLF() As String

•	ChCRLF() As String

                       </txt>
        ' Value yields the literal's inner text, which ConfirmDialog then shows.
        Dim txt = helpText.Value

        ConfirmDialog.Confirm(txt)
    End Sub
End Class
