Imports Gizmox.WebGUI.Forms
Imports velvatix.BO
Imports velvatix.Helper
Imports velvatix.UI

Namespace UI.Start
    ''' <summary>
    ''' The screens by their codes, as the main form and every hosted window open them through
    ''' UIPartFactory (entity UST, on the SQL Server stand-in under Xvfb).
    ''' </summary>
    Public Class PartFactoryTests
        Inherits PartScreens

        ''' <summary>Each screen of the factory's table: its codes and its class under velvatix.UI.</summary>
        Private Shared ReadOnly Table As String() = {
            "ADH ADHUI: HR.ADHUI",
            "ADE ADEUI: HR.ADEUI",
            "ADHI: HR.ADHIUI",
            "EAHI: HR.EAHIUI",
            "ABBR: HR.ABBRUI",
            "CDD: HR.CDDUI",
            "ITV: HR.ITVUI",
            "TSH: HR.TSHUI",
            "ECV: HR.ECVUI",
            "ESN: HR.ESNUI",
            "INS: HR.INSUI",
            "EAS: HR.EASUI",
            "ELC: HR.ELCUI",
            "EHR: HR.EHRUI",
            "CER: HR.CERUI",
            "EAH: HR.EAHUI",
            "EAD: HR.EADUI",
            "EAHQ: HR.EAHQUI",
            "EADQ: HR.EADQUI",
            "WLO WLOUI: HR.WLOUI",
            "EMP EMPUI: HR.EMPUI",
            "EEV: HR.EEVUI",
            "EEVQ EEVQUI: HR.EEVQUI",
            "EEVS EEVSUI: HR.EEVSUI",
            "ALW ALWUI: HR.ALWUI",
            "EMPQ EMPQUI: HR.EMPQUI",
            "IVD: HR.IVDUI",
            "HRQ: HR.HRQUI",
            "TSA: HR.TSAUI",
            "LVA: HR.LVAUI",
            "EAW: HR.EAWUI",
            "EPR EPRSUI: HR.EPRSUI",
            "EPRE: HR.EPRUI",
            "EPRQ EPRQUI: HR.EPRQUI",
            "EPI: HR.EPIUI",
            "HRLAB: HR.HRLABUI",
            "HRBD: HR.HRBDUI",
            "EVT: HR.EVTUI",
            "TSM TSMUI: HR.TSMUI",
            "TSHS TSHSUI: HR.TSHSUI",
            "TSHQ TSHQUI: HR.TSHQUI",
            "TPH: HR.TPHUI",
            "TPD: HR.TPDUI",
            "EPH: HR.EPHUI",
            "EPD: HR.EPDUI",
            "EP EPHQ: HR.EPHQUI",
            "LTN: LA.LTNUI",
            "LTNQ: LA.LTNQUI",
            "CNT: LA.CNTUI",
            "LD: LA.LDUI",
            "CB: LA.CBUI",
            "SN: LA.SNUI",
            "ND: LA.NDUI",
            "NC: LA.NCUI",
            "CA: LA.CAUI",
            "NA: LA.NAUI",
            "BK: LA.BKUI",
            "CL: LA.CLUI",
            "CN: LA.CNUI",
            "CV: LA.CVUI",
            "DC: LA.DCUI",
            "JD: LA.JDUI",
            "JP JPUI: LA.JPUI",
            "JE: LA.JEJD",
            "JI JIUI: LA.JIUI",
            "JED: LA.JEUI",
            "JEGRID: LA.JEUIGRID",
            "JEHOLD: LA.JEUI",
            "JH: LA.JHUI",
            "AL: LA.ALSUI",
            "ESR: LA.ESRUI",
            "LQ: LA.LQSUI",
            "LQUI LQSHEET: LA.LQUI",
            "JQ: LA.JQUI",
            "GP: LA.GPUI",
            "GD: LA.GDUI",
            "LI: LA.LIUI",
            "LIL: LA.LILineUI",
            "SL: FA.SLSUI",
            "SQ: FA.SQUI",
            "AR ARUI: FA.ARUI",
            "ART ARTUI: FA.ARTUI",
            "AB: FA.ABUI",
            "AD: FA.ADUI",
            "AA: FA.AAUI",
            "DI: FA.DIUI",
            "FACD: FA.CDUI",
            "SR: FA.SRUI",
            "RG: FA.RGUI",
            "LMK LPR LLO LPT AGE PRS SMT FTR ICL SVC ECT CTT BRC PMT NAT LCT LCS: PB.UNIUI",
            "UNI REJ: PB.UNIUI",
            "SD: PB.SDUI",
            "IQ IQUI IQSHEET: PB.IQUI",
            "LO: PB.LOUI",
            "IR: PB.IRUI",
            "IRT: PB.IRTUI",
            "ID: PB.IDUI",
            "IB: PB.IBUI",
            "UC: PB.UCUI",
            "MDD MDDUI: PI.MDDUI",
            "BDIC: PI.BDICUI",
            "ME: PI.MEMD",
            "MED: PI.MEUI",
            "MH: PI.MHUI",
            "ML: PI.MLSUI",
            "IL: PI.ILSUI",
            "MQ MQUI MQSHEET: PI.MQUI",
            "NQ: PI.NQSUI",
            "NQUI NQSHEET: PI.NQUI",
            "MD: PI.MDUI",
            "MP: PI.MPUI",
            "PRH: PO.PRHUI",
            "PRD: PO.PRDUI",
            "PRT: PO.PRTUI",
            "RQH: PO.RQHUI",
            "RQD: PO.RQDUI",
            "RQHQ RFQ: PO.RQHQUI",
            "PD: PO.PDUI",
            "POI: PO.POIUI",
            "PRHI: PO.PRHIUI",
            "PL: PO.PLSUI",
            "PQUI PQSHEET: PO.PQUI",
            "ITS: PO.ITSUI",
            "SOS: SO.SOSUI",
            "SOHQ: SO.SOHQUI",
            "SOI: SO.SOIUI",
            "SOH: SO.SOHUI",
            "SOD: SO.SODUI",
            "MCS: TM.MCDSUI",
            "UTD: TM.UTDUI",
            "UTE: TM.UTEUI",
            "TMR: TM.TMRUI",
            "TMRUN: TM.TMRUNUI",
            "TM: TM.TMRSUI",
            "TMD: TM.TMDUI",
            "TML: TM.TMLUI",
            "WHD: WF.WHDUI",
            "WDT: WF.WDTUI",
            "WDE: WF.WDEUI",
            "WFT: WF.WFTUI",
            "WFTQ WFA: WF.WFTQUI",
            "WO: CSM.WOUI",
            "WOT: CSM.WOTUI",
            "WOTP: CSM.WOTPUI",
            "WOE: CSM.WOEUI",
            "WOL: CSM.WOLUI",
            "WOP: CSM.WOPUI",
            "WOQ WOQUI: CSM.WOQUI",
            "WOQS: CSM.WOQSUI",
            "WLAB: PCM.LABUI",
            "CMBD: PCM.CMBDUI",
            "BIVQ: PCM.BIVQUI",
            "FCV: PCM.FCVUI",
            "BIV: PCM.BIVUI",
            "CMM: PCM.CMMUI",
            "FCA: PCM.FCAUI",
            "WBI: PCM.WBIUI",
            "CTR: RE.CTRUI",
            "CTRQ: RE.CRTQUI",
            "EQU EQUUI: EAM.EQUUI",
            "ECER: EAM.CERUI",
            "DQUI DLUI: DM.DQUI",
            "DMD: DM.DMDUI",
            "OBX MSGOUTBOXUI: Mail.MSGOUTBOXUI",
            "MSGO MSGOUI: Mail.MSGOUI",
            "MCR MCRUNUI: Mail.MCRUNUI",
            "MS MAILUI: Mail.MAILUI",
            "MCD MCDUI: Mail.MCDUI",
            "MCT MCTUI: Mail.MCTUI",
            "VOCA: PS.VOCAQUI",
            "OD: PS.ODUI",
            "OP: PS.OPUI",
            "OG: PS.OGUI",
            "DB: PS.DBUI",
            "DA: PS.DAUI",
            "FLDA: PS.FLDAUI",
            "DDB DDBUI: Gadget.DDBUI",
            "FORMS: Forms.FormList",
            "FORM45: Forms.FORMUC",
            "USERFORM PBSFORM FORM: Forms.FORMUI",
            "TEST: MycmdUIPart1",
            "PASS: PasswordRulesUI",
            "PBF PBFUI: PBFUI",
            "PFA PFAUI: PFAUI",
            "FTB: FTBUI",
            "CMD: CMDUI",
            "PART: UIPart",
            "HOLI: HolidaysUI",
            "TIUI TRANSFERINUI: TransferInUI",
            "NP: NPUI",
            "CP: CPUI",
            "CD: CDUI",
            "BU: BackUpUI",
            "RS: RestoreUI",
            "CAT CATEGORYUI: CATEGORYUI",
            "LKU LOOKUPUI: LOOKUPUI",
            "CATM CATMAPUI: CATMAPUI",
            "RD: RDUI",
            "QD: QDUI",
            "QDADD: QDAUI",
            "QDSUI: QDSUI",
            "QDL RQ: QDRUI",
            "QDEX: QDEX",
            "ANALYSERUI: AnalyserUI",
            "TV: TemplateView",
            "TVDB: TVQUI",
            "DGUI: DGUI",
            "JL: LA.JLSUI",
            "AQ: LA.AQUI",
            "DRQ: LA.DRQUI",
            "CRQ: LA.CRQUI"
        }

        Public Sub New()
            MyBase.New("UST")
        End Sub

        <Fact>
        Public Sub Every_code_of_the_table_makes_its_screen_whatever_its_case()
            Dim wrong As New List(Of String)
            For Each entry In Table
                Dim expected = "velvatix.UI." & entry.Split(":"c)(1).Trim()
                For Each code In entry.Split(":"c)(0).Split(" "c)
                    ' The journal grid is only opened on the payment or debit generation it shows.
                    Dim args = If(code = "JEGRID", New velvatixCmdArgs(code, Global.velvatix.BO.LA.GP.NewGP()), New velvatixCmdArgs(code, String.Empty))
                    Try
                        Using part = UIPartFactory.GetPart(code.ToLowerInvariant(), args)
                            If part Is Nothing OrElse part.GetType().FullName <> expected Then
                                wrong.Add(String.Format("{0}: {1}", code, If(part Is Nothing, "Nothing", part.GetType().FullName)))
                            End If
                        End Using
                    Catch ex As Exception
                        wrong.Add(String.Format("{0}: {1}", code, ex.Message))
                    End Try
                Next
            Next
            Assert.True(wrong.Count = 0, String.Join("; ", wrong))
        End Sub

        <Fact>
        Public Sub An_unknown_or_empty_code_makes_no_screen_and_the_host_says_so()
            Assert.Null(UIPartFactory.GetPart("NOSUCH", New velvatixCmdArgs("NOSUCH")))
            Assert.Null(UIPartFactory.GetPart(String.Empty, Nothing))
            Assert.Null(UIPartFactory.GetPart(Nothing, Nothing))

            Using host As New PartHostingForm()
                host.LaunchCmd("NOSUCH", Nothing)
                Assert.Equal("Command NOSUCH is not accessible", CStr(DialogAnswer.Find(Of StatusBar)(host, "StatusStrip1").Panels(0).Tag))
            End Using
        End Sub

        <Fact>
        Public Sub A_form_code_opens_the_list_of_that_form_and_keeps_its_case()
            Using part = UIPartFactory.GetPart("form: Leave", Nothing)
                Assert.IsType(Of Global.velvatix.UI.Forms.FormList)(part)
                Assert.Equal("FormListLeave", part.GetIdValue())
            End Using
        End Sub

        <Fact>
        Public Sub The_related_data_of_the_arguments_reaches_the_screen()
            Dim data As New Dictionary(Of String, String) From {{"cmd", "LKU"}, {"action", "Create"}}
            Using part = UIPartFactory.GetPart("LKU", New velvatixCmdArgs("LKU") With {._RelatedData = data})
                Assert.Same(data, part._dic)
            End Using
        End Sub

        <Fact>
        Public Sub A_list_type_gives_back_the_code_that_opens_its_screen()
            Assert.Equal("EMP", UIPartFactory.Info2Cmd(GetType(Global.velvatix.BO.HR.EMPInfoList).ToString()))
            Assert.Equal("RD", UIPartFactory.Info2Cmd(GetType(List(Of RDInfo)).ToString()))
            Assert.Equal(String.Empty, UIPartFactory.Info2Cmd("velvatix.BO.NoSuchInfoList"))
            Using part = UIPartFactory.GetPart(UIPartFactory.Info2Cmd(GetType(Global.velvatix.BO.LA.NCInfoList).ToString()), Nothing)
                Assert.IsType(Of Global.velvatix.UI.LA.NCUI)(part)
            End Using
        End Sub
    End Class
End Namespace
