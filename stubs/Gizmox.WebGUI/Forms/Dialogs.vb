' Stand-in for Visual WebGUI (Gizmox.WebGUI): the common dialogs of Gizmox.WebGUI.Forms over
' the Windows Forms ones. ShowDialog is modal; the result is also kept in DialogResult and the
' Closed event follows, as the browser's dialogs report it. An open dialog's picked files are its
' "uploaded" files (Files).
Imports SWF = System.Windows.Forms
Imports Gizmox.WebGUI.Common.Resources

Namespace Gizmox.WebGUI.Forms

    Public MustInherit Class CommonDialog
        Inherits Component
        Private ReadOnly mobjNative As SWF.CommonDialog

        Public Event HelpRequest As EventHandler
        ''' <summary>Raised when the dialog has closed (Visual WebGUI).</summary>
        Public Event Closed As EventHandler

        Protected Sub New(objNative As SWF.CommonDialog)
            mobjNative = objNative
            AddHandler objNative.HelpRequest, Sub(s, e) RaiseEvent HelpRequest(Me, e)
        End Sub

        Friend ReadOnly Property NativeDialog As SWF.CommonDialog
            Get
                Return mobjNative
            End Get
        End Property

        ''' <summary>The result of the last ShowDialog (Visual WebGUI).</summary>
        Public Property DialogResult As DialogResult

        Public Function ShowDialog() As DialogResult
            DialogResult = CType(mobjNative.ShowDialog(), DialogResult)
            OnClosed(EventArgs.Empty)
            Return DialogResult
        End Function

        Protected Overridable Sub OnClosed(e As EventArgs)
            RaiseEvent Closed(Me, e)
        End Sub
    End Class

    Public Class ColorDialog
        Inherits CommonDialog

        Public Sub New()
            MyBase.New(New SWF.ColorDialog())
        End Sub

        Public Property Color As Color
            Get
                Return DirectCast(NativeDialog, SWF.ColorDialog).Color
            End Get
            Set(value As Color)
                DirectCast(NativeDialog, SWF.ColorDialog).Color = value
            End Set
        End Property
    End Class

    Public MustInherit Class FileDialog
        Inherits CommonDialog

        Public Event FileOk As CancelEventHandler

        ''' <summary>Files were picked: FileOk comes while the dialog is still open, before its result.</summary>
        Protected Property Picked As Boolean

        Protected Sub New(objNative As SWF.FileDialog)
            MyBase.New(objNative)
            ' The picker opens in the current folder, as Mono's does the first time: the folder it
            ' keeps from its last use may be gone (it then falls back to a Desktop that may not exist).
            objNative.InitialDirectory = Environment.CurrentDirectory
            AddHandler objNative.FileOk, Sub(s, e)
                                             Picked = True
                                             RaiseEvent FileOk(Me, e)
                                         End Sub
        End Sub

        Private ReadOnly Property NativeFile As SWF.FileDialog
            Get
                Return DirectCast(NativeDialog, SWF.FileDialog)
            End Get
        End Property

        Public Property Title As String
            Get
                Return NativeFile.Title
            End Get
            Set(value As String)
                NativeFile.Title = value
            End Set
        End Property

        Public Property Filter As String
            Get
                Return NativeFile.Filter
            End Get
            Set(value As String)
                NativeFile.Filter = value
            End Set
        End Property

        Public Property DefaultExt As String
            Get
                Return NativeFile.DefaultExt
            End Get
            Set(value As String)
                NativeFile.DefaultExt = value
            End Set
        End Property

        Public Property FileName As String
            Get
                Return NativeFile.FileName
            End Get
            Set(value As String)
                NativeFile.FileName = value
            End Set
        End Property

        Public ReadOnly Property FileNames As String()
            Get
                Return NativeFile.FileNames
            End Get
        End Property

        Public Property SupportMultiDottedExtensions As Boolean
            Get
                Return NativeFile.SupportMultiDottedExtensions
            End Get
            Set(value As Boolean)
                NativeFile.SupportMultiDottedExtensions = value
            End Set
        End Property

        Public Property ValidateNames As Boolean
            Get
                Return NativeFile.ValidateNames
            End Get
            Set(value As Boolean)
                NativeFile.ValidateNames = value
            End Set
        End Property

        Public Property CheckFileExists As Boolean
            Get
                Return NativeFile.CheckFileExists
            End Get
            Set(value As Boolean)
                NativeFile.CheckFileExists = value
            End Set
        End Property
    End Class

    Public Class OpenFileDialog
        Inherits FileDialog

        Public Sub New()
            MyBase.New(New SWF.OpenFileDialog())
        End Sub

        Public Property Multiselect As Boolean
            Get
                Return DirectCast(NativeDialog, SWF.OpenFileDialog).Multiselect
            End Get
            Set(value As Boolean)
                DirectCast(NativeDialog, SWF.OpenFileDialog).Multiselect = value
            End Set
        End Property

        ''' <summary>The files uploaded through the dialog: the picked files (Visual WebGUI).</summary>
        Public ReadOnly Property Files As List(Of HttpPostedFileHandle)
            Get
                If DialogResult <> DialogResult.OK AndAlso Not Picked Then Return New List(Of HttpPostedFileHandle)()
                Return FileNames.Select(Function(f) New HttpPostedFileHandle(f)).ToList()
            End Get
        End Property
    End Class

    Public Class SaveFileDialog
        Inherits FileDialog

        Public Sub New()
            MyBase.New(New SWF.SaveFileDialog())
        End Sub
    End Class

End Namespace
