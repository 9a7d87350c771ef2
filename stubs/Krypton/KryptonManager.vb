' Stand-in for the Krypton Toolkit: KryptonManager holds the global palette and re-colours the
' open Krypton forms when it changes; KryptonMessageBox hands on to the Windows Forms MessageBox.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonManager
        Inherits Component

        Private Shared _global As Palette = Nothing

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>The palette of every Krypton form; setting it re-colours the open ones.</summary>
        Public Shared Property GlobalPalette As Palette
            Get
                If _global Is Nothing Then _global = PaletteOffice2007Blue
                Return _global
            End Get
            Set(value As Palette)
                _global = value
                Dim forms As New List(Of Form)
                For Each f As Form In Application.OpenForms
                    forms.Add(f)
                Next
                For Each f In forms
                    ' Only controls on open KryptonForm windows are re-coloured here. In the
                    ' toolkit, every Krypton control follows a change of global palette, whatever
                    ' form holds it.
                    If TypeOf f Is KryptonForm Then Apply(f)
                Next
            End Set
        End Property

        ''' <summary>Colours the control and every palette-aware control inside it.</summary>
        Friend Shared Sub Apply(root As Control)
            Dim target = TryCast(root, IPaletteTarget)
            If target IsNot Nothing Then target.ApplyPalette(GlobalPalette)
            For Each child As Control In root.Controls
                Apply(child)
            Next
        End Sub

        Private Shared Function Rgb(r As Integer, g As Integer, b As Integer) As Color
            Return Color.FromArgb(r, g, b)
        End Function

        Public Shared ReadOnly PaletteOffice2010Blue As New Palette("Office 2010 Blue",
            Rgb(207, 221, 238), Rgb(220, 231, 245), Rgb(199, 216, 237), Rgb(132, 160, 195), Color.White, Rgb(132, 160, 195), Rgb(235, 242, 251))
        Public Shared ReadOnly PaletteOffice2010Silver As New Palette("Office 2010 Silver",
            Rgb(233, 237, 241), Rgb(244, 246, 248), Rgb(225, 229, 234), Rgb(165, 172, 181), Color.White, Rgb(165, 172, 181), Rgb(250, 250, 250))
        Public Shared ReadOnly PaletteOffice2010Black As New Palette("Office 2010 Black",
            Rgb(70, 70, 70), Rgb(215, 215, 215), Rgb(195, 195, 195), Rgb(55, 55, 55), Color.White, Rgb(40, 40, 40), Rgb(228, 228, 228))
        Public Shared ReadOnly PaletteOffice2007Blue As New Palette("Office 2007 Blue",
            Rgb(191, 219, 255), Rgb(227, 239, 255), Rgb(208, 227, 252), Rgb(101, 147, 207), Color.White, Rgb(101, 147, 207), Rgb(221, 236, 254))
        Public Shared ReadOnly PaletteOffice2007Silver As New Palette("Office 2007 Silver",
            Rgb(208, 212, 221), Rgb(243, 245, 248), Rgb(230, 233, 238), Rgb(150, 156, 166), Color.White, Rgb(150, 156, 166), Rgb(239, 241, 244))
        Public Shared ReadOnly PaletteOffice2007Black As New Palette("Office 2007 Black",
            Rgb(83, 83, 83), Rgb(232, 232, 232), Rgb(212, 212, 212), Rgb(76, 83, 92), Color.White, Rgb(47, 47, 47), Rgb(220, 220, 220))
        Public Shared ReadOnly PaletteProfessionalOffice2003 As New Palette("Professional Office 2003",
            Rgb(195, 218, 249), Rgb(221, 236, 254), Rgb(178, 206, 247), Rgb(89, 135, 214), Color.White, Rgb(0, 45, 150), Rgb(233, 241, 255))
        Public Shared ReadOnly PaletteSparkleBlue As New Palette("Sparkle Blue",
            Rgb(43, 58, 84), Rgb(210, 222, 239), Rgb(186, 205, 232), Rgb(29, 52, 93), Color.White, Rgb(20, 35, 70), Rgb(196, 215, 242))
        Public Shared ReadOnly PaletteSparkleOrange As New Palette("Sparkle Orange",
            Rgb(69, 69, 69), Rgb(250, 235, 213), Rgb(245, 223, 192), Rgb(245, 129, 0), Color.White, Rgb(178, 86, 0), Rgb(255, 214, 160))
        Public Shared ReadOnly PaletteSparklePurple As New Palette("Sparkle Purple",
            Rgb(60, 52, 85), Rgb(235, 229, 247), Rgb(222, 214, 240), Rgb(112, 75, 170), Color.White, Rgb(70, 45, 120), Rgb(215, 200, 240))
        Public Shared ReadOnly PaletteProfessionalSystem As New Palette("Professional System",
            SystemColors.Control, SystemColors.Control, SystemColors.ControlLight, SystemColors.ActiveCaption,
            SystemColors.ActiveCaptionText, SystemColors.ControlDark, SystemColors.Control)
    End Class

    Public NotInheritable Class KryptonMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            ' Shows the plain Windows message box, whereas the toolkit draws its own box in the
            ' global palette's colours.
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

End Namespace
