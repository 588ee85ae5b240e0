Imports velvatix.BO
Imports velvatix.Helper
Imports Gizmox.WebGUI.Forms

Partial Public Class UIGenPart

    ''' <summary>
    ''' Where the screen is: Ready shows a record, KeysAccept takes the key of the record to
    ''' create or find, DataAccept takes the record's data until it is saved or undone.
    ''' </summary>
    Protected Enum State
        Ready
        KeysAccept
        DataAccept
    End Enum

    Protected _state As State = State.Ready

    ''' <summary>The business object the screen shows and edits.</summary>
    Protected _obj As IGenPartObject

    ''' <summary>True where the object numbers its own key, so Create and Copy ask for none.</summary>
    Protected _autoKey As Boolean

    ''' <summary>The record's place in the query list and the list's length, shown by the navigator.</summary>
    Protected _currentPos, _totalPos As Integer

    ''' <summary>
    ''' Until the first refresh: that refresh (the host's, once the part is loaded) leaves the
    ''' record as Load put it, or runs the mode (i, u) the start asked for.
    ''' </summary>
    Protected _isFirstLoad As Boolean = True

    ''' <summary>The action box's short codes, each with the bar command it stands for.</summary>
    Private _shortCmdMap As New Dictionary(Of String, String)

    ''' <summary>The template the record being created was made from; its number moves on once the record is saved.</summary>
    Private _usedSample As TPLInfo

    ''' <summary>The template code picked for Create.FromTemplate.</summary>
    Private _CreateFromTemplate_Selected As String = String.Empty

    ''' <summary>The workflow the record was loaded from; such a record is not created or changed here.</summary>
    Protected _wft As BO.WF.WFTInfo

    ''' <summary>
    ''' Hides the fields the user's role may not read and locks those it may not write
    ''' (FieldAuthorizatorInfo), in the screen's bound controls and grids.
    ''' </summary>
    Protected Overridable Sub ApplyFieldAuthorization()
        If _obj Is Nothing OrElse BO.PS.FieldAuthorizatorInfo.NoAuthorizationRequired() Then Return
        UIFieldAuthorizator.Apply(Me, _obj.GetType)
    End Sub

    ''' <summary>
    ''' Calls a method that the target (or its type, for a shared method) has, by name, and gives
    ''' its result; Nothing where it has no such method.
    ''' </summary>
    Protected Function CallMethodIfImplemented(target As Object, methodName As String, ParamArray args As Object()) As Object
        If velvatixMethodCaller.FindMethod(target, methodName, args.Length) Is Nothing Then Return Nothing
        Return velvatixMethodCaller.CallMethod(target, methodName, args)
    End Function

End Class
