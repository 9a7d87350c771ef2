' Stand-in for the Krypton Toolkit: a palette is a plain colour scheme, not the toolkit's renderer.

Imports System.Drawing
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>One colour scheme; KryptonManager holds the eleven that the program offers.</summary>
    Public Class Palette
        Public ReadOnly Property Name As String
        Public ReadOnly Property FormBack As Color
        Public ReadOnly Property PanelBack As Color
        Public ReadOnly Property AlternateBack As Color
        Public ReadOnly Property HeaderBack As Color
        Public ReadOnly Property HeaderText As Color
        Public ReadOnly Property Border As Color
        Public ReadOnly Property ButtonBack As Color

        Public Sub New(name As String, formBack As Color, panelBack As Color, alternateBack As Color,
                       headerBack As Color, headerText As Color, border As Color, buttonBack As Color)
            Me.Name = name
            Me.FormBack = formBack
            Me.PanelBack = panelBack
            Me.AlternateBack = alternateBack
            Me.HeaderBack = headerBack
            Me.HeaderText = headerText
            Me.Border = border
            Me.ButtonBack = buttonBack
        End Sub

        ''' <summary>The background for a style; a style this stand-in does not name gets fallback.</summary>
        Public Function BackColorFor(style As PaletteBackStyle, fallback As Color) As Color
            Select Case style
                Case PaletteBackStyle.FormMain : Return FormBack
                Case PaletteBackStyle.HeaderForm : Return HeaderBack
                Case PaletteBackStyle.PanelClient, PaletteBackStyle.ControlClient,
                     PaletteBackStyle.GridBackgroundSheet, PaletteBackStyle.ButtonLowProfile
                    Return PanelBack
                Case PaletteBackStyle.PanelAlternate, PaletteBackStyle.ControlAlternate,
                     PaletteBackStyle.ControlGroupBox, PaletteBackStyle.ControlRibbon
                    Return AlternateBack
                Case Else : Return fallback
            End Select
        End Function

        ''' <summary>The border colour for a style; low-profile borders take the given back colour.</summary>
        Public Function BorderColorFor(style As PaletteBorderStyle, back As Color) As Color
            Select Case style
                Case PaletteBorderStyle.ButtonLowProfile : Return back
                Case PaletteBorderStyle.HeaderSecondary : Return HeaderBack
                Case Else : Return Border
            End Select
        End Function

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>A control that takes its colours from the current palette.</summary>
    Friend Interface IPaletteTarget
        Sub ApplyPalette(p As Palette)
    End Interface

End Namespace
