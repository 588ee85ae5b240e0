Imports System.Reflection
Imports Csla
Imports velvatix.Helper

Namespace LA
''' <summary>
''' A journal import: journal lines (JILine) read from a data table or an XML data file, or made by
''' the program itself (system-generated, e.g. depreciation), to be held or posted as one journal
''' to the ledger it targets (LDG).
''' </summary>
<Serializable()> _
Public Class JI
    Inherits BusinessListBase(Of JI, JILine)
    Implements IQueryWorkSheet

    Private _ldg As String = String.Empty
    Private _systemType As String = String.Empty
    ''' <summary>What is done once the journal is posted (a disposal marks its assets disposed).</summary>
    <NonSerialized()> Private _whenPosted As System.Action

    ''' <summary>The ledger the journal is meant for; the current one unless the data names one.</summary>
    Public Property LDG() As String
        Get
            Return _ldg
        End Get
        Set(ByVal value As String)
            _ldg = If(value, String.Empty).Trim.ToUpper
        End Set
    End Property

#Region " Factory Methods "

    Private Sub New()
        _ldg = Context.velvatixContext.CurrentLDG
        AllowNew = True
    End Sub

    Public Shared Function NewJI() As JI
        Return New JI
    End Function

    ''' <summary>
    ''' A journal the program makes itself: its lines (added with AddNew) are of the given journal
    ''' type and of source SYSTM.
    ''' </summary>
    Public Shared Function NewSystemGeneratedJI(ByVal jrnalType As String) As JI
        Return New JI With {._systemType = If(jrnalType, String.Empty).Trim.ToUpper}
    End Function

    Protected Overrides Function AddNewCore() As Object
        Dim line As JILine = JILine.NewJILine(Count + 1)
        If _systemType.Length > 0 Then
            line.JrnalType = _systemType
            line.JrnalSrce = Database.SystemJT
        End If
        line.Period = LDInfo.CurrentPeriod.Text
        line.TransDate = New Helper.SmartDate(Today).Text
        line.D_C = "D"
        Add(line)
        Return line
    End Function

    ''' <summary>
    ''' The journal of a table, a line a row: each column sets the line property of its name, as
    ''' the property (AccntCode) or as the ledger column (ACCNT_CODE) names it, a date (a workbook's
    ''' date cell) as the date's text; a column LDG or Ledger names the target ledger. With
    ''' autoConvert, a line with a currency but no rate takes the rate of its day or period, and its
    ''' base amount from it.
    ''' </summary>
    Public Shared Function Import(ByVal table As DataTable, Optional ByVal autoConvert As Boolean = True) As JI
        Dim journal As New JI
        Dim settable As New Dictionary(Of String, PropertyInfo)(StringComparer.OrdinalIgnoreCase)
        For Each p As PropertyInfo In GetType(JILine).GetProperties(BindingFlags.Public Or BindingFlags.Instance)
            If p.CanWrite AndAlso p.GetIndexParameters.Length = 0 Then settable(p.Name) = p
        Next
        For Each row As DataRow In table.Rows
            Dim line As JILine = journal.AddNew()
            For Each column As DataColumn In table.Columns
                Dim value As Object = row(column)
                If value Is DBNull.Value Then Continue For
                Dim name As String = column.ColumnName.Trim
                If name.Equals("LDG", StringComparison.OrdinalIgnoreCase) OrElse name.Equals("Ledger", StringComparison.OrdinalIgnoreCase) Then
                    journal.LDG = CStr(value)
                    Continue For
                End If
                Dim target As PropertyInfo = Nothing
                If Not settable.TryGetValue(name, target) AndAlso Not settable.TryGetValue(If(name.ToUpper = "D_C", "D_C", name.PascalConv), target) Then Continue For
                If TypeOf value Is Date Then value = New Helper.SmartDate(CDate(value)).Text
                target.SetValue(line, Convert.ChangeType(value, target.PropertyType, Globalization.CultureInfo.InvariantCulture), Nothing)
            Next
            If autoConvert AndAlso line.ConvCode.Length > 0 AndAlso line.ConvRate = 0 Then line.SetRateOfCurrency()
        Next
        Return journal
    End Function

    ''' <summary>
    ''' The journal of the lines a transfer made (TM.SJI, a table of journal line fields), for the
    ''' ledger ldg where one is given.
    ''' </summary>
    Public Shared Function BuildJIFromSJI(ByVal sji As DataTable, ByVal ldg As String) As JI
        Dim journal As JI = Import(sji)
        If Not String.IsNullOrEmpty(ldg) Then journal.LDG = ldg
        Return journal
    End Function

    ''' <summary>The journal of an XML data file, as the journal screens export their lines.</summary>
    Public Shared Function Import(ByVal fileName As String, Optional ByVal autoConvert As Boolean = True) As JI
        Dim data As New DataSet
        data.ReadXml(fileName)
        If data.Tables.Count = 0 Then Return New JI
        Return Import(data.Tables(0), autoConvert)
    End Function

    ''' <summary>
    ''' The journal of a workbook: its mapping names (map_AccntCode, map_Amount ...) read side by
    ''' side into a table, a line a row down.
    ''' </summary>
    Public Shared Function ImportFromExcelFile(ByVal fileName As String, Optional ByVal autoConvert As Boolean = True) As JI
        Return Import(New ExcelReader(fileName).ReadMappingRanges(String.Empty), autoConvert)
    End Function

#End Region

#Region " Holding and posting "

    ''' <summary>Stops a journal meant for another ledger than the current one.</summary>
    Public Sub CheckTargetBeforeHolding()
        If _ldg <> Context.velvatixContext.CurrentLDG Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Journal is targeted for Ledger {0}. You can not post it to current ledger {1}"), _ldg, Context.velvatixContext.CurrentLDG)
        End If
    End Sub

    ''' <summary>Keeps the journal in the hold ledger for its target ledger; gives the hold number.</summary>
    Public Function Hold() As Integer
        If Count = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("Journal has no line"))
        Dim invalid As JILine = Me.FirstOrDefault(Function(l) Not l.IsValid)
        If invalid IsNot Nothing Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("JELineInvalid") & " {0}: {1}", invalid.JrnalLine, invalid.BrokenRulesMsg)
        End If
        Return LedgerPosting.WriteJournal(Lines, CStr(Database.HOLD), 0, False, _ldg)
    End Function

    ''' <summary>
    ''' Posts the journal in full (see LedgerPosting). checkPermission asks for the user's permission,
    ''' checkTarget for the journal to be meant for the current ledger.
    ''' </summary>
    Public Function Post(Optional ByVal checkPermission As Boolean = True, Optional ByVal checkTarget As Boolean = True) As Integer
        Return PostJournal(False, True, checkPermission, checkTarget)
    End Function

    Public Function PostRough(Optional ByVal checkPermission As Boolean = True, Optional ByVal checkTarget As Boolean = True) As Integer
        Return PostJournal(True, True, checkPermission, checkTarget)
    End Function

    ''' <summary>Posts the journal in full, with no entry in the audit log.</summary>
    Public Function zPost() As Integer
        Return PostJournal(False, False, True, True)
    End Function

    Private Function PostJournal(ByVal rough As Boolean, ByVal audit As Boolean, ByVal checkPermission As Boolean, ByVal checkTarget As Boolean) As Integer
        If checkTarget Then CheckTargetBeforeHolding()
        Dim number As Integer = LedgerPosting.PostLines(Lines, _ldg, rough, audit, checkPermission, 0)
        If _whenPosted IsNot Nothing Then _whenPosted()
        Return number
    End Function

    ''' <summary>Adds to what is done once the journal is posted; nothing is done for a journal held or left unposted.</summary>
    Friend Sub WhenPosted(ByVal action As System.Action)
        _whenPosted = CType([Delegate].Combine(_whenPosted, action), System.Action)
    End Sub

    Private Function Lines() As IList(Of JLine)
        Return Me.Cast(Of JLine).ToList
    End Function

#End Region

#Region " IQueryWorkSheet "

    Public Function CommandOf(ByVal shortcut As String) As String Implements IQueryWorkSheet.CommandOf
        Return Action.CommandOf(shortcut)
    End Function

    Public Function ExtendedDescriptn() As String Implements IQueryWorkSheet.ExtendedDescriptn
        Return String.Empty
    End Function

    Public Function IconName() As String Implements IQueryWorkSheet.IconName
        Return "JI"
    End Function

    Public Function IsolatedFileName() As String Implements IQueryWorkSheet.IsolatedFileName
        Return "JournalImport"
    End Function

    Public Function myCommands() As String() Implements IQueryWorkSheet.myCommands
        Return New String() {"Import", "Hold", "Post", "PostRough", "Seperator", "ShowMarked", "|", "ClearDown", "ZView"}
    End Function

    Public Function myFullName() As String Implements IQueryWorkSheet.myFullName
        Return GetType(JI).ToString
    End Function

    ''' <summary>An import is held or posted, not revised: nothing to post here.</summary>
    Public Function PostRevision(Optional ByVal zPostOption As Boolean = False) As Object Implements IQueryWorkSheet.PostRevision
        Return 0
    End Function

    Public Sub UnlockAll() Implements IQueryWorkSheet.UnlockAll
    End Sub

#End Region

End Class
End Namespace
