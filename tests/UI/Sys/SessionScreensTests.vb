Imports System.Security.Principal
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Helper.Context
Imports velvatix.UI

Namespace UI.Sys
    ''' <summary>
    ''' The session and housekeeping screens: weekends and holidays (HOLI), the ledger's new period
    ''' (NP), the entity worked in (CD), a backup of the entity's data restored (BU, RS), a table
    ''' of rows taken into business objects (TIUI).
    ''' </summary>
    Public Class SessionScreensTests
        Inherits PartScreens

        Public Sub New()
            MyBase.New(SysScreens.Entity)
        End Sub

        <Fact>
        Public Sub The_weekend_and_a_holiday_are_saved()
            Dim weekend = WorkingDay.GetWeekEnd()
            Try
                Dim part = Open("HOLI")
                SysScreens.Tick(part, "chkSat", True)
                SysScreens.Tick(part, "chkSun", True)
                SysScreens.Tick(part, "chkFri", False)
                DialogAnswer.Next(Of DateSelector)(
                    Sub(d)
                        DialogAnswer.Find(Of MonthCalendar)(d, "MonthCalendar1").Value = New Date(2024, 12, 25)
                        DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                    End Sub)
                Click(part, "btnAdd")
                Click(part, "btnSave")
                Assert.Equal({DayOfWeek.Sunday, DayOfWeek.Saturday}, WorkingDay.GetWeekEnd().OrderBy(Function(d) d).ToArray())
                Assert.Contains(WorkingDay.LoadHolidays(), Function(h) h.Day = "25" AndAlso h.Month = "12")
            Finally
                WorkingDay.SaveWeekend(weekend)
            End Try
        End Sub

        <Fact>
        Public Sub The_ledger_moves_to_the_new_period_and_a_wrong_one_is_refused()
            Global.velvatix.Tests.LA.Ledger.Define("A", "2024012")
            Dim part = Open("NP")
            Assert.Equal("012/2024", Shown(part, "TextCP"))
            Type(part, "TextNP", "nonsense")
            Click(part, "btnNP")
            Assert.Equal("012/2024", Global.velvatix.BO.LA.LDInfo.CurrentPeriod.Text)

            Type(part, "TextNP", "001/2025")
            Click(part, "btnNP")
            Assert.Equal("001/2025", Global.velvatix.BO.LA.LDInfo.CurrentPeriod.Text)
            Assert.Equal("2025001", Global.velvatix.BO.PO.POBD.CurrentPeriod())
        End Sub

        <Fact>
        Public Sub The_session_changes_to_another_entity_but_not_to_none()
            Dim part = Open("CD")
            Assert.Equal(SysScreens.Entity, Shown(part, "DbIdTextBox"))
            Type(part, "DbIdTextBox", " ")
            Click(part, "btnOK")
            Assert.Equal(SysScreens.Entity, velvatixContext.CurrentBECode)
            Type(part, "DbIdTextBox", "USZ")
            Click(part, "btnOK")
            Assert.Equal("USZ", velvatixContext.CurrentBECode)
        End Sub

        ''' <summary>Backs up the entity's lookups (REF) on the backup screen; gives the backup file.</summary>
        Private Function BackUpLookups() As String
            Dim backup = Open("BU")
            Type(backup, "DbIdTextBox", SysScreens.Entity)
            SysScreens.Tick(backup, "chkEverything", False)
            SysScreens.Tick(backup, "chkRef", True)
            SysScreens.ConfirmNextModal()
            Click(backup, "btnOK")
            Return Told(backup).Split({Environment.NewLine}, StringSplitOptions.None)(1)
        End Function

        ''' <summary>Restores the lookups of the backup file into an entity, on the restore screen.</summary>
        Private Function RestoreLookups(file As String, entity As String) As UIPart
            Dim restore = Open("RS")
            PickNext(Of ValueSelector)(IO.Path.GetFileName(file))
            Click(restore, "btnPreview")
            Assert.Equal(SysScreens.Entity, Shown(restore, "DbIdTextBox"))
            Type(restore, "DbIdTextBox", entity)
            SysScreens.Tick(restore, "chkEverything", False)
            SysScreens.Tick(restore, "chkRef", True)
            SysScreens.ConfirmNextModal(thenAnother:=entity = SysScreens.Entity)
            Click(restore, "btnOK")
            Return restore
        End Function

        <Fact>
        Public Sub A_backup_of_the_entitys_lookups_is_restored_but_not_into_an_unknown_entity()
            If LOOKUP.KeyDuplicated("USYB", "L1") Then LOOKUP.DeleteLOOKUP("USYB", "L1")
            Dim item = LOOKUP.NewLOOKUP("USYB", "L1")
            item.Descriptn = "kept"
            item.Save()
            Dim file = BackUpLookups()
            Assert.EndsWith("_" & SysScreens.Entity & ".zip", file)

            LOOKUP.DeleteLOOKUP("USYB", "L1")
            Dim refused = RestoreLookups(file, "NOSUCH")
            Assert.Equal(SatResourceProxy.ResStr("CDUIInvalidDTB"), Told(refused))
            Assert.False(LOOKUP.KeyDuplicated("USYB", "L1"))

            RestoreLookups(file, SysScreens.Entity)
            LOOKUPInfoList.InvalidateCache()
            Assert.Equal("kept", LOOKUP.GetLOOKUP("USYB", "L1").Descriptn)
        End Sub

        <Fact>
        Public Sub The_restore_screen_offers_the_ledgers_the_backup_holds()
            Global.velvatix.Tests.LA.Ledger.Define("B", "2024012")
            Global.velvatix.Tests.LA.Ledger.Define("A", "2024012")
            Dim file = Global.velvatix.BO.ENU.BR.Launch(New List(Of String) From {"DB=" & SysScreens.Entity, "B=LDG"}).Split({Environment.NewLine}, StringSplitOptions.None)(0)
            Try
                Dim restore = Open("RS")
                ' The target entity left before a backup is chosen: no ledgers to offer yet.
                Global.velvatix.Tests.UI.Forms.Screen.Type(DialogAnswer.Find(Of TextBox)(restore, "DbIdTextBox"), SysScreens.Entity)
                Assert.False(DialogAnswer.Find(Of CheckBox)(restore, "chkLDGA").Enabled)
                PickNext(Of ValueSelector)(IO.Path.GetFileName(file))
                Click(restore, "btnPreview")
                Assert.True(DialogAnswer.Find(Of CheckBox)(restore, "chkLDGA").Enabled)
                Assert.True(DialogAnswer.Find(Of CheckBox)(restore, "chkLDGB").Visible)
                Assert.False(DialogAnswer.Find(Of CheckBox)(restore, "chkLDGD").Visible)
            Finally
                IO.File.Delete(file)
            End Try
        End Sub

        Private Shared Function Rows(ParamArray items As String()) As velvatixCmdArgs
            Dim table As New DataTable("LOOKUP")
            For Each column In {"LookupCategory", "Code", "Descriptn", "DataAccessGroup"}
                table.Columns.Add(column)
            Next
            For i = 0 To items.Length - 1 Step 3
                table.Rows.Add("USYT", items(i), items(i + 1), items(i + 2))
            Next
            Return New velvatixCmdArgs With {._shortCut = "TIUI", ._ID = "LOOKUP", ._bo = table}
        End Function

        <Fact>
        Public Sub A_table_is_taken_in_as_business_objects_but_a_row_against_their_rules()
            For Each code In {"T1", "T2", "T3"}
                If LOOKUP.KeyDuplicated("USYT", code) Then LOOKUP.DeleteLOOKUP("USYT", code)
            Next
            Dim part = Open("TIUI", Rows("T1", "North", "", "T2", "South", "", "T3", "West", "NOSUCHDAG"))
            SysScreens.ConfirmNextModal(thenAnother:=True)
            Command(part, "TransferIn")
            Assert.Equal("North", LOOKUP.GetLOOKUP("USYT", "T1").Descriptn)
            Assert.Equal("South", LOOKUP.GetLOOKUP("USYT", "T2").Descriptn)
            Assert.False(LOOKUP.KeyDuplicated("USYT", "T3"))
        End Sub

        <Fact>
        Public Sub The_test_part_proposes_the_general_template_as_save_name()
            Dim proposed As String = Nothing
            Dim part = Open("TEST")
            Dim before = System.Windows.Forms.Application.OpenForms.OfType(Of System.Windows.Forms.Form)().ToList()
            Dim handler As EventHandler = Nothing
            handler = Sub(s, e)
                          For Each window In System.Windows.Forms.Application.OpenForms.OfType(Of System.Windows.Forms.Form)().ToList()
                              ' The file dialog's name box: the last plain combo box of the window (the others pick the folder and type).
                              Dim box = SysScreens.NativeAll(Of System.Windows.Forms.ComboBox)(window).LastOrDefault(Function(b) b.GetType() Is GetType(System.Windows.Forms.ComboBox))
                              If box Is Nothing OrElse Not window.Visible OrElse before.Contains(window) Then Continue For
                              RemoveHandler System.Windows.Forms.Application.Idle, handler
                              proposed = box.Text
                              window.DialogResult = System.Windows.Forms.DialogResult.Cancel
                              Return
                          Next
                      End Sub
            AddHandler System.Windows.Forms.Application.Idle, handler
            Click(part, "Button1")
            Assert.EndsWith("General.template.xls", proposed)
        End Sub
    End Class
End Namespace
