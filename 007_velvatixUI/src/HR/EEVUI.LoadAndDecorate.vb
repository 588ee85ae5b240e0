' Drives the edit screen for one employee event. The constructor loads the event named by the
' command arguments, or a blank one, along with the owning employee. On load, a lookup button is
' put in front of the screen's special buttons, the object is bound, and the screen enters amend
' mode for a new event or resets for an existing one. DecorateForm shows, hides and relabels the
' value, date, description and analysis fields from the event type's definition, and skips that
' work while the type stays the same. A commit either saves and completes, or runs the command
' carried in WP.Tag; the four commands that change events clear the cached event list.
Imports velvatix.Helper

Namespace HR
Partial Public Class EEVUI

    ''' <summary>
    ''' The caption comes from the resource lookup keyed "EEV", so it follows whatever text that
    ''' resource holds.
    ''' </summary>
    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("EEV")
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes _obj directly, so _EEV and _obj are always the same object and assigning
    ''' one replaces the other.
    ''' </summary>
    Private Property _EEV As velvatix.BO.HR.EEV
        Get
            Return _obj
        End Get
        Set(value As velvatix.BO.HR.EEV)
            _obj = value
        End Set
    End Property

    ''' <summary>
    ''' Declared WithEvents so handlers can attach to it with Handles clauses; it is created in the
    ''' constructor and styled and placed in the Load handler.
    ''' </summary>
    Private WithEvents miniEmployee As Gizmox.WebGUI.Forms.Button


    ''' <summary>The employee whose events the screen lists and new ones belong to.</summary>
    Private _emp As velvatix.BO.HR.EMPInfo

    ''' <summary>The code of the employee the button shows; empty until one is chosen.</summary>
    Private _currentEmp As String = String.Empty

    ''' <summary>The event type the fields were last laid out for.</summary>
    Private oldType As String = String.Empty

    ''' <summary>
    ''' Opens on the event the arguments name, else on a blank one, for the employee the arguments
    ''' hand over (the employee screen's button).
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        ' Created here rather than in Load, so the button already exists when the Load handler
        ' inserts and styles it.
        miniEmployee = New Gizmox.WebGUI.Forms.Button With {.Name = "miniEmployee"}
        ' An ID that is Nothing or empty, or no arguments at all, gives a blank event; for
        ' example, Nothing for args yields BlankEEV plus the empty employee below.
        If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
            _EEV = velvatix.BO.HR.EEV.GetEEV(args.ID)
        Else
            _EEV = velvatix.BO.HR.EEV.BlankEEV
        End If
        ' The TypeOf test guards the assignment, so a business object of any other type, or none,
        ' falls back to EmptyEMPInfo built from an empty string.
        If args IsNot Nothing AndAlso TypeOf args.BO Is velvatix.BO.HR.EMPInfo Then
            _emp = args.BO
        Else
            _emp = velvatix.BO.HR.EMPInfo.EmptyEMPInfo(String.Empty)
        End If
    End Sub
    ''' <summary>
    ''' Hides the ten value fields and the five date/description pairs together with their labels;
    ''' the asset code box and the analysis boxes are left as they are.
    ''' </summary>
    Private Sub HideAllTextBoxes()
        EvValue0KryptonTextBox.Visible = False
        EvValue0Label.Visible = False
        EvValue1KryptonTextBox.Visible = False
        EvValue1Label.Visible = False
        EvValue2KryptonTextBox.Visible = False
        EvValue2Label.Visible = False
        EvValue3KryptonTextBox.Visible = False
        EvValue3Label.Visible = False
        EvValue4KryptonTextBox.Visible = False
        EvValue4Label.Visible = False
        EvValue5KryptonTextBox.Visible = False
        EvValue5Label.Visible = False
        EvValue6KryptonTextBox.Visible = False
        EvValue6Label.Visible = False
        EvValue7KryptonTextBox.Visible = False
        EvValue7Label.Visible = False
        EvValue8KryptonTextBox.Visible = False
        EvValue8Label.Visible = False
        EvValue9KryptonTextBox.Visible = False
        EvValue9Label.Visible = False

        ' Date and description slots are numbered 1 to 5, while value slots run from 0 to 9.
        EvDate1KryptonTextBox.Visible = False
        EvDate1Label.Visible = False
        EvDesc1KryptonTextBox.Visible = False
        EvDesc1Label.Visible = False

        EvDate2KryptonTextBox.Visible = False
        EvDate2Label.Visible = False
        EvDesc2KryptonTextBox.Visible = False
        EvDesc2Label.Visible = False

        EvDate3KryptonTextBox.Visible = False
        EvDate3Label.Visible = False
        EvDesc3KryptonTextBox.Visible = False
        EvDesc3Label.Visible = False

        EvDate4KryptonTextBox.Visible = False
        EvDate4Label.Visible = False
        EvDesc4KryptonTextBox.Visible = False
        EvDesc4Label.Visible = False

        EvDate5KryptonTextBox.Visible = False
        EvDate5Label.Visible = False
        EvDesc5KryptonTextBox.Visible = False
        EvDesc5Label.Visible = False
    End Sub

    ''' <summary>
    ''' Because the button is inserted at index 0 of _specButtons, it sits ahead of the entries
    ''' already there.
    ''' </summary>
    Private Sub EEVUI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _specButtons.insert(0, miniEmployee)
        miniEmployee.Image = velvatixRes.ResImg("miniLookup", False, Nothing)
        miniEmployee.ImageAlign = ContentAlignment.MiddleLeft
        miniEmployee.TextImageRelation = Gizmox.WebGUI.Forms.TextImageRelation.ImageBeforeText
        miniEmployee.TextAlign = ContentAlignment.MiddleLeft
        miniEmployee.AutoEllipsis = True
        ' The width is fixed at 200 and AutoEllipsis is on, so a long caption is cut short with an
        ' ellipsis instead of widening the button.
        miniEmployee.Width = 200

        ' Binding happens first, then a new event opens in amend mode while an existing one is
        ' reset.
        BindBO()
        If _EEV.IsNew Then UIAmend() Else Me.UIReset()
    End Sub

    ''' <summary>
    ''' Once a layout has been applied for a type, later calls with the same trimmed type text skip
    ''' all field work and only refresh the form.
    ''' </summary>
    Private Sub DecorateForm()
        Dim EVTInfo As BO.HR.EVTInfo

        ' Surrounding spaces are trimmed before the compare, so " ABS " and "ABS" count as the
        ' same type.
        Dim typ As String = EventTypeKryptonTextBox.Text.Trim
        If typ <> oldType Then
            Dim showIt As Boolean
            ' For a code that isn't in EVTInfoList, nothing is changed and oldType keeps its
            ' value, so the previous layout stays and the next call tries again.
            If BO.HR.EVTInfoList.ContainsCode(typ, Nothing) Then
                ' oldType is taken from the object's EventType rather than from typ, so later
                ' calls are skipped only when the trimmed text equals that property.
                oldType = _EEV.EventType
                EVTInfo = _EEV.GetEventTypeInfo()

                ' The asset code box and its label follow the type's AssetEntry flag alone.
                showIt = EVTInfo.AssetEntry
                AssetCodeTextBox.Visible = showIt
                AssetCodeLabel.Visible = showIt

                ' A value slot is shown only when the type gives it a name, and the label text is
                ' set even when hidden; for example, an empty NameEvValue3 hides box and label and
                ' leaves the label text empty.
                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvValue0)
                EvValue0KryptonTextBox.Visible = showIt
                EvValue0Label.Visible = showIt
                EvValue0Label.Text = EVTInfo.NameEvValue0

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvValue1)
                EvValue1KryptonTextBox.Visible = showIt
                EvValue1Label.Visible = showIt
                EvValue1Label.Text = EVTInfo.NameEvValue1

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvValue2)
                EvValue2KryptonTextBox.Visible = showIt
                EvValue2Label.Visible = showIt
                EvValue2Label.Text = EVTInfo.NameEvValue2

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvValue3)
                EvValue3KryptonTextBox.Visible = showIt
                EvValue3Label.Visible = showIt
                EvValue3Label.Text = EVTInfo.NameEvValue3

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvValue4)
                EvValue4KryptonTextBox.Visible = showIt
                EvValue4Label.Visible = showIt
                EvValue4Label.Text = EVTInfo.NameEvValue4

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvValue5)
                EvValue5KryptonTextBox.Visible = showIt
                EvValue5Label.Visible = showIt
                EvValue5Label.Text = EVTInfo.NameEvValue5

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvValue6)
                EvValue6KryptonTextBox.Visible = showIt
                EvValue6Label.Visible = showIt
                EvValue6Label.Text = EVTInfo.NameEvValue6

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvValue7)
                EvValue7KryptonTextBox.Visible = showIt
                EvValue7Label.Visible = showIt
                EvValue7Label.Text = EVTInfo.NameEvValue7

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvValue8)
                EvValue8KryptonTextBox.Visible = showIt
                EvValue8Label.Visible = showIt
                EvValue8Label.Text = EVTInfo.NameEvValue8

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvValue9)
                EvValue9KryptonTextBox.Visible = showIt
                EvValue9Label.Visible = showIt
                EvValue9Label.Text = EVTInfo.NameEvValue9

                ' Each date and each description is decided on its own name, so a type can show a
                ' date without its matching description or the reverse.
                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvDate1)
                EvDate1KryptonTextBox.Visible = showIt
                EvDate1Label.Visible = showIt
                EvDate1Label.Text = EVTInfo.NameEvDate1

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvDesc1)
                EvDesc1KryptonTextBox.Visible = showIt
                EvDesc1Label.Visible = showIt
                EvDesc1Label.Text = EVTInfo.NameEvDesc1

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvDate2)
                EvDate2KryptonTextBox.Visible = showIt
                EvDate2Label.Visible = showIt
                EvDate2Label.Text = EVTInfo.NameEvDate2

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvDesc2)
                EvDesc2KryptonTextBox.Visible = showIt
                EvDesc2Label.Visible = showIt
                EvDesc2Label.Text = EVTInfo.NameEvDesc2

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvDate3)
                EvDate3KryptonTextBox.Visible = showIt
                EvDate3Label.Visible = showIt
                EvDate3Label.Text = EVTInfo.NameEvDate3

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvDesc3)
                EvDesc3KryptonTextBox.Visible = showIt
                EvDesc3Label.Visible = showIt
                EvDesc3Label.Text = EVTInfo.NameEvDesc3

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvDate4)
                EvDate4KryptonTextBox.Visible = showIt
                EvDate4Label.Visible = showIt
                EvDate4Label.Text = EVTInfo.NameEvDate4

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvDesc4)
                EvDesc4KryptonTextBox.Visible = showIt
                EvDesc4Label.Visible = showIt
                EvDesc4Label.Text = EVTInfo.NameEvDesc4

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvDate5)
                EvDate5KryptonTextBox.Visible = showIt
                EvDate5Label.Visible = showIt
                EvDate5Label.Text = EVTInfo.NameEvDate5

                showIt = Not String.IsNullOrEmpty(EVTInfo.NameEvDesc5)
                EvDesc5KryptonTextBox.Visible = showIt
                EvDesc5Label.Visible = showIt
                EvDesc5Label.Text = EVTInfo.NameEvDesc5


                ' For an analysis slot, only the text box's visibility changes: when shown, its
                ' link gets the category code and its label gets that category's description; when
                ' hidden, the link and label are left unchanged.
                If Not String.IsNullOrEmpty(EVTInfo.EvAnalysis0) Then
                    lnkNc0.LinkSourceCode = EVTInfo.EvAnalysis0
                    NcEv0KryptonTextBox.Visible = True
                    NcEv0Label.Text = BO.CATEGORYInfoList.GetDescription(EVTInfo.EvAnalysis0)
                Else
                    NcEv0KryptonTextBox.Visible = False
                End If
                If Not String.IsNullOrEmpty(EVTInfo.EvAnalysis1) Then
                    lnkNc1.LinkSourceCode = EVTInfo.EvAnalysis1
                    NcEv1KryptonTextBox.Visible = True
                    NcEv1Label.Text = BO.CATEGORYInfoList.GetDescription(EVTInfo.EvAnalysis1)
                Else
                    NcEv1KryptonTextBox.Visible = False
                End If
                If Not String.IsNullOrEmpty(EVTInfo.EvAnalysis2) Then
                    lnkNc2.LinkSourceCode = EVTInfo.EvAnalysis2
                    NcEv2KryptonTextBox.Visible = True
                    NcEv2Label.Text = BO.CATEGORYInfoList.GetDescription(EVTInfo.EvAnalysis2)
                Else
                    NcEv2KryptonTextBox.Visible = False
                End If
                If Not String.IsNullOrEmpty(EVTInfo.EvAnalysis3) Then
                    lnkNc3.LinkSourceCode = EVTInfo.EvAnalysis3
                    NcEv3KryptonTextBox.Visible = True
                    NcEv3Label.Text = BO.CATEGORYInfoList.GetDescription(EVTInfo.EvAnalysis3)
                Else
                    NcEv3KryptonTextBox.Visible = False
                End If
                If Not String.IsNullOrEmpty(EVTInfo.EvAnalysis4) Then
                    lnkNc4.LinkSourceCode = EVTInfo.EvAnalysis4
                    NcEv4KryptonTextBox.Visible = True
                    NcEv4Label.Text = BO.CATEGORYInfoList.GetDescription(EVTInfo.EvAnalysis4)
                Else
                    NcEv4KryptonTextBox.Visible = False
                End If
                If Not String.IsNullOrEmpty(EVTInfo.EvAnalysis5) Then
                    lnkNc5.LinkSourceCode = EVTInfo.EvAnalysis5
                    NcEv5KryptonTextBox.Visible = True
                    NcEv5Label.Text = BO.CATEGORYInfoList.GetDescription(EVTInfo.EvAnalysis5)
                Else
                    NcEv5KryptonTextBox.Visible = False
                End If
                If Not String.IsNullOrEmpty(EVTInfo.EvAnalysis6) Then
                    lnkNc6.LinkSourceCode = EVTInfo.EvAnalysis6
                    NcEv6KryptonTextBox.Visible = True
                    NcEv6Label.Text = BO.CATEGORYInfoList.GetDescription(EVTInfo.EvAnalysis6)
                Else
                    NcEv6KryptonTextBox.Visible = False
                End If
                If Not String.IsNullOrEmpty(EVTInfo.EvAnalysis7) Then
                    lnkNc7.LinkSourceCode = EVTInfo.EvAnalysis7
                    NcEv7KryptonTextBox.Visible = True
                    NcEv7Label.Text = BO.CATEGORYInfoList.GetDescription(EVTInfo.EvAnalysis7)
                Else
                    NcEv7KryptonTextBox.Visible = False
                End If
                If Not String.IsNullOrEmpty(EVTInfo.EvAnalysis8) Then
                    lnkNc8.LinkSourceCode = EVTInfo.EvAnalysis8
                    NcEv8KryptonTextBox.Visible = True
                    NcEv8Label.Text = BO.CATEGORYInfoList.GetDescription(EVTInfo.EvAnalysis8)
                Else
                    NcEv8KryptonTextBox.Visible = False
                End If
                If Not String.IsNullOrEmpty(EVTInfo.EvAnalysis9) Then
                    lnkNc9.LinkSourceCode = EVTInfo.EvAnalysis9
                    NcEv9KryptonTextBox.Visible = True
                    NcEv9Label.Text = BO.CATEGORYInfoList.GetDescription(EVTInfo.EvAnalysis9)
                Else
                    NcEv9KryptonTextBox.Visible = False
                End If
            End If
        End If
        ' This refresh runs on every call, including when the type is unchanged or unknown.
        Me.Update()
    End Sub

    ''' <summary>
    ''' The command name travels in WP.Tag; in the DataAccept state the event is saved first and
    ''' Complete is called only when SaveEEV returns True, while in any other state the command runs
    ''' straight away.
    ''' </summary>
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        Dim strCmd As String = WP.Tag
        If _state = State.DataAccept Then
            If SaveEEV() Then Complete(strCmd)
        Else
            Execute(strCmd)
        End If
    End Sub


    ''' <summary>
    ''' Only Create, Delete, Copy and Amend clear the EEVInfoList cache; any other command string
    ''' leaves the cached list as it is.
    ''' </summary>
    Protected Overrides Sub InvalidateInfoList(cmd As String)
        Select Case cmd
            Case "Create", "Delete", "Copy", "Amend"
                BO.HR.EEVInfoList.InvalidateCache()
        End Select
    End Sub


End Class
End Namespace
