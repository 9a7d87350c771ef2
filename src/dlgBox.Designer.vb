Imports ComponentFactory.Krypton.Toolkit
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgBox
    Inherits KryptonForm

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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New PaddedButton
        Me.Cancel_Button = New PaddedButton
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.rdbPercent = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.rdbFix = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txtBackground = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.nudCellPadding = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.lblBoxWidth = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.nudBoxHeight = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnBackColor = New ComponentFactory.Krypton.Toolkit.KryptonColorButton
        Me.cmbBorderStyle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.PageBorderStyle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btnBorderColor = New ComponentFactory.Krypton.Toolkit.KryptonColorButton
        Me.nudBorderWidth = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.nudBoxWidth = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.KryptonGroup1.SuspendLayout()
        CType(Me.cmbBorderStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(242, 181)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Values.Text = "Ok"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Values.Text = "Cancel"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel1.Controls.Add(Me.TableLayoutPanel1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = CType(58, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel1.Size = New System.Drawing.Size(400, 222)
        Me.KryptonPanel1.TabIndex = 1
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.GroupBackStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroup1.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonGroup1.Location = New System.Drawing.Point(3, 3)
        Me.KryptonGroup1.Name = "KryptonGroup1"
        '
        'KryptonGroup1.Panel
        '
        Me.KryptonGroup1.Panel.Controls.Add(Me.rdbPercent)
        Me.KryptonGroup1.Panel.Controls.Add(Me.rdbFix)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtBackground)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel3)
        Me.KryptonGroup1.Panel.Controls.Add(Me.nudCellPadding)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblBoxWidth)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.nudBoxHeight)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel20)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel16)
        Me.KryptonGroup1.Panel.Controls.Add(Me.btnBackColor)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmbBorderStyle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PageBorderStyle)
        Me.KryptonGroup1.Panel.Controls.Add(Me.btnBorderColor)
        Me.KryptonGroup1.Panel.Controls.Add(Me.nudBorderWidth)
        Me.KryptonGroup1.Panel.Controls.Add(Me.nudBoxWidth)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel26)
        Me.KryptonGroup1.Size = New System.Drawing.Size(394, 172)
        Me.KryptonGroup1.TabIndex = 1
        '
        'rdbPercent
        '
        Me.rdbPercent.Location = New System.Drawing.Point(254, 21)
        Me.rdbPercent.Name = "rdbPercent"
        Me.rdbPercent.Size = New System.Drawing.Size(60, 19)
        Me.rdbPercent.TabIndex = 117
        Me.rdbPercent.Values.Text = "%         "
        '
        'rdbFix
        '
        Me.rdbFix.Checked = True
        Me.rdbFix.Location = New System.Drawing.Point(211, 21)
        Me.rdbFix.Name = "rdbFix"
        Me.rdbFix.Size = New System.Drawing.Size(36, 19)
        Me.rdbFix.TabIndex = 116
        Me.rdbFix.Values.Text = "px"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(177, 75)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel6.TabIndex = 93
        Me.KryptonLabel6.Values.Text = "px"
        '
        'txtBackground
        '
        Me.txtBackground.Location = New System.Drawing.Point(111, 133)
        Me.txtBackground.Name = "txtBackground"
        Me.txtBackground.Size = New System.Drawing.Size(267, 22)
        Me.txtBackground.TabIndex = 92
        Me.txtBackground.Text = "Enter URL"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(12, 136)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(70, 19)
        Me.KryptonLabel5.TabIndex = 91
        Me.KryptonLabel5.Values.Text = "Background:"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(356, 75)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel4.TabIndex = 90
        Me.KryptonLabel4.Values.Text = "px"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(211, 75)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(54, 19)
        Me.KryptonLabel3.TabIndex = 88
        Me.KryptonLabel3.Values.Text = "Padding"
        '
        'nudCellPadding
        '
        Me.nudCellPadding.Location = New System.Drawing.Point(290, 73)
        Me.nudCellPadding.Name = "nudCellPadding"
        Me.nudCellPadding.Size = New System.Drawing.Size(60, 21)
        Me.nudCellPadding.TabIndex = 89
        Me.nudCellPadding.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblBoxWidth
        '
        Me.lblBoxWidth.Location = New System.Drawing.Point(177, 21)
        Me.lblBoxWidth.Name = "lblBoxWidth"
        Me.lblBoxWidth.Size = New System.Drawing.Size(22, 19)
        Me.lblBoxWidth.TabIndex = 87
        Me.lblBoxWidth.Values.Text = "px"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 75)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(68, 19)
        Me.KryptonLabel1.TabIndex = 86
        Me.KryptonLabel1.Values.Text = "Box Height"
        '
        'nudBoxHeight
        '
        Me.nudBoxHeight.Location = New System.Drawing.Point(111, 73)
        Me.nudBoxHeight.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudBoxHeight.Name = "nudBoxHeight"
        Me.nudBoxHeight.Size = New System.Drawing.Size(60, 21)
        Me.nudBoxHeight.TabIndex = 85
        Me.nudBoxHeight.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(12, 19)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(64, 19)
        Me.KryptonLabel20.TabIndex = 79
        Me.KryptonLabel20.Values.Text = "Box Width"
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(12, 48)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(80, 19)
        Me.KryptonLabel16.TabIndex = 77
        Me.KryptonLabel16.Values.Text = "Border Width"
        '
        'btnBackColor
        '
        Me.btnBackColor.Location = New System.Drawing.Point(249, 100)
        Me.btnBackColor.Name = "btnBackColor"
        Me.btnBackColor.SelectedColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnBackColor.Size = New System.Drawing.Size(129, 27)
        Me.btnBackColor.Splitter = False
        Me.btnBackColor.TabIndex = 84
        Me.btnBackColor.Values.Image = ResourceImages.GetBitmap11()
        Me.btnBackColor.Values.Text = "&Select..."
        '
        'cmbBorderStyle
        '
        Me.cmbBorderStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBorderStyle.DropDownWidth = 75
        Me.cmbBorderStyle.Items.AddRange(New Object() {"Solid", "Dot", "Inset", "Outset"})
        Me.cmbBorderStyle.Location = New System.Drawing.Point(290, 45)
        Me.cmbBorderStyle.Name = "cmbBorderStyle"
        Me.cmbBorderStyle.Size = New System.Drawing.Size(88, 22)
        Me.cmbBorderStyle.TabIndex = 83
        '
        'PageBorderStyle
        '
        Me.PageBorderStyle.Location = New System.Drawing.Point(211, 48)
        Me.PageBorderStyle.Name = "PageBorderStyle"
        Me.PageBorderStyle.Size = New System.Drawing.Size(73, 19)
        Me.PageBorderStyle.TabIndex = 82
        Me.PageBorderStyle.Values.Text = "Border Style"
        '
        'btnBorderColor
        '
        Me.btnBorderColor.Location = New System.Drawing.Point(111, 100)
        Me.btnBorderColor.Name = "btnBorderColor"
        Me.btnBorderColor.SelectedColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnBorderColor.Size = New System.Drawing.Size(129, 27)
        Me.btnBorderColor.Splitter = False
        Me.btnBorderColor.TabIndex = 76
        Me.btnBorderColor.Values.Image = ResourceImages.GetBitmap11()
        Me.btnBorderColor.Values.Text = "&Select..."
        '
        'nudBorderWidth
        '
        Me.nudBorderWidth.Location = New System.Drawing.Point(111, 46)
        Me.nudBorderWidth.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nudBorderWidth.Name = "nudBorderWidth"
        Me.nudBorderWidth.Size = New System.Drawing.Size(60, 21)
        Me.nudBorderWidth.TabIndex = 81
        Me.nudBorderWidth.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nudBoxWidth
        '
        Me.nudBoxWidth.Location = New System.Drawing.Point(111, 19)
        Me.nudBoxWidth.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudBoxWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudBoxWidth.Name = "nudBoxWidth"
        Me.nudBoxWidth.Size = New System.Drawing.Size(60, 21)
        Me.nudBoxWidth.TabIndex = 78
        Me.nudBoxWidth.Value = New Decimal(New Integer() {450, 0, 0, 0})
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.Location = New System.Drawing.Point(177, 48)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(22, 19)
        Me.KryptonLabel26.TabIndex = 80
        Me.KryptonLabel26.Values.Text = "px"
        '
        'dlgBox
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(400, 222)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ad Maker"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.cmbBorderStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As PaddedButton
    Friend WithEvents Cancel_Button As PaddedButton
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents nudCellPadding As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents lblBoxWidth As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents nudBoxHeight As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel20 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnBackColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents cmbBorderStyle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents PageBorderStyle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents btnBorderColor As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Friend WithEvents nudBorderWidth As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents nudBoxWidth As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Friend WithEvents KryptonLabel26 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtBackground As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents rdbPercent As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents rdbFix As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

End Class
