' Turns short command codes into screen objects, and maps business-object list types to those
' codes. Info2Cmd takes a list type's full name and returns a code, or an empty string if the type
' is not listed. GetPart takes a code, upper-cases it and builds the matching UIPart, usually
' passing the caller's velvatixCmdArgs to its constructor. It returns Nothing for an empty or
' unknown code. A code from Info2Cmd opens a screen only when GetPart has a case for it. Neither
' method keeps state between calls, but GetPart writes into the CmdArgs it is given on the FORM:
' path.
Imports velvatix.Forms
Imports velvatix.Helper
Imports velvatix.BO
Imports velvatix.UI.Forms
Imports velvatix.UI.HR
Imports velvatix.UI.PO
Imports velvatix.UI.PS
Imports velvatix.UI.CSM
Imports velvatix.UI.WF
Imports velvatix.UI.LA
Imports velvatix.UI.TM
Imports velvatix.UI.PCM
Imports velvatix.UI.RE
Imports velvatix.UI.PB
Imports velvatix.UI.PI
Imports velvatix.UI.FA
Imports velvatix.UI.SO
Imports velvatix.UI.DM
Imports velvatix.UI.Mail
Imports System.Text.RegularExpressions


''' <summary>
''' All members are Shared, so callers need no instance. A new screen needs a Case in GetPart, plus
''' a Case in Info2Cmd if a list type should lead to it.
''' </summary>
Public Class UIPartFactory
    ''' <summary>
    ''' Compares infoName with each type's full name as Type.ToString gives it, with namespaces, so
    ''' a bare class name such as "MDDInfoList" matches nothing and yields String.Empty. The first
    ''' matching Case wins. Several returned codes are also GetPart keys, for example "MDD", "LKU",
    ''' "CAT", "QDADD" and "RD".
    ''' </summary>
    Shared Function Info2Cmd(infoName As String) As String
        Select Case infoName
            Case GetType(BO.PI.MDDInfoList).ToString
                Return "MDD"
            Case GetType(BO.PO.RQDInfoList).ToString
                Return "RQD"
            Case GetType(BO.PO.PRHInfoList).ToString
                Return "PRH"
            Case GetType(BO.PO.PRDInfoList).ToString
                Return "PRD"
            Case GetType(BO.PO.RQHInfoList).ToString
                Return "RQH"
            Case GetType(BO.HR.EPHInfoList).ToString
                Return "EPH"
            Case GetType(BO.HR.IVDInfoList).ToString
                Return "IVD"
            Case GetType(BO.HR.HRQInfoList).ToString
                Return "HRQ"
            Case GetType(BO.HR.EVTInfoList).ToString
                Return "EVT"
            Case GetType(BO.HR.ALWInfoList).ToString
                Return "ALW"
            Case GetType(BO.HR.ECEInfoList).ToString
                Return "ECE"
            Case GetType(BO.HR.EEXInfoList).ToString
                Return "EEX"
            Case GetType(BO.CMDInfoList).ToString
                Return "CMD"
            Case GetType(BO.LA.LTNInfoList).ToString
                Return "LTN"
            ' Codes here are not always the type name without its suffix. POHInfoList gives "POE"
            ' and INHInfoList below gives "INE", so callers must use the returned value rather
            ' than build a code from the type.
            Case GetType(BO.PO.POHInfoList).ToString
                Return "POE"
            Case GetType(BO.HR.CDDInfoList).ToString
                Return "CDD"
            Case GetType(BO.HR.ITVInfoList).ToString
                Return "ITV"
            Case GetType(BO.PO.INHInfoList).ToString
                Return "INE"
            Case GetType(BO.HR.CERInfoList).ToString
                Return "CER"
            Case GetType(BO.HR.EASInfoList).ToString
                Return "EAS"
            Case GetType(BO.HR.ECVInfoList).ToString
                Return "ECV"
            Case GetType(BO.HR.EEVInfoList).ToString
                Return "EEV"
            Case GetType(BO.HR.EHRInfoList).ToString
                Return "EHR"
            Case GetType(BO.HR.ELCInfoList).ToString
                Return "ELC"
            Case GetType(BO.HR.EMPInfoList).ToString
                Return "EMP"
            Case GetType(BO.HR.ESNInfoList).ToString
                Return "ESN"
            Case GetType(BO.HR.INSInfoList).ToString
                Return "INS"
            Case GetType(BO.HR.TSHInfoList).ToString
                Return "TSH"
            Case GetType(BO.HR.WLOInfoList).ToString
                Return "WLO"
            Case GetType(BO.HR.EAHInfoList).ToString
                Return "EAH"
            Case GetType(BO.HR.EADInfoList).ToString
                Return "EAD"
            Case GetType(BO.LA.BKInfoList).ToString
                Return "BK"
            Case GetType(BO.LA.CAInfoList).ToString
                Return "CA"
            Case GetType(BO.LA.CLInfoList).ToString
                Return "CL"
            Case GetType(BO.LA.CNInfoList).ToString
                Return "CN"
            Case GetType(BO.LA.CNTInfoList).ToString
                Return "CNT"
            Case GetType(BO.LA.CVInfoList).ToString
                Return "CV"
            Case GetType(BO.LA.DCInfoList).ToString
                Return "DC"
            Case GetType(BO.LA.JDInfoList).ToString
                Return "JD"
            Case GetType(BO.LA.JPInfoList).ToString
                Return "JP"
            Case GetType(BO.LA.NAInfoList).ToString
                Return "NA"
            Case GetType(BO.LA.NCInfoList).ToString
                Return "NC"
            Case GetType(BO.LA.NDInfoList).ToString
                Return "ND"
            Case GetType(BO.LA.SDDInfoList).ToString
                Return "SDD"
            Case GetType(BO.LA.SNInfoList).ToString
                Return "SN"
            Case GetType(BO.FA.ABInfoList).ToString
                Return "AB"
            Case GetType(BO.FA.ADInfoList).ToString
                Return "AD"
            Case GetType(BO.FA.ARInfoList).ToString
                Return "AR"
            Case GetType(BO.FA.ARTInfoList).ToString
                Return "ART"
            Case GetType(BO.FA.SRInfoList).ToString
                Return "SR"
            ' This list type returns "PBCD", not "CD". In GetPart, "CD" is a separate case that
            ' opens CDUI with no arguments.
            Case GetType(BO.PB.CDInfoList).ToString
                Return "PBCD"
            Case GetType(BO.PB.IBInfoList).ToString
                Return "IB"
            Case GetType(BO.PB.IDInfoList).ToString
                Return "ID"
            Case GetType(BO.PB.IRInfoList).ToString
                Return "IR"
            Case GetType(BO.PB.IRTInfoList).ToString
                Return "IRT"
            Case GetType(BO.PB.LOInfoList).ToString
                Return "LO"
            Case GetType(BO.PB.UCInfoList).ToString
                Return "UC"
            Case GetType(BO.RE.CTRInfoList).ToString
                Return "CTR"
            Case GetType(BO.RE.PREInfoList).ToString
                Return "PRE"
            Case GetType(BO.RE.PRIInfoList).ToString
                Return "PRI"
            Case GetType(BO.RE.PROInfoList).ToString
                Return "PRO"
            Case GetType(BO.RE.PTDInfoList).ToString
                Return "PTD"
            Case GetType(BO.RE.PTIInfoList).ToString
                Return "PTI"
            Case GetType(BO.RE.RTPInfoList).ToString
                Return "RTP"
            Case GetType(BO.PCM.WBIInfoList).ToString
                Return "WBS"
            Case GetType(BO.PI.MDInfoList).ToString
                Return "MD"
            Case GetType(BO.PI.MPInfoList).ToString
                Return "MP"
            Case GetType(BO.PI.PCDInfoList).ToString
                Return "PCD"
            Case GetType(BO.PI.PCHInfoList).ToString
                Return "PCH"
            ' GetPart accepts both "LKU" and "LOOKUPUI" for LOOKUPUI, so this code opens that
            ' screen.
            Case GetType(BO.LOOKUPInfoList).ToString
                Return "LKU"
            ' Two names give "RD": the RDInfoList type and a plain List(Of BO.RDInfo), whose
            ' ToString includes its type argument. A List of any other item type has a different
            ' name and does not match.
            Case GetType(BO.RDInfoList).ToString, GetType(List(Of BO.RDInfo)).ToString
                Return "RD"
            ' This type comes from UsrMan rather than BO. In GetPart, "DA" opens DAUI with no
            ' constructor arguments.
            Case GetType(UsrMan.DAInfoList).ToString
                Return "DA"
            ' The code is "QDADD", not "QDA". GetPart maps "QDADD" to QDAUI.
            Case GetType(BO.SQLBuilder.QDAInfoList).ToString
                Return "QDADD"
            Case GetType(BO.SQLBuilder.QDInfoList).ToString
                Return "QD"
            Case GetType(BO.TM.TMDInfoList).ToString
                Return "TMD"
            Case GetType(BO.TM.TMLInfoList).ToString
                Return "TML"
            Case GetType(BO.TM.TMRInfoList).ToString
                Return "TMR"
            Case GetType(BO.TM.UTDInfoList).ToString
                Return "UTD"
            Case GetType(BO.CO.ALDInfoList).ToString
                Return "ALD"
            Case GetType(BO.CO.ALRInfoList).ToString
                Return "ALR"
            Case GetType(BO.CO.ALSInfoList).ToString
                Return "ALS"
            Case GetType(BO.CO.ALTInfoList).ToString
                Return "ALT"
            Case GetType(BO.CATEGORYInfoList).ToString
                Return "CAT"
            Case GetType(BO.WF.WDTInfoList).ToString
                Return "WDT"
            Case GetType(BO.WF.WHDInfoList).ToString
                Return "WHD"
            Case GetType(BO.SO.SDInfoList).ToString
                Return "SD"
            Case GetType(BO.HR.ADHInfoList).ToString
                Return "ADH"

            ' A Nothing infoName compares as an empty string in VB, matches no type name and also
            ' returns String.Empty.
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Works in two stages. The outer Select handles four codes and the "FORM:" range, and every
    ''' other name goes to the inner Select. Matching uses FunctionName.ToUpper, so "emp" and "EMP"
    ''' both open EMPUI. Cases are tested in order and the first match wins. Most constructors get
    ''' CmdArgs as given, which may be Nothing. Screens built without arguments see the caller's
    ''' values only through the _dic step at the end.
    ''' </summary>
    Shared Function GetPart(FunctionName As String, CmdArgs As velvatixCmdArgs) As UIPart
        ' Set only on the FORM: path, where it holds the text that follows the prefix.
        Dim OtherArgs As String
        ' Returns before ToUpper is called, since ToUpper on Nothing would throw.
        If String.IsNullOrEmpty(FunctionName) Then Return Nothing
        Dim ui As velvatix.UI.UIPart = Nothing

        Select Case FunctionName.ToUpper
            ' These four codes are checked before the FORM: range test, so they win over any later
            ' case with the same code.
            Case "TEST" : ui = New MycmdUIPart1
            Case "PASS" : ui = New PasswordRulesUI(CmdArgs)
            Case "PBF", "PBFUI" : ui = New PBFUI(CmdArgs)
            Case "PFA", "PFAUI" : ui = New PFAUI(CmdArgs)
            Case Else
                ' With the default binary string comparison, the names between "FORM:" and
                ' "FORM:z" are those that start with "FORM:". "FORM:12" is in range. "FORMS" is
                ' not, because 'S' sorts above ':'. "FORM45" is not, because '4' sorts below ':'.
                ' "FORM" is shorter than "FORM:" and sorts below it. Names outside the range fall
                ' through to the inner Select.
                If FunctionName.ToUpper >= "FORM:" AndAlso FunctionName.ToUpper <= "FORM:z" Then
                    ' The prefix is removed from the original name, ignoring case, and the rest is
                    ' trimmed. For example, "form: 12 " leaves "12", which becomes the ID.
                    OtherArgs = Regex.Replace(FunctionName, "^FORM:", String.Empty, RegexOptions.IgnoreCase).Trim
                    If Not String.IsNullOrEmpty(OtherArgs) Then
                        ' A FORM: name may come without arguments, so a new velvatixCmdArgs is
                        ' made to carry the ID. When the caller did pass one, its ID is
                        ' overwritten. The caller sees this change, because the Is Nothing test
                        ' shows velvatixCmdArgs is a reference type.
                        If CmdArgs Is Nothing Then CmdArgs = New velvatixCmdArgs
                        CmdArgs.ID = OtherArgs
                        ui = New UI.Forms.FormList(CmdArgs)
                    Else
                        ' "FORM:" with nothing after it opens the same FormList as "FORMS", with
                        ' CmdArgs unchanged and possibly Nothing.
                        ui = New UI.Forms.FormList(CmdArgs)
                    End If
                Else
                    ' Compared again in upper case. Names that match none of these cases leave ui
                    ' as Nothing.
                    Select Case FunctionName.ToUpper
                        Case "FORMS"
                            ui = New UI.Forms.FormList(CmdArgs)
                        ' "FORM45" always opens FORMUC. The three names below choose between
                        ' FORMUC and FORMUI.
                        Case "FORM45"
                            ui = New UI.Forms.FORMUC(CmdArgs)
                        Case "USERFORM", "PBSFORM", "FORM"
                            ' AndAlso stops at a Nothing CmdArgs. FORMUC opens only when CmdArgs
                            ' exists and its "v45" value converts to True; in every other case
                            ' FORMUI opens.
                            If CmdArgs IsNot Nothing AndAlso CmdArgs.GetValueByKey("v45", False).ToBoolean Then
                                ui = New velvatix.UI.Forms.FORMUC(CmdArgs)
                            Else
                                ui = New velvatix.UI.Forms.FORMUI(CmdArgs)
                            End If
                        ' Info2Cmd returns "ADH" for BO.HR.ADHInfoList, so that list type leads to
                        ' this screen.
                        Case "ADH", "ADHUI" : ui = New ADHUI(CmdArgs)
                        Case "ADE", "ADEUI" : ui = New ADEUI(CmdArgs)
                        Case "ADHI" : ui = New ADHIUI(CmdArgs)
                        Case "EAHI" : ui = New EAHIUI(CmdArgs)
                        Case "FTB" : ui = New FTBUI(CmdArgs)
                        Case "PRH" : ui = New PRHUI(CmdArgs)
                        Case "PRD" : ui = New PRDUI(CmdArgs)
                        Case "PRT" : ui = New PRTUI(CmdArgs)
                        Case "RQH" : ui = New RQHUI(CmdArgs)
                        Case "RQD" : ui = New RQDUI(CmdArgs)
                        ' Both codes build RQHQUI with the same arguments, so the screen cannot
                        ' tell which code was used. The same holds for every multi-code case
                        ' below.
                        Case "RQHQ", "RFQ" : ui = New RQHQUI(CmdArgs)
                        Case "VOCA" : ui = New VOCAQUI(CmdArgs)
                        Case "WO" : ui = New WOUI(CmdArgs)
                        Case "WOT" : ui = New WOTUI(CmdArgs)
                        Case "WOTP" : ui = New WOTPUI(CmdArgs)
                        Case "WOE" : ui = New WOEUI(CmdArgs)
                        Case "WOL" : ui = New WOLUI(CmdArgs)
                        Case "WOP" : ui = New WOPUI(CmdArgs)
                        Case "WOQ", "WOQUI" : ui = New WOQUI(CmdArgs)
                        Case "WOQS" : ui = New WOQSUI(CmdArgs)
                        ' Built without CmdArgs. Anything the caller passed reaches it only
                        ' through the _dic step, and only if the class is a cmdUIPart.
                        Case "ABBR" : ui = New ABBRUI
                        Case "WHD" : ui = New WHDUI(CmdArgs)
                        Case "WDT" : ui = New WDTUI(CmdArgs)
                        Case "WDE" : ui = New WDEUI(CmdArgs)
                        Case "WFT" : ui = New WFTUI(CmdArgs)
                        Case "WFTQ", "WFA" : ui = New WFTQUI(CmdArgs)
                        Case "LTN" : ui = New LTNUI(CmdArgs)
                        Case "LTNQ" : ui = New LTNQUI(CmdArgs)
                        Case "CMD" : ui = New CMDUI(CmdArgs)
                        Case "TEST" : ui = New UIGenPart
                        ' Returns a plain base UIPart, not a subclass.
                        Case "PART" : ui = New velvatix.UI.UIPart
                        Case "CDD" : ui = New CDDUI(CmdArgs)
                        Case "ITV" : ui = New ITVUI(CmdArgs)
                        Case "TSH" : ui = New TSHUI(CmdArgs)
                        Case "ECV" : ui = New ECVUI(CmdArgs)
                        Case "ESN" : ui = New ESNUI(CmdArgs)
                        Case "INS" : ui = New INSUI(CmdArgs)
                        Case "EAS" : ui = New EASUI(CmdArgs)
                        Case "ELC" : ui = New ELCUI(CmdArgs)
                        Case "EHR" : ui = New EHRUI(CmdArgs)
                        Case "CER" : ui = New CERUI(CmdArgs)
                        Case "EAH" : ui = New EAHUI(CmdArgs)
                        Case "EAD" : ui = New EADUI(CmdArgs)
                        Case "EAHQ" : ui = New EAHQUI(CmdArgs)
                        Case "EADQ" : ui = New EADQUI(CmdArgs)
                        Case "HOLI" : ui = New HolidaysUI
                        Case "WLO", "WLOUI" : ui = New WLOUI(CmdArgs)
                        Case "EMP", "EMPUI" : ui = New EMPUI(CmdArgs)
                        Case "EEV" : ui = New EEVUI(CmdArgs)
                        Case "EEVQ", "EEVQUI" : ui = New EEVQUI(CmdArgs)
                        Case "EEVS", "EEVSUI" : ui = New EEVSUI(CmdArgs)
                        Case "ALW", "ALWUI" : ui = New ALWUI(CmdArgs)
                        Case "EMPQ", "EMPQUI" : ui = New EMPQUI(CmdArgs)
                        Case "IVD" : ui = New IVDUI(CmdArgs)
                        Case "HRQ" : ui = New HRQUI(CmdArgs)
                        Case "TSA" : ui = New TSAUI(CmdArgs)
                        Case "LVA" : ui = New LVAUI(CmdArgs)
                        Case "EAW" : ui = New EAWUI(CmdArgs)
                        ' The class depends on the case, not on the letters of the code. "EPR"
                        ' opens EPRSUI, while "EPRE" opens EPRUI.
                        Case "EPR", "EPRSUI" : ui = New EPRSUI(CmdArgs)
                        Case "EPRE" : ui = New EPRUI(CmdArgs)
                        Case "EPRQ", "EPRQUI" : ui = New EPRQUI(CmdArgs)
                        Case "EPI" : ui = New EPIUI(CmdArgs)
                        Case "HRLAB" : ui = New HRLABUI
                        Case "HRBD" : ui = New HRBDUI
                        Case "EVT" : ui = New EVTUI(CmdArgs)
                        Case "TSM", "TSMUI" : ui = New TSMUI(CmdArgs)
                        Case "TSHS", "TSHSUI" : ui = New TSHSUI(CmdArgs)
                        Case "TSHQ", "TSHQUI" : ui = New TSHQUI(CmdArgs)
                        Case "TPH" : ui = New TPHUI(CmdArgs)
                        Case "TPD" : ui = New TPDUI(CmdArgs)

                        Case "EPH" : ui = New EPHUI(CmdArgs)
                        Case "EPD" : ui = New EPDUI(CmdArgs)
                        ' "EP" and "EPHQ" open EPHQUI. "EPH", the code Info2Cmd gives for
                        ' EPHInfoList, opens EPHUI above.
                        Case "EP", "EPHQ" : ui = New EPHQUI(CmdArgs)

                            '-------------------------------- MAILS -----------------------------------------
                        Case "OBX", velvatix.Helper.Leaf(GetType(velvatix.UI.Mail.MSGOUTBOXUI).ToString).ToUpper : ui = New MSGOUTBOXUI(CmdArgs)
                        ' Like "OBX" above, each mail case also accepts the upper-cased text that
                        ' Helper.Leaf returns for the screen's full type name. These Case values
                        ' are not constants. They are computed each time this Select runs and are
                        ' compared in order with the cases before them.
                        Case "MSGO", velvatix.Helper.Leaf(GetType(velvatix.UI.Mail.MSGOUI).ToString).ToUpper : ui = New MSGOUI(CmdArgs)
                        Case "MCS" : ui = New MCDSUI(CmdArgs)
                        Case "MCR", velvatix.Helper.Leaf(GetType(velvatix.UI.Mail.MCRUNUI).ToString).ToUpper : ui = New MCRUNUI(CmdArgs)
                        ' MAILUI is built without CmdArgs, unlike the other mail screens.
                        Case "MS", velvatix.Helper.Leaf(GetType(velvatix.UI.Mail.MAILUI).ToString).ToUpper : ui = New MAILUI
                        Case "MCD", velvatix.Helper.Leaf(GetType(velvatix.UI.Mail.MCDUI).ToString).ToUpper : ui = New MCDUI(CmdArgs)
                        Case "MCT", velvatix.Helper.Leaf(GetType(velvatix.UI.Mail.MCTUI).ToString).ToUpper : ui = New MCTUI(CmdArgs)

                        Case "LTN" : ui = New LTNUI(CmdArgs)


                        ' Like the mail cases, this accepts "TIUI" or the Helper.Leaf text of
                        ' TransferInUI's type name.
                        Case "TIUI", velvatix.Helper.Leaf(GetType(TransferInUI).ToString).ToUpper : ui = New TransferInUI(CmdArgs)
                        Case "UTD" : ui = New UTDUI(CmdArgs)
                        Case "UTE" : ui = New UTEUI(CmdArgs)
                        Case "TMR" : ui = New TMRUI(CmdArgs)
                        Case "TMRUN" : ui = New TMRUNUI(CmdArgs)
                        ' "TM" opens TMRSUI with no arguments, while "TMR" and "TMRUN" pass
                        ' CmdArgs to their own classes.
                        Case "TM" : ui = New TMRSUI
                        Case "TMD" : ui = New TMDUI(CmdArgs)
                        Case "TML" : ui = New TMLUI(CmdArgs)
                        Case "WLAB" : ui = New LABUI
                        Case "CMBD" : ui = New CMBDUI
                        Case "BIVQ" : ui = New BIVQUI(CmdArgs)
                        Case "FCV" : ui = New FCVUI(CmdArgs)
                        Case "BIV" : ui = New BIVUI(CmdArgs)
                        Case "CMM" : ui = New CMMUI(CmdArgs)
                        Case "FCA" : ui = New FCAUI(CmdArgs)
                        Case "WBI" : ui = New WBIUI(CmdArgs)
                        Case "CTR" : ui = New CTRUI(CmdArgs)
                        ' "CTRQ" opens CRTQUI without CmdArgs, while "CTR" passes them to CTRUI.
                        Case "CTRQ" : ui = New CRTQUI
                        ' Every lookup code opens the same UNIUI. The _ID string picks the lookup
                        ' set under BO.LOOKUP, and _bo names that group (as BO.SECTION names the
                        ' group of UNI and REJ). The caller's CmdArgs is not passed to these
                        ' screens, although the _dic step below still reads from it.
                        Case "LMK" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "MARKET", ._bo = NameOf(BO.LOOKUP)})
                        Case "LPR" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "PRICE_TYPE", ._bo = NameOf(BO.LOOKUP)})
                        Case "LLO" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "PRO_LOC", ._bo = NameOf(BO.LOOKUP)})
                        Case "LPT" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "PRO_TYPE", ._bo = NameOf(BO.LOOKUP)})
                        Case "AGE" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "PRO_AGE", ._bo = NameOf(BO.LOOKUP)})
                        Case "PRS" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "PRO_STATUS", ._bo = NameOf(BO.LOOKUP)})
                        Case "SMT" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "SALE_METH", ._bo = NameOf(BO.LOOKUP)})
                        Case "FTR" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "FEATURES", ._bo = NameOf(BO.LOOKUP)})
                        Case "ICL" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "INCLUSIONS", ._bo = NameOf(BO.LOOKUP)})
                        Case "SVC" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "SERVICES", ._bo = NameOf(BO.LOOKUP)})
                        Case "ECT" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "EV_CL_TYPE", ._bo = NameOf(BO.LOOKUP)})
                        Case "CTT" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "CONT_TYPE", ._bo = NameOf(BO.LOOKUP)})
                        Case "BRC" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "BRANCH", ._bo = NameOf(BO.LOOKUP)})
                        Case "PMT" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "PAY_METHOD", ._bo = NameOf(BO.LOOKUP)})
                        Case "NAT" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "NATIONAL", ._bo = NameOf(BO.LOOKUP)})
                        Case "LCT" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "LOC_TYPE", ._bo = NameOf(BO.LOOKUP)})
                        Case "LCS" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "LOC_STATUS", ._bo = NameOf(BO.LOOKUP)})

                        ' Of the cases from "NP" through "RS", only "OG" and "DB" pass CmdArgs to
                        ' their constructors.
                        Case "NP" : ui = New NPUI
                        Case "OD" : ui = New ODUI
                        Case "OP" : ui = New OPUI
                        Case "OG" : ui = New OGUI(CmdArgs)
                        Case "DB" : ui = New DBUI(CmdArgs)
                        Case "DA" : ui = New DAUI
                        Case "CP" : ui = New CPUI
                        Case "CD" : ui = New CDUI
                        Case "BU" : ui = New BackUpUI
                        Case "RS" : ui = New RestoreUI
                            'Assets
                        Case "EQU", "EQUUI" : ui = New EAM.EQUUI(CmdArgs)
                        ' "ECER" opens the CERUI class in EAM. The "CER" case above opens a
                        ' different CERUI, resolved through the imported namespaces.
                        Case "ECER" : ui = New EAM.CERUI(CmdArgs)
                            'PI
                        Case "MDD", "MDDUI" : ui = New MDDUI(CmdArgs)

                        Case "CNT" : ui = New CNTUI(CmdArgs)
                        Case "CAT", "CATEGORYUI" : ui = New CATEGORYUI(CmdArgs)
                        Case "LKU", "LOOKUPUI" : ui = New LOOKUPUI(CmdArgs)
                        Case "CATM", "CATMAPUI" : ui = New CATMAPUI(CmdArgs)

                        ' BO.SECTION is passed as a value here, while the lookup codes above pass
                        ' the text NameOf(BO.LOOKUP).
                        Case "UNI" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "UNIT_CODE", ._bo = BO.SECTION})

                        Case "REJ" : ui = New UNIUI(New velvatixCmdArgs With {._ID = "REJECT_COD", ._bo = BO.SECTION})
                        Case "LD" : ui = New LDUI
                        Case "CB" : ui = New CBUI
                        Case "SN" : ui = New SNUI
                        Case "ND" : ui = New NDUI
                        Case "NC" : ui = New NCUI(CmdArgs)
                        Case "CA" : ui = New CAUI(CmdArgs)
                        Case "NA" : ui = New NAUI(CmdArgs)
                        Case "BK" : ui = New BKUI(CmdArgs)
                        Case "CL" : ui = New CLUI(CmdArgs)
                        Case "CN" : ui = New CNUI
                        Case "CV" : ui = New CVUI
                        Case "DC" : ui = New DCUI
                        Case "JD" : ui = New JDUI
                        Case "JP", "JPUI" : ui = New JPUI(CmdArgs)
                        ' The JE codes open different classes. "JE" opens JEJD, "JED" and "JEHOLD"
                        ' open JEUI, and "JEGRID" opens JEUIGRID.
                        Case "JE" : ui = New JEJD(CmdArgs)
                        Case "JI", "JIUI" : ui = New JIUI(CmdArgs)
                        Case "JED" : ui = New JEUI(CmdArgs)
                        Case "JEGRID" : ui = New JEUIGRID(CmdArgs)

                        ' Built exactly as for "JED", so any difference between the two comes from
                        ' what the caller puts in CmdArgs.
                        Case "JEHOLD" : ui = New JEUI(CmdArgs)
                        Case "JH" : ui = New JHUI
                        ' Short codes like "AL", "JL" and "SL" open classes with an S before UI:
                        ' ALSUI, JLSUI and SLSUI.
                        Case "AL" : ui = New ALSUI(CmdArgs)
                        Case "JL" : ui = New JLSUI(CmdArgs)
                        Case "SL" : ui = New SLSUI(CmdArgs)
                        Case "ESR" : ui = New ESRUI(CmdArgs)
                        ' "LQ" opens LQSUI, while "LQUI" and "LQSHEET" open LQUI. The same split
                        ' holds for "NQ" and "NQUI" below.
                        Case "LQ" : ui = New LQSUI(CmdArgs)
                        Case "LQUI", "LQSHEET" : ui = New LQUI(CmdArgs)
                        Case "AQ" : ui = New AQUI(CmdArgs)

                        Case "DRQ" : ui = New DRQUI(CmdArgs)
                        Case "CRQ" : ui = New CRQUI(CmdArgs)
                        Case "JQ" : ui = New JQUI(CmdArgs)
                        Case "SQ" : ui = New SQUI(CmdArgs)
                        Case "RD" : ui = New RDUI
                        Case "GP" : ui = New GPUI(CmdArgs)
                        Case "GD" : ui = New GDUI(CmdArgs)
                        Case "PD" : ui = New PDUI(CmdArgs)
                        Case "POI" : ui = New POIUI(CmdArgs)
                        Case "PRHI" : ui = New PRHIUI(CmdArgs)
                        Case "PL" : ui = New PLSUI(CmdArgs)
                        Case "PQUI", "PQSHEET" : ui = New PQUI(CmdArgs)


                        ' "SD" is also the code Info2Cmd gives for BO.SO.SDInfoList.
                        Case "SD" : ui = New SDUI(CmdArgs)
                        Case "SOS" : ui = New SOSUI(CmdArgs)
                        ' The sales orders that SOSUI selects.
                        Case "SOHQ" : ui = New SOHQUI(CmdArgs)
                        Case "SOI" : ui = New SOIUI(CmdArgs)
                        Case "SOH" : ui = New SOHUI(CmdArgs)
                        Case "SOD" : ui = New SODUI(CmdArgs)



                        Case "BDIC" : ui = New BDICUI
                        ' "ME" opens MEMD, while "MED" opens MEUI.
                        Case "ME" : ui = New MEMD(CmdArgs)
                        Case "MED" : ui = New MEUI(CmdArgs)
                        Case "MH" : ui = New MHUI
                        Case "ML" : ui = New MLSUI(CmdArgs)
                        Case "IL" : ui = New ILSUI(CmdArgs)
                        Case "IQ", "IQUI", "IQSHEET" : ui = New IQUI(CmdArgs)
                        Case "MQ", "MQUI", "MQSHEET" : ui = New MQUI(CmdArgs)

                        ' "NQ" opens NQSUI, while "NQUI" and "NQSHEET" open NQUI.
                        Case "NQ" : ui = New NQSUI(CmdArgs)
                        Case "NQUI", "NQSHEET" : ui = New NQUI(CmdArgs)
                        Case "MD" : ui = New MDUI
                        Case "MP" : ui = New MPUI
                        Case "LO" : ui = New LOUI
                        Case "IR" : ui = New IRUI(CmdArgs)
                        Case "IRT" : ui = New IRTUI
                        Case "ITS" : ui = New ITSUI(CmdArgs)
                        Case "ID" : ui = New IDUI(CmdArgs)
                        Case "IB" : ui = New IBUI
                        Case "UC" : ui = New UCUI(CmdArgs)
                        Case "AR", "ARUI" : ui = New ARUI(CmdArgs)
                        Case "ART", "ARTUI" : ui = New ARTUI(CmdArgs)
                        Case "AB" : ui = New ABUI(CmdArgs)
                        Case "AD" : ui = New ADUI(CmdArgs)
                        Case "AA" : ui = New AAUI(CmdArgs)
                        Case "DI" : ui = New DIUI(CmdArgs)
                        ' "FACD" opens the CDUI class in FA, which is separate from the "CD" case
                        ' above.
                        Case "FACD" : ui = New FA.CDUI(CmdArgs)
                        Case "SR" : ui = New SRUI
                        Case "RG" : ui = New RGUI
                        Case "QD" : ui = New QDUI
                        Case "FLDA" : ui = New FLDAUI(CmdArgs)
                        ' This is the screen for the "QDADD" code that Info2Cmd returns for
                        ' QDAInfoList.
                        Case "QDADD" : ui = New QDAUI
                        Case "QDSUI" : ui = New QDSUI(CmdArgs)
                        ' "QDL" and "RQ" both open QDRUI with no arguments.
                        Case "QDL", "RQ" : ui = New QDRUI
                        Case "QDEX" : ui = New QDEX(CmdArgs)
                        Case "ANALYSERUI" : ui = New AnalyserUI(CmdArgs)
                        Case "TV" : ui = New TemplateView
                        Case "TVDB" : ui = New TVQUI
                        Case "DQUI", "DLUI" : ui = New DQUI(CmdArgs)
                        Case "DMD" : ui = New DMDUI
                        Case "LI" : ui = New LIUI
                        Case "LIL" : ui = New LILineUI(CmdArgs)
                        Case "DGUI" : ui = New DGUI(CmdArgs)
                        ' Accepts "DDB" or the Helper.Leaf text of the Gadget DDBUI type name.
                        Case "DDB", velvatix.Helper.Leaf(GetType(velvatix.UI.Gadget.DDBUI).ToString).ToUpper : ui = New velvatix.UI.Gadget.DDBUI(CmdArgs)
                    End Select
                End If
        End Select
        ' Runs after either stage. On the FORM: path, CmdArgs may by now be the object created
        ' there, so its _RelatedData is what gets tested. Only screens that are a cmdUIPart are
        ' affected.
        If Not ui Is Nothing AndAlso Not CmdArgs Is Nothing AndAlso TypeOf ui Is cmdUIPart Then
            ' The TypeOf test also accepts a class derived from Dictionary(Of String, String). A
            ' Dictionary(Of String, Object), or any other object, leaves _dic as the constructor
            ' set it.
            If Not CmdArgs._RelatedData Is Nothing AndAlso TypeOf CmdArgs._RelatedData Is Dictionary(Of String, String) Then
                CType(ui, cmdUIPart)._dic = CmdArgs._RelatedData
            End If
        End If
        ' Nothing when the name was empty or matched no case. For example, "XYZ" sorts above
        ' "FORM:z" and has no inner case.
        Return ui
    End Function

End Class
