Imports System.Collections.Generic
Imports Microsoft.Win32
Imports System.Data.Odbc

Public Class ODBCs
    Public Shared Function GetSystemDataSourceNames() As Dictionary(Of String, String)
        Dim odbcInis As New Dictionary(Of String, String)
        Dim software As RegistryKey = Registry.LocalMachine.OpenSubKey("Software")
        If (software Is Nothing = False) Then
            Dim parent As RegistryKey = software
            software = software.OpenSubKey("ODBC")
            parent.Close()
            If (software Is Nothing = False) Then
                parent = software
                software = software.OpenSubKey("ODBC.INI")
                parent.Close()
                If (software Is Nothing = False) Then
                    parent = software
                    software = software.OpenSubKey("ODBC Data Sources")
                    parent.Close()
                    If (software Is Nothing = False) Then
                        For Each name As String In software.GetValueNames
                            odbcInis.Add(name, CStr(software.GetValue(name)))
                        Next name
                    End If
                    Try
                        software.Close()
                    Catch
                    End Try
                End If
            End If
        End If
        Return odbcInis
    End Function

    Public Shared Function GetUserDataSourceNames() As Dictionary(Of String, String)
        Dim odbcInis As New Dictionary(Of String, String)
        Dim software As RegistryKey = Registry.CurrentUser.OpenSubKey("Software")
        If (software Is Nothing = False) Then
            Dim parent As RegistryKey = software
            software = software.OpenSubKey("ODBC")
            parent.Close()
            If (software Is Nothing = False) Then
                parent = software
                software = software.OpenSubKey("ODBC.INI")
                parent.Close()
                If (software Is Nothing = False) Then
                    parent = software
                    software = software.OpenSubKey("ODBC Data Sources")
                    parent.Close()
                    If (software Is Nothing = False) Then
                        For Each name As String In software.GetValueNames
                            odbcInis.Add(name, CStr(software.GetValue(name)))
                        Next name
                    End If
                    Try
                        software.Close()
                    Catch
                    End Try
                End If
            End If
        End If
        Return odbcInis
    End Function

    Public Shared Function GetDsn() As List(Of CONInfo)
        Dim contr As New List(Of CONInfo)
        For Each p As KeyValuePair(Of String, String) In GetSystemDataSourceNames()
            contr.Add(New CONInfo(p.Key, "dsn=" & p.Key, True))
        Next p
        For Each p As KeyValuePair(Of String, String) In GetUserDataSourceNames()
            contr.Add(New CONInfo(p.Key, "dsn=" & p.Key, True))
        Next p
        Return contr
    End Function
End Class

''' <summary>
''' Odbc Drivers, Netset, MSDASQL, ODBC, SQLOXIE, OraOLE11.OleDB, OraOLE12.OleDB, VbOleDb, VfpOleDb, OraOLE10.OleDB, Microsoft.QueryObject.OleDB, Microsoft.OLAP.OLEDB.v20, Msda.Synchonization
''' </summary>
''' <remarks></remarks>
Public Class ODBCDrivers
    Public Shared FireBird As String = "OdbcFb"
    Public Shared MySQL As String = "myodbc|MySQL|MyOLEDB"
    Public Shared DB2 As String = "DB2CLI|Msdb2ole"
    Public Shared Oracle As String = "MSORCL|MSDAORA"
    Public Shared Office As String = "odbcjt|Microsoft\.Jet\.OLEDB"
    Public Shared Access As String = "ACEODBC"
    Public Shared SQLNativeClient As String = "SQLNCLI|SQLOLEDB"
    Public Shared SQLServer As String = "SQLSRV|SQLOLEDB"
    Public Shared VisualFoxPro As String = "VFPODBC|VfpOleDB"
    Public Shared NA As String = "NA"

End Class
