Imports System.Security
Imports velvatix.Helper

Namespace Helper
    ''' <summary>
    ''' The licence check stays in force: with no key file for this machine it refuses. No test
    ''' makes a key or a serial.
    ''' </summary>
    Public Class LicenceTests
        <Fact>
        Public Sub CheckSecurityPermission_RefusesWithoutAKey()
            Assert.Throws(Of SecurityException)(Sub() LanletecSerialInfo.CheckSecurityPermission())
        End Sub

        <Fact>
        Public Sub Serialisation_RefusesAWrongSerial()
            Dim serial As New Serialisation("01-10", "Test Company", "{LA}", "31/12/2099")
            Dim e = Assert.ThrowsAny(Of Exception)(Sub() serial.StoreSerialToRegistry("not-a-serial"))
            Assert.Equal("InvalidSerialNumber", e.Message)
        End Sub
    End Class
End Namespace
