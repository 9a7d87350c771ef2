<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetColor
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OkDialogButton = New PaddedButton()
        Me.CancelDialogButton = New PaddedButton()
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.OptionsGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.HeadingLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PromptLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ColorButton = New ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        Me.ColorTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.HtmlColorsLink = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.OptionsGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup.Panel.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OkDialogButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CancelDialogButton, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(122, 144)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OkDialogButton
        '
        Me.OkDialogButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkDialogButton.Location = New System.Drawing.Point(3, 3)
        Me.OkDialogButton.Name = "OK_Button"
        Me.OkDialogButton.Size = New System.Drawing.Size(67, 23)
        Me.OkDialogButton.TabIndex = 0
        Me.OkDialogButton.Values.Text = "OK"
        '
        'CancelDialogButton
        '
        Me.CancelDialogButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelDialogButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelDialogButton.Location = New System.Drawing.Point(76, 3)
        Me.CancelDialogButton.Name = "Cancel_Button"
        Me.CancelDialogButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelDialogButton.TabIndex = 1
        Me.CancelDialogButton.Values.Text = "Cancel"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.OptionsGroup)
        Me.MainPanel.Controls.Add(Me.TableLayoutPanel1)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "KryptonPanel1"
        Me.MainPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.HeaderForm
        Me.MainPanel.Size = New System.Drawing.Size(280, 185)
        Me.MainPanel.TabIndex = 1
        '
        'OptionsGroup
        '
        Me.OptionsGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlRibbon
        Me.OptionsGroup.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlRibbon
        Me.OptionsGroup.Location = New System.Drawing.Point(3, 3)
        Me.OptionsGroup.Name = "KryptonGroup1"
        '
        'OptionsGroup.Panel
        '
        Me.OptionsGroup.Panel.Controls.Add(Me.HtmlColorsLink)
        Me.OptionsGroup.Panel.Controls.Add(Me.ColorTextBox)
        Me.OptionsGroup.Panel.Controls.Add(Me.HeadingLabel)
        Me.OptionsGroup.Panel.Controls.Add(Me.PromptLabel)
        Me.OptionsGroup.Panel.Controls.Add(Me.ColorButton)
        Me.OptionsGroup.Size = New System.Drawing.Size(274, 135)
        Me.OptionsGroup.TabIndex = 1
        '
        'HeadingLabel
        '
        Me.HeadingLabel.Location = New System.Drawing.Point(12, 19)
        Me.HeadingLabel.Name = "lblHeading"
        Me.HeadingLabel.Size = New System.Drawing.Size(82, 19)
        Me.HeadingLabel.TabIndex = 3
        Me.HeadingLabel.Values.Text = "Object Heading:"
        '
        'PromptLabel
        '
        Me.PromptLabel.Location = New System.Drawing.Point(12, 72)
        Me.PromptLabel.Name = "KryptonLabel1"
        Me.PromptLabel.Size = New System.Drawing.Size(205, 19)
        Me.PromptLabel.TabIndex = 2
        Me.PromptLabel.Values.Text = "Choose a Color or Enter an HTML Color:"
        '
        'ColorButton
        '
        Me.ColorButton.Location = New System.Drawing.Point(218, 41)
        Me.ColorButton.Name = "btnColor"
        Me.ColorButton.Size = New System.Drawing.Size(42, 25)
        Me.ColorButton.Splitter = False
        Me.ColorButton.TabIndex = 1
        Me.ColorButton.Values.Image = ResourceImages.GetBitmap11()
        Me.ColorButton.Values.Text = ""
        '
        'ColorTextBox
        '
        Me.ColorTextBox.Location = New System.Drawing.Point(12, 44)
        Me.ColorTextBox.Name = "txtColor"
        Me.ColorTextBox.Size = New System.Drawing.Size(200, 22)
        Me.ColorTextBox.TabIndex = 4
        '
        'HtmlColorsLink
        '
        Me.HtmlColorsLink.Location = New System.Drawing.Point(12, 97)
        Me.HtmlColorsLink.Name = "LinkHTMLColors"
        Me.HtmlColorsLink.Size = New System.Drawing.Size(75, 19)
        Me.HtmlColorsLink.TabIndex = 2
        Me.HtmlColorsLink.Values.Text = "HTML Colors"
        '
        'dlgSetColor
        '
        Me.AcceptButton = Me.OkDialogButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelDialogButton
        Me.ClientSize = New System.Drawing.Size(280, 185)
        Me.Controls.Add(Me.MainPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetColor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Color"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.OptionsGroup.Panel.ResumeLayout(False)
        Me.OptionsGroup.Panel.PerformLayout()
        CType(Me.OptionsGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkDialogButton As PaddedButton
    Friend WithEvents CancelDialogButton As PaddedButton
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents OptionsGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents HeadingLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PromptLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ColorButton As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents ColorTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents HtmlColorsLink As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel

End Class
