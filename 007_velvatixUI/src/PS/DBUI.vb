' Provides an editing screen for one DB business object on top of UIGenPart's command and state
' framework. The constructor starts from a blank object and, given an ID, loads that record; on
' Load it is bound to DBBindingSource and the UI is reset. The new, get, copy and save overrides
' replace _DB using the key text box, then rebind, and report failures through SendMsg instead of
' throwing. Commit saves only in the DataAccept state and otherwise runs the command held in
' WP.Tag. Create, Delete, Copy and Amend clear the cached DBInfoList.
Option Strict Off
Option Explicit On

Imports velvatix.Helper
Imports Csla
Imports System.Linq
Imports Gizmox.WebGUI.Common.Resources
Imports badi = Gizmox.WebGUI.Forms

Namespace PS
    Public Class DBUI
        Inherits velvatix.UI.UIGenPart

        ''' <summary>
        ''' Typed view over the base class's _obj, so the base class and this screen share one
        ''' object.
        ''' </summary>
        Private Property _DB() As velvatix.BO.PS.DB
            Get
                Return _obj
            End Get
            Set(ByVal value As velvatix.BO.PS.DB)
                _obj = value
            End Set
        End Property

        Public Overrides ReadOnly Property Image() As ResourceHandle
            Get
                Return velvatixRes.ResImg("imgDB", False, Nothing)
            End Get
        End Property


        Public Sub New(ByVal args As velvatixCmdArgs)
            InitializeComponent()
            _DB = velvatix.BO.PS.DB.BlankDB
            ' Replaces the blank object with the record for args.ID. With null args or an empty
            ' ID, the blank object stays in place.
            If args IsNot Nothing AndAlso Not String.IsNullOrEmpty(args.ID) Then _obj = _obj.GetBO(args.ID)
        End Sub

        Private Sub DBUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            BindBO()
            UIReset()
        End Sub

        Private Sub CommitCommand() Handles MyBase.onCommandCommit
            Dim cmd = WP.Tag
            ' Complete runs only when SaveDB returns True, so a failed save does not complete the
            ' command.
            Select Case _state
                Case State.DataAccept
                    If SaveDB() Then Complete(cmd)
                Case Else
                    Execute(cmd)
            End Select
        End Sub

        Protected Overrides Sub InvalidateInfoList(cmd As String)
            Select Case cmd
                Case "Create", "Delete", "Copy", "Amend"
                    BO.PS.DBInfoList.InvalidateCache()
            End Select
        End Sub

        Protected Overrides Function BOExists() As Boolean
            Return velvatix.BO.PS.DB.Exists(DbIdTextBox.Text.Trim)
        End Function

        Protected Overrides Sub Copy()
            Try
                ' Unlike NewBO and GetBO, the copy's key is upper-cased. For example, " db1 "
                ' becomes "DB1".
                _DB = _DB.CloneDB(DbIdTextBox.Text.Trim.ToUpper)
                BindBO()
                UIAmend()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

        Protected Overrides Function NewBO() As Boolean
            ' The function name acts as the result. It stays False if NewDB throws, and BindBO is
            ' then skipped.
            NewBO = False
            Try
                _DB = BO.PS.DB.NewDB(DbIdTextBox.Text.Trim)
                NewBO = True
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        Protected Overrides Function GetBO() As Boolean
            GetBO = False
            Try
                _DB = BO.PS.DB.GetDB(DbIdTextBox.Text.Trim)
                GetBO = True
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        Protected Overrides Function DeleteBO() As Boolean
            DeleteBO = False
            Try
                BO.PS.DB.DeleteDB(Trim(DbIdTextBox.Text.Trim))
                DeleteBO = True
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        Private Function SaveDB() As Boolean
            SaveDB = False
            Try
                ' ApplyEdit commits the pending Csla edit first. Save returns a new instance,
                ' which must replace _DB and be rebound so the form edits the saved copy.
                _DB.ApplyEdit()
                _DB = _DB.Save()
                SaveDB = True
                BindBO()
            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Function

        Protected Overrides Sub BindBO()
            DBBindingSource.DataSource = _DB
        End Sub

        Protected Overrides Sub FocusFirstKey()
            DbIdTextBox.Focus()
        End Sub

        Protected Overrides Sub FocusDataFields()
            DescriptionTextBox.Focus()
        End Sub

        Protected Overrides Sub CancelEdit()
            _DB.CancelEdit()
        End Sub

        Protected Overrides Function GetMyReportDataset() As List(Of DataTable)
            ' Clears the cache so the report reads current rows, then shreds the info list into a
            ' single DataTable.
            BO.PS.DBInfoList.InvalidateCache()
            Dim DBList = BO.PS.DBInfoList.GetDBInfoList.ToList
            Dim shredDB As New velvatix.BO.ObjectShredder(Of velvatix.BO.PS.DBInfo)()
            Dim dsDB As DataTable = shredDB.Shred(DBList, Nothing, LoadOption.OverwriteChanges)

            Dim myReportData As New List(Of DataTable)
            myReportData.Add(dsDB)
            Return myReportData
        End Function

        Protected Overrides Sub TransferIn()
            Try
                ' Shows a modal dialog built with the "DBID" key name, a blank DB template and a
                ' localized prompt.
                Dim TIDB As New velvatix.UI.TIDL(Of BO.PS.DB)("DBID", BO.PS.DB.BlankDB, velvatix.Helper.SatResourceProxy.ResStr("TransferInPrompt"))
                TIDB.ShowDialog()

            Catch ex As Exception
                SendMsg(ex)
            End Try
        End Sub

    End Class
End Namespace
