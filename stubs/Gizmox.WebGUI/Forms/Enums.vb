' Stand-in for Visual WebGUI (Gizmox.WebGUI): the enumerations of Gizmox.WebGUI.Forms.
' Own copies with the Windows Forms values, so that a value converts to and from its
' System.Windows.Forms twin by number, plus the members that only Visual WebGUI has.

Namespace Gizmox.WebGUI.Forms

    Public Enum DialogResult
        [None] = 0
        OK = 1
        Cancel = 2
        Abort = 3
        Retry = 4
        Ignore = 5
        Yes = 6
        No = 7
    End Enum

    Public Enum AutoValidate
        Inherit = -1
        Disable = 0
        EnablePreventFocusChange = 1
        EnableAllowFocusChange = 2
        ' Visual WebGUI: focus change blocked as with EnablePreventFocusChange.
        EnablePreventFocusChangeDelay = 3
    End Enum

    Public Enum DockStyle
        [None] = 0
        Top = 1
        Bottom = 2
        Left = 3
        Right = 4
        Fill = 5
    End Enum

    Public Enum DataSourceUpdateMode
        OnValidation = 0
        OnPropertyChanged = 1
        Never = 2
    End Enum

    Public Enum BorderStyle
        [None] = 0
        FixedSingle = 1
        Fixed3D = 2
        ' Visual WebGUI's own border styles; drawn as a single line.
        Dotted = 3
        Dashed = 4
        Solid = 5
        [Double] = 6
        Groove = 7
        Inset = 8
        Outset = 9
        Ridge = 10
        Flat = 11
        [Single] = 12
        Sizable = 13
    End Enum

    Public Enum CharacterCasing
        Normal = 0
        Upper = 1
        Lower = 2
    End Enum

    Public Enum CheckState
        Unchecked = 0
        Checked = 1
        Indeterminate = 2
    End Enum

    Public Enum HorizontalAlignment
        Left = 0
        Right = 1
        Center = 2
    End Enum

    Public Enum TabAlignment
        Top = 0
        Bottom = 1
        Left = 2
        Right = 3
    End Enum

    Public Enum FlatStyle
        Flat = 0
        Popup = 1
        Standard = 2
        System = 3
    End Enum

    <Flags()>
    Public Enum AnchorStyles
        [None] = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum

    <Flags()>
    Public Enum Keys
        [None] = 0
        LButton = 1
        RButton = 2
        Cancel = 3
        MButton = 4
        XButton1 = 5
        XButton2 = 6
        Back = 8
        Tab = 9
        LineFeed = &HA
        Clear = &HC
        [Return] = &HD
        Enter = &HD
        ShiftKey = &H10
        ControlKey = &H11
        Menu = &H12
        Pause = &H13
        CapsLock = &H14
        Capital = &H14
        KanaMode = &H15
        HanguelMode = &H15
        HangulMode = &H15
        JunjaMode = &H17
        FinalMode = &H18
        KanjiMode = &H19
        HanjaMode = &H19
        Escape = &H1B
        IMEConvert = &H1C
        IMENonconvert = &H1D
        IMEAceept = &H1E
        IMEModeChange = &H1F
        Space = &H20
        PageUp = &H21
        Prior = &H21
        PageDown = &H22
        [Next] = &H22
        [End] = &H23
        Home = &H24
        Left = &H25
        Up = &H26
        Right = &H27
        Down = &H28
        [Select] = &H29
        Print = &H2A
        Execute = &H2B
        PrintScreen = &H2C
        Snapshot = &H2C
        Insert = &H2D
        Delete = &H2E
        Help = &H2F
        D0 = &H30
        D1 = &H31
        D2 = &H32
        D3 = &H33
        D4 = &H34
        D5 = &H35
        D6 = &H36
        D7 = &H37
        D8 = &H38
        D9 = &H39
        A = &H41
        B = &H42
        C = &H43
        D = &H44
        E = &H45
        F = &H46
        G = &H47
        H = &H48
        I = &H49
        J = &H4A
        K = &H4B
        L = &H4C
        M = &H4D
        N = &H4E
        O = &H4F
        P = &H50
        Q = &H51
        R = &H52
        S = &H53
        T = &H54
        U = &H55
        V = &H56
        W = &H57
        X = &H58
        Y = &H59
        Z = &H5A
        LWin = &H5B
        RWin = &H5C
        Apps = &H5D
        NumPad0 = &H60
        NumPad1 = &H61
        NumPad2 = &H62
        NumPad3 = &H63
        NumPad4 = &H64
        NumPad5 = &H65
        NumPad6 = &H66
        NumPad7 = &H67
        NumPad8 = &H68
        NumPad9 = &H69
        Multiply = &H6A
        Add = &H6B
        Separator = &H6C
        Subtract = &H6D
        [Decimal] = &H6E
        Divide = &H6F
        F1 = &H70
        F2 = &H71
        F3 = &H72
        F4 = &H73
        F5 = &H74
        F6 = &H75
        F7 = &H76
        F8 = &H77
        F9 = &H78
        F10 = &H79
        F11 = &H7A
        F12 = &H7B
        F13 = &H7C
        F14 = &H7D
        F15 = &H7E
        F16 = &H7F
        F17 = &H80
        F18 = &H81
        F19 = &H82
        F20 = &H83
        F21 = &H84
        F22 = &H85
        F23 = &H86
        F24 = &H87
        NumLock = &H90
        Scroll = &H91
        LShiftKey = &HA0
        RShiftKey = &HA1
        LControlKey = &HA2
        RControlKey = &HA3
        LMenu = &HA4
        RMenu = &HA5
        BrowserBack = &HA6
        BrowserForward = &HA7
        BrowserRefresh = &HA8
        BrowserStop = &HA9
        BrowserSearch = &HAA
        BrowserFavorites = &HAB
        BrowserHome = &HAC
        VolumeMute = &HAD
        VolumeDown = &HAE
        VolumeUp = &HAF
        MediaNextTrack = &HB0
        MediaPreviousTrack = &HB1
        MediaStop = &HB2
        MediaPlayPause = &HB3
        LaunchMail = &HB4
        SelectMedia = &HB5
        LaunchApplication1 = &HB6
        LaunchApplication2 = &HB7
        OemSemicolon = &HBA
        Oemplus = &HBB
        Oemcomma = &HBC
        OemMinus = &HBD
        OemPeriod = &HBE
        OemQuestion = &HBF
        Oemtilde = &HC0
        OemOpenBrackets = &HDB
        OemPipe = &HDC
        OemCloseBrackets = &HDD
        OemQuotes = &HDE
        Oem8 = &HDF
        OemBackslash = &HE2
        ProcessKey = &HE5
        Attn = &HF6
        Crsel = &HF7
        Exsel = &HF8
        EraseEof = &HF9
        Play = &HFA
        Zoom = &HFB
        NoName = &HFC
        Pa1 = &HFD
        OemClear = &HFE
        KeyCode = &HFFFF
        Shift = &H10000
        Control = &H20000
        Alt = &H40000
        Modifiers = -65536
        IMEAccept = &H1E
        Oem1 = &HBA
        Oem102 = &HE2
        Oem2 = &HBF
        Oem3 = &HC0
        Oem4 = &HDB
        Oem5 = &HDC
        Oem6 = &HDD
        Oem7 = &HDE
        Packet = &HE7
        Sleep = &H5F
    End Enum

    Public Enum FormStartPosition
        Manual = 0
        CenterScreen = 1
        WindowsDefaultLocation = 2
        WindowsDefaultBounds = 3
        CenterParent = 4
    End Enum

    Public Enum FormBorderStyle
        [None] = 0
        FixedSingle = 1
        Fixed3D = 2
        FixedDialog = 3
        Sizable = 4
        FixedToolWindow = 5
        SizableToolWindow = 6
    End Enum

    Public Enum TextImageRelation
        Overlay = 0
        ImageAboveText = 1
        TextAboveImage = 2
        ImageBeforeText = 4
        TextBeforeImage = 8
    End Enum

    Public Enum AutoSizeMode
        GrowAndShrink = 0
        GrowOnly = 1
    End Enum

    Public Enum DataGridViewSelectionMode
        CellSelect = 0
        FullRowSelect = 1
        FullColumnSelect = 2
        RowHeaderSelect = 3
        ColumnHeaderSelect = 4
    End Enum

    Public Enum ErrorBlinkStyle
        BlinkIfDifferentError = 0
        AlwaysBlink = 1
        NeverBlink = 2
    End Enum

    Public Enum DataGridViewColumnHeadersHeightSizeMode
        EnableResizing = 0
        DisableResizing = 1
        AutoSize = 2
    End Enum

    Public Enum ErrorIconAlignment
        TopLeft = 0
        TopRight = 1
        MiddleLeft = 2
        MiddleRight = 3
        BottomLeft = 4
        BottomRight = 5
    End Enum

    Public Enum Orientation
        Horizontal = 0
        Vertical = 1
    End Enum

    Public Enum DataGridViewContentAlignment
        NotSet = 0
        TopLeft = 1
        TopCenter = 2
        TopRight = 4
        MiddleLeft = &H10
        MiddleCenter = &H20
        MiddleRight = &H40
        BottomLeft = &H100
        BottomCenter = &H200
        BottomRight = &H400
    End Enum

    Public Enum ScrollBars
        [None] = 0
        Horizontal = 1
        Vertical = 2
        Both = 3
    End Enum

    Public Enum DataGridViewTriState
        NotSet = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum FixedPanel
        [None] = 0
        Panel1 = 1
        Panel2 = 2
    End Enum

    Public Enum RightToLeft
        No = 0
        Yes = 1
        Inherit = 2
    End Enum

    Public Enum SortOrder
        [None] = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Enum DataGridViewColumnSortMode
        NotSortable = 0
        Automatic = 1
        Programmatic = 2
    End Enum

    Public Enum LeftRightAlignment
        Left = 0
        Right = 1
    End Enum

    Public Enum DataGridViewAutoSizeColumnMode
        NotSet = 0
        [None] = 1
        ColumnHeader = 2
        AllCellsExceptHeader = 4
        AllCells = 6
        DisplayedCellsExceptHeader = 8
        DisplayedCells = &HA
        Fill = &H10
    End Enum

    Public Enum DataGridViewComboBoxDisplayStyle
        ComboBox = 0
        DropDownButton = 1
        [Nothing] = 2
    End Enum

    Public Enum DataGridViewEditMode
        EditOnEnter = 0
        EditOnKeystroke = 1
        EditOnKeystrokeOrF2 = 2
        EditOnF2 = 3
        EditProgrammatically = 4
    End Enum

    Public Enum PictureBoxSizeMode
        Normal = 0
        StretchImage = 1
        AutoSize = 2
        CenterImage = 3
        Zoom = 4
    End Enum

    Public Enum AutoCompleteMode
        [None] = 0
        Suggest = 1
        Append = 2
        SuggestAppend = 3
    End Enum

    Public Enum AutoCompleteSource
        FileSystem = 1
        HistoryList = 2
        RecentlyUsedList = 4
        AllUrl = 6
        AllSystemSources = 7
        FileSystemDirectories = &H20
        CustomSource = &H40
        [None] = &H80
        ListItems = &H100
    End Enum

    Public Enum ColumnHeaderAutoResizeStyle
        [None] = 0
        HeaderSize = 1
        ColumnContent = 2
    End Enum

    Public Enum ColumnHeaderStyle
        [None] = 0
        Nonclickable = 1
        Clickable = 2
    End Enum

    Public Enum FormWindowState
        Normal = 0
        Minimized = 1
        Maximized = 2
    End Enum

    Public Enum ImageLayout
        [None] = 0
        Tile = 1
        Center = 2
        Stretch = 3
        Zoom = 4
    End Enum

    Public Enum SelectionMode
        [None] = 0
        One = 1
        MultiSimple = 2
        MultiExtended = 3
    End Enum

    Public Enum StatusBarPanelAutoSize
        [None] = 1
        Spring = 2
        Contents = 3
    End Enum

    Public Enum AccessibleRole
        [None] = 0
        TitleBar = 1
        MenuBar = 2
        ScrollBar = 3
        Grip = 4
        Sound = 5
        Cursor = 6
        Caret = 7
        Alert = 8
        Window = 9
        Client = &HA
        MenuPopup = &HB
        MenuItem = &HC
        ToolTip = &HD
        Application = &HE
        Document = &HF
        Pane = &H10
        Chart = &H11
        Dialog = &H12
        Border = &H13
        Grouping = &H14
        Separator = &H15
        ToolBar = &H16
        StatusBar = &H17
        Table = &H18
        ColumnHeader = &H19
        RowHeader = &H1A
        Column = &H1B
        Row = &H1C
        Cell = &H1D
        Link = &H1E
        HelpBalloon = &H1F
        Character = &H20
        List = &H21
        ListItem = &H22
        Outline = &H23
        OutlineItem = &H24
        PageTab = &H25
        PropertyPage = &H26
        Indicator = &H27
        Graphic = &H28
        StaticText = &H29
        Text = &H2A
        PushButton = &H2B
        CheckButton = &H2C
        RadioButton = &H2D
        ComboBox = &H2E
        DropList = &H2F
        ProgressBar = &H30
        Dial = &H31
        HotkeyField = &H32
        Slider = &H33
        SpinButton = &H34
        Diagram = &H35
        Animation = &H36
        Equation = &H37
        ButtonDropDown = &H38
        ButtonMenu = &H39
        ButtonDropDownGrid = &H3A
        WhiteSpace = &H3B
        PageTabList = &H3C
        Clock = &H3D
        [Default] = -1
        SplitButton = &H3E
        IpAddress = &H3F
        OutlineButton = &H40
    End Enum

    Public Enum ComboBoxStyle
        Simple = 0
        DropDown = 1
        DropDownList = 2
    End Enum

    Public Enum DataGridViewAutoSizeColumnsMode
        [None] = 1
        ColumnHeader = 2
        AllCellsExceptHeader = 4
        AllCells = 6
        DisplayedCellsExceptHeader = 8
        DisplayedCells = &HA
        Fill = &H10
    End Enum

    Public Enum DateTimePickerFormat
        Custom = 8
        [Long] = 1
        [Short] = 2
        Time = 4
    End Enum

    <Flags()>
    Public Enum DragDropEffects
        [None] = 0
        Copy = 1
        Move = 2
        Link = 4
        Scroll = -2147483648
        All = -2147483645
    End Enum

    Public Enum FlowDirection
        LeftToRight = 0
        TopDown = 1
        RightToLeft = 2
        BottomUp = 3
    End Enum

    Public Enum ToolBarAppearance
        Normal = 0
        Flat = 1
    End Enum

    Public Enum View
        LargeIcon = 0
        Details = 1
        SmallIcon = 2
        List = 3
        Tile = 4
    End Enum

    <Flags()>
    Public Enum MouseButtons
        [None] = 0
        Left = &H100000
        Right = &H200000
        Middle = &H400000
        XButton1 = &H800000
        XButton2 = &H1000000
    End Enum

    Public Enum CloseReason
        [None] = 0
        WindowsShutDown = 1
        MdiFormClosing = 2
        UserClosing = 3
        TaskManagerClosing = 4
        FormOwnerClosing = 5
        ApplicationExitCall = 6
    End Enum

    ''' <summary>The keys whose key events a form or control lets through (Visual WebGUI).</summary>
    <Flags()>
    Public Enum KeyFilter
        [None] = 0
        Enter = &H1
        Up = &H2
        Down = &H4
        LeftArrow = &H8
        RightArrow = &H10
        Escape = &H20
        Tab = &H40
        Delete = &H80
        [Function] = &H100
        Control = &H1000
        Alt = &H2000
        Shift = &H4000
        DefaultTextBox = Enter Or Escape Or Tab
        All = &H7FFFFFFF
    End Enum

    ''' <summary>The keys a form lets through to its KeyDown, added up (Visual WebGUI).</summary>
    <Flags()>
    Public Enum FormKeys
        [None] = 0
        Enter = &H1
        Escape = &H20
        ControlKey = &H1000
        AltKey = &H2000
        ShiftKey = &H4000
        F1 = &H10000
        F2 = &H20000
        F3 = &H40000
        F4 = &H80000
        F5 = &H100000
        F6 = &H200000
        F7 = &H400000
        F8 = &H800000
        F9 = &H1000000
        F10 = &H2000000
        F11 = &H4000000
        F12 = &H8000000
    End Enum

    ''' <summary>How a form is shown (Visual WebGUI).</summary>
    Public Enum FormStyle
        [Default] = 0
        Application = 1
        Window = 2
        MdiChild = 3
        Popup = 4
    End Enum

    ''' <summary>The kind of value a list view column shows (Visual WebGUI).</summary>
    Public Enum ListViewColumnType
        Text = 0
        Number = 1
        [Date] = 2
        Currency = 3
        Image = 4
        Bool = 5
        Control = 6
    End Enum

    ''' <summary>The scroller a panel shows (Visual WebGUI).</summary>
    Public Enum ScrollerType
        [None] = 0
        Normal = 1
        Small = 2
    End Enum

    ''' <summary>A three-state switch for Windows Forms compatible behaviour (Visual WebGUI).</summary>
    Public Enum WinFormsCompatibilityStates
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    ''' <summary>A control's switches for Windows Forms compatible behaviour (Visual WebGUI).</summary>
    Public Class WinFormsCompatibility
        Public Property RecursiveResizeEvent As WinFormsCompatibilityStates
    End Class

End Namespace
