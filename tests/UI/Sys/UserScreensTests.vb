Imports System.Security.Principal
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.PS
Imports velvatix.UI
Imports velvatix.UsrMan

Namespace UI.Sys
    ''' <summary>
    ''' Users (OD), their groups (OG), the groups' permissions (OP), data access groups (DA) and
    ''' business entities (DB) on their screens: created, found, changed and deleted; a new user
    ''' gets a password; a permission taken away closes the screens it names.
    ''' </summary>
    Public Class UserScreensTests
        Inherits PartScreens

        Public Sub New()
            MyBase.New(SysScreens.Entity)
            If OD.KeyDuplicated("USYU") Then OD.DeleteOD("USYU")
            If OG.KeyDuplicated("USYH") Then OG.DeleteOG("USYH")
            If OP.KeyDuplicated("USYH", SysScreens.Entity) Then OP.DeleteOP("USYH", SysScreens.Entity)
            If DA.KeyDuplicated("USYD") Then DA.DeleteDA("USYD")
            If DB.KeyDuplicated(SysScreens.Entity) Then DB.DeleteDB(SysScreens.Entity)
            ODInfoList.InvalidateCache()
            OGInfoList.InvalidateCache()
            DAInfoList.InvalidateCache()
            DBInfoList.InvalidateCache()
            SysScreens.LooseRules()
        End Sub

        ''' <summary>Creates a record of a key screen: the key typed and confirmed, the data typed and saved.</summary>
        Private Shared Sub Create(part As UIPart, keys As String(,), data As String(,))
            Command(part, "Create")
            For i = 0 To keys.GetLength(0) - 1
                Type(part, keys(i, 0), keys(i, 1))
            Next
            Commit(part)
            For i = 0 To data.GetLength(0) - 1
                Type(part, data(i, 0), data(i, 1))
            Next
            Commit(part)
        End Sub

        <Fact>
        Public Sub A_user_is_created_with_a_password_found_changed_and_deleted()
            SysScreens.MakeUser("TESTER", "USYG", "start12")
            Dim part = Open("OD")
            DialogAnswer.Next(Of Global.velvatix.UI.PS.ResetPasswordDlg)(
                Sub(d)
                    DialogAnswer.Find(Of TextBox)(d, "txtNewPass").Text = "first12"
                    DialogAnswer.Find(Of TextBox)(d, "txtNewPass2").Text = "first12"
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                End Sub)
            Create(part, {{"UserIdTextBox", "USYU"}}, {{"NameTextBox", "Ann"}, {"RoleIdTextBox", "USYG"}})
            Assert.Equal("Ann", OD.GetOD("USYU").Name)
            Assert.Equal("USYG", ODInfoList.GetODInfo("USYU").RoleId)

            PickNext(Of ModalDialog.ValueSelector)("USYU")
            Command(part, "Query")
            Command(part, "Amend")
            Type(part, "EmailKryptonTextBox", "ann@example.test")
            Commit(part)
            Assert.Equal("ann@example.test", OD.GetOD("USYU").Email)

            SysScreens.ConfirmNextModal()
            Command(part, "Delete")
            Type(part, "UserIdTextBox", "USYU")
            Commit(part)
            Assert.False(OD.KeyDuplicated("USYU"))
            Assert.True(velvatixPrincipal.Login("TESTER", "start12"))
        End Sub

        <Fact>
        Public Sub The_new_users_password_is_set_only_when_typed_twice_alike()
            SysScreens.MakeUser("TESTER", "USYG", "start12")
            Dim part = Open("OD")
            DialogAnswer.Next(Of Global.velvatix.UI.PS.ResetPasswordDlg)(
                Sub(d)
                    DialogAnswer.Find(Of TextBox)(d, "txtNewPass").Text = "first12"
                    DialogAnswer.Find(Of TextBox)(d, "txtNewPass2").Text = "first13"
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                    DialogAnswer.Find(Of Button)(d, "btnCancel").PerformClick()
                End Sub)
            Create(part, {{"UserIdTextBox", "USYU"}}, {{"NameTextBox", "Bob"}, {"RoleIdTextBox", "USYG"}})
            Assert.True(OD.KeyDuplicated("USYU"))
            Assert.False(velvatixPrincipal.Login("USYU", "first12"))
            Assert.False(velvatixPrincipal.Login("USYU", "first13"))
        End Sub

        <Fact>
        Public Sub A_group_is_created_with_its_password_length()
            Create(Open("OG"), {{"RoleIdTextBox", "USYH"}}, {{"RoleNameTextBox", "Helpers"}, {"PassLenTextBox", "9"}})
            Assert.Equal("Helpers", OGInfoList.GetOGInfo("USYH").RoleName)
            Assert.Equal(9, OG.GetOG("USYH").PassLen)
        End Sub

        <Fact>
        Public Sub A_group_refused_by_its_permissions_cannot_open_a_screen()
            SysScreens.MakeUser("USYU", "USYH", "first12")
            SysScreens.DefineEntity()
            Dim part = Open("OP")
            Create(part, {{"RoleIdTextBox", "USYH"}, {"DtbTextBox", SysScreens.Entity}}, {{"DefaultPermissionTextBox", "X"}})
            Assert.Equal("The object is not valid and can not be saved", Told(part))
            Type(part, "DefaultPermissionTextBox", "N")
            Commit(part)
            Assert.Equal("N", OP.GetOP("USYH", SysScreens.Entity).DefaultPermission)
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("USYU"), {})
            Assert.False(UIPartFactory.GetPart("FTB", Nothing).isPermited)
            SysScreens.ConfirmNextModal()
            Dim refused = UIPartFactory.GetPart("FTB", Nothing)
            PartHostingForm.ShowPartForm(refused, False)
            Assert.Null(refused.Form)
        End Sub

        <Fact>
        Public Sub A_data_access_group_includes_the_groups_added_to_it()
            SysScreens.MakeUser("TESTER", "USYG", "start12")
            Dim part = Open("DA")
            Command(part, "Create")
            Type(part, "DagIdTextBox", "USYD")
            Commit(part)
            Type(part, "NameTextBox", "Managers")
            Type(part, "EiTextBox", "I")
            PickNext(Of ValueSelector)("USYG")
            Click(part, "btnAdd")
            Commit(part)
            Dim info As DAInfo = Nothing
            Assert.True(DAInfoList.ContainsCode("USYD", info))
            Assert.True(info.CanAccess("USYG"))
            Assert.False(info.CanAccess("USYH"))
            Assert.True(DAG.CanAccess("USYD"))
        End Sub

        <Fact>
        Public Sub A_business_entity_is_created_with_its_formats_and_deleted()
            Dim part = Open("DB")
            Create(part, {{"DbIdTextBox", SysScreens.Entity}}, {{"DescriptionTextBox", "Second entity"}, {"DecimalPlacesTextBox", "3"}})
            Assert.Equal(3, DB.GetDB(SysScreens.Entity).DecimalPlaces)
            Assert.True(DBInfoList.ContainsCode(SysScreens.Entity))
            SysScreens.ConfirmNextModal()
            Command(part, "Delete")
            Type(part, "DbIdTextBox", SysScreens.Entity)
            Commit(part)
            Assert.False(DB.KeyDuplicated(SysScreens.Entity))
        End Sub
    End Class
End Namespace
