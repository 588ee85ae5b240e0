Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Csla
Imports velvatix.Helper
Imports velvatix.BO.PB

Namespace PI
''' <summary>
''' A stock movement: one batch of movement lines (MLine) entered together under a movement
''' type, a reference, a date and a period. It is held (kept to be finished later, in
''' velvatix_PI_MH and velvatix_PI_MHL) or posted: its lines become the posted movement rows
''' (IA, in velvatix_PI_ME) and the item balances (IB) follow them. Held and posted movements
''' share one series of batch numbers.
''' </summary>
<Serializable()> _
Public Class M
    Inherits BusinessBase(Of M)

#Region " Business Properties "
    Private _DTB As String = String.Empty
    Private _batchNo As Integer
    Private _mlines As MLines
    Private _mvmntType As String = String.Empty
    Private _mvmntRef As String = String.Empty
    Private _mvmntDate As SmartDate
    Private _period As Integer
    Private _convCode As String = String.Empty
    Private _analM0 As String = String.Empty
    Private _analM1 As String = String.Empty
    Private _analM2 As String = String.Empty
    Private _analM3 As String = String.Empty
    Private _analM4 As String = String.Empty
    Private _analM5 As String = String.Empty
    Private _analM6 As String = String.Empty
    Private _analM7 As String = String.Empty
    Private _analM8 As String = String.Empty
    Private _analM9 As String = String.Empty
    Private _docPref1 As String = String.Empty
    Private _docPref2 As String = String.Empty
    Private _docPref3 As String = String.Empty
    Private _docPref4 As String = String.Empty
    Private _movDate1 As SmartDate
    Private _movDate2 As SmartDate
    Private _movDate3 As SmartDate
    Private _movDate4 As SmartDate
    Private _movDesc1 As String = String.Empty
    Private _movDesc2 As String = String.Empty
    Private _movDesc3 As String = String.Empty
    Private _movDesc4 As String = String.Empty

    ''' <summary>The batch number once the movement is held or posted; empty before.</summary>
    <DataObjectField(True, False)> _
    Public ReadOnly Property BatchNo() As String
        Get
            If _batchNo = 0 Then Return String.Empty
            Return _batchNo.ToString
        End Get
    End Property

    Public ReadOnly Property Mlines() As MLines
        Get
            Return _mlines
        End Get
    End Property

    Public Property MvmntType() As String
        Get
            Return _mvmntType
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mvmntType.Equals(value) Then
                _mvmntType = value
                PropertyHasChanged("MvmntType")
            End If
        End Set
    End Property

    Public Property MvmntRef() As String
        Get
            Return _mvmntRef
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mvmntRef.Equals(value) Then
                _mvmntRef = value
                PropertyHasChanged("MvmntRef")
            End If
        End Set
    End Property

    Public Property MvmntDate() As String
        Get
            Return _mvmntDate.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _mvmntDate.Text.Equals(value) Then
                _mvmntDate.Text = value
                PropertyHasChanged("MvmntDate")
            End If
        End Set
    End Property

    Public Property Period() As String
        Get
            Return SmartPeriod.SunPeriod2SmartPeriod(_period).Text
        End Get
        Set(ByVal value As String)
            Dim period As Integer = New SmartPeriod(value).DBValue
            If _period <> period Then
                _period = period
                PropertyHasChanged("Period")
            End If
        End Set
    End Property

    Public Property ConvCode() As String
        Get
            Return _convCode
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _convCode.Equals(value) Then
                _convCode = value
                PropertyHasChanged("ConvCode")
            End If
        End Set
    End Property

    Public Property AnalM0() As String
        Get
            Return _analM0
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM0.Equals(value) Then
                _analM0 = value
                PropertyHasChanged("AnalM0")
            End If
        End Set
    End Property

    Public Property AnalM1() As String
        Get
            Return _analM1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM1.Equals(value) Then
                _analM1 = value
                PropertyHasChanged("AnalM1")
            End If
        End Set
    End Property

    Public Property AnalM2() As String
        Get
            Return _analM2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM2.Equals(value) Then
                _analM2 = value
                PropertyHasChanged("AnalM2")
            End If
        End Set
    End Property

    Public Property AnalM3() As String
        Get
            Return _analM3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM3.Equals(value) Then
                _analM3 = value
                PropertyHasChanged("AnalM3")
            End If
        End Set
    End Property

    Public Property AnalM4() As String
        Get
            Return _analM4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM4.Equals(value) Then
                _analM4 = value
                PropertyHasChanged("AnalM4")
            End If
        End Set
    End Property

    Public Property AnalM5() As String
        Get
            Return _analM5
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM5.Equals(value) Then
                _analM5 = value
                PropertyHasChanged("AnalM5")
            End If
        End Set
    End Property

    Public Property AnalM6() As String
        Get
            Return _analM6
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM6.Equals(value) Then
                _analM6 = value
                PropertyHasChanged("AnalM6")
            End If
        End Set
    End Property

    Public Property AnalM7() As String
        Get
            Return _analM7
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM7.Equals(value) Then
                _analM7 = value
                PropertyHasChanged("AnalM7")
            End If
        End Set
    End Property

    Public Property AnalM8() As String
        Get
            Return _analM8
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM8.Equals(value) Then
                _analM8 = value
                PropertyHasChanged("AnalM8")
            End If
        End Set
    End Property

    Public Property AnalM9() As String
        Get
            Return _analM9
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _analM9.Equals(value) Then
                _analM9 = value
                PropertyHasChanged("AnalM9")
            End If
        End Set
    End Property

    Public Property DocPref1() As String
        Get
            Return _docPref1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docPref1.Equals(value) Then
                _docPref1 = value
                PropertyHasChanged("DocPref1")
            End If
        End Set
    End Property

    Public Property DocPref2() As String
        Get
            Return _docPref2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docPref2.Equals(value) Then
                _docPref2 = value
                PropertyHasChanged("DocPref2")
            End If
        End Set
    End Property

    Public Property DocPref3() As String
        Get
            Return _docPref3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docPref3.Equals(value) Then
                _docPref3 = value
                PropertyHasChanged("DocPref3")
            End If
        End Set
    End Property

    Public Property DocPref4() As String
        Get
            Return _docPref4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _docPref4.Equals(value) Then
                _docPref4 = value
                PropertyHasChanged("DocPref4")
            End If
        End Set
    End Property

    Public Property MovDate1() As String
        Get
            Return _movDate1.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDate1.Text.Equals(value) Then
                _movDate1.Text = value
                PropertyHasChanged("MovDate1")
            End If
        End Set
    End Property

    Public Property MovDate2() As String
        Get
            Return _movDate2.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDate2.Text.Equals(value) Then
                _movDate2.Text = value
                PropertyHasChanged("MovDate2")
            End If
        End Set
    End Property

    Public Property MovDate3() As String
        Get
            Return _movDate3.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDate3.Text.Equals(value) Then
                _movDate3.Text = value
                PropertyHasChanged("MovDate3")
            End If
        End Set
    End Property

    Public Property MovDate4() As String
        Get
            Return _movDate4.Text
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDate4.Text.Equals(value) Then
                _movDate4.Text = value
                PropertyHasChanged("MovDate4")
            End If
        End Set
    End Property

    Public Property MovDesc1() As String
        Get
            Return _movDesc1
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDesc1.Equals(value) Then
                _movDesc1 = value
                PropertyHasChanged("MovDesc1")
            End If
        End Set
    End Property

    Public Property MovDesc2() As String
        Get
            Return _movDesc2
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDesc2.Equals(value) Then
                _movDesc2 = value
                PropertyHasChanged("MovDesc2")
            End If
        End Set
    End Property

    Public Property MovDesc3() As String
        Get
            Return _movDesc3
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDesc3.Equals(value) Then
                _movDesc3 = value
                PropertyHasChanged("MovDesc3")
            End If
        End Set
    End Property

    Public Property MovDesc4() As String
        Get
            Return _movDesc4
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then value = String.Empty
            If Not _movDesc4.Equals(value) Then
                _movDesc4 = value
                PropertyHasChanged("MovDesc4")
            End If
        End Set
    End Property

    ''' <summary>The definition of the movement type (an empty one for a type not on file).</summary>
    Public ReadOnly Property MvmntTypeInfo() As MDInfo
        Get
            Return MDInfoList.GetMDinfo(_mvmntType)
        End Get
    End Property

    ''' <summary>The movement and every one of its lines are valid.</summary>
    Public Overrides ReadOnly Property IsValid() As Boolean
        Get
            Return MyBase.IsValid AndAlso _mlines.IsValid
        End Get
    End Property

    Public Overrides ReadOnly Property IsDirty() As Boolean
        Get
            Return MyBase.IsDirty OrElse _mlines.IsDirty
        End Get
    End Property

    Protected Overrides Function GetIdValue() As Object
        Return String.Format("{0}:{1}", _mvmntRef, _batchNo)
    End Function
