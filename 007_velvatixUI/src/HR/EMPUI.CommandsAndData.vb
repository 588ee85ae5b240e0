' Handles the employee form's commands and its load, create, copy, delete and save of one employee
' record. The current record lives in the shared field _EMP, and each method that replaces it then
' calls BindBO so the bound controls show the new object. Key-based operations read the trimmed
' text of the employee code box. Navigation commands are checked against a permission before the
' base class handles them. Errors are caught and shown through SendMsg instead of being raised to
' the caller.
Option Strict On
Imports velvatix.BO.HR
Imports velvatix.Helper
Imports velvatix.UsrMan
Imports System.Collections.Generic


Namespace HR
Partial Public Class EMPUI
    Inherits UIGenPart

    ''' <summary>
    ''' Each mini item sends a fixed three-letter code with the EMPInfo looked up by the current
    ''' _EMP's EmplCode, so these cases need _EMP to be loaded. Other command names go to the base
    ''' class.
    ''' </summary>
    Protected Overrides Sub RouteCommand(cmd As String)
        Try
            Select Case cmd
                       Case miniCER.Name
                            SendCmd("CER", EMPInfoList.GetEMPInfo(_EMP.EmplCode))

                        Case miniEAS.Name
                            SendCmd("EAS", EMPInfoList.GetEMPInfo(_EMP.EmplCode))

                        Case miniECV.Name
                            SendCmd("ECV", EMPInfoList.GetEMPInfo(_EMP.EmplCode))

                        Case miniEEV.Name
                            SendCmd("EEV", EMPInfoList.GetEMPInfo(_EMP.EmplCode))

                        Case miniELC.Name
                            SendCmd("ELC", EMPInfoList.GetEMPInfo(_EMP.EmplCode))

                        Case miniESN.Name
                            SendCmd("ESN", EMPInfoList.GetEMPInfo(_EMP.EmplCode))

                        Case miniINS.Name
                            SendCmd("INS", EMPInfoList.GetEMPInfo(_EMP.EmplCode))

                        Case miniEHR.Name
                            SendCmd("EHR", EMPInfoList.GetEMPInfo(_EMP.EmplCode))

                        Case "Query", "Next", "Previous", "First", "Last", "NavPosition"

                            ' The permission name is SecurityKey followed by ".ViewOtherEmployee".
                            ' Without it, a message is shown and the command goes no further.
                            If Not Permission.isPermited(String.Format("{0}.ViewOtherEmployee", SecurityKey)) Then
                                SendMsg(SatResourceProxy.ResStr("You have no permission to view other employee"))
                                Exit Sub
                            End If
                            MyBase.RouteCommand(cmd) '调用父类RouteCommand，处理按钮直档事件，如查询，下一条，上一条等
                        Case Else
                            MyBase.RouteCommand(cmd)
                    End Select


        Catch ex As Exception
            Me.SendMsg(ex)
        End Try
    End Sub
    ''' <summary>
    ''' 数据库中是否存在此实体
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Function BOExists() As Boolean
        ' Trimming the key means "E01 " and "E01" are checked as the same code.
        Return EMP.Exists(EmplCodeKryptonTextBox.Text.Trim)
    End Function

    Protected Overrides Sub Copy()
        Try
            ' The clone takes the code typed in the key box; rebinding must follow the swap, or
            ' the controls stay on the old object.
            Dim _newEMP As EMP = _EMP.CloneEMP(EmplCodeKryptonTextBox.Text.Trim)
            _EMP = _newEMP
            BindBO()
            UIAmend()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

   
    Protected Overrides Function NewBO() As Boolean
        Dim result As Boolean = False
        Try
            ' Selects unconfirmed candidates (CONF = False) that CDDInfo.Equals matches against
            ' the typed code.
            Dim _plist As List(Of CDDInfo) = CDDInfoList.GetCDDInfoList.Where(Function(i) i.Equals(EmplCodeKryptonTextBox.Text.Trim) _
                                                AndAlso i.CONF = False).ToList()
            If _plist.Count > 0 Then
                ' When candidates match, the user picks one from a list and no new EMP is created
                ' here.
                ValueSelector.SelectValue(_plist, Me, "Select candidate from the list below", "Create", Nothing, Nothing, "")
            Else
                _EMP = EMP.NewEMP(EmplCodeKryptonTextBox.Text.Trim)
                BindBO()
            End If
           
            ' True is returned in both branches.
            result = True
        Catch ex As Exception
            ' Any failure falls back to a blank new EMP under the typed code, so NewBO still
            ' returns True.
            SendMsg(ex)
            _EMP = EMP.NewEMP(EmplCodeKryptonTextBox.Text.Trim)
            BindBO()
            result = True
        End Try
        Return result
    End Function

    Protected Overrides Function GetBO() As Boolean
        Dim result As Boolean = False
        Try
            _EMP = EMP.GetEMP(EmplCodeKryptonTextBox.Text.Trim)
            ' result is set before binding, so an exception in BindBO still returns True after the
            ' message is shown.
            result = True
            BindBO()
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function

    Protected Overrides Function DeleteBO() As Boolean
        Dim result As Boolean = False
        Try
            EMP.DeleteEMP(EmplCodeKryptonTextBox.Text.Trim)
            result = True
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result

    End Function
    Private Function SaveEMPL() As Boolean
        Dim result As Boolean = False
        Try
            ' ApplyEdit commits pending edits before Save, and Save returns the saved instance,
            ' which replaces _EMP and is rebound.
            _EMP.ApplyEdit()
            _EMP = _EMP.Save()
            result = True
            BindBO()
            ' The candidate is saved only after the employee save succeeds, and only when it
            ' exists and is savable.
            If _cdd IsNot Nothing AndAlso _cdd.IsSavable Then
                _cdd.Save()
            End If
        Catch ex As Exception
            SendMsg(ex)
        End Try
        Return result
    End Function
    Protected Overrides Sub BindBO()
        EMPBindingSource.DataSource = _EMP
    End Sub
    Protected Overrides Sub FocusFirstKey()
        EmplCodeKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        FirstNameKryptonTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _EMP.CancelEdit()
    End Sub


    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        Dim _infoList As IList = Me.myQueryList()
        Dim _ds As New BO.ObjectShredder(Of EMPInfo)
        Dim mylist As New List(Of DataTable)
        ' The cast assumes myQueryList returns EMPInfo items; the list is shredded into a single
        ' DataTable.
        mylist.Add(_ds.Shred(CType(_infoList, IEnumerable(Of EMPInfo)), Nothing, LoadOption.OverwriteChanges))
        Return mylist
    End Function

    Protected Overrides Sub TransferIn()
        Try
            ' The dialog is keyed on EmplCode and uses a blank EMP as its template.
            Dim tf As New TIDL(Of EMP)("EmplCode", EMP.BlankEMP, SatResourceProxy.ResStr("TransferInPrompt"))
            tf.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub
    Protected Overrides Function myQueryList() As IList
        Return EMPInfoList.GetEMPInfoList.Add_E_Code_Descriptions()
    End Function

    Public Overrides Sub velvatixKeyDownHandler(sender As Object, e As Gizmox.WebGUI.Forms.KeyPressEventArgs)
        ' "!" moves to the previous page and a double quote to the next; all other keys go to the
        ' base handler.
        Select Case e.KeyChar
            Case "!"c
                EMPNavigator.SelectPreviousPage(True)
            Case """"c
                EMPNavigator.SelectNextPage(True)
            Case Else
                MyBase.velvatixKeyDownHandler(sender, e)
        End Select
    End Sub

  
    Private Sub MarketKryptonTextBox_Enter(sender As Object, e As EventArgs) Handles EmpDesc0KryptonTextBox.Enter, SuspendKryptonTextBox.Enter
        ' Only once data is bound does entering these boxes bring their page into view.
        If _uiStage = PartStages.BindedData Then
            CType(sender, Gizmox.WebGUI.Forms.Control).ShowPageContainsControl()
        End If
    End Sub



End Class
End Namespace
