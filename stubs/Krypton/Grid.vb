' Stand-in for the Krypton Toolkit: the data grid and its button column, built on DataGridView.

Imports System.ComponentModel
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonDataGridView
        Inherits DataGridView
        Implements IPaletteTarget

        Public Sub New()
            StateCommon = New GridStateCommon(Me)
        End Sub

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property StateCommon As GridStateCommon

        ''' <summary>
        ''' Only the grid's background takes the palette here; the toolkit's grid also draws its
        ''' cells and headers in palette colours.
        ''' </summary>
        Friend Sub ApplyPalette(p As Palette) Implements IPaletteTarget.ApplyPalette
            If StateCommon.Background.Color1.IsEmpty Then
                BackgroundColor = p.BackColorFor(StateCommon.BackStyle, p.PanelBack)
            Else
                BackgroundColor = StateCommon.Background.Color1
            End If
        End Sub
    End Class

    Public Class KryptonDataGridViewButtonColumn
        Inherits DataGridViewButtonColumn

        Public Sub New()
            CellTemplate = New KryptonDataGridViewButtonCell()
        End Sub
    End Class

    ''' <summary>A button cell; the BreadCrumb style draws it flat, in the cell's own back colour.</summary>
    Public Class KryptonDataGridViewButtonCell
        Inherits DataGridViewButtonCell

        Private _buttonStyle As ButtonStyle = ButtonStyle.Standalone

        Public Property ButtonStyle As ButtonStyle
            Get
                Return _buttonStyle
            End Get
            Set(value As ButtonStyle)
                _buttonStyle = value
                FlatStyle = If(value = ButtonStyle.BreadCrumb, FlatStyle.Flat, FlatStyle.Standard)
            End Set
        End Property

        Public Overrides Function Clone() As Object
            Dim c = DirectCast(MyBase.Clone(), KryptonDataGridViewButtonCell)
            c.ButtonStyle = _buttonStyle
            Return c
        End Function
    End Class

End Namespace
