''' <summary>
''' Gathers constants used across the application: fixed source and journal codes, report kind
''' codes, date format patterns and key names for stored settings, plus a time-out field and two
''' members that read connection details from velvatixSettings. DRWrapper, declared alongside, lets
''' code that asks an iVariableBag for values read them straight from the named columns of a single
''' DataRow.
''' </summary>
Public Module Database

    Public Const LanletecID_MA As String = "YOUR_MICROSOFT_APP_ID"
    Public Const LanletecID_GA As String = "YOUR_GOOGLE_CLIENT_ID.apps.googleusercontent.com"

    Public Const SystemDTB As String = "***"
    Public Const SuperUser As String = "VELVATIX"

    Public Const SuperPassword As String = "YOUR_SUPER_PASSWORD"
    Public Const SystemJT As String = "SYSTM"

    Public Const GPSource As String = "PAYMT"
    Public Const GDSource As String = "DEBIT"
    Public Const GPFOREX As String = "JECUR"

    Public Const STR_DdMMyyyy As String = "dd/MM/yyyy"
    Public Const STR_Dd_MM_yyyy As String = "dd.MM.yyyy"
    Public Const STR_Dd__MM__yyyy As String = "dd-MM-yyyy"
    Public Const STR_YyyyMMdd As String = "yyyy/MM/dd"
    Public Const STR_MMddyyyy As String = "MM/dd/yyyy"
    'BDEC: Batch Declaration
    'DEC: Declaration
    'DTB: Detail trial balance
    'LDG: LeDGer
    Public Const Dec As String = "DEC"
    Public Const BDec As String = "BDEC"
    Public Const DTB As String = "DTB"
    Public Const LDG As String = "LDG"
    Public Const PRIMARYBUDGET As String = "BUDGET"

    Public Const ACTUAL As Char = "A"c
    Public Const HOLD As Char = "H"c

    Public Const DTBInfo As String = "DTBInfo"
    Public Const CurrentPeriod As String = "CP"
    Public Const MaxNumOfPeriods As String = "MNP"

    Public Const Format_BaseAmount As String = "BF"
    Public Const Format_BusinessNumber As String = "BNF"
    Public Const Format_Date As String = "DF"


    Public Const EmplCode As String = "EmplCode"
    Public Const Email As String = "Email"

    Public Const WorkDir As String = "WorkDir"
    Public Const ReportDir As String = "ReportDir"
    Public Const ReportRef As String = "ReportRef"
    Public Const RootDir As String = "RootDir"
    Public Const TextBoxFont As String = "TextBoxFont"
    Public Const HelpFile As String = "HelpFile"
    Public Const SerialInfo As String = "SerialInfo"
    Public Const NeverLogin As String = "NeverLogin"

    Public SqlTimeOut As Integer
    Public ReadOnly Property LanletecConnection() As String
        Get
            Return velvatixSettings._ConStr
        End Get
    End Property
    ''' <summary>
    ''' Joins server and database name with a spaced dash, so server SQL01 and database LEDGER give
    ''' "SQL01 - LEDGER"; velvatixSettings is read again on each call.
    ''' </summary>
    Public Function DefaultDB() As String
        Return String.Format("{0} - {1}", velvatixSettings._server, velvatixSettings._databaseName)
    End Function

End Module


Public Class DRWrapper
    Implements iVariableBag
    Private _r As DataRow
    Private _cols As List(Of String)
    ''' <summary>
    ''' The column list is held as given, so it alone decides which names GetVariable will answer
    ''' for, whatever columns the row really has.
    ''' </summary>
    Public Sub New(ByVal row As DataRow, ByVal cols As List(Of String))
        _r = row
        _cols = cols
    End Sub
    ''' <summary>
    ''' A name missing from the list falls through to the end and yields Nothing; List.Contains
    ''' compares case-sensitively, so "amount" misses a listed "Amount". A null cell comes back as
    ''' DBNull, with DBNull as its type.
    ''' </summary>
    Public Function GetVariable(varname As String) As iEvalValue Implements iVariableBag.GetVariable
        If _cols.Contains(varname) Then
            Dim val As Object = _r(varname)
            Return New EvalVariable(val, val.GetType())
        End If
    End Function
End Class
