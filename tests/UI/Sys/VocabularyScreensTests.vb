Imports Gizmox.WebGUI.Forms
Imports velvatix.BO.PS
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.Sys
    ''' <summary>
    ''' The user vocabulary (VOCA), which the program's texts are read through, and the fields a
    ''' user group may not read or change (FLDA), edited in their sheets.
    ''' </summary>
    Public Class VocabularyScreensTests
        Inherits PartScreens

        Private Const Item As String = "USY greeting"

        Public Sub New()
            MyBase.New(SysScreens.Entity)
            VOCA.DeleteVOCA(Item)
            VOCAs.InvalidateCache()
            Dim fields = FieldAuthorizators.EmptyAuthorizators()
            fields.LoadData("USYG")
            fields.ForEach(Sub(f) f.CanRead = String.Empty)
            fields.PostRevision()
            FieldAuthorizatorInfo.InvalidateCache()
        End Sub

        Private Shared Function Entry() As VOCA
            Return VOCAs.GetVOCAs().FirstOrDefault(Function(v) v.VocaItem = Item)
        End Function

        <Fact>
        Public Sub A_translation_is_added_approved_after_a_change_and_deleted()
            Dim part = Open("VOCA")
            DialogAnswer.Next(Of Global.velvatix.UI.PS.TranslationDialog)(
                Sub(d)
                    DialogAnswer.Find(Of TextBox)(d, "OrgTextBox").Text = Item
                    DialogAnswer.Find(Of TextBox)(d, "TransTextBox").Text = "Hello"
                    DialogAnswer.Find(Of TextBox)(d, "VietnameseTextBox").Text = "Xin chao"
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                End Sub)
            Command(part, "Create")
            Assert.Equal("Xin chao", Entry().Vietnamese)
            Csla.ApplicationContext.ClientContext("_Vocabulary_") = VOCAs.GetVocabulary()
            Assert.Equal("Hello", SatResourceProxy.ResStr(Item))

            Command(part, "Amend")
            SysScreens.EditCell(part, "GridEX1", Function(v) DirectCast(v, VOCA).VocaItem = Item, "English", "Hi")
            SysScreens.ConfirmNextModal()
            Command(part, "Approve")
            VOCAs.InvalidateCache()
            Assert.Equal("Hi", Entry().English)

            SysScreens.PickRow(part, "GridEX1", Function(v) DirectCast(v, VOCA).VocaItem = Item)
            SysScreens.ConfirmNextModal()
            Command(part, "Delete")
            VOCAs.InvalidateCache()
            Assert.Null(Entry())
        End Sub

        Private Shared Function FtbForeColor(row As Object) As Boolean
            Dim field = DirectCast(row, FieldAuthorizator)
            Return field.CheckingClass Is GetType(Global.velvatix.BO.FTB) AndAlso field.FieldName = "ForeColor"
        End Function

        <Fact>
        Public Sub A_field_a_group_may_not_read_is_hidden_on_its_screen()
            SysScreens.MakeUser("TESTER", "USYG", "start12")
            Dim part = Open("FLDA", New velvatixCmdArgs("FLDA", "USYG"))
            Command(part, "Amend")
            SysScreens.EditCell(part, "GridEX1", AddressOf FtbForeColor, "CanRead", "N")
            Command(part, "SaveQD")
            Assert.False(FieldAuthorizatorInfo.CanRead(GetType(Global.velvatix.BO.FTB), "ForeColor", "USYG"))
            Assert.True(FieldAuthorizatorInfo.CanRead(GetType(Global.velvatix.BO.FTB), "BackGroundColor", "USYG"))

            Dim screen = Open("FTB")
            Assert.False(DialogAnswer.Find(Of Control)(screen, "ForeColorKryptonTextBox").Visible)
            Assert.True(DialogAnswer.Find(Of Control)(screen, "BackGroundColorKryptonTextBox").Visible)

        End Sub

        ''' <summary>The fields the FLDA sheet lists after the search for the text (an empty text brings back what the search started from).</summary>
        Private Shared Function SearchFor(part As UIPart, text As String) As List(Of FieldAuthorizator)
            DialogAnswer.Next(Of GetUserInputValue)(
                Sub(d)
                    DialogAnswer.Find(Of TextBox)(d, "TextBox1").Text = text
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                End Sub)
            Command(part, "Search")
            Return Listed(part)
        End Function

        Private Shared Function Listed(part As UIPart) As List(Of FieldAuthorizator)
            Return DialogAnswer.Find(Of DataGridView)(part, "GridEX1").Rows.Cast(Of DataGridViewRow)().Select(Function(r) TryCast(r.DataBoundItem, FieldAuthorizator)).Where(Function(f) f IsNot Nothing).ToList()
        End Function

        <Fact>
        Public Sub A_second_search_looks_through_every_field_and_an_empty_one_lists_them_all_again()
            Dim part = Open("FLDA", New velvatixCmdArgs("FLDA", "USYG"))
            Dim all = Listed(part).Count
            Assert.Contains(SearchFor(part, "ForeColor"), AddressOf FtbForeColor)
            Assert.Contains(SearchFor(part, "BackGroundColor"), Function(f) f.CheckingClass Is GetType(Global.velvatix.BO.FTB) AndAlso f.FieldName = "BackGroundColor")
            Assert.Equal(all, SearchFor(part, String.Empty).Count)
        End Sub
    End Class
End Namespace