#End Region

#Region " Validation Rules "
    Protected Overrides Sub AddBusinessRules()
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "MvmntType")
        ValidationRules.AddRule(AddressOf MDInfoList.ContainsMovementType, "MvmntType")
        ValidationRules.AddRule(AddressOf CommonRules.StringRequired, "MvmntRef")
        ValidationRules.AddRule(AddressOf MovementRules.OpenDate, "MvmntDate")
        ValidationRules.AddRule(AddressOf MovementRules.OpenPeriod, "Period")
        MovementRules.AddAnalysisRules(ValidationRules)
    End Sub
#End Region

#Region " Factory Methods "
    Private Sub New()
        _DTB = Context.velvatixContext.CurrentBECode
        _mlines = New MLines(Me)
    End Sub

    ''' <summary>A new movement dated today, in the current period of the inventory settings.</summary>
    Public Shared Function NewM() As M
        Return DataPortal.Create(Of M)(New Criteria(0))
    End Function

    ''' <summary>The held movement of that batch number, lines and all, to be finished and posted.</summary>
    Public Shared Function GetHoldMovement(ByVal batchNo As String) As M
        Dim movement As M = DataPortal.Fetch(Of M)(New Criteria(batchNo.ToInteger))
        If movement._batchNo = 0 Then
            ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("There is no held movement {0}"), batchNo)
        End If
        Return movement
    End Function

    ''' <summary>Deletes a held movement. Posted movements are never deleted: they are reversed.</summary>
    Public Shared Sub DeleteM(ByVal batchNo As String)
        DataPortal.Delete(New Criteria(batchNo.ToInteger))
    End Sub
#End Region

#Region " Movement references "
    ''' <summary>
    ''' The last line number posted under the reference (0 when nothing is), so that lines appended
    ''' to it go on from there. With includeHeld the lines of held movements under the reference
    ''' are counted after it.
    ''' </summary>
    Public Shared Function GetLastLineOfMvmntRef(ByVal mvmntRef As String, ByVal includeHeld As Boolean) As Integer
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COALESCE(MAX(MVMNT_LINE), 0) FROM velvatix_PI_ME WHERE DTB=@DTB AND MVMNT_REF=@MVMNT_REF"
                If includeHeld Then
                    cm.CommandText &= " UNION ALL SELECT COUNT(*) FROM velvatix_PI_MHL WHERE DTB=@DTB AND MVMNT_REF=@MVMNT_REF"
                End If
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@MVMNT_REF", If(mvmntRef, String.Empty).Trim)
                Dim last As Integer = 0
                Using dr As SqlDataReader = cm.ExecuteReader()
                    While dr.Read()
                        last += Convert.ToInt32(dr.GetValue(0))
                    End While
                End Using
                Return last
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Moves the posted lines of reference oldRef to newRef and returns how many moved. Lines
    ''' joining a reference that has lines already are numbered after its last one.
    ''' </summary>
    Public Shared Function UpdateMReference(ByVal newRef As String, ByVal oldRef As String) As Integer
        Dim offset As Integer = GetLastLineOfMvmntRef(newRef, False)
        Dim moved As Integer
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "UPDATE velvatix_PI_ME SET MVMNT_REF=@NEW_REF, MVMNT_LINE=MVMNT_LINE+@OFFSET WHERE DTB=@DTB AND MVMNT_REF=@OLD_REF"
                cm.Parameters.AddWithValue("@NEW_REF", If(newRef, String.Empty).Trim)
                cm.Parameters.AddWithValue("@OFFSET", offset)
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                cm.Parameters.AddWithValue("@OLD_REF", If(oldRef, String.Empty).Trim)
                moved = cm.ExecuteNonQuery()
            End Using
        End Using
        MQSelector.InvalidateCache()
        Return moved
    End Function

    ''' <summary>The references of this movement that have posted lines already: posting appends to them.</summary>
    Public Function GetRefs_ToBeAppendTo() As List(Of String)
        Dim refs As New List(Of String)
        For Each reference As String In _mlines.Select(Function(line) line.MvmntRef).Concat({_mvmntRef}).Distinct()
            If reference.Length > 0 AndAlso GetLastLineOfMvmntRef(reference, False) > 0 Then refs.Add(reference)
        Next
        Return refs
    End Function
#End Region

#Region " Hold and post "
    ''' <summary>
    ''' The lines that take stock away (issues and transfers of types that change the physical
    ''' balance), added up by item and location, take no more than the physical balance there.
    ''' When they do, msg tells each shortage on a line of its own and the answer is False.
    ''' </summary>
    Public Function IsQuantityValid(ByRef msg As String) As Boolean
        Dim shortages As New List(Of String)
        Dim taking = From line In _mlines
                     Where line.MvmntTypeInfo.PhBalance AndAlso line.MvmntTypeInfo.Sign < 0
                     Group line By line.ItemCode, line.Location Into Taken = Sum(line.Quantity)
        For Each need In taking
            Dim balance As Decimal = IBDynamicInfo.GetIBDynamicInfo(need.ItemCode, need.Location, False).Physical
            If need.Taken > balance Then shortages.Add(MLine.InsufficientStock(need.ItemCode, need.Location, balance, need.Taken))
        Next
        If shortages.Count = 0 Then Return True
        msg = String.Join(Environment.NewLine, shortages)
        Return False
    End Function

    ''' <summary>
    ''' Keeps the movement, valid or not, to be finished later, and returns its batch number (a
    ''' new one the first time, the same one when a held movement is held again).
    ''' </summary>
    Public Function Hold() As Integer
        If _mlines.Count = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("The movement has no line"))
        If _batchNo = 0 Then _batchNo = NextBatchNo()
        DeleteHeld(_batchNo)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandType = CommandType.StoredProcedure
                cm.CommandText = "velvatix_M_InsertUpdate"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@BATCH_NO", _batchNo)
                cm.Parameters.AddWithValue("@MVMNT_TYPE", _mvmntType.Trim)
                cm.Parameters.AddWithValue("@MVMNT_REF", _mvmntRef.Trim)
                cm.Parameters.AddWithValue("@MVMNT_DATE", _mvmntDate.DBValue)
                cm.Parameters.AddWithValue("@PERIOD", _period)
                cm.Parameters.AddWithValue("@CONV_CODE", _convCode.Trim)
                cm.Parameters.AddWithValue("@ANAL_M0", _analM0.Trim)
                cm.Parameters.AddWithValue("@ANAL_M1", _analM1.Trim)
                cm.Parameters.AddWithValue("@ANAL_M2", _analM2.Trim)
                cm.Parameters.AddWithValue("@ANAL_M3", _analM3.Trim)
                cm.Parameters.AddWithValue("@ANAL_M4", _analM4.Trim)
                cm.Parameters.AddWithValue("@ANAL_M5", _analM5.Trim)
                cm.Parameters.AddWithValue("@ANAL_M6", _analM6.Trim)
                cm.Parameters.AddWithValue("@ANAL_M7", _analM7.Trim)
                cm.Parameters.AddWithValue("@ANAL_M8", _analM8.Trim)
                cm.Parameters.AddWithValue("@ANAL_M9", _analM9.Trim)
                cm.Parameters.AddWithValue("@DOC_PREF1", _docPref1.Trim)
                cm.Parameters.AddWithValue("@DOC_PREF2", _docPref2.Trim)
                cm.Parameters.AddWithValue("@DOC_PREF3", _docPref3.Trim)
                cm.Parameters.AddWithValue("@DOC_PREF4", _docPref4.Trim)
                cm.Parameters.AddWithValue("@MOV_DATE1", _movDate1.DBValue)
                cm.Parameters.AddWithValue("@MOV_DATE2", _movDate2.DBValue)
                cm.Parameters.AddWithValue("@MOV_DATE3", _movDate3.DBValue)
                cm.Parameters.AddWithValue("@MOV_DATE4", _movDate4.DBValue)
                cm.Parameters.AddWithValue("@MOV_DESC1", _movDesc1.Trim)
                cm.Parameters.AddWithValue("@MOV_DESC2", _movDesc2.Trim)
                cm.Parameters.AddWithValue("@MOV_DESC3", _movDesc3.Trim)
                cm.Parameters.AddWithValue("@MOV_DESC4", _movDesc4.Trim)
                cm.Parameters.AddWithValue("@HELD_BY", Csla.ApplicationContext.User.Identity.Name)
                cm.ExecuteNonQuery()
            End Using
        End Using
        For Each line As MLine In _mlines
            line.Hold(_batchNo)
        Next
        _mlines.MarkSaved()
        MarkOld()
        Return _batchNo
    End Function

    ''' <summary>
    ''' Posts the movement and returns its batch number. It must be valid and have lines. While
    ''' the inventory settings lock balances (BD.LockBalance), no line may take more stock than
    ''' there is. Each line becomes a posted row (a transfer two: the issue from its location and
    ''' the receipt at ToLocation), numbered under its reference after the lines posted before;
    ''' then the balances of every item and location it touched are recalculated. A held movement
    ''' posted keeps its batch number and is no longer held.
    ''' </summary>
    Public Function Post() As Integer
        If _mlines.Count = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("The movement has no line"))
        If Not IsValid Then Throw New ValidationException(String.Format(SatResourceProxy.ResStr("INVALID"), SatResourceProxy.ResStr("M")))
        Dim msg As String = String.Empty
        If BDInfo.GetBDInfo.LockBalance AndAlso Not IsQuantityValid(msg) Then ExceptionThower.BusinessRuleStop(msg)
        If _batchNo = 0 Then _batchNo = NextBatchNo()
        Dim rows As IAList = IAList.NewIAList()
        Dim lastLines As New Dictionary(Of String, Integer)
        For Each line As MLine In _mlines
            If Not lastLines.ContainsKey(line.MvmntRef) Then lastLines(line.MvmntRef) = GetLastLineOfMvmntRef(line.MvmntRef, False)
            lastLines(line.MvmntRef) += 1
            For Each row As IA In IA.NewIA(Me, line, _batchNo, rows.Count, lastLines(line.MvmntRef))
                rows.Add(row)
            Next
        Next
        rows.Save()
        DeleteHeld(_batchNo)
        RecalculateBalances(rows)
        _mlines.MarkSaved()
        MarkOld()
        Return _batchNo
    End Function

    ''' <summary>
    ''' Reverses a posted batch, since posted movements are never deleted: each of its rows is
    ''' posted again with the opposite quantity and value under a new batch number, the lines of
    ''' each reference numbered after its last ones, and the balances they touch are recalculated.
    ''' Returns the new batch number.
    ''' </summary>
    Public Shared Function Reverse(ByVal batchNo As String) As Integer
        Dim posted As IAList = IAList.GetByDic(New Dictionary(Of String, String) From {{"BatchNo", batchNo}})
        If posted.Count = 0 Then ExceptionThower.BusinessRuleStop(SatResourceProxy.ResStr("There is no posted movement {0}"), batchNo)
        Dim newBatchNo As Integer = NextBatchNo()
        Dim rows As IAList = IAList.NewIAList()
        Dim lastLines As New Dictionary(Of String, Integer)
        Dim newLines As New Dictionary(Of String, Integer)
        For Each row As IA In posted
            Dim key As String = row.MvmntRef & ":" & row.MvmntLine
            If Not newLines.ContainsKey(key) Then
                If Not lastLines.ContainsKey(row.MvmntRef) Then lastLines(row.MvmntRef) = GetLastLineOfMvmntRef(row.MvmntRef, False)
                lastLines(row.MvmntRef) += 1
                newLines(key) = lastLines(row.MvmntRef)
            End If
            rows.Add(row.Reversal(newBatchNo, rows.Count + 1, newLines(key)))
        Next
        rows.Save()
        RecalculateBalances(rows)
        Return newBatchNo
    End Function

    ''' <summary>
    ''' Recalculates the balances of every item and location the rows touch; the last receipt of
    ''' physical stock among them gives the latest cost.
    ''' </summary>
    Private Shared Sub RecalculateBalances(ByVal rows As IAList)
        For Each touched In rows.GroupBy(Function(row) New With {Key row.ItemCode, Key row.Location})
            Dim receipts = touched.Where(Function(row) row.Quantity > 0 AndAlso row.MvmntTypeInfo.PhBalance).ToList()
            Dim latestCost As Decimal? = If(receipts.Count > 0, receipts.Last.Cost, CType(Nothing, Decimal?))
            IBInfo.Recalculate(touched.Key.ItemCode, touched.Key.Location, True, True, True, latestCost)
        Next
        IBInfoList.InvalidateCache()
        MQSelector.InvalidateCache()
    End Sub

    ''' <summary>
    ''' A copy of the movement whose lines of assembled items are replaced by lines of their
    ''' components (ASTInfoList): so many of each for one of the item, taken from the component's
    ''' location when it names one. Component lines carry no cost, so that posting values each at
    ''' its own average cost.
    ''' </summary>
    Public Function ExplodeM() As M
        Dim exploded As M = Clone()
        Dim source As List(Of MLine) = exploded._mlines.ToList()
        exploded._mlines = New MLines(exploded)
        For Each line As MLine In source
            Dim components As ASTInfoList = ASTInfoList.GetASTChildOfMasterIR(line.ItemCode)
            If components.Count = 0 Then
                exploded._mlines.Add(line.CopyFor(exploded._mlines, line.ItemCode, line.Quantity, String.Empty, line.Cost))
            Else
                For Each component As ASTComponent In components
                    exploded._mlines.Add(line.CopyFor(exploded._mlines, component.ComponentIRCode, line.Quantity * component.Quantity, component.Location, 0D))
                Next
            End If
        Next
        Return exploded
    End Function

    ''' <summary>Writes the lines to an XML file, one element with attributes a line; returns their number.</summary>
    Public Function Export(ByVal fileName As String) As Integer
        Return ExportLines(_mlines, GetType(MLine), fileName)
    End Function

    ''' <summary>The lines as NCInfoList.TransferOut writes codes: the object state columns left out.</summary>
    Friend Shared Function ExportLines(ByVal lines As IEnumerable, ByVal lineType As Type, ByVal fileName As String) As Integer
        Dim table As New DataTable(lineType.ToString())
        Dim adapter As New Csla.Data.ObjectAdapter
        adapter.Fill(table, lines)
        For Each stateColumn As String In {"IsNew", "IsValid", "IsSavable", "IsDeleted", "IsDirty", "BrokenRulesCollection", "MvmntTypeInfo", "IsTotalLine"}
            If table.Columns.Contains(stateColumn) Then table.Columns.Remove(stateColumn)
        Next
        For Each column As DataColumn In table.Columns
            column.ColumnMapping = MappingType.Attribute
        Next
        table.WriteXml(fileName)
        Return table.Rows.Count
    End Function

    Private Shared Function NextBatchNo() As Integer
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT COALESCE(MAX(BATCH_NO), 0) FROM velvatix_PI_ME WHERE DTB=@DTB UNION ALL SELECT COALESCE(MAX(BATCH_NO), 0) FROM velvatix_PI_MH WHERE DTB=@DTB"
                cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                Dim last As Integer = 0
                Using dr As SqlDataReader = cm.ExecuteReader()
                    While dr.Read()
                        last = Math.Max(last, Convert.ToInt32(dr.GetValue(0)))
                    End While
                End Using
                Return last + 1
            End Using
        End Using
    End Function

    Private Shared Sub DeleteHeld(ByVal batchNo As Integer)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            For Each table As String In {"velvatix_PI_MHL", "velvatix_PI_MH"}
                Using cm As SqlCommand = cn.Connection.CreateCommand
                    cm.CommandText = "DELETE FROM " & table & " WHERE DTB=@DTB AND BATCH_NO=@BATCH_NO"
                    cm.Parameters.AddWithValue("@DTB", Context.velvatixContext.CurrentBECode)
                    cm.Parameters.AddWithValue("@BATCH_NO", batchNo)
                    cm.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub
