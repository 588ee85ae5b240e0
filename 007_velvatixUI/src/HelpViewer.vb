' Shows help topics in a resizable form, with one link per related topic. ShowTopic builds the
' form, reads the topic text and related keys from the HelpRepository for the context's help file,
' and shows it modeless. Load applies the size shared by all instances and creates the
' related-topic links. Closing writes the size back and unhooks the link handlers.
' RelatedHelpClick swaps the displayed topic to the clicked key.
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports Gizmox.WebGUI.Forms

Public Class HelpViewer

#Region " Form Management "

#Region " Variables "

    Private Shared _height = 500
    Private Shared _width = 700
    Private Shared _mySizeChanged As Boolean
    ''' <summary>
    ''' True once a closing form has stored a size different from the one held before.
    ''' </summary>
    Public Shared Function mySizeChanged() As Boolean
        Return _mySizeChanged
    End Function
    Public Shared Property MyWidth() As Integer
        Get
            ' Never reports less than 800. For example, a stored width of 700 is returned as 800.
            Return Math.Max(_width, 800)
        End Get
        Set(ByVal value As Integer)
            ' Zero, negative or unchanged values are ignored, so they neither overwrite the stored
            ' size nor raise the changed flag.
            If value > 0 AndAlso value <> _width Then
                _width = value
                _mySizeChanged = True
            End If
        End Set
    End Property
    Public Shared Property MyHeight() As Integer
        Get
            ' Never reports less than 500 in height.
            Return Math.Max(_height, 500)
        End Get
        Set(ByVal value As Integer)
            If value > 0 AndAlso value <> _height Then
                _height = value
                _mySizeChanged = True
            End If
        End Set
    End Property

    Private Sub HelpViewer_FormClosing(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stores this form's final size so the next viewer opens with it.
        MyWidth = Width
        MyHeight = Height
        For Each lnk In Me.panelRelatedHelps.Controls ' my Width/Height shared between all instances of form
            If TypeOf lnk Is LinkLabel Then
                RemoveHandler CType(lnk, LinkLabel).Click, AddressOf Me.RelatedHelpClick
            End If
        Next
    End Sub

#End Region ' Variables ---------------------------------------------------------------

#End Region ' Form Management ---------------------------------------------------------

    Private Sub HelpViewer_KeyDown(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' ChrW(27) is the Escape key, which closes the viewer.
        If e.KeyChar = ChrW(27) Then
            Me.Close()
        End If
    End Sub

    Public Sub New()


        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private _file As String = String.Empty, _key As String = String.Empty
    Private _relatedKeys As List(Of String)

    Private Sub HelpViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The help icon is only assigned when the request's browser name matches IE or Firefox.
        If VWGContext.Current.HttpContext.Request.Browser.Browser.MatchesRegExp("^IE$|^Firefox$", True) Then Me.Icon = velvatixRes.ResIco("Help", False)
        Me.Height = MyHeight
        Me.Width = MyWidth

        ' Reversed so the links appear in the order the repository returned them.
        _relatedKeys.Reverse() 'otherwise they remain in inverse scuence 
        For Each relKey As String In _relatedKeys
            Dim btn As New LinkLabel()
            ' Keys with a family show the localized text of their leaf, and other keys show the
            ' key itself. The full key goes into Tag for RelatedHelpClick.
            If relKey.hasFamily Then
                btn.Text = SatResourceProxy.ResStr(relKey.Leaf)
            Else
                btn.Text = relKey
            End If
            btn.Tag = relKey
            AddHandler btn.Click, AddressOf Me.RelatedHelpClick
            Me.panelRelatedHelps.Controls.Add(btn)
        Next
    End Sub

    Public Shared Sub ShowTopic(ByVal topicKey As String)
        Dim h As New HelpViewer

        h._file = velvatix.Helper.Context.velvatixContext.HelpFileName
        ' The cleaned key is used for the title and topic text, while related keys are looked up
        ' with the original topicKey.
        h._key = velvatix.Helper.HelpRepository.CleanKeySuffix(topicKey)
        h.ShowTopicDescription(h._key)

        Dim HlpRepo = HelpRepository.GetHelp(h._file)
        h._relatedKeys = HlpRepo.GetRelatedKeys(topicKey)

        Dim Topic As String = HlpRepo.GetTopic(h._key)

        Try
            ' An empty topic is replaced with the localized "No Help Available" text.
            If String.IsNullOrEmpty(Topic) Then
                h.HelpBox.Text = SatResourceProxy.ResStr("No Help Available")
            Else
                h.HelpBox.Text = Topic
            End If
        Catch ex As Exception
            h.HelpBox.Text = Topic
        End Try
        h.Show()
    End Sub

    Private Sub ShowTopicDescription(ByVal key As String)
        Dim k As String = velvatix.Helper.HelpRepository.CleanKeySuffix(key)
        If k.hasFamily Then
            Me.Text = String.Format("{0}-{1}", _file, SatResourceProxy.ResStr(k.Leaf))
        Else
            Me.Text = String.Format("{0}-{1}", _file, SatResourceProxy.ResStr(k))
        End If
    End Sub

    Private Sub RelatedHelpClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim key As String = CType(CType(sender, Gizmox.WebGUI.Forms.Control).Tag, String)
            Dim HlpRepo = HelpRepository.GetHelp(_file)
            Me.HelpBox.Text = HlpRepo.GetTopic(key)
            ShowTopicDescription(key)
        Catch ex As Exception
            ' A failed lookup shows a fixed message in place of the topic and logs the exception.
            Me.HelpBox.Text = "Cannot get help"
            TextLogger.Log(ex)
        End Try
    End Sub

End Class
