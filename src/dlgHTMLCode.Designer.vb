<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgHTMLCode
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgHTMLCode))
        Me.ButtonLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.OkButton = New PaddedButton(Me.components)
        Me.CancelButton = New PaddedButton(Me.components)
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.OptionsGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.btnCopy = New PaddedButton(Me.components)
        Me.HtmlLink = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.HtmlCodeBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.HintLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ButtonLayout.SuspendLayout()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.OptionsGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup.Panel.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonLayout
        '
        Me.ButtonLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonLayout.BackColor = System.Drawing.Color.Transparent
        Me.ButtonLayout.ColumnCount = 2
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.62176!))
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 39.37824!))
        Me.ButtonLayout.Controls.Add(Me.OkButton, 0, 0)
        Me.ButtonLayout.Controls.Add(Me.CancelButton, 1, 0)
        Me.ButtonLayout.Location = New System.Drawing.Point(389, 427)
        Me.ButtonLayout.Name = "TableLayoutPanel1"
        Me.ButtonLayout.RowCount = 1
        Me.ButtonLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonLayout.Size = New System.Drawing.Size(193, 29)
        Me.ButtonLayout.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Location = New System.Drawing.Point(4, 3)
        Me.OkButton.Name = "OK_Button"
        Me.OkButton.Size = New System.Drawing.Size(108, 23)
        Me.OkButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Values.Text = "OK"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(121, 3)
        Me.CancelButton.Name = "Cancel_Button"
        Me.CancelButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Values.Text = "Cancel"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.OptionsGroup)
        Me.MainPanel.Controls.Add(Me.ButtonLayout)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "KryptonPanel1"
        Me.MainPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.FormMain
        Me.MainPanel.Size = New System.Drawing.Size(594, 468)
        Me.MainPanel.TabIndex = 1
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OptionsGroup.GroupBackStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.OptionsGroup.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.OptionsGroup.Location = New System.Drawing.Point(3, 3)
        Me.OptionsGroup.Name = "KryptonGroup1"
        '
        'OptionsGroup.Panel
        '
        Me.OptionsGroup.Panel.Controls.Add(Me.btnCopy)
        Me.OptionsGroup.Panel.Controls.Add(Me.HtmlLink)
        Me.OptionsGroup.Panel.Controls.Add(Me.HtmlCodeBox)
        Me.OptionsGroup.Panel.Controls.Add(Me.HintLabel)
        Me.OptionsGroup.Size = New System.Drawing.Size(588, 418)
        Me.OptionsGroup.TabIndex = 1
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.Location = New System.Drawing.Point(434, 382)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(143, 25)
        Me.btnCopy.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
        Me.btnCopy.TabIndex = 4
        Me.btnCopy.Values.Text = "Copy to Clipboard"
        '
        'HtmlLink
        '
        Me.HtmlLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HtmlLink.Location = New System.Drawing.Point(298, 388)
        Me.HtmlLink.Name = "LinkHTML"
        Me.HtmlLink.Size = New System.Drawing.Size(83, 19)
        Me.HtmlLink.TabIndex = 5
        Me.HtmlLink.Values.Text = "HTML tutorial."
        '
        'HtmlCodeBox
        '
        Me.HtmlCodeBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HtmlCodeBox.Location = New System.Drawing.Point(7, 7)
        Me.HtmlCodeBox.MaxLength = 0
        Me.HtmlCodeBox.Multiline = True
        Me.HtmlCodeBox.Name = "txtHTMLCode"
        Me.HtmlCodeBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HtmlCodeBox.Size = New System.Drawing.Size(570, 369)
        Me.HtmlCodeBox.TabIndex = 2
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HintLabel.Location = New System.Drawing.Point(7, 388)
        Me.HintLabel.Name = "KryptonLabel1"
        Me.HintLabel.Size = New System.Drawing.Size(285, 19)
        Me.HintLabel.TabIndex = 3
        Me.HintLabel.Values.Text = "HTML code (use CTRL + X or CTRL + C to pick up code to your clipboard.)"
        '
        'dlgHTMLCode
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(594, 468)
        Me.Controls.Add(Me.MainPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "dlgHTMLCode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Abuse Report"
        Me.ButtonLayout.ResumeLayout(False)
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.OptionsGroup.Panel.ResumeLayout(False)
        Me.OptionsGroup.Panel.PerformLayout()
        CType(Me.OptionsGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As PaddedButton
    Friend Shadows WithEvents CancelButton As PaddedButton
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents OptionsGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents HtmlLink As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents btnCopy As PaddedButton
    Friend WithEvents HtmlCodeBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents HintLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
