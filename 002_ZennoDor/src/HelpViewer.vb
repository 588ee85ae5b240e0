' Help window that shows one topic from a help repository, with clickable links to related topics.
' ShowTopic is the entry point: it builds the form, sets the title, loads the related keys and the
' topic text, then shows the form. Load then sizes the form from the shared dimensions and adds
' one link per related key. The size lives in shared fields, so the next window opens at the size
' the last one closed at. Closing also detaches the link handlers.
Imports velvatix.Helper
Imports velvatix.Helper.spcExtensions
Imports velvatix.Helper.Context
Public Class HelpViewer : Inherits Gizmox.WebGUI.Forms.Form
    ''' <summary>
    ''' Set only by the size setters, when a new positive value differs from the stored one; nothing
    ''' here resets it.
    ''' </summary>
    Private Shared _mySizeChanged As Boolean
    Private _file As String = String.Empty
    Private _key As String = String.Empty
    Private _relatedKeys As List(Of String)
    Public Shared Function mySizeChanged() As Boolean
        Return _mySizeChanged
    End Function

    ''' <summary>
    ''' These are shared by all instances and untyped, so they hold Object, and they are read back
    ''' through MyWidth and MyHeight with a lower bound applied.
    ''' </summary>
    Private Shared _height = 500
    Private Shared _width = 700
    Public Shared Property MyWidth() As Integer
        Get
            ' Never reports less than 800, so the initial 700 reads as 800, and setting 600 stores
            ' 600 but still reads back as 800.
            Return Math.Max(_width, 800)
        End Get
        Set(ByVal value As Integer)
            If value > 0 AndAlso value <> _width Then
                _width = value
                _mySizeChanged = True
            End If
        End Set
    End Property

    Public Shared Property MyHeight() As Integer
        Get
            ' Never reports less than 500, so any stored height below 500 reads back as 500.
            Return Math.Max(_height, 500)
        End Get
        Set(ByVal value As Integer)
            If value > 0 AndAlso value <> _height Then
                _height = value
                _mySizeChanged = True
            End If
        End Set
    End Property

    Private Sub MyFormClosing(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Going through the properties means a real size change also sets the shared change flag.
        HelpViewer.MyWidth = Me.Width
        HelpViewer.MyHeight = Me.Height
    End Sub

    ''' <summary>
    ''' Also handles FormClosing: it stores the size directly into the fields without touching the
    ''' change flag, and it removes the click handlers that Load attached.
    ''' </summary>
    Private Sub HelpViewer_FormClosing(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        _height = Me.Height
        _width = Me.Width
        For Each item In Me.panelRelatedHelps.Controls
            If TypeOf item Is Gizmox.WebGUI.Forms.LinkLabel Then
                RemoveHandler CType(item, Gizmox.WebGUI.Forms.LinkLabel).Click, AddressOf RelatedHelpClick
            End If
        Next
    End Sub

    Private Sub HelpViewer_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Compares the typed character with the Escape key code converted to a character.
        If e.KeyChar = ChrW(Gizmox.WebGUI.Forms.Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub HelpViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = HelpViewer.MyHeight
        Me.Width = HelpViewer.MyWidth
        ' _relatedKeys must already be set, as ShowTopic does before Show, or this fails; the
        ' reverse happens in place, so the list keeps the new order.
        _relatedKeys.Reverse()

        For Each key In _relatedKeys
            Dim relatedHelpLink As New Gizmox.WebGUI.Forms.LinkLabel
            ' Keys that have a family show only their localized leaf, and other keys show as they
            ' are; the Tag keeps the full key for RelatedHelpClick.
            If key.hasFamily Then
                relatedHelpLink.Text = ResStr(key.Leaf)
            Else
                relatedHelpLink.Text = key
            End If
            relatedHelpLink.Tag = key
            AddHandler relatedHelpLink.Click, AddressOf RelatedHelpClick
            Me.panelRelatedHelps.Controls.Add(relatedHelpLink)
        Next
    End Sub

    Public Shared Sub ShowTopic(ByVal topicKey As String)
        Dim helpRepos As velvatix.Helper.HelpRepository

        Dim helpviewer As New HelpViewer
        helpviewer._file = velvatixContext.HelpFileName
        ' The cleaned key drives the title and the topic lookup, but related keys are looked up
        ' with the original topicKey, suffix included.
        helpviewer._key = HelpRepository.CleanKeySuffix(topicKey)

        helpviewer.ShowTopicDescription(helpviewer._key)

        helpRepos = HelpRepository.GetHelp(helpviewer._file)
        helpviewer._relatedKeys = helpRepos.GetRelatedKeys(topicKey)

        Dim helpContent As String = helpRepos.GetTopic(helpviewer._key)
        Try
            ' A null or empty topic shows a localized placeholder instead of a blank box.
            If String.IsNullOrEmpty(helpContent) Then
                helpviewer.HelpBox.Text = SatResourceProxy.ResStr("No Help Available")
                Exit Try
            End If
            helpviewer.HelpBox.Text = helpContent
        Catch ex As Exception
            helpviewer.HelpBox.Text = helpContent
        End Try
        helpviewer.Show()
    End Sub

    Private Sub ShowTopicDescription(ByVal key As String)
        Dim cleanedKey = HelpRepository.CleanKeySuffix(key)
        If cleanedKey.HasFamily Then
            Me.Text = String.Format("{0}-{1}", Me._file, ResStr(cleanedKey.Leaf))
        Else
            Me.Text = String.Format("{0}-{1}", Me._file, ResStr(cleanedKey))
        End If
    End Sub

    Private Sub RelatedHelpClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' The key comes from the Tag set in Load; if the cast, the lookup or the title update
            ' fails, a fixed message is shown and the exception is logged.
            Dim key As String = CStr(CType(sender, Gizmox.WebGUI.Forms.Control).Tag)
            Dim helpRepos = HelpRepository.GetHelp(_file)
            HelpBox.Text = helpRepos.GetTopic(key)
            ShowTopicDescription(key)
        Catch ex As Exception
            Me.HelpBox.Text = "Cannot get help"
            TextLogger.Log(ex)
        End Try
    End Sub
End Class
