Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("velvatix.BO.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Countries_dbf() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("Countries_dbf", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property Countries_shp() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("Countries_shp", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property [DefaultTemplate]() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("DefaultTemplate", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property FORMQUC() As String
            Get
                Return ResourceManager.GetString("FORMQUC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CATEGORY() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CATEGORY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CATMAP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CATMAP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CMD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CMD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CO_ALD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CO_ALD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CO_ALR() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CO_ALR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CO_ALS() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CO_ALS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CO_ALT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CO_ALT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CSM_WO() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CSM_WO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CSM_WOE() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CSM_WOE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CSM_WOL() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CSM_WOL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CSM_WOP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CSM_WOP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CSM_WOT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CSM_WOT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_CSM_WOTP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_CSM_WOTP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_DM_DMD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_DM_DMD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_DM_DOC() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_DM_DOC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_DM_DOL() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_DM_DOL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_BOM() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_BOM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_BOMDET() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_BOMDET", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_CER() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_CER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_CRF() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_CRF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_EAMBD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_EAMBD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_EQU() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_EQU", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_JOP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_JOP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_JOT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_JOT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_JPL() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_JPL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_JPM() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_JPM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_JPT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_JPT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_LBO() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_LBO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_LOC() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_LOC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_NORM() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_NORM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_PM() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_PM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_TOOL() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_TOOL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_TSK() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_TSK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_WAL() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_WAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_WAT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_WAT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_WO() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_WO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_WOT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_WOT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_WPL() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_WPL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_WPM() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_WPM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_EAM_WPT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_EAM_WPT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_FA_AA() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_FA_AA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_FA_AB() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_FA_AB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_FA_AD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_FA_AD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_FA_AR() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_FA_AR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_FA_ART() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_FA_ART", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_FTB() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_FTB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_Gadget_DBL() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_Gadget_DBL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_Gadget_DDB() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_Gadget_DDB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_Hierarchy() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_Hierarchy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_ADE() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_ADE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_ADH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_ADH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_ALW() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_ALW", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_CDD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_CDD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_CER() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_CER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EAD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EAD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EAH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EAH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EAS() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EAW() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EAW", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_ECE() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_ECE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_ECV() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_ECV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EEV() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EEV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EEX() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EEX", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EHR() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EHR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_ELC() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_ELC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EMP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EMP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EPD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EPD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EPH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EPH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EPR() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EPR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_ESN() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_ESN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_EVT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_EVT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_HRQ() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_HRQ", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_INS() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_INS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_ITV() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_ITV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_IVD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_IVD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_TPD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_TPD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_TPH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_TPH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_TSAbbreviation() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_TSAbbreviation", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_TSH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_TSH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_HR_WLO() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_HR_WLO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_ICON() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_ICON", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_BD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_BD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_BS() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_BS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_CA() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_CA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_CL() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_CL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_CNT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_CNT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_ESR() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_ESR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_JD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_JD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_JP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_JP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_LD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_LD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_LI() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_LI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_LILine() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_LILine", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_LTN() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_LTN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_NA() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_NA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_ND() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_ND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_SDD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_SDD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_SN() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_SN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LA_TA() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LA_TA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_LOOKUP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_LOOKUP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_Mail_MCD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_Mail_MCD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_Mail_MSGO() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_Mail_MSGO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PB_CD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PB_CD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PB_ID() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PB_ID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PB_IR() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PB_IR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PB_LO() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PB_LO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PB_PBD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PB_PBD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PB_PBK() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PB_PBK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PB_UC() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PB_UC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PBF() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PBF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PCM_BIV() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PCM_BIV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PCM_CMM() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PCM_CMM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PCM_FCA() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PCM_FCA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PCM_FCV() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PCM_FCV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PCM_MSH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PCM_MSH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PCM_MST() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PCM_MST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PCM_WBI() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PCM_WBI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PFA() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PFA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PI_BD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PI_BD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PI_ITP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PI_ITP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PI_MD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PI_MD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PI_MP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PI_MP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PI_MV() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PI_MV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PI_PCD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PI_PCD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PI_PCH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PI_PCH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_GRH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_GRH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_INH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_INH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_ITS() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_ITS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_PD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_PD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_PHP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_PHP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_PIH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_PIH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_PILine() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_PILine", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_POBD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_POBD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_POH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_POH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_POLine() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_POLine", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_PRD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_PRD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_PRH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_PRH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_PRT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_PRT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_RQD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_RQD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PO_RQH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PO_RQH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PS_AUD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PS_AUD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_PS_DB() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_PS_DB", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_ARLQ() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_ARLQ", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_CTR() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_CTR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_EPD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_EPD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_EPH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_EPH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_JD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_JD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_JP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_JP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_PEV() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_PEV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_PRE() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_PRE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_PRO() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_PRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_PRR() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_PRR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_PTD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_PTD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_PTI() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_PTI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_RTP() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_RTP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_SINV() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_SINV", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_RE_SINVLine() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_RE_SINVLine", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_SMS_SMD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_SMS_SMD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_SMS_SMSO() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_SMS_SMSO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_SO_SD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_SO_SD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_SO_SOBD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_SO_SOBD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_SO_SOD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_SO_SOD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_SO_SOH() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_SO_SOH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_SQLBuilder_UDRL() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_SQLBuilder_UDRL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_Task_TSK() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_Task_TSK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_TBC() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_TBC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_TBD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_TBD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_TM_TMD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_TM_TMD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_TM_TML() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_TM_TML", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_TPL() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_TPL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_WF_WDE() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_WF_WDE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_WF_WDT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_WF_WDT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_WF_WFI() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_WF_WFI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_WF_WFT() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_WF_WFT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property velvatix_BO_WF_WHD() As String
            Get
                Return ResourceManager.GetString("velvatix_BO_WF_WHD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property VNM_adm1_dbf() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("VNM_adm1_dbf", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property VNM_adm1_shp() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("VNM_adm1_shp", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property VNM_ADM2_dbf() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("VNM_ADM2_dbf", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property VNM_adm2_shp() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("VNM_adm2_shp", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property VNM_adm3_dbf() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("VNM_adm3_dbf", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property VNM_adm3_shp() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("VNM_adm3_shp", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property VNM_ADM4_dbf() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("VNM_ADM4_dbf", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property VNM_adm4_shp() As Byte()
            Get
                Dim obj As Object
                obj = ResourceManager.GetObject("VNM_adm4_shp", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        Friend ReadOnly Property WFTQUC() As String
            Get
                Return ResourceManager.GetString("WFTQUC", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
