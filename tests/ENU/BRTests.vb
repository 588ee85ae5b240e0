Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.Apps
Imports velvatix.BO.ENU
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace ENU
    ''' <summary>
    ''' Backup and restore of entity USR's data through the SQL Server stand-in, with the program's
    ''' own schema.
    ''' </summary>
    Public Class BRTests
        Implements IDisposable

        Private ReadOnly _context As New ClientContextScope("DTB", "USR")
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            DBO.VerifyAndRepair_CurrentEntity()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        Private Shared Sub PutLookup(ByVal text As String)
            If LOOKUP.KeyDuplicated("BR", "L1") Then LOOKUP.DeleteLOOKUP("BR", "L1")
            Dim item = LOOKUP.NewLOOKUP("BR", "L1")
            item.Descriptn = text
            item.Save()
        End Sub

        Private Shared Sub PutResource(ByVal data As String)
            If RES.KeyDuplicated("Image", "BRLOGO") Then RES.DeleteRES("Image", "BRLOGO")
            Dim logo = RES.NewBO("Image:BRLOGO")
            logo.Data = data
            logo.Save()
        End Sub

        <Fact>
        Public Sub Backup_restores_the_chosen_groups_and_ledgers_into_the_same_or_another_entity()
            PutLookup("kept")
            PutResource("first")
            Dim ledgers As New RFMSCRepository(RFMSC_TB.LA_LedgerDefinition)
            ledgers.SaveToRepository("A", "actual")
            ledgers.SaveToRepository("B", "budget")

            Dim result = BR.Launch(New List(Of String) From {"DB=USR", "B=ALL"})
            Dim file = result.Split({Environment.NewLine}, StringSplitOptions.None)(0)
            Assert.EndsWith("_USR.zip", file)
            Assert.Contains("REF velvatix_LOOKUP: 1", result, StringComparison.OrdinalIgnoreCase)
            Assert.Equal({"A", "B"}, BR.GetLedgers(file).Split(","c).OrderBy(Function(l) l))

            LOOKUP.DeleteLOOKUP("BR", "L1")
            PutResource("second")
            ledgers.DeleteItem("B")
            BR.Launch(New List(Of String) From {"DB=USR", "S=" & file, "R=REF,LDGB"})
            Assert.Equal("kept", LOOKUP.GetLOOKUP("BR", "L1").Descriptn)
            Assert.Equal("budget", ledgers.LoadFromRepository("B"))
            Assert.Equal("actual", ledgers.LoadFromRepository("A"))
            Assert.Equal("second", RES.GetBO("Image:BRLOGO").Data)

            DBO.Install_Entity_DBOs_If_Needed("UR2")
            BR.Launch(New List(Of String) From {"DB=UR2", "S=" & file, "R=ALL"})
            Assert.Equal(String.Empty, IntegrityProcessing.Process("UR2"))
            Using New ClientContextScope("DTB", "UR2")
                Assert.Equal("first", RES.GetBO("Image:BRLOGO").Data)
                Assert.Equal("kept", LOOKUP.GetLOOKUP("BR", "L1").Descriptn)
                Assert.Equal("budget", New RFMSCRepository(RFMSC_TB.LA_LedgerDefinition).LoadFromRepository("B"))
            End Using

            Dim refOnly = BR.Launch(New List(Of String) From {"DB=USR", "B=REF"}).Split({Environment.NewLine}, StringSplitOptions.None)(0)
            Assert.Empty(BR.GetLedgers(refOnly))
            Assert.Throws(Of LanletecException)(Function() BR.Launch(New List(Of String) From {"DB=", "B=ALL"}))
            Assert.Throws(Of LanletecException)(Function() BR.GetLedgers(file & ".missing"))
            IO.File.Delete(file)
            IO.File.Delete(refOnly)
        End Sub
    End Class
End Namespace
