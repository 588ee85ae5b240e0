Option Explicit On

Imports System.Security

Public Class ExceptionThower

    '''<summary>
    ''' Throw security exception of no rights
    '''</summary>
    Public Shared Sub NoAccess(ByVal Action As String)

        ' The action name is also looked up as a resource key, so the message shows its
        ' localized name, not the raw string.
        Throw New SecurityException(String.Format(SatResourceProxy.ResStr("NOACCESS"), SatResourceProxy.ResStr(spcExtensions.Leaf(Action))))
    End Sub

    Public Shared Sub NoAdding(ByVal ClassType As String)

        ' The class type is also localized through ResStr; NoDelete and NoEdit follow the same
        ' pattern.
        Throw New SecurityException(String.Format(SatResourceProxy.ResStr("NOADDING"), SatResourceProxy.ResStr(ClassType)))
    End Sub

    Public Shared Sub NoDelete(ByVal ClassType As String)

        Throw New SecurityException(String.Format(SatResourceProxy.ResStr("NODELETING"), SatResourceProxy.ResStr(ClassType)))
    End Sub

    Public Shared Sub NoEdit(ByVal ClassType As String)

        Throw New SecurityException(String.Format(SatResourceProxy.ResStr("NOEDITING"), SatResourceProxy.ResStr(ClassType)))
    End Sub

    Public Shared Sub SecurityStop(ByVal ResKey As String)

        Throw New SecurityException(SatResourceProxy.ResStr(ResKey))
    End Sub

    ''' <summary>
    ''' Unlike the one-argument overload, the format is used as given and never looked up as a
    ''' resource key.
    ''' </summary>
    Public Shared Sub SecurityStop(ByVal format As String, ByVal ParamArray params() As Object)

        Throw New SecurityException(String.Format(format, params))
    End Sub

    Public Shared Sub NotDirty(ByVal item As String)

        ' This is a plain Exception, not a SecurityException, and item is inserted without
        ' localization.
        Throw New Exception(String.Format(SatResourceProxy.ResStr("NOTDIRTY"), item))
    End Sub

    '''<summary>
    ''' Throw Csla validate exception of invalid
    '''</summary>
    Public Shared Sub Invalid(ByVal item As String)

        Throw New Csla.Validation.ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), item))
    End Sub

    '''<summary>
    ''' Throw Exception of Some Business functionality problem
    '''</summary>
    Public Shared Sub BusinessRuleStop(ByVal ResKey As String)
        ' The key is resolved twice: once for the log and once for the exception message.
        TextLogger.Log(SatResourceProxy.ResStr(ResKey))
        Throw New LanletecException(SatResourceProxy.ResStr(ResKey))
    End Sub

    Public Shared Sub BusinessRuleStop(ByVal format As String, ByVal ParamArray params() As Object)
        ' The format is logged and stored unformatted; LanletecException formats it only when
        ' Message is read.
        TextLogger.Log(format, params)
        Throw New LanletecException(format, params)
    End Sub

    ''' <summary>
    ''' Callers can catch this case by type, and handlers for LanletecException still catch it.
    ''' </summary>
    Public Shared Sub OverUserLimitStop(ByVal format As String, ByVal ParamArray params() As Object)
        TextLogger.Log(format, params)
        Throw New OverUserLimitException(format, params)
    End Sub

End Class
