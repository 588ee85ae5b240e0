' Edits one EQU business object through a form whose binding source, key text box and
' bill-of-materials grid all follow the object held in _EQU. The base class drives create, fetch,
' copy and delete through the overrides here, each of which takes its key from the trimmed EquNo
' text box. Each successful load then calls BindBO, which rebinds the form and refills the grid.
' CommitCommand either saves and completes the pending command or executes it, then clears the
' cached EQU list after record-changing commands.
Imports velvatix.Helper

Namespace EAM
Partial Public Class EQUUI
  Inherits velvatix.UI.UIGenPart

  ''' <summary>
  ''' Typed view over the inherited _obj field, so every method here reads and replaces the same
  ''' object through it.
  ''' </summary>
  Private Property _EQU() As velvatix.BO.EAM.EQU
    Get
      Return CType(_obj, velvatix.BO.EAM.EQU)
    End Get
    Set(ByVal value As velvatix.BO.EAM.EQU)
      _obj = value
    End Set
  End Property

#Region " Property "
  'sorting the sequence of columns of GridEX1
  Shared ReadOnly GridExCol_BOM As velvatix.UI.ListViewExtension.GridExCol() = _
                                            {New velvatix.UI.ListViewExtension.GridExCol("LineNo", False), _
                                             New velvatix.UI.ListViewExtension.GridExCol("ItemCode", False), _
                                             New velvatix.UI.ListViewExtension.GridExCol("Description", False), _
                                             New velvatix.UI.ListViewExtension.GridExCol("Quantity", False), _
                                             New velvatix.UI.ListViewExtension.GridExCol("StoreRoom", False)}
#End Region

