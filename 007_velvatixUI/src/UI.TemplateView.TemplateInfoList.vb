Partial Public Class TemplateView

    ''' <summary>The columns of the list of templates.</summary>
    Public Shared ReadOnly GridExCol_TV As velvatix.UI.GridExCol() = {
        New velvatix.UI.GridExCol("Name", False), New velvatix.UI.GridExCol("Length", False),
        New velvatix.UI.GridExCol("LastWriteTime", False)}

    ''' <summary>The list before a search narrowed it.</summary>
    Private _originalList As TemplateInfoList

    ''' <summary>Lists the report templates of the template folder.</summary>
    Public Sub New()
        InitializeComponent()
        _List = TemplateInfoList.GetInfoList
        AddHandler Load, AddressOf TemplateView_Load
    End Sub
End Class

''' <summary>
''' The report templates of the template folder (FlexcelRepository.GetTemplateFolder): their
''' files, by name.
''' </summary>
Public Class TemplateInfoList
    Inherits List(Of IO.FileInfo)
    Implements velvatix.BO.IQueryWorkSheet

    Public Shared Function GetInfoList() As TemplateInfoList
        Dim list As New TemplateInfoList
        Dim folder As New IO.DirectoryInfo(velvatix.BO.FlexcelRepository.GetTemplateFolder())
        If folder.Exists Then list.AddRange(folder.GetFiles("*.template.xls*").OrderBy(Function(f) f.Name))
        Return list
    End Function

    ''' <summary>The templates whose name holds the text, case ignored.</summary>
    Public Function SearchFor(ByVal text As String) As TemplateInfoList
        Dim list As New TemplateInfoList
        list.AddRange(Me.Where(Function(f) f.Name.IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0))
        Return list
    End Function

    Public Function myFullName() As String Implements velvatix.BO.IQueryWorkSheet.myFullName
        Return GetType(TemplateInfoList).ToString
    End Function

    Public Function myCommands() As String() Implements velvatix.BO.IQueryWorkSheet.myCommands
        Return {"Download", "Upload", "Delete", "Seperator", "Refresh"}
    End Function

    Public Function CommandOf(ByVal shortcut As String) As String Implements velvatix.BO.IQueryWorkSheet.CommandOf
        Return velvatix.Helper.Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements velvatix.BO.IQueryWorkSheet.ExtendedDescriptn
        Return velvatix.BO.FlexcelRepository.GetTemplateFolder()
    End Function

    Public Function IconName() As String Implements velvatix.BO.IQueryWorkSheet.IconName
        Return "imgDocument"
    End Function

    Public Function IsolatedFileName() As String Implements velvatix.BO.IQueryWorkSheet.IsolatedFileName
        Return "TemplateView"
    End Function

    ''' <summary>Templates are not posted; none is.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements velvatix.BO.IQueryWorkSheet.PostRevision
        Return 0
    End Function

    ''' <summary>Listing files takes no lock, so there is none to release.</summary>
    Public Sub UnlockAll() Implements velvatix.BO.IQueryWorkSheet.UnlockAll
    End Sub
End Class
