Imports velvatix.Helper

Namespace SQLBuilder
''' <summary>
''' The queries the screens build over the program's own tables, each named by the id of its
''' kind (ending in digits) and in the data access group SYSTM, and the sources they read
''' (Tables: a code beginning with _ for each table). A filter a screen sets is fixed
''' (RemoveNoncriticalFilters keeps it).
''' </summary>
Public Module QDFactory

    ''' <summary>The sources the screens' queries read, by code: the table whose rows of the current entity each gives.</summary>
    Public ReadOnly Tables As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"_ME", "velvatix_PI_ME"}, {"_IR", "velvatix_PB_IR"}, {"_PFD", "velvatix_PFD"}, {"_LEDGER", "velvatix_LA_LEDGER"},
        {"_EMP", "velvatix_EMP"}, {"_TSH", "velvatix_TSH"}, {"_RQH", "velvatix_RQH"}, {"_SOH", "velvatix_SOH"},
        {"_SOD", "velvatix_SOD"}, {"_WO", "velvatix_CSM_WO"}, {"_POH", "velvatix_POH"}, {"_EEV", "velvatix_EEV"},
        {"_EPR", "velvatix_EPR"}, {"_AR", "velvatix_FA_AR"}, {"_WFT", "velvatix_WFT"}}

    Private Function FixedFilter(ByVal qd As QD, ByVal path As String, ByVal value As String) As QD
        Dim filter As Field = qd.AddFilter(path, String.Empty, value, String.Empty)
        filter._IsFixFilter = True
        Return qd
    End Function

    ''' <summary>
    ''' The filters a screen's dictionary sets (QD.AddFilterDictionary), fixed; a period is read as
    ''' a period and a column *_DATE kept as text as a date.
    ''' </summary>
    Private Function FixedFilters(ByVal qd As QD, ByVal dic As Dictionary(Of String, String)) As QD
        Dim before As Integer = qd.Filters.Count
        qd.AddFilterDictionary(dic)
        For i As Integer = before To qd.Filters.Count - 1
            Dim f As Field = qd.Filters(i)
            f._IsFixFilter = True
            If f.Code.Equals("PERIOD", StringComparison.OrdinalIgnoreCase) Then f.FType = "SP"
            If f.Code.EndsWith("_DATE", StringComparison.OrdinalIgnoreCase) AndAlso f.FType <> "Date" Then f.FType = "SD"
        Next
        Return qd
    End Function

    ''' <summary>The documents of one business form (velvatix_PFD).</summary>
    Public Function BuildPFD_Inquiry(ByVal pbfCode As String) As QD
        Dim info As PBFInfo = PBFInfoList.GetPBFInfo(pbfCode)
        Return FixedFilter(QD.NewSystemQD("PFD01", If(info Is Nothing, pbfCode, info.Descriptn), "_PFD"), "_PFD\PBF_CODE", pbfCode)
    End Function

    ''' <summary>The ledger lines a screen's dictionary selects (AccntCode, Period, JrnalNo...), of the current ledger.</summary>
    Public Function BuildLQByDic(ByVal dic As Dictionary(Of String, String)) As QD
        Return FixedFilters(QD.NewSystemQD("LQ01", SatResourceProxy.ResStr("Ledger Inquiry"), "_LEDGER"), dic)
    End Function

    ''' <summary>The ledger lines of one transaction reference.</summary>
    Public Function BuildLQByTReference(ByVal treference As String) As QD
        Return FixedFilter(QD.NewSystemQD("LQ02", SatResourceProxy.ResStr("Ledger Inquiry"), "_LEDGER"), "_LEDGER\TREFERENCE", treference)
    End Function

    ''' <summary>The employees a screen's dictionary selects (EmplCode, AnalE0...).</summary>
    Public Function BuildEmplQD(ByVal dic As Dictionary(Of String, String)) As QD
        Return FixedFilters(QD.NewSystemQD("EMP01", SatResourceProxy.ResStr("Employee Inquiry"), "_EMP"), dic)
    End Function

    ''' <summary>Every timesheet entry, for the timesheet inquiry's selection.</summary>
    Public Function BuildTimeSheetInquiry() As QD
        Return QD.NewSystemQD("TS01", SatResourceProxy.ResStr("Timesheet Inquiry"), "_TSH")
    End Function

    ''' <summary>The timesheet entries a screen's dictionary selects (EmplCode, Period...).</summary>
    Public Function BuildTSH_QD_ByDic(ByVal dic As Dictionary(Of String, String)) As QD
        Return FixedFilters(QD.NewSystemQD("TS02", SatResourceProxy.ResStr("Timesheet Inquiry"), "_TSH"), dic)
    End Function

    ''' <summary>
    ''' The leaves requested or approved of one employee, or of every employee the user sees
    ''' (MyStaff), narrowed by the screen's dictionary.
    ''' </summary>
    Public Function BuildLeavesQD(ByVal emplCode As String, ByVal dic As Dictionary(Of String, String)) As QD
        Dim result As QD = QD.NewSystemQD("LV01", SatResourceProxy.ResStr("Leaves"), "_TSH")
        FixedFilter(result, "_TSH\TS_STATUS", HR.Timesheets.LeavesRequest)
        FixedFilter(result, "_TSH\TS_STATUS", HR.Timesheets.ApprovedLeaves)
        If Not String.Equals(emplCode, "MyStaff", StringComparison.OrdinalIgnoreCase) Then FixedFilter(result, "_TSH\EMPL_CODE", emplCode)
        Return FixedFilters(result, dic)
    End Function

    ''' <summary>Every employee event, for the event inquiry's selection.</summary>
    Public Function BuildEventInquiry() As QD
        Return QD.NewSystemQD("EEV01", SatResourceProxy.ResStr("Employee Event Inquiry"), "_EEV")
    End Function

    ''' <summary>Every payroll entry, for the payroll inquiry's selection.</summary>
    Public Function BuildPayrollInquiry() As QD
        Return QD.NewSystemQD("EPR01", SatResourceProxy.ResStr("Payroll Inquiry"), "_EPR")
    End Function

    ''' <summary>The requests for quotation a screen's dictionary selects (PrNo, SuppCode...).</summary>
    Public Function BuildRQH_QD(ByVal dic As Dictionary(Of String, String)) As QD
        Return FixedFilters(QD.NewSystemQD("RQH01", SatResourceProxy.ResStr("Request for Quotation Inquiry"), "_RQH"), dic)
    End Function

    ''' <summary>
    ''' The sales orders, for the order inquiry's selection: their headers, or with withLines
    ''' their lines, so that filters may take the items and locations ordered.
    ''' </summary>
    Public Function BuildSOH_QD(ByVal withLines As Boolean) As QD
        Return QD.NewSystemQD(If(withLines, "SOH02", "SOH01"), SatResourceProxy.ResStr("Sales Order Inquiry"), If(withLines, "_SOD", "_SOH"))
    End Function

    ''' <summary>The purchase orders, for the purchase listing's selection.</summary>
    Public Function BuildPOH_QD() As QD
        Return QD.NewSystemQD("POH01", SatResourceProxy.ResStr("Purchase Listing"), "_POH")
    End Function

    ''' <summary>The work orders a screen's dictionary selects (WoType, WorStatus...).</summary>
    Public Function BuildWorkOrderInquiryByDic(ByVal dic As Dictionary(Of String, String)) As QD
        Return FixedFilters(QD.NewSystemQD("WO01", SatResourceProxy.ResStr("Work Order Inquiry"), "_WO"), dic)
    End Function

    ''' <summary>The fixed assets, for the asset listing's selection.</summary>
    Public Function BuildAssetListing() As QD
        Return QD.NewSystemQD("SL01", SatResourceProxy.ResStr("Asset Listing"), "_AR")
    End Function

    ''' <summary>
    ''' The workflow tasks (velvatix_WFT) the task list shows in its mode: PEN the pending ones, DON
    ''' those released or rejected, ALL every task; any other mode shows the pending ones.
    ''' </summary>
    Public Function BuildWF_Base(ByVal showMode As String) As QD
        Dim result As QD = QD.NewSystemQD("WF01", SatResourceProxy.ResStr("Workflow Tasks"), "_WFT")
        Select Case If(showMode, String.Empty).ToUpper
            Case "ALL"
            Case "DON"
                FixedFilter(result, "_WFT\TASK_STATUS", WF.WorkFlow.Released)
                FixedFilter(result, "_WFT\TASK_STATUS", WF.WorkFlow.Rejected)
            Case Else
                FixedFilter(result, "_WFT\TASK_STATUS", WF.WorkFlow.Pending)
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Narrows a task query to the tasks of the working locations where the user may release or
    ''' reject them (MyCompany.MyWLOs_WorkFlow); a user of no such location is given no task.
    ''' </summary>
    Public Sub AddFixedFilters_WorkFlowTask(ByVal qd As QD)
        Dim locations As List(Of String) = MyCompany.MyWLOs_WorkFlow(False)
        If locations.Count = 0 Then
            FixedFilter(qd, "_WFT\TASK_ID", "0")
        Else
            For Each location As String In locations
                FixedFilter(qd, "_WFT\WLO_ID", location)
            Next
        End If
    End Sub

    ''' <summary>
    ''' A query a screen saved for its user (compressed XML in the entity's repository under the
    ''' key); Nothing when there is none.
    ''' </summary>
    Public Function Load_Query(ByVal key As String) As QD
        Dim data As String = New RFMSCRepository().LoadFromRepository(key, False)
        If String.IsNullOrEmpty(data) Then Return Nothing
        Return QD.FromXElement(XElement.Parse(Compressor.Decompress(data)))
    End Function

    ''' <summary>The queries of stock movements (velvatix_PI_ME) and items (velvatix_PB_IR).</summary>
    Public Class Movement
        Private Sub New()
        End Sub

        ''' <summary>The movements of one item.</summary>
        Public Shared Function BuildIAByItem(ByVal itemCode As String) As QD
            Return FixedFilter(QD.NewSystemQD("IA01", SatResourceProxy.ResStr("Item Inquiry"), "_ME"), "_ME\ITEM_CODE", itemCode)
        End Function

        ''' <summary>The movements a screen's dictionary selects (ItemCode, Location, Period...).</summary>
        Public Shared Function BuildIAByDic(ByVal dic As Dictionary(Of String, String)) As QD
            Return FixedFilters(QD.NewSystemQD("IA02", SatResourceProxy.ResStr("Inventory Inquiry"), "_ME"), dic)
        End Function

        ''' <summary>Every movement, for the inventory inquiry's selection.</summary>
        Public Shared Function BuildInventoryInquiry() As QD
            Return QD.NewSystemQD("FL01", SatResourceProxy.ResStr("Inventory Inquiry"), "_ME")
        End Function

        ''' <summary>The movement listing's query.</summary>
        Public Shared Function BuildMovementListing() As QD
            Return QD.NewSystemQD("ML01", SatResourceProxy.ResStr("Movement Listing"), "_ME")
        End Function

        ''' <summary>The item listing's query (item records).</summary>
        Public Shared Function BuildItemListing() As QD
            Return QD.NewSystemQD("IL01", SatResourceProxy.ResStr("Item Listing"), "_IR")
        End Function
    End Class
End Module

''' <summary>The state of a user command (CMDInfo.Status): as CMDInfoStatus.</summary>
Public Enum CMDStatus As Byte
    enuClosed = CMDInfoStatus.Closed
    enumSuspended = CMDInfoStatus.Suspended
End Enum

''' <summary>How a selection screen runs: inside another part, or on its own with the user's saved queries.</summary>
Public Enum WorkingMode
    Embedded = 0
    StandAlone = 1
End Enum
End Namespace
