' Stands in for the VB6 runtime enums (VBRUN, MSFlexGrid, MSMask and control constants) the migrated forms use.
Namespace VBLibrary
    ''' <summary>
    ''' Holds VB6 and MSFlexGrid constants with VB6's numbers, with several spellings sharing one
    ''' value so migrated code using any of them compiles.
    ''' </summary>
    Public Enum VB6BackStyleConstants
        Transparent = 0
        vb6Transparent = 0
        vbTransparent = 0
        ccTransparent = 0
        Opaque = 1
    End Enum

    Public Enum VB6BorderStyleConstants
        None = 0
        FixedSingle = 1
        vbFixedSingle = 1
        vb6FixedSingle = 1
        ccFixedSingle = 1
        vbBSSolid = 1
        vbSolid = 1
        vbBSSingle = 1
        vb6Fixed = 1
        Fixed3D = 2
    End Enum

    Public Enum VB6AppearanceConstants
        vbFlat = 0
        vb3D = 1
    End Enum

    Namespace VBRUN
        Public Enum MousePointerConstants
            vbDefault = 0
            vbArrow = 1
            vbHourglass = 11
        End Enum
        Public Enum CheckBoxConstants
            vbUnchecked = 0
            vbChecked = 1
            vbGrayed = 2
        End Enum
        Public Enum FormBorderStyleConstants
            vbBSNone = 0
            FixedSingle = 1
            vbFixedSingle = 1
            vbSizable = 2
            vbFixedDialog = 3
        End Enum
        Public Enum AlignConstants
            vbAlignNone = 0
            vbAlignTop = 1
            vbAlignBottom = 2
        End Enum
        Public Enum ScrollBarConstants
            vbSBNone = 0
            vbHorizontal = 1
            vbVertical = 2
            vbBoth = 3
        End Enum
        Public Enum ComboBoxConstants
            vbComboDropdown = 0
            vbComboSimple = 1
            vbComboDropdownList = 2
        End Enum
        Public Enum ScaleModeConstants
            vbTwips = 1
            vbPixels = 3
        End Enum
    End Namespace

    Namespace MSFlexGridLib
        Public Enum AlignmentSettings
            flexAlignLeftTop = 0
            flexAlignLeftCenter = 1
            flexAlignLeftBottom = 2
            flexAlignCenterTop = 3
            flexAlignCenterCenter = 4
            flexAlignCenterBottom = 5
            flexAlignRightTop = 6
            flexAlignRightCenter = 7
            flexAlignRightBottom = 8
            flexAlignGeneral = 9
        End Enum
        ''' <summary>
        ''' These MSFlexGrid settings hold only two values each, while the library also has inset
        ''' and raised grid lines, a heavy focus rectangle, highlighting with focus, selection by
        ''' column and row resizing.
        ''' </summary>
        Public Enum GridLineSettings
            flexGridNone = 0
            flexGridFlat = 1
        End Enum
        Public Enum AppearanceSettings
            flexFlat = 0
            flex3D = 1
        End Enum
        Public Enum BorderStyleSettings
            flexBorderNone = 0
            flexBorderSingle = 1
        End Enum
        Public Enum FocusRectSettings
            flexFocusNone = 0
            flexFocusLight = 1
        End Enum
        Public Enum HighLightSettings
            flexHighlightNever = 0
            flexHighlightAlways = 1
        End Enum
        Public Enum SelectionModeSettings
            flexSelectionFree = 0
            flexSelectionByRow = 1
        End Enum
        Public Enum AllowUserResizeSettings
            flexResizeNone = 0
            flexResizeColumns = 1
        End Enum
        Public Enum ScrollBarsSettings
            flexScrollNone = 0
            flexScrollHorizontal = 1
            flexScrollVertical = 2
            flexScrollBoth = 3
        End Enum
    End Namespace

    Namespace MSMask
        Public Enum ClipModeConstants
            mskIncludeLiterals = 0
            mskExcludeLiterals = 1
            ExcludeLiterals = 1
        End Enum
    End Namespace
End Namespace
