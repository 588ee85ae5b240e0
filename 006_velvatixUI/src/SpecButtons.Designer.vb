<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SpecButtons
    Inherits Gizmox.WebGUI.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Release designer-created objects by disposing the container. Code outside 
        ' the designer should not interlace with designer-created objects in any way.
        Dim objectsToDispose As New List(Of IDisposable)
        For Each obj In Me.Controls
            If TypeOf obj Is Gizmox.WebGUI.Forms.Button Then
                RemoveHandler DirectCast(obj, Gizmox.WebGUI.Forms.Button).Click, AddressOf Buttons_Click
            End If
            If TypeOf obj Is IDisposable Then
                objectsToDispose.Add(DirectCast(obj, IDisposable))
            End If
        Next
        For Each obj As IDisposable In objectsToDispose
            obj.Dispose()
        Next
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnFirst = New Gizmox.WebGUI.Forms.Button()
        Me.btnPrevious = New Gizmox.WebGUI.Forms.Button()
        Me.btnNavPosition = New Gizmox.WebGUI.Forms.Button()
        Me.btnQuery = New Gizmox.WebGUI.Forms.Button()
        Me.btnNext = New Gizmox.WebGUI.Forms.Button()
        Me.btnLast = New Gizmox.WebGUI.Forms.Button()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.btsClose = New Gizmox.WebGUI.Forms.Button()
        Me.ExtendedDesc = New Gizmox.WebGUI.Forms.Label()
        Me.btsCmd = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'btnFirst
        '
        Me.btnFirst.BackColor = System.Drawing.Color.Transparent
        Me.btnFirst.CustomStyle = "F"
        Me.btnFirst.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnFirst.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnFirst.Location = New System.Drawing.Point(459, 0)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(43, 26)
        Me.btnFirst.TabIndex = 2
        Me.btnFirst.Text = "|<<"
        '
        'btnPrevious
        '
        Me.btnPrevious.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevious.CustomStyle = "F"
        Me.btnPrevious.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnPrevious.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnPrevious.Location = New System.Drawing.Point(502, 0)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(42, 26)
        Me.btnPrevious.TabIndex = 2
        Me.btnPrevious.Text = "<"
        '
        'btnNavPosition
        '
        Me.btnNavPosition.AutoSize = True
        Me.btnNavPosition.BackColor = System.Drawing.Color.Transparent
        Me.btnNavPosition.CustomStyle = "F"
        Me.btnNavPosition.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnNavPosition.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnNavPosition.Location = New System.Drawing.Point(544, 0)
        Me.btnNavPosition.Name = "btnNavPosition"
        Me.btnNavPosition.Size = New System.Drawing.Size(144, 26)
        Me.btnNavPosition.TabIndex = 2
        Me.btnNavPosition.Text = "Record __/__"
        '
        'btnQuery
        '
        Me.btnQuery.BackColor = System.Drawing.Color.Transparent
        Me.btnQuery.CustomStyle = "F"
        Me.btnQuery.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnQuery.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnQuery.Location = New System.Drawing.Point(688, 0)
        Me.btnQuery.Name = "btnQuery"
        Me.btnQuery.Size = New System.Drawing.Size(37, 26)
        Me.btnQuery.TabIndex = 2
        Me.btnQuery.Text = "V"
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.CustomStyle = "F"
        Me.btnNext.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnNext.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnNext.Location = New System.Drawing.Point(725, 0)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(42, 26)
        Me.btnNext.TabIndex = 2
        Me.btnNext.Text = ">"
        '
        'btnLast
        '
        Me.btnLast.BackColor = System.Drawing.Color.Transparent
        Me.btnLast.CustomStyle = "F"
        Me.btnLast.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btnLast.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btnLast.Location = New System.Drawing.Point(767, 0)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(42, 26)
        Me.btnLast.TabIndex = 2
        Me.btnLast.Text = ">>|"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(836, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "          "
        '
        'btsClose
        '
        Me.btsClose.CustomStyle = "F"
        Me.btsClose.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btsClose.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btsClose.Location = New System.Drawing.Point(873, 0)
        Me.btsClose.Name = "btsClose"
        Me.btsClose.Size = New System.Drawing.Size(30, 26)
        Me.btsClose.TabIndex = 4
        Me.btsClose.Text = "X"
        Me.btsClose.UseVisualStyleBackColor = True
        '
        'ExtendedDesc
        '
        Me.ExtendedDesc.CustomStyle = "F"
        Me.ExtendedDesc.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.ExtendedDesc.Location = New System.Drawing.Point(247, 0)
        Me.ExtendedDesc.Name = "ExtendedDesc"
        Me.ExtendedDesc.Size = New System.Drawing.Size(212, 26)
        Me.ExtendedDesc.TabIndex = 2
        Me.ExtendedDesc.Text = "_"
        Me.ExtendedDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btsCmd
        '
        Me.btsCmd.BackColor = System.Drawing.Color.Transparent
        Me.btsCmd.CustomStyle = "F"
        Me.btsCmd.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btsCmd.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btsCmd.Location = New System.Drawing.Point(809, 0)
        Me.btsCmd.Name = "btnCmd"
        Me.btsCmd.Size = New System.Drawing.Size(29, 26)
        Me.btsCmd.TabIndex = 4
        Me.btsCmd.Text = "C"
        '
        'SpecButtons
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Controls.Add(Me.ExtendedDesc)
        Me.Controls.Add(Me.btnFirst)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnNavPosition)
        Me.Controls.Add(Me.btnQuery)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnLast)
        Me.Controls.Add(Me.btsCmd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btsClose)
        Me.Size = New System.Drawing.Size(900, 22)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents btnNavPosition As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Public WithEvents btsClose As Gizmox.WebGUI.Forms.Button
    Public WithEvents btnFirst As Gizmox.WebGUI.Forms.Button
    Public WithEvents btnPrevious As Gizmox.WebGUI.Forms.Button
    Public WithEvents btnQuery As Gizmox.WebGUI.Forms.Button
    Public WithEvents btnNext As Gizmox.WebGUI.Forms.Button
    Public WithEvents btnLast As Gizmox.WebGUI.Forms.Button
    Public WithEvents ExtendedDesc As Gizmox.WebGUI.Forms.Label
    Public WithEvents btsCmd As Gizmox.WebGUI.Forms.Button

End Class