#Region " Overrides "

  Private Sub EQUUI_Load(ByVal sender As Object, ByVal e As System.EventArgs)
    BindBO()
    UIReset()
    TabControlExtension.SetNavBehaviours(Me.EquNavigator)
    EquNavigator.SelectedItem = navGeneral
  End Sub

  ''' <summary>
  ''' Does nothing when no object is loaded, leaving the grid's previous data. Structure must be
  ''' retrieved before the columns are arranged into the GridExCol_BOM order and localized.
  ''' </summary>
  Private Sub FillBOM()
    If Not _EQU Is Nothing Then
      GridEX1.DataSource = _EQU.GetMyBOM
      DGVExtension.RetrieveStructure(GridEX1)
      DGVExtension.ArrangeMyColumnsWithLayout(GridEX1, GridExCol_BOM)
      Localization.Localize(GridEX1)
    End If
  End Sub

  Public Overrides ReadOnly Property PartTitle() As String
    Get
      Return SatResourceProxy.ResStr("EQU")
    End Get
  End Property

  Public Overrides ReadOnly Property ExtendedDescriptn() As String
    Get
      If _EQU IsNot Nothing Then
        ' With EquNo "P1" and Description "Pump", the result is "P1-Pump".
        Return String.Format("{0}-{1}", _EQU.EquNo, _EQU.Description)
      Else
        Return String.Empty
      End If
    End Get
  End Property

  ''' <summary>
  ''' The command name comes from WP.Tag. In the DataAccept state, Complete runs only if the save
  ''' succeeded, so a failed save leaves the command pending.
  ''' </summary>
  Private Sub CommitCommand()
    Dim command As Object = WP.Tag
    If Me._state = velvatix.UI.UIGenPart.State.DataAccept Then
      If SaveEQU() Then Complete(CType(command, String))
      Exit Sub
    End If

    Execute(CType(command, String))
    ' Only Create, Delete, Copy and Amend clear the cached EQU list. Any other command keeps the
    ' cache.
    Select Case command
      Case "Create", "Delete", "Copy", "Amend"
        velvatix.BO.EAM.EQUInfoList.InvalidateCache()
      Case Else
    End Select
  End Sub

  Private Sub BomIdKryptonTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
    FillBOM()
  End Sub

  Protected Overrides Function BOExists() As Boolean
    Return velvatix.BO.EAM.EQU.Exists(EquNoKryptonTextBox.Text.Trim)
  End Function

  ''' <summary>
  ''' If CloneEQU throws, _EQU keeps the original object and the error goes to SendMsg.
  ''' </summary>
  Protected Overrides Sub Copy()
    Try
      _EQU = _EQU.CloneEQU(EquNoKryptonTextBox.Text.Trim)
      BindBO()
      UIAmend()
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Returns True once NewEQU returns. An exception inside BindBO is still reported, but the result
  ''' stays True.
  ''' </summary>
  Protected Overrides Function NewBO() As Boolean
    Dim Succeeded As Boolean = False
    Try
      _EQU = velvatix.BO.EAM.EQU.NewEQU(EquNoKryptonTextBox.Text.Trim)
      Succeeded = True
      BindBO()
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Return Succeeded
  End Function

  Protected Overrides Function GetBO() As Boolean
    Dim Succeeded As Boolean = False
    Try
      _EQU = velvatix.BO.EAM.EQU.GetEQU(EquNoKryptonTextBox.Text.Trim)
      Succeeded = True
      BindBO()
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Return Succeeded
  End Function

  Protected Overrides Function DeleteBO() As Boolean
    Dim Succeeded As Boolean = False
    Try
      velvatix.BO.EAM.EQU.DeleteEQU(EquNoKryptonTextBox.Text.Trim)
      Succeeded = True
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Return Succeeded
  End Function

  ''' <summary>
  ''' ApplyEdit runs before Save so pending edits are included. Rebinding afterwards shows the
  ''' object as saved.
  ''' </summary>
  Private Function SaveEQU() As Boolean
    Dim Succeeded As Boolean = False
    Try
      _EQU.ApplyEdit()
      _EQU.Save()
      Succeeded = True
      BindBO()
    Catch ex As Exception
      SendMsg(ex)
    End Try
    Return Succeeded
  End Function

  Protected Overrides Sub BindBO()
    Me.EQUBindingSource.DataSource = _EQU
    FillBOM()
    MyBase.BindBO()
  End Sub

  Protected Overrides Sub FocusFirstKey()
    Me.EquNoKryptonTextBox.Focus()
  End Sub

  Protected Overrides Sub FocusDataFields()
    Me.DescriptnKryptonTextBox.Focus()
  End Sub

  ''' <summary>
  ''' After the edit is cancelled, the object is fetched again using whatever key is currently in
  ''' the EquNo text box.
  ''' </summary>
  Protected Overrides Sub CancelEdit()
    _EQU.CancelEdit()
    GetBO()
  End Sub


#Region " Report "

  ''' <summary>
  ''' Get Report Dataset
  ''' </summary>
  ''' <returns>Report Dataset</returns>
  Protected Overrides Function GetMyReportDataset() As System.Collections.Generic.List(Of System.Data.DataTable)
    Return velvatix.BO.EAM.EQUInfoList.GetMyReportDataset()
  End Function


#End Region

  Protected Overrides Sub TransferIn()
    Try
      ' The dialog is keyed on the "EquNo" property and uses BlankEQU as its template.
      Dim tidl As New TIDL(Of velvatix.BO.EAM.EQU)("EquNo", velvatix.BO.EAM.EQU.BlankEQU, SatResourceProxy.ResStr("TransferInPrompt"))
      tidl.ShowDialog()
    Catch ex As Exception
      SendMsg(ex)
    End Try
  End Sub
#End Region

#Region " IEvents "

  Private Sub TextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
    ' Only in edit mode does focusing a control switch to the tab page that contains it.
    If _uiStage = PartStages.EditMode Then
      TabControlExtension.ShowPageContainsControl(CType(sender, Gizmox.WebGUI.Forms.Control))
    End If
  End Sub
#End Region

End Class
End Namespace
