''' <summary>
''' Lets the user review and edit disposal settings for a list of selected assets before a disposal
''' run. The constructor takes a profile, or a template for the current context when none is given,
''' and copies its date, reference, period, account and AnalT0 to AnalT9 values into text boxes. The
''' run button and F7 both call RouteCommand("Run"), which copies the text boxes back into the
''' profile, saves the account and analysis fields as an XML template, and closes with OK only when
''' the profile reports itself valid. Escape closes with Cancel. After the dialog closes, callers
''' can read the profile through the public field and the asset list through GetSelectedAssets.
''' </summary>
Public Class DisposeAsset

    Public _disposalProfile As velvatix.BO.FA.DI
    ''' <summary>
    ''' Starts empty for the parameterless constructor. The other constructor replaces it with the
    ''' caller's list, which may be Nothing, and the form only hands it back through
    ''' GetSelectedAssets.
    ''' </summary>
    Dim _selectedAssets As New List(Of String)

    Public Function GetSelectedAssets() As List(Of String)
        Return _selectedAssets
    End Function

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal disposalProfile As velvatix.BO.FA.DI, ByVal Assets As List(Of String))
        ' This call is required by the designer.
        InitializeComponent()
        
        ' With no profile supplied, a template is built from the current context's LDG value, so
        ' every text box below has a source.
        If disposalProfile Is Nothing Then
            _disposalProfile = velvatix.BO.FA.DI.GetDITemplate(velvatix.Helper.Context.velvatixContext.CurrentLDG())
        Else
            _disposalProfile = disposalProfile
        End If
        _selectedAssets = Assets

        ' RouteCommand copies these text boxes back in the same field order, so adding a field
        ' means changing both places.
        Me.TransDateKryptonTextBox.Text = _disposalProfile.TransDate
        Me.TreferenceKryptonTextBox.Text = _disposalProfile.Treference
        Me.DisposalPeriodFromKryptonTextBox.Text = _disposalProfile.DisposalPeriodFrom
        Me.DisposalPeriodToKryptonTextBox.Text = _disposalProfile.DisposalPeriodTo
        Me.DisposalSuspenseAccountKryptonTextBox.Text = _disposalProfile.DisposalSuspenseAccount
        Me.PlDisposalAccountKryptonTextBox.Text = _disposalProfile.PlDisposalAccount
        Me.AnalT0KryptonTextBox.Text = _disposalProfile.AnalT0
        Me.AnalT1KryptonTextBox.Text = _disposalProfile.AnalT1
        Me.AnalT2KryptonTextBox.Text = _disposalProfile.AnalT2
        Me.AnalT3KryptonTextBox.Text = _disposalProfile.AnalT3
        Me.AnalT4KryptonTextBox.Text = _disposalProfile.AnalT4
        Me.AnalT5KryptonTextBox.Text = _disposalProfile.AnalT5
        Me.AnalT6KryptonTextBox.Text = _disposalProfile.AnalT6
        Me.AnalT7KryptonTextBox.Text = _disposalProfile.AnalT7
        Me.AnalT8KryptonTextBox.Text = _disposalProfile.AnalT8
        Me.AnalT9KryptonTextBox.Text = _disposalProfile.AnalT9
    End Sub
    Private Sub GenerateJrnal_KeyDown(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            ' F7 takes the same path as the run button, while Escape cancels without touching the
            ' profile or the repository.
            Case ChrW(Gizmox.WebGUI.Forms.Keys.F7)
                ' Send the key to the Ok Button
                RouteCommand("Run")
            Case ChrW(Gizmox.WebGUI.Forms.Keys.Escape)
                ' Send the key to the Cancel button
                Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.Cancel
                Me.Close()
        End Select
    End Sub

    Private Sub DisposeAsset_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Localizes the panel's labels before switching it to edit mode, then puts the cursor in
        ' the reference box.
        Localization.Localize(Me.KryptonPanel)
        Me.KryptonPanel.ToEditMode
        Me.TreferenceKryptonTextBox.Focus()
    End Sub

    Private Sub btnReturnToAllocation_Click(sender As System.Object, e As System.EventArgs) Handles btnRun.Click
        RouteCommand("Run")
    End Sub

    Public Sub RouteCommand(ByVal cmd As String)
        ' Only "Run" is handled, and any other command string does nothing.
        Select Case cmd
            Case "Run"
            ' Every text box is copied back first, so both the saved template and the validity
            ' check see the user's edits.
            _disposalProfile.TransDate = Me.TransDateKryptonTextBox.Text
            _disposalProfile.Treference = Me.TreferenceKryptonTextBox.Text
            _disposalProfile.DisposalPeriodFrom = Me.DisposalPeriodFromKryptonTextBox.Text
            _disposalProfile.DisposalPeriodTo = Me.DisposalPeriodToKryptonTextBox.Text
            _disposalProfile.DisposalSuspenseAccount = Me.DisposalSuspenseAccountKryptonTextBox.Text
            _disposalProfile.PlDisposalAccount = Me.PlDisposalAccountKryptonTextBox.Text
            _disposalProfile.AnalT0 =  Me.AnalT0KryptonTextBox.Text
            _disposalProfile.AnalT1 = Me.AnalT1KryptonTextBox.Text
            _disposalProfile.AnalT2 =  Me.AnalT2KryptonTextBox.Text
            _disposalProfile.AnalT3 = Me.AnalT3KryptonTextBox.Text
            _disposalProfile.AnalT4 =  Me.AnalT4KryptonTextBox.Text
            _disposalProfile.AnalT5 = Me.AnalT5KryptonTextBox.Text
            _disposalProfile.AnalT6 =  Me.AnalT6KryptonTextBox.Text
            _disposalProfile.AnalT7 = Me.AnalT7KryptonTextBox.Text
            _disposalProfile.AnalT8 =  Me.AnalT8KryptonTextBox.Text
            _disposalProfile.AnalT9 = Me.AnalT9KryptonTextBox.Text

            ' Save the template
            Dim ds As velvatix.BO.FA.DI = _disposalProfile
            ' An empty namespace leaves each element name unqualified, giving XML shaped like
            ' <DI><PlDisposalAccount>value</PlDisposalAccount>...</DI>. Only the two accounts and
            ' AnalT0 to AnalT9 are written, and the date, periods and reference are left out.
            Dim sNS As XNamespace = ""
            Dim tmplt As XElement = New XElement(sNS + "DI")
            tmplt.Add(New XElement(sNS + "PlDisposalAccount", ds.PlDisposalAccount))
            tmplt.Add(New XElement(sNS + "DisposalSuspenseAccount", ds.DisposalSuspenseAccount))
            tmplt.Add(New XElement(sNS + "AnalT0", ds.AnalT0))
            tmplt.Add(New XElement(sNS + "AnalT1", ds.AnalT1))
            tmplt.Add(New XElement(sNS + "AnalT2", ds.AnalT2))
            tmplt.Add(New XElement(sNS + "AnalT3", ds.AnalT3))
            tmplt.Add(New XElement(sNS + "AnalT4", ds.AnalT4))
            tmplt.Add(New XElement(sNS + "AnalT5", ds.AnalT5))
            tmplt.Add(New XElement(sNS + "AnalT6", ds.AnalT6))
            tmplt.Add(New XElement(sNS + "AnalT7", ds.AnalT7))
            tmplt.Add(New XElement(sNS + "AnalT8", ds.AnalT8))
            tmplt.Add(New XElement(sNS + "AnalT9", ds.AnalT9))

            Dim sxml As String = tmplt.ToString()
            Dim rfms As New velvatix.BO.RFMSCRepository()
            ' The template is stored under the key "DITemplate" before validation runs, so it is
            ' written even when the run is then refused.
            rfms.SaveToRepository("DITemplate", sxml, False)
            ds = Nothing
           
            ' An invalid profile keeps the dialog open with a message in the status strip so the
            ' user can correct values and press run again. Only a valid one returns OK.
            If Not _disposalProfile.IsValid Then
                Me.StatusStrip1.Text = Helper.SatResourceProxy.ResStr("Please provide correct data in order to run Asset Disposal")
            Else
                ' Else go back 
                Me.DialogResult = Gizmox.WebGUI.Forms.DialogResult.OK
                Me.Close()
            End If
        End Select
    End Sub
End Class
