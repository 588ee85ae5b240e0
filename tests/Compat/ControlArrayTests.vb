Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.VisualBasic.Compatibility.VB6

Namespace Compat
    ''' <summary>
    ''' Control arrays (003): one handler on the array hears every control's event, and the
    ''' index tells which control raised it.
    ''' </summary>
    Public Class ControlArrayTests
        <Fact>
        Public Sub ArrayEventCarriesTheIndexOfItsControl()
            Dim cmdPick As New ButtonArray()
            Dim picked As New List(Of Integer)
            AddHandler cmdPick.Click, Sub(sender, e) picked.Add(cmdPick.GetIndex(DirectCast(sender, Button)))
            Dim buttons = {New Button(), New Button(), New Button()}
            CType(cmdPick, ComponentModel.ISupportInitialize).BeginInit()
            For i = 0 To 2
                cmdPick.SetIndex(buttons(i), i + 1)
            Next
            CType(cmdPick, ComponentModel.ISupportInitialize).EndInit()

            buttons(2).PerformClick()
            buttons(0).PerformClick()

            Assert.Equal({3, 1}, picked)
            Assert.Same(buttons(1), cmdPick(2))
            Assert.Null(cmdPick(9))
            Assert.Equal(-1, cmdPick.GetIndex(New Button()))
        End Sub

        <Fact>
        Public Sub AnIndexBelongsToOneControlAndAResetFreesIt()
            Dim chkOption As New CheckBoxArray()
            Dim first As New CheckBox(), second As New CheckBox()
            chkOption.SetIndex(first, 0)

            Assert.Throws(Of ArgumentException)(Sub() chkOption.SetIndex(second, 0))

            chkOption.ResetIndex(first)
            chkOption.SetIndex(second, 0)
            Assert.Same(second, chkOption(0))
            Assert.False(chkOption.ShouldSerializeIndex(first))
            Assert.False(chkOption.CanExtend(New Button()))
        End Sub

        <Fact>
        Public Sub AnIndexSetInTheDesignerIsKeptForTheFormCode()
            Dim pnlPage As New PanelArray() With {.Site = New DesignSite()}
            Dim picLogo As New PictureBoxArray() With {.Site = New DesignSite()}
            Dim page As New Panel(), logo As New PictureBox()
            pnlPage.SetIndex(page, 1)
            picLogo.SetIndex(logo, 2)

            Assert.True(pnlPage.ShouldSerializeIndex(page))
            Assert.Same(page, pnlPage(1))
            Assert.True(picLogo.ShouldSerializeIndex(logo))
            Assert.Equal(2, picLogo.GetIndex(logo))

            Dim arrays As Object() = {New ButtonArray(), New CheckBoxArray(), New GroupBoxArray(), New ListViewArray(), New ProgressBarArray(), New StatusBarArray(), New TimerArray(), New ImageListArray(), New ColorDialogArray()}
            Dim members As Object() = {New Button(), New CheckBox(), New GroupBox(), New ListView(), New ProgressBar(), New StatusBar(), New Gizmox.WebGUI.Forms.Timer(), New ImageList(), New ColorDialog()}
            For i = 0 To arrays.Length - 1
                arrays(i).Site = New DesignSite()
                arrays(i).SetIndex(members(i), 3)
                Assert.True(arrays(i).ShouldSerializeIndex(members(i)), arrays(i).GetType().Name)
            Next
        End Sub

        <Fact>
        Public Sub MouseMoveSizeAndDragHandlersOfTheArrayHearItsControls()
            Dim picPhoto As New PictureBoxArray()
            Dim heard As New List(Of String)
            AddHandler picPhoto.MouseMove, Sub(sender, e) heard.Add("MouseMove " & picPhoto.GetIndex(sender))
            AddHandler picPhoto.SizeChanged, Sub(sender, e) heard.Add("SizeChanged " & picPhoto.GetIndex(sender))
            AddHandler picPhoto.DragOver, Sub(sender, e) heard.Add("DragOver " & picPhoto.GetIndex(sender))
            Dim photo As New PictureBox()
            picPhoto.SetIndex(photo, 4)

            photo.Size = New Drawing.Size(40, 30)
            Raise(photo, "OnMouseMove", New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.None, 0, 5, 5, 0))
            Raise(photo, "OnDragOver", New System.Windows.Forms.DragEventArgs(Nothing, 0, 5, 5, System.Windows.Forms.DragDropEffects.Move, System.Windows.Forms.DragDropEffects.None))

            Assert.Equal({"SizeChanged 4", "MouseMove 4", "DragOver 4"}, heard)

            Dim arrays As Object() = {New PanelArray(), New ButtonArray(), New CheckBoxArray(), New GroupBoxArray(), New ListViewArray(), New ProgressBarArray(), New StatusBarArray(), New Gizmox.WebGUI.VisualBasic.Compatibility.Data.VB6.ADODCArray()}
            Dim members As Control() = {New Panel(), New Button(), New CheckBox(), New GroupBox(), New ListView(), New ProgressBar(), New StatusBar(), New Gizmox.WebGUI.VisualBasic.Compatibility.Data.VB6.ADODC()}
            For i = 0 To arrays.Length - 1
                Dim resized As New List(Of Object)
                arrays(i).GetType().GetEvent("SizeChanged").AddEventHandler(arrays(i), New EventHandler(Sub(sender, e) resized.Add(sender)))
                arrays(i).SetIndex(members(i), 0)
                members(i).Size = New Drawing.Size(61, 23)
                Assert.True(resized.Contains(members(i)), arrays(i).GetType().Name)
            Next
        End Sub

        Private Shared Sub Raise(control As Control, strOn As String, e As EventArgs)
            GetType(System.Windows.Forms.Control).GetMethod(strOn, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {e})
        End Sub

        ''' <summary>The site the forms designer gives a component it hosts.</summary>
        Private Class DesignSite
            Implements ComponentModel.ISite
            Public ReadOnly Property Component As ComponentModel.IComponent Implements ComponentModel.ISite.Component
            Public ReadOnly Property Container As ComponentModel.IContainer Implements ComponentModel.ISite.Container
            Public ReadOnly Property DesignMode As Boolean = True Implements ComponentModel.ISite.DesignMode
            Public Property Name As String Implements ComponentModel.ISite.Name
            Public Function GetService(serviceType As Type) As Object Implements IServiceProvider.GetService
                Return Nothing
            End Function
        End Class
    End Class
End Namespace
