' Editor form part for ND records keyed by category and subcategory, built on UIGenPart, which
' runs the commands and calls back into the overrides here. Each change of the current record goes
' through _ND into the base's _obj and is followed by BindBO, so the binding source shows the
' object just loaded, created, copied or saved. On commit, the command name held in WP.Tag is
' completed after a successful save when in DataAccept state, and executed otherwise.
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper
Namespace LA
''' <summary>
''' USER INTERFACE - ND ENTRY
''' </summary>
''' <remarks></remarks>
Public Class NDUI
    Inherits UIGenPart

    Public Overrides ReadOnly Property PartTitle() As String
        Get
            Return SatResourceProxy.ResStr("Analysis Definition")
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        ' A blank ND is set at construction so the binding source has a typed object before any
        ' key is entered.
        _ND = velvatix.BO.LA.ND.BlankND()
    End Sub

    Private Property _ND() As ND
        Get
            ' CType throws if _obj ever holds an object that is not an ND.
            Return CType(_obj, ND)
        End Get
        Set(ByVal value As ND)
            _obj = value
        End Set
    End Property

    Private Sub NDUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BindBO()
        uiReset()
    End Sub

    Private Sub CommitCommand() Handles Me.onCommandCommit
        Dim cmd As Object
        'Save the command first
        cmd = WP.Tag
        ' Complete runs only when SaveND returns True, so a failed save leaves the state and the
        ' edits in place.
        If _state = UIGenPart.State.DataAccept Then
            If SaveND() Then
                Complete(CType(cmd, String))
            End If
        Else
            Execute(CType(cmd, String))
        End If
    End Sub

    Protected Overrides Sub InvalidateInfoList(ByVal cmd As String)
        ' Only these commands change which NDs exist. The comparison is case-sensitive, so
        ' "create" would leave the cache intact.
        If cmd = "Create" OrElse cmd = "Delete" OrElse cmd = "Copy" Then
            Call NDInfoList.InvalidateCache()
        End If
    End Sub

    ''' <summary>
    ''' Look if the ND already exists
    ''' </summary>
    ''' <returns>true if yes, false if not</returns>
    Protected Overrides Function BOExists() As Boolean
        ' Both keys are trimmed here and in the other key lookups, so " A" and "A" address the
        ' same ND.
        Return ND.Exists(CategoryTextBox.Text.Trim(), SubCategoryTextBox.Text.Trim())
    End Function

    Protected Overrides Sub Copy()
        Dim objND As ND
        Try
            ' Only Copy upper-cases the category. Create, get and delete use it as typed.
            objND = _ND.CloneND(CategoryTextBox.Text.Trim().ToUpper(), SubCategoryTextBox.Text.Trim())
            ' If CloneND throws, _ND still holds the source record.
            _ND = objND
            BindBO()
            uiAmend()
        Catch exp As Exception
            SendMsg(exp)
        End Try
    End Sub

    ''' <summary>
    ''' Create a new ND
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function NewBO() As Boolean
        Dim rc As Boolean = False
        Try
            _ND = velvatix.BO.LA.ND.NewND(CategoryTextBox.Text.Trim(), SubCategoryTextBox.Text.Trim())
            ' rc is set before BindBO, so a binding failure is reported but the method still
            ' returns True.
            rc = True
            BindBO()
        Catch exp As Exception
            SendMsg(exp)
        End Try
        Return rc
    End Function

    ''' <summary>
    ''' Get the selected ND according to the keyfields
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function GetBO() As Boolean
        Dim rc As Boolean = False
        Try
            _ND = ND.GetND(CategoryTextBox.Text.Trim(), SubCategoryTextBox.Text.Trim())
            rc = True
            BindBO()
        Catch exp As Exception
            SendMsg(exp)
        End Try
        Return rc
    End Function

    ''' <summary>
    ''' Delete the selected ND
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function DeleteBO() As Boolean
        Dim rc As Boolean = False
        Try
            ' No rebind follows, so _ND still refers to the deleted record until another load.
            ND.DeleteND(CategoryTextBox.Text.Trim(), SubCategoryTextBox.Text.Trim())
            rc = True
        Catch exp As Exception
            SendMsg(exp)
        End Try
        Return rc
    End Function

    ''' <summary>
    ''' Save the selected  ND
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveND() As Boolean
        Dim rc As Boolean = False
        Try
            ' Pending edits are applied before Save. Binding is refreshed only after Save
            ' succeeds.
            _ND.ApplyEdit()
            _ND.Save()
            rc = True
            BindBO()
        Catch exp As Exception
            SendMsg(exp)
        End Try
        Return rc
    End Function

    Protected Overrides Sub BindBO()
        NDBindingSource.DataSource = _ND
    End Sub

    Protected Overrides Sub FocusFirstKey()
        CategoryTextBox.Focus()
    End Sub

    Protected Overrides Sub FocusDataFields()
        DescriptionTextBox.Focus()
    End Sub

    Protected Overrides Sub CancelEdit()
        _ND.CancelEdit()
    End Sub

    Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
        ' The cache is cleared first so the report reflects current data rather than an earlier
        ' list.
        Call NDInfoList.InvalidateCache()
        Dim objNDInfoList As List(Of NDInfo) = NDInfoList.GetNDInfoList().ToList()
        Dim shredder As ObjectShredder(Of NDInfo) = New ObjectShredder(Of NDInfo)()
        Dim dsReport As List(Of DataTable) = New List(Of DataTable)()
        ' The ND info list becomes a single DataTable. Passing Nothing creates a new table, and
        ' the report gets a one-table list.
        dsReport.Add(shredder.Shred(objNDInfoList, Nothing, LoadOption.OverwriteChanges))
        Return dsReport
    End Function

    Protected Overrides Sub TransferIn()
        Try
            Call NDInfoList.InvalidateCache()
            ' The dialog matches incoming rows on the Category and SubCategory keys, using a blank
            ' ND as its template.
            Dim frmTI As TIDL(Of ND) = New TIDL(Of ND)(New String() {"Category", "SubCategory"}, ND.BlankND(), SatResourceProxy.ResStr("TransferInPrompt"))
            frmTI.ShowDialog()
        Catch ex As Exception
            SendMsg(ex)
        End Try

    End Sub

End Class
End Namespace
