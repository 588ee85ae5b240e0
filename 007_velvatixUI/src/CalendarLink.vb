' Adds a small calendar link to the right of a chosen text box; clicking DateLink opens
' DateSelector for that box. The link's visibility, and that of an optional label, follow the text
' box's visibility. Load sizes and places the control, sets the calendar image, and makes the
' box's Text binding update the source on every change. Clicks, validation and key presses all go
' through the overridable RouteCommand. DateTextBox must be set before Load, since Load returns
' early when it is Nothing.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.BO

Public Class CalendarLink

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to whichever text box is assigned through
    ''' DateTextBox.
    ''' </summary>
    Private WithEvents _dateTextBox As TextBox = Nothing
    Private WithEvents _label As Label = Nothing

    <DesignOnly(False)> _
      <Browsable(True)> _
      <Bindable(False)> _
      <Category("Date Link Setup")> _
      <[ReadOnly](False)> _
      <Description("Select the text box this query link attached to")> _
      Public Property DateTextBox() As TextBox
        Get
            Return _dateTextBox
        End Get
        Set(ByVal value As TextBox)
            _dateTextBox = value
        End Set
    End Property

    <Browsable(True)> _
    <Bindable(False)> _
    <Description("Krypton Label")> _
    <DesignOnly(False)> _
    <Category("Date Link Setup")> _
    <[ReadOnly](False)> _
    Public Property LinkLabel() As Label
        Get
            Return _label
        End Get
        Set(ByVal value As Label)
            _label = value
        End Set
    End Property


    Private Sub LinkClicked(ByVal sender As Object, ByVal e As EventArgs) Handles DateLink.Click
        RouteCommand("Query")
    End Sub

    ''' <summary>
    ''' Hiding the text box hides its calendar link and label with it.
    ''' </summary>
    Private Sub _dateTextBox_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _dateTextBox.VisibleChanged
        If Not _dateTextBox Is Nothing Then
            Me.Visible = _dateTextBox.Visible
        End If
        If Not _label Is Nothing Then
            _label.Visible = _dateTextBox.Visible
        End If
    End Sub

    Private Sub CalendarLink_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If DateTextBox Is Nothing Then Return
        DateTextBox.Tag = String.Empty
        Me.TabStop = False
        DateLink.TabStop = False
        ' OnPropertyChanged makes a date written into the box by the selector reach the data
        ' source without waiting for validation.
        For Each bnd As Binding In DateTextBox.DataBindings
            If bnd.PropertyName = "Text" Then
                bnd.DataSourceUpdateMode = DataSourceUpdateMode.OnPropertyChanged
            End If
        Next
        Me.Size = New Drawing.Size(23, 20)
        ' Sits flush against the box's right edge at the same top. For example, a box at X=100
        ' with width 120 puts this control at X=220.
        Me.Location = New Point(_dateTextBox.Location.X + _dateTextBox.Width, _dateTextBox.Location.Y)
        If Not _label Is Nothing Then
            _label.TabStop = False
        End If
        DateLink.Image = velvatixRes.ResImg("miniCalendar")
        DateLink.Text = String.Empty
        If _dateTextBox Is Nothing Then
            Return
        End If
    End Sub

    Protected Overridable Sub RouteCommand(ByVal cmd As String)
        ' In the designer, clicks never open the selector.
        If Me.DesignMode Then
            Return
        End If
        Try
            ' Only "Query" acts. The listed commands return at once, and others such as "Amend"
            ' and "AmendKey" match no case, so in this class they have no effect.
            Select Case cmd
                Case "Help"
                    Return
                Case "Select"
                    Return
                Case "Complete"
                    Return
                Case "Escape"
                    Return

                Case "Query"
                    If DateTextBox Is Nothing Then Return
                    ' Read-only or disabled boxes do not open the selector.
                    If DateTextBox.ReadOnly OrElse Not _dateTextBox.Enabled Then Return
                    DateSelector.SelectValue(_dateTextBox, "", Nothing)
                    ' Focus goes back to the text box after the selector returns.
                    _dateTextBox.Focus()
            End Select
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after the text box is validated, despite the handler's name, and sends "Amend".
    ''' </summary>
    Private Sub _linkTextBox_TextChanged(sender As Object, e As EventArgs) Handles _dateTextBox.Validated
        RouteCommand("Amend")
    End Sub

    Private Sub _linkTextBox_KeyDown(sender As Object, e As KeyPressEventArgs) Handles _dateTextBox.KeyPress
        RouteCommand("AmendKey")
    End Sub
End Class
