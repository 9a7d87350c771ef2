<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFreeTemplates
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.lbTemplates = New ComponentFactory.Krypton.Toolkit.KryptonListBox
        Me.TemplateWebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.btnBackgrounds = New PaddedButton
        Me.OK_Button = New PaddedButton
        Me.Cancel_Button = New PaddedButton
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        'KryptonPanel1
        Me.KryptonPanel1.Controls.Add(Me.lbTemplates)
        Me.KryptonPanel1.Controls.Add(Me.TemplateWebBrowser1)
        Me.KryptonPanel1.Controls.Add(Me.btnBackgrounds)
        Me.KryptonPanel1.Controls.Add(Me.OK_Button)
        Me.KryptonPanel1.Controls.Add(Me.Cancel_Button)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Name = "KryptonPanel1"
        'lbTemplates
        Me.lbTemplates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbTemplates.Location = New System.Drawing.Point(12, 12)
        Me.lbTemplates.Name = "lbTemplates"
        Me.lbTemplates.Size = New System.Drawing.Size(180, 400)
        'TemplateWebBrowser1
        Me.TemplateWebBrowser1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TemplateWebBrowser1.Location = New System.Drawing.Point(200, 12)
        Me.TemplateWebBrowser1.Name = "TemplateWebBrowser1"
        Me.TemplateWebBrowser1.Size = New System.Drawing.Size(480, 400)
        'btnBackgrounds
        Me.btnBackgrounds.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBackgrounds.Enabled = False
        Me.btnBackgrounds.Location = New System.Drawing.Point(12, 422)
        Me.btnBackgrounds.Name = "btnBackgrounds"
        Me.btnBackgrounds.Size = New System.Drawing.Size(120, 23)
        Me.btnBackgrounds.Values.Text = "Backgrounds..."
        'OK_Button
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Enabled = False
        Me.OK_Button.Location = New System.Drawing.Point(540, 422)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.Values.Text = "OK"
        'Cancel_Button
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(613, 422)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.Values.Text = "Cancel"
        'dlgFreeTemplates
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(692, 457)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.MinimizeBox = False
        Me.Name = "dlgFreeTemplates"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Free Templates"
        Me.KryptonPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents lbTemplates As ComponentFactory.Krypton.Toolkit.KryptonListBox
    Friend WithEvents TemplateWebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents btnBackgrounds As PaddedButton
    Friend WithEvents OK_Button As PaddedButton
    Friend WithEvents Cancel_Button As PaddedButton

End Class
