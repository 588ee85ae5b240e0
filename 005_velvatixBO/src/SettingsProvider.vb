' Holds application-wide settings in shared fields. They are read once from an XML document in a
' FileRepository when the class is first used, and StoreSettings writes them back. Several
' property setters forward the new value to other components (Database, StrUtilities,
' spcExtensions, FlexcelRepository, the Csla local context), so changes those components must see
' have to go through the properties, not the underscore fields. A second group of values lives in
' an RFMSCRepository keyed "GLO" and moves through Load_RF_Settings and Save_RF_Settings, and
' StoreSettings also saves that group. Three start-up flags are one-shot: the stored file gets
' them cleared while memory keeps them for the current run.
Imports velvatix.Helper
Imports System.Drawing

Public Class SettingsProvider
    ''' <summary>
    ''' Built-in default, kept when the stored OpenLDAP element is absent or empty, because the
    ''' loader falls back to the field's current value.
    ''' </summary>
    Public Shared _OLDAP_Path As String = "LDAP://servicepath/ou=OrganizationUnit,dc=MyDomain,dc=com"
    Public Shared _OLDAP_Domain As String = String.Empty
    Public Shared _LDAP_Path As String = "LDAP://servicepath"
    Public Shared _LDAP_Domain As String = "OrganizationUnit.com.vn"
    Public Shared _authentication As String = String.Empty

    Public Shared _isolatedStorageMode As Boolean = False
    Public Shared _Check_Integrity_On_Start As Boolean = False
    Public Shared _Set_Highest_Post_Number_On_Start As Boolean = False
    Public Shared _SQLDebugMode As Boolean = False
    Public Shared _LanletecXLDefaultDTB As String = String.Empty
    Public Shared _LanletecReportServer As String = String.Empty
    ''' <summary>
    ''' Maps a regex pattern (key) to its replacement text (value). Filled by the static constructor
    ''' with the first rule per pattern and written back by StoreSettings.
    ''' </summary>
    Public Shared _eBankingRules As New Dictionary(Of String, String)
    Public Shared _textDelimiter As String = ","
    ''' <summary>
    ''' Not part of the XML file; it travels only through the "GLO" repository in Load_RF_Settings
    ''' and Save_RF_Settings.
    ''' </summary>
    Public Shared StoreSpreadAsExcel As Boolean

    ''' <summary>
    ''' The private fields from here on are backed by shared properties whose setters may forward
    ''' the value elsewhere, so outside code reaches them only through those properties.
    ''' </summary>
    Private Shared _sqlTimeOut As Integer = 0
    Private Shared _Convert_VNI_To_Unicode As Boolean = False
    Private Shared _Using_Unicode As Boolean = False
    Private Shared _LockRefRec As Boolean = False
    Private Shared _InfoListSize As Integer
    Public Shared _ShowWarning As Boolean = True
    Public Shared _ActionBarMode As String = String.Empty
    Public Shared _ActionBarSize As String = String.Empty
    Public Shared _Current_Skin_Mode As String = String.Empty
    Public Shared _Current_Skin_File As String = String.Empty
    Public Shared _Variable_Seperator As String = ","
    Public Shared _DefaultLanguage As String = "en"
    Private Shared _Always_Check_New_Template As Boolean = False
    ''' <summary>
    ''' Per the stored tips, a row count above which the worksheet refreshes automatically when
    ''' active; zero means always refresh. The loader uses 1000 when the element is missing.
    ''' </summary>
    Public Shared _refreshLevel As Integer = 1000
    Public Shared _PopupStatus As Boolean = True
    Private Shared _EnableDocLinkTracker As Boolean = False
    Private Shared _Convert_Formula_To_Value As Boolean = True
    Private Shared _XLSX As Boolean = False
    Private Shared _Null2EmptyText As Boolean = False
    Private Shared _Help_File_Name As String = String.Empty
    Public Shared _Help_Size_Width As String = String.Empty
    Public Shared _Help_Size_Height As String = String.Empty
    Private Shared _htmViewer As String = String.Empty
    Private Shared _textBox As Font = Nothing
    Private Shared _statusText As Font = Nothing
    Private Shared _functionTree As Font = Nothing
    Private Shared _captionFont As Font = Nothing
    Private Shared _headerFont As Font = Nothing
    Private Shared _gridFont As Font = Nothing
    ''' <summary>
    ''' Rebuilds the whole document from the current field values on every call, so anything in the
    ''' stored file that is not produced here is lost on the next save. The font elements call
    ''' ToText on font fields that stay Nothing until a setter or the static constructor assigns
    ''' them.
    ''' </summary>
    Public Shared Sub StoreSettings()
        Dim settings As New FileRepository
        Dim xme As XElement = _
            <Settings>
                <Authentication tips="Select OLDAP, LDAP, or Mail. empty means using Lanletec Authentication" default=<%= _authentication %>>
                    <OpenLDAP tips="ou=OrganizationUnit,dc=MyDomain,dc=com" domain=<%= _OLDAP_Domain %>><%= _OLDAP_Path %></OpenLDAP>
                    <LDAP domain=<%= _LDAP_Domain %>><%= _LDAP_Path %></LDAP>
                </Authentication>
                <IsolatedStorageMode><%= _isolatedStorageMode %></IsolatedStorageMode>
                <Check_Integrity_On_Start tips="Set to true if Lanletec show any missing database object error"><%= _Check_Integrity_On_Start %></Check_Integrity_On_Start>
                <Set_Highest_Post_Number_On_Start><%= _Set_Highest_Post_Number_On_Start %></Set_Highest_Post_Number_On_Start>
                <SQLDebugMode><%= _SQLDebugMode %></SQLDebugMode>
                <SQLTimeOut tips="if your query timeout increase timeout value (default 30 second)"><%= _sqlTimeOut %></SQLTimeOut>
                <LanletecXLDefaultDTB><%= _LanletecXLDefaultDTB %></LanletecXLDefaultDTB>
                <LanletecXL>
                    <Variable_Seperator><%= _Variable_Seperator %></Variable_Seperator>
                </LanletecXL>
                <Behaviors>
                    <Always_Check_New_Template><%= _Always_Check_New_Template %></Always_Check_New_Template>
                    <EnableDocLinkTracker><%= _EnableDocLinkTracker %></EnableDocLinkTracker>
                    <Convert_Formula_To_Value><%= _Convert_Formula_To_Value %></Convert_Formula_To_Value>
                    <XLSX><%= _XLSX %></XLSX>
                    <RefreshLevel tips="Number of rows, over which, the worksheet will refresh automatically when active. Zero means always auto refresh"><%= _refreshLevel %></RefreshLevel>
                    <ShowWarning><%= _ShowWarning %></ShowWarning>
                    <PopupStatus><%= _PopupStatus %></PopupStatus>
                    <Null2EmptyText tips="Set to true if you are grouping some nullable text field in report template. set true makes report run slower"><%= _Null2EmptyText %></Null2EmptyText>
                    <TextDelimiter tips="use for export excel to text file (ebanking). Columns concatenated using this delimiter"><%= _textDelimiter %></TextDelimiter>
                    <eBankingRules>
                        <rule regex="" replace=""/>
                        <%= From ele In _eBankingRules
                            Select <rule regex=<%= ele.Key %> replace=<%= ele.Value %>></rule> %>
                    </eBankingRules>
                </Behaviors>
                <UserInterface>
                    <DefaultLanguage>en</DefaultLanguage>
                    <Language><%= _DefaultLanguage %></Language>
                    <ActionBar mode=<%= _ActionBarMode %> size=<%= _ActionBarSize %>/>
                    <Help helpfile=<%= _Help_File_Name %> width=<%= _Help_Size_Width %> height=<%= _Help_Size_Height %>/>
                    <HtmViewer><%= _htmViewer %></HtmViewer>
                    <TextBox font=<%= _textBox.ToText %>/>
                    <StatusText font=<%= _statusText.ToText %>/>
                    <FunctionTree font=<%= _functionTree.ToText %>/>
                    <CaptionFont font=<%= _captionFont.ToText %>/>
                    <HeaderFont font=<%= _headerFont.ToText %>/>
                    <GridFont font=<%= _gridFont.ToText %>/>
                    <Skin mode=<%= _Current_Skin_Mode %> skinfile=<%= _Current_Skin_File %>/>
                </UserInterface>
            </Settings>
        ' Saves under the fixed key the constructor reads, then saves the "GLO" values too.
        ' Save_RF_Settings logs its own errors, but a failure in SaveToRepository reaches the
        ' caller.
        settings.SaveToRepository("StartUpSettings.LanletecConfig", xme.ToString, True)
        Save_RF_Settings()
    End Sub

    ''' <summary>
    ''' The new value is forwarded to Database only when it differs from the stored one. Because the
    ''' field starts at 0, a missing or zero timeout at load leaves Database.SqlTimeOut untouched,
    ''' while a stored 60 sets both.
    ''' </summary>
    Public Shared Property SqlTimeOut() As Integer
        Get
            Return _sqlTimeOut
        End Get
        Set(ByVal value As Integer)
            If Not _sqlTimeOut = value Then
                _sqlTimeOut = value
                Database.SqlTimeOut = value
            End If
        End Set
    End Property
    Public Shared Property Convert_VNI_To_Unicode() As Boolean
        Get
            Return _Convert_VNI_To_Unicode
        End Get
        Set(ByVal value As Boolean)
            ' The comparison guards only the assignment. The forward on the next line runs on
            ' every set, so assigning the same value still re-pushes it to StrUtilities.
            If Not _Convert_VNI_To_Unicode.Equals(value) Then _Convert_VNI_To_Unicode = value
            StrUtilities.ConvertVNI2Unicode = _Convert_VNI_To_Unicode
        End Set
    End Property
    Public Shared Property Using_Unicode() As Boolean
        Get
            Return _Using_Unicode
        End Get
        Set(ByVal value As Boolean)
            ' Same pattern: spcExtensions.UsingUnicode is refreshed on every set, changed or not.
            If Not _Using_Unicode.Equals(value) Then _Using_Unicode = value
            spcExtensions.UsingUnicode = _Using_Unicode
        End Set
    End Property
    Public Shared Property LockRefRec() As Boolean
        Get
            Return _LockRefRec
        End Get
        Set(ByVal value As Boolean)
            ' spcExtensions.LockRefRec is likewise refreshed on every set.
            If Not _LockRefRec.Equals(value) Then _LockRefRec = value
            spcExtensions.LockRefRec = _LockRefRec
        End Set
    End Property
    Public Shared Property InfoListSize() As Integer
        Get
            Return _InfoListSize
        End Get
        Set(ByVal value As Integer)
            ' spcExtensions.InfoListSize is likewise refreshed on every set.
            If Not _InfoListSize.Equals(value) Then _InfoListSize = value
            spcExtensions.InfoListSize = _InfoListSize
        End Set
    End Property
    Public Shared Property Always_Check_New_Template() As Boolean
        Get
            Return _Always_Check_New_Template
        End Get
        Set(ByVal value As Boolean)
            ' Nothing is forwarded here, so consumers must read the property itself.
            If Not _Always_Check_New_Template.Equals(value) Then _Always_Check_New_Template = value
        End Set
    End Property
    Public Shared Property PopupStatus() As Boolean
        Get
            Return _PopupStatus
        End Get
        Set(ByVal value As Boolean)
            If Not _PopupStatus.Equals(value) Then _PopupStatus = value
        End Set
    End Property
    Public Shared Property EnableDocLinkTracker() As Boolean
        Get
            Return _EnableDocLinkTracker
        End Get
        Set(ByVal value As Boolean)
            If Not _EnableDocLinkTracker.Equals(value) Then _EnableDocLinkTracker = value
            ' Published on every set into the Csla local context under "EnableDocLinkTracker",
            ' where other code can read it without referencing this class.
            Csla.ApplicationContext.LocalContext.Item("EnableDocLinkTracker") = _EnableDocLinkTracker
        End Set
    End Property
    Public Shared Property Convert_Formula_To_Value() As Boolean
        Get
            Return _Convert_Formula_To_Value
        End Get
        Set(ByVal value As Boolean)
            If Not _Convert_Formula_To_Value.Equals(value) Then _Convert_Formula_To_Value = value
        End Set
    End Property
    Public Shared Property XLSX() As Boolean
        Get
            Return _XLSX
        End Get
        Set(ByVal value As Boolean)
            ' FlexcelRepository._XLSX mirrors this flag and is rewritten on every set.
            If Not _XLSX.Equals(value) Then _XLSX = value
            FlexcelRepository._XLSX = _XLSX
        End Set
    End Property
    Public Shared Property Null2EmptyText() As Boolean
        Get
            Return _Null2EmptyText
        End Get
        Set(ByVal value As Boolean)
            If Not _Null2EmptyText.Equals(value) Then _Null2EmptyText = value
        End Set
    End Property
    Public Shared Property Help_File_Name() As String
        Get
            Return _Help_File_Name
        End Get
        Set(ByVal value As String)
            ' Nz with an empty-string fallback runs before the comparison, so the value checked
            ' and stored is the Nz result. The Equals call on the next line is made on the field
            ' itself.
            value = StrUtilities.Nz(value, String.Empty)
            If Not _Help_File_Name.Equals(value) Then _Help_File_Name = value
            ' Mirrored into the Csla local context as "HelpFile" on every set.
            Csla.ApplicationContext.LocalContext.Item("HelpFile") = _Help_File_Name
        End Set
    End Property
    Public Shared Property HTMViewer() As String
        Get
            Return _htmViewer
        End Get
        Set(ByVal value As String)
            value = StrUtilities.Nz(value, String.Empty)
            If Not _htmViewer.Equals(value) Then _htmViewer = value
        End Set
    End Property
    Public Shared Property TextBox() As Font
        Get
            Return _textBox
        End Get
        Set(ByVal value As Font)
            ' Returns early only when a font is already stored and equals the new one. While the
            ' field is Nothing, any value, Nothing included, is assigned and published to the
            ' local context.
            If Not _textBox Is Nothing AndAlso _textBox.Equals(value) Then Exit Property
            _textBox = value
            Csla.ApplicationContext.LocalContext.Item("TextBoxFont") = _textBox
        End Set
    End Property
    Public Shared Property StatusText() As Font
        Get
            Return _statusText
        End Get
        Set(ByVal value As Font)
            ' Same early-exit rule as TextBox, without the local-context publish; the other font
            ' setters below follow it too.
            If Not _statusText Is Nothing AndAlso _statusText.Equals(value) Then Exit Property
            _statusText = value
        End Set
    End Property
    Public Shared Property FunctionTree() As Font
        Get
            Return _functionTree
        End Get
        Set(ByVal value As Font)
            If Not _functionTree Is Nothing AndAlso _functionTree.Equals(value) Then Exit Property
            _functionTree = value
        End Set
    End Property
    Public Shared Property CaptionFont() As Font
        Get
            Return _captionFont
        End Get
        Set(ByVal value As Font)
            If Not _captionFont Is Nothing AndAlso _captionFont.Equals(value) Then Exit Property
            _captionFont = value
        End Set
    End Property
    Public Shared Property HeaderFont() As Font
        Get
            Return _headerFont
        End Get
        Set(ByVal value As Font)
            If Not _headerFont Is Nothing AndAlso _headerFont.Equals(value) Then Exit Property
            _headerFont = value
        End Set
    End Property
    Public Shared Property GridFont() As Font
        Get
            Return _gridFont
        End Get
        Set(ByVal value As Font)
            If Not _gridFont Is Nothing AndAlso _gridFont.Equals(value) Then Exit Property
            _gridFont = value
        End Set
    End Property
    ''' <summary>
    ''' Runs once, before the first use of any shared member. The setters at the top run before the
    ''' file is read, so their forwards (for example FlexcelRepository._XLSX = False) happen even if
    ''' loading fails. Always_Check_New_Template becomes True here despite its False initializer.
    ''' </summary>
    Shared Sub New()
        Try
            XLSX = False
            Null2EmptyText = False
            PopupStatus = True
            Always_Check_New_Template = True
            Convert_Formula_To_Value = True
            Dim settings As New FileRepository
            Dim xmlString As String = settings.LoadFromRepository("StartUpSettings.LanletecConfig", True)
            ' XElement.Parse throws on text that is not well-formed XML, which sends control to
            ' the Catch block.
            Dim config As XElement = XElement.Parse(xmlString)

            ' Descendants searches the whole tree, and the attribute or Value of the resulting
            ' collection comes from its first element, or Nothing when none matches; DNz then
            ' supplies the fallback.
            _authentication = StrUtilities.DNz(config.Descendants("Authentication").@<default>, String.Empty)
            _OLDAP_Path = StrUtilities.DNz(config.Descendants("OpenLDAP").Value, _OLDAP_Path)
            _OLDAP_Domain = StrUtilities.DNz(config.Descendants("OpenLDAP").@domain, String.Empty)
            _LDAP_Path = StrUtilities.DNz(config.Descendants("LDAP").Value, _LDAP_Path)
            _LDAP_Domain = StrUtilities.DNz(config.Descendants("LDAP").@domain, _LDAP_Domain)
            ' These four use Elements, so only direct children of the root count, unlike the
            ' Descendants lookups elsewhere. The text is converted implicitly to Boolean.
            _isolatedStorageMode = config.Elements("IsolatedStorageMode").Value
            _Check_Integrity_On_Start = config.Elements("Check_Integrity_On_Start").Value
            _Set_Highest_Post_Number_On_Start = config.Elements("Set_Highest_Post_Number_On_Start").Value
            _SQLDebugMode = config.Elements("SQLDebugMode").Value
            ' Assigned through the property so Database picks up a non-zero timeout; a missing
            ' element gives 0.
            SqlTimeOut = StrUtilities.Nz(config.Descendants("SQLTimeOut").Value, 0)
            _LanletecXLDefaultDTB = StrUtilities.DNz(config.Elements("LanletecXLDefaultDTB").Value, String.Empty)
            'LanletecXL
            _Variable_Seperator = StrUtilities.DNz(config.Descendants("Variable_Seperator").Value, ",")
            'Behaviors
            Always_Check_New_Template = StrUtilities.DNz(config.Descendants("Always_Check_New_Template").Value, True)
            PopupStatus = StrUtilities.DNz(config.Descendants("PopupStatus").Value, True)
            ' A missing RefreshLevel gives 1000, converted by ToInteger.
            _refreshLevel = StrUtilities.DNz(config.Descendants("RefreshLevel").Value, 1000).ToInteger
            EnableDocLinkTracker = StrUtilities.DNz(config.Descendants("EnableDocLinkTracker").Value, False)
            Convert_Formula_To_Value = StrUtilities.DNz(config.Descendants("Convert_Formula_To_Value").Value, True)
            XLSX = StrUtilities.DNz(config.Descendants("XLSX").Value, False)
            Null2EmptyText = StrUtilities.DNz(config.Descendants("Null2EmptyText").Value, False)
            _ShowWarning = StrUtilities.DNz(config.Descendants("ShowWarning").Value, True)
            'Userinterface
            _DefaultLanguage = StrUtilities.DNz(config.Descendants("Language").Value, "en")
            _ActionBarMode = StrUtilities.DNz(config.Descendants("ActionBar").@mode, String.Empty)
            _ActionBarSize = StrUtilities.DNz(config.Descendants("ActionBar").@size, String.Empty)
            ' Falls back to "velvatixHelp" and goes through the setter, so "HelpFile" in the local
            ' context gets the loaded name.
            Help_File_Name = StrUtilities.DNz(config.Descendants("Help").@helpfile, "velvatixHelp")
            ' Width and height fall back to 0 but are held in string fields.
            _Help_Size_Width = StrUtilities.DNz(config.Descendants("Help").@width, 0)
            _Help_Size_Height = StrUtilities.DNz(config.Descendants("Help").@height, 0)
            _Current_Skin_File = StrUtilities.DNz(config.Descendants("Skin").@skinfile, String.Empty)
            _Current_Skin_Mode = StrUtilities.DNz(config.Descendants("Skin").@mode, String.Empty)
            ' Each font attribute string is turned into a Font by ToFont and passed through the
            ' setter; only TextBox also reaches the local context.
            TextBox = StrUtilities.DNz(config.Descendants("TextBox").@font, String.Empty).ToFont()
            StatusText = StrUtilities.DNz(config.Descendants("StatusText").@font, String.Empty).ToFont()
            FunctionTree = StrUtilities.DNz(config.Descendants("FunctionTree").@font, String.Empty).ToFont()
            CaptionFont = StrUtilities.DNz(config.Descendants("CaptionFont").@font, String.Empty).ToFont()
            HeaderFont = StrUtilities.DNz(config.Descendants("HeaderFont").@font, String.Empty).ToFont()
            GridFont = StrUtilities.DNz(config.Descendants("GridFont").@font, String.Empty).ToFont()
            HTMViewer = StrUtilities.DNz(config.Descendants("HtmViewer").Value, String.Empty)
            _textDelimiter = StrUtilities.DNz(config.Descendants("TextDelimiter").Value, ",")
            ' Descendants() yields every element nested under eBankingRules. The empty placeholder
            ' rule that StoreSettings always writes is skipped by the empty-regex test. For a
            ' repeated pattern only the first is kept: two rules with regex ";" replacing with ""
            ' and "," keep "".
            For Each ele As XElement In config.Descendants("eBankingRules").Descendants()
                Dim _rg As String = StrUtilities.DNz(ele.@regex, String.Empty)
                Dim _rp As String = StrUtilities.DNz(ele.@replace, String.Empty)
                If Not String.IsNullOrEmpty(_rg) AndAlso Not _eBankingRules.ContainsKey(_rg) Then _eBankingRules.Add(_rg, _rp)
            Next
            ' Makes the three flags one-shot. Their values are copied and cleared, and the file is
            ' rewritten, so the next start runs with them off. They are then restored so this run
            ' still honours them. Example: a stored Check_Integrity_On_Start of true is saved back
            ' as false while the field stays true.
            Dim checkIntegrity As Boolean = _Check_Integrity_On_Start
            Dim setHighest As Boolean = _Set_Highest_Post_Number_On_Start
            Dim sqlDebug As Boolean = _SQLDebugMode
            If _Check_Integrity_On_Start OrElse _Set_Highest_Post_Number_On_Start OrElse _SQLDebugMode Then
                _Check_Integrity_On_Start = False
                _Set_Highest_Post_Number_On_Start = False
                _SQLDebugMode = False
                ' StoreSettings here also calls Save_RF_Settings.
                StoreSettings()
            End If
            _Check_Integrity_On_Start = checkIntegrity
            _Set_Highest_Post_Number_On_Start = setHighest
            _SQLDebugMode = sqlDebug
        Catch ex As Exception
            ' Any load failure is logged, and the file is rewritten from whatever is in memory, so
            ' a missing or broken document gets replaced. Fields assigned before the failing line
            ' keep their loaded values; the rest keep their defaults.
            TextLogger.Log(ex)
            Try
                StoreSettings()
            Catch ex2 As Exception
                ' A second failure is only logged, so the static constructor finishes without
                ' throwing from here.
                TextLogger.Log(ex2)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Not called within this class. It reads five values from the "GLO" repository, and the four
    ''' properties among them go through their setters so their forwards run. Missing values become
    ''' False, False, False, 0 and True. An exception is logged and leaves values not yet read
    ''' unchanged.
    ''' </summary>
    Public Shared Sub Load_RF_Settings()
        Try
            Dim User As New RFMSCRepository("GLO")
            Convert_VNI_To_Unicode = StrUtilities.Nz(User.LoadFromRepository("ConvertVni2Unicode", False), "False")
            Using_Unicode = StrUtilities.Nz(User.LoadFromRepository("UsingUnicode", False), "False")
            LockRefRec = StrUtilities.Nz(User.LoadFromRepository("LockRefRec", False), "False")
            ' Nz falls back to 0, and ToInteger converts the stored text.
            InfoListSize = StrUtilities.Nz(User.LoadFromRepository("InfoListSize", False), 0).ToInteger
            ' A plain field, so nothing is forwarded. It defaults to True here, unlike the False
            ' of the other flags.
            StoreSpreadAsExcel = StrUtilities.Nz(User.LoadFromRepository("StoreSpreadAsExcel", False), "True")
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the same five keys Load_RF_Settings reads, as ToString text, so Booleans are stored
    ''' as "True" or "False" and read back through implicit conversion.
    ''' </summary>
    Public Shared Sub Save_RF_Settings()
        Try
            ' Skips saving when no current BE code is set or when it is "***", so StoreSettings
            ' can run before a BE is chosen without touching the "GLO" store.
            If Not String.IsNullOrEmpty(Context.velvatixContext.CurrentBECode) AndAlso Not Context.velvatixContext.CurrentBECode = "***" Then
                Dim User As New RFMSCRepository("GLO")
                User.SaveToRepository("ConvertVni2Unicode", Convert_VNI_To_Unicode.ToString, False)
                User.SaveToRepository("UsingUnicode", Using_Unicode.ToString, False)
                User.SaveToRepository("LockRefRec", LockRefRec.ToString, False)
                User.SaveToRepository("InfoListSize", InfoListSize.ToString, False)
                User.SaveToRepository("StoreSpreadAsExcel", StoreSpreadAsExcel.ToString, False)
            End If
        Catch ex As Exception
            TextLogger.Log(ex)
        End Try
    End Sub
End Class
