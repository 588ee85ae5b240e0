' Lets the user fill in depreciation run settings for a CD profile, starting from the profile
' passed in or from the stored CD template when none is given. The constructor copies the profile
' fields into text boxes. Pressing "v" or clicking Run writes the boxes back, validates them,
' saves three fields as an XML template, and closes with OK. Escape closes with Cancel. The caller
' gets the asset list back through GetSelectedAssets.
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.BO.FA
Imports velvatix.Talend.Tools.Library
Imports velvatix.Helper.SatResourceProxy
Imports velvatix.Helper


Public Class DepreciateAsset

    Public _cdProfile As BO.FA.CD
    ''' <summary>
    ''' The constructor replaces this with the caller's list reference, so both share one list;
    ''' passing Nothing leaves it Nothing.
    ''' </summary>
    Private _selectedAssets As New List(Of String)

    Public Function GetSelectedAssets() As List(Of String)
        Return _selectedAssets
    End Function


    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Sub New(ByVal pCDProfile As BO.FA.CD, Assets As List(Of String))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' A missing profile falls back to the stored template, so the text boxes below are filled
        ' from it.
        If pCDProfile Is Nothing Then
            pCDProfile = BO.FA.CD.GetCDTemplate
        End If
        _selectedAssets = Assets
        _cdProfile = pCDProfile

        TransDateKryptonTextBox.Text = _cdProfile.TransDate
        DepnPeriodKryptonTextBox.Text = _cdProfile.DepnPeriod
        DepnOptionKryptonTextBox.Text = _cdProfile.DepnOption
        DescriptnKryptonTextBox.Text = _cdProfile.Descriptn
        BSACKryptonTextBox.Text = _cdProfile.BSAC
        PLACKryptonTextBox.Text = _cdProfile.PLAC


    End Sub

    Private Sub GenerateJrnal_KeyDown(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Only lowercase "v" starts the run, and ChrW(27) is Escape.
        Select Case e.KeyChar
            Case "v"c
                RouteCommand("Run")

            Case ChrW(27)
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
        End Select
    End Sub

    Private Sub DisposeAsset_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Localize(Me)
        Me.KryptonPanel.ToEditMode()
        DepnPeriodKryptonTextBox.Focus()

    End Sub

    Private Sub btnReturnToAllocation_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        RouteCommand("Run")
    End Sub


    Sub RouteCommand(cmd As String)

        ' The empty namespace keeps element names unqualified, giving XML like
        ' <CD><DepnOption>x</DepnOption><BSAC>y</BSAC><PLAC>z</PLAC></CD>.
        Dim ns As Xml.Linq.XNamespace = Xml.Linq.XNamespace.Get("")
        Dim xrCDRepositoryElement As Xml.Linq.XName = ns.GetName("CD")
        Dim xrDepnOptionElement As Xml.Linq.XName = ns.GetName("DepnOption")
        Dim xrBSACElement As Xml.Linq.XName = ns.GetName("BSAC")
        Dim xrPLACElement As Xml.Linq.XName = ns.GetName("PLAC")

        Select Case cmd
            Case "Run"
                _cdProfile.TransDate = TransDateKryptonTextBox.Text.Trim
                _cdProfile.DepnPeriod = DepnPeriodKryptonTextBox.Text.Trim
                _cdProfile.DepnOption = DepnOptionKryptonTextBox.Text.Trim
                _cdProfile.Descriptn = DescriptnKryptonTextBox.Text.Trim
                _cdProfile.BSAC = BSACKryptonTextBox.Text.Trim
                _cdProfile.PLAC = PLACKryptonTextBox.Text.Trim

                ' On failure the trimmed entries are already in the profile, and the form stays
                ' open so the user can correct them.
                If Not _cdProfile.IsValid Then
                    ConfirmDialog.ShowError(_cdProfile.BrokenRulesCollection.ToString)
                    Exit Sub
                End If

                Dim rCD = _cdProfile
                ' Only DepnOption, BSAC and PLAC go into the saved template, while TransDate,
                ' DepnPeriod and Descriptn are not stored.
                Dim xrCD As New Xml.Linq.XElement(xrCDRepositoryElement)

                xrCD.Add(New Xml.Linq.XElement(xrDepnOptionElement, rCD.DepnOption))
                xrCD.Add(New Xml.Linq.XElement(xrBSACElement, rCD.BSAC))
                xrCD.Add(New Xml.Linq.XElement(xrPLACElement, rCD.PLAC))

                Dim xmlString = xrCD.ToString
                Dim pm As New RFMSCRepository
                pm.SaveToRepository("CDTemplate", xmlString, False)
                rCD = Nothing

                If Not _cdProfile.IsValid Then
                    StatusStrip1.Text = "Please provide correct data in order to run Asset Depreciation".ResStr
                    Exit Sub
                End If

                ' OK tells the caller that _cdProfile now holds values that passed validation.
                Me.DialogResult = DialogResult.OK
                Me.Close()

        End Select
    End Sub

End Class
