''' <summary>
''' Holds the command strings that toolbars, menus and forms use to name actions, plus a translator
''' for short typed codes and a default button list for reference screens. The constants carry no
''' behaviour of their own. CommandOf maps a code such as "A" onto one of them.
''' StandardReferenceCommands builds an ordered button list from them that differs between web and
''' desktop hosts. The nested Preview class holds a separate set of strings for preview zoom modes
''' and export formats. Callers work with the string values, so a constant's value, not its name, is
''' what has to match.
''' </summary>
Public Class Action
    ''' <summary>
    ''' Each value is the literal command text. Most values equal the constant name without its
    ''' leading underscore, but several further down differ in spelling, case or prefix, so refer to
    ''' the constant rather than retyping a name.
    ''' </summary>
    Public Const _FormActions As String = "FormActions"
    Public Const _Important As String = "Important"
    Public Const _Tags As String = "Tags"
    Public Const _Submit As String = "Submit"
    Public Const _Workflow As String = "Workflow"
    Public Const _AddRow As String = "AddRow"
    Public Const _DeleteRow As String = "DeleteRow"
    Public Const _SaveForm As String = "SaveForm"
    Public Const _Debug As String = "Debug"
    Public Const _Setup As String = "Setup"
    Public Const _Pick As String = "Pick"
    Public Const _Issue As String = "Issue"
    Public Const _Build As String = "Build"
    Public Const _BuildTable As String = "BuildTable"
    Public Const _BuildDatabase As String = "BuildDatabase"
    Public Const _Cancel As String = "Cancel"
    Public Const _Hierarchy As String = "Hierarchy"
    Public Const _Scan As String = "Scan"
    Public Const _Scanned As String = "Scanned"
    Public Const _Exit As String = "Exit"
    Public Const _Escape As String = "Escape"
    Public Const _PropertyEvent As String = "PropertyEvent"
    Public Const _Help As String = "Help"
    Public Const _HelpWriter As String = "HelpWriter"
    Public Const _NextReference As String = "NextReference"
    Public Const _AmendReference As String = "AmendReference"
    Public Const _AmendDetails As String = "AmendDetails"
    Public Const _Amend As String = "Amend"
    Public Const _AmendSystemJournal As String = "AmendSystemJournal"
    Public Const _AmendJournalOfOtherUser As String = "AmendJournalOfOtherUser"
    Public Const _NavPosition As String = "NavPosition"
    ''' <summary>
    ''' Name and value differ in case: the name starts lower-case, the value is "GoogleMaps".
    ''' </summary>
    Public Const _googleMaps As String = "GoogleMaps"
    Public Const _VATIN As String = "VATIN"
    Public Const _VATOUT As String = "VATOUT"
    Public Const _Report As String = "Report"
    Public Const _Send As String = "Send"
    Public Const _Design As String = "Design"
    Public Const _DesignQuery As String = "DesignQuery"
    Public Const _Print As String = "Print"
    Public Const _SaveAsPdf As String = "SaveAsPdf"
    Public Const _SignPdfDocument As String = "SignPdfDocument"
    Public Const _SaveQD As String = "SaveQD"
    Public Const _SaveBarCode As String = "SaveBarCode"
    Public Const _CloseBarCode As String = "CloseBarCode"
    Public Const _FilterSelection As String = "FilterSelection"
    Public Const _ZoomIn As String = "ZoomIn"
    Public Const _ZoomOut As String = "ZoomOut"
    Public Const _Split As String = "Split"
    Public Const _Document As String = "Document"
    Public Const _ChangeRoot As String = "ChangeRoot"
    Public Const _Complete As String = "Complete"
    Public Const _AmendAllocation As String = "AmendAllocation"
    Public Const _Select As String = "Select"
    Public Const _MatchBaseAmount As String = "MatchBaseAmount"
    Public Const _ItemAllocation As String = "ItemAllocation"
    Public Const _MatchTransactionAmount As String = "MatchTransactionAmount"
    Public Const _GeneratePayment As String = "GeneratePayment"
    Public Const _GenerateDebit As String = "GenerateDebit"
    Public Const _Post As String = "Post"
    Public Const _PostRevision As String = "PostRevision"
    Public Const _PostRough As String = "PostRough"
    Public Const _PostReversal As String = "PostReversal"
    ''' <summary>
    ''' The value starts with a lower-case z ("zPost"), unlike _ZView whose value is "ZView".
    ''' CommandOf returns this constant for the shortcut "ZP".
    ''' </summary>
    Public Const _ZPost As String = "zPost"
    Public Const _ZPostRevision As String = "zPostRevision"
    ''' <summary>
    ''' The stored text is the abbreviation "OverrideBC", not the constant's full name, so anything
    ''' persisted or compared by value sees "OverrideBC".
    ''' </summary>
    Public Const _OverrideBudgetChecking As String = "OverrideBC"
    Public Const _ViewBudgetStatus As String = "ViewBudgetStatus"
    Public Const _Recall As String = "Recall"
    Public Const _Import As String = "Import"
    Public Const _First As String = "First"
    Public Const _Previous As String = "Previous"
    Public Const _Next As String = "Next"
    Public Const _Last As String = "Last"
    Public Const _PageUp As String = "PageUp"
    Public Const _PageDown As String = "PageDown"
    Public Const _Search As String = "Search"
    Public Const _ClearSearch As String = "ClearSearch"
    Public Const _View As String = "View"
    Public Const _ZView As String = "ZView"
    Public Const _Copy As String = "Copy"
    Public Const _Delete As String = "Delete"
    Public Const _Clear As String = "Clear"
    Public Const _Template As String = "Template"
    Public Const _SaveTemplate As String = "SaveTemplate"
    Public Const _Create As String = "Create"
    ''' <summary>
    ''' _GenList carries the longer value "GenerateList".
    ''' </summary>
    Public Const _GenList As String = "GenerateList"
    Public Const _CreateSuppress As String = "CreateSuppress"
    Public Const _Hold As String = "Hold"
    ''' <summary>
    ''' The name has an odd capital X, but the value is plain "Explode".
    ''' </summary>
    Public Const _eXplode As String = "Explode"
    Public Const _Extract As String = "Extract"
    Public Const _Test As String = "Test"
    Public Const _ExtendedDescriptn As String = "ExtendedDescriptn"
    Public Const _ExtInfo As String = "ExtInfo"
    Public Const _TransferIn As String = "TransferIn"
    Public Const _TransferOut As String = "TransferOut"
    Public Const _Examine As String = "Examine"
    Public Const _Query As String = "Query"
    Public Const _ClearDown As String = "ClearDown"
    Public Const _ReportAudit As String = "ReportAudit"
    ''' <summary>
    ''' The drill, analyse and layout commands from here down to _ResetLayout all carry a "cmn"
    ''' prefix in their values, unlike the rest of the catalogue.
    ''' </summary>
    Public Const _DrillToAccount As String = "cmnDrillToAccount"
    Public Const _DrillToJournal As String = "cmnDrillToJournal"
    Public Const _DrillToAsset As String = "cmnDrillToAsset"
    Public Const _DrillToItem As String = "cmnDrillToItem"
    Public Const _DrillDown As String = "cmnDrillDown"
    Public Const _Analyse As String = "cmnAnalyse"
    Public Const _SaveLayout As String = "cmnSaveLayout"
    Public Const _ResetLayout As String = "cmnResetLayout"
    Public Const _Preview As String = "Preview"
    Public Const _MarkAsInterfaced As String = "MarkAsInterfaced"
    Public Const _ShowMarked As String = "ShowMarked"
    ''' <summary>
    ''' Ten numbered amend commands, AmendT0 through AmendT9, each value matching its name.
    ''' </summary>
    Public Const _AmendT0 As String = "AmendT0"
    Public Const _AmendT1 As String = "AmendT1"
    Public Const _AmendT2 As String = "AmendT2"
    Public Const _AmendT3 As String = "AmendT3"
    Public Const _AmendT4 As String = "AmendT4"
    Public Const _AmendT5 As String = "AmendT5"
    Public Const _AmendT6 As String = "AmendT6"
    Public Const _AmendT7 As String = "AmendT7"
    Public Const _AmendT8 As String = "AmendT8"
    Public Const _AmendT9 As String = "AmendT9"
    ''' <summary>
    ''' The value "OverrideNegativeBalance" differs from the constant's name, so text comparisons
    ''' must use the value.
    ''' </summary>
    Public Const _OverrideInsufficientStock As String = "OverrideNegativeBalance"
    Public Const _Run As String = "Run"
    Public Const _Refresh As String = "Refresh"
    Public Const _NoFilter As String = "NoFilter"
    Public Const _Reset As String = "Reset"
    Public Const _Detail As String = "Detail"
    Public Const _Release As String = "Release"
    Public Const _Verify As String = "Verify"
    Public Const _Upload As String = "Upload"
    Public Const _Download As String = "Download"
    Public Const _Close As String = "Close"
    Public Const _Lock As String = "Lock"
    Public Const _UnLock As String = "UnLock"
    Public Const _AddImage As String = "AddImage"
    Public Const _RemoveImage As String = "RemoveImage"

    ''' <summary>
    ''' These values are dotted compound commands: the part before the dot equals an existing
    ''' command value (Create or Copy), and the part after it names the source. CommandOf maps
    ''' "CTPL" and "OTPL" to the two template variants.
    ''' </summary>
    Public Const _CreateFromAR As String = "Create.FromAR"
    Public Const _CreateFromTemplate As String = "Create.FromTemplate"
    Public Const _CopyFromTemplate As String = "Copy.FromTemplate"
    Public Const _AR As String = "AR"
    Public Const _UpdateValue As String = "UpdateValue"
    Public Const _CalculateDepn As String = "CalculateDepn"
    Public Const _Mark4Disposal As String = "Mark4Disposal"
    Public Const _Dispose As String = "Dispose"
    Public Const _PostDepn As String = "PostDepn"
    Public Const _PrintLabel As String = "PrintLabel"
    Public Const _PreviewDepnPlan As String = "PreviewDepnPlan"
    Public Const _PreviewDispose As String = "PreviewDispose"

    Public Const _CalculateRec As String = "CalculateRec"
    Public Const _CalculateIss As String = "CalculateIss"

    Public Const _AQ As String = "AQ"
    Public Const _AL As String = "AL"
    Public Const _IQ As String = "IQ"

    Public Const _SQ As String = "SQ"
    ''' <summary>
    ''' Two-letter names with longer values: _CV is "ConvRate" and _DC is "DailyRate".
    ''' </summary>
    Public Const _CV As String = "ConvRate"
    Public Const _DC As String = "DailyRate"

    Public Const _WriteSQL As String = "WriteSQL"

    Public Const _HeadFoot As String = "HeadFoot"
    Public Const _Excel As String = "Excel"
    Public Const _ToPdf As String = "ToPdf"
    Public Const _ExcelF As String = "ExcelF"
    Public Const _PivotAnalysis As String = "PivotAnalysis"

    Public Const _viewHeld As String = "ViewHeld"
    ''' <summary>
    ''' _JE carries the value "JVJE", not "JE".
    ''' </summary>
    Public Const _JE As String = "JVJE"

    Public Const _NewPeriod As String = "NewPeriod"
    Public Const _ResetPassword As String = "ResetPassword"

    Public Const _AddKeyWord As String = "AddKeyWord"
    Public Const _Seperator As String = "Seperator"
    Public Const _Word As String = "Word"

    Public Const _Route As String = "Route"
    Public Const _OverrideSuspended As String = "OverrideSuspended"
    Public Const _Command As String = "Command"
    Public Const _RunScript As String = "RunScript"

    Public Const _Version As String = "Version"
    Public Const _Parameters As String = "Parameters"
    Public Const _Layout As String = "Layout"

    Public Const _AutoRelease As String = "AutoRelease"
    Public Const _Attach As String = "Attach"

    ''' <summary>
    ''' Converts a shortcut key to a standard action command
    ''' </summary>
    Public Shared Function CommandOf(shortcut As String) As String
        ' The shortcut is upper-cased and trimmed before matching, so " xl " and "Xl" both reach
        ' the "XL" case and return "Excel". A Nothing shortcut fails on the ToUpper call before
        ' any case is tried.
        Select Case shortcut.ToUpper.Trim
            Case "C" : Return _Create
            Case "CTPL" : Return _CreateFromTemplate
            Case "OTPL" : Return _CopyFromTemplate
            Case "COM" : Return _Command
            Case "A" : Return _Amend
            Case "V" : Return _Examine
            Case "O" : Return _Copy
            Case "TI" : Return _TransferIn
            Case "TO" : Return _TransferOut
            Case "R" : Return _Report
            Case "D" : Return _Delete
            Case "TPL" : Return _Template
            Case "F" : Return _First
            Case "N" : Return _Next
            Case "B" : Return _Previous
            Case "L" : Return _Last
            Case "S" : Return _Select
            ' Z-prefixed codes: ZP gives "zPost", ZC "ClearDown", ZR "Reset", ZU "UnLock" and ZV
            ' "ZView".
            Case "ZP" : Return _ZPost
            Case "ZC" : Return _ClearDown
            Case "ZR" : Return _Reset
            Case "ZU" : Return _UnLock
            Case "ZV" : Return _ZView
            Case "P" : Return _Post
            ' Codes are matched whole, never by prefix: "PREVI" gives PostRevision, "PREVS" gives
            ' PostReversal, and "P" alone gives Post.
            Case "PREVI" : Return _PostRevision
            Case "PREVS" : Return _PostReversal
            Case "RAU" : Return _ReportAudit
            Case "RA" : Return _AmendReference
            Case "X" : Return _Exit
            Case "E" : Return _Extract
            ' Spelled-out aliases share a case with their short codes, so "EXCEL" and "XL" both
            ' return "Excel".
            Case "XL", "EXCEL" : Return _Excel
            Case "XLF", "EXCELF" : Return _ExcelF
            Case "W", "WORD" : Return _Word
            Case "U" : Return _Route
            Case "TEST" : Return _Test
            Case "DEBUG" : Return _Debug
            Case "DESIGN" : Return _Design
            Case "SETUP" : Return _Setup
            ' An unrecognised code, including an empty or all-blank one, yields String.Empty
            ' rather than an error, so callers test for an empty result.
            Case Else : Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Returns a new array of default commands for a reference screen in display order. The "|"
    ''' entries are not commands but separators between groups.
    ''' </summary>
    Public Shared Function StandardReferenceCommands() As String()
        ' HttpContext.Current is set only while serving a web request. In that case _Examine is
        ' left out, so the web list has eight entries and the desktop list nine, counting the two
        ' separators.
        If Web.HttpContext.Current IsNot Nothing Then
            Return {_Create, _Amend, _Delete, _Copy, "|", _TransferIn, "|", _Document}
        Else
            Return {_Create, _Amend, _Examine, _Delete, _Copy, "|", _TransferIn, "|", _Document}
        End If
    End Function

    ''' <summary>
    ''' String keys for preview zoom modes and export formats, kept apart from the main command
    ''' list. Preview._Excel has the same value as Action._Excel, so the two cannot be told apart
    ''' once compared as text.
    ''' </summary>
    Public Class Preview
        Public Const _PageLevelZoom As String = "PageLevelZoom"
        Public Const _ActualSize As String = "ActualSize"
        Public Const _FitToVisible As String = "FitToVisible"

        Public Const _Excel As String = "Excel"
        Public Const _Pdf As String = "Pdf"
        Public Const _Html As String = "Html"
    End Class


End Class
