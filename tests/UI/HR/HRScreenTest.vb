Imports System.Data.SqlClient
Imports System.Security.Principal
Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.Tests.Helper
Imports velvatix.UI

Namespace UI.HR
    ''' <summary>
    ''' Base of the HR screen tests: business entity UHR, a signed-in user TESTER and the schema DBO
    ''' installs. A screen is made as UIPartFactory.GetPart makes it for its code, hosted by
    ''' PartHostingForm.ShowPartForm, and driven as a user drives it: its action bar's commands, its
    ''' boxes, and the key that commits what was typed.
    ''' </summary>
    <Collection("UI.HR")>
    Public MustInherit Class HRScreenTest
        Implements IDisposable

        Protected Const Entity As String = "UHR"
        Private Shared _installed As Boolean
        Private ReadOnly _context As New ClientContextScope("DTB", Entity)
        Private ReadOnly _user As IPrincipal = Csla.ApplicationContext.User
        Private ReadOnly _parts As New List(Of UIPart)
        Private ReadOnly _errors As New List(Of Exception)
        Private ReadOnly _onError As System.Threading.ThreadExceptionEventHandler = Sub(s, e) _errors.Add(e.Exception)

        Protected Sub New()
            Csla.ApplicationContext.User = New GenericPrincipal(New GenericIdentity("TESTER"), {})
            If Not _installed Then DBO.VerifyAndRepair_CurrentEntity()
            _installed = True
            AddHandler System.Windows.Forms.Application.ThreadException, _onError
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            RemoveHandler System.Windows.Forms.Application.ThreadException, _onError
            For Each part In _parts
                If part.ParentForm IsNot Nothing Then part.ParentForm.Close()
            Next
            Csla.ApplicationContext.User = _user
            _context.Dispose()
        End Sub

        ''' <summary>The screen of a code, made and shown as the program opens it.</summary>
        Protected Function Open(code As String, Optional args As velvatixCmdArgs = Nothing) As UIPart
            Dim part = UIPartFactory.GetPart(code, If(args, New velvatixCmdArgs(code)))
            PartHostingForm.ShowPartForm(part, False)
            _parts.Add(part)
            Assert.Empty(_errors)
            Return part
        End Function

        ''' <summary>A command of the screen's action bar, as its button runs it.</summary>
        Protected Shared Sub Run(part As UIPart, command As String)
            Find(Of ActionBar)(part, "ActionBar1").RunCommand(command)
        End Sub

        ''' <summary>Types into a box of the screen and leaves it: its binding takes the value.</summary>
        Protected Shared Sub TypeIn(part As UIPart, box As String, text As String)
            Dim control = Find(Of Control)(part, box)
            control.Text = text
            For Each binding As System.Windows.Forms.Binding In control.DataBindings
                binding.WriteValue()
            Next
        End Sub

        ''' <summary>An employee of the entity, saved through its business object.</summary>
        Protected Shared Function Employee(code As String, first As String, last As String) As velvatix.BO.HR.EMPInfo
            Dim item = velvatix.BO.HR.EMP.NewEMP(code)
            item.FirstName = first
            item.LastName = last
            item.Save()
            Return velvatix.BO.HR.EMPInfoList.GetEMPInfo(code)
        End Function

        ''' <summary>The control of that name anywhere in the screen, its header strip included.</summary>
        Protected Shared Function Find(Of T As Class)(root As System.Windows.Forms.Control, name As String) As T
            For Each child As System.Windows.Forms.Control In root.Controls
                If child.Name = name AndAlso TypeOf child Is T Then Return DirectCast(CObj(child), T)
                Dim found = Find(Of T)(child, name)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        ''' <summary>What a control of the screen shows.</summary>
        Protected Shared Function Shown(part As UIPart, name As String) As String
            Return Find(Of Control)(part, name).Text
        End Function

        ''' <summary>The key that commits what the screen holds: the key typed, or the record edited.</summary>
        Protected Shared Sub Commit(part As UIPart)
            part.velvatixKeyDownHandler(part, New KeyPressEventArgs("v"c))
        End Sub

        ''' <summary>Empties the tables a test writes and drops the cached lists of velvatix.BO.HR.</summary>
        Protected Shared Sub Clear(ParamArray tables() As String)
            Using cn As New SqlConnection(Database.LanletecConnection)
                cn.Open()
                For Each table In tables
                    Dim cm As New SqlCommand("DELETE FROM " & table & " WHERE DTB=@DTB", cn)
                    cm.Parameters.AddWithValue("@DTB", Entity)
                    cm.ExecuteNonQuery()
                Next
            End Using
            For Each list In GetType(velvatix.BO.HR.EMP).Assembly.GetTypes().Where(Function(t) t.Namespace = "velvatix.BO.HR")
                Dim invalidate = list.GetMethod("InvalidateCache", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static, Nothing, Type.EmptyTypes, Nothing)
                If invalidate IsNot Nothing Then invalidate.Invoke(Nothing, Nothing)
            Next
        End Sub
    End Class
End Namespace
