' Stand-in for the Visual WebGUI web host (the web server part that answers Main.ashx). The web
' host would start a session and open the application's form for the address asked for; this
' launcher does that on the desktop: its arguments are the address's query string
' (Main.ashx?cmd=EMP&id=7 is "cmd=EMP id=7"), they become VWGContext.Current.Arguments, and the
' main form, ZennoDor.Main, found by name in the assemblies beside the launcher, runs through
' Application.Run.
' --user=<id> names the session's user: as Visual WebGUI's logon form does before the main form
' opens, the user logs on with the password (a line of the standard input) through the
' application's own logon, velvatix.UsrMan.velvatixPrincipal.Login; a refused logon opens nothing.
Imports System.IO
Imports System.Reflection
Imports Gizmox.WebGUI.Forms

Namespace Gizmox.WebGUI.Hosting

    Public Module Launcher

        Public Const DefaultForm As String = "ZennoDor.Main"
        Public Const DefaultLogon As String = "velvatix.UsrMan.velvatixPrincipal"

        <STAThread()>
        Public Function Main(arrArgs As String()) As Integer
            Dim strUser As String = Nothing
            For Each strArg In arrArgs
                If strArg.StartsWith("--user=", StringComparison.Ordinal) Then
                    strUser = strArg.Substring("--user=".Length)
                Else
                    AddQuery(VWGContext.Current.Arguments, strArg)
                End If
            Next
            Dim objType = FindType(DefaultForm)
            If objType Is Nothing Then
                Console.Error.WriteLine("No form {0} in the assemblies beside the launcher.", DefaultForm)
                Return 2
            End If
            If strUser IsNot Nothing AndAlso Not LogOn(strUser, Console.In.ReadLine()) Then
                Console.Error.WriteLine("Logon refused for {0}.", strUser)
                Return 3
            End If
            Try
                Application.Run(DirectCast(Activator.CreateInstance(objType), Form))
                Return 0
            Catch ex As TargetInvocationException When ex.InnerException IsNot Nothing
                Console.Error.WriteLine(ex.InnerException.ToString())
                Return 1
            End Try
        End Function

        ''' <summary>Adds the pairs of a query string ("k=v" or "k=v&amp;k2=v2", URL-encoded) to the arguments.</summary>
        Public Sub AddQuery(colArgs As Specialized.NameValueCollection, strQuery As String)
            For Each strPair In strQuery.TrimStart("?"c).Split("&"c)
                If strPair = "" Then Continue For
                Dim intEquals = strPair.IndexOf("="c)
                Dim strKey = If(intEquals < 0, Nothing, Uri.UnescapeDataString(strPair.Substring(0, intEquals).Replace("+", " ")))
                Dim strValue = Uri.UnescapeDataString(If(intEquals < 0, strPair, strPair.Substring(intEquals + 1)).Replace("+", " "))
                colArgs.Add(strKey, strValue)
            Next
        End Sub

        ''' <summary>The session's user logs on through the application's logon; the session is then logged on.</summary>
        Public Function LogOn(strUser As String, strPassword As String) As Boolean
            Dim objLogon = FindType(DefaultLogon)
            If objLogon Is Nothing Then
                Console.Error.WriteLine("No logon {0} in the assemblies beside the launcher.", DefaultLogon)
                Return False
            End If
            Try
                VWGContext.Current.IsLoggedOn = CBool(objLogon.GetMethod("Login").Invoke(Nothing, {strUser, If(strPassword, "")}))
            Catch ex As TargetInvocationException When ex.InnerException IsNot Nothing
                Console.Error.WriteLine(ex.InnerException.Message)
            End Try
            Return VWGContext.Current.IsLoggedOn
        End Function

        ''' <summary>A type by its full name, in the loaded assemblies or those beside the launcher.</summary>
        Private Function FindType(strName As String) As Type
            For Each objAssembly In AppDomain.CurrentDomain.GetAssemblies()
                Dim objType = objAssembly.GetType(strName)
                If objType IsNot Nothing Then Return objType
            Next
            Dim strFolder = Path.GetDirectoryName(New Uri(GetType(Launcher).Assembly.CodeBase).LocalPath)
            For Each strFile In Directory.GetFiles(strFolder, "*.dll").Concat(Directory.GetFiles(strFolder, "*.exe"))
                Try
                    Dim objType = Assembly.LoadFrom(strFile).GetType(strName)
                    If objType IsNot Nothing Then Return objType
                Catch ex As BadImageFormatException
                End Try
            Next
            Return Nothing
        End Function

    End Module

End Namespace
