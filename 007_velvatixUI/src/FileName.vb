Imports Gizmox.WebGUI.Forms

Namespace DM
    ''' <summary>
    ''' Asks the user for the file that a screen's data goes out to (TransferOut of the journal and
    ''' movement entries).
    ''' </summary>
    Public Class FileName

        Protected Sub New()
        End Sub

        ''' <summary>
        ''' The file the user picks or types, of the kind the title names and the filter (such as
        ''' "*.xml") gives, the prompt as the dialog's caption; empty where the user cancels.
        ''' </summary>
        Public Shared Function AskSaveAsFileName(ByVal title As String, ByVal filter As String, ByVal prompt As String, Optional ByVal defaultName As String = "") As String
            Using dlg As New SaveFileDialog
                dlg.Title = SatResourceProxy.ResStr(prompt)
                dlg.Filter = String.Format("{0} ({1})|{1}", SatResourceProxy.ResStr(title), filter)
                dlg.DefaultExt = System.IO.Path.GetExtension(filter).TrimStart("."c)
                dlg.FileName = defaultName
                If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
                Return String.Empty
            End Using
        End Function
    End Class
End Namespace

Namespace PI
    ''' <summary>
    ''' The same question for the inventory screens, which import spcExtensions and so see its
    ''' FileName function beside the class of DM.
    ''' </summary>
    Public NotInheritable Class FileName
        Inherits DM.FileName
    End Class
End Namespace
