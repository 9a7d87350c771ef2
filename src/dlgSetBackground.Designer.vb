<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetBackground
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
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.OkButton = New PaddedButton()
        Me.CancelButton = New PaddedButton()
        Me.ContentPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.UrlGroup = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.UrlTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.UrlLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.MainLayout.SuspendLayout()
        CType(Me.ContentPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentPanel.SuspendLayout()
        CType(Me.UrlGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UrlGroup.Panel.SuspendLayout()
        Me.UrlGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainLayout.BackColor = System.Drawing.Color.Transparent
        Me.MainLayout.ColumnCount = 2
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayout.Controls.Add(Me.OkButton, 0, 0)
        Me.MainLayout.Controls.Add(Me.CancelButton, 1, 0)
        Me.MainLayout.Location = New System.Drawing.Point(174, 104)
        Me.MainLayout.Name = "TableLayoutPanel1"
        Me.MainLayout.RowCount = 1
        Me.MainLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.MainLayout.Size = New System.Drawing.Size(146, 29)
        Me.MainLayout.TabIndex = 0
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
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.UrlGroup)
        Me.ContentPanel.Controls.Add(Me.MainLayout)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(0, 0)
        Me.ContentPanel.Name = "KryptonPanel1"
        Me.ContentPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.ContentPanel.Size = New System.Drawing.Size(332, 145)
        Me.ContentPanel.TabIndex = 1
        '
        'UrlGroup
        '
        Me.UrlGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.UrlGroup.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.ControlClient
        Me.UrlGroup.Location = New System.Drawing.Point(3, 3)
        Me.UrlGroup.Name = "KryptonGroup1"
        '
        'UrlGroup.Panel
        '
        Me.UrlGroup.Panel.Controls.Add(Me.UrlTextBox)
        Me.UrlGroup.Panel.Controls.Add(Me.UrlLabel)
        Me.UrlGroup.Size = New System.Drawing.Size(326, 95)
        Me.UrlGroup.TabIndex = 1
        '
        'UrlTextBox
        '
        Me.UrlTextBox.Location = New System.Drawing.Point(7, 49)
        Me.UrlTextBox.Name = "txtURL"
        Me.UrlTextBox.Size = New System.Drawing.Size(308, 22)
        Me.UrlTextBox.TabIndex = 1
        Me.UrlTextBox.Text = "Enter URL (http://)"
        '
        'UrlLabel
        '
        Me.UrlLabel.Location = New System.Drawing.Point(7, 24)
        Me.UrlLabel.Name = "KryptonLabel1"
        Me.UrlLabel.Size = New System.Drawing.Size(64, 19)
        Me.UrlLabel.TabIndex = 0
        Me.UrlLabel.Values.Text = "Web address"
        '
        'dlgSetBackground
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(332, 145)
        Me.Controls.Add(Me.ContentPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetBackground"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set template background"
        Me.MainLayout.ResumeLayout(False)
        CType(Me.ContentPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel.ResumeLayout(False)
        Me.UrlGroup.Panel.ResumeLayout(False)
        Me.UrlGroup.Panel.PerformLayout()
        CType(Me.UrlGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UrlGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As PaddedButton
    Friend Shadows WithEvents CancelButton As PaddedButton
    Friend WithEvents ContentPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents UrlGroup As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents UrlTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents UrlLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
