' Stand-in for the Krypton Toolkit: buttons, radio buttons and check boxes built on their
' Windows Forms counterparts, and a colour button that picks its colour with a ColorDialog.

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonButton
        Inherits Button
        Implements IPaletteTarget

        Public Sub New()
            Values = New ContentValues(Me)
            StateCommon = New ButtonStateCommon(Me)
            TextImageRelation = TextImageRelation.ImageBeforeText
            UseVisualStyleBackColor = False
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Values As ContentValues

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As ButtonStateCommon

        ''' <summary>
        ''' Only the back colour follows the palette here, whereas the toolkit's button paints its
        ''' own border, gradient and text colours from the palette.
        ''' </summary>
        Friend Sub ApplyPalette(p As Palette) Implements IPaletteTarget.ApplyPalette
            BackColor = p.ButtonBack
        End Sub
    End Class

    Public Class ColorEventArgs
        Inherits EventArgs

        Public Sub New(color As Color)
            Me.Color = color
        End Sub

        Public ReadOnly Property Color As Color
    End Class

    ''' <summary>A button that shows its colour as a strip along its foot and lets the user pick another.</summary>
    Public Class KryptonColorButton
        Inherits KryptonButton

        Private _selectedColor As Color = Color.Red
        Private _buttonStyle As ButtonStyle = ButtonStyle.Standalone

        Public Event SelectedColorChanged As EventHandler(Of ColorEventArgs)

        ''' <summary>Kept for the designers; there is no drop-down part to split off.</summary>
        Public Property Splitter As Boolean = True

        Public Property SelectedColor As Color
            Get
                Return _selectedColor
            End Get
            Set(value As Color)
                If value = _selectedColor Then Return
                _selectedColor = value
                Invalidate()
                RaiseEvent SelectedColorChanged(Me, New ColorEventArgs(value))
            End Set
        End Property

        Public Property ButtonStyle As ButtonStyle
            Get
                Return _buttonStyle
            End Get
            Set(value As ButtonStyle)
                _buttonStyle = value
                FlatStyle = If(value = ButtonStyle.BreadCrumb, FlatStyle.Flat, FlatStyle.Standard)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            ' Here a click opens the Windows ColorDialog straight away; the toolkit's colour
            ' button instead drops a menu of colour swatches, with the full colour dialog behind a
            ' More Colors item.
            Using dlg As New ColorDialog()
                dlg.Color = _selectedColor
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then
                    If dlg.Color = _selectedColor Then
                        ' Picking the same colour again still counts as a choice.
                        RaiseEvent SelectedColorChanged(Me, New ColorEventArgs(_selectedColor))
                    Else
                        SelectedColor = dlg.Color
                    End If
                End If
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Using b As New SolidBrush(_selectedColor)
                e.Graphics.FillRectangle(b, 4, Height - 8, Math.Max(0, Width - 8), 4)
            End Using
        End Sub
    End Class

    Public Class KryptonRadioButton
        Inherits RadioButton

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

    Public Class KryptonCheckBox
        Inherits CheckBox

        Public Sub New()
            Values = New ContentValues(Me)
            AutoSize = True
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property Values As ContentValues
    End Class

End Namespace
