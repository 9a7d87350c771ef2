' Stand-in for the Krypton Toolkit: a Form that takes its colours from KryptonManager.GlobalPalette.

Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonForm
        Inherits Form
        Implements IPaletteTarget

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            ' After the Load handlers, so controls they add are coloured too.
            KryptonManager.Apply(Me)
        End Sub

        Friend Sub ApplyPalette(p As Palette) Implements IPaletteTarget.ApplyPalette
            BackColor = p.FormBack
        End Sub
    End Class

End Namespace
