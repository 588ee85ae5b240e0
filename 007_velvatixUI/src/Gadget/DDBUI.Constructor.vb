Imports velvatix.Helper
Imports velvatix.Helper.Context

Namespace Gadget
    Partial Public Class DDBUI

        ''' <summary>
        ''' Opens the dashboard the arguments name (its link text or page, of the current entity
        ''' or of the entity db names), its variables P1..P10 and L1 set from the related data;
        ''' without a name, the one the user saved last (else the first).
        ''' </summary>
        Public Sub New(ByVal args As velvatixCmdArgs)
            InitializeComponent()
            _args = If(args, New velvatixCmdArgs)
            Dim ddbName As String = StrUtilities.Nz(_args.ID, String.Empty).Trim
            If String.IsNullOrEmpty(ddbName) Then Exit Sub
            Dim dic = If(TryCast(_args._RelatedData, Dictionary(Of String, String)), New Dictionary(Of String, String))
            Dim dbp As String = velvatixContext.CurrentBECode
            _DDB = BO.Gadget.DDBInfoList.GetDDB_ByLinkText(ddbName, dbp)
            If _DDB Is Nothing Then
                If dic.ContainsKey("db") Then dbp = dic("db")
                If BO.Gadget.DDB.Exists(dbp, ddbName) Then _DDB = BO.Gadget.DDB.GetDDB(ddbName, dbp)
            End If
            If _DDB Is Nothing Then Exit Sub
            For Each p In dic
                If p.Key.MatchesRegExp("^P10$|^[P,L][0-9]$", True) Then Csla.Data.DataMapper.SetPropertyValue(_DDB, p.Key.ToUpper, p.Value)
            Next
        End Sub
    End Class
End Namespace
