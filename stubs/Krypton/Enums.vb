' Stand-in for the Krypton toolkit: the enumerations the PelveDex forms name. PaletteMode and
' PaletteModeManager share their numbers for the same names, as the code converts between them.

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteMode
        [Global] = 0
        ProfessionalSystem = 1
        ProfessionalOffice2003 = 2
        Office2007Blue = 3
        Office2007Silver = 4
        Office2007Black = 5
        Office2010Blue = 6
        Office2010Silver = 7
        Office2010Black = 8
        SparkleBlue = 9
        SparkleOrange = 10
        SparklePurple = 11
        Custom = 12
    End Enum

    Public Enum PaletteModeManager
        ProfessionalSystem = 1
        ProfessionalOffice2003 = 2
        Office2007Blue = 3
        Office2007Silver = 4
        Office2007Black = 5
        Office2010Blue = 6
        Office2010Silver = 7
        Office2010Black = 8
        SparkleBlue = 9
        SparkleOrange = 10
        SparklePurple = 11
        Custom = 12
    End Enum

    ''' <summary>How a background is filled; the code also sets raw numbers (13, 15, 17, 20, 26: gradients).</summary>
    Public Enum PaletteColorStyle
        Inherit = 0
        Solid = 1
        Sigma = 2
        HalfCut = 3
        QuarterPhase = 4
        OneNote = 5
        RoundedTopLight = 6
        Linear = 13
        LinearShadow = 15
        GlassNormalFull = 17
        ExpertSquareHighlight = 20
        Rounded = 26
    End Enum

    ''' <summary>The state of a check button spec: the code compares its numbers (Checked = 1).</summary>
    Public Enum ButtonCheckState
        NotCheckButton = 0
        Checked = 1
        Unchecked = 2
    End Enum

    Public Enum InheritBool
        Inherit = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum PaletteRelativeAlign
        Inherit = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum PaletteDrawBorders
        Inherit = 0
        None = 1
        All = 15
    End Enum

    Public Enum LabelStyle
        NormalControl = 0
        TitleControl = 1
        NormalPanel = 2
        TitlePanel = 3
        BoldControl = 4
        BoldPanel = 5
        ItalicControl = 6
        ItalicPanel = 7
    End Enum

    Public Enum ButtonStyle
        Standalone = 0
        Alternate = 1
        LowProfile = 2
        BreadCrumb = 3
        ButtonSpec = 4
        Cluster = 5
        Gallery = 6
        NavigatorStack = 7
        NavigatorOverflow = 8
        NavigatorMini = 9
        InputControl = 10
        ListItem = 11
        Form = 12
        FormClose = 13
        Command = 14
    End Enum

    Public Enum PaletteButtonStyle
        Inherit = 0
        Standalone = 1
        Alternate = 2
        LowProfile = 3
        ButtonSpec = 4
        Cluster = 5
    End Enum

    Public Enum PaletteButtonSpecStyle
        [Generic] = 0
        Close = 1
        Context = 2
        [Next] = 3
        Previous = 4
        ArrowLeft = 5
        ArrowRight = 6
        ArrowUp = 7
        ArrowDown = 8
        DropDown = 9
    End Enum

    Public Enum PaletteBackStyle
        GridBackgroundList = 0
        PanelClient = 1
        PanelAlternate = 2
        ControlClient = 3
    End Enum

    Public Enum VisualOrientation
        Top = 0
        Bottom = 1
        Left = 2
        Right = 3
    End Enum

    Public Enum TabBorderStyle
        DockEqual = 0
        DockOutsize = 1
        SquareEqualSmall = 2
        RoundedEqualSmall = 3
        OneNote = 4
    End Enum

    Public Enum HeaderStyle
        Primary = 0
        Secondary = 1
        DockActive = 2
        DockInactive = 3
        Form = 4
        Calendar = 5
    End Enum

End Namespace

Namespace ComponentFactory.Krypton.Navigator

    Public Enum ButtonDisplay
        Hide = 0
        ShowDisabled = 1
        ShowEnabled = 2
        Logic = 3
    End Enum

    Public Enum NavigatorMode
        BarTabGroup = 0
        BarTabOnly = 1
        BarRibbonTabGroup = 2
        BarRibbonTabOnly = 3
        BarCheckButtonGroupOutside = 4
        BarCheckButtonGroupInside = 5
        BarCheckButtonGroupOnly = 6
        BarCheckButtonOnly = 7
        HeaderBarCheckButtonGroup = 8
        Panel = 9
        Group = 10
    End Enum

End Namespace

Namespace ComponentFactory.Krypton.Workspace
    ''' <summary>Only imported by the forms; nothing of it is used.</summary>
    Friend Module WorkspaceNamespace
    End Module
End Namespace
