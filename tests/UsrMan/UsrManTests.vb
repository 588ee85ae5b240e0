Imports System.Security.Principal
Imports velvatix.BO
Imports velvatix.BO.PS
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.UsrMan

Namespace UsrMan
    ''' <summary>
    ''' Users, operator groups, permissions, data access groups and passwords on the SQL Server
    ''' stand-in, in entity USR; the schema is the program's own, installed by DBO.
    ''' </summary>
    Public Class UsrManTests
        Implements IDisposable

        Friend Const Entity As String = "USR"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity, "_Principal_", Nothing)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User

        Public Sub New()
            SignIn("TESTER")
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Csla.ApplicationContext.User = _user
            Csla.ApplicationContext.LocalContext.Remove("NeverLogin")
            Permission.InvalidateCache()
            _context.Dispose()
        End Sub

        Friend Shared Sub SignIn(ByVal user As String)
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity(user), {})
        End Sub

        ''' <summary>A role and a user in it, made anew.</summary>
        Friend Shared Sub MakeUser(ByVal user As String, ByVal role As String, Optional ByVal passLen As Integer = 0)
            If OD.KeyDuplicated(user) Then OD.DeleteOD(user)
            If OG.KeyDuplicated(role) Then OG.DeleteOG(role)
            Dim group = OG.NewOG(role)
            group.RoleName = "Group " & role
            group.PassLen = passLen
            group.Save()
            Dim item = OD.NewOD(user)
            item.RoleId = role
            item.Save()
        End Sub

        <Fact>
        Public Sub OG_saved_fetched_changed_and_deleted_and_listed()
            If OG.KeyDuplicated("UG1") Then OG.DeleteOG("UG1")
            Dim group = OG.NewOG("UG1")
            group.RoleName = "Clerks"
            group.PassLen = 8
            group.DefaultEntity = Entity
            group.Save()
            Dim fetched = OG.GetOG("UG1")
            Assert.False(fetched.IsNew)
            Assert.Equal(8, fetched.PassLen)
            Assert.Equal(Entity, OGInfoList.GetOGInfo("ug1").DefaultEntity)
            fetched.DefaultDashboard = "D1"
            fetched.Save()
            Assert.Equal("D1", OGInfoList.GetOGInfo("UG1").DefaultDashboard)
            Assert.Throws(Of LanletecException)(Function() OG.NewOG("UG1"))
            OG.DeleteOG("UG1")
            Assert.False(OG.Exists("UG1"))
            Assert.True(OG.GetOG("UG1").IsNew)
        End Sub

        <Fact>
        Public Sub OD_saved_fetched_changed_cloned_and_deleted_and_read_through_its_info()
            MakeUser("UU1", "UG2")
            If OD.KeyDuplicated("UU1C") Then OD.DeleteOD("UU1C")
            Dim user = OD.GetOD("UU1")
            user.Name = "Ann"
            user.Email = "ann@example.test"
            user.EmplCode = "E01"
            user.IsWebUser = True
            user.Save()
            Dim info = ODInfoList.GetODInfo("uu1")
            Assert.Equal("E01", info.EmplCode)
            Assert.Equal("ann@example.test", info.Email)
            Assert.Equal("UG2", info.RoleId)
            Assert.True(OD.GetOD("UU1").IsWebUser)
            Assert.Equal("Ann", ODInfoList.GetName("UU1"))
            Dim copy = OD.GetOD("UU1").CloneOD("UU1C")
            Assert.True(copy.IsNew)
            copy.Save()
            Assert.Equal("E01", ODInfoList.GetODInfo("UU1C").EmplCode)
            OD.DeleteOD("UU1C")
            OD.DeleteOD("UU1")
            Assert.False(OD.Exists("UU1"))
            Assert.Equal(String.Empty, ODInfoList.GetODInfo("UU1").RoleId)
        End Sub

        <Fact>
        Public Sub OD_needs_a_defined_operator_group()
            If OD.KeyDuplicated("UU9") Then OD.DeleteOD("UU9")
            Dim user = OD.NewOD("UU9")
            Assert.False(user.IsValid)
            user.RoleId = "NOGRP"
            Assert.False(user.IsValid)
            Assert.Throws(Of Csla.Validation.ValidationException)(Function() user.Save())
            Assert.False(OD.KeyDuplicated("UU9"))
        End Sub

        <Fact>
        Public Sub Password_rules_are_saved_and_refuse_a_password_that_breaks_them()
            Dim rules = PasswordRules.GetPasswordRules()
            rules.MinimumPasswordLength = 6
            rules.MustHaveNumber = True
            rules.MustHaveUpperCaseLetter = False
            rules.MustHaveLowerCaseLetter = False
            rules.MustHaveSpecialSymbol = False
            rules.MaximumPasswordAge = 30
            rules.BeginEdit()
            rules.ChangePasswordInTheFirstLogin = True
            rules.Save()
            Assert.True(PasswordRules.Exists)
            rules = PasswordRules.GetPasswordRules()
            Assert.Equal(30, rules.MaximumPasswordAge)
            Assert.True(rules.ChangePasswordInTheFirstLogin)
            MakeUser("UU2", "UG3", passLen:=9)
            Assert.Throws(Of LanletecException)(Sub() rules.CheckPassword("abc1", String.Empty))
            Assert.Throws(Of LanletecException)(Sub() rules.CheckPassword("abcdefg", String.Empty))
            rules.CheckPassword("abcdef1", String.Empty)
            Assert.Throws(Of LanletecException)(Sub() rules.CheckPassword("abcdef1", "UG3"))
            rules.CheckPassword("abcdefgh1", "UG3")
            rules.MustHaveSpecialSymbol = True
            Assert.Throws(Of LanletecException)(Sub() rules.CheckPassword("abcdefgh1", "UG3"))
            rules.CheckPassword("abcdefg#1", "UG3")
        End Sub

        <Fact>
        Public Sub A_reset_password_logs_in_once_the_user_changes_it_and_the_change_is_dated()
            Dim rules = PasswordRules.GetPasswordRules()
            rules.MinimumPasswordLength = 6
            rules.MustHaveNumber = True
            rules.MustHaveLowerCaseLetter = True
            rules.MustHaveUpperCaseLetter = False
            rules.MustHaveSpecialSymbol = False
            rules.DonotUseOldPassword = True
            rules.Save()
            MakeUser("UU3", "UG4")
            Dim user = OD.GetOD("UU3")
            user.ResetPassword("start1")
            Assert.False(velvatixPrincipal.Login("UU3", "wrong1"))
            Assert.True(velvatixPrincipal.Login("uu3", "start1"))
            Assert.Equal("UU3", Context.velvatixContext.CurrentUserCode)
            Assert.True(Context.velvatixContext.IsNeverLogin)
            Assert.Equal(-1, UTR.GetPasswordAge)

            Assert.Throws(Of LanletecException)(Sub() OD.ApplyNewPassword("wrong1", "second2"))
            Assert.Throws(Of LanletecException)(Sub() OD.ApplyNewPassword("start1", "second"))
            Assert.Throws(Of LanletecException)(Sub() OD.ApplyNewPassword("start1", "start1"))
            OD.ApplyNewPassword("start1", "second2")
            Assert.Equal(0, UTR.GetPasswordAge)
            Assert.False(velvatixPrincipal.Login("UU3", "start1"))
            Assert.True(velvatixPrincipal.Login("UU3", "second2"))
            Assert.False(Context.velvatixContext.IsNeverLogin)
            Assert.True(Csla.ApplicationContext.User.IsInRole("UG4"))

            Csla.ApplicationContext.ClientContext("EmplCode") = "E9"
            velvatixPrincipal.Logout()
            Assert.Equal(String.Empty, Context.velvatixContext.CurrentUserCode)
            Assert.Equal(String.Empty, Context.velvatixContext.EmplCode)
            OD.DeleteOD("UU3")
            Assert.False(velvatixPrincipal.Login("UU3", "second2"))
        End Sub

        <Fact>
        Public Sub OP_offers_every_function_and_stores_only_the_lines_with_a_permission()
            MakeUser("UU4", "UG5")
            MakeEntity()
            If OP.KeyDuplicated("UG5", Entity) Then OP.DeleteOP("UG5", Entity)
            Dim permissions = OP.NewOP("UG5", Entity)
            Dim deleteUser = permissions.OPDList.Single(Function(line) line.Id = "velvatix.UsrMan.OD.Delete")
            Assert.Equal("UsrMan", deleteUser.velvatixModule)
            Assert.Equal("velvatix.UsrMan.OD", deleteUser.velvatixFunction)
            deleteUser.Permission = "n"
            permissions.DefaultPermission = "Y"
            permissions.Save()
            Assert.True(OP.Exists("UG5", Entity))
            Dim fetched = OP.GetOP("UG5", Entity)
            Assert.False(fetched.IsDirty)
            Assert.Equal(permissions.OPDList.Count, fetched.OPDList.Count)
            Assert.Equal("N", fetched.OPDList.Single(Function(line) line.Id = "velvatix.UsrMan.OD.Delete").Permission)
            Assert.Equal(1, fetched.OPDList.Where(Function(line) line.Permission <> "").Count)
            fetched.DefaultPermission = "N"
            fetched.Save()
            Assert.Equal("N", OPInfoList.GetOPInfoList.Single(Function(info) info.RoleId = "UG5" AndAlso info.Dtb = Entity).DefaultPermission)
            Dim wrong = OP.NewOP("UG5", "ZZZ")
            Assert.False(wrong.IsValid)
            OP.DeleteOP("UG5", Entity)
            Assert.False(OP.Exists("UG5", Entity))
        End Sub

        <Fact>
        Public Sub Permission_follows_the_OP_of_the_users_group_in_the_current_entity()
            MakeUser("UU5", "UG6")
            MakeUser("UU6", "UG7")
            MakeEntity()
            If OP.KeyDuplicated("UG6", Entity) Then OP.DeleteOP("UG6", Entity)
            Dim permissions = OP.NewOP("UG6", Entity)
            permissions.DefaultPermission = "N"
            permissions.OPDList.Single(Function(line) line.Id = "velvatix.BO.PS.DB").Permission = "Y"
            permissions.Save()

            SignIn("UU5")
            Assert.True(Permission.isPermited("velvatix.BO.PS.DB"))
            Assert.False(Permission.isPermited("velvatix.BO.PS.DB.Delete"))
            Assert.False(Permission.isPermited("velvatix.BO.PI.IA.AmendSTD"))
            SignIn("UU6")
            Assert.True(Permission.isPermited("velvatix.BO.PI.IA.AmendSTD"))
            SignIn(Database.SuperUser)
            Assert.True(Permission.isPermited("velvatix.BO.PS.DB.Delete"))

            SignIn("UU5")
            Using New ClientContextScope("DTB", "T01")
                Assert.True(Permission.isPermited("velvatix.BO.PS.DB.Delete"))
            End Using
            permissions = OP.GetOP("UG6", Entity)
            permissions.DefaultPermission = "Y"
            permissions.Save()
            Assert.True(Permission.isPermited("velvatix.BO.PS.DB.Delete"))
            OP.DeleteOP("UG6", Entity)
        End Sub

        <Fact>
        Public Sub DA_saved_with_its_groups_and_DAG_lets_in_or_keeps_out_the_listed_roles()
            MakeUser("UU7", "UG8")
            If DA.KeyDuplicated("UDA") Then DA.DeleteDA("UDA")
            Dim group = DA.NewDA("UDA")
            group.Name = "Payroll"
            group.AddDAOG("UG8")
            group.AddDAOG("ug8")
            group.AddDAOG("UGX")
            group.RemoveDAOG("UGX")
            group.Save()
            Dim fetched = DA.GetDA("UDA")
            Assert.Equal({"UG8"}, fetched.Og.Select(Function(role) role.RoleId))
            Assert.Equal("Group UG8", fetched.Og.Single.Description)
            Assert.Equal("I", DAInfoList.GetDAInfoList.Single(Function(info) info.DagId = "UDA").Ei)

            SignIn("UU7")
            Assert.True(DAG.CanAccess("UDA"))
            Assert.True(DAG.CanAccess("NODAG"))
            Assert.True(DAG.CanAccess(" "))
            SignIn("TESTER")
            Assert.False(DAG.CanAccess("UDA"))
            fetched.Ei = "E"
            fetched.Save()
            Assert.True(DAG.CanAccess("UDA"))
            SignIn("UU7")
            Assert.False(DAG.CanAccess("UDA"))
            SignIn(Database.SuperUser)
            Assert.True(DAG.CanAccess("UDA"))
            fetched.Ei = "X"
            Assert.False(fetched.IsValid)
            DA.DeleteDA("UDA")
            Assert.False(DA.Exists("UDA"))
        End Sub

        ''' <summary>The test entity as a business entity with no data access group.</summary>
        Friend Shared Sub MakeEntity()
            If DB.Exists(Entity) Then Return
            Dim item = DB.NewDB(Entity)
            item.Description = "UsrMan tests"
            item.Save()
        End Sub
    End Class
End Namespace
