Imports Gizmox.WebGUI.Forms
Imports velvatix.Helper
Imports velvatix.Data
Imports velvatix.Model
Imports velvatix.UserManagement
Imports velvatix.PAF
''' <summary>
''' Default is 0, so an unset ModalityMode value means same as parent.
''' </summary>
Public Enum ModalityMode
    [Default] = 0 'Same as parent
    Main = 1      'No parent
    Dialog = 2    'Show dialog with parent
    Popup = 3     'Popup non-dialog form linked to parent
    Modeless = 4  'Own window, the host goes on
    Modal = 5     'Own window, the host waits
End Enum

''' <summary>
''' An interface for response from the host to the UIPart. Used for nested
''' calls to, say start a UIPart or to display an alert.
''' </summary>
''' <remarks></remarks>
Public Interface IPartHost

    ''' <summary>
    ''' FormClosingHandler defaults to Nothing when the caller leaves it out.
    ''' </summary>
    Sub LaunchCmd(ByVal cmdShortCut As String, cmdArgs As velvatixCmdArgs, _
                        Optional ByVal FormClosingHandler As Form.FormClosingEventHandler = Nothing)

    Sub DisplayMsg(ByVal msg As String)

    Sub DisplayException(ByVal ex As Exception)
    Sub Alert(ByVal Args As velvatixCmdArgs)
    Sub PartClose(ByVal part As UIPart)
    Sub PartContextMenu()

    ' Used by the UIPart when it shuts to set the result of a Model
    ' based Command Dialog to a Cancel, Abort etc
    Sub SetResult(ByVal theResult As DialogResult, ByVal data As Object)

    ''' <summary>
    ''' Matches the Form.FormClosingEventHandler signature, so it can be attached directly to a
    ''' form's closing event.
    ''' </summary>
    Sub DialogClosed(ByVal Sender As Object, ByVal e As FormClosingEventArgs)

    Function GetModality() As ModalityMode
End Interface
