' Stand-in for the Visual WebGUI web host (the web server part that answers Main.ashx). The web
' host would start a session and open the application's form for the address asked for; this
' launcher does that on the desktop: its arguments are the address's query string
' (Main.ashx?cmd=EMP&id=7 is "cmd=EMP id=7"), they become VWGContext.Current.Arguments, and the
' form runs through Application.Run. The form is ZennoDor.Main unless --form=<type name> names
' another; it is found by name in the assemblies beside the launcher.
Imports System.IO
Imports System.Reflection
Imports Gizmox.WebGUI.Forms

Namespace Gizmox.WebGUI.Hosting

    Public Module Launcher

        Public Const DefaultForm As String = "ZennoDor.Main"

        <STAThread()>
        Public Function Main(arrArgs As String()) As Integer
            Dim strForm = DefaultForm
            For Each strArg In arrArgs
                If strArg.StartsWith("--form=", StringComparison.Ordinal) Then
                    strForm = strArg.Substring("--form=".Length)
                Else
                    AddQuery(VWGContext.Current.Arguments, strArg)
                End If
            Next
            Dim objType = FindType(strForm)
            If objType Is Nothing Then
                Console.Error.WriteLine("No form {0} in the assemblies beside the launcher.", strForm)
                Return 2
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

        ''' <summary>A type by its full name, in the loaded assemblies or those beside the launcher.</summary>
        Private Function FindType(strName As String) As Type
            For Each objAssembly In AppDomain.CurrentDomain.GetAssemblies()
                Dim objType = objAssembly.GetType(strName)
                If objType IsNot Nothing Then Return objType
            Next
            Dim strFolder = AppDomain.CurrentDomain.BaseDirectory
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
