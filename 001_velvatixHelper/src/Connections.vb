Imports System.Collections.Generic
Imports System.Data.Odbc


Public Class Connections
    Inherits List(Of CONInfo)

    ''' <summary>
    ''' Retrieve connections from the registry
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetConnectionList() As Connections
        Dim contr As New Connections
        If System.Web.HttpContext.Current Is Nothing Then
            Try
                ' get Registry-key for constr
                Using reg = My.Computer.Registry.CurrentUser.OpenSubKey("Software\SPC-Technology\Lanletec\Cons", False)
                    For Each k As String In reg.GetValueNames
                        If Not String.IsNullOrEmpty(k) Then
                            Dim con As New CONInfo(k, Crypto.DecryptBytes(DirectCast(reg.GetValue(k), Byte())), False)
                            contr.Add(con)
                        End If
                    Next
                End Using
            Catch ex As Exception
                Throw New Exception("Can not get Connection string. Please run setup")
            End Try
        Else
            ' try to use web.config
            For Each conSetting As System.Configuration.ConnectionStringSettings In System.Web.Configuration.WebConfigurationManager.ConnectionStrings

                Dim con As New CONInfo(conSetting.Name, conSetting.ConnectionString, False)
                contr.Add(con)
            Next conSetting
        End If

        Return contr
    End Function

    ''' <summary>
    ''' return True if the key exist in linq
    ''' </summary>
    ''' <param name="ConKey"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ContainsConKey(ConKey As String, ByRef con As CONInfo) As Boolean
        For Each c As velvatix.Helper.CONInfo In GetConnectionList()
            If c.ConKey.Equals(ConKey) Then
                con = c
                Return True
            End If
        Next c
        Return False
    End Function

    ''' <summary>
    ''' update or insert a connection
    ''' </summary>
    ''' <param name="con"></param>
    ''' <remarks></remarks>
    Public Sub InsertUpdateConnection(ByVal con As CONInfo)
        Dim c0 As CONInfo = Me.Find(Function(x) x.ConKey.Equals(con.ConKey))
        If c0 IsNot Nothing Then
            c0._conString = con._conString
        Else
            Me.Add(con)
        End If
    End Sub

End Class
