' Stand-in for the Krypton Toolkit: the style enums that the program's designers name.
' Values not named here (the designers also cast plain numbers) fall back to a default look.

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteBackStyle
        FormMain
        PanelClient
        PanelAlternate
        ControlClient
        ControlAlternate
        ControlGroupBox
        ControlRibbon
        HeaderForm
        ButtonLowProfile
        GridBackgroundSheet
    End Enum

    Public Enum PaletteBorderStyle
        PanelClient
        ControlClient
        ControlAlternate
        ControlGroupBox
        ControlRibbon
        HeaderSecondary
        ButtonLowProfile
    End Enum

    Public Enum HeaderStyle
        Primary
        Secondary
    End Enum

    Public Enum LabelStyle
        NormalControl
        NormalPanel
        BoldControl
        BoldPanel
        ItalicControl
        ItalicPanel
        TitleControl
        TitlePanel
    End Enum

    Public Enum ButtonStyle
        Standalone
        BreadCrumb
    End Enum

End Namespace
