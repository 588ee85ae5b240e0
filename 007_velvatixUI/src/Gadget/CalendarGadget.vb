' Dashboard gadget that shows a month calendar and, when its date changes, writes the chosen date
' into a dashboard variable named by its From setting. Settings live as an XElement in _settings:
' LoadUIGadget reads them from the GAD repository or seeds and saves defaults, OpenSettingsDialog
' shows them in CalendarGadgetSettings, and DialogClosed writes the edited values back, saves them
' and calls RefreshUI to apply the border. Context menu items forward their tag to the base class
' command routing.
Imports System.Resources
Imports System.Web
Imports System.Xml
Imports System.Xml.XPath
Imports velvatix
Imports velvatix.Helper
Imports velvatix.Reflection
Imports velvatix.DAL
Imports Gizmox.WebGUI.Forms

Namespace Gadget
Public Partial Class CalendarGadget : Inherits velvatix.UI.Gadget.UIGadget
    ''' <summary>
    ''' Sets a provisional id from the hash of a new GUID; LoadUIGadget later replaces it with the
    ''' stored gadget id.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _gadgetID = Guid.NewGuid.GetHashCode

        Localization.LocalizeMenuStrip(Me.mnuCalendar)

        ' The close button opens the localized calendar menu as its drop-down, so every menu
        ' command is reached from it.
        Me.btnClose.DropDownMenu = mnuCalendar
        Me.btnClose.Width = 15

        ' set menu items icons:
        cmnOpen.Icon = velvatixRes.ResImg("miniFolder.gif", True, Nothing)
        cmnSettings.Icon = velvatixRes.ResImg("miniSettings.png", True, Nothing)
        cmnDelete.Icon = velvatixRes.ResImg("miniDelete.gif", True, Nothing)
        ' The close item takes the clear icon from the search box skin instead of from a velvatix
        ' resource.
        cmnClose.Icon = New Gizmox.WebGUI.Common.Resources.SkinResourceHandle(GetType(Gizmox.WebGUI.Forms.Skins.SearchTextBoxSkin), "Clear.gif")

    End Sub

    ''' <summary>
    ''' The dialog is filled from the current _settings, so LoadUIGadget must have run first. The
    ''' FormClosing handler is attached before ShowDialog so that the dialog result reaches
    ''' DialogClosed.
    ''' </summary>
    Public Overrides Sub OpenSettingsDialog()
        Dim MySettings As CalendarGadgetSettings
        Dim ly As XElement

        MySettings = New CalendarGadgetSettings
        Using MySettings
            ly = Me.LayoutToXML

            MySettings.FromKryptonTextBox.Text = Nz(_settings...<From>.Value, String.Empty)
            MySettings.chkBorder.Checked = CType(Nz(_settings...<ShowBorder>.Value, False), Boolean)

            AddHandler MySettings.FormClosing, AddressOf DialogClosed
            MySettings.ShowDialog()
        End Using


    End Sub

    ''' <summary>
    ''' On a first load the repository returns an empty string. The defaults are then built from the
    ''' base layout plus empty From and To elements and saved at once, so later loads take the Else
    ''' branch and parse the stored XML.
    ''' </summary>
    Public Overrides Sub LoadUIGadget(ByVal GadgetId As String)
        Dim Settings As String
        Dim gadR As velvatix.BO.RFMSCRepository

        gadR = New velvatix.BO.RFMSCRepository("GAD")
        ' Load settings from database. If not found, then return empty string.
        Settings = gadR.LoadFromRepository(GadgetId, False)

        ' if this is the first load after Gadget creation, then Settings will be empty
        ' because we have not stored the default settings.
        ' we store them now so the next settings load of this gadget will read them.
        If String.IsNullOrEmpty(Settings) Then
            _settings = MyBase.LayoutToXML()

            ' add default settings:

            _settings.InsertUpdate(<From></From>)
            _settings.InsertUpdate(<To></To>)

            ' store default settings:
            SaveGadgetSettings()
        Else
            _settings = XElement.Parse(Settings)
        End If

        Me._gadgetID = GadgetId

        Me.Head.Text = SatResourceProxy.ResStr("Calendar")

        ' All three borders are cleared here; RefreshUI adds the outer border back only when
        ' ShowBorder is True.
        Me.GPanel.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.MonthCalendar1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None


    End Sub

    Public Overrides Sub RefreshUI(Optional NewSettings As System.Xml.Linq.XElement = Nothing, _
                                   Optional ByVal GetLatestParameters As Boolean = True)

        Dim ShowBorder As Boolean

        ' The border follows the ShowBorder element of _settings. True gives a fixed single
        ' 1-pixel border, and anything else gives none.
        ShowBorder = CType(Nz(_settings...<ShowBorder>.Value, False), Boolean)
        If ShowBorder Then
            Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
            Me.BorderWidth = CType(1, Gizmox.WebGUI.Forms.BorderWidth)
        Else
            Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
            Me.BorderWidth = CType(0, Gizmox.WebGUI.Forms.BorderWidth)
        End If

    End Sub

    Public Overrides Sub UpdateParameters()

    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCalendar1.DateChanged
        Dim FromP As String, ToP As String

        ' Covers a date change that arrives before settings exist by seeding and saving the same
        ' defaults that LoadUIGadget uses.
        If _settings Is Nothing Then
            _settings = MyBase.LayoutToXML()

            ' add default settings:
            _settings.InsertUpdate(<From></From>)
            _settings.InsertUpdate(<To></To>)
            ' store default settings:
            SaveGadgetSettings()
        End If

        FromP = Nz(_settings...<From>.Value, String.Empty)
        ' Only a From value of P0 through P10 is treated as a dashboard variable, because the
        ' pattern admits exactly those eleven names. The date is passed as text with a four-digit
        ' year and two-digit month and day. Any other From value, including an empty one, leaves
        ' the dashboard unchanged.
        ToP = Nz(_settings...<To>.Value, String.Empty)

        ' indicates that this gadget is selected/clicked so it should set the dashboard variable to its current value, which is the selected calendar date
        If FromP.MatchesRegExp("^P[0-9]$|^P10$", True) Then MyDashboard().SetDDBVariables(FromP, String.Format("{0:yyyy-MM-dd}", MonthCalendar1.Value), False)

    End Sub

    Protected Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        Dim MySettings As CalendarGadgetSettings

        Try
            If Sender IsNot Nothing AndAlso TypeOf Sender Is CalendarGadgetSettings Then
                MySettings = CType(Sender, CalendarGadgetSettings)

                If MySettings.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK Then
                    ' Settings are rebuilt from the base layout rather than edited in place, and
                    ' then the trimmed From text and the border flag are added.
                    _settings = MyBase.LayoutToXML()

                    _settings.InsertUpdate(<From><%= MySettings.FromKryptonTextBox.Text.Trim %></From>)
                    _settings.InsertUpdate(<ShowBorder><%= MySettings.chkBorder.Checked %></ShowBorder>)


                    ' Saving comes before RefreshUI, which reads the new ShowBorder value from
                    ' _settings.
                    SaveGadgetSettings()

                    RefreshUI(Nothing, True)

                End If

            End If
        Catch ex As Exception
            ' Errors are logged instead of being thrown, so the base DialogClosed cleanup below
            ' still runs.
            TextLogger.Log(ex)
        End Try

        ' Call cleanup code on base class.
        MyBase.DialogClosed(Sender, e)

    End Sub

    Private Sub ContextMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnDelete.Click, _
                                                                                                cmnSettings.Click, _
                                                                                                cmnOpen.Click, _
                                                                                                cmnClose.Click

        ' Each item's Tag holds its command name, which is lowercased before routing, so one
        ' handler serves all four items.
        Dim Action As String = DNz(CType(sender, MenuItem).Tag, String.Empty).ToLower

        RouteCommand(Action)

    End Sub

End Class
End Namespace
