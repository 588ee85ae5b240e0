Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.VisualBasic.Compatibility.VB6.Extensions

Namespace Compat
    ''' <summary>
    ''' VB6 properties and statements on Gizmox controls and forms (003): BackStyle, Default,
    ''' MaskColor, PropertyBag, ZOrder, the active form, and the DatePart and date printing rules.
    ''' </summary>
    Public Class ControlHabitsTests
        <Fact>
        Public Sub ControlsTakeTheVb6Properties()
            Dim frmMain As New Form()
            Dim lblTitle As New Label() With {.BackColor = Color.Yellow}
            Dim cmdOk As New Button(), cmdCancel As New Button()
            frmMain.Controls.AddRange(New Control() {lblTitle, cmdOk, cmdCancel})

            lblTitle.BackStyle(0)
            Assert.Equal(Color.Transparent, lblTitle.BackColor)
            lblTitle.BackStyle(1)
            Assert.Equal(Color.Yellow, lblTitle.BackColor)

            cmdOk.Default(True)
            Assert.Same(cmdOk, frmMain.AcceptButton)
            Assert.False(cmdCancel.Default())

            cmdCancel.MaskColor(Color.Red)
            Assert.Equal(Color.Red, cmdCancel.MaskColor())
            Dim ucPart As New UserControl()
            ucPart.PropertyBag()("Caption") = "Part"
            Assert.Equal("Part", ucPart.PropertyBag()("Caption"))

            cmdOk.ZOrder(0)
            Assert.Equal(0, frmMain.Controls.IndexOf(cmdOk))
            cmdOk.ZOrder(1)
            Assert.Equal(2, frmMain.Controls.IndexOf(cmdOk))

            cmdOk.SetActiveForm(frmMain)
            Assert.Same(frmMain, lblTitle.GetActiveForm())
            Assert.Throws(Of InvalidCastException)(Sub() cmdOk.SetActiveForm("not a form"))
        End Sub

        <Fact>
        Public Sub DatesFollowTheVb6Rules()
            Assert.Equal(2, DateTimeExtension.DatePart("q", "2024-05-17", FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1))
            Assert.Null(DateTimeExtension.DatePart("q", "", FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1))
            Assert.Null(DateTimeExtension.DatePart("q", DBNull.Value, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1))

            Dim timeOnly = New DateTime(1899, 12, 30, 15, 5, 0)
            Assert.Equal(timeOnly.ToString("h:mm:ss tt"), DateTimeExtension.ToString(timeOnly))
            Dim dayOnly = New DateTime(2024, 5, 17)
            Assert.Equal(dayOnly.ToString("M/d/yyyy"), DateTimeExtension.ToString(dayOnly))
        End Sub
    End Class
End Namespace
