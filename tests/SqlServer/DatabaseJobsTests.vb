Imports System.Data.SqlClient
Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.Apps
Imports velvatix.BO.LA
Imports velvatix.Helper
Imports velvatix.Tests.Helper

Namespace SqlServer
    ''' <summary>
    ''' The business objects' jobs on the database, through Mono's SqlClient and the SQL Server
    ''' stand-in that test.sh starts: each object saved, fetched, changed and deleted. The schema is
    ''' the program's own, installed by DBO for entity T01.
    ''' </summary>
    Public Class DatabaseJobsTests
        Implements IDisposable

        Private Const Entity As String = "T01"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        <Fact>
        Public Sub LOOKUP_saved_fetched_changed_and_deleted()
            If LOOKUP.KeyDuplicated("TC", "L1") Then LOOKUP.DeleteLOOKUP("TC", "L1")
            Dim item = LOOKUP.NewLOOKUP("TC", "L1")
            item.Descriptn = "O'Brien"
            item.LookupAlt = "ALT"
            item.Save()
            Dim fetched = LOOKUP.GetLOOKUP("TC", "L1")
            Assert.False(fetched.IsNew)
            Assert.Equal("O'Brien", fetched.Descriptn)
            Assert.Equal("ALT", fetched.LookupAlt)
            fetched.Descriptn = "Changed"
            fetched.Save()
            Assert.Equal("Changed", LOOKUP.GetLOOKUP("TC", "L1").Descriptn)
            LOOKUP.DeleteLOOKUP("TC", "L1")
            Assert.False(LOOKUP.KeyDuplicated("TC", "L1"))
        End Sub

        <Fact>
        Public Sub CATEGORY_saved_fetched_changed_and_deleted()
            If CATEGORY.KeyDuplicated("TCAT") Then CATEGORY.DeleteCATEGORY("TCAT")
            Dim cat = CATEGORY.NewCATEGORY("TCAT")
            cat.Descriptn = "Regions"
            cat.Header = "Region"
            cat.Len = "4"
            cat.Save()
            Dim fetched = CATEGORY.GetCATEGORY("TCAT")
            Assert.Equal("Regions", fetched.Descriptn)
            Assert.Equal("4", fetched.Len)
            Assert.Equal(4, CATEGORYInfoList.GetCATEGORYInfo("TCAT").Len)
            fetched.Header = "Area"
            fetched.Save()
            Assert.Equal("Area", CATEGORY.GetCATEGORY("TCAT").Header)
            CATEGORY.DeleteCATEGORY("TCAT")
            Assert.False(CATEGORY.KeyDuplicated("TCAT"))
        End Sub

        <Fact>
        Public Sub NC_saved_through_its_procedure_fetched_changed_and_deleted()
            ' An account's category is an analysis dimension (ND, in SSRFMSC).
            If Not ND.KeyDuplicated("A1", "") Then
                Dim dimension = ND.NewND("A1", "")
                dimension.ShortDesc = "Cost centre"
                dimension.Save()
            End If
            If NC.KeyDuplicated("A1", "1001") Then NC.DeleteNC("A1", "1001")
            Dim account = NC.NewBO("A1:1001")
            account.Name = "Cash"
            account.BudgetCheck = "C"
            account.Save()
            Dim fetched = NC.GetBO("A1:1001:X")
            Assert.Equal("Cash", fetched.Name)
            Assert.Equal("C", fetched.BudgetCheck)
            Assert.Equal(Today, Date.Parse(fetched.Updated, Globalization.CultureInfo.InvariantCulture))
            fetched.Name = "Petty cash"
            fetched.Save()
            Assert.Equal("Petty cash", NC.GetNC("A1", "1001").Name)
            NC.DeleteNC("A1", "1001")
            Assert.False(NC.KeyDuplicated("A1", "1001"))
        End Sub

        <Fact>
        Public Sub ALOG_entry_saved_fetched_and_deleted()
            ALOG.DeleteALOG("TEST_LOG")
            ALOG.Log("TEST_LOG", "K1", "signed in", "Login")
            Dim entry = ALOGInfoList.GetLogForRecord("TEST_LOG", "K1").Single
            Assert.Equal("Login", entry.Activity)
            Assert.Equal("TESTER", entry.Operator)
            Assert.True((Now - entry.TimeStamp).Duration < TimeSpan.FromMinutes(5))
            ALOG.DeleteALOG("TEST_LOG")
            Assert.Empty(ALOGInfoList.GetLogForCategory("TEST_LOG"))
        End Sub

        <Fact>
        Public Sub LOCK_held_by_one_user_refuses_another_until_released()
            Dim lockedBy As String = Nothing
            LOCK.UnLockClass("TEST.CLASS")
            Assert.True(LOCK.LockObjectById("R1", "TEST.CLASS", lockedBy))
            Assert.Equal("TESTER", lockedBy)
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("OTHER"), {})
            Assert.False(LOCK.LockObjectById("R1", "TEST.CLASS", lockedBy))
            Assert.Equal("TESTER", lockedBy)
            Assert.Equal(1, LOCK.UnLockUser("TESTER", "TEST.CLASS"))
            Assert.False(LOCK.IsLockedByID("R1", "TEST.CLASS", lockedBy))
            ' A record locked through LockObject is released by ForceUnLockObject, whoever holds it.
            Dim record = CATEGORY.BlankCATEGORY().CloneCATEGORY("LOCKED")
            LOCK.UnLockClass(record.GetType.ToString)
            Assert.True(LOCK.LockObject(record, lockedBy))
            Assert.Equal(1, LOCK.ForceUnLockObject(record))
            Assert.False(LOCK.IsLocked(record, lockedBy))
        End Sub

        <Fact>
        Public Sub RFMSCRepository_saved_loaded_changed_and_deleted()
            Dim repo As New RFMSCRepository("TST")
            repo.SaveToRepositoryWithLookup("K1", "<a b='1'>Ünïcode</a>", False, "L1")
            Assert.True(repo.DataExists("K1"))
            Assert.Equal("<a b='1'>Ünïcode</a>", repo.LoadFromRepository("K1"))
            repo.SaveToRepositoryWithLookup("K1", "second", False, "L2")
            Assert.Equal("second", repo.LoadFromRepository("K1"))
            Assert.Equal("L2", repo.ReadLookup("K1"))
            repo.DeleteItem("K1")
            Assert.False(repo.DataExists("K1"))
        End Sub

        <Fact>
        Public Sub RFMSCRepository_keeps_an_encrypted_value_unreadable_in_the_table()
            Dim repo As New RFMSCRepository("TST")
            repo.SaveToRepository("K2", "<a p='Mật khẩu p@ss'/>", True)
            Assert.DoesNotContain("p@ss", repo.LoadFromRepository("K2"))
            Assert.Equal("<a p='Mật khẩu p@ss'/>", repo.LoadFromRepository("K2", True))
            ' A value kept in plain text is read as it is.
            repo.SaveToRepository("K2", "<a/>")
            Assert.Equal("<a/>", repo.LoadFromRepository("K2", True))
            repo.DeleteItem("K2")
        End Sub

        <Fact>
        Public Sub INSTALRepository_saved_loaded_and_changed()
            Dim repo As New INSTALRepository
            repo.SaveToRepository("DefaultDB:TESTER", "T01")
            Assert.True(repo.DataExists("DefaultDB:TESTER"))
            Assert.Equal("T01", repo.LoadFromRepository("DefaultDB:TESTER"))
            repo.SaveToRepository("DefaultDB:TESTER", "T02")
            Assert.Equal("T02", repo.LoadFromRepository("DefaultDB:TESTER"))
            Assert.False(repo.DataExists("DefaultDB:NOBODY"))
        End Sub

        <Fact>
        Public Sub ADAT_gets_its_line_number_from_the_procedure_and_is_fetched_changed_and_deleted()
            Dim item = ADAT.NewADAT(0)
            item.AppCode = "CRM"
            item.Data = "<tile/>"
            item = item.Save()
            Dim lineNo = item.LineNo
            Assert.True(lineNo > 0)
            Dim fetched = ADAT.GetADAT(lineNo)
            Assert.Equal("CRM", fetched.AppCode)
            Assert.Equal("<tile/>", fetched.Data)
            fetched.Annotation = "Pinned"
            Assert.Equal(lineNo, fetched.Save().LineNo)
            Assert.Equal("Pinned", ADAT.GetADAT(lineNo).Annotation)
            ADAT.DeleteADAT(lineNo)
            Assert.False(ADAT.KeyDuplicated(lineNo))
        End Sub

        <Fact>
        Public Sub ND_keeps_its_mask_when_fetched_and_saved_again()
            If ND.KeyDuplicated("M1", "") Then ND.DeleteND("M1", "")
            Dim dimension = ND.NewND("M1", "")
            dimension.ShortDesc = "Masked"
            dimension.Mask = "AA-99"
            dimension.Save()
            Dim fetched = ND.GetND("M1", "")
            Assert.Equal("AA-99", fetched.Mask)
            fetched.ShortDesc = "Still masked"
            fetched.Save()
            Assert.Equal("AA-99", ND.GetND("M1", "").Mask)
            ND.DeleteND("M1", "")
        End Sub

        <Fact>
        Public Sub DBO_installs_the_tables_and_procedure_of_a_new_entity_once()
            Using cn As New SqlConnection(Database.LanletecConnection)
                cn.Open()
                For Each drop In {"DROP TABLE IF EXISTS velvatix_RESOURCES_T02", "DROP TABLE IF EXISTS velvatix_SO_DETT02", "DROP PROCEDURE IF EXISTS velvatix_REST02_InsertUpdate"}
                    Call New SqlCommand(drop, cn).ExecuteNonQuery()
                Next
            End Using
            Dim msg = DBO.Install_Entity_DBOs_If_Needed("T02")
            Assert.Contains("velvatix_RESOURCES_T02", msg)
            Assert.Contains("velvatix_SO_DETT02", msg)
            Assert.Contains("velvatix_REST02_InsertUpdate", msg)
            Assert.Equal(String.Empty, DBO.Install_Entity_DBOs_If_Needed("T02"))
            Using New ClientContextScope("DTB", "T02")
                Dim logo = RES.NewBO("Image:LOGO")
                logo.Data = "logo"
                logo.Save()
                Assert.Equal("logo", RES.GetBO("Image:LOGO").Data)
                Assert.Equal(0D, SQLCommander.GetScalarDecimal("SELECT SUM(VALUE_3) FROM velvatix_SO_DETT02", ""))
            End Using
        End Sub

        <Fact>
        Public Sub A_missing_table_reaches_the_caller_as_SqlException()
            Using New ClientContextScope("DTB", "NONE")
                Assert.Equal(208, Assert.Throws(Of SqlException)(Function() RES.KeyDuplicated("Image", "LOGO")).Number)
            End Using
        End Sub
    End Class
End Namespace
