' A form for choosing a movement's type, date and reference, which then passes a clone of the
' bound object on as the "MED" command. Loading binds _m, enters edit mode, hides the record
' navigation and query buttons, hooks up error display and lays out the boxes that depend on the
' type. The boxes are laid out again when the type box loses focus with a different type. Starting
' checks whether the reference already has lines; if it does, a confirm dialog named
' "Start_Movement" is shown, and DialogClosed sends the command when the user answers OK. The
' error-provider region shows errors field by field from the bound object, and the
' backing-template region moves _m to and from data tables and variables.
Imports Gizmox.WebGUI.Forms
Imports velvatix.helper
Imports Csla.Data
Imports velvatix.BO
Imports velvatix.BO.PI
Imports velvatix.BO.PI.MDInfoList

Namespace PI
Public Class MEMD
    Inherits cmdUIPart

    ''' <summary>The movement whose type, date and reference the user picks.</summary>
    Private _m As M = M.NewM()

    ''' <summary>
    ''' InitializeComponent runs before the arguments are stored, so every control exists before the
    ''' Load handler or any key handler touches it.
    ''' </summary>
    Public Sub New(args As velvatixCmdArgs)
        InitializeComponent()
        _args = args
    End Sub

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return ResStr("Movement Entry - Select Movement Type")
        End Get
    End Property

    ''' <summary>
    ''' A constant is returned, so every instance of this part reports the same id whatever state it
    ''' is in.
    ''' </summary>
    Public Overrides Function GetIdValue() As Object
        Return "MEMD"
    End Function

    ''' <summary>
    ''' The movement type that the optional boxes were last laid out for. DecorateMBoxes sets it
    ''' before its Try block, so a layout that fails partway is not tried again for the same type on
    ''' the next loss of focus.
    ''' </summary>
    Private _decoratedMType As String

    Private Sub MEMD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The binding source gets _m before edit mode and error-provider setup. DecorateMBoxes
        ' then runs last, with whatever text the type box holds at that point.
        MBindingSource.DataSource = _m

        'put focus on first editable field
        MvmntTypeTextBox.Focus()

        Part.ToEditMode()

        ' Only this set of buttons is hidden; the part works on the single object held in _m.
        _specButtons.btnFirst.Visible = False
        _specButtons.btnLast.Visible = False
        _specButtons.btnNext.Visible = False
        _specButtons.btnPrevious.Visible = False
        _specButtons.btnNavPosition.Visible = False
        _specButtons.btnQuery.Visible = False
        Part.SetCatMappingLink(Me)
        SetupErrorProvider()

        DecorateMBoxes(MvmntTypeTextBox.Text)
    End Sub

    ''' <summary>
    ''' Pressing 'v' does the same as the start button, passing Nothing for sender and args. The
    ''' comparison is case-sensitive, so 'V' goes to the base handler, as does every key other than
    ''' 'v' and Escape.
    ''' </summary>
    Public Overrides Sub velvatixKeyDownHandler(ByVal sender As System.Object, ByVal e As KeyPressEventArgs)
        If e.KeyChar = "v"c Then
            'Start_Movement
            Start_Movement(Nothing, Nothing)
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        Else
            MyBase.velvatixKeyDownHandler(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Nothing happens unless _m reports itself valid, and no message is shown here when it does
    ''' not. Only trailing spaces are trimmed from the reference, so "AB1  " and "AB1" are checked
    ''' as the same reference but " AB1" is not.
    ''' </summary>
    Private Sub Start_Movement(ByVal sender As Object, ByVal e As EventArgs) Handles btnStartMovement.Click
        Dim aref As String
        If _m.IsValid Then
            aref = MvmntRefKryptonTextBox.Text.TrimEnd
            ' A zero result sends the command at once. Any other result shows a confirm dialog
            ' with the reference attached, and the send then happens in DialogClosed.
            If M.GetLastLineOfMvmntRef(aref, False) = 0 Then
                SendCmd("MED", _m.Clone)
            Else 'a movement with this ref num already exists, we should ask for confirmation
                ConfirmDialog.Confirm1("Start_Movement", aref, Me, _
                                       String.Format(ResStr("Append movement to existing reference no {0}"), aref))
            End If
        End If
    End Sub

    ''' <summary>
    ''' For description slots 4 to 1, the caption becomes the label text, and the label and box show
    ''' only when the caption is not empty. For document slots 1 to 4, the document caption controls
    ''' the label, the prefix box and the date box together. When that caption is empty, the date
    ''' caption takes over the same label and shows only the date box. For example, IcexDoc2 "" with
    ''' IcexMovDate2 "Date" shows DocPref2Label as "Date" and MovDate2 while the prefix box stays
    ''' hidden.
    ''' </summary>
    Private Sub DecorateMBoxes(ByVal MType As String)
        Dim mddinfo As MDInfo = GetMDinfo(MType)
        Dim myddInfo As MDDInfo = mddinfo.GetMddInfo()
        _decoratedMType = MType
        Try

            Dim NeedBox As Boolean

            NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexMovDesc4)
            Me.MovDesc4Label.Text = myddInfo.IcexMovDesc4
            Me.MovDesc4Label.Visible = NeedBox
            Me.MovDesc4KryptonTextBox.Visible = NeedBox

            NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexMovDesc3)
            Me.MovDesc3Label.Text = myddInfo.IcexMovDesc3
            Me.MovDesc3Label.Visible = NeedBox
            Me.MovDesc3KryptonTextBox.Visible = NeedBox

            NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexMovDesc2)
            Me.MovDesc2Label.Text = myddInfo.IcexMovDesc2
            Me.MovDesc2Label.Visible = NeedBox
            Me.MovDesc2KryptonTextBox.Visible = NeedBox


            NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexMovDesc1)
            Me.MovDesc1Label.Text = myddInfo.IcexMovDesc1
            Me.MovDesc1Label.Visible = NeedBox
            Me.MovDesc1KryptonTextBox.Visible = NeedBox

            NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexDoc1)
            Me.DocPref1Label.Text = myddInfo.IcexDoc1
            Me.DocPref1Label.Visible = NeedBox
            Me.DocPref1KryptonTextBox.Visible = NeedBox
            Me.MovDate1KryptonTextBox.Visible = NeedBox

            If Not NeedBox Then
                NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexMovDate1)
                Me.MovDate1KryptonTextBox.Visible = NeedBox
                Me.DocPref1Label.Text = myddInfo.IcexMovDate1
                Me.DocPref1Label.Visible = NeedBox
            End If

            NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexDoc2)
            Me.DocPref2Label.Text = myddInfo.IcexDoc2
            Me.DocPref2Label.Visible = NeedBox
            Me.DocPref2KryptonTextBox.Visible = NeedBox
            Me.MovDate2KryptonTextBox.Visible = NeedBox
            If Not NeedBox Then
                NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexMovDate2)
                Me.MovDate2KryptonTextBox.Visible = NeedBox
                Me.DocPref2Label.Text = myddInfo.IcexMovDate2
                Me.DocPref2Label.Visible = NeedBox
            End If

            NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexDoc3)
            Me.DocPref3Label.Text = myddInfo.IcexDoc3
            Me.DocPref3Label.Visible = NeedBox
            Me.DocPref3KryptonTextBox.Visible = NeedBox
            Me.MovDate3KryptonTextBox.Visible = NeedBox
            If Not NeedBox Then
                NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexMovDate3)
                Me.MovDate3KryptonTextBox.Visible = NeedBox
                Me.DocPref3Label.Text = myddInfo.IcexMovDate3
                Me.DocPref3Label.Visible = NeedBox
            End If

            NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexDoc4)
            Me.DocPref4Label.Text = myddInfo.IcexDoc4
            Me.DocPref4Label.Visible = NeedBox
            Me.DocPref4KryptonTextBox.Visible = NeedBox
            Me.MovDate4KryptonTextBox.Visible = NeedBox
            If Not NeedBox Then
                NeedBox = Not String.IsNullOrEmpty(myddInfo.IcexMovDate4)
                Me.MovDate4KryptonTextBox.Visible = NeedBox
                Me.DocPref4Label.Text = myddInfo.IcexMovDate4
                Me.DocPref4Label.Visible = NeedBox
            End If

            ' Unlike the other boxes, this one is decided by the type info on _m itself, not by
            ' the looked-up MDInfo.
            If _m.MvmntTypeInfo.IsMultiCurrency Then
                Me.ConvCodeKryptonTextBox.Visible = True
                Me.ConvCodeLabel.Visible = True
            Else
                Me.ConvCodeKryptonTextBox.Visible = False
                Me.ConvCodeLabel.Visible = False
            End If

            ' Each analysis box from M9 down to M0 is shown only when NeedM answers true for its
            ' code. When it is hidden, the matching value on _m is cleared, so a value entered
            ' under an earlier type does not stay on the object out of sight.
            NeedBox = mddinfo.NeedM("M9")
            Me.AnalM9TextBox.Visible = NeedBox
            If Not NeedBox Then
                _m.AnalM9 = String.Empty
            End If

            NeedBox = mddinfo.NeedM("M8")
            Me.AnalM8TextBox.Visible = NeedBox
            If Not NeedBox Then
                _m.AnalM8 = String.Empty
            End If

            NeedBox = mddinfo.NeedM("M7")
            Me.AnalM7TextBox.Visible = NeedBox
            If Not NeedBox Then
                _m.AnalM7 = String.Empty
            End If

            NeedBox = mddinfo.NeedM("M6")
            Me.AnalM6TextBox.Visible = NeedBox
            If Not NeedBox Then
                _m.AnalM6 = String.Empty
            End If

            NeedBox = mddinfo.NeedM("M5")
            Me.AnalM5TextBox.Visible = NeedBox
            If Not NeedBox Then
                _m.AnalM5 = String.Empty
            End If

            NeedBox = mddinfo.NeedM("M4")
            Me.AnalM4TextBox.Visible = NeedBox
            If Not NeedBox Then
                _m.AnalM4 = String.Empty
            End If

            NeedBox = mddinfo.NeedM("M3")
            Me.AnalM3TextBox.Visible = NeedBox
            If Not NeedBox Then
                _m.AnalM3 = String.Empty
            End If

            NeedBox = mddinfo.NeedM("M2")
            Me.AnalM2TextBox.Visible = NeedBox
            If Not NeedBox Then
                _m.AnalM2 = String.Empty
            End If

            NeedBox = mddinfo.NeedM("M1")
            Me.AnalM1TextBox.Visible = NeedBox
            If Not NeedBox Then
                _m.AnalM1 = String.Empty
            End If

            NeedBox = mddinfo.NeedM("M0")
            Me.AnalM0TextBox.Visible = NeedBox
            If Not NeedBox Then
                _m.AnalM0 = String.Empty
            End If


        Catch ex As Exception
            'did not find it...
        End Try

    End Sub

    Private Sub MvmntTypeTextBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MvmntTypeTextBox.LostFocus
        ' The boxes are redecorated only when the typed type differs from the type last decorated. Focus
        ' moves on to the date either way.
        If _decoratedMType <> MvmntTypeTextBox.Text Then
            DecorateMBoxes(MvmntTypeTextBox.Text)
        End If
        MvmntDateKryptonTextBox.Focus()
    End Sub

    ''' <summary>
    ''' Only a ConfirmDialog named "Start_Movement" closed with OK sends the command, and that path
    ''' returns without calling the base handler. Cancel, any other dialog, or a Nothing sender
    ''' leads either to the base handler or to nothing at all. Exceptions are reported through
    ''' SendMsg and are not rethrown.
    ''' </summary>
    Public Overrides Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)
        Try
            If Sender Is Nothing Then
                Exit Sub
            End If

            If TypeOf Sender Is ConfirmDialog Then
                Dim cdlg As ConfirmDialog = CType(Sender, ConfirmDialog)
                If cdlg.Name = "Start_Movement" Then
                    If cdlg.DialogResult = DialogResult.OK Then
                        ' The reference comes from the data attached to the dialog, not from the
                        ' text box, so the message names the reference that was checked when the
                        ' dialog opened.
                        Dim aref As String = cdlg.GetAttachedDataAsString
                        SendMsg(ResStr("You are going to append to reference {0}"), aref)
                        SendCmd("MED", _m.Clone)
                        Exit Sub
                    End If
                End If
            End If

            MyBase.DialogClosed(Sender, e)
        Catch ex As Exception
            SendMsg(ex)
        End Try
    End Sub

