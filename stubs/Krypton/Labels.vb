' Stand-in for the Krypton Toolkit: labels built on the Windows Forms Label and LinkLabel.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>Turns a LabelStyle into the font that shows it.</summary>
    Friend Module LabelFonts
        Friend Sub Apply(c As Control, style As LabelStyle)
            Dim baseFont = Control.DefaultFont
            Select Case style
                Case LabelStyle.BoldControl, LabelStyle.BoldPanel
                    c.Font = New Font(baseFont, FontStyle.Bold)
                Case LabelStyle.ItalicControl, LabelStyle.ItalicPanel
                    c.Font = New Font(baseFont, FontStyle.Italic)
                Case LabelStyle.TitleControl, LabelStyle.TitlePanel
                    c.Font = New Font(baseFont.FontFamily, baseFont.Size * 1.5F, FontStyle.Bold)
                Case Else
                    ' Setting Font to Nothing makes the control take its parent's font again, so
                    ' normal styles follow the form here rather than a palette font as in the
                    ' toolkit.
                    c.Font = Nothing
            End Select
        End Sub
    End Module

    Public Class KryptonLabel
        Inherits Label

        Private _labelStyle As LabelStyle = LabelStyle.NormalControl

        Public Sub New()
            Values = New ContentValues(Me)
            AutoSize = True
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Values As ContentValues

        Public Property LabelStyle As LabelStyle
            Get
                Return _labelStyle
            End Get
            Set(value As LabelStyle)
                _labelStyle = value
                LabelFonts.Apply(Me, value)
            End Set
        End Property
    End Class

    ''' <summary>A label that wraps its text within its width.</summary>
    Public Class KryptonWrapLabel
        Inherits KryptonLabel

        Public Sub New()
            AutoSize = False
        End Sub
    End Class

    Public Class KryptonLinkLabel
        Inherits LinkLabel

        Public Sub New()
            Values = New ContentValues(Me)
            AutoSize = True
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Values As ContentValues
    End Class

End Namespace