#End Region

#Region " Data Access "
    <Serializable()> _
    Private Class Criteria
        Public BatchNo As Integer
        Public Sub New(ByVal pBatchNo As Integer)
            BatchNo = pBatchNo
        End Sub
    End Class

    <RunLocal()> _
    Private Sub DataPortal_Create(ByVal criteria As Criteria)
        _mvmntDate.Text = Today.ToSunDate
        _period = BDInfo.GetBDInfo.CurrentPeriodValue
        ValidationRules.CheckRules()
    End Sub

    Private Sub DataPortal_Fetch(ByVal criteria As Criteria)
        Using cn As ConnectionManager = ConnectionManager.GetManager
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PI_MH WHERE DTB=@DTB AND BATCH_NO=@BATCH_NO"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@BATCH_NO", criteria.BatchNo)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    If Not dr.Read() Then Return
                    _batchNo = dr.GetInt32("BATCH_NO")
                        _mvmntType = dr.GetString("MVMNT_TYPE").Trim
                        _mvmntRef = dr.GetString("MVMNT_REF").Trim
                        _mvmntDate.Text = dr.GetString("MVMNT_DATE")
                        _period = dr.GetInt32("PERIOD")
                        _convCode = dr.GetString("CONV_CODE").Trim
                        _analM0 = dr.GetString("ANAL_M0").Trim
                        _analM1 = dr.GetString("ANAL_M1").Trim
                        _analM2 = dr.GetString("ANAL_M2").Trim
                        _analM3 = dr.GetString("ANAL_M3").Trim
                        _analM4 = dr.GetString("ANAL_M4").Trim
                        _analM5 = dr.GetString("ANAL_M5").Trim
                        _analM6 = dr.GetString("ANAL_M6").Trim
                        _analM7 = dr.GetString("ANAL_M7").Trim
                        _analM8 = dr.GetString("ANAL_M8").Trim
                        _analM9 = dr.GetString("ANAL_M9").Trim
                        _docPref1 = dr.GetString("DOC_PREF1").Trim
                        _docPref2 = dr.GetString("DOC_PREF2").Trim
                        _docPref3 = dr.GetString("DOC_PREF3").Trim
                        _docPref4 = dr.GetString("DOC_PREF4").Trim
                        _movDate1.Text = dr.GetString("MOV_DATE1")
                        _movDate2.Text = dr.GetString("MOV_DATE2")
                        _movDate3.Text = dr.GetString("MOV_DATE3")
                        _movDate4.Text = dr.GetString("MOV_DATE4")
                        _movDesc1 = dr.GetString("MOV_DESC1").Trim
                        _movDesc2 = dr.GetString("MOV_DESC2").Trim
                        _movDesc3 = dr.GetString("MOV_DESC3").Trim
                        _movDesc4 = dr.GetString("MOV_DESC4").Trim
                End Using
            End Using
            Using cm As SqlCommand = cn.Connection.CreateCommand
                cm.CommandText = "SELECT * FROM velvatix_PI_MHL WHERE DTB=@DTB AND BATCH_NO=@BATCH_NO ORDER BY BATCH_LINE"
                cm.Parameters.AddWithValue("@DTB", _DTB)
                cm.Parameters.AddWithValue("@BATCH_NO", _batchNo)
                Using dr As New SafeDataReader(cm.ExecuteReader())
                    While dr.Read()
                        _mlines.Add(MLine.GetMLine(dr, _mlines))
                    End While
                End Using
            End Using
        End Using
        MarkOld()
        ValidationRules.CheckRules()
        For Each line As MLine In _mlines
            line.CheckRules()
        Next
    End Sub

    Private Sub DataPortal_Delete(ByVal criteria As Criteria)
        DeleteHeld(criteria.BatchNo)
    End Sub
#End Region

End Class
End Namespace
