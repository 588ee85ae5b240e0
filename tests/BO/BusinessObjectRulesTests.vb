Imports Csla.Validation
Imports velvatix.BO
Imports velvatix.BO.Apps
Imports velvatix.BO.LA

Namespace BO
    ''' <summary>
    ''' The rules of the business objects of velvatix.BO that hold without a database, checked
    ''' through the objects' own factories, property setters, clones and Save checks.
    ''' </summary>
    Public Class BusinessObjectRulesTests

        Private Shared Function BrokenProperties(ByVal rules As BrokenRulesCollection) As String()
            Return rules.Select(Function(r) r.Property).OrderBy(Function(p) p).ToArray()
        End Function

        <Fact>
        Public Sub NC_requires_category_and_name_checks_budget_check_and_Save_refuses_it_invalid()
            Dim account = NC.BlankNC()
            Assert.True(account.IsNew)
            Assert.Equal({"Category", "Name"}, BrokenProperties(account.BrokenRulesCollection))
            account.BudgetCheck = "X"
            Assert.Contains("BudgetCheck", BrokenProperties(account.BrokenRulesCollection))
            account.BudgetCheck = "C"
            account.Name = "Cash"
            Assert.Equal({"Category"}, BrokenProperties(account.BrokenRulesCollection))
            ' The form's error provider reads the same broken rules.
            Dim errors = DirectCast(account, System.ComponentModel.IDataErrorInfo)
            Assert.NotEqual(String.Empty, errors("Category"))
            Assert.Equal(String.Empty, errors("Name"))
            Assert.False(account.IsSavable)
            Assert.Throws(Of ValidationException)(Function() account.Save())
        End Sub

        <Fact>
        Public Sub ND_needs_a_letter_digit_category_and_a_short_description()
            Dim blank = ND.BlankND()
            Assert.Equal({"Category", "ShortDesc"}, BrokenProperties(blank.BrokenRulesCollection))
            blank.ShortDesc = "Cost centre"
            blank.NonValidated = True
            Dim copy = blank.CloneND("A1", "")
            Assert.True(copy.IsValid)
            Assert.True(copy.IsNew)
            Assert.True(copy.NonValidated)
            Assert.Equal("A1:", copy.ToString)
            Dim lower = blank.CloneND("a1", "")
            Assert.Equal({"Category"}, BrokenProperties(lower.BrokenRulesCollection))
            Assert.Throws(Of ValidationException)(Function() lower.Save())
        End Sub

        <Fact>
        Public Sub CATEGORY_len_and_flag_and_its_clone_under_a_trimmed_key()
            Dim cat = CATEGORY.BlankCATEGORY()
            Assert.False(cat.IsValid)
            cat.Len = "20"
            Assert.Equal("20", cat.Len)
            cat.Len = ""
            Assert.Equal(String.Empty, cat.Len)
            Assert.Throws(Of OverflowException)(Sub() cat.Len = "300")
            cat.NonValidated = True
            cat.Descriptn = "Regions"
            Dim copy = cat.CloneCATEGORY(" RG ")
            Assert.Equal("RG", copy.ToString)
            Assert.True(copy.IsNew)
            Assert.True(copy.NonValidated)
            Assert.Equal("Regions", copy.Descriptn)
        End Sub

        <Fact>
        Public Sub CATEGORY_edit_levels_undo_and_Save_refuses_an_open_edit()
            Dim cat = CATEGORY.BlankCATEGORY()
            cat.Descriptn = "Before"
            cat.BeginEdit()
            cat.Descriptn = "After"
            cat.CancelEdit()
            Assert.Equal("Before", cat.Descriptn)
            cat.BeginEdit()
            cat.Descriptn = "Kept"
            cat.ApplyEdit()
            Assert.Equal("Kept", cat.Descriptn)
            ' Save applies one edit level itself; a second open level is refused.
            cat.BeginEdit()
            cat.BeginEdit()
            Assert.Throws(Of ValidationException)(Function() cat.Save())
        End Sub

        <Fact>
        Public Sub ICON_clone_reads_colcode_and_icon_number_from_its_key()
            Dim icon = velvatix.BO.ICON.BlankICON().CloneICON("STATUS : 7")
            Assert.Equal("STATUS:7", icon.ToString)
            Assert.True(icon.IsNew)
            Assert.True(icon.IsDirty)
        End Sub

        <Fact>
        Public Sub RES_new_from_type_and_code_checks_code_and_suspend_flag()
            Dim res = velvatix.BO.Apps.RES.NewBO("Image:LOGO")
            Assert.Equal("Image:LOGO", res.ToString)
            Assert.True(res.IsValid)
            res.Suspend = "X"
            Assert.Equal({"Suspend"}, BrokenProperties(res.BrokenRulesCollection))
            Assert.Throws(Of ValidationException)(Function() res.Save())
            res.Suspend = "S"
            Dim copy = res.CloneRES("Image", "LOGO2")
            Assert.Equal("Image:LOGO2", copy.ToString)
            Assert.Equal(String.Empty, copy.Suspend)
            Assert.True(velvatix.BO.Apps.RES.NewBO("Image:").BrokenRulesCollection.Any(Function(r) r.Property = "Code"))
        End Sub

        <Fact>
        Public Sub APPS_AVER_ADAT_clones_take_the_new_key_and_are_new()
            Dim app = APPS.BlankAPPS().CloneAPPS("DEV1", "CRM")
            Assert.Equal("DEV1:CRM", app.ToString)
            Assert.True(app.IsNew AndAlso app.IsDirty)
            Dim ver = AVER.BlankAVER().CloneAVER(5)
            Assert.Equal("5", ver.ToString)
            Assert.True(ver.IsNew)
            Dim dat = ADAT.BlankADAT().CloneADAT(9)
            Assert.Equal("9", dat.ToString)
            Assert.True(dat.IsSavable)
        End Sub

        <Fact>
        Public Sub ALOG_Log_never_throws_when_the_audit_cannot_be_written()
            ALOG.Log(Nothing, "Nothing to log")
            ALOG.Log(New DataTable("T"), "Amend")
            ALOG.Log("Login", "U1", "signed in", "Login")
        End Sub
    End Class
End Namespace