#Region "Error Provider"

    ''' <summary>
    ''' Wiring happens only when ErrorProvider2 is bound to a BindingSource. After that, each change
    ''' of the current item re-attaches the property-change listener through FixErrorProvider.
    ''' </summary>
    Private Sub SetupErrorProvider()
        If ErrorProvider2.DataSource IsNot Nothing AndAlso TypeOf (ErrorProvider2.DataSource) Is BindingSource Then
            Dim bs As BindingSource = CType(ErrorProvider2.DataSource, BindingSource)
            AddHandler bs.CurrentItemChanged, AddressOf FixErrorProvider
        End If
    End Sub

    ''' <summary>
    ''' if the buisness object has listened to property changed notifications,
    ''' we find and display the ones from the current object in the 
    ''' error provider
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FixErrorProvider(ByVal sender As Object, ByVal e As EventArgs)
        Dim bs As BindingSource = CType(ErrorProvider2.DataSource, BindingSource)

        If bs.Current Is Nothing Then
            Exit Sub
        End If

        If (TypeOf bs.Current Is ComponentModel.INotifyPropertyChanged) Then
            'we ask to listen to the change of the current object if that event is exposed
            Dim myObject As ComponentModel.INotifyPropertyChanged = CType(bs.Current, ComponentModel.INotifyPropertyChanged)
            ' Removing before adding keeps at most one subscription per object when
            ' CurrentItemChanged fires again for the same item; removing a handler that was never
            ' attached does nothing in VB.
            RemoveHandler myObject.PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
            AddHandler myObject.PropertyChanged, AddressOf ErrorProviderHandlesNotifyPropertyChanged
        End If

    End Sub

    ''' <summary>
    ''' myObject is the object who changes (this should be the buisness object)
    ''' </summary>
    ''' <param name="myObject"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ErrorProviderHandlesNotifyPropertyChanged(ByVal myObject As Object, ByVal e As ComponentModel.PropertyChangedEventArgs)
        ' The active control is captured before errors are set and given focus again afterwards,
        ' so focus stays on the control the user was in when the property change arrived.
        Dim theControl As Control = Me.ActiveControl

        If Not TypeOf (myObject) Is ComponentModel.IDataErrorInfo Then Exit Sub
        Dim iError As ComponentModel.IDataErrorInfo = CType(myObject, ComponentModel.IDataErrorInfo)
        If Not TypeOf ErrorProvider2.DataSource Is BindingSource Then Exit Sub
        Dim bs As BindingSource = CType(ErrorProvider2.DataSource, BindingSource)

        'we should loop on all fields and set the error for every control.
        For Each fld As Binding In bs.CurrencyManager.Bindings
            Dim Field As String = fld.BindingMemberInfo.BindingMember
            ErrorProvider2.SetIconPadding(fld.Control, 3)
            ErrorProvider2.SetIconAlignment(fld.Control, ErrorIconAlignment.MiddleLeft)
            ErrorProvider2.SetError(fld.Control, iError.Item(Field))
        Next

        If theControl IsNot Nothing Then
            theControl.Focus()
        End If

    End Sub

#End Region

#Region "Backing Template"
    ''' <summary>
    ''' An empty list is returned when _m is Nothing; otherwise the list built from _m replaces it.
    ''' </summary>
    Protected Overrides Function GetDataForBackingTemplate() As List(Of System.Data.DataTable)
        Dim DtabLst As New List(Of System.Data.DataTable)
        If _m IsNot Nothing Then
            DtabLst = DataSetFactory.GetMQDataset(_m)
        End If
        Return DtabLst
    End Function
    ''' <summary>
    ''' Variables are mapped straight onto _m. The optional boxes are not laid out again here, so a
    ''' type changed this way shows its new layout only after the type box next loses focus.
    ''' </summary>
    Protected Overrides Sub PushVariablesBacktoTheForm(ByVal _variables As System.Collections.Generic.Dictionary(Of String, String))
        If _m IsNot Nothing Then
            DataMapper.Map(_variables, _m, True)
        End If
    End Sub
#End Region

End Class
End Namespace
