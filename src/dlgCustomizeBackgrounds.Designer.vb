<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCustomizeBackgrounds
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgCustomizeBackgrounds))
        Me.PageLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.OkButton = New PaddedButton(Me.components)
        Me.CancelButton = New PaddedButton(Me.components)
        Me.MainPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ApplyButton = New PaddedButton(Me.components)
        Me.ContentGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.PagesGrid = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.HintLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PageLayout.SuspendLayout()
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.ContentGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentGroup.Panel.SuspendLayout()
        Me.ContentGroup.SuspendLayout()
        CType(Me.PagesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PageLayout
        '
        Me.PageLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PageLayout.BackColor = System.Drawing.Color.Transparent
        Me.PageLayout.ColumnCount = 2
        Me.PageLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.PageLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.PageLayout.Controls.Add(Me.OkButton, 0, 0)
        Me.PageLayout.Controls.Add(Me.CancelButton, 1, 0)
        Me.PageLayout.Location = New System.Drawing.Point(434, 415)
        Me.PageLayout.Name = "TableLayoutPanel1"
        Me.PageLayout.RowCount = 1
        Me.PageLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.PageLayout.Size = New System.Drawing.Size(146, 29)
        Me.PageLayout.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Location = New System.Drawing.Point(3, 3)
        Me.OkButton.Name = "OK_Button"
        Me.OkButton.Size = New System.Drawing.Size(67, 23)
        Me.OkButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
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
        Me.CancelButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Values.Text = "Cancel"
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.ApplyButton)
        Me.MainPanel.Controls.Add(Me.ContentGroup)
        Me.MainPanel.Controls.Add(Me.PageLayout)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "KryptonPanel1"
        Me.MainPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.MainPanel.Size = New System.Drawing.Size(592, 456)
        Me.MainPanel.TabIndex = 1
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(5, 419)
        Me.ApplyButton.Name = "btnApply"
        Me.ApplyButton.Size = New System.Drawing.Size(90, 25)
        Me.ApplyButton.StateCommon.Content.Padding = New System.Windows.Forms.Padding(-1, -2, -1, -2)
        Me.ApplyButton.TabIndex = 2
        Me.ApplyButton.Values.Text = "Apply Colors"
        '
        'ContentGroup
        '
        Me.ContentGroup.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContentGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlGroupBox
        Me.ContentGroup.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlGroupBox
        Me.ContentGroup.Location = New System.Drawing.Point(3, 3)
        Me.ContentGroup.Name = "KryptonGroup1"
        '
        'ContentGroup.Panel
        '
        Me.ContentGroup.Panel.Controls.Add(Me.PagesGrid)
        Me.ContentGroup.Panel.Controls.Add(Me.HintLabel)
        Me.ContentGroup.Size = New System.Drawing.Size(586, 406)
        Me.ContentGroup.TabIndex = 1
        '
        'PagesGrid
        '
        Me.PagesGrid.AllowUserToAddRows = False
        Me.PagesGrid.AllowUserToDeleteRows = False
        Me.PagesGrid.AllowUserToResizeRows = False
        Me.PagesGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PagesGrid.Location = New System.Drawing.Point(0, 0)
        Me.PagesGrid.Name = "DataGridView1"
        Me.PagesGrid.ReadOnly = True
        Me.PagesGrid.RowHeadersVisible = False
        Me.PagesGrid.RowTemplate.Height = 27
        Me.PagesGrid.Size = New System.Drawing.Size(582, 402)
        Me.PagesGrid.StateCommon.Background.Color1 = System.Drawing.Color.WhiteSmoke
        Me.PagesGrid.StateCommon.BackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgroundSheet
        Me.PagesGrid.TabIndex = 0
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.HintLabel.Location = New System.Drawing.Point(207, 192)
        Me.HintLabel.Name = "KryptonLabel1"
        Me.HintLabel.Size = New System.Drawing.Size(168, 19)
        Me.HintLabel.TabIndex = 1
        Me.HintLabel.Values.Text = "You are not logged in."
        '
        'dlgCustomizeBackgrounds
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(592, 456)
        Me.Controls.Add(Me.MainPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "dlgCustomizeBackgrounds"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customize Backgrounds"
        Me.PageLayout.ResumeLayout(False)
        CType(Me.MainPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.ContentGroup.Panel.ResumeLayout(False)
        Me.ContentGroup.Panel.PerformLayout()
        CType(Me.ContentGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentGroup.ResumeLayout(False)
        CType(Me.PagesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PageLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As PaddedButton
    Friend Shadows WithEvents CancelButton As PaddedButton
    Friend WithEvents MainPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ContentGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PagesGrid As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Friend WithEvents ApplyButton As PaddedButton
    Friend WithEvents HintLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
