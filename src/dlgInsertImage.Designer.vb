<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgInsertImage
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
        Me.OkButton = New PaddedButton()
        Me.CancelButton = New PaddedButton()
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.MainGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.SizeHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.HorizontalNumeric = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.HorizontalLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.VerticalNumeric = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.VerticalLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BorderHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.AlignmentLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.AlignmentComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.BorderNumeric = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.BorderLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ImageInfoHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.InsertImageLink = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.DescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.AltLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.UrlLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.AltTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.UrlTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.OptionsHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.WidthNumeric = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.WidthLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.HeightNumeric = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown()
        Me.HeightLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ActualSizeRadio = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.CustomSizeRadio = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainGroup.Panel.SuspendLayout()
        Me.MainGroup.SuspendLayout()
        CType(Me.SizeHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SizeHeaderGroup.Panel.SuspendLayout()
        Me.SizeHeaderGroup.SuspendLayout()
        CType(Me.BorderHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BorderHeaderGroup.Panel.SuspendLayout()
        Me.BorderHeaderGroup.SuspendLayout()
        CType(Me.AlignmentComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageInfoHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ImageInfoHeaderGroup.Panel.SuspendLayout()
        Me.ImageInfoHeaderGroup.SuspendLayout()
        CType(Me.OptionsHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsHeaderGroup.Panel.SuspendLayout()
        Me.OptionsHeaderGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OkButton, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.CancelButton, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(277, 369)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Location = New System.Drawing.Point(3, 3)
        Me.OkButton.Name = "OK_Button"
        Me.OkButton.Size = New System.Drawing.Size(67, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Values.Text = "OK"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(76, 3)
        Me.CancelButton.Name = "Cancel_Button"
        Me.CancelButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Values.Text = "Cancel"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.MainGroup)
        Me.MainPanel.Controls.Add(Me.TableLayoutPanel1)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "KryptonPanel1"
        Me.MainPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.MainPanel.Size = New System.Drawing.Size(435, 410)
        Me.MainPanel.TabIndex = 1
        '
        'MainGroup
        '
        Me.MainGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlAlternate
        Me.MainGroup.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlAlternate
        Me.MainGroup.Location = New System.Drawing.Point(3, 3)
        Me.MainGroup.Name = "KryptonGroup1"
        '
        'MainGroup.Panel
        '
        Me.MainGroup.Panel.Controls.Add(Me.OptionsHeaderGroup)
        Me.MainGroup.Panel.Controls.Add(Me.SizeHeaderGroup)
        Me.MainGroup.Panel.Controls.Add(Me.BorderHeaderGroup)
        Me.MainGroup.Panel.Controls.Add(Me.ImageInfoHeaderGroup)
        Me.MainGroup.Size = New System.Drawing.Size(429, 360)
        Me.MainGroup.TabIndex = 1
        '
        'SizeHeaderGroup
        '
        Me.SizeHeaderGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlAlternate
        Me.SizeHeaderGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.SizeHeaderGroup.HeaderVisibleSecondary = False
        Me.SizeHeaderGroup.Location = New System.Drawing.Point(263, 165)
        Me.SizeHeaderGroup.Name = "KryptonHeaderGroup3"
        '
        'SizeHeaderGroup.Panel
        '
        Me.SizeHeaderGroup.Panel.Controls.Add(Me.HorizontalNumeric)
        Me.SizeHeaderGroup.Panel.Controls.Add(Me.HorizontalLabel)
        Me.SizeHeaderGroup.Panel.Controls.Add(Me.VerticalNumeric)
        Me.SizeHeaderGroup.Panel.Controls.Add(Me.VerticalLabel)
        Me.SizeHeaderGroup.Size = New System.Drawing.Size(159, 91)
        Me.SizeHeaderGroup.TabIndex = 12
        Me.SizeHeaderGroup.ValuesPrimary.Heading = "Spacing"
        Me.SizeHeaderGroup.ValuesPrimary.Image = Nothing
        '
        'HorizontalNumeric
        '
        Me.HorizontalNumeric.Location = New System.Drawing.Point(82, 13)
        Me.HorizontalNumeric.Name = "nudHorizontal"
        Me.HorizontalNumeric.Size = New System.Drawing.Size(56, 21)
        Me.HorizontalNumeric.TabIndex = 10
        '
        'HorizontalLabel
        '
        Me.HorizontalLabel.Location = New System.Drawing.Point(11, 17)
        Me.HorizontalLabel.Name = "KryptonLabel5"
        Me.HorizontalLabel.Size = New System.Drawing.Size(65, 19)
        Me.HorizontalLabel.TabIndex = 6
        Me.HorizontalLabel.Values.Text = "Horizontal"
        '
        'VerticalNumeric
        '
        Me.VerticalNumeric.Location = New System.Drawing.Point(82, 40)
        Me.VerticalNumeric.Name = "nudVertical"
        Me.VerticalNumeric.Size = New System.Drawing.Size(56, 21)
        Me.VerticalNumeric.TabIndex = 9
        '
        'VerticalLabel
        '
        Me.VerticalLabel.Location = New System.Drawing.Point(11, 42)
        Me.VerticalLabel.Name = "KryptonLabel6"
        Me.VerticalLabel.Size = New System.Drawing.Size(50, 19)
        Me.VerticalLabel.TabIndex = 8
        Me.VerticalLabel.Values.Text = "Vertical"
        '
        'BorderHeaderGroup
        '
        Me.BorderHeaderGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlAlternate
        Me.BorderHeaderGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BorderHeaderGroup.HeaderVisibleSecondary = False
        Me.BorderHeaderGroup.Location = New System.Drawing.Point(3, 165)
        Me.BorderHeaderGroup.Name = "KryptonHeaderGroup2"
        '
        'BorderHeaderGroup.Panel
        '
        Me.BorderHeaderGroup.Panel.Controls.Add(Me.AlignmentLabel)
        Me.BorderHeaderGroup.Panel.Controls.Add(Me.AlignmentComboBox)
        Me.BorderHeaderGroup.Panel.Controls.Add(Me.BorderNumeric)
        Me.BorderHeaderGroup.Panel.Controls.Add(Me.BorderLabel)
        Me.BorderHeaderGroup.Size = New System.Drawing.Size(254, 91)
        Me.BorderHeaderGroup.TabIndex = 11
        Me.BorderHeaderGroup.ValuesPrimary.Heading = "Image Properties"
        Me.BorderHeaderGroup.ValuesPrimary.Image = Nothing
        '
        'AlignmentLabel
        '
        Me.AlignmentLabel.Location = New System.Drawing.Point(8, 15)
        Me.AlignmentLabel.Name = "KryptonLabel3"
        Me.AlignmentLabel.Size = New System.Drawing.Size(64, 19)
        Me.AlignmentLabel.TabIndex = 6
        Me.AlignmentLabel.Values.Text = "Alignment"
        '
        'AlignmentComboBox
        '
        Me.AlignmentComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AlignmentComboBox.DropDownWidth = 118
        Me.AlignmentComboBox.Items.AddRange(New Object() {"(Default)", "Left", "Right", "Baseline", "Top", "Middle", "Bottom", "Texttop", "Absmiddle", "Absbottom"})
        Me.AlignmentComboBox.Location = New System.Drawing.Point(111, 12)
        Me.AlignmentComboBox.Name = "cmbAlignment"
        Me.AlignmentComboBox.Size = New System.Drawing.Size(130, 22)
        Me.AlignmentComboBox.TabIndex = 7
        '
        'BorderNumeric
        '
        Me.BorderNumeric.Location = New System.Drawing.Point(111, 40)
        Me.BorderNumeric.Name = "nudBorder"
        Me.BorderNumeric.Size = New System.Drawing.Size(56, 21)
        Me.BorderNumeric.TabIndex = 9
        '
        'BorderLabel
        '
        Me.BorderLabel.Location = New System.Drawing.Point(8, 42)
        Me.BorderLabel.Name = "KryptonLabel4"
        Me.BorderLabel.Size = New System.Drawing.Size(97, 19)
        Me.BorderLabel.TabIndex = 8
        Me.BorderLabel.Values.Text = "Border Thickness"
        '
        'ImageInfoHeaderGroup
        '
        Me.ImageInfoHeaderGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlAlternate
        Me.ImageInfoHeaderGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.ImageInfoHeaderGroup.HeaderVisibleSecondary = False
        Me.ImageInfoHeaderGroup.Location = New System.Drawing.Point(3, 3)
        Me.ImageInfoHeaderGroup.Name = "KryptonHeaderGroup1"
        '
        'ImageInfoHeaderGroup.Panel
        '
        Me.ImageInfoHeaderGroup.Panel.Controls.Add(Me.InsertImageLink)
        Me.ImageInfoHeaderGroup.Panel.Controls.Add(Me.DescriptionLabel)
        Me.ImageInfoHeaderGroup.Panel.Controls.Add(Me.AltLabel)
        Me.ImageInfoHeaderGroup.Panel.Controls.Add(Me.UrlLabel)
        Me.ImageInfoHeaderGroup.Panel.Controls.Add(Me.AltTextBox)
        Me.ImageInfoHeaderGroup.Panel.Controls.Add(Me.UrlTextBox)
        Me.ImageInfoHeaderGroup.Size = New System.Drawing.Size(419, 156)
        Me.ImageInfoHeaderGroup.TabIndex = 10
        Me.ImageInfoHeaderGroup.ValuesPrimary.Heading = "Image Information"
        Me.ImageInfoHeaderGroup.ValuesPrimary.Image = Nothing
        '
        'InsertImageLink
        '
        Me.InsertImageLink.Location = New System.Drawing.Point(8, 108)
        Me.InsertImageLink.Name = "linkInsertImage"
        Me.InsertImageLink.Size = New System.Drawing.Size(83, 19)
        Me.InsertImageLink.TabIndex = 10
        Me.InsertImageLink.Values.Text = "Browse Image"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = False
        Me.DescriptionLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.DescriptionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.DescriptionLabel.Location = New System.Drawing.Point(8, 73)
        Me.DescriptionLabel.Name = "KryptonWrapLabel1"
        Me.DescriptionLabel.Size = New System.Drawing.Size(403, 32)
        Me.DescriptionLabel.Text = "Enter an external or uploaded image URL location above. Alternate text is the alt" & _
            "ernate description when an image cannot be displayed."
        '
        'AltLabel
        '
        Me.AltLabel.Location = New System.Drawing.Point(3, 43)
        Me.AltLabel.Name = "KryptonLabel2"
        Me.AltLabel.Size = New System.Drawing.Size(82, 19)
        Me.AltLabel.TabIndex = 4
        Me.AltLabel.Values.Text = "Alternate text:"
        '
        'UrlLabel
        '
        Me.UrlLabel.Location = New System.Drawing.Point(3, 15)
        Me.UrlLabel.Name = "KryptonLabel1"
        Me.UrlLabel.Size = New System.Drawing.Size(67, 19)
        Me.UrlLabel.TabIndex = 2
        Me.UrlLabel.Values.Text = "Image URL"
        '
        'AltTextBox
        '
        Me.AltTextBox.Location = New System.Drawing.Point(91, 40)
        Me.AltTextBox.Name = "txtAlt"
        Me.AltTextBox.Size = New System.Drawing.Size(320, 22)
        Me.AltTextBox.TabIndex = 5
        '
        'UrlTextBox
        '
        Me.UrlTextBox.Location = New System.Drawing.Point(91, 12)
        Me.UrlTextBox.Name = "txtURL"
        Me.UrlTextBox.Size = New System.Drawing.Size(320, 22)
        Me.UrlTextBox.TabIndex = 3
        Me.UrlTextBox.Text = "http://"
        '
        'OptionsHeaderGroup
        '
        Me.OptionsHeaderGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlAlternate
        Me.OptionsHeaderGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.OptionsHeaderGroup.HeaderVisibleSecondary = False
        Me.OptionsHeaderGroup.Location = New System.Drawing.Point(3, 262)
        Me.OptionsHeaderGroup.Name = "KryptonHeaderGroup4"
        '
        'OptionsHeaderGroup.Panel
        '
        Me.OptionsHeaderGroup.Panel.Controls.Add(Me.CustomSizeRadio)
        Me.OptionsHeaderGroup.Panel.Controls.Add(Me.ActualSizeRadio)
        Me.OptionsHeaderGroup.Panel.Controls.Add(Me.WidthNumeric)
        Me.OptionsHeaderGroup.Panel.Controls.Add(Me.WidthLabel)
        Me.OptionsHeaderGroup.Panel.Controls.Add(Me.HeightNumeric)
        Me.OptionsHeaderGroup.Panel.Controls.Add(Me.HeightLabel)
        Me.OptionsHeaderGroup.Size = New System.Drawing.Size(419, 91)
        Me.OptionsHeaderGroup.TabIndex = 13
        Me.OptionsHeaderGroup.ValuesPrimary.Heading = "Sizing"
        Me.OptionsHeaderGroup.ValuesPrimary.Image = Nothing
        '
        'WidthNumeric
        '
        Me.WidthNumeric.Location = New System.Drawing.Point(342, 12)
        Me.WidthNumeric.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.WidthNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.WidthNumeric.Name = "nudWidth"
        Me.WidthNumeric.Size = New System.Drawing.Size(56, 21)
        Me.WidthNumeric.TabIndex = 10
        Me.WidthNumeric.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'WidthLabel
        '
        Me.WidthLabel.Location = New System.Drawing.Point(271, 16)
        Me.WidthLabel.Name = "KryptonLabel7"
        Me.WidthLabel.Size = New System.Drawing.Size(43, 19)
        Me.WidthLabel.TabIndex = 6
        Me.WidthLabel.Values.Text = "Width"
        '
        'HeightNumeric
        '
        Me.HeightNumeric.Location = New System.Drawing.Point(342, 39)
        Me.HeightNumeric.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.HeightNumeric.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HeightNumeric.Name = "nudHeight"
        Me.HeightNumeric.Size = New System.Drawing.Size(56, 21)
        Me.HeightNumeric.TabIndex = 9
        Me.HeightNumeric.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'HeightLabel
        '
        Me.HeightLabel.Location = New System.Drawing.Point(271, 41)
        Me.HeightLabel.Name = "KryptonLabel8"
        Me.HeightLabel.Size = New System.Drawing.Size(46, 19)
        Me.HeightLabel.TabIndex = 8
        Me.HeightLabel.Values.Text = "Height"
        '
        'ActualSizeRadio
        '
        Me.ActualSizeRadio.Location = New System.Drawing.Point(8, 14)
        Me.ActualSizeRadio.Name = "rdbActual"
        Me.ActualSizeRadio.Size = New System.Drawing.Size(98, 19)
        Me.ActualSizeRadio.TabIndex = 11
        Me.ActualSizeRadio.Values.Text = "Actual size"
        '
        'CustomSizeRadio
        '
        Me.CustomSizeRadio.Location = New System.Drawing.Point(8, 41)
        Me.CustomSizeRadio.Name = "rdbCustom"
        Me.CustomSizeRadio.Size = New System.Drawing.Size(105, 19)
        Me.CustomSizeRadio.TabIndex = 12
        Me.CustomSizeRadio.Values.Text = "Custom size"
        '
        'dlgInsertImage
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(435, 410)
        Me.Controls.Add(Me.MainPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgInsertImage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Insert Image"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainGroup.Panel.ResumeLayout(False)
        CType(Me.MainGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainGroup.ResumeLayout(False)
        Me.SizeHeaderGroup.Panel.ResumeLayout(False)
        Me.SizeHeaderGroup.Panel.PerformLayout()
        CType(Me.SizeHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SizeHeaderGroup.ResumeLayout(False)
        Me.BorderHeaderGroup.Panel.ResumeLayout(False)
        Me.BorderHeaderGroup.Panel.PerformLayout()
        CType(Me.BorderHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BorderHeaderGroup.ResumeLayout(False)
        CType(Me.AlignmentComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ImageInfoHeaderGroup.Panel.ResumeLayout(False)
        Me.ImageInfoHeaderGroup.Panel.PerformLayout()
        CType(Me.ImageInfoHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ImageInfoHeaderGroup.ResumeLayout(False)
        Me.OptionsHeaderGroup.Panel.ResumeLayout(False)
        Me.OptionsHeaderGroup.Panel.PerformLayout()
        CType(Me.OptionsHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsHeaderGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As PaddedButton
    Friend Shadows WithEvents CancelButton As PaddedButton
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents MainGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents SizeHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents HorizontalNumeric As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents HorizontalLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents VerticalNumeric As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents VerticalLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BorderHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents AlignmentLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents AlignmentComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents BorderNumeric As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents BorderLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ImageInfoHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents DescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents AltLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents UrlLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents AltTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents UrlTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents InsertImageLink As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents OptionsHeaderGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents CustomSizeRadio As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents ActualSizeRadio As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents WidthNumeric As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents WidthLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents HeightNumeric As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents HeightLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
