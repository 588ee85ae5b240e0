' Turns a query-style name/value collection into a command-argument object. Args2Dic copies the
' pairs into a dictionary. Args2pbsCmdArgs reads cmd and id from that dictionary and attaches the
' whole dictionary to the result as related data.
Imports velvatix.Helper

Public Class ArgsConverter
    Public Shared Function Args2Dic(ByVal args As System.Collections.Specialized.NameValueCollection) As Dictionary(Of String, String)
        Dim dic As New Dictionary(Of String, String)
        If args.Count > 0 Then
            Dim name As String
            For Each name In args.AllKeys
                ' Null keys are skipped, and if a key repeats only its first entry is kept.
                If name IsNot Nothing AndAlso Not dic.ContainsKey(name) Then
                    dic.Add(name, args(name))
                End If
            Next
        End If
        Return dic
    End Function

    Public Shared Function Args2pbsCmdArgs(ByVal args As System.Collections.Specialized.NameValueCollection) As velvatix.Helper.velvatixCmdArgs
        Dim dic As Dictionary(Of String, String) = Args2Dic(args)
        Dim cmd As String = String.Empty
        Dim id As String = String.Empty
        If dic.Count > 0 Then
            If dic.ContainsKey("cmd") Then
                cmd = dic("cmd")
            Else
                ' A non-empty argument set without cmd falls back to DDB, while an empty set
                ' leaves both cmd and id empty.
                cmd = "DDB"
            End If
            If dic.ContainsKey("id") Then
                id = dic("id")
            End If
        End If
        Dim velvatixArgs As New velvatixCmdArgs(cmd, id)
        velvatixArgs._RelatedData = dic
        Return velvatixArgs
    End Function
End Class
