' Sets up the employee editing part on top of UIGenPart: how it loads and how it commits. On load
' it adds a mini button for each related HR type the user may access, binds the employee, then
' opens in amend or reset mode and hides unused labels. On commit it saves the employee and
' completes the pending command when the part is in the data-accept state, and otherwise executes
' that command. The _EMP property reads the base class's _obj as an EMP.
Imports velvatix.BO
Imports velvatix.BO.HR
Imports velvatix.Helper
Imports velvatix.UsrMan

Namespace HR
Partial Public Class EMPUI
    Inherits velvatix.UI.UIGenPart

#Region "Pages"

#End Region

#Region "Properties"

    Public Overrides ReadOnly Property PartTitle As String
        Get
            Return SatResourceProxy.ResStr("EMP")
        End Get
    End Property

#End Region

#Region "Event Handler"

    Private Sub EMPUI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EMPNavigator.SelectedItem = navGeneral

        If Permission.isPermited(GetType(velvatix.BO.HR.CER).ToClassSchemaName) Then
            miniCER.Image = velvatixRes.ResImg("miniCER", False, Nothing)
            ' Each permitted button is inserted at index 0, so it goes in front of those added
            ' before it. If all eight are permitted, they end up ordered EHR, INS, ESN, ELC, EEV,
            ' ECV, EAS, CER.
            _specButtons.insert(0, miniCER)
        End If

        If Permission.isPermited(GetType(velvatix.BO.HR.EAS).ToClassSchemaName) Then
            miniEAS.Image = velvatixRes.ResImg("miniEAS", False, Nothing)
            _specButtons.insert(0, miniEAS)
        End If

        If Permission.isPermited(GetType(velvatix.BO.HR.ECV).ToClassSchemaName) Then
            miniECV.Image = velvatixRes.ResImg("miniECV", False, Nothing)
            _specButtons.insert(0, miniECV)
        End If

        If Permission.isPermited(GetType(velvatix.BO.HR.EEV).ToClassSchemaName) Then
            miniEEV.Image = velvatixRes.ResImg("miniEEV", False, Nothing)
            _specButtons.insert(0, miniEEV)
        End If

        If Permission.isPermited(GetType(velvatix.BO.HR.ELC).ToClassSchemaName) Then
            miniELC.Image = velvatixRes.ResImg("miniELC", False, Nothing)
            _specButtons.insert(0, miniELC)
        End If

        If Permission.isPermited(GetType(velvatix.BO.HR.ESN).ToClassSchemaName) Then
            miniESN.Image = velvatixRes.ResImg("miniESN", False, Nothing)
            _specButtons.insert(0, miniESN)
        End If

        If Permission.isPermited(GetType(velvatix.BO.HR.INS).ToClassSchemaName) Then
            miniINS.Image = velvatixRes.ResImg("miniINS", False, Nothing)
            _specButtons.insert(0, miniINS)
        End If

        If Permission.isPermited(GetType(velvatix.BO.HR.EHR).ToClassSchemaName) Then
            miniEHR.Image = velvatixRes.ResImg("miniEHR", False, Nothing)
            _specButtons.insert(0, miniEHR)
        End If


        BindBO()

        ' A new employee that already has an employee code opens in amend mode. A new employee
        ' with no code, or any existing employee, goes through UIReset.
        If _EMP.IsNew AndAlso Not String.IsNullOrEmpty(_EMP.EmplCode) Then
            UIAmend()
        Else
            UIReset()
        End If

        HideNonUsedLabels()
    End Sub

#End Region

#Region "Private Methods"
    Private Sub CommitCommand() Handles MyBase.onCommandCommit
        ' The command is read from WP.Tag once, so the same value reaches either Complete or
        ' Execute.
        Dim cmd = WP.Tag
        If _state = UIGenPart.State.DataAccept Then
            ' Complete runs only when SaveEMPL returns True. If the save fails, the command is
            ' left uncompleted.
            If SaveEMPL() Then
                Complete(cmd)
            End If
        Else
            Execute(cmd)
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' All four listed commands clear the EMPInfoList cache; any other command leaves it
        ' untouched.
        Select Case cmd
            Case "Create", "Delete", "Copy"
                EMPInfoList.InvalidateCache()
            Case "Amend"
                EMPInfoList.InvalidateCache()
        End Select
    End Sub

    Private Property _EMP As velvatix.BO.HR.EMP
        Set(ByVal value As velvatix.BO.HR.EMP)
            Me._obj = value
        End Set
        Get
            ' When _obj holds Nothing this returns Nothing, and when it holds a non-EMP object the
            ' cast throws.
            Return CType(Me._obj, velvatix.BO.HR.EMP)
        End Get
    End Property

#End Region

End Class
End Namespace
