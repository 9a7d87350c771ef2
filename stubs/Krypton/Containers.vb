' Stand-in for the Krypton Toolkit: panels, groups, header groups and the split container, built on
' Panel and SplitContainer. A group is a bordered frame around its inner Panel, where the
' designers put the child controls.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize, IPaletteTarget

        Private _backStyle As PaletteBackStyle = PaletteBackStyle.PanelClient

        Public Property PanelBackStyle As PaletteBackStyle
            Get
                Return _backStyle
            End Get
            Set(value As PaletteBackStyle)
                _backStyle = value
                ApplyPalette(KryptonManager.GlobalPalette)
            End Set
        End Property

        Friend Sub ApplyPalette(p As Palette) Implements IPaletteTarget.ApplyPalette
            BackColor = p.BackColorFor(_backStyle, p.PanelBack)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonGroup
        Inherits Panel
        Implements ISupportInitialize, IPaletteTarget

        Private _backStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Private _borderStyle As PaletteBorderStyle = PaletteBorderStyle.ControlClient

        Public Sub New()
            Panel = New Panel() With {.Dock = DockStyle.Fill}
            ' The border is only this 1-pixel padding, which shows the outer panel's BackColor
            ' around the inner Panel. The toolkit's group paints its border from the palette,
            ' which may be rounded.
            Padding = New Padding(1)
            Controls.Add(Panel)
        End Sub

        ''' <summary>The inner panel that holds the group's controls.</summary>
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Panel As Panel

        Public Property GroupBackStyle As PaletteBackStyle
            Get
                Return _backStyle
            End Get
            Set(value As PaletteBackStyle)
                _backStyle = value
                ApplyPalette(KryptonManager.GlobalPalette)
            End Set
        End Property

        Public Property GroupBorderStyle As PaletteBorderStyle
            Get
                Return _borderStyle
            End Get
            Set(value As PaletteBorderStyle)
                _borderStyle = value
                ApplyPalette(KryptonManager.GlobalPalette)
            End Set
        End Property

        Friend Sub ApplyPalette(p As Palette) Implements IPaletteTarget.ApplyPalette
            Panel.BackColor = p.BackColorFor(_backStyle, p.AlternateBack)
            BackColor = p.BorderColorFor(_borderStyle, Panel.BackColor)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A bordered group with a header strip (ValuesPrimary) above its inner Panel.</summary>
    Public Class KryptonHeaderGroup
        Inherits Panel
        Implements ISupportInitialize, IPaletteTarget

        Private ReadOnly _header As Label
        Private _backStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Private _headerStyle As HeaderStyle = HeaderStyle.Primary

        Public Sub New()
            Panel = New Panel() With {.Dock = DockStyle.Fill}
            ' The header's height stays fixed at 22 and its font is the bold default font, whereas
            ' the toolkit sizes and styles the header from the palette.
            _header = New Label() With {.Dock = DockStyle.Top, .Height = 22, .AutoSize = False,
                .TextAlign = ContentAlignment.MiddleLeft, .ImageAlign = ContentAlignment.MiddleLeft,
                .Padding = New Padding(4, 0, 0, 0), .Font = New Font(Control.DefaultFont, FontStyle.Bold)}
            ValuesPrimary = New HeaderValues(_header)
            Padding = New Padding(1)
            ' Docking runs from the last control added, so the header takes the top first.
            Controls.Add(Panel)
            Controls.Add(_header)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Panel As Panel

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property ValuesPrimary As HeaderValues

        ''' <summary>Kept for the designers; this stand-in has no secondary header.</summary>
        Public Property HeaderVisibleSecondary As Boolean = True

        Public Property HeaderStylePrimary As HeaderStyle
            Get
                Return _headerStyle
            End Get
            Set(value As HeaderStyle)
                _headerStyle = value
                ApplyPalette(KryptonManager.GlobalPalette)
            End Set
        End Property

        Public Property GroupBackStyle As PaletteBackStyle
            Get
                Return _backStyle
            End Get
            Set(value As PaletteBackStyle)
                _backStyle = value
                ApplyPalette(KryptonManager.GlobalPalette)
            End Set
        End Property

        Friend Sub ApplyPalette(p As Palette) Implements IPaletteTarget.ApplyPalette
            Panel.BackColor = p.BackColorFor(_backStyle, p.AlternateBack)
            BackColor = p.Border
            If _headerStyle = HeaderStyle.Primary Then
                _header.BackColor = p.HeaderBack
                _header.ForeColor = p.HeaderText
            Else
                _header.BackColor = p.PanelBack
                _header.ForeColor = SystemColors.ControlText
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonSplitContainer
        Inherits SplitContainer
        Implements IPaletteTarget

        Friend Sub ApplyPalette(p As Palette) Implements IPaletteTarget.ApplyPalette
            BackColor = p.Border
            Panel1.BackColor = p.PanelBack
            Panel2.BackColor = p.PanelBack
        End Sub
    End Class

End Namespace
