' Stand-in for the Krypton Toolkit: the Values, ValuesPrimary and StateCommon objects through which
' the designers set text, images, padding and colours; each passes the value on to its control.

Imports System.Drawing
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>Values.Text and Values.Image of a button or label.</summary>
    Public Class ContentValues
        Private ReadOnly _owner As Control

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Text As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property

        Public Property Image As Image
            Get
                If TypeOf _owner Is ButtonBase Then Return DirectCast(_owner, ButtonBase).Image
                Return DirectCast(_owner, Label).Image
            End Get
            Set(value As Image)
                If TypeOf _owner Is ButtonBase Then
                    DirectCast(_owner, ButtonBase).Image = value
                Else
                    DirectCast(_owner, Label).Image = value
                End If
            End Set
        End Property
    End Class

    ''' <summary>ValuesPrimary of a header group: the heading and image of its header.</summary>
    Public Class HeaderValues
        Private ReadOnly _header As Label

        Friend Sub New(header As Label)
            _header = header
        End Sub

        Public Property Heading As String
            Get
                Return _header.Text
            End Get
            Set(value As String)
                _header.Text = value
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _header.Image
            End Get
            Set(value As Image)
                _header.Image = value
            End Set
        End Property
    End Class

    ''' <summary>StateCommon of a button: only Content.Padding is used.</summary>
    Public Class ButtonStateCommon
        Public ReadOnly Property Content As ContentState

        Friend Sub New(owner As Control)
            Content = New ContentState(owner)
        End Sub
    End Class

    Public Class ContentState
        Private ReadOnly _owner As Control

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Property Padding As Padding
            Get
                Return _owner.Padding
            End Get
            Set(value As Padding)
                _owner.Padding = value
            End Set
        End Property
    End Class

    ''' <summary>StateCommon of a grid: a background colour (Background.Color1) and a back style.</summary>
    Public Class GridStateCommon
        Private ReadOnly _owner As KryptonDataGridView
        Private _backStyle As PaletteBackStyle = PaletteBackStyle.GridBackgroundSheet

        Public ReadOnly Property Background As BackState

        Friend Sub New(owner As KryptonDataGridView)
            _owner = owner
            Background = New BackState(owner)
        End Sub

        Public Property BackStyle As PaletteBackStyle
            Get
                Return _backStyle
            End Get
            Set(value As PaletteBackStyle)
                _backStyle = value
                _owner.ApplyPalette(KryptonManager.GlobalPalette)
            End Set
        End Property
    End Class

    ''' <summary>An explicit background colour; Color.Empty leaves it to the palette.</summary>
    Public Class BackState
        Private ReadOnly _owner As KryptonDataGridView
        Private _color1 As Color = Color.Empty

        Friend Sub New(owner As KryptonDataGridView)
            _owner = owner
        End Sub

        Public Property Color1 As Color
            Get
                Return _color1
            End Get
            Set(value As Color)
                _color1 = value
                _owner.ApplyPalette(KryptonManager.GlobalPalette)
            End Set
        End Property
    End Class

End Namespace
