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
End Class
