Imports Gizmox.WebGUI.Forms

''' <summary>
''' The ADO data control: a control bound to a recordset that reports the recordset's moves and
''' changes through the events below (the ADO recordset events, with the recordset passed last).
''' ADODCArray hooks these events for each data control of a form.
''' </summary>
<CLSCompliant(False)> _
Public Class ADODC
    Inherits UserControl

    Public Delegate Sub EndOfRecordsetDelegate(ByRef fMoreData As Boolean, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)
    Public Delegate Sub ErrorDelegate(ByVal ErrorNumber As Integer, ByRef Description As String, ByVal Scode As Integer, ByVal Source As String, ByVal HelpFile As String, ByVal HelpContext As Integer, ByRef fCancelDisplay As Boolean)
    Public Delegate Sub FetchCompleteDelegate(ByVal pError As Object, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)
    Public Delegate Sub FetchProgressDelegate(ByVal Progress As Integer, ByVal MaxProgress As Integer, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)
    Public Delegate Sub FieldChangeCompleteDelegate(ByVal cFields As Integer, ByVal Fields As Object, ByVal pError As Object, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)
    Public Delegate Sub MoveCompleteDelegate(ByVal adReason As Integer, ByVal pError As Object, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)
    Public Delegate Sub RecordChangeCompleteDelegate(ByVal adReason As Integer, ByVal cRecords As Integer, ByVal pError As Object, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)
    Public Delegate Sub RecordsetChangeCompleteDelegate(ByVal adReason As Integer, ByVal pError As Object, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)
    Public Delegate Sub WillChangeFieldDelegate(ByVal cFields As Integer, ByVal Fields As Object, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)
    Public Delegate Sub WillChangeRecordDelegate(ByVal adReason As Integer, ByVal cRecords As Integer, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)
    Public Delegate Sub WillChangeRecordsetDelegate(ByVal adReason As Integer, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)
    Public Delegate Sub WillMoveDelegate(ByVal adReason As Integer, ByRef adStatus As Integer, ByVal pRecordset As ADODB._Recordset)

    Public Event EndOfRecordset As EndOfRecordsetDelegate
    Public Event [Error] As ErrorDelegate
    Public Event FetchComplete As FetchCompleteDelegate
    Public Event FetchProgress As FetchProgressDelegate
    Public Event FieldChangeComplete As FieldChangeCompleteDelegate
    Public Event MoveComplete As MoveCompleteDelegate
    Public Event RecordChangeComplete As RecordChangeCompleteDelegate
    Public Event RecordsetChangeComplete As RecordsetChangeCompleteDelegate
    Public Event WillChangeField As WillChangeFieldDelegate
    Public Event WillChangeRecord As WillChangeRecordDelegate
    Public Event WillChangeRecordset As WillChangeRecordsetDelegate
    Public Event WillMove As WillMoveDelegate

End Class
