' Stand-in for the Krypton Toolkit: input controls, each its Windows Forms counterpart.

Imports System.ComponentModel
Imports System.Windows.Forms

Namespace ComponentFactory.Krypton.Toolkit

    ''' <summary>
    ''' Here this is a plain TextBox, unlike the toolkit's text box, which draws a palette border
    ''' around an inner TextBox.
    ''' </summary>
    Public Class KryptonTextBox
        Inherits TextBox
    End Class

    Public Class KryptonNumericUpDown
        Inherits NumericUpDown
    End Class

    Public Class KryptonListBox
        Inherits ListBox
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
