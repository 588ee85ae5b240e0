Imports Microsoft.Win32
Imports velvatix.Helper

Namespace Helper
    ''' <summary>
    ''' CONInfo's connection strings and the encryption (Crypto) that keeps them in the registry.
    ''' </summary>
    Public Class ConnectionAndCryptoTests
        Private Const ConStr As String = "Data Source=srv01\SQL,1433;Initial Catalog=ERP;User ID=erp;Password=s3cret;Connect Timeout=30"

        <Fact>
        Public Sub CONInfo_BreaksDownAndHidesThePassword()
            Dim server = "", db = "", uid = "", pass = "", net = "x", timeout = ""
            CONInfo.BreakDownConString(ConStr, server, db, uid, pass, net, timeout)
            Assert.Equal({"srv01\SQL,1433", "ERP", "erp", "s3cret", "", "30"}, {server, db, uid, pass, net, timeout})

            Assert.Equal("Data Source=srv01\SQL,1433;Initial Catalog=ERP;User ID=erp;Password=**********;Connect Timeout=30", CONInfo.hidePass(ConStr))
            Assert.Equal("dsn=Books;uid=a;pwd=**********", CONInfo.hidePass("dsn=Books;uid=a;pwd=x"))
            Dim info As New CONInfo("Books", ConStr)
            Assert.DoesNotContain("s3cret", info.Description)

            ' Empty text leaves what was there.
            CONInfo.BreakDownConString("", server, db, uid, pass, net, timeout)
            Assert.Equal("srv01\SQL,1433", server)
        End Sub

        <Fact>
        Public Sub Crypto_RoundTripThroughTheRegistry()
            Dim repo As New RegRepository() With {.ProductCode = "VelvatixTests"}
            Dim key = "Secret" & Guid.NewGuid().ToString("N")
            Try
                repo.SaveToRepository(key, "Mật khẩu p@ss", True)
                Dim stored = Registry.CurrentUser.OpenSubKey("Software\SPC-Technology\VelvatixTests").GetValue(key)
                Dim bytes = Assert.IsType(Of Byte())(stored)
                Assert.DoesNotContain("p@ss", Text.Encoding.UTF8.GetString(bytes))
                Assert.Equal("Mật khẩu p@ss", repo.LoadFromRepository(key, True))
            Finally
                Registry.CurrentUser.OpenSubKey("Software\SPC-Technology\VelvatixTests", True).DeleteValue(key, False)
            End Try
        End Sub

        <Fact>
        Public Sub CONInfo_StoresAndFindsNamedConnections()
            Dim key = "HelperTest" & Guid.NewGuid().ToString("N")
            Try
                CONInfo.StoreConStrToRegistry(key, ConStr)
                Assert.Equal(ConStr, CONInfo.Get_Connection(key))
                Dim found As CONInfo = Nothing
                Assert.True(Connections.ContainsConKey(key, found))
                Assert.Equal(ConStr, found._conString)
            Finally
                Registry.CurrentUser.OpenSubKey("Software\SPC-Technology\Lanletec\Cons", True).DeleteValue(key, False)
            End Try
            Assert.Equal("", CONInfo.Get_Connection(""))
        End Sub

        <Fact>
        Public Sub CONInfo_FallsBackToOdbcDataSources()
            Dim dsn = "HelperTestDsn"
            Dim sources = Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\ODBC Data Sources")
            Try
                sources.SetValue(dsn, "SQL Server")
                Assert.Equal("dsn=" & dsn, CONInfo.Get_Connection(dsn))
                Assert.Contains(ODBCs.GetDsn(), Function(c) c.Code = dsn AndAlso c.LookUp = "ODBC Connection")
            Finally
                sources.DeleteValue(dsn, False)
            End Try
            Dim e = Assert.Throws(Of LanletecException)(Function() CONInfo.Get_Connection("NoSuchConnection"))
            Assert.Contains("NoSuchConnection", e.Message)
        End Sub
    End Class
End Namespace
