' Drives a WinForms-style editor for one PD object keyed by the trans-type text box, on top of the
' UIGenPart base. The constructor picks the starting PD, and Load binds it, resets the UI and
' shows only the analysis controls whose M codes exist. The base class calls the overridden hooks
' (BOExists, GetBO, NewBO, DeleteBO, Copy and others), and Commit either saves or runs the pending
' action. Every hook that replaces _PD also resets PDBindingSource.DataSource, so the controls
' stay bound to the current object.
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.BO.PO

Namespace PO

    ''' <summary>
    ''' 采购事务控制类
    ''' </summary>
    Partial Public Class PDUI

        Inherits UIGenPart
        ''' <summary>
        ''' Typed view over _obj. Assigning it swaps the object that the binding source must then be
        ''' pointed at again.
        ''' </summary>
        Private Property _PD() As PD
            Get
                Return _obj
            End Get
            Set(ByVal value As PD)
                _obj = value
            End Set
        End Property

        Public Sub New(ByVal args As velvatixCmdArgs)
            InitializeComponent()
            ' Starting from the blank object means a failing GetPD below still leaves a non-null
            ' PD to bind when the form loads.
            _PD = PD.BlankPD()
            ' An id among the arguments opens that purchase definition; one not found leaves the blank one.
            If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then
                Try
                    _PD = PD.GetPD(args.ID)
                Catch ex As Exception
                    TextLogger.Log(ex)
                End Try
            End If
        End Sub

        Public Overrides Function GetIdValue() As Object
            ' Fixed id, the same for every instance whichever PD is open.
            Return "PDUI"
        End Function

        Private Sub PDUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
            ' Clears the cached CDInfoList before anything is bound or shown.
            BO.PB.CDInfoList.InvalidateCache()

            PDBindingSource.DataSource = _PD
            UIReset()

            ' Runs after binding, so the analysis labels and check boxes are adjusted on the
            ' already reset form.
            DecorateM() '设置Analysis名称

            TabControlExtension.SetNavBehaviours(PDNavigator)
            ' Each load opens on the general page, whatever page was last shown.
            PDNavigator.SelectedTab = navGeneral
        End Sub

        Private Sub DecorateM()
            Dim ndCache As BO.LA.NDInfo
            Dim i As Boolean = False

            ' ContainsCode fills ndCache by reference. It is read only when the call returned
            ' True, so a value left over from an earlier code is never shown.
            ndCache = Nothing
            ' Example: if "M0" exists, M0 shows its description and both M0 check boxes appear. If
            ' not, all three are hidden and M0 keeps its designer text. The same steps repeat for
            ' M1 to M9.
            i = BO.LA.NDInfoList.ContainsCode("M0", ndCache)
            M0.Visible = i
            DAnalM0CheckBox.Visible = i
            HAnalM0CheckBox.Visible = i
            If i Then
                M0.Text = ndCache.Description
            End If

            i = BO.LA.NDInfoList.ContainsCode("M1", ndCache)
            M1.Visible = i
            DAnalM1CheckBox.Visible = i
            HAnalM1CheckBox.Visible = i
            If i Then
                M1.Text = ndCache.Description
            End If

            i = BO.LA.NDInfoList.ContainsCode("M2", ndCache)
            M2.Visible = i
            DAnalM2CheckBox.Visible = i
            HAnalM2CheckBox.Visible = i
            If i Then
                M2.Text = ndCache.Description
            End If

            i = BO.LA.NDInfoList.ContainsCode("M3", ndCache)
            M3.Visible = i
            DAnalM3CheckBox.Visible = i
            HAnalM3CheckBox.Visible = i
            If i Then
                M3.Text = ndCache.Description
            End If

            i = BO.LA.NDInfoList.ContainsCode("M4", ndCache)
            M4.Visible = i
            DAnalM4CheckBox.Visible = i
            HAnalM4CheckBox.Visible = i
            If i Then
                M4.Text = ndCache.Description
            End If

            i = BO.LA.NDInfoList.ContainsCode("M5", ndCache)
            M5.Visible = i
            DAnalM5CheckBox.Visible = i
            HAnalM5CheckBox.Visible = i
            If i Then
                M5.Text = ndCache.Description
            End If

            i = BO.LA.NDInfoList.ContainsCode("M6", ndCache)
            M6.Visible = i
            DAnalM6CheckBox.Visible = i
            HAnalM6CheckBox.Visible = i
            If i Then
                M6.Text = ndCache.Description
            End If

            i = BO.LA.NDInfoList.ContainsCode("M7", ndCache)
            M7.Visible = i
            DAnalM7CheckBox.Visible = i
            HAnalM7CheckBox.Visible = i
            If i Then
                M7.Text = ndCache.Description
            End If

            i = BO.LA.NDInfoList.ContainsCode("M8", ndCache)
            M8.Visible = i
            DAnalM8CheckBox.Visible = i
            HAnalM8CheckBox.Visible = i
            If i Then
                M8.Text = ndCache.Description
            End If

            i = BO.LA.NDInfoList.ContainsCode("M9", ndCache)
            M9.Visible = i
            DAnalM9CheckBox.Visible = i
            HAnalM9CheckBox.Visible = i
            If i Then
                M9.Text = ndCache.Description
            End If
        End Sub

        Private Function SavePD() As Boolean
            Dim ret As Boolean = False

            Try
                ' ApplyEdit commits pending edits before Save. Save returns the object to use
                ' afterwards, so _PD is replaced and rebound.
                _PD.ApplyEdit()
                _PD = _PD.Save()
                ret = True

                PDBindingSource.DataSource = _PD

            Catch ex As Exception
                ' On failure the error is reported, False is returned and _PD still holds the
                ' unsaved object.
                SendMsg(ex)
            End Try

            Return ret

        End Function

        Private Sub Commit() Handles Me.onCommandCommit
            ' WP.Tag carries the name of the pending action.
            Dim action As String = WP.Tag.ToString

            If _state = State.DataAccept Then
                If SavePD() Then
                    ' Complete runs only after a successful save, so a failed save leaves the form
                    ' in DataAccept.
                    Complete(action)
                End If
            Else
                Execute(action)
            End If
        End Sub

        Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
            Select Case cmd
                ' Only these commands clear PDInfoList. All other commands keep the cached list.
                Case "Create", "Delete", "Copy"
                    PDInfoList.InvalidateCache()
            End Select
        End Sub

        Protected Overrides Sub RouteCommand(ByVal cmd As String)
            Try
                Select Case cmd
                    Case "PageUp"
                        ' Page commands move between tabs here and return, so the base class never
                        ' sees them.
                        TabControlExtension.SelectPreviousPage(PDNavigator, True)
                        Return
                    Case "PageDown"
                        TabControlExtension.SelectNextPage(PDNavigator, True)
                        Return
                End Select
                ' Any error from the base routing is also reported through SendMsg.
                MyBase.RouteCommand(cmd)
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        Protected Overrides Function BOExists() As Boolean
            ' The key is the trimmed text of TransTypeTextBox, the same key GetBO, NewBO and
            ' DeleteBO use.
            Return PD.Exists(TransTypeTextBox.Text.Trim)
        End Function

        Protected Overrides Function GetBO() As Boolean
            Dim ret As Boolean = False

            Try
                ' A missing or failing lookup is reported, returns False and leaves the previous
                ' _PD bound.
                _PD = PD.GetPD(TransTypeTextBox.Text.Trim)
                ret = True

                PDBindingSource.DataSource = _PD

            Catch ex As Exception
                SendMsg(ex)
            End Try

            Return ret
        End Function

        Protected Overrides Function NewBO() As Boolean
            Dim ret As Boolean = False

            Try
                ' Creates a new PD under the typed key and binds it in place of the current one.
                _PD = PD.NewPD(TransTypeTextBox.Text.Trim)
                ret = True

                PDBindingSource.DataSource = _PD

            Catch ex As Exception
                SendMsg(ex)
            End Try

            Return ret
        End Function

        Protected Overrides Function DeleteBO() As Boolean
            Dim ret As Boolean = False

            Try
                ' Deletion does not replace or rebind _PD. The deleted object stays on screen
                ' until another hook binds something else.
                PD.DeletePD(Trim(TransTypeTextBox.Text.Trim))
                ret = True
            Catch ex As Exception
                SendMsg(ex)
            End Try

            Return ret
        End Function

        Protected Overrides Sub Copy()

            Try
                ' Unlike the other hooks, the clone's key is upper-cased. For example, " ab1 "
                ' becomes "AB1".
                Dim n As PD = _PD.ClonePD(TransTypeTextBox.Text.Trim.ToUpper)
                _PD = n
                PDBindingSource.DataSource = _PD
                ' The copy is bound and the form is moved to amend mode so the clone can be edited
                ' before saving.
                UIAmend()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        Protected Overrides Sub TransferIn()

            Try
                ' The dialog gets the key field name "TransType" and a blank PD as template. Its
                ' result is not read here.
                Dim f As New TIDL(Of PD)("TransType", PD.BlankPD, SatResourceProxy.ResStr("TransferIn_Prompt"))
                f.ShowDialog()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        Protected Overrides Sub CancelEdit()
            ' Drops edits on _PD without rebinding it.
            _PD.CancelEdit()
        End Sub

        Protected Overrides Sub BindBO()
            PDBindingSource.DataSource = _PD
        End Sub

        Protected Overrides Sub FocusFirstKey()
            TransTypeTextBox.Focus()
        End Sub

        Protected Overrides Sub FocusDataFields()
            DescriptnTextBox.Focus()
        End Sub

        Private Sub MarketKryptonTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles OverrideBpcKryptonTextBox.Enter, HAnalM0CheckBox.Enter, OrdRetTextBox.Enter
            ' Only in the Filter stage does focusing one of these three controls switch to the tab
            ' page that holds it.
            If _uiStage = PartStages.Filter Then TabControlExtension.ShowPageContainsControl(CType(sender, Gizmox.WebGUI.Forms.Control))
        End Sub

    End Class
End Namespace
