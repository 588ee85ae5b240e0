''' <summary>
''' Holds shared string constants, each equal to its own name, used as fixed keys so callers refer
''' to one spelling instead of repeating literals. They span several groups: UI-name keys such as
''' CRUI and JEUI, prompt and leave-without-saving keys, validation keys such as MustBeNumeric and
''' InvalidLedger, and a family of Result_ keys for outcomes like copy, create, delete, save and
''' transfer. Because each value equals its name, a key can be recognised wherever it appears as
''' text. Case matters under ordinal comparison, so NoDataFound here is a different string from
''' NODATAFOUND in Msg.
''' </summary>
Public Class WIP
#Region " Constants "
    ''Constants used in Validation Rules

    Public Const CBUIChanged As String = "CBUIChanged"
    Public Const CDUIInvalidDTB As String = "CDUIInvalidDTB"
    Public Const CPUIRetypeNotMatch As String = "CPUIRetypeNotMatch"
    Public Const CreateAlreadyExists As String = "CreateAlreadyExists"
    Public Const CRUI As String = "CRUI"
    Public Const CurrentDB As String = "CurrentDB"
    Public Const CVUI As String = "CVUI"
    Public Const DAUI As String = "DAUI"
    Public Const DBRegisteredSP As String = "DBRegisteredSP"
    Public Const DCUI As String = "DCUI"
    Public Const Default_boUIName As String = "Default_boUIName"
    Public Const Exists As String = "Exists"

    Public Const GridEXFilterText As String = "GridEXFilterText"

    Public Const InvalidLedger As String = "InvalidLedger"

    Public Const JEAmendCreateResult As String = "JEAmendCreateResult"
    Public Const JELeaveWithoutSaving As String = "JELeaveWithoutSaving"
    Public Const JELineInvalid As String = "JELineInvalid"
    Public Const JEUI As String = "JEUI"
    Public Const JPosted As String = "JPosted"
    Public Const JVNoJournal As String = "JVNoJournal"

    Public Const LookUp As String = "LookUp"

    Public Const MustBeNumeric As String = "MustBeNumeric"

    Public Const NoDataFound As String = "NoDataFound"
    Public Const NotExists As String = "NotExists"

    Public Const PartLeaveWithoutSaving As String = "PartLeaveWithoutSaving"
    Public Const PROCESS_POSTING As String = "PROCESS_POSTING"
    Public Const PromptDeleteHold As String = "PromptDeleteHold"

    Public Const QRUI As String = "QRUI"

    Public Const RequireFinishCurrentLine As String = "RequireFinishCurrentLine"
    Public Const Result_Copy As String = "Result_Copy"
    Public Const Result_Created As String = "Result_Created"
    Public Const Result_Deleted As String = "Result_Deleted"
    Public Const Result_DeletedHoldJournal As String = "Result_DeletedHoldJournal"
    Public Const Result_DeleteRange As String = "Result_DeleteRange"
    Public Const Result_ESC As String = "Result_ESC"
    Public Const Result_Examine As String = "Result_Examine"
    Public Const Result_PostRevision As String = "Result_PostRevision"
    Public Const Result_Saved As String = "Result_Saved"
    Public Const Result_Transfer_In As String = "Result_Transfer_In"
    Public Const Result_Transfer_Out As String = "Result_Transfer_Out"

    Public Const SplitAbort As String = "SplitAbort"
    Public Const SplitResult As String = "SplitResult"

    Public Const TIUI As String = "TIUI"
    Public Const TransferInPrompt As String = "TransferInPrompt"

    Public Const UIAmend As String = "UIAmend"
    Public Const UIReady As String = "UIReady"
#End Region

End Class
