Imports System.Data.SqlClient
Imports velvatix.BO
Imports velvatix.BO.LA
Imports velvatix.Helper

Namespace LA
    ''' <summary>
    ''' Set-up records the ledger tests build on, made through the business objects themselves and
    ''' replaced when they exist already.
    ''' </summary>
    Friend Module Ledger

        Public Sub Address(code As String, ParamArray lines() As String)
            If NA.KeyDuplicated(code) Then NA.DeleteNA(code)
            Dim item = NA.NewNA(code)
            item.Address1 = lines(0)
            If lines.Length > 1 Then item.Address2 = lines(1)
            item.Save()
        End Sub

        Public Sub Account(code As String, name As String, Optional suspend As String = "", Optional convCode As String = "", Optional requiredT0 As String = "")
            If CA.KeyDuplicated(code) Then CA.DeleteCA(code)
            Dim item = CA.NewCA(code)
            item.AccntName = name
            item.AccntType = "B"
            item.Suspend = suspend
            item.ConvCode = convCode
            item.RequiredT0 = requiredT0
            item.Save()
        End Sub

        Public Sub Currency(code As String, decPlaces As Integer, Optional useDaily As Boolean = False)
            If CN.KeyDuplicated(code) Then CN.DeleteCN(code)
            Dim item = CN.NewCN(code)
            item.ConvName = code
            item.DecPlaces = decPlaces
            item.UseDaily = useDaily
            item.Save()
        End Sub

        ''' <summary>Defines (or redefines) a ledger and makes it the current one.</summary>
        Public Sub Define(ledger As String, currentPeriod As String, Optional roughMode As String = "", Optional fromPeriod As String = "",
                          Optional toPeriod As String = "", Optional fromDate As String = "", Optional balanceBy As String = "",
                          Optional balanceByTCode As String = "", Optional otherAmountBalancing As String = "")
            Csla.ApplicationContext.ClientContext("LDG") = ledger
            Dim repo As New RFMSCRepository(RFMSC_TB.LA_LedgerDefinition)
            If repo.DataExists(ledger) Then repo.DeleteItem(ledger)
            LDInfo.InvalidateCache()
            Dim item = LD.NewLD()
            item.CurrentPeriod = currentPeriod
            item.RoughMode = roughMode
            item.FromPeriod = fromPeriod
            item.ToPeriod = toPeriod
            item.FromDate = fromDate
            item.BalanceBy = balanceBy
            item.BalanceByTCode = balanceByTCode
            item.OtherAmountBalancing = otherAmountBalancing
            item.Save()
        End Sub

        Public Sub JournalType(code As String, name As String, Optional t0 As String = "", Optional preset As String = "",
                               Optional sequence As String = "", Optional uniqueReference As Boolean = False, Optional autoReverse As Boolean = False)
            If JD.KeyDuplicated(code) Then JD.DeleteJD(code)
            Dim item = JD.NewJD(code)
            item.JournalName = name
            item.T0 = t0
            item.JournalPresetCode = preset
            item.SequenceCode = sequence
            item.UniqueReference = uniqueReference
            item.AutoReverse = autoReverse
            item.Save()
        End Sub

        ''' <summary>An analysis dimension (ND) and live codes of it (NC).</summary>
        Public Sub Analysis(category As String, ParamArray codes() As String)
            If Not ND.KeyDuplicated(category, "") Then
                Dim dimension = ND.NewND(category, "")
                dimension.ShortDesc = category
                dimension.Description = category
                dimension.Save()
            End If
            For Each code In codes
                If NC.KeyDuplicated(category, code) Then NC.DeleteNC(category, code)
                Dim item = NC.NewNC(category, code)
                item.Name = code
                item.Save()
            Next
            NDInfoList.InvalidateCache()
        End Sub

        ''' <summary>An extended description template; the program has no editor of its own for them.</summary>
        Public Sub Template(code As String, desc1 As String)
            Execute("DELETE FROM velvatix_LA_SDD WHERE DTB=@DTB AND CODE=@CODE", code, desc1)
            Execute("INSERT INTO velvatix_LA_SDD (DTB, CODE, SHOW_EXTENDED_LEDGER_INFO, DESC1, EXT_DESC1) VALUES (@DTB, @CODE, 'Y', @DESC1, @DESC1)", code, desc1)
        End Sub

        Private Sub Execute(sql As String, code As String, desc1 As String)
            Using cn As New SqlConnection(Database.LanletecConnection)
                cn.Open()
                Dim cm As New SqlCommand(sql, cn)
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@CODE", code)
                cm.Parameters.AddWithValue("@DESC1", desc1)
                cm.ExecuteNonQuery()
            End Using
        End Sub
    End Module
End Namespace
