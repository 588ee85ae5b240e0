Imports System.IO
Imports Gizmox.WebGUI.Forms
Imports velvatix.UI

Namespace UI
    ''' <summary>
    ''' The dialogs of the base layer: a choice coming back to the caller through DialogClosed,
    ''' the input rule refusing a value, a file handed to the user's browser as a download, a row
    ''' picked from a preview list, and the lists of a selector decorated by their own columns.
    ''' </summary>
    Public Class DialogTests
        Private Class Caller
            Implements IDialogClosing
            Public Closed As Form
            Public Value As String

            Public Sub DialogClosed(Sender As Object, e As FormClosingEventArgs) Implements IDialogClosing.DialogClosed
                Closed = DirectCast(Sender, Form)
                Value = DialogAnswer.Find(Of TextBox)(Closed, "TextBox1").Text
            End Sub
        End Class

        <Fact>
        Public Sub TheInputDialogHandsTheValueToItsCaller()
            Dim target As New Caller()
            DialogAnswer.Next(Of GetUserInputValue)(
                Sub(d)
                    DialogAnswer.Find(Of TextBox)(d, "TextBox1").Text = "AB12"
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                End Sub)
            GetUserInputValue.GetStringMatchRegex("Code", target, "^[A-Z]{2}[0-9]{2}$")

            Assert.Equal("Code", target.Closed.Name)
            Assert.Equal(DialogResult.OK, target.Closed.DialogResult)
            Assert.Equal("AB12", target.Value)
        End Sub

        <Fact>
        Public Sub AValueAgainstTheRuleIsRefused()
            Dim target As New Caller()
            Dim stayedOpen As Boolean
            DialogAnswer.Next(Of GetUserInputValue)(
                Sub(d)
                    DialogAnswer.Find(Of TextBox)(d, "TextBox1").Text = "ab"
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                    stayedOpen = d.Visible
                    DialogAnswer.Find(Of Button)(d, "btnCancel").PerformClick()
                End Sub)
            GetUserInputValue.GetStringMatchRegex("Code", target, "^[A-Z]{2}[0-9]{2}$")

            Assert.True(stayedOpen)
            Assert.Equal(DialogResult.Cancel, target.Closed.DialogResult)
        End Sub

        <Fact>
        Public Sub AParameterWithoutACodeIsNotSaved()
            ' The click of the button itself, as the user's: the button's own result goes to the dialog.
            Dim save = Sub(d As UDParamDialog) DirectCast(DialogAnswer.Find(Of Button)(d, "btnSave"), System.Windows.Forms.Control).Controls.OfType(Of System.Windows.Forms.Button)().Single().PerformClick()
            DialogAnswer.Next(Of UDParamDialog)(
                Sub(d)
                    DialogAnswer.Find(Of TextBox)(d, "ParameterCodeKryptonTextBox").Text = ""
                    save(d)
                    DialogAnswer.Next(Of UDParamDialog)(
                        Sub(still)
                            DialogAnswer.Find(Of TextBox)(still, "ParameterCodeKryptonTextBox").Text = "MONTH"
                            save(still)
                        End Sub)
                End Sub)

            Assert.Equal("MONTH", UDParamDialog.Edit(New velvatix.BO.SQLBuilder.Field("", "#UI1#\YEAR", "Year")).Code)
        End Sub

        Private Class Host
            Inherits Panel
            Implements IDialogClosing

            Public Sub DialogClosed(Sender As Object, e As FormClosingEventArgs) Implements IDialogClosing.DialogClosed
            End Sub
        End Class

        <Fact>
        Public Sub AnEntryMatchingTwoFiltersIsListedOnceInTheSelector()
            Dim host As New Host()
            Dim box As New TextBox()
            host.Controls.Add(box)
            Dim listed As List(Of String) = Nothing
            DialogAnswer.Next(Of ValueSelector)(
                Sub(d)
                    listed = DirectCast(DialogAnswer.Find(Of ListView)(d, "ListView1").DataSource, IEnumerable).Cast(Of velvatix.Helper.IInfo)().Select(Function(i) i.Code).ToList()
                    DialogAnswer.Find(Of Button)(d, "btnCancel").PerformClick()
                End Sub)
            Dim items As New List(Of velvatix.BO.SimpleInfo) From {
                New velvatix.BO.SimpleInfo With {._Code = "U1", ._Description = "Item U1"},
                New velvatix.BO.SimpleInfo With {._Code = "V1", ._Description = "Item V1"}}
            ValueSelector.SelectValue(items, box, "Items", "Items", Nothing, New Dictionary(Of String, String) From {{"code", "^U"}, {"description", "^Item"}})

            Assert.Equal({"U1", "V1"}, listed)
        End Sub

        <Fact>
        Public Sub ADownloadReachesTheUser()
            Dim downloads = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads")
            Dim source = Path.Combine(Path.GetTempPath(), "UI1_report.csv")
            File.WriteAllText(source, "LKU;Lookup")
            For Each received In {"UI1_report.csv", "UI1_sheet.xls"}
                File.Delete(Path.Combine(downloads, received))
            Next
            DownloadGateway.Start(source, New Panel())
            System.Windows.Forms.Application.DoEvents()
            Assert.Equal("LKU;Lookup", File.ReadAllText(Path.Combine(downloads, "UI1_report.csv")))

            Using content As New MemoryStream(Text.Encoding.UTF8.GetBytes("CAT"))
                DownloadGateway.Start(content, "UI1_sheet.xls", New Panel())
            End Using
            System.Windows.Forms.Application.DoEvents()
            Assert.Equal("CAT", File.ReadAllText(Path.Combine(downloads, "UI1_sheet.xls")))
        End Sub

        <Fact>
        Public Sub TheRowPickedFromAViewOfATableComesBackByItsKey()
            Dim table As New DataTable("Table")
            table.Columns.Add("MVMNT_REF")
            table.Columns.Add("DESCRIPTN")
            table.Rows.Add("UI1-A", "First")
            table.Rows.Add("UI1-B", "Second")
            DialogAnswer.Next(Of PreviewList)(
                Sub(d)
                    DialogAnswer.Find(Of ListView)(d, "ListView1").Items(1).Selected = True
                    DialogAnswer.Find(Of Button)(d, "btnOK").PerformClick()
                End Sub)
            Using preview As New PreviewList(table.DefaultView, "", "")
                preview.KeyColumns = {"MVMNT_REF"}
                preview.ShowDialog()

                Assert.Equal(DialogResult.OK, preview.DialogResult)
                Assert.Equal("UI1-B", preview._ReturnID)
                Assert.Same(table.Rows(1), preview._ReturnBO)
            End Using
        End Sub

        <Fact>
        Public Sub EachTableOfTheSameNameIsDecoratedByItsOwnColumns()
            Dim first As New DataTable("Table")
            first.Columns.Add("UI1_CODE")
            first.Columns.Add("UI1_NAME")
            first.Rows.Add("A", "First")
            Dim second As New DataTable("Table")
            second.Columns.Add("UI1_REF")
            second.Columns.Add("UI1_NOTE")
            second.Columns.Add("UI1_QTY", GetType(Decimal))
            second.Rows.Add("R1", "Note", 5D)
            Dim quantity As ColumnHeader = Nothing
            For Each shown In {first, second}
                DialogAnswer.Next(Of ListSelector)(
                    Sub(d)
                        Dim list = DialogAnswer.Find(Of ListView)(d, "GridEX1")
                        If list.Columns.Count = 3 Then quantity = list.Columns(2)
                        DialogAnswer.Find(Of Button)(d, "btnCancel").PerformClick()
                    End Sub)
                Using selector As New ListSelector() With {._theList = shown,
                    .GridExCol_Layout = {New GridExCol("UI1_NAME", False), New GridExCol("UI1_QTY", "", "", velvatix.BO.AggregateFunction.Sum)}}
                    selector.ShowDialog()
                End Using
            Next

            Assert.Equal(HorizontalAlignment.Right, quantity.TextAlign)
        End Sub
    End Class
End Namespace
